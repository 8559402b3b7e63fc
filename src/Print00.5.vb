' Draws a titled table of joint angular-displacement coefficients, for the horizontal plane when
' flag is 0 or the vertical plane otherwise, onto g_p or g_f. The line height bb comes from
' measuring one full-width character, and the shared CurrentY cursor then moves down through the
' title, the header and eight data rows. Lprint and Cprint place text at column positions given in
' Prt.unit: labels at 4 and values at 7 and 11, matching the vertical rules. Option Compare Text
' makes the "Printer" test case-insensitive. On exit CurrentY sits just below the frame.
Option Compare Text

Partial Module Print00

    ''' <summary>
    ''' flag selects which arrays are read: 0 takes the horizontal set (Crh, β2, α2, ξ2h and so on),
    ''' and any other value takes the vertical set. Both parameters are ByRef but are only read
    ''' here.
    ''' </summary>
    Public Sub Print_CR_H(ByRef flag As Short, ByRef imgprt As String)
        Dim aa As Double, bb As Double
        Dim str As String
        Dim i As Short
        Dim Cr As Double
        Dim mysize1 As New SizeF()
        Dim mypen As Pen
        Dim power As Short
        Dim colcnt As Short
        Dim X12Y8 As Double
        Dim Y1 As Double
        Dim X1 As Integer
        Dim Y2 As Integer
        Dim X2 As Integer
        Dim Y1_2 As Integer
        Dim j As Short
        ' Declared as Object so that either g_p or g_f can be assigned, with Graphics and Drawline
        ' resolved by late binding at run time.
        Dim ss As Object

        mypen = New Pen(Brushes.Black)
        If imgprt = "Printer" Then
            ss = g_p
        Else
            ss = g_f
        End If

        'フォントの高さに移動
        mysize1 = ss.Graphics.MeasureString("あ", drwFont12)
        aa = mysize1.Width
        bb = mysize1.Height

        'タイトル
        If flag = 0 Then
            Lprint(imgprt, "表. 水平面内の継手角変位係数一覧表", drwFont12, 5)
        Else
            Lprint(imgprt, "表. 鉛直面内の継手角変位係数一覧表", drwFont12, 5)
        End If
        CurrentY = CurrentY + 1.3 * bb

        ' Y1 keeps the top of the frame so the final cursor position can be set from it.
        Y1 = CurrentY

        '表の罫線 (テーブル & Width)
        mypen.Width = 2
        ' The frame starts 3 units right of the margin. DrawRectangle takes a width, so X2 is 12
        ' units here rather than an end coordinate, unlike the DrawLine calls.
        X1 = CInt(LMARGIN + 3 * Prt.unit)
        Y2 = CInt(Y1)
        X2 = CInt(12 * Prt.unit)
        ' The height of 11.812 bb encloses the header (0.2 + 1 bb) and eight rows of 0.31 + 1 bb
        ' each, about 11.68 bb. It must match the CurrentY reset at the end.
        Y1_2 = CInt(11.812 * bb)
        Call ss.Graphics.DrawRectangle(mypen, X1, Y2, X2, Y1_2)
        ' For i = 0 and 1 the rules fall at 7 and 11 units, splitting the frame into a label
        ' column and two value columns.
        For i = 0 To 1
            X1 = CInt(LMARGIN + (7 + 4 * i) * Prt.unit)
            Y2 = CInt(Y1)
            X2 = CInt(X1)
            Y1_2 = CInt(Y2 + 11.812 * bb)
            ss.Graphics.Drawline(mypen, X1, Y2, X2, Y1_2)
        Next i
        mypen.Width = 1

        '表の中の文字
        CurrentY = CurrentY + 0.2 * bb
        ' The header labels are constants, the case without separation and the case with
        ' separation.
        Lprint(imgprt, "諸定数", drwFont12, 4.2)
        Lprint(imgprt, "離間しない場合", drwFont12, 7.3)
        Lprint(imgprt, "離間する場合", drwFont12, 11.6)

        '2回目の罫線
        CurrentY = CurrentY + 1 * bb
        mypen.Width = 2
        X1 = CInt(LMARGIN + 3 * Prt.unit)
        Y2 = CInt(CurrentY + 0.1 * Prt.unit)
        X2 = CInt(X1 + 12 * Prt.unit)
        Y1_2 = Y2
        ss.Graphics.Drawline(mypen, X1, Y2, X2, Y1_2)
        mypen.Width = 1


        '表の中の数字
        For j = 0 To 7
            CurrentY = CurrentY + 0.31 * bb
            For i = 0 To 2
                Select Case j
                    Case 0
                        If i = 0 Then
                            ' The symbol C is built piece by piece, with subscript R followed by h
                            ' or V. Each later piece is placed at the column held in X12Y8 after
                            ' the previous Cprint call. The cursor drops half a line for the
                            ' subscript and is restored so the row stays aligned.
                            Cprint(imgprt, "Ｃ", drwFont12, 4, X12Y8)
                            CurrentY = CurrentY + bb * 0.5
                            Cprint(imgprt, "R", drwFont9, X12Y8 - 0.1, X12Y8)
                            CurrentY = CurrentY - bb * 0.5
                            If flag = 0 Then
                                Cprint(imgprt, "h", drwFont12, X12Y8, X12Y8)
                            Else
                                Cprint(imgprt, "V", drwFont12, X12Y8, X12Y8)
                            End If
                        Else
                            If flag = 0 Then
                                str = DataFMTH(Keisu.Crh(i - 1), 3, 13, 5)
                            Else
                                str = DataFMTH(Keisu.Crv(i - 1), 3, 13, 5)
                            End If
                            Cr = 7 + 4 * (i - 1)
                            Lprint(imgprt, str, drwFont12, Cr)
                        End If
                    Case 1
                        If i = 0 Then
                            If flag = 0 Then
                                str = "β2"
                            Else
                                str = "β3"
                            End If
                            Cr = 4
                        Else
                            If flag = 0 Then
                                str = DataFMTH(Keisu.β2(i - 1), 4, 14, 5)
                            Else
                                str = DataFMTH(Keisu.β3(i - 1), 4, 14, 5)
                            End If
                            Cr = 7 + 4 * (i - 1)
                        End If
                        Lprint(imgprt, str, drwFont12, Cr)
                    Case 2
                        If i = 0 Then
                            str = "γ2"
                            Cr = 4
                        Else
                            ' γ2 is a single value, so both columns show the same number.
                            str = DataFMTH(Keisu.γ2, 4, 14, 5)
                            Cr = 7 + 4 * (i - 1)
                        End If
                        Lprint(imgprt, str, drwFont12, Cr)
                    Case 3
                        If i = 0 Then
                            If flag = 0 Then
                                str = "α2"
                            Else
                                str = "α3"
                            End If
                            Cr = 4
                        Else
                            If flag = 0 Then
                                str = DataFMTH(Keisu.α2(i - 1), 4, 14, 5)
                            Else
                                str = DataFMTH(Keisu.α3(i - 1), 4, 14, 5)
                            End If
                            Cr = 7 + 4 * (i - 1)
                        End If
                        Lprint(imgprt, str, drwFont12, Cr)
                    Case 4
                        If i = 0 Then
                            str = "Ψ2"
                            Cr = 4
                        Else
                            If flag = 0 Then
                                str = DataFMTH(Keisu.ξ2h(i - 1), 4, 14, 5)
                            Else
                                str = DataFMTH(Keisu.ξ2v(i - 1), 4, 14, 5)
                            End If
                            Cr = 7 + 4 * (i - 1)
                        End If
                        Lprint(imgprt, str, drwFont12, Cr)
                    Case 5
                        If i = 0 Then
                            str = "Ψ3"
                            Cr = 4
                        Else
                            If flag = 0 Then
                                str = DataFMTH(Keisu.ξ3h(i - 1), 4, 14, 5)
                            Else
                                str = DataFMTH(Keisu.ξ3v(i - 1), 4, 14, 5)
                            End If
                            Cr = 7 + 4 * (i - 1)
                        End If
                        Lprint(imgprt, str, drwFont12, Cr)
                    Case 6
                        If i = 0 Then
                            str = "Ψ5"
                            Cr = 4
                            Lprint(imgprt, str, drwFont12, Cr)
                        Else
                            ' For the exponent rows the columns shift to 7.5 and 11.5. The
                            ' mantissa from DataF_10 is printed first, then the exponent suffix at
                            ' X12Y8. Power 3 gives "E+3", power -2 gives "E-2" because CStr
                            ' already carries the minus sign, and power 0 prints no suffix.
                            Cr = 7.5 + 4 * (i - 1)
                            If flag = 0 Then
                                Cprint(imgprt, DataFMT(DataF_10(Keisu.ξ5h(i - 1), power), 6, 9, 5), drwFont12, Cr, X12Y8)
                            Else
                                Cprint(imgprt, DataFMT(DataF_10(Keisu.ξ5v(i - 1), power), 6, 9, 5), drwFont12, Cr, X12Y8)
                            End If
                            If power > 0 Then
                                Lprint(imgprt, "E+" & Trim(CStr(power)), drwFont12, X12Y8)
                            ElseIf power < 0 Then
                                Lprint(imgprt, "E" & Trim(CStr(power)), drwFont12, X12Y8)
                            End If
                        End If
                    Case 7
                        If i = 0 Then
                            str = "Ψ7"
                            Cr = 4
                            Lprint(imgprt, str, drwFont12, Cr)
                        Else
                            Cr = 7.5 + 4 * (i - 1)
                            If flag = 0 Then
                                Cprint(imgprt, DataFMT(DataF_10(Keisu.ξ7h(i - 1), power), 6, 9, 5), drwFont12, Cr, X12Y8)
                            Else
                                Cprint(imgprt, DataFMT(DataF_10(Keisu.ξ7v(i - 1), power), 6, 9, 5), drwFont12, Cr, X12Y8)
                            End If
                            If power > 0 Then
                                Lprint(imgprt, "E+" & Trim(CStr(power)), drwFont12, X12Y8)
                            ElseIf power < 0 Then
                                Lprint(imgprt, "E" & Trim(CStr(power)), drwFont12, X12Y8)
                            End If
                        End If
                End Select
            Next i

            ' Separators follow rows 0 to 6 only, seven lines in all. Row 7 is closed by the
            ' bottom edge of the frame.
            If j < 7 Then
                '1回目の罫線
                CurrentY = CurrentY + bb * 1.0#
                X1 = CInt(LMARGIN + 3 * Prt.unit)
                Y2 = CInt(CurrentY + 0.11 * Prt.unit)
                X2 = CInt(X1 + 12 * Prt.unit)
                Y1_2 = Y2
                ss.Graphics.Drawline(mypen, X1, Y2, X2, Y1_2)

            End If
        Next j

        ' Move below the frame's bottom edge so the next output starts clear of the table.
        CurrentY = Y1 + 11.812 * bb
        ' Only the pen created at the start is released here. The drawing surface stays with g_p
        ' or g_f.
        mypen.Dispose()

    End Sub
End Module
