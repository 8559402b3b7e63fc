' Fills the bookmarks of report section 12 with a settlement check, which the progress messages
' tie to liquefaction uplift and settlement. It reads shared results from Zai, C_Size, C_data and
' Jisin_Renamed, is steered by the flags LiquidFlag, Liquidlist and LevelFlag, and writes through
' SetTextToBookmark, SetFieldToBookmark and TebleDelRange. PrintReport12 runs on a
' BackgroundWorker: it bumps the shared section counter p_intSecCnt, posts progress and checks for
' cancellation only at its start. It then prints up to two independent cases, the Mlen span when
' Liquidlist(0) = 1 and the Blen span when Liquidlist(1) = 1, each with an extra block for
' LevelFlag = 2 that reads Jisin_Renamed(1) instead of Jisin_Renamed(0). Each case builds a
' tangent-sum expression as text, lists leading qualifying soil layers in a 20-row table, and
' writes computed and allowable settlement with a comparison sign and verdict. Skipped parts get
' an empty string written to S12_All, S1202_Case01 or S1202_Case02.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module basPrintPC

	''' <summary>
	''' Writes every value straight into document bookmarks and returns nothing; the worker is
	''' passed so progress can be posted and a cancel request honoured by setting e.Cancel and
	''' returning, with anything already written left in place.
	''' </summary>
	Private Sub PrintReport12(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' iOVER receives the row number of the first layer that fails a table's filter and is then
        ' used to trim that table.
        Dim i As Short, iOVER As Integer
        ' Indx(0) counts terms appended to the odd-count expression so a line break is inserted
        ' after every second term.
        Dim Indx(0) As Short
        ' S_Int(0) and S_Int(1) hold the loop bounds derived from the count Zai.N_l(0).
        Dim S_Int(1) As Single
        ' S_word(0) accumulates the tangent-sum text before it is written to a bookmark.
        Dim S_word(1) As String
        Dim buf, strItemName As String
        Dim v As Object
        Dim buf1 As String
		
		'12.液状化から基礎の安全確保
		If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then
			
            ' The counter is bumped only when this section prints, so the number written to all
            ' three Section01 bookmarks is one more than the shared count before this section.
            p_intSecCnt = p_intSecCnt + 1
			strItemName = "S1200_Section01"
            buf = CStr(p_intSecCnt)
            Call SetTextToBookmark(strItemName, buf)

            ' These two progress points are the only places this method checks
            ' CancellationPending, so once past the second check it runs to the end.
            Call SetReportProgress(bw, "「12－1 液状化による浮き上がりに対しての対策」")
            If bw.CancellationPending Then e.Cancel = True : Exit Sub

            strItemName = "S1201_Section01"
            buf = CStr(p_intSecCnt)
            Call SetTextToBookmark(strItemName, buf)
			
            Call SetReportProgress(bw, "「12－2 液状化による沈下に対しての対策」")
            If bw.CancellationPending Then e.Cancel = True : Exit Sub

            strItemName = "S1202_Section01"
            buf = CStr(p_intSecCnt)
            Call SetTextToBookmark(strItemName, buf)
			
            ' Case for the span Zai.Mlen; when Liquidlist(0) is not 1, the only write is an empty
            ' S1202_Case01.
            If Liquidlist(0) = 1 Then
                strItemName = "S1202_2L01"
                buf1 = FormatNumber(Zai.Mlen, "#,##0.00")
                Call SetTextToBookmark(strItemName, buf1)

                strItemName = "S1202_N01"
                Call SetTextToBookmark(strItemName, Format(Zai.Mlen, "0.00;(-0.00)")) ' スパン長

                strItemName = "S1202_N02"
                Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))

                strItemName = "S1202_N03"
                buf1 = FormatNumber(Zai.N_l(0), "#,##0")
                Call SetTextToBookmark(strItemName, buf1) ' 本数

                strItemName = "S1202_θ01"
                ' The negative section of the format prints a value such as -1.5 as (-1.500);
                ' spacing Ua(0) is scaled by 0.001 before printing.
                Call SetTextToBookmark(strItemName, Format(Zai.Ua(0) * 0.001, "0.000;(-0.000)")) ' 間隔

                strItemName = "S1202_θ02"
                Call SetTextToBookmark(strItemName, Format(C_Size.Ho, "0.000;(-0.000)")) ' 住出幅

                strItemName = "S1202_θ03"
                ' T_a(1) is printed multiplied by 100 here, while the expression text below prints
                ' T_a(1) itself to three decimals.
                buf1 = FormatNumber(Jisin_Renamed(0).T_a(1) * 100, "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 角度

                ' Even counts get fixed symmetric text; odd counts get EQ field codes in which
                ' \f(θ,2) draws θ/2 as a fraction, so every term is offset by half an angle.
                If Zai.N_l(0) Mod 2 = 0 Then

                    strItemName = "S1202_δa01"
                    Call SetTextToBookmark(strItemName, "{tanθ + tan(2･θ) + tan(3･θ)")
                    strItemName = "S1202_δa02"
                    Call SetTextToBookmark(strItemName, "tan(3･θ) + tan(2･θ) + tanθ}")
                Else

                    strItemName = "S1202_δa01"
                    Call SetFieldToBookmark(strItemName, "eq \b\lc\{(tan\f(θ,2) + tan\b\bc\((θ + \f(θ,2)) + tan\b\bc\((2･θ + \f(θ,2)))")
                    strItemName = "S1202_δa02"
                    Call SetFieldToBookmark(strItemName, "eq \b\rc\}(tan\b\bc\((2･θ + \f(θ,2)) + tan\b\bc\((θ + \f(θ,2)) + tan\f(θ,2))")

                End If

                strItemName = "S1202_δa03"
                Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))

                ' For a count N, S_Int(0) = Int((N - 1) / 2) and S_Int(1) = Fix(S_Int(0) / 2). For
                ' N = 8 they are Int(3.5) = 3 and Fix(1.5) = 1; for N = 6 they are 2 and 1.
                S_Int(0) = Int((Zai.N_l(0) - 1) / 2)
                S_Int(1) = Fix(S_Int(0) / 2)

                If Zai.N_l(0) Mod 2 = 0 Then
                    S_word(0) = "{tan" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)")
                    ' Ascending half: terms 2..S_Int(1), plus one more when S_Int(0) is odd. For N
                    ' = 8 the bound is 1 + 1 = 2, giving tan(2×θ); for N = 6 it is 1, so nothing
                    ' is added.
                    For i = 2 To S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1)
                        S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & ")"
                    Next

                    ' Descending half from S_Int(0) down to 1, ending with a bare tanθ. N = 8
                    ' yields {tanθ + tan(2×θ) + tan(3×θ) + tan(2×θ) + tanθ}; N = 2 gives S_Int(0)
                    ' = 0, so the result is just {tanθ}.
                    For i = S_Int(0) To 1 Step -1
                        If i = 1 Then
                            S_word(0) = S_word(0) & " + tan" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)")
                        Else
                            S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & ")"
                        End If
                    Next
                    S_word(0) = S_word(0) & "}"

                    ' When S_Int(1) is 0 (N = 2 or 4) the text is written as built; N = 4 gives
                    ' {tanθ + tanθ}.
                    If S_Int(1) = 0 Then
                        strItemName = "S1202_δa04"
                        Call SetTextToBookmark(strItemName, S_word(0))
                    Else
                        strItemName = "S1202_δa04"
                        ' IIf evaluates both branches and returns "0" when the ascending bound is
                        ' below 1, otherwise the text; with S_Int(1) of at least 1 the bound is at
                        ' least 1, so the text is written.
                        buf1 = IIf(S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) < 1, 0, S_word(0))
                        Call SetTextToBookmark(strItemName, buf1)
                    End If
                Else

                    ' Odd counts: every term is shifted by half the angle, starting with tan(θ /
                    ' 2).
                    S_word(0) = "{tan(" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " / 2)"
                    ' The first term already counts as one, so the first break falls after the
                    ' second term and then after every two.
                    Indx(0) = 1

                    For i = 2 To S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1)

                        ' For i = 2 the multiplier is dropped, giving tan(θ + θ / 2); i = 3 gives
                        ' tan(2×θ + θ / 2), and so on.
                        S_word(0) = S_word(0) & " + tan(" & IIf(i = 2, "", i - 1 & "×") & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " + " & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " / 2)"
                        Indx(0) = Indx(0) + 1
                        If Indx(0) = 2 Then
                            Indx(0) = 0
                            ' Wraps the expression onto a new line indented by five tabs and
                            ' restarts the count.
                            S_word(0) = S_word(0) & vbCrLf & New String(vbTab, 5)
                        End If
                    Next

                    ' Mirror half: the same shifted terms from S_Int(1) back down to 2, sharing
                    ' Indx(0) so the breaks continue across both loops.
                    For i = S_Int(1) To 2 Step -1
                        S_word(0) = S_word(0) & " + tan(" & IIf(i = 2, "", i - 1 & "×") & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " + " & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " / 2)"
                        Indx(0) = Indx(0) + 1
                        If Indx(0) = 2 Then
                            Indx(0) = 0
                            S_word(0) = S_word(0) & vbCrLf & New String(vbTab, 5)
                        End If
                    Next

                    ' A closing tan(θ / 2) is added when S_Int(1) ≥ 1 or the ascending bound
                    ' reaches 2. Trace N = 7: S_Int(0) = 3, S_Int(1) = 1, bound 2; the first loop
                    ' adds tan(θ + θ / 2) and a break, the mirror loop (1 to 2, step -1) adds
                    ' nothing, then this adds tan(θ / 2).
                    If S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) >= 2 Or S_Int(1) >= 1 Then
                        S_word(0) = S_word(0) & " + tan(" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & " / 2)"
                    End If

                    S_word(0) = S_word(0) & "}"
                    strItemName = "S1202_δa04"
                    ' N = 1 gives both bounds 0 and writes "0"; N = 3 gives bound 1 and the single
                    ' term {tan(θ / 2)}.
                    buf1 = IIf(S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) < 1, 0, S_word(0))
                    Call SetTextToBookmark(strItemName, buf1)
                End If

                strItemName = "S1202_δa05"
                ' Allowable settlement δsmaxa(0); the same value is written again as S1202_δa06
                ' beside the verdict.
                buf1 = FormatNumber(Jisin_Renamed(0).δsmaxa(0), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1)

                ' Second block for LevelFlag = 2: same layout on bookmarks θ07–θ09 and δa11–δa15,
                ' reading Zai.Ua(1) and Jisin_Renamed(1), while parity and bounds still come from
                ' Zai.N_l(0).
                If LevelFlag = 2 Then

                    strItemName = "S1202_θ07"
                    Call SetTextToBookmark(strItemName, Format(Zai.Ua(1) * 0.001, "0.000;(-0.000)")) ' 間隔

                    strItemName = "S1202_θ08"
                    Call SetTextToBookmark(strItemName, Format(C_Size.Ho, "0.000;(-0.000)")) ' 住出幅

                    strItemName = "S1202_θ09"
                    buf1 = FormatNumber(Jisin_Renamed(1).T_a(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 角度
                    If Zai.N_l(0) Mod 2 = 0 Then

                        strItemName = "S1202_δa11"
                        Call SetTextToBookmark(strItemName, "{tanθ + tan(2･θ) + tan(3･θ)")
                        strItemName = "S1202_δa12"
                        Call SetTextToBookmark(strItemName, "tan(3･θ) + tan(2･θ) + tanθ}")
                    Else

                        strItemName = "S1202_δa11"
                        Call SetFieldToBookmark(strItemName, "eq \b\lc\{(tan\f(θ,2) + tan\b\bc\((θ + \f(θ,2)) + tan\b\bc\((2･θ + \f(θ,2)))")
                        strItemName = "S1202_δa12"
                        Call SetFieldToBookmark(strItemName, "eq \b\rc\}(tan\b\bc\((2･θ + \f(θ,2)) + tan\b\bc\((θ + \f(θ,2)) + tan\f(θ,2))")

                    End If

                    strItemName = "S1202_δa13"
                    Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))

                    ' Recomputed from the same N_l(0), so the bounds equal those of the first
                    ' block.
                    S_Int(0) = Int((Zai.N_l(0) - 1) / 2)
                    S_Int(1) = Fix(S_Int(0) / 2)

                    If Zai.N_l(0) Mod 2 = 0 Then
                        S_word(0) = "{tan" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)")
                        For i = 2 To S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1)
                            S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                        Next

                        For i = S_Int(0) To 1 Step -1
                            If i = 1 Then
                                S_word(0) = S_word(0) & " + tan" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)")
                            Else
                                S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                            End If
                        Next
                        S_word(0) = S_word(0) & "}"

                        If S_Int(1) = 0 Then
                            strItemName = "S1202_δa14"
                            Call SetTextToBookmark(strItemName, S_word(0))
                        Else
                            strItemName = "S1202_δa14"
                            buf1 = IIf(S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) < 1, 0, S_word(0))
                            Call SetTextToBookmark(strItemName, buf1)
                        End If
                    Else

                        S_word(0) = "{tan(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " / 2)"
                        Indx(0) = 1

                        For i = 2 To S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1)

                            S_word(0) = S_word(0) & " + tan(" & IIf(i = 2, "", i - 1 & "×") & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + " & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " / 2)"
                            Indx(0) = Indx(0) + 1
                            If Indx(0) = 2 Then
                                Indx(0) = 0
                                S_word(0) = S_word(0) & vbCrLf & New String(vbTab, 5)
                            End If
                        Next

                        For i = S_Int(1) To 2 Step -1
                            S_word(0) = S_word(0) & " + tan(" & IIf(i = 2, "", i - 1 & "×") & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " + " & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " / 2)"
                            Indx(0) = Indx(0) + 1
                            If Indx(0) = 2 Then
                                Indx(0) = 0
                                S_word(0) = S_word(0) & vbCrLf & New String(vbTab, 5)
                            End If
                        Next

                        If S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) >= 2 Or S_Int(1) >= 1 Then
                            S_word(0) = S_word(0) & " + tan(" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & " / 2)"
                        End If

                        S_word(0) = S_word(0) & "}"
                        ' When S_Int(1) is 0 (N = 1 or 3) the text is written as built.
                        If S_Int(1) = 0 Then
                            strItemName = "S1202_δa14"
                            Call SetTextToBookmark(strItemName, S_word(0))
                        Else
                            strItemName = "S1202_δa14"
                            buf1 = IIf(S_Int(1) + IIf(S_Int(0) Mod 2 = 0, 0, 1) < 1, 0, S_word(0))
                            Call SetTextToBookmark(strItemName, buf1)
                        End If
                    End If

                    strItemName = "S1202_δa15"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmaxa(0), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1)
                End If

                ' Rows 01–20: a layer is listed while FL(0) lies in (0, 1]; the first layer
                ' outside that range ends the table, so later layers are never listed even if they
                ' qualify. Each row gets depth, thickness h and δsmax_s(0, layer).
                For i = 1 To 20
                    If C_data(i - 1).FL(0) <= 1 And C_data(i - 1).FL(0) > 0 Then
                        strItemName = "S1202_Sindo" & Format(i, "00")
                        buf1 = FormatNumber(C_data(i - 1).Depth, "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 深度

                        strItemName = "S1202_Souatu" & Format(i, "00")
                        buf1 = FormatNumber(C_data(i - 1).h, "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 層厚

                        strItemName = "S1202_Chinka" & Format(i, "00")
                        buf1 = FormatNumber(Jisin_Renamed(0).δsmax_s(0, i - 1), "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 沈下量
                    Else
                        ' Keeps the row of the first failing layer; when layers 0–4 qualify and
                        ' layer 5 does not, iOVER is 6.
                        iOVER = i
                        Exit For
                    End If
                Next i

                ' Calls TebleDelRange with the row-20 bookmark and the range iOVER to 20; with
                ' iOVER = 20 no call is made.
                If iOVER < 20 Then
                    strItemName = "S1202_Sindo20"
                    Call TebleDelRange(strItemName, iOVER, 20, 0)
                End If

                iOVER = 1
                strItemName = "S1202_δ01"
                ' The computed settlement δsmax(0) fills both δ01 and δ02.
                buf1 = FormatNumber(Jisin_Renamed(0).δsmax(0), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量

                strItemName = "S1202_δ02"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmax(0), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量
                strItemName = "S1202_MathMark01"
                ' smax_Out(0) = 1 selects ≧ and the exceeds-allowable verdict; any other value
                ' selects ＜ and the safe verdict, so sign and verdict always agree.
                buf1 = IIf(Jisin_Renamed(0).smax_Out(0) = 1, "≧", "＜")
                Call SetTextToBookmark(strItemName, buf1)

                strItemName = "S1202_δa06"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmaxa(0), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 許容沈下量

                strItemName = "S1202_Kekka01"
                buf1 = IIf(Jisin_Renamed(0).smax_Out(0) = 1, "許容値をオーバーしている。", "安全である。")
                Call SetTextToBookmark(strItemName, buf1)


                ' Level-2 table for the same span: filter on FL(1), settlement from
                ' Jisin_Renamed(1), rows 41–60, trimmed from S1202_Sindo60.
                If LevelFlag = 2 Then
                    For i = 1 To 20
                        If C_data(i - 1).FL(1) <= 1 And C_data(i - 1).FL(1) > 0 Then
                            strItemName = "S1202_Sindo" & Format(40 + i, "00")
                            buf1 = FormatNumber(C_data(i - 1).Depth, "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 深度

                            strItemName = "S1202_Souatu" & Format(40 + i, "00")
                            buf1 = FormatNumber(C_data(i - 1).h, "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 層厚

                            strItemName = "S1202_Chinka" & Format(40 + i, "00")
                            buf1 = FormatNumber(Jisin_Renamed(1).δsmax_s(0, i - 1), "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 沈下量
                        Else
                            iOVER = i
                            Exit For
                        End If
                    Next i

                    If iOVER < 20 Then
                        strItemName = "S1202_Sindo60"
                        Call TebleDelRange(strItemName, iOVER, 20, 0)
                    End If

                    iOVER = 1
                    strItemName = "S1202_δ05"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmax(0), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量

                    strItemName = "S1202_δ06"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmax(0), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量

                    strItemName = "S1202_MathMark03"
                    buf1 = IIf(Jisin_Renamed(1).smax_Out(0) = 1, "≧", "＜")
                    Call SetTextToBookmark(strItemName, buf1)

                    strItemName = "S1202_δa16"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmaxa(0), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 許容沈下量

                    strItemName = "S1202_Kekka03"
                    buf1 = IIf(Jisin_Renamed(1).smax_Out(0) = 1, "許容値をオーバーしている。", "安全である。")
                    Call SetTextToBookmark(strItemName, buf1)
                End If
            Else
                strItemName = "S1202_Case01"
                Call SetTextToBookmark(strItemName, "")
            End If

            ' Case for the span Zai.Blen, independent of the first: it takes its count from N_l(1)
            ' and uses index 1 of δsmaxa, δsmax and smax_Out and the first index of δsmax_s, while
            ' the angle still comes from T_a(1) and the spacing from Ua(0).
            If Liquidlist(1) = 1 Then

                strItemName = "S1202_Lb01"
                buf1 = FormatNumber(Zai.Blen, "#,##0.00")
                Call SetTextToBookmark(strItemName, buf1)

                strItemName = "S1202_N04"
                Call SetTextToBookmark(strItemName, Format(Zai.Blen, "0.00;(-0.00)")) ' スパン長

                strItemName = "S1202_N05"
                Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))

                strItemName = "S1202_N06"
                buf1 = FormatNumber(Zai.N_l(1), "#,##0")
                Call SetTextToBookmark(strItemName, buf1) ' 本数

                strItemName = "S1202_θ04"
                Call SetTextToBookmark(strItemName, Format(Zai.Ua(0) * 0.001, "0.000;(-0.000)")) ' 間隔

                strItemName = "S1202_θ05"
                Call SetTextToBookmark(strItemName, Format(C_Size.Ho, "0.000;(-0.000)")) ' 住出幅

                strItemName = "S1202_θ06"
                buf1 = FormatNumber(Jisin_Renamed(0).T_a(1) * 100, "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 角度

                strItemName = "S1202_δa07"
                Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))


                ' Here the sum is one-sided, {tanθ + tan(2×θ) + … + tan((N-1)×θ)} with N =
                ' Zai.N_l(1): N = 4 gives {tanθ + tan(2×θ) + tan(3×θ)} and N = 2 gives {tanθ}.
                S_word(0) = "{tan" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)")
                For i = 2 To Zai.N_l(1) - 1
                    S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(0).T_a(1), "0.000;(-0.000)") & ")"
                Next i
                S_word(0) = S_word(0) & "}"

                strItemName = "S1202_δa08"
                ' An N_l(1) of 1 or less writes "0" instead of the text.
                buf1 = IIf(Zai.N_l(1) - 1 < 1, 0, S_word(0))
                Call SetTextToBookmark(strItemName, buf1)

                strItemName = "S1202_δa09"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmaxa(1), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1)

                ' LevelFlag = 2 adds θ10–θ12 and δa17–δa19 from Ua(1) and Jisin_Renamed(1), with
                ' the same one-sided sum.
                If LevelFlag = 2 Then

                    strItemName = "S1202_θ10"
                    Call SetTextToBookmark(strItemName, Format(Zai.Ua(1) * 0.001, "0.000;(-0.000)")) ' 間隔

                    strItemName = "S1202_θ11"
                    Call SetTextToBookmark(strItemName, Format(C_Size.Ho, "0.000;(-0.000)")) ' 住出幅

                    strItemName = "S1202_θ12"
                    buf1 = FormatNumber(Jisin_Renamed(1).T_a(1) * 100, "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 角度

                    strItemName = "S1202_δa17"
                    Call SetTextToBookmark(strItemName, Format(Zai.Tugite, "0.00;(-0.00)"))


                    S_word(0) = "{tan" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)")
                    For i = 2 To Zai.N_l(1) - 1
                        S_word(0) = S_word(0) & " + tan(" & i & "×" & Format(Jisin_Renamed(1).T_a(1), "0.000;(-0.000)") & ")"
                    Next i
                    S_word(0) = S_word(0) & "}"

                    strItemName = "S1202_δa18"
                    buf1 = IIf(Zai.N_l(1) - 1 < 1, 0, S_word(0))
                    Call SetTextToBookmark(strItemName, buf1)

                    strItemName = "S1202_δa19"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmaxa(1), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1)

                End If

                For i = 1 To 20
                    ' This table reads C_data and δsmax_s from index i - 1 and writes rows
                    ' 21–40.
                    If C_data(i - 1).FL(0) <= 1 And C_data(i - 1).FL(0) > 0 Then
                        strItemName = "S1202_Sindo" & Format(20 + i, "00")
                        buf1 = FormatNumber(C_data(i - 1).Depth, "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 深度

                        strItemName = "S1202_Souatu" & Format(20 + i, "00")
                        buf1 = FormatNumber(C_data(i - 1).h, "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 層厚

                        strItemName = "S1202_Chinka" & Format(20 + i, "00")
                        buf1 = FormatNumber(Jisin_Renamed(0).δsmax_s(1, i - 1), "#,##0.000")
                        Call SetTextToBookmark(strItemName, buf1) ' 沈下量
                    Else
                        iOVER = i
                        Exit For
                    End If
                Next i

                ' Rows 21–40 are trimmed from S1202_Sindo40 by the same iOVER rule.
                If iOVER < 20 Then
                    strItemName = "S1202_Sindo40"
                    Call TebleDelRange(strItemName, iOVER, 20, 0)
                End If

                iOVER = 1
                strItemName = "S1202_δ03"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmax(1), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量

                strItemName = "S1202_δ04"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmax(1), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量
                strItemName = "S1202_MathMark02"
                ' Sign and verdict follow smax_Out(1) the same way as for the first case.
                buf1 = IIf(Jisin_Renamed(0).smax_Out(1) = 1, "≧", "＜")
                Call SetTextToBookmark(strItemName, buf1)

                strItemName = "S1202_δa10"
                buf1 = FormatNumber(Jisin_Renamed(0).δsmaxa(1), "#,##0.000")
                Call SetTextToBookmark(strItemName, buf1) ' 許容沈下量

                strItemName = "S1202_Kekka02"
                buf1 = IIf(Jisin_Renamed(0).smax_Out(1) = 1, "許容値をオーバーしている。", "安全である。")
                Call SetTextToBookmark(strItemName, buf1)


                ' Rows 61–80 use FL(1) and Jisin_Renamed(1).δsmax_s(1, layer) and are trimmed from
                ' S1202_Sindo80.
                If LevelFlag = 2 Then
                    For i = 1 To 20
                        If C_data(i - 1).FL(1) <= 1 And C_data(i - 1).FL(1) > 0 Then
                            strItemName = "S1202_Sindo" & Format(60 + i, "00")
                            buf1 = FormatNumber(C_data(i - 1).Depth, "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 深度

                            strItemName = "S1202_Souatu" & Format(60 + i, "00")
                            buf1 = FormatNumber(C_data(i - 1).h, "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 層厚

                            strItemName = "S1202_Chinka" & Format(60 + i, "00")
                            buf1 = FormatNumber(Jisin_Renamed(1).δsmax_s(1, i - 1), "#,##0.000")
                            Call SetTextToBookmark(strItemName, buf1) ' 沈下量
                        Else
                            iOVER = i
                            Exit For
                        End If
                    Next i

                    If iOVER < 20 Then
                        strItemName = "S1202_Sindo80"
                        Call TebleDelRange(strItemName, iOVER, 20, 0)
                    End If

                    iOVER = 1
                    strItemName = "S1202_δ07"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmax(1), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量

                    strItemName = "S1202_δ08"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmax(1), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 算定沈下量
                    strItemName = "S1202_MathMark04"
                    buf1 = IIf(Jisin_Renamed(1).smax_Out(1) = 1, "≧", "＜")
                    Call SetTextToBookmark(strItemName, buf1)

                    strItemName = "S1202_δa20"
                    buf1 = FormatNumber(Jisin_Renamed(1).δsmaxa(1), "#,##0.000")
                    Call SetTextToBookmark(strItemName, buf1) ' 許容沈下量

                    strItemName = "S1202_Kekka04"
                    buf1 = IIf(Jisin_Renamed(1).smax_Out(1) = 1, "許容値をオーバーしている。", "安全である。")
                    Call SetTextToBookmark(strItemName, buf1)
                End If

                ' Reached only when both cases print, so S1202_Note01 is emptied only in that
                ' combination.
                If Liquidlist(0) = 1 Then
                    strItemName = "S1202_Note01"
                    Call SetTextToBookmark(strItemName, "")
                End If
            Else
                ' Blen case skipped: the only write is an empty S1202_Case02.
                strItemName = "S1202_Case02"
                Call SetTextToBookmark(strItemName, "")
            End If
        Else
            ' Reached when LiquidFlag is not 1 or neither Jisin_Renamed entry has liquid_h > 0;
            ' the only write is an empty S12_All, and p_intSecCnt stays unchanged.
            strItemName = "S12_All"
            Call SetTextToBookmark(strItemName, "")
        End If
	End Sub

End Module
