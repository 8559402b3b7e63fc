' Draws a worked calculation onto g_p when imgprt is "Printer" and onto g_f otherwise: the
' horizontal force Ph, the vertical force Pv, their combination P under a hand-drawn square-root
' sign, and the reduced force P'. All numbers come from shared module data for entry 0 of
' Jisin_Renamed. The code only formats and places them: Ph, Pv, P and P_d are printed as stored,
' not recomputed. Layout depends on the shared cursor CurrentY, which the Lprint, Cprint, LineLen2
' and Psisu calls follow, so every vertical move is written as a multiple of the measured line
' height.
Option Compare Text
Imports System.Drawing.Printing


Partial Module Print00

    Public Sub Print_jiku1(ByRef imgprt As String)
        Dim O As Object
        Dim O1a As Object
        Dim O2 As Object
        Dim O3 As Object
        Dim dtL As Short
        Dim j As Short

        Dim dtPn As New System.Drawing.Pen(System.Drawing.Brushes.Black) '印刷に使用するペン 
        Dim myPoint() As System.Drawing.Point '座標設定用変数
        Dim drwSizef As New System.Drawing.SizeF
        Dim drwH0 As Double
        Dim myPx(5) As Double
        Dim myPx1 As Double
        Dim myPy(5) As Double

        Dim Ha As Double


        ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p. Any
        ' other string selects g_f.
        If imgprt = "Printer" Then
            O2 = g_p
        Else
            O2 = g_f
        End If
        O3 = O2.Graphics
        ' One full-width character is measured once. Its width O1a and height O are the units for
        ' every offset below, so the layout scales with drwFont12.
        drwSizef = O3.MeasureString("あ", drwFont12)
        O1a = drwSizef.Width
        O = drwSizef.Height
        ' j is never changed, so only the first entry of Jisin_Renamed is printed.
        j = 0
        ' The level-1 earthquake heading appears only when LevelFlag is 2. It is followed by a gap
        ' of two line heights.
        If LevelFlag = 2 Then
            Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)  '● 1
            CurrentY = CurrentY + O * 2
        End If

        Lprint(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 3)  '● 1
        LineLen2(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 6.4, 2)  '● 1
        ' Fraction layout: the numerator goes up 0.6 lines, the denominator goes down 1.2, and the
        ' cursor then returns up 0.6. The net move is zero, and the LineLen2 bar sits between the
        ' two parts.
        CurrentY = CurrentY - O * 0.6
        Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)  '● 1
        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "Ｌ", drwFont12, 7.2)  '● 1
        CurrentY = CurrentY - O * 0.6
        Lprint(imgprt, "・Ｕh", drwFont12, 8.5)  '● 1
        CurrentY = CurrentY + O * 2

        ' When N_out is 0, Cx1 is formatted with the arguments 4,7,5; otherwise it uses 1,3,5.
        ' N_out also indexes α1 and Gosei.A.
        If Jisin_Renamed(j).N_out = 0 Then
            Cprint(imgprt, ("　 ＝" + (DataFMT(Keisu.α1(Jisin_Renamed(j).N_out), 4, 7, 5) + ("×" + (DataFMT(Keisu.Cx1(Jisin_Renamed(j).N_out), 4, 7, 5) + "×π×")))), drwFont12, 3, myPx1)  '● 1
        Else
            Cprint(imgprt, ("　 ＝" + (DataFMT(Keisu.α1(Jisin_Renamed(j).N_out), 4, 7, 5) + ("×" + (DataFMT(Keisu.Cx1(Jisin_Renamed(j).N_out), 1, 3, 5) + "×π×")))), drwFont12, 3, myPx1)  '● 1
        End If
        ' myPx1 is passed both as the start column and as the last argument, and is used as the
        ' running column for the next piece. E is scaled by 1000 first. When dtL is nonzero
        ' afterwards, Data10_Str prints it and the column moves 0.3 further right.
        Cprint(imgprt, DataFMT(DataF_10(Zai.Ec * 1000, dtL), 2, 4, 5), drwFont12, myPx1, myPx1)  '● 1
        If dtL <> 0 Then
            Data10_Str(imgprt, dtL, myPx1)
            myPx1 = myPx1 + 0.3
        End If

        Cprint(imgprt, ("×" + (DataFMT(Gosei.A(Jisin_Renamed(j).N_out), 6, 9, 5) + ("×" + (DataFMT(T_data.Uh(0), 4, 6, 5) + ("／" + DataFMT(T_data.L, 1, 5, 5)))))), drwFont12, myPx1, myPx1)  '● 1
        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "　 ＝" + DataFMT(Jisin_Renamed(j).Ph(1), 3, 8, 5) + " kN", drwFont12, 3)  '● 1

        CurrentY = CurrentY + O * 3
        Lprint(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 3)  '● 1
        LineLen2(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 6.4, 2)  '● 1
        CurrentY = CurrentY - O * 0.6
        Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)  '● 1
        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "Ｌ", drwFont12, 7.2)  '● 1
        CurrentY = CurrentY - O * 0.6
        ' The vertical formula adds a second fraction, (Uh+Uv)/2, to the right of the dot, with
        ' its bar at column 9.
        Lprint(imgprt, "･", drwFont12, 8.5)  '● 1
        LineLen2(imgprt, "･", drwFont12, 9, 2)  '● 1
        CurrentY = CurrentY - O * 0.6
        Lprint(imgprt, "Ｕh＋Ｕv", drwFont12, 9.1)  '● 1
        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "２", drwFont12, 9.7)  '● 1
        CurrentY = CurrentY + O * 1.2


        If Jisin_Renamed(j).N_out = 0 Then
            Cprint(imgprt, ("　 ＝(" + (DataFMT(Keisu.α1(Jisin_Renamed(j).N_out), 4, 7, 5) + ("×" + (DataFMT(Keisu.Cx1(Jisin_Renamed(j).N_out), 4, 7, 5) + "×π×")))), drwFont12, 3, myPx1)  '● 1
        Else
            Cprint(imgprt, ("　 ＝(" + (DataFMT(Keisu.α1(Jisin_Renamed(j).N_out), 4, 7, 5) + ("×" + (DataFMT(Keisu.Cx1(Jisin_Renamed(j).N_out), 1, 3, 5) + "×π×")))), drwFont12, 3, myPx1)  '● 1
        End If
        Cprint(imgprt, DataFMT(DataF_10(Zai.Ec * 1000, dtL), 2, 4, 5), drwFont12, myPx1, myPx1)  '● 1
        If dtL <> 0 Then
            Data10_Str(imgprt, dtL, myPx1)
            myPx1 = myPx1 + 0.3
        End If
        Cprint(imgprt, ("×" + (DataFMT(Gosei.A(Jisin_Renamed(j).N_out), 6, 9, 5) + ("／" + (DataFMT(T_data.L, 1, 5, 5) + (")×(" + (DataFMT(T_data.Uh(0), 4, 6, 5) + ("＋" + (DataFMT(T_data.Uv(0), 4, 6, 5) + ")／2")))))))), drwFont12, myPx1, myPx1)  '● 1

        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "　 ＝" + DataFMT(Jisin_Renamed(j).Pv_Renamed(Jisin_Renamed(j).N_out), 3, 8, 5) + " kN", drwFont12, 3)  '● 1
        CurrentY = CurrentY + O * 3
        ' drwH0 keeps the line's top, so the radical sign and the Psisu text are both placed from
        ' it after Lprint has moved the cursor.
        drwH0 = CurrentY
        Lprint(imgprt, "Ｐ ＝", drwFont12, 3)  '● 1


        ' The radical is built from five points: a small tick, a down stroke of 0.4 lines, an up
        ' stroke of 1 line, then a bar. With O1a=20, O=24 and drwH0=100, the points are
        ' (X+40,112), (X+42,110), (X+46,119), (X+52,95) and (X+162,95), where X is CurrentX. CInt
        ' rounds each value.
        myPx(1) = CurrentX + 2 * O1a
        myPy(1) = drwH0 + O * 0.5
        myPx(2) = myPx(1) + 0.1 * O1a
        myPy(2) = myPy(1) + -0.1 * O
        myPx(3) = myPx(2) + 0.2 * O1a
        myPy(3) = myPy(2) + 0.4 * O
        myPx(4) = myPx(3) + 0.3 * O1a
        myPy(4) = myPy(3) + -1 * O
        myPx(5) = myPx(4) + 5.5 * O1a
        myPy(5) = myPy(4)
        ReDim myPoint(4)
        myPoint(0) = New System.Drawing.Point(CInt(myPx(1)), CInt(myPy(1)))
        myPoint(1) = New System.Drawing.Point(CInt(myPx(2)), CInt(myPy(2)))
        myPoint(2) = New System.Drawing.Point(CInt(myPx(3)), CInt(myPy(3)))
        myPoint(3) = New System.Drawing.Point(CInt(myPx(4)), CInt(myPy(4)))
        myPoint(4) = New System.Drawing.Point(CInt(myPx(5)), CInt(myPy(5)))
        O3.DrawLines(dtPn, myPoint)


        ' The text under the bar starts at column 4.6. The cursor then moves 1.8 lines to clear
        ' the taller radical line.
        CurrentY = drwH0
        Psisu(imgprt, "２Ｐh^2＋２Ｐv^2", drwFont12, 4.6)  '● 1
        CurrentY = CurrentY + O * 1.8
        drwH0 = CurrentY

        Lprint(imgprt, "　 ＝", drwFont12, 3)  '● 1

        myPx(1) = CurrentX + 2 * O1a
        myPy(1) = drwH0 + O * 0.5
        myPx(2) = myPx(1) + 0.1 * O1a
        myPy(2) = myPy(1) + -0.1 * O
        myPx(3) = myPx(2) + 0.2 * O1a
        myPy(3) = myPy(2) + 0.4 * O
        myPx(4) = myPx(3) + 0.3 * O1a
        myPy(4) = myPy(3) + -1 * O
        ' The bar here is 10 character widths instead of 5.5, because the numeric expression under
        ' it is longer.
        myPx(5) = myPx(4) + 10 * O1a
        myPy(5) = myPy(4)
        ReDim myPoint(4)
        myPoint(0) = New System.Drawing.Point(CInt(myPx(1)), CInt(myPy(1)))
        myPoint(1) = New System.Drawing.Point(CInt(myPx(2)), CInt(myPy(2)))
        myPoint(2) = New System.Drawing.Point(CInt(myPx(3)), CInt(myPy(3)))
        myPoint(3) = New System.Drawing.Point(CInt(myPx(4)), CInt(myPy(4)))
        myPoint(4) = New System.Drawing.Point(CInt(myPx(5)), CInt(myPy(5)))
        O3.DrawLines(dtPn, myPoint)

        CurrentY = drwH0
        Psisu(imgprt, ("２×" + (DataFMT(Jisin_Renamed(j).Ph(1), 3, 9, 5) + ("^2＋２×" + (DataFMT(Jisin_Renamed(j).Pv_Renamed(Jisin_Renamed(j).N_out), 3, 9, 5) + "^2")))), drwFont12, 4.6)  '● 1
        CurrentY = CurrentY + O * 1.8
        Lprint(imgprt, "　 ＝" + DataFMT(Jisin_Renamed(j).P(1), 3, 8, 5) + " kN", drwFont12, 3)  '● 1
        CurrentY = CurrentY + O * 3
        Lprint(imgprt, "Ｐ'＝１／√２･Ｐ", drwFont12, 3)  '● 1
        CurrentY = CurrentY + O * 1.2
        ' Ha is only displayed as the 1/√2 factor. The result printed below is the stored P_d(1).
        Ha = 1 / Math.Sqrt(2)

        Lprint(imgprt, "　 ＝" + DataFMT(Ha, 4, 6, 5) + "×" + DataFMT(Jisin_Renamed(j).P(1), 3, 8, 5), drwFont12, 3)  '● 1
        CurrentY = CurrentY + O * 1.2
        Lprint(imgprt, "　 ＝" + DataFMT(Jisin_Renamed(j).P_d(1), 3, 11, 5) + " kN", drwFont12, 3)  '● 1

        ' The pen created here is disposed. O3 is only cleared, because the Graphics object
        ' belongs to g_p or g_f.
        dtPn.Dispose()
        O3 = Nothing
    End Sub
End Module
