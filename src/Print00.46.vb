' Draws Table 3-1, the wavelengths and horizontal and vertical displacement amplitudes, as a boxed
' grid on either the printer's Graphics or the one on g_f. First it rules the outer frame, one
' column divider and the row lines, all sized from a measured text height. Then it writes each row
' through Lprint, advancing the shared CurrentY after each row. When P_Size.Kozo = 2, the title
' and the converted-wavelength row are left out, so the grid is one row shorter.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module Print00

    ''' <summary>
    ''' imgprt only chooses the drawing target and is passed on to every Lprint call; this routine
    ''' never assigns to it.
    ''' </summary>
    Public Sub Print_3H(ByRef imgprt As String)
        Dim prtArgs As Object
        Dim g As Object
        Dim FS As Short
        Dim p As New System.Drawing.Pen(System.Drawing.Brushes.Black)
        Dim s As SizeF
        Dim x1 As Integer
        Dim e As Double
        Dim yTop As Integer
        Dim y1 As Double
        Dim x2 As Integer
        Dim y2 As Integer
        Dim nRows As Short

        s = New System.Drawing.SizeF

        'ﾌﾟﾘﾝﾀが指定された場合
        If imgprt = "Printer" Then
            ' Under Option Compare Text this match ignores case; any other string draws to g_f
            ' instead.
            prtArgs = g_p
        Else
            prtArgs = g_f
        End If

        g = prtArgs.Graphics

        e = g.VisibleClipBounds.Width

        ' The height of one full-width character in drwFont12 is the unit for every vertical
        ' offset below, so a font change moves the whole grid.
        s = g.MeasureString("あ", drwFont12)

        '表３－１　波長・変位振幅
        If P_Size.Kozo <> 2 Then
            Lprint(imgprt, "表 3-1 波長・変位振幅", drwFont12, 4)
        End If

        CurrentY = CurrentY + (Prt.unit * 0.6)
        ' y1 keeps the frame's top edge; rules and the header text are placed from it rather than
        ' from the moving CurrentY.
        y1 = CurrentY

        p.Width = 2
        x1 = LMARGIN + (Prt.unit * 1)
        yTop = y1
        ' DrawRectangle takes a width and height, so x2 and y2 are sizes here, whereas the
        ' Drawline calls below take end points.
        x2 = Prt.unit * 16.5
        ' The outer frame is nine text lines high (eight without the converted-wavelength row) at
        ' 1.22 spacing, matching the ruled rows below.
        nRows = 9
        If P_Size.Kozo = 2 Then nRows = 8
        ' With nine rows the frame is 9 × 1.22 = 10.98 line heights tall.
        y2 = s.Height * nRows * 1.22
        g.DrawRectangle(p, x1, yTop, x2, y2)

        ' The divider sits 14.5 units from the frame's left edge, inside its 16.5-unit width.
        x1 = x1 + (Prt.unit * 14.5)
        yTop = y1
        x2 = x1
        y2 = y1 + s.Height * nRows * 1.22
        g.Drawline(p, x1, yTop, x2, y2)


        ' FS = 0 is the heavier rule under the header. The last FS skips one row because the Uh(Z)
        ' formula takes two lines.
        For FS = 0 To nRows - 3
            If FS = 0 Then
                p.Width = 2
            Else
                p.Width = 1
            End If
            x1 = LMARGIN + (Prt.unit * 1)
            ' With nRows = 9, FS runs from 0 to 6, putting rules at 1–6 and then 8 line heights,
            ' so there is no rule at 7.
            If FS = nRows - 3 Then
                yTop = y1 + (s.Height * 1.2 * (FS + 2))
            Else
                yTop = y1 + (s.Height * 1.2 * (FS + 1))
            End If
            x2 = x1 + (Prt.unit * 16.5)
            y2 = yTop
            g.Drawline(p, x1, yTop, x2, y2)
        Next FS

        '項　　　　目
        CurrentY = y1 + (s.Height * 0.1)
        Lprint(imgprt, "項　　　　　目", drwFont12, 6)
        '数　値
        Lprint(imgprt, "数　値", drwFont12, 34)


        '波長
        CurrentY = CurrentY + (s.Height * 1.2)          '行送り
        Lprint(imgprt, "Ｌ1", drwFont12, 1.2)
        Lprint(imgprt, "表層地盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "ＶDS・Ｔs", drwFont12, 9)
        '（m/s）
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTH(T_data.L1, 1, 5, 5), drwFont12, 16)

        CurrentY = CurrentY + (s.Height * 1.2)          '行送り
        Lprint(imgprt, "Ｖ", drwFont12, 1.2)
        ' Drops the baseline 0.1 line for the smaller BS subscript, then restores it so the rest
        ' of the row stays aligned.
        CurrentY = CurrentY + (s.Height * 0.1)          '行送り
        Lprint(imgprt, "BS", drwFont9, 1.8)
        CurrentY = CurrentY - (s.Height * 0.1)          '行送り
        Lprint(imgprt, "基礎地盤面のせん断弾性波速度", drwFont12, 3)
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTV(S_data.Vbs, 0, 5, 5), drwFont12, 16)

        CurrentY = CurrentY + (s.Height * 1.2)          '行送り
        Lprint(imgprt, "Ｌ2", drwFont12, 1.2)
        Lprint(imgprt, "基盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "ＶBS・Ｔs", drwFont12, 9)
        '（m/s）
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTH(T_data.L2, 1, 5, 5), drwFont12, 16)

        CurrentY = CurrentY + (s.Height * 1.21)          '行送り
        Lprint(imgprt, "Ｌ", drwFont12, 1.2)
        Lprint(imgprt, "地盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "(2・Ｌ1・Ｌ2)/(Ｌ1＋Ｌ2)", drwFont12, 9)
        '（m）
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMTH(T_data.L, 1, 5, 5), drwFont12, 16)

        CurrentY = CurrentY + (s.Height * 1.21)          '行送り
        ' Both the row and its line advance depend on the same test as nRows, which keeps the text
        ' rows in step with the ruled rows.
        If P_Size.Kozo <> 2 Then
            Lprint(imgprt, "Ｌ'", drwFont12, 1.2)
            Lprint(imgprt, "換算波長", drwFont12, 3)
            If P_Size.Kozo = 2 Then
                Lprint(imgprt, "Ｌ", drwFont12, 9)
            Else
                Lprint(imgprt, "√2・Ｌ", drwFont12, 9)
            End If
            '（m）
            Lprint(imgprt, "（m）", drwFont12, 14)
            Lprint(imgprt, DataFMTH(T_data.L_dash, 1, 5, 5), drwFont12, 16)
            CurrentY = CurrentY + (s.Height * 1.21)          '行送り
        End If

        Lprint(imgprt, "Ｕh(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（水平方向）", drwFont12, 3)
        Lprint(imgprt, "2/π^2・Ｓv・Ｔs", drwFont12, 9)
        ' The value for Uh(Z) is printed on this second formula line, inside the double-height
        ' row.
        CurrentY = CurrentY + (s.Height * 1.2)          '行送り
        Lprint(imgprt, "・cos(π・Z/2/Ｈ)", drwFont12, 10)
        '（m）
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMT(T_data.Uh(0), 4, 6, 5), drwFont12, 15.8)

        CurrentY = CurrentY + (s.Height * 1.21)          '行送り
        Lprint(imgprt, "Ｕv(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（鉛直方向）", drwFont12, 3)
        Lprint(imgprt, "1/2・Ｕh(Ｚ)", drwFont12, 9)
        '（m）
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMT(T_data.Uv(0), 4, 6, 5), drwFont12, 15.8)

        CurrentY = CurrentY + (s.Height * 1.21)          '行送り
        ' Only the pen is disposed; g = Nothing drops the local reference, and the Graphics object
        ' stays with the print object it came from.
        p.Dispose()
        g = Nothing
    End Sub
End Module
