' Draws the transmission-rate calculation table (table 9-1) onto g_p when imgprt selects the
' printer and onto g_f otherwise. The table is a bordered three-column grid: a constants column
' labelled λ1 to α3, then one column for the non-separated case and one for the separated case,
' filled from the two-element Define.Keisu arrays. Vertical position lives in the shared CurrentY,
' which this routine advances row by row, so the table starts wherever CurrentY stands on entry.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module Print00

#Region "伝達率算定一覧表"
    Public Sub Print_Dentatu_H(ByRef imgprt As String)

        Dim str As String
        Dim gPen As New System.Drawing.Pen(System.Drawing.Brushes.Black)
        Dim usize As New System.Drawing.SizeF
        Dim w As Double
        Dim h As Double
        Dim objImage As Object
        Dim i As Short

        ' Under Option Compare Text this test ignores case, so "printer" also selects g_p; any
        ' other value draws to g_f.
        If imgprt = "Printer" Then
            objImage = g_p
        Else
            objImage = g_f
        End If

        With objImage.Graphics
            ' The width and height of one full-width character in drwFont12 set the unit h that
            ' spaces every row below.
            usize = .MeasureString("あ", drwFont12)
            w = usize.Width
            h = usize.Height

            Dim ypos As Double
            Dim x1, x2 As Integer
            Dim y1, y2 As Integer
            ypos = CurrentY + Define.Prt.unit

            '表題版出力
            CurrentY = CurrentY + h * 1

            Lprint(imgprt, "表 9-1.伝達率の算定一覧表", drwFont11, 7)

            CurrentY = CurrentY + 1.3 * h
            ' ypos now holds the table's top edge; inside the row loop it is reused as Lprint's
            ' column position.
            ypos = CurrentY

            gPen.Width = 2
            ' DrawRectangle takes a width rather than a right edge, so x2 is the 12-unit table
            ' width and y2 the 8.64h height, spanning 3 to 15 units from LMARGIN.
            x1 = LMARGIN + 3 * Define.Prt.unit
            y1 = ypos
            x2 = 12 * Define.Prt.unit
            y2 = 8.64 * h
            .DrawRectangle(gPen, x1, y1, x2, y2)

            ' Two dividers at 7 and 11 units split the box into three 4-unit columns: labels,
            ' non-separated values and separated values.
            For i = 0 To 2 - 1
                x1 = LMARGIN + (7 + 4 * i) * Define.Prt.unit
                y1 = ypos
                x2 = x1
                y2 = y1 + 8.64 * h
                .Drawline(gPen, x1, y1, x2, y2)
            Next

            gPen.Width = 1

            '*****************
            '伝達率 見出し出力
            '*****************

            CurrentY = ypos + 0.2 * h
            Lprint(imgprt, "諸定数", drwFont12, 4.2)
            Lprint(imgprt, "離間しない場合", drwFont12, 7.3)
            Lprint(imgprt, "離間する場合", drwFont12, 11.6)

            '再度太線で描く
            gPen.Width = 2
            ' The header rule is drawn with the width-2 pen, one line below the headings.
            CurrentY = CurrentY + h * 1
            x1 = LMARGIN + 3 * Define.Prt.unit
            y1 = CurrentY + 0.1 * Define.Prt.unit
            x2 = x1 + 12 * Define.Prt.unit
            y2 = y1
            .Drawline(gPen, x1, y1, x2, y2)

            gPen.Width = 1

            ' There are six rows, one per constant. The offsets added here total
            ' 0.2h+1h+6×0.31h+5×0.9h=7.56h, leaving about one text line inside the 8.64h box.
            For i = 0 To 5
                CurrentY = CurrentY + 0.31 * h
                '伝達率 出力
                Dim j As Short
                For j = 0 To 2
                    Select Case i
                        Case 0
                            If j = 0 Then
                                str = "λ1"
                                ypos = 4.0
                            Else
                                ' Index j-1 maps j=1 to element 0, printed at 8 units, and j=2 to
                                ' element 1, printed at 12 units, so each Keisu array needs at
                                ' least two elements.
                                str = DataFMT(Define.Keisu.λ1(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                        Case 1
                            If j = 0 Then
                                str = "λ2"
                                ypos = 4.0
                            Else
                                str = DataFMT(Define.Keisu.λ2(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                        Case 2
                            If j = 0 Then
                                str = "λ3"
                                ypos = 4.0
                            Else
                                str = DataFMT(Define.Keisu.λ3(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                        Case 3
                            If j = 0 Then
                                str = "α1"
                                ypos = 4.0
                            Else
                                str = DataFMT(Define.Keisu.α1(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                        Case 4
                            If j = 0 Then
                                str = "α2"
                                ypos = 4.0
                            Else
                                str = DataFMT(Define.Keisu.α2(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                        Case 5
                            If j = 0 Then
                                str = "α3"
                                ypos = 4.0
                            Else
                                str = DataFMT(Define.Keisu.α3(j - 1), 4, 6, 5)
                                ypos = 8.0 + 4 * (j - 1)
                            End If
                            Call Lprint(imgprt, str, drwFont12, ypos)
                    End Select
                Next

                ' No rule is drawn after the last row because the rectangle's bottom edge closes
                ' the table.
                If i < 5 Then
                    CurrentY = CurrentY + h * 0.9
                    x1 = LMARGIN + 3 * Define.Prt.unit
                    y1 = CurrentY + 0.12 * Define.Prt.unit
                    x2 = x1 + 12 * Define.Prt.unit
                    y2 = y1
                    .Drawline(gPen, x1, y1, x2, y2)
                End If
            Next i
        End With
        ' Only the pen is disposed here; the graphics of g_p or g_f is not released by this
        ' routine.
        gPen.Dispose()
    End Sub

#End Region

End Module
