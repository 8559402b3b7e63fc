Option Compare Text
Imports System
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Math
Partial Module Print00

    '項目(15)ﾃﾞｰﾀ設定
    Public Sub Print_15P_2(ByRef imgprt As String)
        Dim Pen As New System.Drawing.Pen(Brushes.Black)
        Dim WD As Double, HT As Double
        Dim SM As New Drawing.SizeF
        ' Any imgprt other than "Printer" measures on g_f, so one routine serves both the printer
        ' and the on-screen page. Under Option Compare Text the comparison ignores case.
        If imgprt = "Printer" Then
            ' The height of one full-width character is the unit for every vertical step, so
            ' spacing follows drwFont12 on both printer and preview.
            SM = g_p.Graphics.MeasureString("あ", drwFont12)
        Else
            SM = g_f.Graphics.MeasureString("あ", drwFont12)
        End If

        WD = SM.Width
        HT = SM.Height
        ' The heading sits at column 1 and the body text at column 2. Each sentence is wrapped by
        ' hand into two Lprint calls, 1.2 line heights apart.
        Lprint(imgprt, " 6-2 地震時軸力の計算", drwFont12, 1)
        CurrentY = CurrentY + HT * 2

        ' Index 0 is Level 1 and index 1 is Level 2. N_out = 1 means the joint is treated as
        ' opening, and only those levels get axial force pages.
        If Jisin_Renamed(0).N_out = 1 And Jisin_Renamed(1).N_out = 1 Then
            Lprint(imgprt, "　前項の判定に基づいて、地震時軸力は目地が離間すると見なして、要領（案）", drwFont12, 2)
            CurrentY = CurrentY + HT * 1.2
            Lprint(imgprt, "式（解 2.4.1）～（解 2.4.9）により算出する。", drwFont12, 2)
            CurrentY = CurrentY + HT * 2
            ' Level 1 and Level 2 axial force pages follow in that order, continuing from the
            ' shared CurrentY.
            Call Print_jiku1(imgprt)
            Call Print_jiku2(imgprt)

        ElseIf Jisin_Renamed(0).N_out = 0 And Jisin_Renamed(1).N_out = 1 Then
            Lprint(imgprt, "　前項の判定に基づいて、地震時軸力はレベル２地震動時の場合のみ目地が離間", drwFont12, 2)
            CurrentY = CurrentY + HT * 1.2
            Lprint(imgprt, "すると見なして、要領（案）式（解 2.4.1）～（解 2.4.9）により算出する。", drwFont12, 2)
            CurrentY = CurrentY + HT * 2
            ' In this case only the Level 2 page is printed.
            Call Print_jiku2(imgprt)

        ElseIf Jisin_Renamed(0).N_out = 0 And Jisin_Renamed(1).N_out = 0 Then
            ' When neither level opens, only the explanatory sentence is printed and no axial
            ' force calculation follows.
            Lprint(imgprt, "　前項の判定に基づいて、地震時軸力は目地が離間しない見なして、再計算は行", drwFont12, 2)
            CurrentY = CurrentY + HT * 1.2
            Lprint(imgprt, "わない。", drwFont12, 2)
        End If
        Pen.Dispose()
    End Sub

    '項目(15)ﾃﾞｰﾀ設定
    Public Sub Print_15P_3(ByRef imgprt As String)
        Dim Prn As Object
        If imgprt = "Printer" Then
            Prn = g_p
        Else
            Prn = g_f
        End If

        With Prn.Graphics
            ' These calls run in sequence and share CurrentY, so their order here is the order of
            ' the Tn and Wa sections on the page.
            Call Print_Tn1(imgprt)
            Call Print_Tn2(imgprt)

            Call Print_Wa1(imgprt)
            Call Print_Wa2(imgprt)
        End With

    End Sub
    '16P
    Sub Print_16P(ByRef imgprt As String)
        Dim SM As New Drawing.SizeF

        If imgprt = "Printer" Then
            SM = g_p.Graphics.MeasureString("あ", drwFont12)
        Else
            SM = g_f.Graphics.MeasureString("あ", drwFont12)
        End If

        ' Prints the first part of the M section and the first part of the PCh section, separated
        ' by a two-line gap. Print_16P_2 and Print_16P_3 print each section in full instead.
        Call Print_M1(imgprt)
        CurrentY = CurrentY + SM.Height * 2
        Call Print_PCh1(imgprt)

    End Sub

    '16P
    Sub Print_16P_2(ByRef imgprt As String)
        Call Print_M1(imgprt)
        Call Print_M2(imgprt)
    End Sub

    '16P
    Sub Print_16P_3(ByRef imgprt As String)
        Call Print_PCh1(imgprt)
        Call Print_PCh2(imgprt)
    End Sub

    'Pch ﾃﾞｰﾀMAKE
    Sub Print_PCh2(ByRef imgprt As String)

        Dim DC As Short
        Dim n As Short

        Dim hc As Double
        Dim WD As Object, HT As Object
        Dim Pen As New System.Drawing.Pen(Brushes.Black)

        Dim SM As New Drawing.SizeF
        If imgprt = "Printer" Then
            SM = g_p.Graphics.MeasureString("あ", drwFont12)
        Else
            SM = g_f.Graphics.MeasureString("あ", drwFont12)
        End If
        WD = SM.Width
        HT = SM.Height


        ' n = 1 selects the Level 2 entry of Jisin_Renamed for the stiffness lookup below,
        ' matching the fixed index 1 used for the other values.
        n = 1
        CurrentY = CurrentY + HT * 2

        Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)

        CurrentY = CurrentY + HT * 2
        Lprint(imgprt, "Ｔbh＝Ｔh'＋", drwFont12, 3)
        LineLen2(imgprt, "Ｔbh＝Ｔh'＋", drwFont12, 6, 0.8)
        ' The numerator is raised 0.6 line heights and the denominator then lowered 1.2. The final
        ' -0.6 returns CurrentY to the formula line, so "＜Ｐa" lines up with "Ｔbh＝Ｔh'＋".
        CurrentY = CurrentY - HT * 0.6
        Lprint(imgprt, "Ｐe", drwFont12, 6)
        CurrentY = CurrentY + HT * 1.2
        Lprint(imgprt, "ｎp", drwFont12, 6)
        CurrentY = CurrentY - HT * 0.6
        Lprint(imgprt, "＜Ｐa", drwFont12, 6.9)
        CurrentY = CurrentY + HT * 3
        Lprint(imgprt, "Ｔh'＝", drwFont12, 3)

        ' Same stacked layout with a larger last argument for the longer numerator. Here CurrentY
        ' is not restored; it moves down 2.6 line heights in total to the substitution line.
        LineLen2(imgprt, "Ｔh'＝", drwFont12, 4.5, 4)
        CurrentY = CurrentY - HT * 0.6
        Lprint(imgprt, "Ｍh'･ｙth･Ｅp･Ａp", drwFont12, 4.6)
        CurrentY = CurrentY + HT * 1.2
        Lprint(imgprt, "(ＥIh)eq", drwFont12, 5.5)
        CurrentY = CurrentY + HT * 2
        ' hc is passed as both column and result in each Cprint, so the pieces of one formula line
        ' are placed one after another.
        Cprint(imgprt, "　  ＝{", drwFont12, 3, hc)
        Cprint(imgprt, DataFMT(Jisin_Renamed(1).Mh_d, 3, 8, 5), drwFont12, hc, hc)

        ' The bracket prints C_Size.Bo minus SpS(0).D(0), and SpS(0).Len_Renamed, as separate
        ' values rather than as one computed result.
        Cprint(imgprt, "×(" & DataFMT(C_Size.Bo - SpS(0).D(0), 3, 8, 5) & "－" & DataFMT(SpS(0).Len_Renamed, 3, 6, 5) & ")×", drwFont12, hc, hc)
        ' Ep is scaled by 1000 before formatting. DC enters as zero and is read after the call, so
        ' DataF_10 hands back the exponent through it.
        Cprint(imgprt, DataFMT(DataF_10(PC_def.Ep * 1000, DC), 1, 4, 5), drwFont12, hc, hc)
        ' The power-of-ten suffix for Ep is printed only when DataF_10 returns a nonzero exponent
        ' in DC. The 0.3 advance leaves room for it.
        If Not DC = 0 Then
            Call Data10_Str(imgprt, DC, hc)
            hc = hc + 0.3
        End If
        Cprint(imgprt, "×" & DataFMT(PC_def.AP, 1, 6, 5), drwFont12, hc, hc)
        ' AP is always shown with a fixed exponent of -6, unlike Ep.
        Call Data10_Str(imgprt, -6, hc)
        hc = hc + 0.3
        Cprint(imgprt, "}", drwFont12, hc, hc)

        CurrentY = CurrentY + HT * 1.2
        ' The divisor starts at column 10 on the next line, below the braced numerator, and hc
        ' continues from there.
        Cprint(imgprt, "／", drwFont12, 10, hc)
        ' The stiffness is picked by the Level 2 N_out flag (0 or 1), so it must match the case
        ' used to compute Th_d.
        Cprint(imgprt, Format(Gosei.EIh(Jisin_Renamed(n).N_out), "###,###,###,###"), drwFont12, hc, hc)


        CurrentY = CurrentY + HT * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, hc)
        ' Th_d is the stored result and is printed as is, not recalculated from the terms shown
        ' above.
        Cprint(imgprt, DataFMT(Jisin_Renamed(1).Th_d, 3, 6, 5) & " kN", drwFont12, hc, hc)

        CurrentY = CurrentY + HT * 2
        Cprint(imgprt, "Ｔbh＝", drwFont12, 3, hc)
        ' The Tbh line substitutes Th_d and Pe, then shows Np as the divisor with no decimals.
        Cprint(imgprt, DataFMT(Jisin_Renamed(1).Th_d, 3, 6, 5) & "＋" & DataFMT(Jisin_Renamed(1).Pe, 3, 11, 5), drwFont12, hc, hc)
        Cprint(imgprt, "／" & DataFMT(PC_def.Np, 0, 2, 5), drwFont12, hc, hc)

        CurrentY = CurrentY + HT * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, hc)
        Cprint(imgprt, DataFMT(Jisin_Renamed(1).Tbh, 3, 7, 5) & " kN", drwFont12, hc, hc)

        ' PCh_Out = 1 prints ≧ here and the over-limit sentence below. Any other value prints ＜
        ' and the safe sentence, so both places read the same flag.
        If Jisin_Renamed(1).PCh_Out = 1 Then
            Cprint(imgprt, " ≧", drwFont12, hc, hc)
        Else
            Cprint(imgprt, " ＜", drwFont12, hc, hc)
        End If
        Cprint(imgprt, " Ｐa＝", drwFont12, hc, hc)
        ' Lprint rather than Cprint closes the line, starting at the running column hc.
        Lprint(imgprt, DataFMT(Jisin_Renamed(1).Pa, 3, 7, 5) & " kN", drwFont12, hc)

        CurrentY = CurrentY + HT * 2
        If Jisin_Renamed(1).PCh_Out = 1 Then
            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
        End If
        Pen.Dispose()

    End Sub

    '17P
    Sub Print_17P(ByRef imgprt As String)

        Dim SM As New Drawing.SizeF

        If imgprt = "Printer" Then
            SM = g_p.Graphics.MeasureString("あ", drwFont12)
        Else
            SM = g_f.Graphics.MeasureString("あ", drwFont12)
        End If

        ' Prints the first parts of the PCv, Meji_h and Meji_v sections, each separated by a
        ' two-line gap. Print_17P_2 to Print_17P_4 print each of these sections in full.
        Call Print_PCv1(imgprt)
        CurrentY = CurrentY + SM.Height * 2
        Call Print_Meji_h1(imgprt)

        CurrentY = CurrentY + SM.Height * 2
        Call Print_Meji_v1(imgprt)

    End Sub

    '17P
    Sub Print_17P_2(ByRef imgprt As String)
        Call Print_PCv1(imgprt)
        Call Print_PCv2(imgprt)
    End Sub

    '17P
    Sub Print_17P_3(ByRef imgprt As String)
        Call Print_Meji_h1(imgprt)
        Call Print_Meji_h2(imgprt)
    End Sub

    '17P
    Sub Print_17P_4(ByRef imgprt As String)
        Dim SM As New Drawing.SizeF

        If imgprt = "Printer" Then
            SM = g_p.Graphics.MeasureString("あ", drwFont12)
        Else
            SM = g_f.Graphics.MeasureString("あ", drwFont12)
        End If

        ' Unlike Print_17P_3, this routine opens with a two-line gap before printing the Meji_v
        ' section.
        CurrentY = CurrentY + SM.Height * 2
        Call Print_Meji_v1(imgprt)
        Call Print_Meji_v2(imgprt)
    End Sub


End Module
