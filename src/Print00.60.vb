' Prints the level-2 earthquake part of a calculation report: the formulas for the horizontal
' force Ph and vertical force Pv with their values filled in, the combined force P under a drawn
' root sign, and the reduced force P'. The imgprt string picks the drawing surface. Rows are
' placed through the shared CurrentY, and TX carries the x position from one Cprint call to the
' next. Every result is read from globals that are already filled in; none is computed here.
Option Compare Text

Imports System.Drawing
Imports System.Drawing.Printing


Partial Module Print00


    ''' <summary>
    ''' An imgprt of "Printer" draws on g_p, and any other value draws on g_f.
    ''' </summary>
    Public Sub Print_jiku2(ByRef imgprt As String)
        Dim LX As Object, LY As Object, SZ_sp As Object
        Dim SZ As Short, Index As Short
        Dim drwPen As New Pen(Brushes.Black)
        Dim aryPoint() As Point
        Dim SIZE As New System.Drawing.SizeF
        Dim XX(5) As Double
        Dim TX As Double, YY(5) As Double
        If imgprt = "Printer" Then
            SZ_sp = g_p
        Else
            SZ_sp = g_f
        End If
        Dim L As Double

        With SZ_sp.Graphics
            ' The size of one full-width character is the unit for every offset below: row steps
            ' are multiples of LY, and root-sign widths are multiples of LX.
            SIZE = .MeasureString("あ", drwFont12)
            LX = SIZE.Width
            LY = SIZE.Height

            ' Index is fixed at 1, so only this entry of Jisin_Renamed is printed.
            Index = 1

            CurrentY = CurrentY + LY * 3
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + LY * 2
            ' This builds a fraction: LineLen2 draws the bar, the numerator is raised 0.6 row and
            ' the denominator drops 1.2 rows. The final -0.6 brings the net move back to zero, so
            ' "・Ｕh" sits on the formula's row.
            Lprint(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 3)
            LineLen2(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 6.4, 2)
            CurrentY = CurrentY - LY * 0.6
            Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)
            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "Ｌ", drwFont12, 7.2)
            CurrentY = CurrentY - LY * 0.6
            Lprint(imgprt, "・Ｕh", drwFont12, 8.5)

            CurrentY = CurrentY + LY * 2

            ' An N_out of 0 formats Cx1 with arguments 4,7,5, and any other N_out uses 1,3,5. α1
            ' is formatted the same way in both cases.
            If Jisin_Renamed(Index).N_out = 0 Then
                Cprint(imgprt, "　 ＝" & DataFMT(Keisu.α1(Jisin_Renamed(Index).N_out), 4, 7, 5) _
                  & "×" & DataFMT(Keisu.Cx1(Jisin_Renamed(Index).N_out), 4, 7, 5) & "×π×", drwFont12, 3, TX)
            Else
                Cprint(imgprt, "　 ＝" & DataFMT(Keisu.α1(Jisin_Renamed(Index).N_out), 4, 7, 5) _
                 & "×" & DataFMT(Keisu.Cx1(Jisin_Renamed(Index).N_out), 1, 3, 5) & "×π×", drwFont12, 3, TX)
            End If

            ' DataF_10 is given SZ, and when SZ is nonzero Data10_Str prints extra text at TX. TX
            ' then moves 0.3 further right so the next Cprint does not overlap it.
            Cprint(imgprt, DataFMT(DataF_10(Zai.Ec * 1000, SZ), 2, 4, 5), drwFont12, TX, TX)
            If SZ <> 0 Then
                Data10_Str(imgprt, SZ, TX)
                TX = TX + 0.3
            End If


            ' Passing TX as both the start and the return position lets this call continue the
            ' same printed line.
            Cprint(imgprt, "×" & DataFMT(Gosei.A(Jisin_Renamed(Index).N_out), 6, 9, 5) _
                 & "×" & DataFMT(T_data.Uh(1), 4, 6, 5) _
                 & "／" & DataFMT(T_data.L, 1, 5, 5), drwFont12, TX, TX)
            CurrentY = CurrentY + LY * 1.2
            ' Ph is read at index 1, while Pv below is read at N_out.
            Lprint(imgprt, "　 ＝" & DataFMT(Jisin_Renamed(Index).Ph(1), 3, 11, 5) & " kN", drwFont12, 3)

            CurrentY = CurrentY + LY * 3
            Lprint(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 3)
            LineLen2(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 6.4, 2)
            CurrentY = CurrentY - LY * 0.6
            Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)
            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "Ｌ", drwFont12, 7.2)
            CurrentY = CurrentY - LY * 0.6
            ' This is a second fraction for (Ｕh＋Ｕv)/2: the bar starts at column 9, the numerator
            ' is raised 0.6 row and "２" is printed 1.2 rows lower.
            Lprint(imgprt, "･", drwFont12, 8.5)
            LineLen2(imgprt, "･", drwFont12, 9, 2)
            CurrentY = CurrentY - LY * 0.6
            Lprint(imgprt, "Ｕh＋Ｕv", drwFont12, 9.1)

            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "２", drwFont12, 9.7)
            CurrentY = CurrentY + LY * 1.2


            If Jisin_Renamed(Index).N_out = 0 Then
                Cprint(imgprt, "　 ＝(" & DataFMT(Keisu.α1(Jisin_Renamed(Index).N_out), 4, 7, 5) _
                 & "×" & DataFMT(Keisu.Cx1(Jisin_Renamed(Index).N_out), 4, 7, 5) & "×π×", drwFont12, 3, TX)
            Else
                Cprint(imgprt, "　 ＝(" & DataFMT(Keisu.α1(Jisin_Renamed(Index).N_out), 4, 7, 5) _
                 & "×" & DataFMT(Keisu.Cx1(Jisin_Renamed(Index).N_out), 1, 3, 5) & "×π×", drwFont12, 3, TX)
            End If

            Cprint(imgprt, DataFMT(DataF_10(Zai.Ec * 1000, SZ), 2, 4, 5), drwFont12, TX, TX)
            If SZ <> 0 Then
                Data10_Str(imgprt, SZ, TX)
                TX = TX + 0.3
            End If


            Cprint(imgprt, "×" & DataFMT(Gosei.A(Jisin_Renamed(Index).N_out), 6, 9, 5) _
                 & "／" & DataFMT(T_data.L, 1, 5, 5) & ")×(" _
                 & DataFMT(T_data.Uh(1), 4, 6, 5) _
                 & "＋" & DataFMT(T_data.Uv(1), 4, 6, 5) & ")／2", drwFont12, TX, TX)
            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "　 ＝" & DataFMT(Jisin_Renamed(Index).Pv_Renamed(Jisin_Renamed(Index).N_out), 3, 11, 5) & " kN", drwFont12, 3)
            CurrentY = CurrentY + LY * 3

            ' L keeps this row's top so the root sign and the expression under it line up.
            L = CurrentY

            Lprint(imgprt, "Ｐ ＝", drwFont12, 3)

            ' These points trace the root sign: a short dip, a tick down 0.4 row, a stroke up one
            ' row, then a 5.5 LX bar. With LX=10, LY=20, CurrentX=0 and L=0 the points are
            ' (20,10), (21,8), (23,16), (26,-4), (81,-4).
            XX(1) = CurrentX + 2 * LX
            YY(1) = L + LY * 0.5
            XX(2) = XX(1) + 0.1 * LX
            YY(2) = YY(1) + (-0.1) * LY
            XX(3) = XX(2) + 0.2 * LX
            YY(3) = YY(2) + 0.4 * LY
            XX(4) = XX(3) + 0.3 * LX
            YY(4) = YY(3) + (-1) * LY
            XX(5) = XX(4) + 5.5 * LX
            YY(5) = YY(4)
            ReDim aryPoint(4)
            aryPoint(0) = New Point(XX(1), YY(1))
            aryPoint(1) = New Point(XX(2), YY(2))
            aryPoint(2) = New Point(XX(3), YY(3))
            aryPoint(3) = New Point(XX(4), YY(4))
            aryPoint(4) = New Point(XX(5), YY(5))

            .DrawLines(drwPen, aryPoint)

            ' CurrentY goes back to L so Psisu prints inside the sign just drawn.
            CurrentY = L
            Psisu(imgprt, "２Ｐh^2＋２Ｐv^2", drwFont12, 4.6)
            CurrentY = CurrentY + LY * 1.8
            L = CurrentY
            Lprint(imgprt, "　 ＝", drwFont12, 3)

            XX(1) = CurrentX + 2 * LX
            YY(1) = L + LY * 0.5
            XX(2) = XX(1) + 0.1 * LX
            YY(2) = YY(1) + (-0.1) * LY
            XX(3) = XX(2) + 0.2 * LX
            YY(3) = YY(2) + 0.4 * LY
            XX(4) = XX(3) + 0.3 * LX
            YY(4) = YY(3) + (-1) * LY
            ' The bar here is 10 LX long because the expression under it, with numbers filled in,
            ' is wider than the symbolic one.
            XX(5) = XX(4) + 10 * LX
            YY(5) = YY(4)
            ReDim aryPoint(4)
            aryPoint(0) = New Point(XX(1), YY(1))
            aryPoint(1) = New Point(XX(2), YY(2))
            aryPoint(2) = New Point(XX(3), YY(3))
            aryPoint(3) = New Point(XX(4), YY(4))
            aryPoint(4) = New Point(XX(5), YY(5))

            .DrawLines(drwPen, aryPoint)

            CurrentY = L
            Psisu(imgprt, "２×" & DataFMT(Jisin_Renamed(Index).Ph(1), 3, 11, 5) _
              & "^2＋２×" & DataFMT(Jisin_Renamed(Index).Pv_Renamed(Jisin_Renamed(Index).N_out), 3, 11, 5) & "^2", drwFont12, 4.6)
            CurrentY = CurrentY + LY * 1.8
            Lprint(imgprt, "　 ＝" & DataFMT(Jisin_Renamed(Index).P(1), 3, 11, 5) & " kN", drwFont12, 3)
            CurrentY = CurrentY + LY * 3
            Lprint(imgprt, "Ｐ'＝１／√２･Ｐ", drwFont12, 3)
            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "　 ＝" & DataFMT(1 / Math.Sqrt(2), 4, 6, 5) & "×" _
                 & DataFMT(Jisin_Renamed(Index).P(1), 3, 11, 5), drwFont12, 3)
            CurrentY = CurrentY + LY * 1.2
            Lprint(imgprt, "　 ＝" & DataFMT(Jisin_Renamed(Index).P_d(1), 3, 11, 5) & " kN", drwFont12, 3)
            CurrentY = CurrentY + LY * 2
        End With
        ' Only the pen created here is disposed; the Graphics belongs to g_p or g_f.
        drwPen.Dispose()
    End Sub

End Module
