' Fills the section 9 bookmarks of a report (horizontal earth pressure from seismic ground strain)
' with values that were computed elsewhere, then formats them as text. The single routine writes
' three sub-sections in a fixed order: transfer rates, reduction coefficients, and displacement
' coefficients for the flexible joint. Each value is read from Keisu, T_data, Zai or unqualified
' arrays, formatted with FormatNumber, and written to a named bookmark through SetTextToBookmark.
' Before each sub-section it reports progress on the BackgroundWorker and then checks
' CancellationPending. On cancel it sets e.Cancel and skips every later sub-section, but bookmarks
' already filled stay filled.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Option Compare Text above makes string comparisons in this module case-insensitive, and Option
''' Strict Off lets the Short index be passed to VB.Format and used in concatenation without
''' explicit conversions.
''' </summary>
Module basPrintPC

    '9  水平土圧(地震時地盤ひずみ)に対する計算 
    Private Sub PrintReport09(ByRef bw As ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Loop index over the two elements, 0 and 1, of each two-element array. It is reused by
        ' all three loops and reset by each For.
        Dim i As Short
        ' Holds the bookmark name built for the next SetTextToBookmark call.
        Dim ss As String

        ' The progress text is sent before the cancel check, so the heading appears even when the
        ' run stops right after it.
        SetReportProgress(bw, "「9－1 地震時地盤ひずみのボックスカルバートに対する伝達率」")

        '中断されたか調べる
        If bw.CancellationPending Then
            'キャンセルされたとき
            e.Cancel = True
        Else

            ' Each pass writes six bookmarks, and the suffix is i + 1 formatted as two digits. For
            ' example, i = 0 gives "S0901_λ101" and i = 1 gives "S0901_λ102", so both array
            ' elements go to separate bookmarks.
            For i = 0 To 1
                'Ｓ－△－①－① 
                '計算以外の項目（外的荷重－②－⑥）ＭＡｘ１

                ss = "S0901_λ1" & VB.Format(i + 1, "00")    '変数名
                ' Keisu.λ1(0) written here is written again in 9-2 under S0902_R_λ101.
                SetTextToBookmark(ss, FormatNumber(Keisu.λ1(i), "#,##0.0000"))

                'Ｓ－△－①－② 
                '計算以外の項目（外的荷重－②－⑦）ＭＡｘ２

                ss = "S0901_λ2" & VB.Format(i + 1, "00")    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.λ2(i), "#,##0.0000"))

                'Ｓ－△－①－③ 
                '計算以外の項目（外的荷重－②－⑧）ＭＡｘ３

                ss = "S0901_λ3" & VB.Format(i + 1, "00")    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.λ3(i), "#,##0.0000"))

                'Ｓ－△－①－④ 
                '計算以外の項目（外的荷重－②－⑨）ＭＡ１１

                ss = "S0901_α1" & VB.Format(i + 1, "00")    '変数名
                ' The α2 and α3 arrays printed here are printed again in 9-3 as S0903_R_α2xx and
                ' S0903_R_α3xx.
                SetTextToBookmark(ss, FormatNumber(Keisu.α1(i), "#,##0.0000"))

                'Ｓ－△－①－⑤ 
                '計算以外の項目（外的荷重－②－⑩）ＭＡ２１

                ss = "S0901_α2" & VB.Format(i + 1, "00")    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.α2(i), "#,##0.0000"))

                'Ｓ－△－①－⑥ 
                '計算以外の項目（外的荷重－②－⑪）ＭＡ３１

                ss = "S0901_α3" & VB.Format(i + 1, "00")    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.α3(i), "#,##0.0000"))

            Next

            ' Unlike 9-1, this section mostly prints element 0 only, with suffix 01. The exception
            ' is Cx1, Cx2 and Cx3, which print both elements.
            SetReportProgress(bw, "「9－2 低減係数算定」")

            '中断されたか調べる
            If bw.CancellationPending Then
                'キャンセルされたとき
                e.Cancel = True
            Else

                'Ｓ－△－②－① 
                '自由項のみ（計算長－②－①）Ｌ´01
                ss = "S0902_L´01"    '変数名
                ' Uses the one-decimal pattern, while most of the coefficients below use four
                ' decimals.
                SetTextToBookmark(ss, FormatNumber(T_data.L_dash, "#,##0.0"))

                'Ｓ－△－②－③ 
                '自由項のみ（軸体－②－⑦）Ｌz
                ss = "S0902_Ls01"    '変数名
                ' Zai.Tugite fills the Ls01 bookmark, and its half fills X01 with two decimals.
                ' For example, a Tugite of 500 gives 250 in X01.
                SetTextToBookmark(ss, FormatNumber(Zai.Tugite, "#,##0.0"))

                'X01
                SetTextToBookmark("S0902_X01", FormatNumber(Zai.Tugite / 2, "#,##0.00"))


                'Ｓ－△－②－④ 
                '自由項のみ（杭の力学的特性－②－⑦）ν´01
                ss = "S0902_ν´01"    '変数名
                ' The ν´01 bookmark receives Keisu.γ_d, and the μ´01 bookmark below receives
                ' Keisu.μ_d. The bookmark names and the field names differ, so any change must
                ' keep this pairing.
                SetTextToBookmark(ss, FormatNumber(Keisu.γ_d, "#,##0.0000"))

                'Ｓ－△－②－⑤ 
                '自由項のみ（杭の力学的特性－②－⑧）μ´01
                ss = "S0902_μ´01"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.μ_d, "#,##0.0000"))

                'Ｓ－△－②－③－①
                'φ「１－１」 
                '共通部分（中間パラメータ－①－③）R_φ101
                ss = "S0902_R_φ101"    '変数名
                ' Fai_1 and Fai_2 come from Keisu, but the φ3h, φ3v, φ4h and φ4v arrays that
                ' follow are referenced without a qualifier.
                SetTextToBookmark(ss, FormatNumber(Keisu.Fai_1(0), "#,##0.0000"))

                'Ｓ－△－②－③－②
                'φ「２－１」 
                '共通部分（中間パラメータ－①－③）R_φ201
                ss = "S0902_R_φ201"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.Fai_2(0), "#,##0.0000"))

                'Ｓ－△－②－③－③
                'φ「３h－１」 
                '共通部分（中間パラメータ－①－③）R_φ3h01
                ss = "S0902_R_φ3h01"    '変数名
                ' The same φ3h(0) value is also written later to S0902_φ3h01, so it appears twice
                ' in the report.
                SetTextToBookmark(ss, FormatNumber(φ3h(0), "#,##0.0000"))

                'Ｓ－△－②－③－④
                'φ「３v－１」 
                '共通部分（中間パラメータ－①－③）R_φ3v01
                ss = "S0902_R_φ3v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(φ3v(0), "#,##0.0000"))

                'Ｓ－△－②－③－⑤
                'φ「４h－１」 
                '共通部分（中間パラメータ－①－③）R_φ4h01
                ss = "S0902_R_φ4h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(φ4h(0), "#,##0.0000"))

                'Ｓ－△－②－③－⑥
                'φ「４v－１」 
                '共通部分（中間パラメータ－①－③）R_φ4v01
                ss = "S0902_R_φ4v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(φ4v(0), "#,##0.0000"))

                'Ｓ－△－②－④－①
                '地盤反力係数「１」 
                '共通部分（地盤反力－①－④）R_λ101
                ss = "S0902_R_λ101"    '変数名
                ' This repeats the value already written to S0901_λ101 in 9-1.
                SetTextToBookmark(ss, FormatNumber(Keisu.λ1(0), "#,##0.0000"))

                'Ｓ－△－②－④－②－①
                '底版幅「１」 
                '共通部分（地盤反力－②－④－①）R_Cx101
                ss = "S0902_R_Cx101"    '変数名
                ' For Cx1, Cx2 and Cx3, element 0 goes to the …01 bookmark with four decimals and
                ' element 1 goes to the …02 bookmark with one decimal.
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx1(0), "#,##0.0000"))

                'Ｓ－△－②－④－②－②
                '底版幅「２」 
                '共通部分（地盤反力－②－④－②）R_Cx102
                ss = "S0902_R_Cx102"    '変数名
                ' Second element, formatted with only one decimal.
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx1(1), "#,##0.0"))

                'Ｓ－△－②－④－③－①
                '底版幅「１」 
                '共通部分（地盤反力－②－⑤－①）R_Cx201
                ss = "S0902_R_Cx201"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx2(0), "#,##0.0000"))

                'Ｓ－△－②－④－③－②
                '底版幅「２」 
                '共通部分（地盤反力－②－⑤－②）R_cx202
                ss = "S0902_R_Cx202"    '変数名
                ' The comment above spells the name as R_cx202, but the code writes the capital-C
                ' name S0902_R_Cx202.
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx2(1), "#,##0.0"))

                'Ｓ－△－②－④－④－①
                '底版幅「１」 
                '共通部分（地盤反力－②－⑥－①）R_Cx301
                ss = "S0902_R_Cx301"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx3(0), "#,##0.0000"))

                'Ｓ－△－②－④－④－②
                '底版幅「２」 
                '共通部分（地盤反力－②－⑥－②）R_Cx302
                ss = "S0902_R_Cx302"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.Cx3(1), "#,##0.0"))


                'Ｓ－△－②－⑤－①
                'δ「３h－１」（車道部）
                '（変位計算－②－⑤－①）φ3h01
                ss = "S0902_φ3h01"    '変数名
                ' The horizontal displacement block starts here. It repeats φ3h(0) and φ4h(0)
                ' under bookmarks without the R_ prefix, then writes ν, μ, β, F1–F5, Δ, C1–C4 and
                ' E1–E4 for element 0.
                SetTextToBookmark(ss, FormatNumber(φ3h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－①
                'δ「４h－１」（車道部）
                '（変位計算－②－⑤－②）φ4h01
                ss = "S0902_φ4h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(φ4h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－②
                'ν01
                '（変位計算－②－⑤－②）ν01
                ss = "S0902_ν01"    '変数名
                ' The bookmarks without the dash take Keisu.γ and Keisu.μ, while the dashed ν´01
                ' and μ´01 above take γ_d and μ_d.
                SetTextToBookmark(ss, FormatNumber(Keisu.γ, "#,##0.0000"))

                'Ｓ－△－②－⑤－②
                'μ01
                '（変位計算－②－⑤－②）μ01
                ss = "S0902_μ01"    '変数名
                SetTextToBookmark(ss, FormatNumber(Keisu.μ, "#,##0.0000"))

                'Ｓ－△－②－⑤－③
                'β01（車道部）
                '変位計算（車道部）（β01）βh01
                ss = "S0902_βh01"    '変数名
                SetTextToBookmark(ss, FormatNumber(βh(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－①
                'F「１h－１」（車道部）
                '（変位計算－②－⑤－④－①）f1h01
                ss = "S0902_f1h01"    '変数名
                ' In the horizontal block the F bookmarks are spelled with a lowercase f
                ' (S0902_f1h01). The vertical block uses an uppercase F (S0902_F1v01). Keep each
                ' spelling when editing either block.
                SetTextToBookmark(ss, FormatNumber(F1h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－②
                'F「２h－１」（車道部）
                '（変位計算－②－⑤－④－②）F2h01
                ss = "S0902_f2h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F2h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－③
                'F「３h－１」（車道部）
                '（変位計算－②－⑤－④－③）F3h01
                ss = "S0902_f3h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F3h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－④
                'F「４h－１」（車道部）
                '（変位計算－②－⑤－④－④）F4h01
                ss = "S0902_f4h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F4h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－⑤
                'F「５h－１」（車道部）
                '（変位計算－②－⑤－④－⑤）F5h01
                ss = "S0902_f5h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F5h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－④－⑥
                'Δ「１h－１」（車道部）
                '（変位計算－②－⑤－④－⑥）Δh01
                ss = "S0902_Δh01"    '変数名
                ' Δh(0) goes between the F and C groups, matching the order of the displacement
                ' calculation in the comments.
                SetTextToBookmark(ss, FormatNumber(Δh(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑤－①
                'Ｃ「１h－１」（車道部）
                '（変位計算－②－⑤－⑤－①）C1h01
                ss = "S0902_C1h01"    '変数名
                ' The C1h–C4h and E1h–E4h arrays are read at index 0 only, like every array in
                ' this block.
                SetTextToBookmark(ss, FormatNumber(C1h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑤－②
                'Ｃ「２h－１」（車道部）
                '（変位計算－②－⑤－⑤－②）C2h01
                ss = "S0902_C2h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C2h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑤－③
                'Ｃ「３h－１」（車道部）
                '（変位計算－②－⑤－⑤－③）C3h01
                ss = "S0902_C3h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C3h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑤－④
                'Ｃ「４h－１」（車道部）
                '（変位計算－②－⑤－⑤－④）C4h01
                ss = "S0902_C4h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C4h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑥－①
                'Ｅ「１h－１」（車道部）
                '（変位計算－②－⑤－⑥－①）E1h01
                ss = "S0902_E1h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E1h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑥－②
                'Ｅ「２h－１」（車道部）
                '（変位計算－②－⑤－⑥－②）E2h01
                ss = "S0902_E2h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E2h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑥－③
                'Ｅ「３h－１」（車道部）
                '（変位計算－②－⑤－⑥－③）E3h01
                ss = "S0902_E3h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E3h(0), "#,##0.0000"))

                'Ｓ－△－②－⑤－⑥－④
                'Ｅ「４h－１」（車道部）
                '（変位計算－②－⑤－⑥－④）E4h01
                ss = "S0902_E4h01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E4h(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－①
                'δ「３v－１」（車道部）
                '（変位計算－②－⑥－①）φ3v01
                ss = "S0902_φ3v01"    '変数名
                ' The vertical block repeats the horizontal block's structure: φ3v and φ4v, then
                ' β, F1–F5, Δ, C1–C4 and E1–E4, each from the matching v array at index 0.
                SetTextToBookmark(ss, FormatNumber(φ3v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－①
                'δ「４v－１」（車道部）
                '（変位計算－②－⑥－②）φ4v01
                ss = "S0902_φ4v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(φ4v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－③
                'β01（車道部）
                '変位計算（車道部）（β01）βv01
                ss = "S0902_βv01"    '変数名
                ' βv(0) is the vertical counterpart of βh(0), written under the v-suffixed
                ' bookmark name.
                SetTextToBookmark(ss, FormatNumber(βv(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－①
                'F「１v－１」（車道部）
                '（変位計算－②－⑥－④－①）f1v01
                ss = "S0902_F1v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F1v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－②
                'F「２v－１」（車道部）
                '（変位計算－②－⑥－④－②）F2v01
                ss = "S0902_F2v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F2v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－③
                'F「３v－１」（車道部）
                '（変位計算－②－⑥－④－③）F3v01
                ss = "S0902_F3v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F3v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－④
                'F「４v－１」（車道部）
                '（変位計算－②－⑥－④－④）F4v01
                ss = "S0902_F4v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F4v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－⑤
                'F「５v－１」（車道部）
                '（変位計算－②－⑥－④－⑤）F5v01
                ss = "S0902_F5v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(F5v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－④－⑥
                'Δ「１v－１」（車道部）
                '（変位計算－②－⑥－④－⑥）Δv01
                ss = "S0902_Δv01"    '変数名
                ' Δv(0) sits in the same position as Δh(0) in the horizontal block.
                SetTextToBookmark(ss, FormatNumber(Δv(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑤－①
                'Ｃ「１v－１」（車道部）
                '（変位計算－②－⑥－⑤－①）C1v01
                ss = "S0902_C1v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C1v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑤－②
                'Ｃ「２v－１」（車道部）
                '（変位計算－②－⑥－⑤－②）C2v01
                ss = "S0902_C2v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C2v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑤－③
                'Ｃ「３v－１」（車道部）
                '（変位計算－②－⑥－⑤－③）C3v01
                ss = "S0902_C3v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C3v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑤－④
                'Ｃ「４v－１」（車道部）
                '（変位計算－②－⑥－⑤－④）C4v01
                ss = "S0902_C4v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(C4v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑥－①
                'Ｅ「１v－１」（車道部）
                '（変位計算－②－⑥－⑥－①）E1v01
                ss = "S0902_E1v01"    '変数名
                ' The E1v–E4v arrays end the 9-2 section, and the cancel check for 9-3 follows.
                SetTextToBookmark(ss, FormatNumber(E1v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑥－②
                'Ｅ「２v－１」（車道部）
                '（変位計算－②－⑥－⑥－②）E2v01
                ss = "S0902_E2v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E2v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑥－③
                'Ｅ「３v－１」（車道部）
                '（変位計算－②－⑥－⑥－③）E3v01
                ss = "S0902_E3v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E3v(0), "#,##0.0000"))

                'Ｓ－△－②－⑥－⑥－④
                'Ｅ「４v－１」（車道部）
                '（変位計算－②－⑥－⑥－④）E4v01
                ss = "S0902_E4v01"    '変数名
                SetTextToBookmark(ss, FormatNumber(E4v(0), "#,##0.0000"))

                ' This is the last cancel check. If it is cancelled here, 9-1 and 9-2 are already
                ' written but none of the 9-3 bookmarks are.
                SetReportProgress(bw, "「9－3 可とう性継手部の変位係数算定グラフ」")

                '中断されたか調べる
                If bw.CancellationPending Then
                    'キャンセルされたとき
                    e.Cancel = True
                Else

                    '９－３

                    For i = 0 To 1
                        'Ｓ－△－③－③－①
                        '車道部「１」
                        ''共通部分（道路特性－③－②）R_Crh01
                        ss = "S0903_R_Ｃrh" & VB.Format(i + 1, "00")    '変数名
                        ' The first 9-3 loop writes the horizontal set (Crh, β2, γ2, α2, ξ2h, ξ3h,
                        ' ξ5h, ξ7h) with suffixes 01 and 02. The "Ｃ" in the bookmark name is the
                        ' full-width letter, not the ASCII C.
                        SetTextToBookmark(ss, FormatNumber(Keisu.Crh(i), "#,##0.000"))

                        'Ｓ－△－③－③－②
                        '地盤反力係数「１」 
                        '共通部分（地盤反力－①－③）R_β201
                        ss = "S0903_R_β2" & VB.Format(i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.β2(i), "#,##0.0000"))

                        'Ｓ－△－③－④－②
                        '道路－①－②
                        'total単位重量（軸体－③－②）
                        ss = "S0903_R_γ2" & VB.Format(i + 1, "00")    '変数名
                        ' Keisu.γ2 has no index, so the same value goes to S0903_R_γ201 and
                        ' S0903_R_γ202, and the second loop writes it again to 03 and 04.
                        SetTextToBookmark(ss, FormatNumber(Keisu.γ2, "#,##0.0000"))


                        '土圧計算－③－⑥－①「１」
                        'Ｓ－△－③－⑥－①－①
                        '土圧－②－①Ｐ´02
                        ss = "S0903_R_α2" & VB.Format(i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.α2(i), "#,##0.0000"))


                        '土圧計算－③－⑥－①「２」
                        'Ｓ－△－③－⑥－①－②
                        '土圧－②－②Ψ２01
                        ss = "S0903_R_Ψ2" & VB.Format(i + 1, "00")    '変数名
                        ' The Ψ bookmarks are filled from the ξ arrays. Ψ2 takes ξ2h, and Ψ3, Ψ5
                        ' and Ψ7 follow the same pattern.
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ2h(i), "#,##0.0000"))

                        '土圧計算－③－⑥－①「３」
                        'Ｓ－△－③－⑥－①－③
                        '土圧－②－③Ψ³01
                        ss = "S0903_R_Ψ3" & VB.Format(i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ3h(i), "#,##0.0000"))

                        '土圧計算－③－⑥－①「５」
                        'Ｓ－△－③－⑥－①－⑤
                        '土圧－②－⑤Ψ5_01
                        ss = "S0903_R_Ψ5" & VB.Format(i + 1, "00")    '変数名
                        ' ξ5h and ξ7h use the pattern with no decimal places, unlike the
                        ' four-decimal values above.
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ5h(i), "#,##0"))

                        '土圧計算－③－⑥－①「７」
                        'Ｓ－△－③－⑥－①－⑦
                        '土圧－②－⑦Ψ7_01
                        ss = "S0903_R_Ψ7" & VB.Format(i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ7h(i), "#,##0"))

                    Next

                    ' The second loop writes the vertical set. Bookmark names that the horizontal
                    ' loop already used (γ2, Ψ2, Ψ3, Ψ5, Ψ7) get a suffix of 2 + i + 1, so they do
                    ' not overwrite 01 and 02. For example, i = 0 gives "03" and i = 1 gives "04".
                    For i = 0 To 1
                        'Ｓ－△－③－③－①
                        '車道部「１」
                        ''共通部分（道路特性－③－②）R_Crv01
                        ss = "S0903_R_Ｃrv" & VB.Format(i + 1, "00")    '変数名
                        ' Crv, β3 and α3 have names distinct from the horizontal set, so they keep
                        ' the plain i + 1 suffix, 01 and 02.
                        SetTextToBookmark(ss, FormatNumber(Keisu.Crv(i), "#,##0.000"))

                        'Ｓ－△－③－③－②
                        '地盤反力係数「１」 
                        '共通部分（地盤反力－①－③）R_β301
                        ss = "S0903_R_β3" & VB.Format(i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.β3(i), "#,##0.0000"))

                        'Ｓ－△－③－④－②
                        '道路－①－②
                        'total単位重量（軸体－③－②）
                        ss = "S0903_R_γ2" & VB.Format(2 + i + 1, "00")    '変数名
                        ' The same scalar γ2 again, now under suffixes 03 and 04.
                        SetTextToBookmark(ss, FormatNumber(Keisu.γ2, "#,##0.0000"))


                        '土圧計算－③－⑥－②「１」
                        'Ｓ－△－③－⑥－②－①
                        '土圧－②－①Ｐ´03
                        ss = "S0903_R_α3" & VB.Format(i + 1, "00")    '変数名
                        ' Element i of α3 goes to S0903_R_α301 or S0903_R_α302. The same array was
                        ' already printed in 9-1 as S0901_α3xx.
                        SetTextToBookmark(ss, FormatNumber(Keisu.α3(i), "#,##0.0000"))


                        '土圧計算－③－⑥－②「２」
                        'Ｓ－△－③－⑥－②－②
                        '土圧－②－②Ψ２vO1
                        ss = "S0903_R_Ψ2" & VB.Format(2 + i + 1, "00")    '変数名
                        ' ξ2v(i) goes to S0903_R_Ψ203 or S0903_R_Ψ204, after the horizontal ξ2h
                        ' values in 01 and 02.
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ2v(i), "#,##0.0000"))

                        '土圧計算－③－⑥－１「３」
                        'Ｓ－△－③－⑥－②－③
                        '土圧－②－③Ψ3v01
                        ss = "S0903_R_Ψ3" & VB.Format(2 + i + 1, "00")    '変数名
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ3v(i), "#,##0.0000"))

                        '土圧計算－③－⑥－１「２」
                        'Ｓ－△－③－⑥－②－⑤
                        '土圧－②－⑤Ψ5C1
                        ss = "S0903_R_Ψ5" & VB.Format(2 + i + 1, "00")    '変数名
                        ' ξ5v and ξ7v use the no-decimal pattern, like their horizontal
                        ' counterparts.
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ5v(i), "#,##0"))


                        '土圧計算－③－⑥－２「２」
                        'Ｓ－△－③－⑥－②－⑦
                        '土圧－②－⑦Ψ7_C1
                        ss = "S0903_R_Ψ7" & VB.Format(2 + i + 1, "00")    '変数名
                        ' This is the last write of the routine. Every path, whether cancelled or
                        ' complete, then falls through the nested End If blocks with no further
                        ' work.
                        SetTextToBookmark(ss, FormatNumber(Keisu.ξ7v(i), "#,##0"))

                    Next


                End If
            End If
        End If
    End Sub

End Module
