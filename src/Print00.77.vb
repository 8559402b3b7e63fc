' Draws a ruled table of eleven ground constants from S_data onto one of two output surfaces, then
' fills it row by row. The grid is drawn first, with every row set at 1.2 times the measured
' height of one drwFont12 character. The text pass then moves CurrentY back to the table top and
' walks down the same rows. On each row it prints a label, symbol, unit and value at fixed column
' positions through Lprint or Psisu. CurrentY is the shared cursor, so each row's advances must
' add up to about 1.2 character heights or the text drifts off the ruled lines.
Option Compare Text

Imports VB = Microsoft.VisualBasic

Partial Module Print00

    Public Sub Print_2H(ByRef imgprt As String)

        Dim p_size As Double
        Dim obj As Object
        Dim i As Short
        Dim ytop As Double
        Dim w_hei As Double
        Dim drwPen As New System.Drawing.Pen(Brushes.Black)
        Dim drwSize As New SizeF
        Dim xp1, xp2, yp1, yp2 As Integer

        ' Option Compare Text makes this match ignore case, so "printer" also selects g_p, and any
        ' other value selects g_f. p_size, the step for plain rows, is 1.21 with g_p and 1.2 with
        ' g_f.
        If imgprt = "Printer" Then
            obj = g_p
            p_size = 1.21
        Else
            obj = g_f
            p_size = 1.2
        End If

        With obj.Graphics
            w_hei = .VisibleClipBounds.Width

            ' The height of one full-width character sets every row height: each row is 1.2 times
            ' this value.
            drwSize = .MeasureString("あ", drwFont12)
            Call Lprint(imgprt, "表 4-2 表層地盤を一層系にした場合の諸定数値", drwFont12, 4)
            CurrentY = CurrentY + Prt.unit * 0.6

            ytop = CurrentY
            drwPen.Width = 2
            xp1 = LMARGIN + Prt.unit * 1
            yp1 = ytop
            ' DrawRectangle takes a width and a height, so xp2 and yp2 are sizes here, not corner
            ' points. The table is 15 units wide and 12 rows tall: one header row plus eleven data
            ' rows.
            xp2 = Prt.unit * 15
            yp2 = drwSize.Height * 12 * 1.2
            Call .DrawRectangle(drwPen, xp1, yp1, xp2, yp2)

            xp1 = xp1
            ' A thick rule under the header row, spanning the full 15-unit width.
            yp1 = ytop + drwSize.Height * 1.2
            xp2 = xp1 + Prt.unit * 15
            yp2 = yp1
            Call .Drawline(drwPen, xp1, yp1, xp2, yp2)

            ' The first divider sits 1.5 units in and closes off the narrow category column. The
            ' second divider, 11 units further on, leaves 2.5 units for the value column.
            xp1 = CInt(xp1 + Prt.unit * 1.5)
            yp1 = ytop
            xp2 = xp1
            yp2 = ytop + drwSize.Height * 12 * 1.2
            Call .Drawline(drwPen, xp1, yp1, xp2, yp2)

            xp1 = xp1 + Prt.unit * 11
            yp1 = ytop
            xp2 = xp1
            yp2 = ytop + drwSize.Height * 12 * 1.2
            Call .Drawline(drwPen, xp1, yp1, xp2, yp2)

            drwPen.Width = 1
            ' Ten thin rules at rows 2 through 11 separate the eleven data rows. They start at the
            ' category divider, so that column stays open for single characters placed between
            ' rows.
            For i = 0 To 9
                xp1 = LMARGIN + Prt.unit * 1 + Prt.unit * 1.5
                yp1 = ytop + drwSize.Height * 1.2 * (i + 2)
                xp2 = xp1 + Prt.unit * 13.5
                yp2 = yp1
                Call .Drawline(drwPen, xp1, yp1, xp2, yp2)
            Next

            ' The text pass restarts at the table top, shifted down 0.1 height so the header sits
            ' inside its row.
            CurrentY = ytop + drwSize.Height * 0.1
            Call Lprint(imgprt, "項　　　　　目", drwFont12, 6)
            Call Lprint(imgprt, "数　値", drwFont12, 14.5)
            CurrentY = CurrentY + (drwSize.Height * p_size)
            Call Lprint(imgprt, "層　　　厚", drwFont12, 2.8)
            Call Lprint(imgprt, "Η", drwFont12, 10.5)
            Call Lprint(imgprt, "(m)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.H, 2, 6, 5), drwFont12, 14)

            ' Rows that also carry a category character split their step into two 0.6 halves,
            ' which puts the character on the boundary between two rows. These rows always advance
            ' 1.2, while plain rows advance p_size.
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "表", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "土の平均単位体積重量", drwFont12, 2.8)

            Call Lprint(imgprt, "γteq", drwFont12, 10.5)
            Call Psisu(imgprt, "(kN/m^3)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.T_Syu, 2, 6, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * p_size)
            Call Lprint(imgprt, "特　性　値", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｔ", drwFont12, 10.5)
            ' For the subscript, the cursor drops 0.2 height to print the smaller drwFont9 letter,
            ' then returns so the unit and value stay on the row's baseline.
            CurrentY = CurrentY + (drwSize.Height * 0.2)
            Call Lprint(imgprt, "Ｇ", drwFont9, 10.9)
            CurrentY = CurrentY - (drwSize.Height * 0.2)
            Call Lprint(imgprt, "(s)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.Tg, 3, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "層", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "固有周期", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｔs", drwFont12, 10.5)
            Call Lprint(imgprt, "(s)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.Ts, 3, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * p_size)
            Call Lprint(imgprt, "せん断弾性波速度", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｖ", drwFont12, 10.5)
            CurrentY = CurrentY + (drwSize.Height * 0.2)
            Call Lprint(imgprt, "DS", drwFont9, 10.9)
            CurrentY = CurrentY - (drwSize.Height * 0.2)
            Call Lprint(imgprt, "(m/s)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.Vds, 0, 7, 5), drwFont12, 14)


            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "地", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "せん断変形係数", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｇ", drwFont12, 10.5)
            CurrentY = CurrentY + (drwSize.Height * 0.2)
            Call Lprint(imgprt, "S", drwFont9, 10.9)
            CurrentY = CurrentY - (drwSize.Height * 0.2)
            Call Psisu(imgprt, "(kN/m^2)", drwFont12, 11.8)
            ' Gs is the only value passed through DataFMTVH; every other value goes through
            ' DataFMTH.
            Call Lprint(imgprt, DataFMTVH(S_data.Gs, 0, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "地", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "地盤の剛性係数（軸方向）", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｋ1", drwFont12, 10.5)
            Call Psisu(imgprt, "(kN/m^2)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.K1, 0, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * p_size)
            Call Lprint(imgprt, "　　　〃　　　（軸直角水平方向）", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｋ2", drwFont12, 10.5)
            Call Psisu(imgprt, "(kN/m^2)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.K2, 0, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "盤", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "　　　〃　　　（軸直角鉛直方向）", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｋ3", drwFont12, 10.5)
            Call Psisu(imgprt, "(kN/m^2)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.K3, 0, 7, 5), drwFont12, 14)


            CurrentY = CurrentY + (drwSize.Height * p_size)
            Call Lprint(imgprt, "設計応答速度", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｓv", drwFont12, 10.5)
            Call Lprint(imgprt, "(m/s)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.Sv(0), 3, 7, 5), drwFont12, 14)

            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "盤", drwFont12, 1.5)
            CurrentY = CurrentY + (drwSize.Height * 0.6)
            Call Lprint(imgprt, "地表面からカルバート重心までの深さ", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｚ", drwFont12, 10.5)
            Call Lprint(imgprt, "(m)", drwFont12, 11.8)
            Call Lprint(imgprt, DataFMTH(S_data.Z, 3, 7, 5), drwFont12, 14)

            ' This final advance leaves CurrentY below the last data row, so output that follows
            ' starts after the table.
            CurrentY = CurrentY + (drwSize.Height * p_size)

        End With
        drwPen.Dispose()
    End Sub

End Module
