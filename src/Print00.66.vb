' Draws three sections of a prestressing-tendon check report onto the printer surface or the
' alternate surface, chosen by the imgprt string. Each Sub measures one full-width character in
' drwFont12 and uses its height as the step for the shared CurrentY cursor, which ends each
' section further down the page. Headings and whole lines go through Lprint at fixed columns.
' Formulas with substituted values are chained piece by piece through Cprint, with the running
' column carried in Zero. Level 1 results come from Jisin_Renamed(0) and level 2 results from
' Jisin_Renamed(1), and each section closes by comparing the result with Pa according to an out
' flag.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Print00

    '**********************************************************
    '*　関数名  : Print_PCv2                                   *
    '**********************************************************
    Public Sub Print_PCv2(ByRef imgprt As String)

        ' Prints the level 2 check of the tendon force Tbv from Jisin_Renamed(1): the general
        ' formula, the Tv' formula with its values filled in, the totals, and the verdict against
        ' Pa.
        Dim kken As Object
        Dim MKL As Double
        Dim k As Short
        Dim hoji As Object
        Dim ss0 As Short
        Dim Zero As Double

        Dim CurrentX As Single
        Dim ss As String
        Dim strFont12 As String
        Dim strFont9 As String
        Dim strFont8 As String
        Dim penA As Drawing.Pen
        Dim penB As Drawing.Pen
        Dim sizeMS As SizeF 'MeasureStringを測るため

        penA = New Pen(Brushes.Black)
        sizeMS = New SizeF

        Dim g As Object
        ' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
        ' g_p, and every other string selects g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        With g
            ' The height of one full-width character becomes hoji, the unit for every vertical
            ' step below, and its width goes to kken.
            sizeMS = .Graphics.MeasureString("あ", drwFont12)
            kken = sizeMS.Width
            hoji = sizeMS.Height
            ' k fixes the index for the N_out lookup below at 1, the same element the other lines
            ' read by literal index.
            k = 1

            CurrentY = CurrentY + hoji * 3 : Call Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + hoji * 2 : Call Lprint(imgprt, "Ｔbv＝Ｔv'＋", drwFont12, 3)
            Call LineLen2(imgprt, "Ｔbv＝Ｔv'＋", drwFont12, 6, 0.8)

            ' The -0.6, +1.2 and -0.6 steps put the numerator above and the denominator below the
            ' rule drawn by LineLen2, then return CurrentY to the formula line. With hoji = 20,
            ' the numerator sits 12 units up and the denominator 12 units down.
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "Ｐe", drwFont12, 6)
            CurrentY = CurrentY + hoji * 1.2 : Call Lprint(imgprt, "ｎp", drwFont12, 6)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "＜Ｐa", drwFont12, 6.9)

            CurrentY = CurrentY + hoji * 3
            Call Lprint(imgprt, "Ｔv'＝", drwFont12, 3)
            Call LineLen2(imgprt, "Ｔv'＝", drwFont12, 4.5, 4)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "Ｍv'･ｙtv･Ｅp･Ａp", drwFont12, 4.6)
            CurrentY = CurrentY + hoji * 1.2 : Call Lprint(imgprt, "(ＥIv)eq", drwFont12, 5.5)
            ' Zero starts at 0 and is passed to each Cprint as both its column and its last
            ' argument, so the substituted numerator is built along one line, piece after piece.
            CurrentY = CurrentY + hoji * 2 : Call Cprint(imgprt, "　  ＝{", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Mv_d, 3, 8, 5), drwFont12, Zero, Zero)
            ' The bracketed term is C_Size.Ho minus SpS(1).D(0), shown less SpS(1).Len_Renamed,
            ' matching the ytv factor of the formula above.
            Call Cprint(imgprt, "×(" & DataFMT(C_Size.Ho - SpS(1).D(0), 3, 8, 5) & _
                                "－" & DataFMT(SpS(1).Len_Renamed, 3, 6, 5) & ")×", drwFont12, Zero, Zero)
            ' Ep is scaled by 1000 before DataF_10, and ss0 is read afterwards. A non-zero ss0
            ' adds a power-of-ten suffix through Data10_Str and shifts Zero right by 0.3 to leave
            ' room for it.
            Call Cprint(imgprt, DataFMT(DataF_10(PC_def.Ep * 1000, ss0), 1, 4, 5), drwFont12, Zero, Zero)
            If ss0 <> 0 Then Call Data10_Str(imgprt, ss0, Zero) : Zero = Zero + 0.3
            Call Cprint(imgprt, "×" & DataFMT(PC_def.AP, 1, 6, 5), drwFont12, Zero, Zero)
            ' Ap is always followed by a fixed exponent of -6, with the same 0.3 shift.
            Call Data10_Str(imgprt, -6, Zero) : Zero = Zero + 0.3
            Call Lprint(imgprt, "}", drwFont12, Zero)

            ' The denominator (EIv)eq is taken from Gosei.EIv at the level's N_out index and
            ' printed with thousands separators at column 10.
            CurrentY = CurrentY + hoji * 1.2 : Call Lprint(imgprt, "／" & Format(Gosei.EIv(Jisin_Renamed(k).N_out), "###,###,###,###"), drwFont12, 10)
            CurrentY = CurrentY + hoji * 1.2 : Call Cprint(imgprt, "　  ＝", drwFont12, 3, Zero) : Call Lprint(imgprt, DataFMT(Jisin_Renamed(1).Tv_d, 3, 6, 5) & " kN", drwFont12, Zero)
            CurrentY = CurrentY + hoji * 3
            Call Cprint(imgprt, "Ｔbv＝", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Tv_d, 3, 6, 5) & _
                                "＋" & DataFMT(Jisin_Renamed(1).Pe, 3, 11, 5), drwFont12, Zero, Zero)
            Call Cprint(imgprt, "／" & DataFMT(PC_def.Np, 0, 3, 5), drwFont12, Zero, Zero)

            CurrentY = CurrentY + hoji * 1.2 : Call Cprint(imgprt, "　  ＝", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Tbv, 3, 7, 5) & " kN", drwFont12, Zero, Zero)
            ' A PCv_Out of exactly 1 prints ≧. Any other value prints ＜, and the same test below
            ' chooses the closing sentence.
            If Jisin_Renamed(1).PCv_Out = 1 Then
                Call Cprint(imgprt, " ≧", drwFont12, Zero, Zero)
            Else
                Call Cprint(imgprt, " ＜", drwFont12, Zero, Zero)
            End If
            Call Cprint(imgprt, " Ｐa＝", drwFont12, Zero, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Pa, 3, 7, 5) & " kN", drwFont12, Zero, Zero)
            CurrentY = CurrentY + hoji * 2
            If Jisin_Renamed(1).PCv_Out = 1 Then
                Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
            Else
                Call Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
            End If

        End With
        penA.Dispose()

    End Sub

    Public Sub Print_Tn1(ByRef imgprt As String)

        ' Prints the section heading and the level 1 tendon tension check from Jisin_Renamed(0):
        ' Tn = (P' + Pe)/np, tested against Pa = 0.9·σpy·Ap.
        Dim kken As Double
        Dim MKL As Double
        Dim hoji As Double
        Dim Zero As Double
        Dim CurrentX As Single
        Dim ss As String
        Dim strFont12 As String
        Dim strFont9 As String
        Dim strFont8 As String
        Dim penA As Drawing.Pen
        Dim sizeMS As SizeF

        penA = New Pen(Brushes.Black)
        sizeMS = New SizeF

        Dim g As Object
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        With g
            sizeMS = .Graphics.MeasureString("あ", drwFont12)
            kken = sizeMS.Width
            hoji = sizeMS.Height
            Call Lprint(imgprt, " 6-3 ＰＣ鋼材応力度の検討", drwFont12, 1)
            CurrentY = CurrentY + hoji * 2
            Call Lprint(imgprt, "　ＰＣ鋼材１本あたりに作用する引張力の計算は、要領（案）式（解 2.4.13)より、", drwFont12, 2)
            CurrentY = CurrentY + hoji * 2
            ' The level 1 subheading appears only when LevelFlag is 2. Otherwise the formula
            ' follows the section heading with no level label.
            If LevelFlag = 2 Then
                Call Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
                CurrentY = CurrentY + hoji * 2
            End If
            Call Lprint(imgprt, "Ｔn＝", drwFont12, 3)
            Call LineLen2(imgprt, "Ｔn＝", drwFont12, 4.3, 2)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "Ｐ'＋Ｐe", drwFont12, 4.3)
            CurrentY = CurrentY + hoji * 1.2 : Call Lprint(imgprt, "ｎp", drwFont12, 4.8)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "＜Ｐa＝0.9･σpy･Ａp", drwFont12, 6.5)
            CurrentY = CurrentY + hoji * 2
            ' The whole substituted line is one Lprint string. P_d(1), Pe, Np and the stored Tn
            ' are formatted and printed, and Tn is not recomputed here.
            Call Lprint(imgprt, "Ｔn＝(" & _
                                        DataFMT(Jisin_Renamed(0).P_d(1), 3, 11, 5) & " + " & _
                                        DataFMT(Jisin_Renamed(0).Pe, 3, 11, 5) & ")／" & _
                                        DataFMT(PC_def.Np, 0, 2, 5) & "＝" & _
                                        DataFMT(Jisin_Renamed(0).Tn, 3, 7, 5) & " kN", drwFont12, 3)
            CurrentY = CurrentY + hoji * 2
            Call Cprint(imgprt, "Ｐa＝0.9×", drwFont12, 3, Zero)

            Call Cprint(imgprt, DataFMTV(PC_def.Spy, 0, 6, 5), drwFont12, Zero, Zero)
            Call Cprint(imgprt, "×" & DataFMT(PC_def.AP, 1, 6, 5) & "×10", drwFont12, Zero, Zero)
            ' The exponent of ×10 is drawn right after it in the smaller drwFont9, giving 10 to
            ' the power -3.
            Call Cprint(imgprt, "-3", drwFont9, Zero, Zero)
            Call Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(0).Pa, 3, 7, 5) & " kN", drwFont12, Zero)
            CurrentY = CurrentY + hoji * 2

            Call Cprint(imgprt, "Ｔn＝", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(0).Tn, 3, 7, 5) & " kN", drwFont12, Zero, Zero)
            ' A PC_Out of 1 means Tn reached Pa. It selects ≧ here and the over-limit sentence
            ' below, and every other value takes the ＜ and safe branch.
            If Jisin_Renamed(0).PC_Out = 1 Then
                Call Cprint(imgprt, " ≧", drwFont12, Zero, Zero)
            Else
                Call Cprint(imgprt, " ＜", drwFont12, Zero, Zero)
            End If
            Call Cprint(imgprt, " Ｐａ＝", drwFont12, Zero, Zero)
            Call Lprint(imgprt, DataFMT(Jisin_Renamed(0).Pa, 3, 7, 5) & " kN", drwFont12, Zero)


            CurrentY = CurrentY + hoji * 2
            If Jisin_Renamed(0).PC_Out = 1 Then
                Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
            Else
                Call Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
            End If


        End With
        penA.Dispose()

    End Sub

    Public Sub Print_Tn2(ByRef imgprt As String)

        ' Prints the level 2 counterpart of Print_Tn1 from Jisin_Renamed(1). It is numbered (2) to
        ' pair with the (1) subheading, uses Pa = σpy·Ap without the 0.9 factor, and uses wider
        ' number fields for Tn and Pa.
        Dim kken As Object
        Dim MKL As Double
        Dim hoji As Object
        Dim Zero As Double
        Dim CurrentX As Single
        Dim ss As String
        Dim strFont12 As String
        Dim strFont9 As String
        Dim strFont8 As String
        Dim penA As Drawing.Pen
        Dim sizeMS As SizeF

        penA = New Pen(Brushes.Black)
        sizeMS = New SizeF

        Dim g As Object
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        With g
            sizeMS = .Graphics.MeasureString("あ", drwFont12)
            kken = sizeMS.Width
            hoji = sizeMS.Height

            ' Unlike Print_Tn1, it first moves down two lines itself, so it continues below
            ' whatever was printed last.
            CurrentY = CurrentY + hoji * 2
            Call Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + hoji * 2
            Call Lprint(imgprt, "Ｔn＝", drwFont12, 3)
            Call LineLen2(imgprt, "Ｔn＝", drwFont12, 4.3, 2)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "Ｐ'＋Ｐe", drwFont12, 4.3)
            CurrentY = CurrentY + hoji * 1.2 : Call Lprint(imgprt, "ｎp", drwFont12, 4.8)
            CurrentY = CurrentY - hoji * 0.6 : Call Lprint(imgprt, "＜Ｐa＝σpy･Ａp", drwFont12, 6.5)
            CurrentY = CurrentY + hoji * 2
            ' Here the substituted Tn line is chained through Cprint and Zero rather than built as
            ' one Lprint string, so each fragment starts where the previous one ended.
            Call Cprint(imgprt, "Ｔn＝(", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).P_d(1), 3, 11, 5) & "＋" & DataFMT(Jisin_Renamed(1).Pe, 3, 11, 5), drwFont12, Zero, Zero)
            Call Cprint(imgprt, ")／" & DataFMT(PC_def.Np, 0, 2, 5) & "＝", drwFont12, Zero, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Tn, 3, 9, 5) & " kN", drwFont12, Zero, Zero)

            CurrentY = CurrentY + hoji * 2
            Call Cprint(imgprt, "Ｐa＝", drwFont12, 3, Zero) : Call Cprint(imgprt, DataFMTV(PC_def.Spy, 0, 6, 5), drwFont12, Zero, Zero)
            ' As in level 1, the ×10 is followed by a small drwFont9 "-3" to form the exponent,
            ' and the stored Pa is printed after it.
            Call Cprint(imgprt, "×" & DataFMT(PC_def.AP, 1, 6, 5) & "×10", drwFont12, Zero, Zero) : Call Cprint(imgprt, "-3", drwFont9, Zero, Zero)
            Call Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(1).Pa, 3, 11, 5) & " kN", drwFont12, Zero)
            CurrentY = CurrentY + hoji * 2
            Call Cprint(imgprt, "Ｔn＝", drwFont12, 3, Zero)
            Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).Tn, 3, 9, 5) & " kN", drwFont12, Zero, Zero)

            ' The same PC_Out test as level 1 chooses the comparison sign here and the closing
            ' sentence below. Any value other than 1 is reported as safe.
            If Jisin_Renamed(1).PC_Out = 1 Then
                Call Cprint(imgprt, " ≧", drwFont12, Zero, Zero)
            Else
                Call Cprint(imgprt, " ＜", drwFont12, Zero, Zero)
            End If
            Call Cprint(imgprt, " Ｐａ＝", drwFont12, Zero, Zero)
            Call Lprint(imgprt, DataFMT(Jisin_Renamed(1).Pa, 3, 11, 5) & " kN", drwFont12, Zero)
            CurrentY = CurrentY + hoji * 2
            If Jisin_Renamed(1).PC_Out = 1 Then
                Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
            Else
                Call Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
            End If
        End With
        penA.Dispose()

    End Sub

End Module
