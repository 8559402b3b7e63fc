' Fills the report document's section 2 bookmarks with the culvert size, the model drawing, the
' soil-layer table, ground constants and material properties. It runs inside a BackgroundWorker,
' reporting progress and checking for cancellation as each part starts; on cancellation it sets
' e.Cancel and returns, leaving later bookmarks unfilled. All values come from shared module data
' (P_Size, C_Size, S_data, C_data, So_cnt, T_data, Zai, PC_def, LevelFlag) and are written through
' SetTextToBookmark against objDoc.
Imports VB = Microsoft.VisualBasic
Imports VBPrint = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel
Partial Module basPrintPC

    '   引数    bw As BackgroundWorker      :親のBackgroundWorkerオブジェクト
    '           e As System.ComponentModel.DoWorkEventArgs :イベント引数. 
    Private Sub PrintReport02(ByRef bw As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' Four corners of the drawing frame in order: top-left, top-right, bottom-right,
        ' bottom-left.
        Dim Posit(3) As points          '描画用座標
        ' Drawing scale found by the fit search below; it stays 0 when Bo or h is not positive.
        Dim DefaultHi As Single         '描画高さ
        Dim sCnt As Short               '作用荷重ケース
        ' Right edge X and bottom Y of the load drawing at the scale being tried.
        Dim Tani(1) As Single
        ' Left unassigned when Tiki is outside 0 to 2.
        Dim AreaType(0) As String       'Ａ，Ｂ，Ｃ区分
        Dim DataStr() As String

        '■ 寸法
        If P_Size.Kata = 1 Then
            ' Kata 1 writes one width, Bi×Hi×L; any other Kata writes the width as (Bi1+Bi2)×Hi×L.
            ReDim DataStr(5)
            DataStr(0) = "□－"
            DataStr(1) = P_Size.Bi
            DataStr(2) = "×"
            DataStr(3) = P_Size.Hi
            DataStr(4) = "×"
            DataStr(5) = P_Size.L
            SetTextToBookmark("S0200_Size", CStr(DataStr(0)) + CStr(DataStr(1)) + CStr(DataStr(2)) + CStr(DataStr(3)) + CStr(DataStr(4)) + CStr(DataStr(5)))
        Else
            ReDim DataStr(7)
            DataStr(0) = "□－("
            DataStr(1) = P_Size.Bi1
            DataStr(2) = "+"
            DataStr(3) = P_Size.Bi2
            DataStr(4) = ")×"
            DataStr(5) = P_Size.Hi
            DataStr(6) = "×"
            DataStr(7) = P_Size.L
            SetTextToBookmark("S0200_Size", CStr(DataStr(0)) + CStr(DataStr(1)) + CStr(DataStr(2)) + CStr(DataStr(3)) + CStr(DataStr(4)) + CStr(DataStr(5)) + CStr(DataStr(6)) + CStr(DataStr(7)))
        End If

        '■「2ー1 計算モデルの設定」---------------------------------------------------------------
        SetReportProgress(bw, "「2－1 計算モデルの設定」")

        'バックグランドワーカーのキャンセルチェック
        If bw.CancellationPending Then
            ' Cancel before any drawing, so the document is left with only the size bookmark
            ' filled.
            e.Cancel = True
            Exit Sub
        End If

        ' Field-code display is turned off while drawing and turned back on afterwards, so it
        ' stays off for the whole drawing step.
        With objDoc.PageSetup
            '交互のフィールド表示を停止する.
            .Application.ActiveWindow.View.ShowFieldCodes = False

            '台形図の座標を作成する
            Posit(0).X = .PageWidth / 2 - 230
            ' The frame is 460 points wide, centred on the page, with its top at Y 130 and its
            ' bottom on the bottom margin line.
            Posit(0).Y = 130
            Posit(1).X = .PageWidth / 2 + 230
            Posit(1).Y = Posit(0).Y
            Posit(2).X = Posit(1).X
            Posit(2).Y = .PageHeight - .BottomMargin
            Posit(3).X = Posit(0).X
            Posit(3).Y = Posit(2).Y

            '上載荷重作成
            If C_Size.Bo > 0 And S_data.h > 0 Then
                '改ページを判断
                DefaultHi = 0
                Tani(0) = 0
                Tani(1) = 0
                ' Coarse search in steps of 10: the scale grows until the drawing's right edge
                ' passes the right margin or its bottom passes the bottom margin, then it steps
                ' back once. For example, if 40 overflows, the search settles on 30.
                Do Until Tani(0) >= .PageWidth - .RightMargin Or Tani(1) >= (.PageHeight - .BottomMargin)
                    '荷重範囲全てが用紙枠内のときは次の処理へ
                    DefaultHi = DefaultHi + 10
                    ' Right edge is half the page width plus 115, plus half of Bo at this scale,
                    ' plus 55; the bottom edge is the frame top plus h at this scale, plus 41.
                    Tani(0) = objDoc.PageSetup.PageWidth / 2 + 115.0 + (C_Size.Bo / 2 * DefaultHi) + 15 + 40
                    Tani(1) = Posit(0).Y + (S_data.h * DefaultHi) + 5 + 36
                Loop
                DefaultHi = DefaultHi - 10

                ' Recomputes the edges at the backed-off scale; otherwise Tani still holds the
                ' overflowing values and the fine loop would not run.
                Tani(0) = objDoc.PageSetup.PageWidth / 2 + 115.0 + (C_Size.Bo / 2 * DefaultHi) + 15 + 40
                Tani(1) = Posit(0).Y + (S_data.h * DefaultHi) + 5 + 36

                ' Fine search in steps of 1 from the coarse result. For example, from 30, if 37 is
                ' the first scale that overflows, DefaultHi ends at 36.
                Do Until Tani(0) >= .PageWidth - .RightMargin Or Tani(1) >= (.PageHeight - .BottomMargin)
                    '荷重範囲全てが用紙枠内のときは次の処理へ
                    DefaultHi = DefaultHi + 1
                    Tani(0) = objDoc.PageSetup.PageWidth / 2 + 115.0 + (C_Size.Bo / 2 * DefaultHi) + 15 + 40
                    Tani(1) = Posit(0).Y + (S_data.h * DefaultHi) + 5 + 36
                Loop
                DefaultHi = DefaultHi - 1
            End If

            '区分の設定
            Select Case S_data.Tiki
                ' Tiki 0, 1 and 2 map to the full-width letters Ａ, Ｂ and Ｃ.
                Case 0
                    AreaType(0) = "Ａ"
                Case 1
                    AreaType(0) = "Ｂ"
                Case 2
                    AreaType(0) = "Ｃ"
            End Select
            SetTextToBookmark("S0201_AreaType", AreaType(0))

            '台形図と土質一般図の描画
            DrawDosituzu1("S0201_Image", Posit, DefaultHi, "図2－1 ボックスカルバートおよび土質一般図")

            '交互のフィールド表示を行う.
            .Application.ActiveWindow.View.ShowFieldCodes = True
        End With

        '■「2-2 地盤条件と地盤定数の設定」---------------------------------------------------------------
        SetReportProgress(bw, "「2－2 地盤条件と地盤定数の設定」")

        'バックグランドワーカーのキャンセルチェック
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' The template table has 20 layer rows. Row sCnt reads the zero-based C_data(sCnt - 1),
        ' and its bookmark suffix is two digits, so row 3 uses "03". Rows past So_cnt are skipped
        ' here and removed below.
        For sCnt = 1 To 20
            If sCnt <= So_cnt Then
                '層区分(1)
                SetTextToBookmark("S0202_SouKbn" + Format(sCnt, "00"), C_data(sCnt - 1).Skbun)
                '飽和重量(SC)
                SetTextToBookmark("S0202_SC" + Format(sCnt, "00"), C_data(sCnt - 1).SC)
                '土被り高さ・層厚(H)
                SetTextToBookmark("S0202_H" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).h, "#,##0.00"))
                '湿潤重量(γt)
                SetTextToBookmark("S0202_γt" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).rt1, "#,##0.0"))
                'Ｎ値(N)
                SetTextToBookmark("S0202_N" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).N, "#,##0.0"))
                'せん断弾性波速度(Vs)
                SetTextToBookmark("S0202_Vs" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).Vs, "#,##0"))
                '単位体積重量(γ)
                SetTextToBookmark("S0202_TG" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).Tg, "#,##0.000"))
                '単位体積重量(γteq)
                SetTextToBookmark("S0202_γteq" + Format(sCnt, "00"), FormatNumber(C_data(sCnt - 1).T_Syu, "#,##0.000"))
            End If
        Next sCnt
        '未使用行の削除
        If So_cnt < 20 Then
            ' Removes the rows from So_cnt + 1 through 20 of the table anchored at the row-20
            ' bookmark. For example, with 5 layers, rows 6 to 20 are removed.
            TebleDelRange("S0202_SouKbn20", So_cnt + 1, 20, 1)
        End If
        '検討断面の状態
        SetTextToBookmark("S0202_H21", FormatNumber(S_data.h, "#,##0.00"))
        ' Row 21 holds the section under study, taken from S_data rather than from C_data.
        SetTextToBookmark("S0202_TG21", FormatNumber(S_data.Tg, "#,##0.000"))
        '単位体積重量(σteq)
        SetTextToBookmark("S0202_γteq21", FormatNumber(S_data.T_Syu, "#,##0.000"))

        '■■■
        '1)地動による常時微動の速度 Ts
        SetTextToBookmark("S0202_Ts01", Format(S_data.Tg, "0.000;(-0.000)"))

        ' Ts uses the grouped three-decimal format, while Ta is written with two decimals and no
        ' grouping.
        SetTextToBookmark("S0202_Ts02", FormatNumber(S_data.Ts, "#,##0.000"))
        SetTextToBookmark("S0202_Ts03", Format(S_data.Ta, "#0.00"))

        '■■■
        'VDSBの算定
        SetTextToBookmark("S0202_VDS01", Format(S_data.h, "0.00;(-0.00)"))
        ' In the format "0.000;(-0.000)", the second part applies to negatives, so -0.25 becomes
        ' "(-0.250)".
        SetTextToBookmark("S0202_VDS02", Format(S_data.Ts, "0.000;(-0.000)"))
        SetTextToBookmark("S0202_VDS03", FormatNumber(S_data.Vds, "#,##0"))
        '■■■
        'Gsの算定
        SetTextToBookmark("S0202_Gs01", Format(S_data.T_Syu, "0.00;(-0.00)"))
        ' The constant 9.8 is written as a fixed figure beside T_Syu and Vds, the inputs shown for
        ' Gs.
        SetTextToBookmark("S0202_Gs02", Format(9.8, "0.0;(-0.0)"))
        SetTextToBookmark("S0202_Gs03", Format(S_data.Vds, "0;(-0)"))
        SetTextToBookmark("S0202_Gs04", FormatNumber(S_data.Gs, "#,##0"))
        '降伏応力
        SetTextToBookmark("S0202_K103", FormatNumber(S_data.K1, "#,##0"))
        SetTextToBookmark("S0202_K203", FormatNumber(S_data.K2, "#,##0"))
        SetTextToBookmark("S0202_K303", FormatNumber(S_data.K3, "#,##0"))

        ' The three C values are read from T_data, not from S_data.
        SetTextToBookmark("S0202_C1", FormatNumber(T_data.C1, "#,##0.00"))
        SetTextToBookmark("S0202_C2", FormatNumber(T_data.C2, "#,##0.00"))
        SetTextToBookmark("S0202_C3", FormatNumber(T_data.C3, "#,##0.00"))
        '液状化検討対象の判定
        '改良対象砂層(Sv)
        If S_data.SvChack = 1 Then
            ' When SvChack is 1, the Sv bookmark is cleared to an empty string.
            SetTextToBookmark("S0202_Sv", "")
        End If
        '地盤条件と地盤定数の検討結果表
        'H
        SetTextToBookmark("S0202_R_H", FormatNumber(S_data.h, "#,##0.000"))
        'γteq
        SetTextToBookmark("S0202_R_γteq", FormatNumber(S_data.T_Syu, "#,##0.000"))
        'TG
        SetTextToBookmark("S0202_R_TG", FormatNumber(S_data.Tg, "#,##0.000"))
        'Ts
        SetTextToBookmark("S0202_R_Ts", FormatNumber(S_data.Ts, "#,##0.000"))
        'VDS
        SetTextToBookmark("S0202_R_VDS", FormatNumber(S_data.Vds, "#,##0"))
        'MGS
        SetTextToBookmark("S0202_R_Gs", FormatNumber(S_data.Gs * 0.001, "#,##0.000"))
        'K
        SetTextToBookmark("S0202_R_K1", FormatNumber(S_data.K1 * 0.001, "#,##0.000"))
        ' The result table scales the K values by 0.001. For example, a K2 of 12500 is written as
        ' "12.500".
        SetTextToBookmark("S0202_R_K2", FormatNumber(S_data.K2 * 0.001, "#,##0.000"))
        SetTextToBookmark("S0202_R_K3", FormatNumber(S_data.K3 * 0.001, "#,##0.000"))
        'Sv
        SetTextToBookmark("S0202_R_Sv", FormatNumber(S_data.Sv(0), "#,##0.000"))
        ' The second Sv value is written only when LevelFlag is 2; with any other level, that
        ' bookmark keeps its template text. Ua and Wa below follow the same rule.
        If LevelFlag = 2 Then
            SetTextToBookmark("S0202_R_Sv2", FormatNumber(S_data.Sv(1), "#,##0.000"))
        End If
        'Z
        SetTextToBookmark("S0202_R_Z", FormatNumber(S_data.Z, "#,##0.000"))

        '■「2-3 ボックスカルバートの材料諸元」---------------------------------------------------------------
        SetReportProgress(bw, "「2－3 ボックスカルバートの材料諸元」")
        'コンクリートの特性(SC)
        SetTextToBookmark("S0202_σck01", FormatNumber(Zai.SCK, "#,##0.0"))
        ' Both Ec bookmarks receive the same value scaled by 0.0001, so an Ec of 250000 is written
        ' as "25.00".
        SetTextToBookmark("S0202_Ec01", FormatNumber(Zai.Ec * 0.0001, "#,##0.00"))    'Emc
        SetTextToBookmark("S0202_Ec02", FormatNumber(Zai.Ec * 0.0001, "#,##0.00"))    'Ecd
        'PCの特性
        SetTextToBookmark("S0202_PC01", PC_def.PCSYU)
        ' PCSYU is written as stored, while the other PC values are formatted numbers.
        SetTextToBookmark("S0202_PC02", FormatNumber(PC_def.Kei, "#,##0.0"))
        SetTextToBookmark("S0202_σpia01", FormatNumber(PC_def.Spia, "#,##0.0"))
        ' Both Ep bookmarks get Ep scaled by 0.00001, so 2000000 is written as "20.0".
        SetTextToBookmark("S0202_Ep01", FormatNumber(PC_def.Ep * 0.00001, "#,##0.0"))
        SetTextToBookmark("S0202_Ep02", FormatNumber(PC_def.Ep * 0.00001, "#,##0.0"))
        'ゴムシュー特性
        SetTextToBookmark("S0202_KatouType", SysZai_Renamed(Zai.Gomu).yobi)
        ' The first Ua value is always written; the second is written only at LevelFlag 2.
        SetTextToBookmark("S0202_Ua01", FormatNumber(Zai.Ua(0), "#,##0"))
        If LevelFlag = 2 Then
            SetTextToBookmark("S0202_Ua02", FormatNumber(Zai.Ua(1), "#,##0"))
        End If
        '角度
        SetTextToBookmark("S0202_Wa01", FormatNumber(Zai.Wa(0), "#,##0.0"))
        If LevelFlag = 2 Then
            SetTextToBookmark("S0202_Wa02", FormatNumber(Zai.Wa(1), "#,##0.0"))
        End If
    End Sub

End Module
