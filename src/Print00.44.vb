' Draws the table of shear elastic modulus and ground characteristic values onto the printer
' surface g_p when imgprt equals "Printer", and onto g_f otherwise. Option Compare Text makes that
' string test ignore case. The routine measures one full-width character and sizes the whole grid
' from it. It draws a bold frame, eight column rules and one row rule per layer, then a three-line
' header. It ends with one data row per layer from C_data and a Σ summary row from S_data.
' Position is carried in the shared CurrentY and CurrentX, which Lprint and Psisu also move, so
' every offset depends on the steps before it.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Print00
    '－－－－－－－－－－－－－－－－－－－－－－－－－－
    '   「表１－１H　せん断弾性係数及び地盤の特性値」印刷で次のコード
    '－－－－－－－－－－－－－－－－－－－－－－－－－－
    Public Sub Print_1H(ByRef imgprt As String)
        Dim drwPen As New System.Drawing.Pen(Drawing.Brushes.Black)
        Dim ktxt As String
        Dim obj As Object
        Dim x1, y1, x2, y2 As Integer
        Dim i As Short, j As Short
        Dim i1 As Integer
        Dim h As Double
        Dim size As New System.Drawing.SizeF
        ' Sets the table number in the caption: "4" when P_Size.Kozo is 2 and "2" otherwise,
        ' giving for example "表 4-1".
        If P_Size.Kozo = 2 Then
            ktxt = CStr(4)
        Else
            ktxt = CStr(2)
        End If
        ' With Option Strict Off, obj is late-bound, so obj.Graphics resolves at run time on
        ' whichever surface was chosen.
        If imgprt = "Printer" Then
            obj = g_p
        Else
            obj = g_f
        End If
        With obj.Graphics
            Call Lprint(imgprt, "表 " & ktxt & "-1" & ChrW(&H3000) & "せん断弾性係数及び地盤の特性値", drwFont12, 5.0#)
            '文字幅を求める
            size = .MeasureString("あ", drwFont11)
            ' Leaves 1.2 character heights below the caption before the table's top edge, which is
            ' remembered in i1.
            CurrentY = CurrentY + size.Height * 1.2

            '表の枠
            i1 = CurrentY
            drwPen.Width = 2
            x1 = FILOPEN.LMARGIN + Prt.unit * 1.0#
            y1 = i1
            x2 = Prt.unit * 17.5#
            ' DrawRectangle takes a width and a height, so x2 and y2 are sizes, not corners. The
            ' height is 3.5 heights of header plus 1.2 per row for So_cnt layers and the summary
            ' row. With So_cnt = 3 that is 4*1.2 + 3.5 = 8.3 heights.
            y2 = size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .DrawRectangle(drwPen, x1, y1, x2, y2)
            '表の罫線
            drwPen.Width = 1
            ''１
            x1 = FILOPEN.LMARGIN + Prt.unit * 1.9#
            ' Each vertical rule runs the full frame height. The header and data columns below are
            ' printed just right of these offsets; for example, "S/C" at 4.6 sits past the rule at
            ' 4.5.
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''２
            x1 = FILOPEN.LMARGIN + Prt.unit * 4.5#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''３
            x1 = FILOPEN.LMARGIN + Prt.unit * 5.5#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''４
            x1 = FILOPEN.LMARGIN + Prt.unit * 7.3#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''５
            x1 = FILOPEN.LMARGIN + Prt.unit * 9.6#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''６
            x1 = FILOPEN.LMARGIN + Prt.unit * 11.0#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''７
            x1 = FILOPEN.LMARGIN + Prt.unit * 13.7#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ''８
            x1 = FILOPEN.LMARGIN + Prt.unit * 16.5#
            y1 = i1
            x2 = x1 + 0
            y2 = y1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.5)
            .Drawline(drwPen, x1, y1, x2, y2)
            ' Row rules fall at 3.4 + 1.2*i heights below the top, and only the i = 0 rule, which
            ' closes the header, is bold. With So_cnt = 3 the rules sit at 3.4, 4.6, 5.8 and 7.0,
            ' which leaves the band from 7.0 to 8.3 for the summary row.
            For i = 0 To Define.So_cnt
                If i = 0 Then
                    drwPen.Width = 2
                Else
                    drwPen.Width = 1
                End If
                x1 = FILOPEN.LMARGIN + Prt.unit * 1.0#
                y1 = i1 + size.Height * (i * 1.2 + 3.4)
                x2 = x1 + Prt.unit * 17.5#
                y2 = y1 + 0
                .Drawline(drwPen, x1, y1, x2, y2)
            Next

            'タイトルの表示

            CurrentY = i1 + size.Height * 0.1

            ' Header text starts 0.1 height below the frame top, and each of the three header
            ' lines is one height lower than the one before.
            Call Lprint(imgprt, "Ｎｏ", drwFont11, 1.0#)
            Call Lprint(imgprt, "層区分", drwFont11, 2.4#)
            Call Lprint(imgprt, "S/C", drwFont11, 4.6#)
            Call Lprint(imgprt, "層厚", drwFont11, 5.9#)
            Call Lprint(imgprt, "単位体積", drwFont11, 7.6#)
            Call Lprint(imgprt, "平均", drwFont11, 9.8#)
            Call Lprint(imgprt, "せん断弾性波", drwFont11, 11.0#)
            Call Lprint(imgprt, "特性値", drwFont11, 14.4#)
            Call Lprint(imgprt, "γteq", drwFont11, 16.6#)

            CurrentY = CurrentY + size.Height
            Call Lprint(imgprt, "Ｈ(ｍ)", drwFont11, 5.7#)
            Call Lprint(imgprt, "重量", drwFont11, 8.0#)
            Call Lprint(imgprt, "Ｎ値", drwFont11, 9.9#)
            Call Lprint(imgprt, "速度", drwFont11, 11.7#)
            Call Lprint(imgprt, "４Ｈ", drwFont11, 14.8#)

            CurrentY = CurrentY + size.Height
            ' Psisu prints the strings that carry a ^3 unit exponent; the plain labels go through
            ' Lprint.
            Call Psisu(imgprt, "γt(kN/m^3)", drwFont11, 7.3#)
            Call Lprint(imgprt, "Ｖs(ｍ/ｓ)", drwFont11, 11.2#)

            ' Raises the pen 0.4 height to build T, then a smaller G dropped 0.2 as a subscript,
            ' then ＝. CurrentX advances by fractions of the measured character width.
            CurrentY = CurrentY - size.Height * 0.4
            Call Lprint(imgprt, "Ｔ", drwFont11, 13.8#)
            CurrentY = CurrentY + size.Height * 0.2
            CurrentX = CurrentX + size.Width * 0.7
            .DrawString("G", drwFont9, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY - size.Height * 0.2
            CurrentX = CurrentX + size.Width * 0.2
            .DrawString("＝", drwFont11, Brushes.Black, CurrentX, CurrentY)
            Call LineLen2(imgprt, "＝", drwFont11, 15.0#, 0.7#)
            Call Lprint(imgprt, "(s)", drwFont11, 15.8#)

            ' Drops 0.4 so that Vs prints under the ＝, stacked below the 4H written on the second
            ' header line.
            CurrentY = CurrentY + size.Height * 0.4
            Call Lprint(imgprt, "Ｖs", drwFont11, 14.9#)

            ' Returns to the third header line so "(kN/m^3)" lines up under γteq at column 16.6.
            CurrentY = CurrentY - size.Height * 0.4
            CurrentX = FILOPEN.LMARGIN + Prt.unit * 16.6#
            Call Psisu(imgprt, "(kN/m^3)", drwFont11, 16.6#)

            'データ
            CurrentY = CurrentY + size.Height * 0.6
            ' The two 0.6 steps, together with the first row's own step, carry the pen past the
            ' bold header rule.
            CurrentY = CurrentY + size.Height * 0.6
            h = 0.0
            For i = 0 To Define.So_cnt
                ' Each row advances 0.65 + 0.6 = 1.25 heights on the printer and 0.6 + 0.6 = 1.2
                ' on preview, where 1.2 matches the row rule spacing.
                If imgprt = "Printer" Then
                    CurrentY = CurrentY + size.Height * 0.65
                Else
                    CurrentY = CurrentY + size.Height * 0.6
                End If
                ' j picks the column. When i = So_cnt, the row is the Σ summary: it prints dashes
                ' for per-layer fields and takes thickness, Tg and T_Syu from S_data.
                For j = 0 To 8
                    Select Case j
                        Case 0
                            '            SlGAH    ＮＯ
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "Σ", drwFont11, 1.1#)
                            Else
                                Call Lprint(imgprt, Format(i + 1, "#0"), drwFont11, 1.2#)
                            End If
                        Case 1
                            '            SlGAH    層区分
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "――――", drwFont11, 2.0#)
                            Else
                                Call Lprint(imgprt, C_data(i).Skbun, drwFont11, 2.0#)
                            End If
                        Case 2
                            '            SlGAH    S/C
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "―", drwFont11, 4.7#)
                                CurrentX = FILOPEN.LMARGIN + Prt.unit * 4.7#
                            Else
                                Call Lprint(imgprt, C_data(i).SC, drwFont11, 4.8#)
                            End If
                        Case 3
                            '            SlGAH    層厚
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, DataFMTH(S_data.h, 2, 5, 5), drwFont11, 5.8#)
                            Else
                                Call Lprint(imgprt, DataFMTH(C_data(i).h, 2, 5, 5), drwFont11, 5.8#)
                            End If
                        Case 4
                            '            SlGAH    単位体積
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "―――", drwFont11, 7.8#)
                            Else
                                Call Lprint(imgprt, DataFMTH(C_data(i).rt1, 1, 5, 5), drwFont11, 7.8#)
                            End If
                        Case 5
                            '            SlGAH    平均Ｎ値
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "――", drwFont11, 9.7#)
                            Else
                                Call Lprint(imgprt, DataFMTH(C_data(i).n, 1, 5, 5), drwFont11, 9.7#)
                            End If
                        Case 6
                            '            SlGAH    Ｖs
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, "―――", drwFont11, 11.9#)
                            Else
                                Call Lprint(imgprt, DataFMTH(C_data(i).Vs, 0, 4, 5), drwFont11, 11.9#)
                            End If
                        Case 7
                            '            SlGAH    Ｔg
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, DataFMT(S_data.Tg, 3, 5, 5), drwFont11, 14.5#)
                            Else
                                Call Lprint(imgprt, DataFMT(C_data(i).Tg, 3, 5, 5), drwFont11, 14.5#)
                            End If
                        Case 8
                            '            SlGAH    平均Ｔs
                            If i = Define.So_cnt Then
                                Call Lprint(imgprt, DataFMTH(S_data.T_Syu, 2, 6, 5), drwFont11, 16.5#)
                            Else
                                Call Lprint(imgprt, DataFMTH(C_data(i).T_Syu, 3, 7, 5), drwFont11, 16.5#)
                            End If
                    End Select
                Next
                CurrentY = CurrentY + size.Height * 0.6
                h = h + C_data(i).h
            Next
            ' Places CurrentY from the grid geometry rather than from the accumulated row steps,
            ' so the printer and preview both end at the same point. With So_cnt = 3 this is 8.4
            ' heights, just below the frame bottom at 8.3.
            CurrentY = i1 + size.Height * ((Define.So_cnt + 1) * 1.2 + 3.4) + size.Height * 0.2
        End With

        ' The pen is created in this routine and released once all rules are drawn.
        drwPen.Dispose()
    End Sub
End Module
