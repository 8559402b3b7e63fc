' Fills the chapter 11 liquefaction-check part of a Word report by writing values into named
' bookmarks through SetTextToBookmark and drawing result figures through DrawLiquidResult.
' PrintReport11 runs on a BackgroundWorker. Before each subsection it posts that subsection's
' title with SetReportProgress, and it stops with e.Cancel set if cancellation was requested, so
' work done before the stop stays in the document. Define.LiquidFlag decides whether the chapter
' is filled at all, and Define.LevelFlag picks which subsections get data values and figures. The
' chapter number comes from the module-level counter p_intSecCnt, which this routine advances
' once, and Option Strict Off is what allows the late-bound Word calls on Object variables and the
' implicit Integer-to-String assignments.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel

Partial Module basPrintPC

    '節番号

#Region "11.液状化の検討"

    '***************************************************************
    '*　機能：11.液状化の検討
    '*　引数：なし
    '*　戻値：なし
    '*　備考：
    '***************************************************************
    Private Sub PrintReport11(ByRef bw As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' drwL is the rectangle handed to DrawLiquidResult. It is refilled from the current page
        ' setup before each figure, so no edge carries over from one figure to the next.
        Dim drwL As p_TextBox2
        Dim strSection As String, strVal As String

        ' The subsections are filled only when LiquidFlag = 1. Any other value falls to the Else
        ' branch at the end, which touches only the S11_All bookmark.
        If Define.LiquidFlag = 1 Then '2006/11/22

            '節番号設定
            p_intSecCnt = p_intSecCnt + 1

            '目次の節を作成
            strSection = "S1100_Section01"
            ' The counter is advanced once for the whole chapter, so every SectionNN bookmark
            ' below receives the same number. If the counter held 10 on entry, each heading gets
            ' "11". The Integer becomes text by implicit conversion.
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－1 設計条件」")
            ' Progress is reported before the check, so a cancelled run shows the title of the
            ' subsection it stopped in front of. Exiting here keeps the bookmarks already written
            ' and leaves all later ones unfilled. The same pattern repeats before every
            ' subsection.
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11.液状化の検討
            strSection = "S1101_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－2 表層地盤の特性値ＴＧ」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－2 表層地盤の特性値
            strSection = "S1102_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)
            ' With LevelFlag = 1 this subsection shows cZ, Khc(0) and the ground class taken from
            ' T_type; with any other value it shows only Tg.
            If Define.LevelFlag = 1 Then

                '地盤種別の判定
                strSection = "S1102_Khc01"
                ' The format "0.00;(-0.00)" gives two decimals and wraps negatives in parentheses
                ' with the sign kept, so 0.85 prints "0.85" and -0.5 prints "(-0.50)".
                strVal = Format(Define.S_data.cZ, "0.00;(-0.00)")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1102_Khc02"
                strVal = FormatNumber(Define.S_data.Khc(0), "#,##0.000")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1102_Khc03"
                ' Choose counts from 1, so T_type 1, 2 and 3 give Ⅰ, Ⅱ and Ⅲ; any other value
                ' makes Choose return Nothing.
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")
                Call SetTextToBookmark(strSection, strVal)

            Else
                strSection = "S1102_TG01"
                strVal = FormatNumber(Define.S_data.Tg, "#,##0.000")
                Call SetTextToBookmark(strSection, strVal)
            End If

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－3 地盤種別の判定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－3 地盤種別の判定
            strSection = "S1103_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－4 設計水平震度の算定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－4 設計水平震度の算定
            strSection = "S1104_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            ' The If branch is empty, so with LevelFlag = 1 only the heading number above is
            ' written and none of this subsection's value bookmarks are filled.
            If Define.LevelFlag = 1 Then
            Else
                'レベルⅠの場合
                strSection = "S1104_Khc01"
                strVal = Format(Define.S_data.cZ, "0.00;(-0.00)")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc02"
                strVal = FormatNumber(Define.S_data.Khc(0), "#,##0.000")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc03"
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc04"
                ' The coefficient depends on both the ground class and LiquidType. For T_type 2 it
                ' is 0.35 when LiquidType is 0 and 0.7 otherwise, printed as "0.35" or "0.70".
                ' Choose and IIf are ordinary functions, so all six candidates are evaluated
                ' before one is picked. Khc04 and Khc05 use the identical expression.
                strVal = Format(Choose(Define.S_data.T_type, _
                                        IIf(Define.LiquidType = 0, 0.3, 0.8), _
                                        IIf(Define.LiquidType = 0, 0.35, 0.7), _
                                        IIf(Define.LiquidType = 0, 0.4, 0.6)), "0.00;(-0.00)")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc05"
                strVal = Format(Choose(Define.S_data.T_type, _
                                        IIf(Define.LiquidType = 0, 0.3, 0.8), _
                                        IIf(Define.LiquidType = 0, 0.35, 0.7), _
                                        IIf(Define.LiquidType = 0, 0.4, 0.6)), "0.00;(-0.00)")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc06"
                strVal = Format(Define.S_data.cZ, "0.00;(-0.00)")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc07"
                ' Khc07 takes the second element Khc(1), while Khc02 in this block takes Khc(0).
                strVal = FormatNumber(Define.S_data.Khc(1), "#,##0.000")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1104_Khc08"
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")
                Call SetTextToBookmark(strSection, strVal)
            End If

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－5 上載圧､有効上載圧の算定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－5 上載圧､有効上載圧の算定
            strSection = "S1105_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－6 細粒分含有率によるＮ値の補正係数の算定(砂質土の場合のみ)」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－6 細粒分含有率によるＮ値の補正係数の算定
            strSection = "S1106_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－7 補正Ｎ値の算定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－7 補正Ｎ値の算定
            strSection = "S1107_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－8 繰返し三軸強度比の算定件」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－8 繰返し三軸強度比の算定件
            strSection = "S1108_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)


            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－9 地震動特性による補正係数の算定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－9 地震動特性による補正係数の算定
            Dim objPage As Object = objDoc.PageSetup

            'タイトル項目設定
            strSection = "S1109_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            ' Subsection 11-9 gets its data values and figure only when LevelFlag = 1. Subsection
            ' 11-11 below uses the opposite condition.
            If Define.LevelFlag = 1 Then

                'タイトル項目設定
                strSection = "S1109_AreaType01"
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1109_Type01"
                ' LiquidType 0 selects Ⅰ and 海洋型, and any other value selects Ⅱ and 内陸型. The same
                ' pair of tests is repeated twice in 11-11.
                strVal = IIf(Define.LiquidType = 0, "Ⅰ", "Ⅱ")
                Call SetTextToBookmark(strSection, strVal)

                strSection = "S1109_Type02"
                strVal = IIf(Define.LiquidType = 0, "海洋型", "内陸型")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1109_AreaType02"
                ' Tiki is shifted by one because Choose counts from 1, so Tiki 0, 1 and 2 give Ａ,
                ' Ｂ and Ｃ.
                strVal = Choose(Define.S_data.Tiki + 1, "Ａ", "Ｂ", "Ｃ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1109_Cz01"
                strVal = FormatNumber(Define.S_data.cZ, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1109_GL01"
                strVal = FormatNumber(Define.S_data.hw, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)

                '画像設定
                objPage.Application.ActiveWindow.View.ShowFieldCodes = False
                ' The drawing box spans the printable width between the left and right margins. It
                ' runs from a fixed top of 100 down to the bottom margin, in whatever units
                ' PageSetup reports.
                drwL.Left = objPage.LeftMargin
                drwL.right = objPage.PageWidth - objPage.RightMargin
                drwL.Top = 100
                drwL.bottom = objPage.PageHeight - objPage.BottomMargin
                ' Field codes are hidden only around this call and shown again afterwards. Each
                ' figure below is bracketed the same way.
                Call DrawLiquidResult("S1109_Image01", drwL, 0)
                objPage.Application.ActiveWindow.View.ShowFieldCodes = True
            End If
            ' This releases the PageSetup reference; 11-11 takes a fresh one into objPage2.
            objPage = Nothing

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－10 液状化に対する抵抗率の算定」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－10 液状化に対する抵抗率の算定
            strSection = "S1110_Section01"
            strVal = p_intSecCnt
            Call SetTextToBookmark(strSection, strVal)

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－11 液状化の判定結果」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－11 液状化の判定結果
            Dim objPage2 As Object = objDoc.PageSetup

            ' This is the opposite of 11-9: everything in 11-11, including its heading number, is
            ' written only when LevelFlag is not 1.
            If Define.LevelFlag = 1 Then
            Else
                strSection = "S1111_Section01"
                strVal = p_intSecCnt
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_AreaType01"
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")  '2007/1/15
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Type01"
                strVal = IIf(Define.LiquidType = 0, "Ⅰ", "Ⅱ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Type02"
                strVal = IIf(Define.LiquidType = 0, "海洋型", "内陸型")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_AreaType02"
                strVal = Choose(Define.S_data.Tiki + 1, "Ａ", "Ｂ", "Ｃ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Cz01"
                strVal = FormatNumber(Define.S_data.cZ, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_GL01"
                strVal = FormatNumber(Define.S_data.hw, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)

                '画像設定
                objPage2.Application.ActiveWindow.View.ShowFieldCodes = False
                drwL.Left = objPage2.LeftMargin
                drwL.right = objPage2.PageWidth - objPage2.RightMargin
                drwL.Top = 100
                drwL.bottom = objPage2.PageHeight - objPage2.BottomMargin
                ' The last argument selects which result is drawn. This first figure passes 0 and
                ' the second one below passes 1, and each goes into its own image bookmark.
                Call DrawLiquidResult("S1111_Image01", drwL, 0)
                objPage2.Application.ActiveWindow.View.ShowFieldCodes = True

                ' The second block writes the same ground-class, type, Tiki, cZ and hw values
                ' again, into the bookmarks numbered 03/04 and 02 that go with the second figure.
                strSection = "S1111_AreaType03"
                strVal = Choose(Define.S_data.T_type, "Ⅰ", "Ⅱ", "Ⅲ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Type03"
                strVal = IIf(Define.LiquidType = 0, "Ⅰ", "Ⅱ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Type04"
                strVal = IIf(Define.LiquidType = 0, "海洋型", "内陸型")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_AreaType04"
                strVal = Choose(Define.S_data.Tiki + 1, "Ａ", "Ｂ", "Ｃ")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_Cz02"
                strVal = FormatNumber(Define.S_data.cZ, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)
                strSection = "S1111_GL02"
                strVal = FormatNumber(Define.S_data.hw, "#,##0.00")
                Call SetTextToBookmark(strSection, strVal)

                '画像設定
                objPage2.Application.ActiveWindow.View.ShowFieldCodes = False
                drwL.Left = objPage2.LeftMargin
                drwL.right = objPage2.PageWidth - objPage2.RightMargin
                drwL.Top = 100
                drwL.bottom = objPage2.PageHeight - objPage2.BottomMargin
                Call DrawLiquidResult("S1111_Image02", drwL, 1)
                objPage2.Application.ActiveWindow.View.ShowFieldCodes = True

            End If
            objPage2 = Nothing

            '処理中の項目名を設定
            Call SetReportProgress(bw, "「11－12 土質定数の低減係数(参考)」")
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '11－12 土質定数の低減係数
            If Define.LevelFlag = 1 Then
            Else
                ' As in 11-11, this heading is written only when LevelFlag is not 1, so with
                ' LevelFlag = 1 neither the number nor any value is written.
                strSection = "S1112_Section01"
                strVal = p_intSecCnt
                Call SetTextToBookmark(strSection, strVal)
            End If
        Else
            ' When the check is off, the counter is not advanced, no progress is reported, no
            ' cancellation is checked and no subsection is visited. Only the S11_All bookmark is
            ' set, to an empty string.
            strSection = "S11_All"
            strVal = ""
            Call SetTextToBookmark(strSection, strVal)
        End If

    End Sub

#End Region

End Module
