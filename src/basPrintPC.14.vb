' Fills the bookmarks of the report's section 15 with results on ground flow from liquefaction and
' the permanent strain it puts on a pipeline, reading the shared Zai, Jisin_Renamed(1) and C_Size
' data and writing through basPrintRoutines. PrintReport15 runs on a BackgroundWorker. Before each
' of its three subsections it posts a progress message and stops, with e.Cancel set, if
' cancellation is pending. Plain values go in with SetTextToBookmark and formulas built as EQ
' field codes with SetFieldToBookmark. Bookmarks for parts that do not apply are set to empty
' text.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Reflection
Imports System.ComponentModel

Partial Module basPrintPC

    ''' <summary>
    ''' Writes subsections 15-1 (permanent strain), 15-2 (flow parallel to the pipe) and 15-3 (flow
    ''' perpendicular to the pipe) in that order. It does no calculation of its own beyond building
    ''' formula text: δRyu, δRyua, Ryukato and the other results must already be computed in
    ''' Jisin_Renamed(1) before it is called.
    ''' </summary>
    Private Sub PrintReport15(ByRef bw As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' ---------------------------------------------------
        '　第１５節　　処理を印刷する
        ' ---------------------------------------------------

        ' 変数の定義
        Dim i As Short, k As Short
        ' Element 0 holds Int((N-1)/2) and element 1 holds half of that, truncated, where N is a
        ' Ryukato count. Together they set how many tangent terms each half of the printed series
        ' gets.
        Dim kigo_a(1) As Single
        ' One-element buffer in which each tangent series is built up before it is written to a
        ' bookmark.
        Dim tanj(0) As String

        Dim p_target As String = ""
        Dim p_para As String = ""

        ' Exits before the section counter is touched, so a skipped section consumes no section
        ' number.
        If LevelFlag = 1 Then Exit Sub

        ' When RyudoFlag is not 1, the whole section is blanked through S15_All in the final Else.
        If RyudoFlag = 1 Then

            ' 節番号セット
            p_intSecCnt = p_intSecCnt + 1
            ' p_intSecCnt is shared across the module's report sections, so this section's number
            ' depends on how many earlier sections were printed.
            basPrintRoutines.SetTextToBookmark("S1500_Section01", CStr(p_intSecCnt))

            '経過メッセージ表示
            SetReportProgress(bw, "「15－1 流動化による地盤の永久ひずみ」")
            ' Cancelling here leaves every later bookmark of this section unfilled.
            If bw.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            ' k starts at 0 on each call and is bumped only for subsections actually printed. For
            ' example, with R_h <> 1, subsection 15-3 is numbered "n－2" rather than "n－3".
            k = k + 1
            p_target = "S1501_Section01"
            p_para = p_intSecCnt & "－" & k
            basPrintRoutines.SetTextToBookmark(p_target, p_para)

            ' R_h and R_v are flags for the two flow directions. If neither equals 1, S1501_Val01
            ' is left as it is in the template.
            If Zai.R_h = 1 And Zai.R_v <> 1 Then
                p_target = "S1501_Val01"
                p_para = "平行"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            ElseIf Zai.R_h <> 1 And Zai.R_v = 1 Then
                p_target = "S1501_Val01"
                p_para = "直角"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            ElseIf Zai.R_h = 1 And Zai.R_v = 1 Then
                p_target = "S1501_Val01"
                p_para = "平行･直角"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            End If

            p_target = "S1501_Val02"
            p_para = FormatNumber(Zai.Rlen, "#,##0.000")
            basPrintRoutines.SetTextToBookmark(p_target, p_para)

            p_target = "S1501_Val03"
            p_para = FormatNumber(Zai.Riti, "#,##0.000")
            basPrintRoutines.SetTextToBookmark(p_target, p_para)

            p_target = "S1501_Val04"
            ' Liquefaction is treated as present when liquid_h is positive, and the same test
            ' picks the first branch below.
            p_para = IIf(Jisin_Renamed(1).liquid_h > 0, "する", "しない")
            basPrintRoutines.SetTextToBookmark(p_target, p_para)

            p_target = "S1501_Val05"
            p_para = FormatNumber(Zai.Rsya, "#,##0.00")
            basPrintRoutines.SetTextToBookmark(p_target, p_para)

            '1.地盤要素の選出
            If Jisin_Renamed(1).liquid_h > 0 Then
                p_target = "S1501_Val06"
                p_para = "液状化し､護岸より100m以内であるので､"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1501_Val07"
                ' The coefficient shown depends on Riti: for example, Riti = 80 gives 1.5/100 and
                ' Riti = 120 gives 1.2/100, each times Rlen. Only the formula is printed here; the
                ' result shown next is the stored δRyu.
                p_para = "eq 永久歪み δ = \f(" & IIf(Zai.Riti <= 100, "1.5", "1.2") & ",100)×" & Format(Zai.Rlen, "0.000;(-0.000)")
                basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                p_target = "S1501_Val08"
                p_para = "　　　　 　 = " & FormatNumber(Jisin_Renamed(1).δRyu, "#,##0.000") & " m"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

            ElseIf Zai.Rsya >= 5 Then
                ' The non-liquefied case uses a fixed 1.3/100 coefficient once the Rsya slope
                ' reaches 5, so Rsya = 5 takes this branch.
                p_target = "S1501_Val06"
                p_para = "非液状化で､地盤面勾配が5％以上の盛土であるので､"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1501_Val07"
                p_para = "eq 永久歪み δ = \f(1.3,100)×" & Format(Zai.Rlen, "0.000;(-0.000)")
                basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                p_target = "S1501_Val08"
                p_para = "　　　　 　 = " & FormatNumber(Jisin_Renamed(1).δRyu, "#,##0.000") & " m"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            Else
                ' Below that slope no flow is judged to occur, and the S1501_Val09 block is
                ' emptied.
                p_target = "S1501_Val06"
                p_para = "流動化は生じないと判定できる。"
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
                p_target = "S1501_Val09"
                p_para = ""
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            End If

            '経過メッセージ表示
            SetReportProgress(bw, "「15－2 管路に平行に流動化が生じる場合」")
            If bw.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            ' Subsection 15-2 is printed only for parallel flow; otherwise S1502_All is blanked.
            If Zai.R_h = 1 Then

                k = k + 1
                p_target = "S1502_Section01"
                p_para = p_intSecCnt & "－" & k
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N01"
                p_para = Format(Zai.Rlen, "0.000;(-0.000)")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N02"
                p_para = Format(Zai.Tugite, "0.00;(-0.00)")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N03"
                p_para = FormatNumber(Jisin_Renamed(1).Ryukato(0), "#,##0")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                ' An even count N uses a fixed text layout of whole-angle terms. An odd count uses
                ' EQ fields with half-angle terms, split over two bookmarks as a left brace and a
                ' right brace.
                If Jisin_Renamed(1).Ryukato(0) Mod 2 = 0 Then
                    p_target = "S1502_δa01"
                    p_para = "{tanθ + tan(2･θ) + tan(3･θ)"
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_δa02"
                    p_para = "tan(3･θ) + tan(2･θ) + tanθ}"
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)
                Else
                    p_target = "S1502_δa01"
                    p_para = "eq \b\lc\{(tan\f(θ,2) + tan\b\bc\((θ + \f(θ,2)) + tan\b\bc\((2･θ + \f(θ,2)))"
                    basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                    p_target = "S1502_δa02"
                    p_para = "eq \b\rc\}(tan\b\bc\((2･θ + \f(θ,2)) + tan\b\bc\((θ + \f(θ,2)) + tan\f(θ,2))"
                    basPrintRoutines.SetFieldToBookmark(p_target, p_para)
                End If

                p_target = "S1502_δa03"
                p_para = Format(Zai.Tugite, "0.00;(-0.00)")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)


                ' Both values are computed again from Ryukato(2) for the second series further
                ' down. For example, N = 8 gives kigo_a(0) = 3 and kigo_a(1) = 1.
                kigo_a(0) = Int((Jisin_Renamed(1).Ryukato(0) - 1) / 2)
                kigo_a(1) = Fix(kigo_a(0) / 2)

                If Jisin_Renamed(1).Ryukato(0) Mod 2 = 0 Then
                    tanj(0) = "{tan" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)")
                    ' The upper bound adds 1 when kigo_a(0) is odd. For N = 8 it is 2, so the
                    ' series reads tanθ + tan(2×θ) + tan(1×θ). For N = 6 it is 1, and only
                    ' tan(1×θ) follows the first term.
                    For i = 2 To kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1)
                        tanj(0) = tanj(0) + " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                    Next i
                    For i = kigo_a(1) To 1 Step -1
                        tanj(0) = tanj(0) + " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                    Next i
                    tanj(0) = tanj(0) + "}"

                    p_target = "S1502_δa04"
                    ' When the term bound is below 1 (for example N = 2, where both values are 0),
                    ' the bookmark receives 0 instead of the series.
                    p_para = IIf(kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1, 0, tanj(0))
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                Else
                    ' For N = 5: kigo_a(0) = 2 and kigo_a(1) = 1. The ascending loop does not run
                    ' and the descending loop adds tan(0×θ + θ/2).
                    tanj(0) = "eq \b\bc\{(tan\f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2)"
                    ' For N = 7 the values are 3 and 1, so the bound is 2: this loop adds tan(1×θ
                    ' + θ/2) and the descending loop adds tan(0×θ + θ/2).
                    For i = 2 To kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1)
                        tanj(0) = tanj(0) + " + tan\b\bc\((" & i - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                    Next i
                    For i = kigo_a(1) To 1 Step -1
                        tanj(0) = tanj(0) + " + tan\b\bc\((" & i - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                    Next i
                    tanj(0) = tanj(0) + ")"

                    p_target = "S1502_δa04"
                    p_para = IIf(kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1, 0, tanj(0))
                    ' The odd series is an EQ field, so it goes in with SetFieldToBookmark, unlike
                    ' the even text above.
                    basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                End If

                p_target = "S1502_δa05"
                p_para = FormatNumber(Jisin_Renamed(1).δRyua(0), "#,##0.000")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_δ01"
                p_para = FormatNumber(Jisin_Renamed(1).δRyu, "#,##0.000")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_MathMark01"
                ' This comparison sign and the verdict below use the same condition, so they
                ' always agree. They signal an exceedance when smax_Out(0) is 1 or a second count
                ' Ryukato(2) exists.
                p_para = IIf(Jisin_Renamed(1).smax_Out(0) = 1 Or Jisin_Renamed(1).Ryukato(2) <> 0, "≧", "＜")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_δa06"
                p_para = FormatNumber(Jisin_Renamed(1).δRyua(0), "#,##0.000")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_Kekka01"
                p_para = IIf(Jisin_Renamed(1).smax_Out(0) = 1 Or Jisin_Renamed(1).Ryukato(2) <> 0, "許容値をオーバーしている。", "安全である。")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                ' A nonzero Ryukato(2) adds a second evaluation over a shorter length; with zero,
                ' that block is blanked.
                If Jisin_Renamed(1).Ryukato(2) = 0 Then
                    p_target = "S1502_Sub01"
                    p_para = ""
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)
                Else
                    p_target = "S1502_N04"
                    p_para = FormatNumber(Jisin_Renamed(1).Ryukato(2), "#,##0")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_δa07"
                    ' Computed as Tugite minus L×Ryucnt, plus 1.
                    p_para = Format(Zai.Tugite - C_Size.L * Ryucnt + 1, "0.00;(-0.00)")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    ' The same term-count rule as before, now applied to Ryukato(2).
                    kigo_a(0) = Int((Jisin_Renamed(1).Ryukato(2) - 1) / 2)
                    kigo_a(1) = Fix(kigo_a(0) / 2)

                    If Jisin_Renamed(1).Ryukato(2) Mod 2 = 0 Then
                        tanj(0) = "{tan" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)")
                        For i = 2 To kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1)
                            tanj(0) = tanj(0) + " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                        Next i
                        For i = kigo_a(1) To 1 Step -1
                            tanj(0) = tanj(0) + " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                        Next i
                        tanj(0) = tanj(0) + "}"

                        p_target = "S1502_δa08"
                        p_para = IIf(kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1, 0, tanj(0))
                        basPrintRoutines.SetTextToBookmark(p_target, p_para)

                        p_target = "S1502_δa11_Sub"
                        p_para = ""
                        basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    Else
                        ' In this branch the bound is below 1, so the IIf below always yields 0
                        ' for δa08, and the second line of the formula is cleared.
                        If kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1 Then
                            tanj(0) = "eq \b\bc\{(tan\f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2)"
                            For i = 2 To kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1)
                                tanj(0) = tanj(0) + " + tan\b\bc\((" & i - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                            Next i
                            tanj(0) = tanj(0) + ")"

                            p_target = "S1502_δa08"
                            p_para = IIf(kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1, 0, tanj(0))
                            basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                            p_target = "S1502_δa11_Sub"
                            p_para = ""
                            basPrintRoutines.SetTextToBookmark(p_target, p_para)
                        Else
                            ' The odd series is split in two. The left-brace part holds the
                            ' ascending terms in δa08, and the right-brace part, which starts with
                            ' " + " so it reads as a continuation, goes to δa11.
                            tanj(0) = "eq \b\lc\{(tan\f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2)"
                            For i = 2 To kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1)
                                tanj(0) = tanj(0) + " + tan\b\bc\((" & i - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                            Next i
                            tanj(0) = tanj(0) + ")"

                            p_target = "S1502_δa08"
                            p_para = IIf(kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1, 0, tanj(0))
                            basPrintRoutines.SetFieldToBookmark(p_target, p_para)

                            ' For N = 11 the values are 5 and 2: δa08 gets tan(θ/2), tan(1×θ +
                            ' θ/2) and tan(2×θ + θ/2), while this part starts with tan(1×θ + θ/2)
                            ' and the loop adds tan(0×θ + θ/2).
                            tanj(0) = "eq \b\rc\}( + tan\b\bc\((" & kigo_a(1) - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                            For i = kigo_a(1) - 1 To 1 Step -1
                                tanj(0) = tanj(0) + " + tan\b\bc\((" & i - 1 & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + \f(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ",2))"
                            Next i
                            tanj(0) = tanj(0) + ")"

                            ' Inside this Else the bound is already at least 1, so δa11 receives
                            ' the right-brace field.
                            If kigo_a(1) + IIf(kigo_a(0) Mod 2 = 0, 0, 1) < 1 Then
                                p_target = "S1502_δa11_Sub"
                                p_para = ""
                                basPrintRoutines.SetTextToBookmark(p_target, p_para)
                            Else
                                p_target = "S1502_δa11"
                                basPrintRoutines.SetFieldToBookmark(p_target, tanj(0))
                            End If
                        End If
                    End If

                    ' δRyua(2) is the result of the second evaluation, printed twice along with
                    ' the overall δRyu.
                    p_target = "S1502_δa09"
                    p_para = FormatNumber(Jisin_Renamed(1).δRyua(2), "#,##0.000")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_δ02"
                    p_para = FormatNumber(Jisin_Renamed(1).δRyu, "#,##0.000")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_δa10"
                    p_para = FormatNumber(Jisin_Renamed(1).δRyua(2), "#,##0.000")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    ' Joint-interval lines show Rlen, the Ryukato(2) count and Ryukan.
                    p_target = "S1502_TugiteKankaku01"
                    p_para = Format(Zai.Rlen, "0.000;(-0.000)")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_TugiteKankaku02"
                    p_para = Format(Jisin_Renamed(1).Ryukato(2), "0;(-0)")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                    p_target = "S1502_TugiteKankaku03"
                    p_para = FormatNumber(Jisin_Renamed(1).Ryukan, "#,##0.000")
                    basPrintRoutines.SetTextToBookmark(p_target, p_para)

                End If

            Else
                ' Blanks the whole parallel-flow subsection when R_h is not 1.
                p_target = "S1502_All"
                p_para = ""
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

            End If

            '経過メッセージ表示
            SetReportProgress(bw, "「15－3 管路に直角に流動化が生じる場合」")
            If bw.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            ' Subsection 15-3 is independent of 15-2; both can print when both direction flags are
            ' 1.
            If Zai.R_v = 1 Then

                ' Continues the shared k, so this subsection follows 15-1 or 15-2 in numbering.
                k = k + 1
                p_target = "S1503_Section01"
                p_para = p_intSecCnt & "－" & k
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N05"
                p_para = Format(Jisin_Renamed(1).δRyu, "0.000;(-0.000)")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N06"
                ' Ua(1) is scaled by 0.001 before display; for example, 25 is shown as 0.025.
                p_para = Format(Zai.Ua(1) * 0.001, "0.000;(-0.000)")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_N07"
                p_para = FormatNumber(Jisin_Renamed(1).Ryukato(1), "#,##0")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                p_target = "S1502_L01"
                p_para = FormatNumber(Zai.Rlen, "#,##0.000")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

                ' Ryukato(1) is written to two bookmarks, N07 and N08.
                p_target = "S1502_N08"
                p_para = FormatNumber(Jisin_Renamed(1).Ryukato(1), "#,##0")
                basPrintRoutines.SetTextToBookmark(p_target, p_para)

            Else
                p_target = "S1503_All"
                p_para = ""
                basPrintRoutines.SetTextToBookmark(p_target, p_para)
            End If

        Else
            ' Blanks the entire section when RyudoFlag is not 1; the section counter is not
            ' advanced in that case.
            p_target = "S15_All"
            p_para = ""
            basPrintRoutines.SetTextToBookmark(p_target, p_para)
        End If

    End Sub

End Module
