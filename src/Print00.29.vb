' Draws section 5 of the report, the equivalent axial stiffness of a precast box culvert before
' and after separation, onto the printer surface or the other output surface chosen by imgprt.
' Each line is placed by advancing the shared CurrentY by multiples of k1, the measured height of
' one full-width character, and passing a column to Lprint, Psisu, Data10_Str or LineLen3. Values
' come from PC_def, Zai, C_Size and Gosei. Index 0 of Gosei.EA and Gosei.A feeds the
' before-separation case and index 1 feeds the after case. Option Compare Text makes the imgprt =
' "Printer" tests case-insensitive.
Option Compare Text

Imports System.Drawing.Printing

Partial Module Print00

    Public Sub Print_9P(ByRef imgprt As String)
        Dim kk As Double
        Dim k1 As Double
        Dim cmy As String
        ' Declared As Object, so sx.Graphics is resolved late, at run time, on whichever of g_p or
        ' g_f is assigned.
        Dim sx As Object
        Dim msize As SizeF
        Dim itPen As New Pen(Brushes.Black)
        msize = New SizeF()

        If imgprt = "Printer" Then
            sx = g_p
        Else
            sx = g_f
        End If

        ' k1 is the unit for every vertical step below. For example, with a measured height of 20,
        ' a 2-line gap moves CurrentY by 40 and a 1.2-line gap by 24.
        msize = sx.Graphics.MeasureString("あ", drwFont12)
        kk = msize.Width
        k1 = msize.Height

        Lprint(imgprt, "5.プレキャストボックスカルバートの等価剛性の算出", drwFont12)    '###

        CurrentY += (k1 * 2)
        Lprint(imgprt, " 5-1 等価軸剛性", drwFont12)

        CurrentY += (k1 * 2)
        Lprint(imgprt, "等価軸剛性は、式（解 2.4.11）により算出する。", drwFont12, 1.5)

        CurrentY += (k1 * 2)
        Lprint(imgprt, "   (1) 離間前（Ｐ＜Ｐe）", drwFont12)

        Dim kgf10 As Short
        CurrentY += (k1 * 2)
        ' Ep is scaled by 1000 before DataF_10, which also fills kgf10. A nonzero kgf10 is then
        ' drawn by Data10_Str after the number.
        Lprint(imgprt, "Ｅp；ＰＣ鋼材のヤング係数 (=" & DataFMT(DataF_10(PC_def.Ep * 1000, kgf10), 1, 4, 5), drwFont12, 3)

        If kgf10 <> 0 Then
            If imgprt = "Printer" Then
                Data10_Str(imgprt, kgf10, 10.5)
            Else
                Data10_Str(imgprt, kgf10, 10)
            End If
        End If

        ' The unit text sits at a different column for the printer than for the other output, so
        ' the same line is laid out to suit each surface.
        If imgprt = "Printer" Then
            Psisu(imgprt, " kN/m^2)", drwFont12, 11.7)         '###
        Else
            Psisu(imgprt, " kN/m^2)", drwFont12, 11.2)
        End If

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "Ａp；ＰＣ鋼材の１本当たりの断面積 (=" & DataFMT(PC_def.AP, 1, 6, 5), drwFont12, 3)

        If imgprt = "Printer" Then
            ' The area line passes a fixed -6 to Data10_Str instead of a value from DataF_10.
            Data10_Str(imgprt, -6, 12.7)           '###
            Psisu(imgprt, " m^2)", drwFont12, 14)   '###
        Else
            Data10_Str(imgprt, -6, 12)           '###
            Psisu(imgprt, " m^2)", drwFont12, 13.4)   '###
        End If


        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "Ｂ ；１ピースあたりの長さ (=" & DataFMT(C_Size.L, 2, 5, 5) & " m)", drwFont12, 3)

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "ｂ ；ＰＣ鋼材を緊張定着する箱（切欠部）の長さ (=" & DataFMT(Zai.B_s, 2, 5, 5) & " m)", drwFont12, 3)

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "ｎc；１ブロックあたりのピース数 (=" & Trim(Str(Zai.Nc)) & "個)", drwFont12, 3)

        CurrentY += (k1 * 1.2)                     '###057
        Lprint(imgprt, "ｎp；縦締めＰＣ鋼材の本数 (=" & DataFMT(PC_def.Np, 0, 3, 5) & "本)", drwFont12, 3)

        CurrentY += (k1 * 1.2)                     '###057
        Lprint(imgprt, "ｋp；縦締めＰＣ鋼材１本当たりの引張剛性 (kN/m)", drwFont12, 3)

        CurrentY += (k1 * 1.2)                     '###057
        Psisu(imgprt, "Ａc；コンクリートの断面積 (m^2)", drwFont12, 3)

        ' The fraction is laid out around the label row. The numerator goes 0.6 line up and the
        ' denominator 1.2 lines below that, so CurrentY ends 0.6 line below the label.
        CurrentY += (k1 * 2)
        Lprint(imgprt, "ｋp＝", drwFont12, 4)
        LineLen3(imgprt, "ｋp＝", drwFont12, 5.2, 7.8)

        CurrentY = CurrentY - (k1 * 0.6)
        Lprint(imgprt, "Ｅp・Ａp", drwFont12, 7.2)      '###081

        CurrentY = CurrentY + (k1 * 1.2)
        Lprint(imgprt, "Ｂ・（ｎc－２）＋（１／２×Ｂ－ｂ）", drwFont12, 5.2)

        CurrentY += (k1 * 2)
        Lprint(imgprt, "Ｅp×Ａp" & " ＝" & DataFMTV(PC_def.Ep * PC_def.AP / 1000, 0, 8, 5) & " kN", drwFont12, 5.2)

        CurrentY += (k1 * 2)
        ' Zai.Kata = 0 selects the (B−b) form of the length term, and any other value selects the
        ' (1/2×B−b) form. PC_def.LLp is printed as stored in both branches.
        If Zai.Kata = 0 Then   'ﾎﾞｯｸｽ
            Lprint(imgprt, "Ｂ・（ｎc－２）＋（Ｂ－ｂ）＝" & DataFMT(PC_def.LLp, 2, 6, 5) & " m", drwFont12, 5.2)
        Else   'SOC
            Lprint(imgprt, "Ｂ・（ｎc－２）＋（１／２×Ｂ－ｂ）＝" & DataFMT(PC_def.LLp, 2, 6, 5) & " m", drwFont12, 5.2)
        End If

        CurrentY += (k1 * 2)
        Lprint(imgprt, "ｋp＝" & DataFMT(Gosei.Kp, 1, 6, 5) & " kN/m", drwFont12, 4)

        CurrentY += (k1 * 2)
        If Zai.Kata = 0 Then   'ﾎﾞｯｸｽ
            Lprint(imgprt, "(EA)eq＝ｎp・ｋp｛Ｂ・（ｎc－２）＋（Ｂ－ｂ）｝＋Ｅc・Ａc", drwFont12, 3.3)
        Else   'SOC
            Lprint(imgprt, "(EA)eq＝ｎp・ｋp｛Ｂ・（ｎc－２）＋（１／２×Ｂ－ｂ）｝＋Ｅc・Ａc", drwFont12, 3.3)
        End If
        CurrentY += (k1 * 2)
        ' The numbers are substituted into the terms in the same order as the formula line above.
        ' Trim removes the leading space that Str adds to a non-negative Nc.
        cmy = "      ＝" & DataFMT(PC_def.Np, 0, 3, 5) & "×" & DataFMT(Gosei.Kp, 1, 6, 5)
        If Zai.Kata = 0 Then   'ﾎﾞｯｸｽ
            cmy = cmy & "×{" & DataFMT(C_Size.L, 2, 5, 5) & "×(" & Trim(Str(Zai.Nc)) & "－2)＋(" & DataFMT(C_Size.L, 2, 5, 5) & "－" & DataFMT(Zai.B_s, 2, 5, 5) & ")}"
        Else   'SOC
            cmy = cmy & "×{" & DataFMT(C_Size.L, 2, 5, 5) & "×(" & Trim(Str(Zai.Nc)) & "－2)＋(1／2×" & DataFMT(C_Size.L, 2, 5, 5) & "－" & DataFMT(Zai.B_s, 2, 5, 5) & ")}"
        End If
        Lprint(imgprt, cmy, drwFont12, 3.3)

        CurrentY += (k1 * 1.2)
        ' The Ec×Ac term goes on its own line. The area is drawn at a later column so that it
        ' follows any Data10_Str output placed after Ec.
        cmy = "＋" & DataFMT(DataF_10(Zai.Ec * 1000, kgf10), 2, 4, 5)
        Lprint(imgprt, cmy, drwFont12, 8.5)
        If kgf10 <> 0 Then
            If imgprt = "Printer" Then
                Data10_Str(imgprt, kgf10, 10)
            Else
                Data10_Str(imgprt, kgf10, 9.8)
            End If
        End If
        If imgprt = "Printer" Then
            Lprint(imgprt, "×" & DataFMT(Zai.AC, 4, 7, 5), drwFont12, 11.1)
        Else
            Lprint(imgprt, "×" & DataFMT(Zai.AC, 4, 7, 5), drwFont12, 10.9)
        End If

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "      ＝" & Trim(DataFMTVH(Gosei.EA(0), 0, 13, 5)) & " kN", drwFont12, 3.3)   'N → kN  '###062

        ' The A fraction moves up 0.6 line for (EA)eq and down 1.2 for Ec. It then moves back up
        ' 0.6, so the result returns to the row of the "A =" label.
        CurrentY += (k1 * 3)
        Lprint(imgprt, "   Ａ ＝", drwFont12, 3.3)
        LineLen3(imgprt, "   Ａ ＝", drwFont12, 5.2, 1.5)

        CurrentY = CurrentY - (k1 * 0.6)
        Lprint(imgprt, "(EA)eq", drwFont12, 5.2)

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "Ec", drwFont12, 5.7)

        CurrentY = CurrentY - (k1 * 0.6)
        ' The kgf10 check right after this line reads the value set by the DataF_10 call within
        ' this line.
        Lprint(imgprt, "＝" & Trim(DataFMTVH(Gosei.EA(0), 0, 13, 5)) & "／" & DataFMT(DataF_10(Zai.Ec * 1000, kgf10), 2, 4, 5), drwFont12, 6.8)
        If kgf10 <> 0 Then
            If imgprt = "Printer" Then
                Data10_Str(imgprt, kgf10, 11.8)
            Else
                Data10_Str(imgprt, kgf10, 11.5)      '###
            End If
        End If

        CurrentY += (k1 * 2.2)    '###201
        Psisu(imgprt, "      ＝" & DataFMT(Gosei.A(0), 6, 9, 5) & " m^2", drwFont12, 3.3)   '###201

        CurrentY += (k1 * 2)
        ' The after-separation case shows the formula without the Ec·Ac term and prints
        ' Gosei.EA(1) and Gosei.A(1).
        Lprint(imgprt, "   (2) 離間後（Ｐ’≧Ｐe）", drwFont12)

        CurrentY += (k1 * 2)
        If Zai.Kata = 0 Then '###081
            Lprint(imgprt, "(EA)eq＝ｎp・ｋp｛Ｂ・（ｎc－２）＋（Ｂ－ｂ）｝", drwFont12, 3.3)
        Else
            Lprint(imgprt, "(EA)eq＝ｎp・ｋp｛Ｂ・（ｎc－２）＋（１／２×Ｂ－ｂ）｝", drwFont12, 3.3)
        End If

        CurrentY += (k1 * 2)
        cmy = "      ＝" & DataFMT(PC_def.Np, 0, 3, 5) & "×" & DataFMT(Gosei.Kp, 1, 6, 5)
        If Zai.Kata = 0 Then
            cmy = cmy & "×{" & DataFMT(C_Size.L, 2, 5, 5) & "×(" & Trim(Str(Zai.Nc)) & "－2)＋(" & DataFMT(C_Size.L, 2, 5, 5) & "－" & DataFMT(Zai.B_s, 2, 5, 5) & ")}"
        Else
            cmy = cmy & "×{" & DataFMT(C_Size.L, 2, 5, 5) & "×(" & Trim(Str(Zai.Nc)) & "－2)＋(1／2×" & DataFMT(C_Size.L, 2, 5, 5) & "－" & DataFMT(Zai.B_s, 2, 5, 5) & ")}"
        End If
        Lprint(imgprt, cmy, drwFont12, 3.3)
        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "      ＝" & Trim(DataFMTVH(Gosei.EA(1), 0, 13, 5)) & " kN", drwFont12, 3.3)   'N → kN   '###062
        ' These two steps together leave a four-line gap before the second A fraction.
        CurrentY += (k1 * 2)
        CurrentY += (k1 * 2)
        Lprint(imgprt, "   Ａ ＝", drwFont12, 3.3)
        LineLen3(imgprt, "   Ａ ＝", drwFont12, 5.2, 1.5)

        CurrentY = CurrentY - (k1 * 0.6)
        Lprint(imgprt, "(EA)eq", drwFont12, 5.2)

        CurrentY += (k1 * 1.2)
        Lprint(imgprt, "Ec", drwFont12, 5.7)

        CurrentY = CurrentY - (k1 * 0.6)
        Lprint(imgprt, "＝" & Trim(DataFMTVH(Gosei.EA(1), 0, 13, 5)) & "／" & DataFMT(DataF_10(Zai.Ec * 1000, kgf10), 2, 4, 5), drwFont12, 6.8)
        If kgf10 <> 0 Then
            If imgprt = "Printer" Then
                Data10_Str(imgprt, kgf10, 11.1)
            Else
                Data10_Str(imgprt, kgf10, 10.6)                                                              '###
            End If
        End If

        CurrentY += (k1 * 2.2)        '###201
        Psisu(imgprt, "      ＝" & DataFMT(Gosei.A(1), 6, 9, 5) & " m^2", drwFont12, 3.3)     '###201

        ' The pen is disposed at the end to release its GDI resources.
        itPen.Dispose()
    End Sub

End Module
