' Fills the named bookmarks of a report document with the formatted results of the seismic joint
' check, following the sample pages section by section: 6-1 separation judgement, 6-2 recalculated
' seismic axial force, 6-3 PC steel stress and 6-4 joint opening. Every number is read from
' module-level state (Keisu, Zai, Gosei, T_data, PC_def and the two-element Jisin_Renamed array),
' which has to be computed before PrintReport06 runs on the BackgroundWorker. Element 0 of
' Jisin_Renamed is the first case, and element 1, the level 2 case according to the text at
' S0602_Rikan01, is written only when LevelFlag allows it. Before each section the progress text
' is posted and cancellation is checked, so a cancel keeps the earlier sections filled and leaves
' the later ones as the template has them.
Option Compare Text

Partial Module basPrintPC

    '***************************************************************
    '　機能　：見本に基づいてレポート形式に表示する（地震時の目地の照査結果）
    '
    '　返値　：なし
    '
    '　機能説明　：
    '
    '　備考　：
    '
    '***************************************************************
    Private Sub PrintReport06(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' One buffer is reused for every bookmark: each step overwrites it with a freshly
        ' formatted value and passes it straight to SetTextToBookmark, so nothing carries over
        ' from one step to the next.
        Dim strTxt As String        'ブックマークに設定する値

        '-------------------------------------------
        '見本　P_07~P_08
        '-------------------------------------------
        '「6－1 目地の離間有無の判定」
        SetReportProgress(bw, "「6－1 目地の離間有無の判定」")

        'キャンセルされているか調べる
        If bw.CancellationPending = True Then
            '「キャンセル」なら抜ける
            e.Cancel = True
            ' Exiting here leaves every bookmark of this section unfilled; e.Cancel = True makes
            ' the BackgroundWorker report the run as cancelled rather than completed.
            Exit Sub
        End If

        '「β」　無次元数の算出（目地部）
        strTxt = Format(Keisu.α1(0), "0.0000;(-0.0000)")
        ' Throughout 6-1, index 0 of α1, Cx1 and A is read, which is the stage before separation;
        ' 6-2 reads index N_out instead. The two-section pattern wraps negatives in parentheses
        ' with a literal minus: 0.5 prints as "0.5000" and -0.25 as "(-0.2500)".
        SetTextToBookmark("S0601_Ph01", strTxt)

        '「Cp」　無次元数の算出（目地部）
        strTxt = Format(Keisu.Cx1(0), "0.0000;(-0.0000)")
        ' In 6-1 Cx1 always gets the four-decimal pattern, unlike 6-2, where the pattern is picked
        ' from N_out.
        SetTextToBookmark("S0601_Ph02", strTxt)

        '「Ec」　無次元数の算出（目地部）
        strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
        ' Ec is multiplied by 1000 × 10^-7, a net factor of 10^-4, before display: Ec = 300000
        ' gives 30 and prints as "30.00". The same expression is repeated at every Ec bookmark, so
        ' a change of scale has to be made at each of them.
        SetTextToBookmark("S0601_Ph03", strTxt)

        '「A」　無次元数の算出（目地部）
        strTxt = Format(Gosei.A(0), "0.000000;(-0.000000)")
        ' Gosei.A(0) is shown with six decimals; -0.000125 would print as "(-0.000125)".
        SetTextToBookmark("S0601_Ph04", strTxt)

        '「L」　無次元数の算出（目地部）
        strTxt = Format(T_data.L, "0.0;(-0.0)")
        ' T_data.L has no level or stage index, so the same value fills the L bookmarks of both
        ' levels and of both sections.
        SetTextToBookmark("S0601_Ph05", strTxt)

        '「Uh」　無次元数の算出（目地部）
        strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
        ' In T_data.Uh and Uv the index is the earthquake level (0 here, 1 in the LevelFlag = 2
        ' block). It is not the before/after-separation stage that indexes α1, Cx1 and A.
        SetTextToBookmark("S0601_Ph06", strTxt)

        '「Ph」　地震時鉛直力の計算（目地左）
        strTxt = FormatNumber(Jisin_Renamed(0).Ph(0), "#,##0")
        ' Ph has two indexes, Jisin_Renamed(level).Ph(stage): stage 0 is the value judged in 6-1,
        ' and stage 1 is the recalculated value printed in 6-2. Here the "#,##0" pattern shows no
        ' decimals, while the 6-2 counterpart shows three.
        SetTextToBookmark("S0601_Ph07", strTxt)


        '「β」　無次元数の算出（目地部）
        strTxt = Format(Keisu.α1(0), "0.0000;(-0.0000)")
        ' The template's Pv formula repeats β, Cp, Ec, A, L and Uh. Each placeholder is a separate
        ' bookmark, so identical values are written again under the Pv names.
        SetTextToBookmark("S0601_Pv01", strTxt)

        '「Cp」　無次元数の算出（目地部）
        strTxt = Format(Keisu.Cx1(0), "0.0000;(-0.0000)")
        SetTextToBookmark("S0601_Pv02", strTxt)

        '「Ec」　無次元数の算出（目地部）
        strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
        SetTextToBookmark("S0601_Pv03", strTxt)

        '「A」　無次元数の算出（目地部）
        strTxt = Format(Gosei.A(0), "0.000000;(-0.000000)")
        SetTextToBookmark("S0601_Pv04", strTxt)

        '「L」　無次元数の算出（目地部）
        strTxt = Format(T_data.L, "0.0;(-0.0)")
        SetTextToBookmark("S0601_Pv05", strTxt)

        '「Uh」　無次元数の算出（目地部）
        strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
        SetTextToBookmark("S0601_Pv06", strTxt)

        '「Uv」　無次元数の算出（目地部）
        strTxt = Format(T_data.Uv(0), "0.0000;(-0.0000)")
        ' Uv appears only in the Pv formula, so it has no Ph counterpart.
        SetTextToBookmark("S0601_Pv07", strTxt)

        '「Pv」　地震時鉛直力の計算（目地左）
        strTxt = FormatNumber(Jisin_Renamed(0).Pv_Renamed(0), "#,##0")
        ' Pv_Renamed(0) is the pre-separation vertical force of the first level, which is the
        ' value the P formula below takes as input.
        SetTextToBookmark("S0601_Pv08", strTxt)


        '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = Format(Jisin_Renamed(0).Ph(0), "0;(-0)")
        ' Ph and Pv are written again as inputs of the P formula with "0;(-0)". That pattern
        ' rounds to a whole number and has no thousands separator, so 12345.6 prints as "12346",
        ' while the result bookmarks above use the grouped "#,##0" pattern.
        SetTextToBookmark("S0601_P01", strTxt)

        '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = Format(Jisin_Renamed(0).Pv_Renamed(0), "0;(-0)")
        SetTextToBookmark("S0601_P02", strTxt)

        '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = FormatNumber(Jisin_Renamed(0).P(0), "#,##0")
        ' P(0) appears twice: grouped here as the result of the P formula, and ungrouped at
        ' S0601_P´01 as the input of the P´ formula.
        SetTextToBookmark("S0601_P03", strTxt)

        '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = Format(Jisin_Renamed(0).P(0), "0;(-0)")
        SetTextToBookmark("S0601_P´01", strTxt)

        '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = FormatNumber(Jisin_Renamed(0).P_d(0), "#,##0.000")
        ' P_d(0), printed as P´, is the value set against Pe in the separation judgement; it fills
        ' this bookmark and again S0601_P´03.
        SetTextToBookmark("S0601_P´02", strTxt)

        '「Pe」　離間時荷重
        strTxt = Format(PC_def.Spe, "0.0;(-0.0)")
        ' Spe, AP and Np are the inputs printed beside Pe. They come from PC_def and carry no
        ' level index, so the LevelFlag = 2 block repeats them unchanged.
        SetTextToBookmark("S0601_Pe01", strTxt)

        '「Pe」　離間時荷重
        strTxt = Format(PC_def.AP, "0.0;(-0.0)")
        SetTextToBookmark("S0601_Pe02", strTxt)

        '「Pe」　離間時荷重
        strTxt = Format(PC_def.Np, "0;(-0)")
        SetTextToBookmark("S0601_Pe03", strTxt)

        '「Pe」　離間時荷重
        strTxt = FormatNumber(Jisin_Renamed(0).Pe, "#,##0.000")
        ' Pe has no stage index, only one value per level; 6-1 prints it here and 6-3 prints it
        ' again as an input of Tn.
        SetTextToBookmark("S0601_Pe04", strTxt)


        '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
        strTxt = FormatNumber(Jisin_Renamed(0).P_d(0), "#,##0.000")
        SetTextToBookmark("S0601_P´03", strTxt)

        '「Pe」　離間時荷重
        strTxt = IIf(Jisin_Renamed(0).N_out = 1, "≧", "＜")
        ' The sign between P´ and Pe comes from the stored N_out flag, not from comparing the two
        ' printed numbers, so it always matches the verdict written at S0601_Rikan01. N_out = 1
        ' prints "≧", and 0 or any other value prints "＜".
        SetTextToBookmark("S0601_MathMark01", strTxt)

        '「Pe」　離間時荷重
        strTxt = FormatNumber(Jisin_Renamed(0).Pe, "#,##0.000")
        SetTextToBookmark("S0601_Pe05", strTxt)

        '「离間有無　するorしない」　水平荷重は有効か
        strTxt = IIf(Jisin_Renamed(0).N_out = 1, "する", "しない")
        ' The same N_out test picks the verdict word: 1 means separation occurs ("する"), and any
        ' other value means it does not.
        SetTextToBookmark("S0601_Rikan01", strTxt)

        ' Only LevelFlag = 2 fills the second case, the bookmarks numbered from 08 onward, using
        ' element 1 of Jisin_Renamed and Uh/Uv(1); with any other value those bookmarks keep their
        ' template text. α1, Cx1 and A still use index 0 in this block because that index is the
        ' stage, not the level.
        If LevelFlag = 2 Then


            '-------------------------------------------
            '見本　P_08~P_09
            '-------------------------------------------
            '「β」　無次元数の算出（目地部）
            strTxt = Format(Keisu.α1(0), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Ph08", strTxt)

            '「Cp」　無次元数の算出（目地部）
            strTxt = Format(Keisu.Cx1(0), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Ph09", strTxt)

            '「Ec」　無次元数の算出（目地部）
            strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
            SetTextToBookmark("S0601_Ph10", strTxt)

            '「A」　無次元数の算出（目地部）
            strTxt = Format(Gosei.A(0), "0.000000;(-0.000000)")
            SetTextToBookmark("S0601_Ph11", strTxt)

            '「L」　無次元数の算出（目地部）
            strTxt = Format(T_data.L, "0.0;(-0.0)")
            SetTextToBookmark("S0601_Ph12", strTxt)

            '「Uh」　無次元数の算出（目地部）
            strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
            ' Uh(1) and Uv(1) are the level-2 values, and in 6-1 they are the only shared inputs
            ' whose values differ between the two cases.
            SetTextToBookmark("S0601_Ph13", strTxt)

            '「Ph」　地震時鉛直力の計算（目地左）
            strTxt = FormatNumber(Jisin_Renamed(1).Ph(0), "#,##0")
            ' Jisin_Renamed(1).Ph(0) is the level-2 force at the pre-separation stage.
            SetTextToBookmark("S0601_Ph14", strTxt)


            '「β」　無次元数の算出（目地部）
            strTxt = Format(Keisu.α1(0), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Pv09", strTxt)

            '「Cp」　無次元数の算出（目地部）
            strTxt = Format(Keisu.Cx1(0), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Pv10", strTxt)

            '「Ec」　無次元数の算出（目地部）
            strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
            SetTextToBookmark("S0601_Pv11", strTxt)

            '「A」　無次元数の算出（目地部）
            strTxt = Format(Gosei.A(0), "0.000000;(-0.000000)")
            SetTextToBookmark("S0601_Pv12", strTxt)

            '「Ｌ」　無次元数の算出（目地部）
            strTxt = Format(T_data.L, "0.0;(-0.0)")
            SetTextToBookmark("S0601_Pv13", strTxt)

            '「Uh」　無次元数の算出（目地部）
            strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Pv14", strTxt)

            '「Uv」　無次元数の算出（目地部）
            strTxt = Format(T_data.Uv(1), "0.0000;(-0.0000)")
            SetTextToBookmark("S0601_Pv15", strTxt)

            '「Pv」　地震時鉛直力の計算（目地左）
            strTxt = FormatNumber(Jisin_Renamed(1).Pv_Renamed(0), "#,##0")
            SetTextToBookmark("S0601_Pv16", strTxt)


            '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = Format(Jisin_Renamed(1).Ph(0), "0;(-0)")
            SetTextToBookmark("S0601_P04", strTxt)

            '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = Format(Jisin_Renamed(1).Pv_Renamed(0), "0;(-0)")
            SetTextToBookmark("S0601_P05", strTxt)

            '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = FormatNumber(Jisin_Renamed(1).P(0), "#,##0")
            SetTextToBookmark("S0601_P06", strTxt)

            '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = Format(Jisin_Renamed(1).P(0), "0;(-0)")
            SetTextToBookmark("S0601_P´04", strTxt)

            '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = FormatNumber(Jisin_Renamed(1).P_d(0), "#,##0.000")
            SetTextToBookmark("S0601_P´05", strTxt)

            '「Pe」　離間時荷重
            strTxt = Format(PC_def.Spe, "0.0;(-0.0)")
            ' The PC_def inputs are repeated for level 2; of the Pe bookmarks only S0601_Pe09 and
            ' S0601_Pe10 read element 1.
            SetTextToBookmark("S0601_Pe06", strTxt)

            '「Pe」　離間時荷重
            strTxt = Format(PC_def.AP, "0.0;(-0.0)")
            SetTextToBookmark("S0601_Pe07", strTxt)

            '「Pe」　離間時荷重
            strTxt = Format(PC_def.Np, "0;(-0)")
            SetTextToBookmark("S0601_Pe08", strTxt)

            '「Pe」　離間時荷重
            strTxt = FormatNumber(Jisin_Renamed(1).Pe, "#,##0.000")
            SetTextToBookmark("S0601_Pe09", strTxt)


            '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
            strTxt = FormatNumber(Jisin_Renamed(1).P_d(0), "#,##0.000")
            SetTextToBookmark("S0601_P´06", strTxt)

            '「Pe」　離間時荷重
            strTxt = IIf(Jisin_Renamed(1).N_out = 1, "≧", "＜")
            ' Element 1's own N_out is tested here, so the two levels can show different signs and
            ' verdicts.
            SetTextToBookmark("S0601_MathMark02", strTxt)

            '「Pe」　離間時荷重
            strTxt = FormatNumber(Jisin_Renamed(1).Pe, "#,##0.000")
            SetTextToBookmark("S0601_Pe10", strTxt)

            '「离間有無　するorしない」　水平荷重は有効か
            strTxt = IIf(Jisin_Renamed(1).N_out = 1, "する", "しない")
            SetTextToBookmark("S0601_Rikan02", strTxt)

        End If

        '-------------------------------------------
        '見本　P_09
        '-------------------------------------------
        '「6－2 地震時軸力の計算」
        SetReportProgress(bw, "「6－2 地震時軸力の計算」")

        'キャンセルされているか調べる
        If bw.CancellationPending = True Then
            '「キャンセル」なら抜ける
            e.Cancel = True
            Exit Sub
        End If

        ' LevelFlag picks the layout of 6-2: exactly 1 takes the single-case path, and any other
        ' value, including 2, takes the two-case path below, which reads element 1.
        If LevelFlag = 1 Then

            ' Detail values are written only when separation was found. In that case N_out is 1
            ' and also serves as the stage index, so α1(1), Cx1(1), A(1) and Pv_Renamed(1) are the
            ' recalculated values.
            If Jisin_Renamed(0).N_out = 1 Then
                '「離間する」
                strTxt = "離間すると見なして､要領(案)式(解 2.4.1)～(解 2.4.9)により算出する。"
                SetTextToBookmark("S0602_Rikan01", strTxt)

                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)")
                ' Keisu.α1(N_out) resolves to index 1 inside this branch, the value after
                ' separation, unlike the index 0 printed in 6-1.
                SetTextToBookmark("S0602_Ph01", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                ' Cx1's pattern is chosen from N_out: 0 would give four decimals and 1 gives one.
                ' Inside this branch N_out is always 1, so a value of 12 prints as "12.0" rather
                ' than "12.0000".
                SetTextToBookmark("S0602_Ph02", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Ph03", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(0).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Ph04", strTxt)

                '「L」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Ph05", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
                ' Uh and Uv keep index 0 because that index is the level, and this path covers a
                ' single level only.
                SetTextToBookmark("S0602_Ph06", strTxt)

                '「Ph」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(0).Ph(1), "#,##0.000")
                ' Ph(1), the recalculated stage, is shown with three decimals, whereas the 6-1
                ' Ph(0) is shown as a whole number.
                SetTextToBookmark("S0602_Ph07", strTxt)


                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv01", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Pv02", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Pv03", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(0).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Pv04", strTxt)

                '「Ｌ」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Pv05", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv06", strTxt)

                '「Uv」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uv(0), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv07", strTxt)

                '「Pv」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(0).Pv_Renamed(Jisin_Renamed(0).N_out), "#,##0.000")
                ' Pv_Renamed is indexed by N_out while Ph, P and P_d below use a literal 1; inside
                ' this branch both indexes equal 1.
                SetTextToBookmark("S0602_Pv08", strTxt)


                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).Ph(1), "0.000;(-0.000)")
                ' In 6-2 the inputs of the P formula use "0.000;(-0.000)" instead of the
                ' whole-number pattern of 6-1, so 12.5 prints as "12.500".
                SetTextToBookmark("S0602_P01", strTxt)

                '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).Pv_Renamed(Jisin_Renamed(0).N_out), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P02", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(0).P(1), "#,##0.000")
                SetTextToBookmark("S0602_P03", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).P(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P´01", strTxt)

                '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(0).P_d(1), "#,##0.000")
                ' P_d(1) is also the value that 6-3 and 6-4 later print as an input of Tn and W.
                SetTextToBookmark("S0602_P´02", strTxt)

            Else
                '「离間しない」
                strTxt = "離間しない見なして､再計算は行わない。"
                ' No recalculation: only the explanatory sentence is written, and the S0602 detail
                ' bookmarks such as Ph01 to P´02 receive no values.
                SetTextToBookmark("S0602_Rikan01", strTxt)
                strTxt = ""
                ' S0602_All receives an empty string in place of the detail values of 6-2.
                SetTextToBookmark("S0602_All", strTxt)

            End If
        Else

            ' With two levels, three N_out combinations are handled: both 1, level 1 = 0 with
            ' level 2 = 1, and both 0. Level 1 = 1 with level 2 = 0, or any N_out other than 0 or
            ' 1, matches none of them, and then no S0602 bookmark is written at all.
            If Jisin_Renamed(0).N_out = 1 And Jisin_Renamed(1).N_out = 1 Then

                '「離間する」
                strTxt = "離間すると見なして､要領(案)式(解 2.4.1)～(解 2.4.9)により算出する。"
                ' Both levels separate, so the sentence is the same as on the single-level path.
                SetTextToBookmark("S0602_Rikan01", strTxt)

                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)")
                ' From here to S0602_P´02 the code fills the same bookmark names, from element 0,
                ' as the LevelFlag = 1 path does, so a change to one copy needs the same change in
                ' the other.
                SetTextToBookmark("S0602_Ph01", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Ph02", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Ph03", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(0).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Ph04", strTxt)

                '「L」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Ph05", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Ph06", strTxt)

                '「Ph」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(0).Ph(1), "#,##0.000")
                SetTextToBookmark("S0602_Ph07", strTxt)


                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv01", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Pv02", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Pv03", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(0).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Pv04", strTxt)

                '「Ｌ」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Pv05", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(0), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv06", strTxt)

                '「Uv」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uv(0), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv07", strTxt)

                '「Pv」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(0).Pv_Renamed(Jisin_Renamed(0).N_out), "#,##0.000")
                SetTextToBookmark("S0602_Pv08", strTxt)


                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).Ph(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P01", strTxt)

                '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).Pv_Renamed(Jisin_Renamed(0).N_out), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P02", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(0).P(1), "#,##0.000")
                SetTextToBookmark("S0602_P03", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(0).P(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P´01", strTxt)

                '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(0).P_d(1), "#,##0.000")
                SetTextToBookmark("S0602_P´02", strTxt)


                '-------------------------------------------
                '見本　P_10
                '-------------------------------------------
                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)")
                ' Element 1's N_out selects the stage; this branch requires it to be 1, so index
                ' 1, the value after separation, is read.
                SetTextToBookmark("S0602_Ph08", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Ph09", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Ph10", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(1).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Ph11", strTxt)

                '「L」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Ph12", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
                ' Uh(1) and Uv(1) are the level-2 values, paired with element 1 of Jisin_Renamed.
                SetTextToBookmark("S0602_Ph13", strTxt)

                '「Ph」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(1).Ph(1), "#,##0.000")
                SetTextToBookmark("S0602_Ph14", strTxt)


                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv09", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Pv10", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Pv11", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(1).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Pv12", strTxt)

                '「Ｌ」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Pv13", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv14", strTxt)

                '「Uv」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uv(1), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv15", strTxt)

                '「Pv」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(1).Pv_Renamed(Jisin_Renamed(1).N_out), "#,##0.000")
                ' As for level 1, Pv_Renamed is indexed by N_out while Ph, P and P_d use a literal
                ' 1, and both resolve to 1 inside this branch.
                SetTextToBookmark("S0602_Pv16", strTxt)


                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).Ph(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P04", strTxt)

                '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).Pv_Renamed(Jisin_Renamed(1).N_out), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P05", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(1).P(1), "#,##0.000")
                SetTextToBookmark("S0602_P06", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).P(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P´03", strTxt)

                '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(1).P_d(1), "#,##0.000")
                SetTextToBookmark("S0602_P´04", strTxt)


            ElseIf Jisin_Renamed(0).N_out = 0 And Jisin_Renamed(1).N_out = 1 Then
                '「離間する」
                strTxt = "レベル2地震動時の場合のみ離間すると見なして､要領(案)式(解 2.4.1)～(解 2.4.9)により算出する。"
                ' Only level 2 separates, so the sentence says the recalculation applies to level
                ' 2 alone.
                SetTextToBookmark("S0602_Rikan01", strTxt)
                strTxt = ""
                ' The level-1 part, S0602_All, is given an empty string, while the level-2
                ' bookmarks from Ph08 onward are still filled below.
                SetTextToBookmark("S0602_All", strTxt)


                '-------------------------------------------
                '見本　P_11
                '-------------------------------------------
                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)")
                ' These are the same bookmark names as in the both-separate branch, so the level-2
                ' block is filled identically whichever of the two branches ran.
                SetTextToBookmark("S0602_Ph08", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Ph09", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Ph10", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(1).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Ph11", strTxt)

                '「L」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Ph12", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Ph13", strTxt)

                '「Ph」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(1).Ph(1), "#,##0.000")
                SetTextToBookmark("S0602_Ph14", strTxt)


                '「β」　無次元数の算出（目地部）
                strTxt = Format(Keisu.α1(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv09", strTxt)

                '「Cp」　無次元数の算出（目地部）
                strTxt = Format(Keisu.Cx1(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)"))
                SetTextToBookmark("S0602_Pv10", strTxt)

                '「Ec」　無次元数の算出（目地部）
                strTxt = Format(Zai.Ec * 1000 * 10 ^ (-7), "0.00;(-0.00)")
                SetTextToBookmark("S0602_Pv11", strTxt)

                '「A」　無次元数の算出（目地部）
                strTxt = Format(Gosei.A(Jisin_Renamed(1).N_out), "0.000000;(-0.000000)")
                SetTextToBookmark("S0602_Pv12", strTxt)

                '「Ｌ」　無次元数の算出（目地部）
                strTxt = Format(T_data.L, "0.0;(-0.0)")
                SetTextToBookmark("S0602_Pv13", strTxt)

                '「Uh」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uh(1), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv14", strTxt)

                '「Uv」　無次元数の算出（目地部）
                strTxt = Format(T_data.Uv(1), "0.0000;(-0.0000)")
                SetTextToBookmark("S0602_Pv15", strTxt)

                '「Pv」　地震時鉛直力の計算（目地左）
                strTxt = FormatNumber(Jisin_Renamed(1).Pv_Renamed(Jisin_Renamed(1).N_out), "#,##0.000")
                SetTextToBookmark("S0602_Pv16", strTxt)


                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).Ph(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P04", strTxt)

                '「Pv」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).Pv_Renamed(Jisin_Renamed(1).N_out), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P05", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(1).P(1), "#,##0.000")
                SetTextToBookmark("S0602_P06", strTxt)

                '「P」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = Format(Jisin_Renamed(1).P(1), "0.000;(-0.000)")
                SetTextToBookmark("S0602_P´03", strTxt)

                '「P´」　全荷重作用時の軸力及び鉛直荷重と曲げモーメントの状態（目地部）
                strTxt = FormatNumber(Jisin_Renamed(1).P_d(1), "#,##0.000")
                SetTextToBookmark("S0602_P´04", strTxt)


            ElseIf Jisin_Renamed(0).N_out = 0 And Jisin_Renamed(1).N_out = 0 Then
                '「离間しない」
                strTxt = "離間しないと見なして､再計算は行わない。"
                ' Neither level separates: S0602_All and S0602_All2 both receive an empty string,
                ' and only the sentence in S0602_Rikan01 remains.
                SetTextToBookmark("S0602_Rikan01", strTxt)
                strTxt = ""
                SetTextToBookmark("S0602_All", strTxt)
                strTxt = ""
                SetTextToBookmark("S0602_All2", strTxt)

            End If

        End If

        '-------------------------------------------
        '見本　P_11~P_12
        '-------------------------------------------
        '「6－3 ＰＣ鋼材応力度の検討」
        SetReportProgress(bw, "「6－3 ＰＣ鋼材応力度の検討」")

        'キャンセルされているか調べる
        If bw.CancellationPending = True Then
            '「キャンセル」なら抜ける
            e.Cancel = True
            ' A cancel here keeps sections 6-1 and 6-2 filled and skips the steel and
            ' joint-opening checks.
            Exit Sub
        End If

        '「Tn」　地震時のプレストレスの計算
        strTxt = Format(Jisin_Renamed(0).P_d(1), "0.000;(-0.000)")
        ' P_d(1) is read whatever N_out was, so the values printed in 6-3 do not depend on which
        ' 6-2 branch ran.
        SetTextToBookmark("S0603_Tn01", strTxt)

        '「Tn」　地震時のプレストレスの計算
        strTxt = Format(Jisin_Renamed(0).Pe, "0.000;(-0.000)")
        ' This Pe is the same per-level value already printed in 6-1.
        SetTextToBookmark("S0603_Tn02", strTxt)

        '「Tn」　地震時のプレストレスの計算
        strTxt = Format(PC_def.Np, "0;(-0)")
        SetTextToBookmark("S0603_Tn03", strTxt)

        '「Tn」　地震時のプレストレスの計算
        strTxt = FormatNumber(Jisin_Renamed(0).Tn, "#,##0.000")
        ' Tn is printed twice: as the result of its formula here, and again at S0603_Tn05 in the
        ' comparison with Pa.
        SetTextToBookmark("S0603_Tn04", strTxt)

        '「Pｓｙ」　設計荷重(応力度の照査)
        strTxt = Format(PC_def.Spy, "0;(-0)")
        ' Spy and AP are the inputs printed beside Pa; both come from PC_def and are shared by
        ' both levels.
        SetTextToBookmark("S0603_Pa01", strTxt)

        '「Ap」　使用するグラウトホールダクトの面積
        strTxt = Format(PC_def.AP, "0.0;(-0.0)")
        SetTextToBookmark("S0603_Pa02", strTxt)

        '「Pa」　照査を行う構造部材の設計荷重
        strTxt = FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000")
        SetTextToBookmark("S0603_Pa03", strTxt)

        '「Tn」　地震時のプレストレスの計算
        strTxt = FormatNumber(Jisin_Renamed(0).Tn, "#,##0.000")
        SetTextToBookmark("S0603_Tn05", strTxt)

        '「Tn」　地震時のプレストレスの計算
        strTxt = IIf(Jisin_Renamed(0).PC_Out = 1, "≧", "＜")
        ' As in 6-1, the sign comes from the stored PC_Out flag, not from comparing Tn and Pa
        ' here: 1 prints "≧", and any other value prints "＜".
        SetTextToBookmark("S0603_MathMark01", strTxt)

        '「Pa」　照査を行う構造部材の設計荷重
        strTxt = FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000")
        SetTextToBookmark("S0603_Pa04", strTxt)

        '「鋼材応力度照査結果」　の結果
        strTxt = IIf(Jisin_Renamed(0).PC_Out = 1, "許容値をオーバーしている。", "安全である。")
        ' PC_Out = 1 prints that the allowable value is exceeded; any other value prints the safe
        ' verdict, so the sign and the verdict always agree.
        SetTextToBookmark("S0603_Kekka01", strTxt)

        ' The second-level steel check is filled only when LevelFlag is exactly 2, with element 1
        ' supplying P_d(1), Pe, Tn, Pa and PC_Out.
        If LevelFlag = 2 Then

            '-------------------------------------------
            '見本　P_12
            '-------------------------------------------
            '「Tn」　地震時のプレストレスの計算
            strTxt = Format(Jisin_Renamed(1).P_d(1), "0.000;(-0.000)")
            SetTextToBookmark("S0603_Tn06", strTxt)

            '「Tn」　地震時のプレストレスの計算
            strTxt = Format(Jisin_Renamed(1).Pe, "0.000;(-0.000)")
            SetTextToBookmark("S0603_Tn07", strTxt)

            '「Tn」　地震時のプレストレスの計算
            strTxt = Format(PC_def.Np, "0;(-0)")
            SetTextToBookmark("S0603_Tn08", strTxt)

            '「Tn」　地震時のプレストレスの計算
            strTxt = FormatNumber(Jisin_Renamed(1).Tn, "#,##0.000")
            SetTextToBookmark("S0603_Tn09", strTxt)

            '「Pｓｙ」　設計荷重(応力度の照査)
            strTxt = Format(PC_def.Spy, "0;(-0)")
            SetTextToBookmark("S0603_Pa05", strTxt)

            '「Ap」　使用するグラウトホールダクトの面積
            strTxt = Format(PC_def.AP, "0.0;(-0.0)")
            SetTextToBookmark("S0603_Pa06", strTxt)

            '「Pa」　照査を行う構造部材の設計荷重
            strTxt = FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000")
            SetTextToBookmark("S0603_Pa07", strTxt)

            '「Tn」　地震時のプレストレスの計算
            strTxt = FormatNumber(Jisin_Renamed(1).Tn, "#,##0.000")
            SetTextToBookmark("S0603_Tn10", strTxt)

            '「Tn」　地震時のプレストレスの計算
            strTxt = IIf(Jisin_Renamed(1).PC_Out = 1, "≧", "＜")
            SetTextToBookmark("S0603_MathMark02", strTxt)

            '「Pa」　照査を行う構造部材の設計荷重
            strTxt = FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000")
            SetTextToBookmark("S0603_Pa08", strTxt)

            '「鋼材応力度照査結果」　の結果
            strTxt = IIf(Jisin_Renamed(1).PC_Out = 1, "許容値をオーバーしている。", "安全である。")
            SetTextToBookmark("S0603_Kekka02", strTxt)

        End If

        '-------------------------------------------
        '見本　P_12~P_13
        '-------------------------------------------
        '「6－4 目地開き量の検討」
        SetReportProgress(bw, "「6－4 目地開き量の検討」")

        'キャンセルされているか調べる
        If bw.CancellationPending = True Then
            '「キャンセル」なら抜ける
            e.Cancel = True
            ' A cancel here keeps 6-1 to 6-3 filled and leaves the joint-opening bookmarks
            ' untouched.
            Exit Sub
        End If

        '「W」　目地開き量の計算
        strTxt = Format(Jisin_Renamed(0).P_d(1), "0.000;(-0.000)")
        ' The inputs of W are P_d(1) of the level, Gosei.Kp, PC_def.Np and Zai.Nc; between the two
        ' levels only P_d, W, W_Out and Wa differ.
        SetTextToBookmark("S0604_W01", strTxt)

        '「W」　目地開き量の計算
        strTxt = Format(Gosei.Kp, "0.0;(-0.0)")
        SetTextToBookmark("S0604_W02", strTxt)

        '「W」　目地開き量の計算
        strTxt = Format(PC_def.Np, "0;(-0)")
        SetTextToBookmark("S0604_W03", strTxt)

        '「W」　目地開き量の計算
        strTxt = Format(Zai.Nc, "0;(-0)")
        SetTextToBookmark("S0604_W04", strTxt)

        '「W」　目地開き量の計算
        strTxt = FormatNumber(Jisin_Renamed(0).W * 1000, "#,##0.000")
        ' W is multiplied by 1000 before formatting, so W = 0.0025 becomes 2.5 and is formatted
        ' with the "#,##0.000" pattern. The same scaled value fills both S0604_W05 and S0604_W06.
        SetTextToBookmark("S0604_W05", strTxt)

        '「W」　目地開き量の計算
        strTxt = FormatNumber(Jisin_Renamed(0).W * 1000, "#,##0.000")
        SetTextToBookmark("S0604_W06", strTxt)

        '「≧or＜」　目地の許容値との比較
        strTxt = IIf(Jisin_Renamed(0).W_Out = 1, "≧", "＜")
        ' W_Out decides the sign: 1 prints "≧" and any other value "＜". Wa, printed next, is used
        ' as stored, without the ×1000 scaling applied to W.
        SetTextToBookmark("S0604_MathMark01", strTxt)

        '「Wa」　目地部　目地開き量の限界値
        strTxt = FormatNumber(Zai.Wa(0), "#,##0.0")
        ' Wa is indexed by level: Wa(0) is the limit for the first case, and Wa(1) for level 2.
        SetTextToBookmark("S0604_Wa01", strTxt)


        '「目地開き量の照査結果」　の結果
        strTxt = IIf(Jisin_Renamed(0).W_Out = 1, "許容値をオーバーしている。", "安全である。")
        ' W_Out = 1 prints that the allowable value is exceeded, and any other value the safe
        ' verdict.
        SetTextToBookmark("S0604_Kekka01", strTxt)

        ' The level-2 joint opening is filled only when LevelFlag is exactly 2, reading element 1
        ' and the limit Wa(1).
        If LevelFlag = 2 Then

            '-------------------------------------------
            '見本　P_13
            '-------------------------------------------
            '「W」　目地開き量の計算
            strTxt = Format(Jisin_Renamed(1).P_d(1), "0.000;(-0.000)")
            SetTextToBookmark("S0604_W07", strTxt)

            '「W」　目地開き量の計算
            strTxt = Format(Gosei.Kp, "0.0;(-0.0)")
            SetTextToBookmark("S0604_W08", strTxt)

            '「W」　目地開き量の計算
            strTxt = Format(PC_def.Np, "0;(-0)")
            SetTextToBookmark("S0604_W09", strTxt)

            '「W」　目地開き量の計算
            strTxt = Format(Zai.Nc, "0;(-0)")
            SetTextToBookmark("S0604_W10", strTxt)

            '「W」　目地開き量の計算
            strTxt = FormatNumber(Jisin_Renamed(1).W * 1000, "#,##0.000")
            SetTextToBookmark("S0604_W11", strTxt)

            '「W」　目地開き量の計算
            strTxt = FormatNumber(Jisin_Renamed(1).W * 1000, "#,##0.000")
            SetTextToBookmark("S0604_W12", strTxt)

            '「≧or＜」　目地の許容値との比較
            strTxt = IIf(Jisin_Renamed(1).W_Out = 1, "≧", "＜")
            SetTextToBookmark("S0604_MathMark02", strTxt)

            '「Wa」　目地部　目地開き量の限界値
            strTxt = FormatNumber(Zai.Wa(1), "#,##0.0")
            SetTextToBookmark("S0604_Wa02", strTxt)

            '「目地開き量の照査結果」　の結果
            strTxt = IIf(Jisin_Renamed(1).W_Out = 1, "許容値をオーバーしている。", "安全である。")
            ' No cancellation check follows this section, so a cancel requested during 6-4 lets
            ' the sub run to its end.
            SetTextToBookmark("S0604_Kekka02", strTxt)

        End If

    End Sub

End Module
