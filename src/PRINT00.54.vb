' Draws table 4-2, the constants for the surface ground treated as one layer, onto either the
' printer graphics or the g_f graphics, as chosen by imgprt. The grid is drawn first: a thick
' outer frame and column dividers, then thin row lines. Text is then written row by row through
' Lprint and Psisu, which all place text from the shared CurrentY. The caller must set CurrentY
' before entry, and it is left one row below the last line of text. Values come from S_data and
' are formatted by DataFMTH and DataFMTVH.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
#Region "   フォント定義    "

#End Region

#Region "   表の印刷 Print_2H_2_Inro     "
    Public Sub Print_2H_2_Inro(ByRef imgprt As String)
        '-------------------------------------------------------------------------------
        '   表４－２　Ｇｇの印刷
        '-------------------------------------------------------------------------------
        Dim x%, y%, x1%, y1%
        Dim W As Double, pp As SizeF
        Dim Apn As New Pen(Brushes.Black)
        Dim unit_lin As Double
        Dim row_hi As Double
        Dim prtArgs As Object
        pp = New SizeF
        ' Under Option Compare Text, any casing of "Printer" selects g_p, and every other value
        ' draws on g_f. unit_lin is the step between ordinary rows, measured in text heights.
        If imgprt = "Printer" Then prtArgs = g_p : unit_lin = 1.21 Else prtArgs = g_f : unit_lin = 1.2
        With prtArgs.Graphics
            W = .VisibleClipBounds.Width
            ' The height of one full-width character sets the size of the grid: each row is
            ' pp.Height * 1.2 tall.
            pp = .MeasureString("あ", drwFont12)                       ' 文字幅と文字高を求める
            Call Lprint(imgprt, "表 4-2 表層地盤を一層系にした場合の諸定数値", drwFont12, 4)
            CurrentY += Prt.unit * 0.6
            '
            row_hi = CurrentY
            Apn.Width = 2.0!
            x = FILOPEN.LMARGIN + Prt.unit * 1.0
            y = row_hi
            x1 = Prt.unit * 15.5
            ' There are nine rows: one header row and eight data rows.
            y1 = pp.Height * 9 * 1.2
            .DrawRectangle(Apn, x, y, x1, y1)                                       '一回り大きな長方形
            x = x
            y = row_hi + pp.Height * 1.2
            x1 = x + Prt.unit * 15.5
            y1 = y
            .Drawline(Apn, x, y, x1, y1)                                            '１行目の横線
            ' The column lines sit 1.5 and 13 units right of the frame's left edge (1.5 + 11.5).
            ' They split off the label column and the value column.
            x = x + Prt.unit * 1.5
            y = row_hi
            x1 = x
            y1 = row_hi + pp.Height * 9 * 1.2
            .Drawline(Apn, x, y, x1, y1)                                            '１列目の縦線  
            x = x + Prt.unit * 11.5
            y = row_hi
            x1 = x
            y1 = row_hi + pp.Height * 9 * 1.2
            .Drawline(Apn, x, y, x1, y1)                                            '２列目の縦線  
            Apn.Width = 1.0!
            ' The thin lines at row boundaries 2 to 8 start at the first column line and run 14
            ' units, to the right edge of the frame (1.5 + 14 = 15.5). This leaves the first
            ' column as one merged cell for the vertical label.
            For i As Short = 0 To 6
                x = FILOPEN.LMARGIN + Prt.unit * 1.0 + Prt.unit * 1.5
                y = row_hi + pp.Height * 1.2 * (i + 2)
                x1 = x + Prt.unit * 14.0
                y1 = y
                .Drawline(Apn, x, y, x1, y1)
            Next
            ' Starting 0.1 text height below the frame places the header text inside its 1.2-high
            ' row.
            CurrentY = row_hi + pp.Height * 0.1
            '
            Call Lprint(imgprt, "項　　　　　目", drwFont12, 6)
            Call Lprint(imgprt, "数　値", drwFont12, 14.5)
            CurrentY += pp.Height * unit_lin

            Call Lprint(imgprt, "層　　　厚", drwFont12, 2.8)
            Call Lprint(imgprt, "Η", drwFont12, 11)
            Call Lprint(imgprt, "(m)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.h, 2, 6, 5), drwFont12, 14.5)
            ' Each letter of the vertical label 表層地盤 is printed 0.6 down, and the next row follows
            ' 0.6 later. The two steps make one 1.2 row, so the letter straddles the line between
            ' the two rows.
            CurrentY += pp.Height * 0.6
            '
            Call Lprint(imgprt, "表", drwFont12, 1.5)
            CurrentY += pp.Height * 0.6
            Call Lprint(imgprt, "土の平均単位体積重量", drwFont12, 2.8)
            Call Lprint(imgprt, "γteq", drwFont12, 11)
            Call Psisu(imgprt, "(kN/m^3)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.T_Syu, 2, 6, 5), drwFont12, 14.5)
            CurrentY += pp.Height * unit_lin
            '
            Call Lprint(imgprt, "特　性　値", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｔ", drwFont12, 11)

            ' For a subscript, the code moves down 0.2 text height, prints in the smaller drwFont9
            ' just right of the symbol, and moves back. The row's own text keeps its height.
            CurrentY += pp.Height * 0.2
            Call Lprint(imgprt, "Ｇ", drwFont9, 11.4)
            CurrentY += -pp.Height * 0.2

            Call Lprint(imgprt, "(s)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.Tg, 3, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * 0.6
            Call Lprint(imgprt, "層", drwFont12, 1.5)
            CurrentY += pp.Height * 0.6
            '
            Call Lprint(imgprt, "固有周期", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｔs", drwFont12, 11)
            Call Lprint(imgprt, "(s)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.Ts, 3, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * unit_lin
            '
            Call Lprint(imgprt, "せん断弾性波速度", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｖ", drwFont12, 11)

            CurrentY += pp.Height * 0.2
            Call Lprint(imgprt, "DS", drwFont9, 11.4)
            CurrentY += -pp.Height * 0.2

            Call Lprint(imgprt, "(m/s)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.Vds, 0, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * 0.6
            '
            Call Lprint(imgprt, "地", drwFont12, 1.5)
            CurrentY += pp.Height * 0.6
            Call Lprint(imgprt, "せん断変形係数", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｇ", drwFont12, 11)
            CurrentY += pp.Height * 0.2
            Call Lprint(imgprt, "S", drwFont9, 11.5)
            CurrentY += -pp.Height * 0.2
            Call Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTVH(S_data.Gs, 0, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * unit_lin
            '
            Call Lprint(imgprt, "設計応答速度", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｓv", drwFont12, 11)
            Call Lprint(imgprt, "(m/s)", drwFont12, 12.3)
            ' Only the first element of Sv is printed.
            Call Lprint(imgprt, DataFMTH(S_data.Sv(0), 3, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * 0.6
            '
            Call Lprint(imgprt, "盤", drwFont12, 1.5)
            CurrentY += pp.Height * 0.6
            Call Lprint(imgprt, "地表面からカルバート重心までの深さ", drwFont12, 2.8)
            Call Lprint(imgprt, "Ｚ", drwFont12, 11)
            Call Lprint(imgprt, "(m)", drwFont12, 12.3)
            Call Lprint(imgprt, DataFMTH(S_data.Z, 3, 7, 5), drwFont12, 14.5)
            CurrentY += pp.Height * unit_lin
        End With
        ' The pen was created in this method and is released here once all lines are drawn.
        Apn.Dispose()

    End Sub
#End Region

End Module
