' Draws a six-row table of section constants, before and after separation, onto either the printer
' page or the on-screen form. The table starts at the shared CurrentY, and each row is printed by
' advancing CurrentY and calling Lprint, Psisu or Cprint. Values come from the two-element arrays
' in Gosei: index 0 is the before column and index 1 is the after column. The border and grid
' lines are drawn directly on the chosen Graphics object.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Print00

    ''' <summary>
    ''' imgprt selects the target. Because of Option Compare Text, "printer" in any letter case also
    ''' sends output to g_p, and every other value draws on g_f. On return, CurrentY is left on the
    ''' last row's text line, not below the table, so a caller printing more must advance it first.
    ''' </summary>
    Sub Print_5H(ByRef imgprt As String)
        Dim KomeWidth As Double
        Dim KomeSize As Double
        Dim buff As String
        Dim varPrintTarget As Object
        Dim accummax_a As Short
        ' Disposed at the end of the routine. An exception before that point leaves it undisposed.
        Dim pen As Pen = New Pen(Brushes.Black)  '1
        Dim capsize As SizeF = New SizeF  '座標変換後の文字列の全体の大きさ
        Dim Lx As Integer  '開始位置
        Dim Ly As Integer
        Dim x2 As Integer  '終了位置
        Dim y2 As Integer
        Dim stblAW As String
        Dim pos As Double
        Dim accputY2 As Double

        If imgprt = "Printer" Then  'プリンターに出力へ切り替え-----------
            varPrintTarget = g_p '出力の変更
        Else  'フォームに表示するよう切り替え-------------------
            varPrintTarget = g_f '出力の変更
        End If

        With varPrintTarget.Graphics
            ' The height of one full-width character in drwFont12 is the line unit. Every vertical
            ' step and the table height are multiples of it.
            capsize = .MeasureString("あ", drwFont12)  '1行の高さ取得
            KomeWidth = capsize.Width
            KomeSize = capsize.Height

            '----ビームの断面諸量----->>>
            pos = CurrentY
            '外枠
            Lx = FILOPEN.LMARGIN + 1 * Prt.unit
            Ly = pos
            ' DrawRectangle takes a width and height, not an end point, so x2 and y2 are sizes
            ' here. The separate lines below instead use x2 = Lx + 18 units.
            x2 = 18 * Prt.unit
            ' The 8.5-line frame covers the header (0.1 + 1.1 lines) plus six rows spaced 1.2
            ' lines apart.
            y2 = 8.5 * KomeSize
            .DrawRectangle(pen, Lx, Ly, x2, y2)

            '縦線
            Lx = FILOPEN.LMARGIN + 11.6 * Prt.unit
            Ly = pos
            x2 = Lx
            y2 = Ly + 8.5 * KomeSize
            .Drawline(pen, Lx, Ly, x2, y2)

            Lx = FILOPEN.LMARGIN + 15.3 * Prt.unit
            Ly = pos
            x2 = Lx
            y2 = Ly + 8.5 * KomeSize
            .Drawline(pen, Lx, Ly, x2, y2)

            ' The 0.1-line offset keeps the text off the top border. The 1.1-line step then
            ' reaches the header separator, so each band is 1.2 lines tall.
            CurrentY = pos + KomeSize * 0.1
            Call Lprint(imgprt, "断面の諸定数", drwFont12, 4)
            Call Lprint(imgprt, "離間前", drwFont12, 13)
            Call Lprint(imgprt, "離間後", drwFont12, 16.5)
            CurrentY = CurrentY + KomeSize * 1.1

            Lx = FILOPEN.LMARGIN + 1 * Prt.unit
            Ly = CurrentY
            x2 = Lx + 18 * Prt.unit
            y2 = Ly
            .Drawline(pen, Lx, Ly, x2, y2)

            ' ii picks the row. k = 0 prints the label at 1.2 units, and k = 1 and k = 2 print the
            ' before and after values from array element k - 1.
            For ii As Short = 0 To 5

                CurrentY = CurrentY + KomeSize * 0.1

                For k As Short = 0 To 2
                    Select Case ii
                        Case 0
                            If k = 0 Then
                                buff = "断面積　　　　　　　　　　　　Ac    (m^2)"
                                pos = 1.2
                                Call Psisu(imgprt, buff, drwFont12, pos) '項目名
                            Else
                                ' Rows 0 to 2 are formatted with DataFMTH at 12.5 and 16 units.
                                ' Rows 3 to 5 use DataFMTVH, a 13-wide field, placed 0.6 and 0.5
                                ' units further left at 11.9 and 15.5.
                                stblAW = DataFMTH(Gosei.A(k - 1), 6, 10, 5)
                                If k = 1 Then
                                    pos = 12.5
                                Else
                                    pos = 16
                                End If
                                Call Lprint(imgprt, stblAW, drwFont12, pos)
                            End If
                        Case 1
                            If k = 0 Then
                                buff = "断面２次モーメント（水平面内）Ih    (m^4)"
                                pos = 1.2
                                Call Psisu(imgprt, buff, drwFont12, pos) '項目名
                            Else
                                stblAW = DataFMTH(Gosei.IH(k - 1), 4, 8, 5)
                                If k = 1 Then
                                    pos = 12.5
                                Else
                                    pos = 16
                                End If
                                Call Lprint(imgprt, stblAW, drwFont12, pos)
                            End If
                        Case 2
                            If k = 0 Then
                                buff = "断面２次モーメント（鉛直面内）Iv    (m^4)"
                                pos = 1.2
                                Call Psisu(imgprt, buff, drwFont12, pos) '項目名
                            Else
                                stblAW = DataFMTH(Gosei.IV(k - 1), 4, 8, 5)
                                If k = 1 Then
                                    pos = 12.5
                                Else
                                    pos = 16
                                End If
                                Call Lprint(imgprt, stblAW, drwFont12, pos)
                            End If
                        Case 3
                            If k = 0 Then
                                ' Unlike the other labels, this one goes through Lprint, because
                                ' the shared call after End Select prints both label and values
                                ' for row 3.
                                buff = "等価軸剛性　　　　　　　　　(EA)eq　(kN)"
                                pos = 1.2
                            Else
                                buff = DataFMTVH(Gosei.EA(k - 1), 0, 13, 5)
                                If k = 1 Then
                                    pos = 11.9
                                Else
                                    pos = 15.5
                                End If
                            End If
                            Call Lprint(imgprt, buff, drwFont12, pos) '項目名
                        Case 4
                            If k = 0 Then
                                buff = "等価曲げ剛性（水平面内）　　(EIh)eq (kN･m^2)"
                                pos = 1.2
                                Call Psisu(imgprt, buff, drwFont12, pos) '項目名
                            Else
                                stblAW = DataFMTVH(Gosei.EIh(k - 1), 0, 13, 5)
                                If k = 1 Then
                                    pos = 11.9
                                Else
                                    pos = 15.5
                                End If
                                Call Lprint(imgprt, stblAW, drwFont12, pos)
                            End If
                        Case 5
                            If k = 0 Then
                                buff = "等価曲げ剛性（鉛直面内）　　(EIv)eq (kN･m^2)"
                                pos = 1.2
                                Call Psisu(imgprt, buff, drwFont12, pos) '項目名
                            Else
                                stblAW = DataFMTVH(Gosei.EIv(k - 1), 0, 13, 5)
                                If k = 1 Then
                                    pos = 11.9
                                Else
                                    pos = 15.5
                                End If
                                ' The last row's values are printed with Cprint, which takes
                                ' accputY2 as an extra position argument.
                                Call Cprint(imgprt, stblAW, drwFont12, pos, accputY2)
                            End If
                    End Select

                    If k <> 0 Then
                        If accummax_a <> 0 Then
                            ' Appends a power-of-ten suffix at accputY2, with the exponent in the
                            ' smaller drwFont7.
                            Call Cprint(imgprt, "×10", drwFont12, accputY2, accputY2)
                            Call Cprint(imgprt, Trim(Str(accummax_a)), drwFont7, accputY2, accputY2)
                        End If
                    End If
                Next k
                '---区切り線-----
                If ii <> 5 Then
                    CurrentY = CurrentY + KomeSize * 1.1
                    Lx = FILOPEN.LMARGIN + 1 * Prt.unit
                    Ly = CurrentY
                    x2 = Lx + 18 * Prt.unit
                    y2 = Ly
                    .Drawline(pen, Lx, Ly, x2, y2)
                End If

            Next ii
        End With
        pen.Dispose()

    End Sub

End Module
