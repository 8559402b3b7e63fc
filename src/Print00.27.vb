' Prints a level 2 earthquake displacement calculation sheet: each formula is shown first
' symbolically and then with its values substituted, ending with a comparison of u2 in millimetres
' against the allowed ua. Every routine draws either to the printer graphics g_p or to the file
' graphics g_f, chosen by imgprt. Layout depends on the shared CurrentY position, which moves in
' steps of the measured height of one full-width character. The Print_19P routines chain existing
' horizontal and vertical eccentricity printers.
Option Compare Text
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Module Print00

    ''' <summary>
    ''' Uses record i = 1 of Jisin_Renamed, and its N_out picks the shown entry of α11, β1, Ca and
    ''' Gosei.A, so those must be filled before this runs.
    ''' </summary>
    Public Sub Print_18P_2(ByRef imgprt As String) 'pc
        Dim g As Object
        Dim drwPen As New Pen(Brushes.Black)   '要素位置
        Dim sz As New SizeF, sx, sy As Object, i As Short
        Dim Psx As Double, Pex As Short
        Dim Dan As Double = 0


        ' Option Compare Text makes "printer" in any letter case match; any other value draws to
        ' g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        With g.Graphics
            ' sy is the vertical unit, and most rows advance by two of them; sx is the horizontal
            ' unit used for the root sign.
            sz = .MeasureString("あ", drwFont12)
            sx = sz.Width : sy = sz.Height

            i = 1
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12)
            CurrentY = CurrentY + sy * 2
            Lprint(imgprt, "ｕo＝α1･Ｕa", drwFont12, 3.5)
            CurrentY = CurrentY + sy * 2
            Lprint(imgprt, "＝" & DataFMT(Keisu.α11(Jisin_Renamed(i).N_out), 4, 7, 5) & "×" & _
                   DataFMT(Jisin_Renamed(i).Ua, 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(i).Uo, 3, 6, 5) & " m", drwFont12, 4.2)
            CurrentY = CurrentY + sy * 2

            Lprint(imgprt, "Ｕa＝１／√２･Ｕh＝" & DataFMT(1 / System.Math.Sqrt(2), 4, 6, 5) & "×" & _
                    DataFMT(T_data.Uh(1), 4, 7, 5) & "＝" & DataFMT(Jisin_Renamed(i).Ua, 3, 6, 5) & " m", drwFont12, 3.5)
            CurrentY = CurrentY + sy * 2

            Dan = CurrentY
            Lprint(imgprt, "α1＝", drwFont12, 3.5)
            LineLen2(imgprt, "α1＝", drwFont12, 4.7, 3)
            CurrentY = CurrentY - sy * 0.6
            Lprint(imgprt, "1", drwFont12, 6)
            CurrentY = CurrentY + sy * 1.2

            Psisu(imgprt, "1+(γ1/β1)^2", drwFont12, 4.8)
            CurrentY = Dan
            Psisu(imgprt, "＝1／{1＋(" & DataFMT(Keisu.γ1, 3, 6, 5) & "／" & _
                   DataFMT(Keisu.β1(Jisin_Renamed(i).N_out), 3, 6, 5) & ")^2", drwFont12, 8)
            Lprint(imgprt, "}＝" & DataFMT(Keisu.α11(Jisin_Renamed(i).N_out), 4, 7, 5), drwFont12, 13.5)
            CurrentY = CurrentY + sy * 2



            ' Psx is passed to each Cprint and then reused as the start x of the next piece, so
            ' the pieces of one row follow each other.
            Cprint(imgprt, "β1＝", drwFont12, 3.5, Psx)
            Dan = CurrentY

            Dim Dist() As Double, Vert() As Double

            ' Index 0 is unused. The five points trace a root sign: Vert goes Dan+0.5sy, +0.4sy,
            ' +0.8sy, then -0.2sy, so the top bar sits just above the text and runs 5.9 character
            ' widths over the expression.
            ReDim Dist(5), Vert(5)
            Dist(1) = CurrentX + 2 * sx
            Vert(1) = Dan + sy * 0.5
            Dist(2) = Dist(1) + sx * 0.1
            Vert(2) = Vert(1) - sy * 0.1
            Dist(3) = Dist(2) + sx * 0.2
            Vert(3) = Vert(2) + sy * 0.4
            Dist(4) = Dist(3) + sx * 0.3
            Vert(4) = Vert(3) - sy * 1
            Dist(5) = Dist(4) + sx * 5.9
            Vert(5) = Vert(4)

            Dim Pts(4) As System.Drawing.Point
            ' New Point takes whole pixels, so these Double coordinates are converted to integers.
            Pts(0) = New Point(Dist(1), Vert(1))
            Pts(1) = New Point(Dist(2), Vert(2))
            Pts(2) = New Point(Dist(3), Vert(3))
            Pts(3) = New Point(Dist(4), Vert(4))
            Pts(4) = New Point(Dist(5), Vert(5))

            .DrawLines(drwPen, Pts)


            CurrentY = Dan
            Lprint(imgprt, "Ｋ1/(Ｅc･Ａ)･Ｌs", drwFont12, 5)
            CurrentY = CurrentY + sy * 2

            Cprint(imgprt, "＝{", drwFont12, 4.2, Psx)
            ' Ec·1000 goes through DataF_10 together with Pex; when Pex comes back nonzero, a
            ' power-of-ten part is printed and the next piece is shifted 0.3 further right.
            Cprint(imgprt, DataFMTV(S_data.K1, 0, 6, 5) & "／(" & _
                   DataFMT(DataF_10(Zai.Ec * 1000, Pex), 2, 4, 5), drwFont12, Psx, Psx)
            If Pex <> 0 Then
                Data10_Str(imgprt, Pex, Psx)
                Psx = Psx + 0.3
            End If
            Cprint(imgprt, "×" & DataFMT(Gosei.A(Jisin_Renamed(i).N_out), 6, 9, 5) & ")}", drwFont12, Psx, Psx)
            ' Lifts the small-font "1/2" exponent by 0.2 line, then restores the baseline for the
            ' rest of the row.
            CurrentY = CurrentY - sy * 0.2
            Cprint(imgprt, "1/2", drwFont9, Psx, Psx)
            CurrentY = CurrentY + sy * 0.2
            Cprint(imgprt, "×" & DataFMT(Zai.Tugite, 2, 6, 5) & "＝" & DataFMT(Keisu.β1(Jisin_Renamed(i).N_out), 3, 6, 5), drwFont12, Psx, Psx)
            CurrentY = CurrentY + sy * 2

            Lprint(imgprt, "γ1＝2･π･Ｌs／Ｌ'＝2×π×" & _
                          DataFMT(Zai.Tugite, 2, 6, 5) & "／" & _
                          DataFMT(T_data.L_dash, 1, 5, 5) & "＝" & _
                          DataFMT(Keisu.γ1, 3, 6, 5), drwFont12, 3.5)
            CurrentY = CurrentY + sy * 2


            CurrentY = CurrentY + sy * 0.5
            Dan = CurrentY
            Lprint(imgprt, "ＣA＝", drwFont12, 3.5)
            LineLen2(imgprt, "ＣA＝", drwFont12, 4.7, 5.8)
            CurrentY = CurrentY - sy * 0.6
            Lprint(imgprt, "2･γ1･|coshβ1－cosγ1|", drwFont12, 4.8)
            CurrentY = CurrentY + sy * 1.2
            Lprint(imgprt, "β1･sinhβ1", drwFont12, 6)
            CurrentY = CurrentY + sy * 1.5
            Lprint(imgprt, "　 ＝" & _
                            DataFMT(Keisu.Ca(Jisin_Renamed(i).N_out), 3, 6, 5), drwFont12, 3.5)
            CurrentY = CurrentY + sy * 2

            Lprint(imgprt, "ｕ2＝" & _
                            DataFMT(Jisin_Renamed(i).Uo, 3, 7, 5) & "×" & _
                            DataFMT(Keisu.Ca(Jisin_Renamed(i).N_out), 3, 6, 5) & _
                            "＝" & DataFMT(Jisin_Renamed(i).U, 4, 7, 5) & " m", drwFont12, 3)
            CurrentY = CurrentY + sy * 2
            Cprint(imgprt, "ｕ2＝" & DataFMT(Jisin_Renamed(i).U * 1000, 1, 4, 5) & " mm", drwFont12, 3, Psx)
            If Jisin_Renamed(i).U_Out = 1 Then
                Cprint(imgprt, " ≧", drwFont12, Psx, Psx)
            Else
                Cprint(imgprt, " ＜", drwFont12, Psx, Psx)
            End If
            Cprint(imgprt, " ｕa＝" & _
                DataFMT(Zai.Ua(1), 0, 3, 5) & " mm",
                drwFont12, Psx, Psx)

            If Jisin_Renamed(i).U_Out = 1 Then
                Lprint(imgprt, " となり、許容値をオーバーしている。", drwFont12, Psx)
            Else
                Lprint(imgprt, " となり、安全である。", drwFont12, Psx)
            End If
        End With
        drwPen.Dispose()

    End Sub


    ''' <summary>
    ''' Prints the horizontal section, leaves a two-line gap, then prints the vertical one.
    ''' </summary>
    Public Sub Print_19P(ByRef imgprt As String) 'pc
        Dim g As Object
        Dim drwPen As New Pen(Brushes.Black)   '要素位置
        Dim sz As New SizeF
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        sz = g.Graphics.MeasureString("あ", drwFont12)
        Print_Heni_h1(imgprt)
        CurrentY = CurrentY + sz.Height * 2

        Print_Heni_v1(imgprt)
        drwPen.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the horizontal part followed by its figure, without the extra gap used in Print_19P.
    ''' </summary>
    Public Sub Print_19P_2(ByRef imgprt As String) 'pc
        Print_Heni_h1(imgprt)
        '縦方向断面の配置図
        Print_Heni_h2(imgprt)
    End Sub
    ''' <summary>
    ''' Prints the vertical part followed by its figure, in the same pattern as Print_19P_2.
    ''' </summary>
    Public Sub Print_19P_3(ByRef imgprt As String) 'pc
        Print_Heni_v1(imgprt)
        '横方向断面の偏心量図
        Print_Heni_v2(imgprt)
    End Sub

End Module
