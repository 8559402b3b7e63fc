' Draws a bordered three-column table of joint reduction coefficients onto either the printer or
' the preview surface. Print_Cx1_H measures one full-width character to get a line height, then
' moves the shared CurrentY cursor down the page, writing each cell with Lprint and drawing the
' grid lines itself. Of the ten rows, the first seven fill only the first value column and put a
' dash in the second, while the Cx rows fill both columns. Option Compare Text makes the imgprt
' test case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Print00

#Region "○ プリント関数RegionS"

    '-----------------------------------------------------------------------
    '（引数）：(IN)imgprt :"Printer"/"Preview"
    '
    '（戻値）：なし
    '-----------------------------------------------------------------------
    Public Sub Print_Cx1_H(ByRef imgprt As String)

        Dim lngX1 As Double
        Dim lngY1 As Double

        ' One pen is reused throughout: width 2 for the outer frame and header rule, width 1 for
        ' the row separators. It is disposed at the end.
        Dim objPen1 As Pen = New Pen(Brushes.Black)

        Dim strTBuf As String
        ' Declared as Object, so the Graphics calls are late-bound under Option Strict Off. Both
        ' g_p and g_f must expose a Graphics member.
        Dim imgDraw As Object

        Dim Szx As SizeF = New SizeF()

        Dim i As Short
        Dim x1, y1, x2, y2 As Integer
        Dim j As Short
        Dim ii As Short
        Dim Lpx As Double

        'タイトル
        If imgprt = "Printer" Then
            ' Only "Printer" selects g_p, matched in any letter case. "Preview", an empty string
            ' or any other value falls through to g_f.
            imgDraw = g_p
        Else
            imgDraw = g_f
        End If

        With imgDraw.Graphics

            ' The height of one full-width character in drwFont12 is the vertical unit for every
            ' spacing, frame height and row step below.
            Szx = .MeasureString("あ", drwFont12)
            lngX1 = Szx.Width
            lngY1 = Szx.Height

            CurrentY += lngY1 * 1.0
            Lprint(imgprt, "表 9-2-2.継手による軸力の低減係数一覧表", drwFont11, 5)

            '外枠
            CurrentY += 1.3 * lngY1
            ' Keeps the frame's top edge. The vertical lines and the header row are measured from
            ' it before Lpx is reused as a column position in the loop.
            Lpx = CurrentY
            objPen1.Width = 2

            ' Horizontal positions are in Prt.unit from the left margin, so the frame spans units
            ' 3 to 15. Assigning a Double to an Integer rounds it.
            x1 = FILOPEN.LMARGIN + 3 * Prt.unit      'Integer型
            y1 = Lpx                                     'Integer型
            x2 = 12 * Prt.unit
            ' The frame height is fixed at 13.52 lines rather than counted from the rows. Adding
            ' or removing a row needs this value and the vertical-line length changed together.
            y2 = 13.52 * lngY1
            .DrawRectangle(objPen1, x1, y1, x2, y2)

            '縦線
            For ii = 0 To 1

                ' ii = 0 gives unit 7 and ii = 1 gives unit 11. This splits the frame into a label
                ' column (3–7) and two value columns (7–11 and 11–15).
                x1 = FILOPEN.LMARGIN + (7 + 4 * ii) * Prt.unit      'Integer型
                y1 = Lpx                                     'Integer型
                x2 = x1
                y2 = y1 + 13.52 * lngY1
                .Drawline(objPen1, x1, y1, x2, y2)
            Next

            objPen1.Width = 1

            ' The header text sits 0.2 lines below the frame top.
            CurrentY = Lpx + lngY1 * 0.2

            ' These three calls share one row, and the code advances CurrentY itself afterwards.
            ' The last argument is the horizontal position in units.
            Lprint(imgprt, "諸定数", drwFont12, 4.2)

            Lprint(imgprt, "離間しない場合", drwFont12, 7.3)
            Lprint(imgprt, "離間する場合", drwFont12, 11.6)

            objPen1.Width = 2

            CurrentY += 1 * lngY1

            x1 = FILOPEN.LMARGIN + 3 * Prt.unit       'Integer型
            ' A thick rule separates the header from the data rows, 0.1 unit below the advanced
            ' cursor.
            y1 = CurrentY + 0.1 * Prt.unit
            x2 = x1 + 12 * Prt.unit
            y2 = y1
            .Drawline(objPen1, x1, y1, x2, y2)

            objPen1.Width = 1

            ' Each row drops 0.31 lines before its text. Rows 0–8 then step 0.9 lines and draw a
            ' thin separator.
            For i = 0 To 9

                CurrentY += 0.31 * lngY1

                For j = 0 To 2

                    Select Case i
                        Case 0
                            If j = 0 Then
                                strTBuf = "φ1(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                ' j - 1 turns the column loop index into a data index, with 0 for
                                ' the first value column. For j = 1 the text goes at unit 7.2.
                                strTBuf = DataFMTH(Keisu.Fai_1(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                ' For j = 2 the position is 8.7 + 4 = 12.7 units, which centres
                                ' the dash in the second value column.
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 1
                            If j = 0 Then
                                strTBuf = "φ2(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(Keisu.Fai_2(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 2
                            If j = 0 Then
                                strTBuf = "φ3h(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                ' Unlike the other rows, the φ3h, φ3v, φ4h and φ4v values are read
                                ' from module-level arrays rather than from Keisu.
                                strTBuf = DataFMTH(φ3h(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 3
                            If j = 0 Then
                                strTBuf = "φ3v(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(φ3v(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)
                        Case 4
                            If j = 0 Then
                                strTBuf = "φ4h(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(φ4h(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 5
                            If j = 0 Then
                                strTBuf = "φ4v(χ)"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(φ4v(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 6
                            If j = 0 Then
                                strTBuf = "λ1"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(Keisu.λ1(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = "―"
                                Lpx = 8.7 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 7
                            If j = 0 Then       'Ｃx1
                                strTBuf = "Ｃx１"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(Keisu.Cx1(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                ' The second value column is printed with different DataFMTH
                                ' arguments than the first. It sits at 8.6 + 4 = 12.6 units.
                                strTBuf = DataFMTH(Keisu.Cx1(j - 1), 1, 3, 5)
                                Lpx = 8.6 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 8
                            If j = 0 Then       'Ｃx2
                                strTBuf = "Ｃx２"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(Keisu.Cx2(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = DataFMTH(Keisu.Cx2(j - 1), 1, 3, 5)
                                Lpx = 8.6 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)

                        Case 9
                            If j = 0 Then       'Ｃx3
                                strTBuf = "Ｃx３"
                                Lpx = 4.0
                            ElseIf j = 1 Then
                                strTBuf = DataFMTH(Keisu.Cx3(j - 1), 4, 12, 5)
                                Lpx = 7.2 + 4 * (j - 1)
                            Else
                                strTBuf = DataFMTH(Keisu.Cx3(j - 1), 1, 3, 5)
                                Lpx = 8.6 + 4 * (j - 1)
                            End If

                            Lprint(imgprt, strTBuf, drwFont12, Lpx)
                    End Select
                Next j

                ' No separator is drawn after row 9, because the bottom edge of the frame closes
                ' the table.
                If i < 9 Then
                    CurrentY += lngY1 * 0.9

                    x1 = FILOPEN.LMARGIN + 3 * Prt.unit       'Integer型
                    y1 = CurrentY + 0.11 * Prt.unit
                    x2 = x1 + 12 * Prt.unit
                    y2 = y1
                    .Drawline(objPen1, x1, y1, x2, y2)

                End If

            Next i

        End With

        ' The pen is released here. The Graphics object belongs to g_p or g_f and is left open.
        objPen1.Dispose()

    End Sub


#End Region
End Module
