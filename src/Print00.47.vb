' Draws one bordered table of ground-vibration wavelengths and displacement amplitudes onto the
' graphics of g_p when imgprt is "Printer", or of g_f otherwise. The height of one drwFont12
' character sets the row height, and every rule and text offset scales from it. The frame, column
' divider and horizontal rules are drawn first. The rows of text are then written through Lprint,
' with the shared CurrentY moving down row by row. When P_Size.Kozo is 2, the title and the L' row
' are left out and the grid shrinks from 12 to 11 rows.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing
Imports System.Drawing.Imaging
Partial Module Print00

    '印刷データ

    Public Sub Print_3H_2(ByRef imgprt As String)
        Dim i As Short
        Dim g As System.Drawing.Pen
        Dim sgSize As SizeF
        Dim textwidth As Double
        Dim linestart As Double

        ' gObj is late-bound under Option Strict Off, so .Graphics is resolved at run time on g_p
        ' or g_f. Option Compare Text makes the "Printer" test case-insensitive, and any other
        ' value selects g_f.
        Dim gObj As Object
        g = New System.Drawing.Pen(System.Drawing.Brushes.Black)

        sgSize = New SizeF()
        If imgprt = "Printer" Then
            gObj = g_p
        Else
            gObj = g_f
        End If

        With gObj.Graphics
            textwidth = .VisibleClipBounds.Width
            ' A row is 1.2 times this height. All y positions below are multiples of it, so the
            ' grid tracks the font size.
            sgSize = .MeasureString("あ", drwFont12)
        End With


        If P_Size.Kozo <> 2 Then
            Lprint(imgprt, "表 3-1 波長・変位振幅", drwFont12, 4)
        End If
        CurrentY = CurrentY + Prt.unit * 0.6
        '罫線の表示

        linestart = CurrentY 'Lprintの表示位置の設定の後ろで、この機能が必要。


        Dim xstr As Integer
        Dim ystr As Integer
        Dim xend As Integer
        Dim yend As Integer
        Dim rheight As Integer

        Dim ccnt As Integer

        g.Width = 2

        ' DrawRectangle takes a width and a height, so the 16.5 units held in xend is a width,
        ' matching the length of the horizontal rules.
        xstr = FILOPEN.LMARGIN + Prt.unit * 1
        ystr = linestart
        xend = Prt.unit * 16.5
        If P_Size.Kozo <> 2 Then
            ' There are 12 rows: header, L1, VBS, L2, L, L', then Uh, Uv, Uh2 and Uv2. Each Uh row
            ' spans two lines. Without L' there are 11 rows and one fewer rule.
            rheight = sgSize.Height * 12 * 1.2
            ccnt = 8
        Else
            rheight = sgSize.Height * 11 * 1.2
            ccnt = 7
        End If
        With gObj.Graphics
            .DrawRectangle(g, xstr, ystr, xend, rheight)
        End With

        ' The vertical divider sits 14.5 units from the frame's left edge and separates the value
        ' column. It runs the full frame height.
        xstr = xstr + Prt.unit * 14.5
        ystr = linestart
        xend = xstr
        If P_Size.Kozo <> 2 Then
            yend = linestart + sgSize.Height * 12 * 1.2
        Else
            yend = linestart + sgSize.Height * 11 * 1.2
        End If
        With gObj.Graphics
            .Drawline(g, xstr, ystr, xend, yend)
        End With

        ' Rule i=0 is the thick header underline. With ccnt=8, rules fall at rows 1 to 6, 8, 9 and
        ' 11. Rows 7 and 10 are skipped, so each Uh entry gets a two-line cell, and the frame edge
        ' closes row 12.
        For i = 0 To ccnt
            If i = 0 Then
                g.Width = 2
            Else
                g.Width = 1
            End If
            xstr = FILOPEN.LMARGIN + Prt.unit * 1
            If i = ccnt - 2 Or i = ccnt - 1 Then
                ystr = linestart + sgSize.Height * 1.2 * (i + 2)
            ElseIf i = ccnt Then
                ystr = linestart + sgSize.Height * 1.2 * (i + 3)
            Else
                ystr = linestart + sgSize.Height * 1.2 * (i + 1)
            End If
            xend = (xstr + Prt.unit * 16.5)
            yend = ystr
            With gObj.Graphics
                .Drawline(g, xstr, ystr, xend, yend)
            End With
        Next

        ' The 0.1-row offset keeps header text off the thick top border.
        CurrentY = linestart + sgSize.Height * 0.1

        Lprint(imgprt, "項　　　　　目", drwFont12, 6)
        Lprint(imgprt, "数　値", drwFont12, 34)

        CurrentY = CurrentY + sgSize.Height * 1.2

        Lprint(imgprt, "Ｌ1", drwFont12, 1.2)
        Lprint(imgprt, "表層地盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "ＶDS・Ｔs", drwFont12, 9)
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTH(T_data.L1, 1, 5, 5), drwFont12, 16)                  '当該波長ﾚﾍﾞﾙ

        CurrentY = CurrentY + sgSize.Height * 1.2
        Lprint(imgprt, "Ｖ", drwFont12, 1.2)
        ' "BS" is printed 0.1 row lower in the smaller font as a subscript of V. CurrentY is
        ' restored afterwards so the rest of the row stays on the common baseline.
        CurrentY = CurrentY + sgSize.Height * 0.1
        Lprint(imgprt, "BS", drwFont9, 1.8)
        CurrentY = CurrentY - sgSize.Height * 0.1
        Lprint(imgprt, "基礎地盤面のせん断弾性波速度", drwFont12, 3)
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTV(S_data.Vbs, 0, 5, 5), drwFont12, 16)                  '基礎地盤面

        CurrentY = CurrentY + sgSize.Height * 1.2
        Lprint(imgprt, "Ｌ2", drwFont12, 1.2)
        Lprint(imgprt, "基盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "ＶBS・Ｔs", drwFont12, 9)
        Lprint(imgprt, "（m/s）", drwFont12, 14)
        Lprint(imgprt, DataFMTH(T_data.L2, 1, 5, 5), drwFont12, 16)                  '当該波長ﾚﾍﾞﾙ

        CurrentY = CurrentY + sgSize.Height * 1.2
        Lprint(imgprt, "Ｌ", drwFont12, 1.2)
        Lprint(imgprt, "地盤振動の波長", drwFont12, 3)
        Lprint(imgprt, "(2・Ｌ1・Ｌ2)/(Ｌ1＋Ｌ2)", drwFont12, 9)
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMTH(T_data.L, 1, 5, 5), drwFont12, 16)                  '当該波長ﾚﾍﾞﾙ

        CurrentY = CurrentY + sgSize.Height * 1.21

        ' Skipping this row for Kozo 2 matches the shorter grid drawn above, keeping text aligned
        ' with the rules.
        If P_Size.Kozo <> 2 Then

            Lprint(imgprt, "Ｌ'", drwFont12, 1.2)
            Lprint(imgprt, "換算波長", drwFont12, 3)
            If P_Size.Kozo = 2 Then
                Lprint(imgprt, "Ｌ", drwFont12, 9)
            Else
                Lprint(imgprt, "√2・Ｌ", drwFont12, 9)
            End If
            Lprint(imgprt, "（m）", drwFont12, 14)
            Lprint(imgprt, DataFMTH(T_data.L_dash, 1, 5, 5), drwFont12, 16)                  '当該波長ﾚﾍﾞﾙ

            CurrentY = CurrentY + sgSize.Height * 1.21

        End If

        Lprint(imgprt, "Ｕh(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（水平方向）", drwFont12, 3)
        Lprint(imgprt, "2/π^2・Ｓv・Ｔs", drwFont12, 9)

        ' The formula continues on a second line, and the value is printed on that line, at the
        ' bottom of the two-line cell.
        CurrentY = CurrentY + sgSize.Height * 1.21
        Lprint(imgprt, "・cos(π・Z/2/Ｈ)", drwFont12, 10)
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        ' Index 0 of Uh and Uv holds the first amplitude pair; index 1, printed further down,
        ' holds the second.
        Lprint(imgprt, DataFMT(T_data.Uh(0), 4, 6, 5), drwFont12, 15.8)

        CurrentY = CurrentY + sgSize.Height * 1.2

        Lprint(imgprt, "Ｕv(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（鉛直方向）", drwFont12, 3)
        Lprint(imgprt, "1/2・Ｕh(Ｚ)", drwFont12, 9)
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMT(T_data.Uv(0), 4, 6, 5), drwFont12, 15.8)

        CurrentY = CurrentY + sgSize.Height * 1.21

        Lprint(imgprt, "Ｕh2(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（水平方向）", drwFont12, 3)
        Lprint(imgprt, "2/π^2・Ｓv・Ｔs", drwFont12, 9)


        CurrentY = CurrentY + sgSize.Height * 1.21
        Lprint(imgprt, "・cos(π・Z/2/Ｈ)", drwFont12, 10)
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMT(T_data.Uh(1), 4, 6, 5), drwFont12, 15.8)

        CurrentY = CurrentY + sgSize.Height * 1.2

        Lprint(imgprt, "Ｕv2(Ｚ)", drwFont12, 1.2)
        Lprint(imgprt, "地盤の変位振幅（鉛直方向）", drwFont12, 3)
        Lprint(imgprt, "1/2・Ｕh(Ｚ)", drwFont12, 9)
        Lprint(imgprt, "（m）", drwFont12, 14.4)
        Lprint(imgprt, DataFMT(T_data.Uv(1), 4, 6, 5), drwFont12, 15.8)


        ' This leaves CurrentY at about the frame's bottom edge, so later output starts below the
        ' table.
        CurrentY = CurrentY + sgSize.Height * 1.2
        ' Only the pen created here is disposed. gObj merely drops its reference to the shared g_p
        ' or g_f.
        g.Dispose()
        gObj = Nothing


    End Sub

End Module
