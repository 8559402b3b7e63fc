' Draws a ruled table of ground-layer data with a closing summary row, onto either the printer
' target or the alternate graphics target. Print_1H_2 measures a reference glyph to get the unit
' height h, prints a title and saves the table top as Q. It then draws the frame, column lines and
' row lines from Q before filling the headers and rows through Lprint, Psisu and Cprint. The
' ruling is computed from Q, while the text follows the shared CurrentY, so both must keep the
' same 3.4h header band and 1.2h row pitch. CurrentY is left just below the table.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
    Sub Print_1H_2(ByRef imgprt As String)

        Dim w, h, r, Q As Double
        ' Declared as Object, so the .Graphics call is late-bound under Option Strict Off, and
        ' both g_p and g_f must expose a Graphics member at run time.
        Dim wG As Object
        Dim wF As New System.Drawing.Pen(Brushes.Black)
        Dim freesize As New SizeF()
        Dim j As Short
        Dim px As Double
        ' Integer coordinates, so the Double products assigned below are rounded to whole device
        ' units.
        Dim x1, x2 As Integer
        Dim i As Short
        Dim y1, y2 As Integer


        '罫線を引く
        If imgprt = "Printer" Then
            ' Option Compare Text makes this test case-insensitive, so any casing of "Printer"
            ' selects g_p and every other value draws on g_f.
            wG = g_p
        Else
            wG = g_f
        End If

        With wG.Graphics
            'プリンター変換する場合、プレビューせずに印刷する時用フォントサイズ
            freesize = .MeasureString("あ", drwFont12)
            w = freesize.Width
            h = freesize.Height


            '表題（表　せん断弾性係数及び地盤の特性値）
            Call Lprint(imgprt, "表　せん断弾性係数及び地盤の特性値", drwFont12, 5.0)
            CurrentY = CurrentY + h * 1.2
            ' Q fixes the top edge of the frame, and all ruling and the final CurrentY are
            ' computed from it rather than from the running CurrentY.
            Q = CurrentY

            wF.Width = 2.0!
            x1 = FILOPEN.LMARGIN + Prt.unit * 1
            y1 = Q
            x2 = Prt.unit * 17.5
            y2 = h * ((HSo_cnt + 1) * 1.2 + 3.5)
            ' DrawRectangle takes a width and a height, not a second corner, so the frame is 17.5
            ' units wide and 3.5h plus 1.2h per row tall. With HSo_cnt = 2 there are three rows
            ' and the height is 7.1h.
            .DrawRectangle(wF, x1, y1, x2, y2)
            wF.Width = 1.0!
            ' Eight column separators follow, at 1.9 to 16.5 units, each spanning the full frame
            ' height and giving nine columns.
            x1 = FILOPEN.LMARGIN + Prt.unit * 1.9
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 4.5
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 5.5
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 7.3
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 9.6
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 11.0
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 13.7
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)

            x1 = FILOPEN.LMARGIN + Prt.unit * 16.5
            y1 = Q
            x2 = x1
            y2 = y1 + h * ((HSo_cnt + 1) * 1.2 + 3.5)
            .Drawline(wF, x1, y1, x2, y2)


            ' One line for each i from 0 to HSo_cnt, at 3.4h + 1.2h·i. The first is drawn thick
            ' and closes the header band, and the last separates the final layer from the Σ row.
            ' For HSo_cnt = 2 the lines fall at 3.4h, 4.6h and 5.8h, and the Σ row runs to the
            ' frame bottom at 7.1h.
            For i = 0 To HSo_cnt
                If i = 0 Then
                    wF.Width = 2.0!
                Else
                    wF.Width = 1.0!
                End If
                x1 = FILOPEN.LMARGIN + Prt.unit * 1
                y1 = Q + h * (i * 1.2 + 3.4)
                x2 = x1 + Prt.unit * 17.5
                y2 = y1
                .Drawline(wF, x1, y1, x2, y2)
            Next i
            ' Header text starts 0.1h below the top edge, and each header line then advances 1.1h.
            CurrentY = Q + h * 0.1

            '列ヘッダー（Ｎｏ　層区分　S/C　層厚　単位体積重量　平均Ｎ値　せん断弾性波速度　特性値　γteq）
            Call Lprint(imgprt, "Ｎｏ", drwFont11, 1.0)
            Call Lprint(imgprt, "層区分", drwFont11, 2.5)
            Call Lprint(imgprt, "S/C", drwFont11, 4.7)
            Call Lprint(imgprt, "層厚", drwFont11, 6.0)
            Call Lprint(imgprt, "単位体積", drwFont11, 7.7)

            Call Lprint(imgprt, "平均", drwFont11, 9.9)
            Call Lprint(imgprt, "せん断弾性波", drwFont11, 11.1)
            Call Lprint(imgprt, "特性値", drwFont11, 14.5)
            Call Lprint(imgprt, "γteq", drwFont11, 16.7)

            CurrentY = CurrentY + h * 1.1

            '列サブヘッダー1（Ｈ(ｍ)　重量　Ｎ値　速度　４Ｈ）
            Call Lprint(imgprt, "Ｈ(ｍ)", drwFont11, 5.8)
            Call Lprint(imgprt, "重量", drwFont11, 8.1)
            Call Lprint(imgprt, "Ｎ値", drwFont11, 9.9)
            Call Lprint(imgprt, "速度", drwFont11, 11.8)
            Call Lprint(imgprt, "４Ｈ", drwFont11, 15.0)
            CurrentY = CurrentY + h * 1.1

            '列サブヘッダー2（γt(kN/m^3) Ｖs(m/s)）
            Psisu(imgprt, "γt(kN/m^3)", drwFont11, 7.3)
            Call Lprint(imgprt, "Ｖs(ｍ/ｓ)", drwFont11, 11.2)

            ' The Ｔ G ＝ (s) group is raised 0.4h, with G dropped a further 0.2h and restored for
            ' ＝. px, filled by the first Cprint call, is the position used for the pieces that
            ' follow.
            CurrentY = CurrentY - h * 0.4
            Cprint(imgprt, "Ｔ", drwFont11, 13.8, px)
            CurrentY = CurrentY + h * 0.2
            Cprint(imgprt, "G", drwFont9, px, px)
            CurrentY = CurrentY - h * 0.2
            Cprint(imgprt, "＝", drwFont11, px, px)

            LineLen2(imgprt, "＝", drwFont11, px, 0.7)

            Call Lprint(imgprt, "(s)", drwFont11, px + 0.7)

            ' Ｖs returns to the sub-header level at 15.0, the same position as ４Ｈ one line up, and
            ' the level is then raised again for the unit label.
            CurrentY = CurrentY + h * 0.4
            Call Lprint(imgprt, "Ｖs", drwFont11, 15.0)
            CurrentY = CurrentY - h * 0.4

            Psisu(imgprt, "(kN/m^3)", drwFont11, 16.6)

            ' The +1.6h here, plus 0.2h added before each row, puts the first row's text 1.2h
            ' below the second sub-header line. Each row then advances 1.2h in total, matching the
            ' pitch of the row lines.
            CurrentY = CurrentY + h * 1.6
            r = 0
            For i = 0 To HSo_cnt

                CurrentY = CurrentY + h * 0.2
                ' Nine columns per row. When i = HSo_cnt this is the summary row: a Σ label,
                ' dashes in columns without a total, and totals from HS_data and S_data in place
                ' of H_data.
                For j = 0 To 8
                    Select Case j
                        Case 0
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "Σ", drwFont11, 1.1)
                            Else
                                Call Lprint(imgprt, VB.Format(i + 1, "#0"), drwFont11, 1.2)
                            End If
                        Case 1
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "――――", drwFont11, 2.0)
                            Else
                                Call Lprint(imgprt, H_data(i).Skbun, drwFont11, 2.0)
                            End If
                        Case 2
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "―", drwFont11, 4.7)
                            Else
                                Call Lprint(imgprt, H_data(i).SC, drwFont11, 4.8)
                            End If
                        Case 3
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, DataFMTH(HS_data.h, 2, 5, 5), drwFont11, 5.8)
                            Else
                                Call Lprint(imgprt, DataFMTH(H_data(i).h, 2, 5, 5), drwFont11, 5.8)
                            End If
                        Case 4
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "―――", drwFont11, 7.8)
                            Else
                                Call Lprint(imgprt, DataFMTH(H_data(i).rt1, 1, 5, 5), drwFont11, 7.8)
                            End If
                        Case 5
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "――", drwFont11, 9.7)
                            Else
                                Call Lprint(imgprt, DataFMTH(H_data(i).n, 1, 5, 5), drwFont11, 9.7)
                            End If
                        Case 6
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, "―――", drwFont11, 11.9)
                            Else
                                Call Lprint(imgprt, DataFMTH(H_data(i).Vs, 0, 4, 5), drwFont11, 11.9)
                            End If
                        Case 7
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, DataFMT(S_data.Tg, 3, 5, 5), drwFont11, 14.5)
                            Else
                                Call Lprint(imgprt, DataFMT(H_data(i).Tg, 3, 5, 5), drwFont11, 14.5)
                            End If
                        Case 8
                            If i = HSo_cnt Then
                                Call Lprint(imgprt, DataFMTH(S_data.T_Syu, 2, 6, 5), drwFont11, 16.5)
                            Else
                                Call Lprint(imgprt, DataFMTH(H_data(i).T_Syu, 3, 7, 5), drwFont11, 16.5)
                            End If
                    End Select
                Next j
                CurrentY = CurrentY + h * 1.0
                r = r + H_data(i).h

            Next i


            ' After the loop i equals HSo_cnt + 1, so CurrentY lands at 3.4h + 1.2h·(HSo_cnt + 1)
            ' + 0.2h. That is 0.1h below the frame bottom, whatever the text rows advanced.
            CurrentY = Q + h * (i * 1.2 + 3.4) + h * 0.2

        End With
        ' Only the pen created in this method is disposed here, and the Graphics object of g_p or
        ' g_f is left as it is.
        wF.Dispose()


    End Sub


End Module
