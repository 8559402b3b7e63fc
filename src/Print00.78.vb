' Draws table 4-2, the constants of the surface ground reduced to a single layer, onto either the
' printer graphics or the file graphics chosen by imgprt. The grid is drawn first from a top edge
' h. CurrentY is then reset to h, and Lprint and Psisu write each row's label, symbol, unit and
' S_data value at horizontal positions given in Prt.unit. One row is 1.2 times the measured height
' of a full-width character, so the text lines up with the grid only while each text row advances
' by about that pitch. Option Compare Text makes the imgprt test case-insensitive.
Option Compare Text

Partial Module Print00
    '++++++++++++++++++++++++++++
    '印刷上グローバル
    '++++++++++++++++++++++++++++

    Public Sub Print_2H_Inro(ByRef imgprt As String)
        Dim s_gap As Double
        Dim gobj, gg
        Dim i As Short
        Dim g_w As Double
        Dim p1 As New System.Drawing.Pen(Brushes.Black)
        Dim x1, x2, y1, y2 As Integer
        Dim h As Double
        Dim sf As System.Drawing.SizeF

        sf = New System.Drawing.SizeF

        ' Any value other than "Printer", in any letter case, draws to g_f, and the printer gets a
        ' slightly larger row step s_gap.
        If imgprt = "Printer" Then
            gobj = g_p
            s_gap = 1.21
        Else
            gobj = g_f
            s_gap = 1.2
        End If

        gg = gobj.Graphics
        g_w = gg.VisibleClipBounds.Width

        ' sf.Height, the height of one full-width character in drwFont12, is the unit for every
        ' vertical measure below, and one table row is sf.Height * 1.2.
        sf = gg.MeasureString("あ", drwFont12)
        '項目
        Lprint(imgprt, "表 4-2 表層地盤を一層系にした場合の諸定数値", drwFont12, 4)
        CurrentY = CurrentY + (Prt.unit * 0.6)

        h = CurrentY

        p1.Width = 2
        '左縦
        x1 = FILOPEN.LMARGIN + Prt.unit * 1
        y1 = h
        x2 = Prt.unit * 15.5
        ' DrawRectangle takes a width and a height, so x2 and y2 here are sizes: 15.5 units wide
        ' and 9 rows tall, which is the header plus eight data rows.
        y2 = sf.Height * 9 * 1.2
        gg.DrawRectangle(p1, x1, y1, x2, y2)

        '上横
        x1 = x1
        y1 = h + sf.Height * 1.2
        x2 = x1 + (Prt.unit * 15.5)
        y2 = y1
        gg.Drawline(p1, x1, y1, x2, y2)

        '右縦
        x1 = x1 + (Prt.unit * 1.5)
        y1 = h
        x2 = x1
        y2 = h + (sf.Height * 9 * 1.2)
        gg.Drawline(p1, x1, y1, x2, y2)

        x1 = x1 + Prt.unit * 11.5
        y1 = h
        x2 = x1
        y2 = h + (sf.Height * 9 * 1.2)
        gg.Drawline(p1, x1, y1, x2, y2)

        p1.Width = 1
        ' Seven thin lines, at rows 2 to 8, start at the label column rather than the left edge
        ' and run 14 units to the right edge, so the label column stays one merged cell spanning
        ' all eight data rows.
        For i = 0 To 6
            x1 = FILOPEN.LMARGIN + Prt.unit * 1 + Prt.unit * 1.5
            y1 = h + (sf.Height * 1.2 * (i + 2))
            x2 = x1 + Prt.unit * 14
            y2 = y1
            gg.Drawline(p1, x1, y1, x2, y2)
        Next

        ' Text restarts at the table top, shifted down a tenth of a character height so the header
        ' sits inside the first row.
        CurrentY = h + (sf.Height * 0.1)

        '項目
        Lprint(imgprt, "項　　　　　目", drwFont12, 6)
        Lprint(imgprt, "数　値", drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * s_gap)

        Lprint(imgprt, "層　　　厚", drwFont12, 2.8)
        Lprint(imgprt, "Η", drwFont12, 11)
        Lprint(imgprt, "(m)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.h, 3, 7, 5), drwFont12, 14.5)
        ' Two half-row steps replace one s_gap step: the first places a vertical-label character
        ' on the line between two rows, and the second finishes the move to the next row, so 表, 層,
        ' 地 and 盤 read down the merged column.
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "表", drwFont12, 1.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "土の平均単位体積重量", drwFont12, 2.8)
        Lprint(imgprt, "γteq", drwFont12, 11)
        Psisu(imgprt, "(kN/m^3)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.T_Syu, 3, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * s_gap)

        '特性値
        Lprint(imgprt, "特　性　値", drwFont12, 2.8)
        Lprint(imgprt, "Ｔ", drwFont12, 11)
        ' Shift down 0.2 character heights to print the subscript in drwFont9 just right of the
        ' symbol, then shift back so the unit and the value stay on the row's line.
        CurrentY = CurrentY + (sf.Height * 0.2)
        Lprint(imgprt, "Ｇ", drwFont9, 11.4)
        CurrentY = CurrentY - (sf.Height * 0.2)
        Lprint(imgprt, "(s)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.Tg, 3, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "層", drwFont12, 1.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "固有周期", drwFont12, 2.8)
        Lprint(imgprt, "Ｔs", drwFont12, 11)
        Lprint(imgprt, "(s)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.Ts, 3, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * s_gap)

        Lprint(imgprt, "せん断弾性波速度", drwFont12, 2.8)
        Lprint(imgprt, "Ｖ", drwFont12, 11)
        CurrentY = CurrentY + (sf.Height * 0.2)
        Lprint(imgprt, "DS", drwFont9, 11.4)
        CurrentY = CurrentY - (sf.Height * 0.2)
        Lprint(imgprt, "(m/s)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.Vds, 0, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "地", drwFont12, 1.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "せん断変形係数", drwFont12, 2.8)
        Lprint(imgprt, "Ｇ", drwFont12, 11)
        CurrentY = CurrentY + (sf.Height * 0.2)
        Lprint(imgprt, "S", drwFont9, 11.4)
        CurrentY = CurrentY - (sf.Height * 0.2)
        Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTVH(S_data.Gs, 0, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * s_gap)

        Lprint(imgprt, "設計応答速度", drwFont12, 2.8)
        Lprint(imgprt, "Ｓv", drwFont12, 11)
        Lprint(imgprt, "(m/s)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.Sv(0), 3, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "盤", drwFont12, 1.5)
        CurrentY = CurrentY + (sf.Height * 0.6)

        Lprint(imgprt, "地表面からカルバート重心までの深さ", drwFont12, 2.8)
        Lprint(imgprt, "Ｚ", drwFont12, 11)
        Lprint(imgprt, "(m)", drwFont12, 12.3)
        Lprint(imgprt, DataFMTH(S_data.Z, 3, 7, 5), drwFont12, 14.5)
        CurrentY = CurrentY + (sf.Height * s_gap)


        p1.Dispose()
        ' The Graphics belongs to gobj, so only the reference is dropped here, and the pen created
        ' in this method is the only object disposed.
        gg = Nothing
    End Sub

End Module
