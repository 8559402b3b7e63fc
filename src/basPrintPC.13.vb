' Fills the bookmarks of a generated report for sections 13 and 14 by passing formatted strings to
' SetTextToBookmark, one bookmark per value. Section numbers come from the shared counter
' p_intSecCnt, which is advanced once for each section that is printed, so these routines must run
' in report order after earlier sections have updated it. When a section or subsection is switched
' off by its flag, an empty string is passed to its "_All" bookmark instead of filling its values.
' PrintReport14 reports progress through a BackgroundWorker between its two subsections and stops
' early on cancellation. The printed values are read from the shared structures Zai, S_data,
' T_data, Jisin_Renamed and C_Size, and LevelFlag = 2 adds the values at index 1 for the second
' set.
Option Compare Text

Partial Module basPrintPC

    '13 WSPによる可とう管落下検討 ＡＡＡＡＡＡＡＡＡＡＡＡ
    Private Sub PrintReport13()
        Dim strBookmark As String = ""
        Dim strData As String = ""

        ' The counter is advanced before it is written, so the printed number is this section's
        ' position among the printed sections. For example, with 12 sections already printed, "13"
        ' is written. The numeric counter is converted implicitly to a string on assignment.
        If KyokuFlag = 1 Then
            p_intSecCnt = p_intSecCnt + 1
            strBookmark = "S1300_Section01"
            strData = p_intSecCnt
            Call SetTextToBookmark(strBookmark, strData)
        Else
            'No1ページ目は印刷しない
            strBookmark = "S13_All"
            strData = ""
            Call SetTextToBookmark(strBookmark, strData)
        End If

    End Sub

    '14 特殊部との取付部の検討
    Private Sub PrintReport14(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' This local Short starts at 0 on each call, so subsection numbering restarts for every
        ' report. It is only advanced for subsections that print. If KozoFlag is 0 and ManFlag is
        ' 1, the 14-2 part is therefore numbered "n－1", not "n－2".
        Dim p_intSecCnt2 As Short
        Dim strBookmark As String = ""
        Dim strData As String = ""

        ' Section 14 prints if either flag is 1. The outer counter is advanced once here, and both
        ' subsections share that number.
        If KozoFlag = 1 Or ManFlag = 1 Then
            p_intSecCnt = p_intSecCnt + 1
            strBookmark = "S1400_Section01"
            strData = p_intSecCnt
            Call SetTextToBookmark(strBookmark, strData)

            Call SetReportProgress(bw, "「14－1 構造物との取付部」")
            ' Cancellation is checked after each progress message. Exiting here leaves every later
            ' bookmark in this section untouched, and e.Cancel tells the worker's completion
            ' handler that the run was cancelled.
            If bw.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            If KozoFlag = 1 Then
                p_intSecCnt2 = p_intSecCnt2 + 1
                strBookmark = "S1401_Section01"
                ' The section and subsection numbers are joined with a full-width dash. For
                ' example, p_intSecCnt = 14 and p_intSecCnt2 = 1 give "14－1".
                strData = p_intSecCnt & "－" & p_intSecCnt2
                Call SetTextToBookmark(strBookmark, strData)

                strBookmark = "S1401_N01"
                ' The constant 50 prints as "50.0". The second format section applies to negative
                ' values and writes its literal minus sign inside parentheses, so -3.2 would print
                ' as "(-3.2)".
                strData = Format$(50, "0.0;(-0.0)")
                Call SetTextToBookmark(strBookmark, strData)

                strBookmark = "S1401_N02"
                strData = Format$(Zai.Ua(0), "0.0;(-0.0)")
                Call SetTextToBookmark(strBookmark, strData)

                strBookmark = "S1401_N03"
                strData = FormatNumber(Zai.N_kouzou(0), "#,##0")
                Call SetTextToBookmark(strBookmark, strData)

                ' Only LevelFlag = 2 prints the second row, which reads the same arrays at index
                ' 1.
                If LevelFlag = 2 Then
                    strBookmark = "S1401_N04"
                    strData = Format$(50, "0.0;(-0.0)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1401_N05"
                    strData = Format$(Zai.Ua(1), "0.0;(-0.0)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1401_N06"
                    strData = FormatNumber(Zai.N_kouzou(1), "#,##0")
                    Call SetTextToBookmark(strBookmark, strData)

                End If


            Else
                'No1ページ目は印刷しない
                strBookmark = "S1401_All"
                strData = ""
                Call SetTextToBookmark(strBookmark, strData)

            End If

            ' This progress message and cancellation check run whether or not the 14-1 part was
            ' printed.
            Call SetReportProgress(bw, "「14－2 特殊人孔との取付部」")
            If bw.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            If ManFlag = 1 Then

                ' Shares p_intSecCnt2 with 14-1, so this part is numbered 2 only when 14-1 also
                ' printed.
                p_intSecCnt2 = p_intSecCnt2 + 1
                strBookmark = "S1402_Section01"
                strData = p_intSecCnt & "－" & p_intSecCnt2
                Call SetTextToBookmark(strBookmark, strData)

                strBookmark = "S1402_Ts01"
                strData = FormatNumber(S_data.Ts, "#,##0.000")
                Call SetTextToBookmark(strBookmark, strData)

                strBookmark = "S1402_TG01"
                strData = FormatNumber(S_data.Tg, "#,##0.000")
                Call SetTextToBookmark(strBookmark, strData)

                ' Every bookmark from here to the end of the ManFlag branch is inside this check.
                ' With any other LevelFlag, 14-2 shows only its number, Ts and Tg.
                If LevelFlag = 2 Then
                    strBookmark = "S1402_SV01"
                    strData = FormatNumber(S_data.Sv(0), "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo01"
                    ' The same inputs, such as Sv(0), Ts and h, are written to several bookmarks
                    ' because each formula block in the template repeats its operands.
                    strData = Format$(S_data.Sv(0), "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo02"
                    strData = Format$(S_data.Ts, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo03"
                    ' A fixed zero is printed as an operand. The Ul block fills the same position
                    ' with Zai.Mdepth.
                    strData = Format$(0, "0.0;(-0.0)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo04"
                    strData = Format$(S_data.h, "0.00;(-0.00)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo05"
                    ' Uo is multiplied by 100 before display. The θ01 bookmark below shows the
                    ' same product with three decimals, so 0.0125 prints as "1.250".
                    strData = FormatNumber(T_data.Uo(0) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul01"
                    strData = Format$(S_data.Sv(0), "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul02"
                    strData = Format$(S_data.Ts, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul03"
                    strData = Format$(Zai.Mdepth, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul04"
                    strData = Format$(S_data.h, "0.00;(-0.00)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul05"
                    strData = FormatNumber(T_data.U1(0) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ01"
                    strData = Format$(T_data.Uo(0) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ02"
                    strData = Format$(T_data.U1(0) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ03"
                    strData = Format$(Zai.Mdepth, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ04"
                    ' T_m is scaled by 10000 and T_a(1) by 100. The same products are repeated in
                    ' the N01 and N02 bookmarks in signed format.
                    strData = FormatNumber(Jisin_Renamed(0).T_m * 10000, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa01"
                    ' Ua is scaled by 0.001 for this block. For example, 50 becomes 0.05 and
                    ' prints as "0.050".
                    strData = Format$(Zai.Ua(0) * 0.001, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa02"
                    strData = Format$(C_Size.Ho, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa03"
                    strData = FormatNumber(Jisin_Renamed(0).T_a(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N01"
                    strData = Format$(Jisin_Renamed(0).T_m * 10000, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N02"
                    strData = Format$(Jisin_Renamed(0).T_a(1) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N03"
                    ' N_Man(0) goes into two bookmarks, so both places in the template show the
                    ' same count.
                    strData = FormatNumber(Zai.N_Man(0), "#,##0")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N04"
                    strData = FormatNumber(Zai.N_Man(0), "#,##0")
                    Call SetTextToBookmark(strBookmark, strData)

                    ' From here the whole 14-2 sequence repeats for the second set, using index 1
                    ' of Sv, Uo, U1, Jisin_Renamed, Ua and N_Man in the same order as the first
                    ' set.
                    strBookmark = "S1402_SV02"
                    strData = FormatNumber(S_data.Sv(1), "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo06"
                    strData = Format$(S_data.Sv(1), "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo07"
                    strData = Format$(S_data.Ts, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo08"
                    ' Matches Uo03: a fixed zero operand for the second set.
                    strData = Format$(0, "0.0;(-0.0)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo09"
                    strData = Format$(S_data.h, "0.00;(-0.00)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Uo10"
                    strData = FormatNumber(T_data.Uo(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul06"
                    strData = Format$(S_data.Sv(1), "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul07"
                    strData = Format$(S_data.Ts, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul08"
                    strData = Format$(Zai.Mdepth, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul09"
                    strData = Format$(S_data.h, "0.00;(-0.00)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_Ul10"
                    strData = FormatNumber(T_data.U1(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ05"
                    strData = Format$(T_data.Uo(1) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ06"
                    strData = Format$(T_data.U1(1) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ07"
                    strData = Format$(Zai.Mdepth, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θ08"
                    strData = FormatNumber(Jisin_Renamed(1).T_m * 10000, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa04"
                    ' Uses the same 0.001 scale as θa01, applied to Ua(1).
                    strData = Format$(Zai.Ua(1) * 0.001, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa05"
                    ' C_Size.Ho has no index, so both sets print the same value.
                    strData = Format$(C_Size.Ho, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_θa06"
                    strData = FormatNumber(Jisin_Renamed(1).T_a(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N05"
                    strData = Format$(Jisin_Renamed(1).T_m * 10000, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N06"
                    strData = Format$(Jisin_Renamed(1).T_a(1) * 100, "0.000;(-0.000)")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N07"
                    strData = FormatNumber(Zai.N_Man(1), "#,##0")
                    Call SetTextToBookmark(strBookmark, strData)

                    strBookmark = "S1402_N08"
                    ' The last bookmark of the second set. Like N03 and N04, N07 and N08 show the
                    ' same count.
                    strData = FormatNumber(Zai.N_Man(1), "#,##0")
                    Call SetTextToBookmark(strBookmark, strData)

                End If

            Else
                'No1ページ目は印刷しない
                strBookmark = "S1402_All"
                ' Only the 14-2 part is blanked here. The section heading and any 14-1 content
                ' remain.
                strData = ""
                Call SetTextToBookmark(strBookmark, strData)

            End If
        Else
            ' When neither flag is set, p_intSecCnt is not advanced, so later sections keep
            ' consecutive numbers.
            strBookmark = "S14_All"
            strData = ""
            Call SetTextToBookmark(strBookmark, strData)
        End If

    End Sub

End Module
