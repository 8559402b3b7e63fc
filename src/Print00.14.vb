' Prints the rotational spring constant calculation for a box culvert joint, writing each formula
' row by row with numbers substituted from the shared Define data. Kaitenbane_siki picks the
' printer (g_p) or g_f as the drawing target and measures one full-width character to get a line
' height. It then moves the shared CurrentY down by multiples of that height between rows. The
' chain runs from tensile strain εt to force T, displacement δ, reduced displacement δ', rotation
' θ and finally kθ, and each result is read from Define.SpS(flag) rather than computed here.
' DataF_10 splits a value into a mantissa and an exponent idx, and a power-of-ten term is drawn
' only when idx is nonzero.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module Print00

#Region "回転バネ定数計算書"
    ''' <summary>
    ''' imgprt chooses the output target, and flag both indexes Define.SpS and decides how the depth
    ''' and strand multiplier are chosen. Neither ByRef argument is assigned here.
    ''' </summary>
    Sub Kaitenbane_siki(ByRef imgprt As String, ByRef flag As Short)

        Dim sWork As String
        Dim d As Object
        Dim g As Double
        Dim idx As Short
        Dim sFMT As String
        Dim strMoji As String
        Dim sMach As String
        Dim w, hh As Double
        Dim C As New SizeF

        ' Under Option Compare Text this comparison ignores case, so "printer" also selects g_p.
        If imgprt = "Printer" Then
            d = g_p
        Else
            d = g_f
        End If
        ' d is declared Object, so this call is resolved at run time on whichever target was
        ' chosen. The height of one full-width character in drwFont12 becomes hh, the unit for all
        ' vertical spacing below.
        C = d.Graphics.MeasureString("あ", drwFont12)

        w = C.Width
        hh = C.Height

        Lprint(imgprt, "　次に引張鋼材図心位置での単位モーメントあたりの引張ひずみ、変位、回転角を", drwFont12, 2)
        CurrentY += hh * 1.2
        Lprint(imgprt, "求め、ボックスカルバート目地部の回転ばね定数を算出する。", drwFont12, 2)
        CurrentY += hh * 1.2

        CurrentY += hh * 2
        ' The εt fraction is stacked by raising CurrentY 0.6·hh for the numerator M, lowering it
        ' 1.2·hh for the denominator, then returning to the middle for the trailing factor.
        Lprint(imgprt, "εt＝", drwFont12, 4)
        LineLen3(imgprt, "εt＝", drwFont12, 5.2, 2)
        CurrentY -= hh * 0.6
        Lprint(imgprt, "Ｍ", drwFont12, 6)
        CurrentY += hh * 1.2
        Lprint(imgprt, "Ｅc・Ｉe", drwFont12, 5.3)
        CurrentY -= hh * 0.6
        Lprint(imgprt, "・（ｄ－x）", drwFont12, 7.1)
        ' Net effect: the next row starts 2.6·hh below the εt row, half a line more than the usual
        ' 2·hh gap.
        CurrentY += hh * 0.6
        CurrentY += hh * 2
        Lprint(imgprt, "＝{10.0", drwFont12, 4.7)
        ' Depth d in (d − x): for flag 0 it is the last entry D(Pc_Cnt − 1). Otherwise it is
        ' C_Size.Ho − D(0) when SpS(flag).flag is 1, and the last entry for any other value.
        If flag = 0 Then
            sWork = "×(" & _
                    DataFMT(Define.SpS(flag).D(Define.SpS(flag).Pc_Cnt - 1), 3, 8, 5) & _
                    "－" & _
                    DataFMT(Define.SpS(flag).Kai, 5, 8, 5) & _
                    ")}／{"
            Lprint(imgprt, sWork, drwFont12, 6.3)
        Else
            If Define.SpS(flag).flag = 1 Then
                sWork = "×(" & _
                        DataFMT(Define.C_Size.Ho - Define.SpS(flag).D(0), 3, 8, 5) & _
                        "－" & _
                        DataFMT(Define.SpS(flag).Kai, 5, 8, 5) & _
                        ")}／{"
                Lprint(imgprt, sWork, drwFont12, 6.3)
            Else
                sWork = "×(" & _
                        DataFMT(Define.SpS(flag).D(Define.SpS(flag).Pc_Cnt - 1), 3, 8, 5) & _
                        "－" & _
                        DataFMT(Define.SpS(flag).Kai, 5, 8, 5) & _
                        ")}／{"
                Lprint(imgprt, sWork, drwFont12, 6.3)
            End If
        End If
        ' Lprint2 takes the text just printed as its first argument, so sWork must hold it.
        ' DataF_10 splits Ec·1000 and fills idx for the exponent drawn next.
        Lprint2(imgprt, sWork, DataFMT(DataF_10(Define.Zai.Ec * 1000, idx), 2, 4, 5), drwFont12, drwFont12)
        sFMT = DataFMT(DataF_10(Define.Zai.Ec * 1000, idx), 2, 4, 5)
        If idx <> 0 Then
            Data10_Str2(imgprt, sFMT, idx, 12.4)
        End If
        ' After an exponent, the predecessor passed to Lprint2 is the exponent text CStr(idx).
        sWork = CStr(idx)
        Lprint2(imgprt, sWork, "×" & DataFMT(Define.SpS(flag).Ie, 5, 8, 5) & "}", drwFont12, drwFont12)

        CurrentY += hh * 2
        ' Et is divided by 0.000001 and paired with a fixed exponent of −6. For example, Et =
        ' 0.000152 prints as 152 with −6 passed to Data10_Str.
        Lprint(imgprt, "＝" & DataFMT(Define.SpS(flag).Et / 0.000001, 3, 7, 5), drwFont12, 4.7)
        Data10_Str(imgprt, -6, 6.4)

        CurrentY += hh * 2
        Lprint(imgprt, "Ｔ ＝Ｅp・εt・Ａp", drwFont12, 4)
        CurrentY += hh * 2
        ' g is the running column for the Cprint chain and is passed as both position and last
        ' argument. When Ep needs an exponent, g is set to 7 so the next factor starts after it.
        Cprint(imgprt, "＝" & DataFMT(DataF_10(Define.PC_def.Ep * 1000, idx), 1, 4, 5), drwFont12, 4.7, g)
        If idx <> 0 Then
            Data10_Str(imgprt, idx, 5.8)
            g = 7
        End If
        Cprint(imgprt, "×" & DataFMT(Define.SpS(flag).Et / 0.000001, 3, 7, 5), drwFont12, g, g)
        Data10_Str(imgprt, -6, g)

        g += 0.3
        ' With more than one strand (n > 1 at the chosen index), "×（n" is opened here and "）" is
        ' closed in the block below. Both blocks test identical conditions so the brackets pair.
        ' These branches index SpS(0) or SpS(1) directly, not SpS(flag).
        If flag = 0 Then
            If Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1) > 1 Then
                Cprint(imgprt, "×（" & Trim(Str(Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1))), drwFont12, g, g)
            End If
        Else
            If Define.SpS(1).flag = 1 Then
                If Define.SpS(1).n(0) > 1 Then
                    Cprint(imgprt, "×（" & Trim(Str(Define.SpS(1).n(0))), drwFont12, g, g)
                End If
            Else
                If Define.SpS(1).flag = 2 Then
                    If Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1) > 1 Then
                        Cprint(imgprt, "×（" & Trim(Str(Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1))), drwFont12, g, g)
                    End If
                End If
            End If
        End If

        Cprint(imgprt, "×" & DataFMT(Define.PC_def.AP, 1, 7, 5), drwFont12, g, g)
        Data10_Str(imgprt, -6, g)
        g += 0.3

        ' Closes the strand bracket under exactly the conditions that opened it.
        If flag = 0 Then
            If Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1) > 1 Then
                Cprint(imgprt, "）", drwFont12, g, g)
            End If
        Else
            If Define.SpS(1).flag = 1 Then
                If Define.SpS(1).n(0) > 1 Then
                    Cprint(imgprt, "）", drwFont12, g, g)
                End If
            Else
                If Define.SpS(1).flag = 2 Then
                    If Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1) > 1 Then
                        Cprint(imgprt, "）", drwFont12, g, g)
                    End If
                End If
            End If
        End If

        Lprint(imgprt, "＝" & DataFMT(Define.SpS(flag).T, 3, 6, 5) & " kN", drwFont12, g)

        CurrentY += hh * 2
        ' The symbolic δ = T／(n·kp) shows n only when more than one strand applies, using the same
        ' three-way test as above.
        Lprint(imgprt, "δ ＝Ｔ／", drwFont12, 4)
        If flag = 0 Then
            If Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1) > 1 Then
                Lprint2(imgprt, "δ ＝Ｔ／", Trim(Str(Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1))) & "ｋp", drwFont12, drwFont12)
            End If
        Else
            If Define.SpS(1).flag = 1 Then
                If Define.SpS(1).n(0) > 1 Then
                    Lprint2(imgprt, "δ ＝Ｔ／", Trim(Str(Define.SpS(1).n(0))) & "ｋp", drwFont12, drwFont12)
                End If
            Else
                If Define.SpS(1).flag = 2 Then
                    If Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1) > 1 Then
                        Lprint2(imgprt, "δ ＝Ｔ／", Trim(Str(Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1))) & "ｋp", drwFont12, drwFont12)
                    End If
                End If
            End If
        End If

        CurrentY += hh * 2
        Lprint(imgprt, "＝" & DataFMT(Define.SpS(flag).T, 3, 6, 5) & "／", drwFont12, 4.7)
        ' sMach follows the last piece printed, so each Lprint2 continues after it: T／, then
        ' optionally "(n×", then Kp, then optionally ")", then the result.
        sMach = "＝" & DataFMT(Define.SpS(flag).T, 3, 6, 5) & "／"
        If flag = 0 Then
            If Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1) > 1 Then
                strMoji = "(" & Trim(Str(Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1))) & "×"
                Lprint2(imgprt, sMach, strMoji, drwFont12, drwFont12)
                sMach = "(" & Trim(Str(Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1))) & "×"
            End If
        Else
            If Define.SpS(1).flag = 1 Then
                If Define.SpS(1).n(0) > 1 Then
                    strMoji = "(" & Trim(Str(Define.SpS(1).n(0))) & "×"
                    Lprint2(imgprt, sMach, strMoji, drwFont12, drwFont12)
                    sMach = "(" & Trim(Str(Define.SpS(1).n(0))) & "×"
                End If
            Else
                If Define.SpS(1).flag = 2 Then
                    If Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1) > 1 Then
                        strMoji = "(" & Trim(Str(Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1))) & "×"
                        Lprint2(imgprt, sMach, strMoji, drwFont12, drwFont12)
                        sMach = "(" & Trim(Str(Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1))) & "×"
                    End If
                End If
            End If

        End If
        Lprint2(imgprt, sMach, DataFMT(Define.Gosei.Kp, 1, 6, 5), drwFont12, drwFont12)


        sMach = DataFMT(Define.Gosei.Kp, 1, 6, 5)
        If flag = 0 Then
            If Define.SpS(0).n(Define.SpS(0).Pc_Cnt - 1) > 1 Then
                Lprint2(imgprt, sMach, ")", drwFont12, drwFont12)
            End If
        Else
            If Define.SpS(1).flag = 1 Then
                If Define.SpS(1).n(0) > 1 Then
                    Lprint2(imgprt, sMach, ")", drwFont12, drwFont12)
                End If
            Else
                If Define.SpS(1).flag = 2 Then
                    If Define.SpS(1).n(Define.SpS(1).Pc_Cnt - 1) > 1 Then
                        Lprint2(imgprt, sMach, ")", drwFont12, drwFont12)
                    End If
                End If
            End If
        End If

        ' Derta is split by DataF_10, and its exponent, if any, is drawn before the unit " m".
        Lprint2(imgprt, ")", "＝" & DataFMT(DataF_10(Define.SpS(flag).Derta, idx), 3, 6, 5), drwFont12, drwFont12)
        sMach = "＝" & DataFMT(DataF_10(Define.SpS(flag).Derta, idx), 3, 6, 5)
        If idx <> 0 Then
            Data10_Str2(imgprt, sMach, idx, 11)
        End If
        Lprint2(imgprt, CStr(idx), " m", drwFont12, drwFont12)
        CurrentY += hh * 2
        Lprint(imgprt, "δ'＝δ／（ｎc－１）", drwFont12, 4)
        CurrentY += hh * 2
        Lprint(imgprt, "＝" & DataFMT(DataF_10(Define.SpS(flag).Derta, idx), 3, 6, 5), drwFont12, 4.7)
        If idx <> 0 Then
            Data10_Str(imgprt, idx, 6.3)
        End If
        ' δ' divides δ by (Nc − 1). Trim strips the leading space that Str adds to non-negative
        ' numbers.
        Lprint(imgprt, "／(" & Trim(Str(Define.Zai.Nc)) & "－1)＝" & DataFMT(DataF_10(Define.SpS(flag).Derta_d, idx), 3, 6, 5), drwFont12, 7.6)
        sMach = "／(" & Trim(Str(Define.Zai.Nc)) & "－1)＝" & DataFMT(DataF_10(Define.SpS(flag).Derta_d, idx), 3, 6, 5)
        If idx <> 0 Then
            Data10_Str2(imgprt, sMach, idx, 11)
        End If
        Lprint2(imgprt, CStr(idx), " m", drwFont12, drwFont12)
        CurrentY += hh * 2
        Lprint(imgprt, "θ ＝δ’／（ｄ－x）", drwFont12, 4)
        CurrentY += hh * 2
        Lprint(imgprt, "＝" & DataFMT(DataF_10(Define.SpS(flag).Derta_d, idx), 3, 6, 5), drwFont12, 4.7)
        If idx <> 0 Then
            Data10_Str(imgprt, idx, 6.3)
        End If
        ' Same depth choice as in the εt row. The one exception: when flag is nonzero and
        ' SpS(1).flag is neither 1 nor 2, no denominator is printed.
        If flag = 0 Then
            Lprint(imgprt, "／(" & DataFMT(Define.SpS(flag).D(Define.SpS(flag).Pc_Cnt - 1), 3, 8, 5) & _
                                   "－" & _
                                   DataFMT(Define.SpS(flag).Kai, 5, 7, 5) & _
                                   ")" _
                                   , drwFont12, 7.6)
        Else
            If Define.SpS(1).flag = 1 Then
                Lprint(imgprt, "／(" & DataFMT(Define.C_Size.Ho - Define.SpS(flag).D(0), 3, 8, 5) & _
                                   "－" & _
                                   DataFMT(Define.SpS(flag).Kai, 5, 7, 5) & _
                                   ")" _
                                   , drwFont12, 7.6)
            Else
                If Define.SpS(1).flag = 2 Then
                    Lprint(imgprt, "／(" & DataFMT(Define.SpS(flag).D(Define.SpS(flag).Pc_Cnt - 1), 3, 8, 5) & _
                               "－" & _
                               DataFMT(Define.SpS(flag).Kai, 5, 7, 5) & _
                               ")" _
                                   , drwFont12, 7.6)
                End If
            End If
        End If
        ' θ is placed at fixed column 12, whatever the width of the denominator text.
        Lprint(imgprt, "＝" & DataFMT(DataF_10(Define.SpS(flag).Seita, idx), 3, 6, 5), drwFont12, 12)
        If idx <> 0 Then
            Data10_Str(imgprt, idx, 13.6)
        End If
        Lprint(imgprt, "rad", drwFont12, 15)

        CurrentY += hh * 2
        Lprint(imgprt, "k", drwFont12, 4)
        ' The θ subscript of kθ is drawn in drwFont9, lowered 0.2·hh. CurrentY is then restored so
        ' the rest of the row keeps its baseline.
        CurrentY += hh * 0.2
        Lprint(imgprt, "θ", drwFont9, 4.3)
        CurrentY -= hh * 0.2
        Lprint(imgprt, "＝Ｍ／θ", drwFont12, 4.7)
        CurrentY += hh * 2
        ' The 10.0 is fixed text matching the numerator in the εt row. KS is read from
        ' Define.SpS(flag), not derived from the printed figures.
        Lprint(imgprt, "＝10.0／(" & DataFMT(DataF_10(Define.SpS(flag).Seita, idx), 3, 6, 5), drwFont12, 4.7)
        sMach = "＝10.0／(" & DataFMT(DataF_10(Define.SpS(flag).Seita, idx), 3, 6, 5)
        If idx <> 0 Then
            Data10_Str2(imgprt, sMach, idx, 8.1)
        End If
        Lprint2(imgprt, CStr(idx), ")＝" & DataFMT(DataF_10(Define.SpS(flag).KS, idx), 3, 6, 5), drwFont12, drwFont12)
        sMach = ")＝" & DataFMT(DataF_10(Define.SpS(flag).KS, idx), 3, 6, 5)
        If idx <> 0 Then
            Data10_Str2(imgprt, sMach, idx, 11.6)
        End If
        Lprint2(imgprt, CStr(idx), " kN・m／rad", drwFont12, drwFont12)

        ' Leaves CurrentY two lines below the last row for whatever prints next.
        CurrentY += hh * 2

    End Sub
#End Region

End Module
