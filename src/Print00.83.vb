' Draws two report pages on countermeasures for liquefied ground, onto either the printer or the
' file graphics surface. Both routines measure one full-width character in drwFont12 to get a line
' height h, then lay text out downward by adding multiples of h to the shared CurrentY between
' Lprint, Cprint and image calls, starting from whatever CurrentY holds on entry. Print_L5P writes
' fixed explanatory text and two template images. Print_L6P writes the culvert-count and
' allowable-settlement working for case 1 from values already held in Zai, C_Size and
' Jisin_Renamed.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Module Print00


    ''' <summary>
    ''' Prints the fixed guidance for case 1 (parabolic settlement) and case 2 (stepped settlement),
    ''' with one diagram per case and the symbol legend.
    ''' </summary>
    Public Sub Print_L5P(ByRef imgprt As String)

        Dim g As Object
        Dim pen As New System.Drawing.Pen(Brushes.Black)

        Dim img As System.Drawing.Image

        Dim w, h As Double
        Dim sizeF As New System.Drawing.SizeF

        ' Option Compare Text makes this test ignore case, so "printer" also selects g_p; any
        ' other value, including an empty string, draws to g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        '共通項
        With g.Graphics
            ' h sets the spacing: 1.2h between wrapped lines of one paragraph, 1.8h between items,
            ' and larger gaps such as 2.5h at the end of a section.
            sizeF = .MeasureString("あ", drwFont12)
            w = sizeF.Width
            h = sizeF.Height

            'タイトル
            Lprint(imgprt, "2.液状化地盤の対処", drwFont12, 1)
            CurrentY = CurrentY + h * 1.8

            'タイトル
            Lprint(imgprt, " 2-1 液状化による浮き上がりに対しての対策", drwFont12, 1)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "　ＦＬ≦ 1.0 であり液状化するものと判定されるため、以下の対策をとる必要がある。", drwFont12, 1.5)
            CurrentY = CurrentY + h * 1.8

            'レベル１の場合
            Lprint(imgprt, "   (1) レベル１の場合", drwFont12, 1)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "　浮き上がりを防止するための液状化対策としては、レベル１地震動に対して、液", drwFont12, 2.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, "状化時に発生する過剰間隙水圧を速やかに消散させ、管きょ底面に作用する揚圧力", drwFont12, 2.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, "の低減が期待できる埋戻し材（砕石等）を用いる。", drwFont12, 2.5)
            CurrentY = CurrentY + h * 1.8

            'レベル2の場合
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "　レベル２地震動に対しては、液状化の発生防止方策、被害軽減方策等があり、「下", drwFont12, 2.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, "水道施設の耐震対策指針と解説」 P67 表2-4 液状化対策工法一覧に示す。", drwFont12, 2.5)
            CurrentY = CurrentY + h * 2.5

            'タイトル
            Lprint(imgprt, " 2-2 液状化による沈下に対しての対策", drwFont12, 1)
            CurrentY = CurrentY + h * 1.8

            'ケース１
            Lprint(imgprt, "＜ケース１＞　放物線状に沈下する（一様地盤：特殊人孔間）", drwFont12, 2)
            CurrentY = CurrentY + h * 1.8

            ' The image is drawn at its own pixel size at the current position, and CurrentY then
            ' moves past its height plus one line so the caption clears it.
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\" & "継ぎ手構造管路の管軸方向への挙動1.bmp")
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)

            CurrentY = CurrentY + img.Height + h * 1
            ' Disposed once drawn, because img is reassigned for the second diagram.
            img.Dispose()

            Lprint(imgprt, "継ぎ手構造管路の管軸方向への挙動", drwFont12, 6.5)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "許容沈下量の算定", drwFont12, 8.5)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "δa＝Ｌs×（tanθ＋tan2θ＋tan3θ＋……＋tan3θ＋tan2θ＋tanθ）", drwFont12, 4)
            CurrentY = CurrentY + h * 1.8

            'ケース2
            Lprint(imgprt, "＜ケース２＞　落差状に沈下する（地盤変化部：ボーリング間）", drwFont12, 2)
            CurrentY = CurrentY + h * 1.8

            ' The case 2 diagram follows the same load, draw, advance and dispose steps as the
            ' case 1 image.
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\" & "液状化地盤の対処_CASE2-1.gif")
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)

            CurrentY = CurrentY + img.Height + h * 1
            img.Dispose()

            Lprint(imgprt, "許容沈下量の算定", drwFont12, 8.5)
            CurrentY = CurrentY + h * 1.8

            Lprint(imgprt, "δa＝Ｌs×（tanθ＋tan2θ＋tan3θ＋……  ）", drwFont12, 4)
            CurrentY = CurrentY + h * 1.8

            ' No CurrentY step follows "ここに", so the first legend entry prints on the same line
            ' and only its column differs.
            Lprint(imgprt, "ここに", drwFont12, 4)
            Lprint(imgprt, "δa；許容沈下量", drwFont12, 5.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, " ｎ；可とうボックスカルバートの設置箇所数", drwFont12, 5.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, " θ；可とう許容回転角度 (rad)", drwFont12, 5.5)
            CurrentY = CurrentY + h * 1.2

            Lprint(imgprt, "Ｌs；可とうボックスカルバート設定間隔 (m) ", drwFont12, 5.5)
        End With
        pen.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the worked case 1 calculation: the culvert count, then θ and the allowable settlement
    ''' δa for each seismic level in turn.
    ''' </summary>
    Public Sub Print_L6P(ByRef imgprt As String)

        Dim g As Object
        Dim pen As New System.Drawing.Pen(Brushes.Black)

        Dim K, M As Int16 '計算に使う数
        Dim xPos As Double
        Dim nExp As Int16
        '----- 奇数の場合の変数 -----
        Dim n1, n2, n3 As Int16
        Dim w, h As Double
        Dim sizeF As New System.Drawing.SizeF

        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        '共通項
        With g.Graphics
            sizeF = .MeasureString("あ", drwFont12)
            w = sizeF.Width
            h = sizeF.Height

            '土かぶり CaseA 
            If Liquidlist(0) = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then
                Lprint(imgprt, "＜ケース１＞　放物線状に沈下する（一様地盤：特殊人孔間）：２Ｌ＝" & DataFMT(Zai.Mlen, 2, 6, 5) & "ｍ", drwFont12, 1)
                CurrentY = CurrentY + h * 2

                Lprint(imgprt, "   (1) 可とうボックスカルバート個数の算定", drwFont12, 1)
                CurrentY = CurrentY + h * 2

                Lprint(imgprt, "ｎ＝2Ｌ／Ｌs", drwFont12, 3)
                CurrentY = CurrentY + h * 1.2

                Lprint(imgprt, "＝" & DataFMT(Zai.Mlen, 2, 6, 5) & "／" & DataFMT(Zai.Tugite, 2, 6, 5), drwFont12, 3.5)
                CurrentY = CurrentY + h * 1.2

                ' The count comes from Zai.N_l(0) and is only printed here. The bracketed note
                ' describes how the stored value was rounded.
                Lprint(imgprt, "＝" & Trim(Str(Zai.N_l(0))) & "　箇所　[少数点以下を切り上げて１プラスする。]", drwFont12, 3.5)

                CurrentY = CurrentY + h * 3

                Lprint(imgprt, "   (2) 許容沈下量の算定", drwFont12, 1)

                ' One pass per level. Level sub-headings appear only when LevelFlag is 2, so with
                ' LevelFlag 1 the single pass prints without a heading.
                For M = 0 To LevelFlag - 1
                    If LevelFlag = 2 Then
                        If M = 0 Then
                            CurrentY = CurrentY + h * 2
                            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
                        Else
                            CurrentY = CurrentY + h * 2
                            Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)
                        End If
                    End If

                    CurrentY = CurrentY + h * 2
                    ' θ = 2·sin⁻¹(ua/2h) is assembled piece by piece along one line, with xPos
                    ' passed twice so each piece continues from where the previous one ended.
                    Cprint(imgprt, "θ＝2･sin", drwFont12, 3, xPos)
                    ' Raising by 0.2h and lowering back sets the smaller "-1" as a superscript
                    ' without changing the baseline.
                    CurrentY = CurrentY - h * 0.2
                    Cprint(imgprt, "-1", drwFont9, xPos, xPos)
                    CurrentY = CurrentY + h * 0.2
                    Cprint(imgprt, "（", drwFont12, xPos, xPos)
                    LineLen2(imgprt, "（", drwFont12, 6, 0.8)
                    ' For the fraction, the text rises 0.6h for the numerator, drops 1.2h for the
                    ' denominator, then rises 0.6h again, so the net change is zero. xPos then
                    ' skips 0.8 across the fraction's width.
                    CurrentY = CurrentY - h * 0.6
                    Lprint(imgprt, "ｕa", drwFont12, 6)
                    CurrentY = CurrentY + h * 1.2
                    Lprint(imgprt, "2ｈ", drwFont12, 6.1)
                    CurrentY = CurrentY - h * 0.6
                    xPos = xPos + 0.8
                    Cprint(imgprt, "）＝2･sin", drwFont12, xPos, xPos)
                    CurrentY = CurrentY - h * 0.2
                    Cprint(imgprt, "-1", drwFont9, xPos, xPos)
                    CurrentY = CurrentY + h * 0.2
                    ' Substituted values: Zai.Ua(M) is divided by 1000 before display. DataF_10
                    ' returns the θ mantissa for T_a(1) and sets nExp.
                    Cprint(imgprt, "（" & DataFMT(Zai.Ua(M) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）＝" & DataFMT(DataF_10(Jisin_Renamed(M).T_a(1), nExp), 3, 6, 5), drwFont12, xPos, xPos)
                    ' A nonzero exponent is drawn as a power of ten, and the 0.3 shift leaves room
                    ' for it before " rad".
                    If nExp <> 0 Then
                        Data10_Str(imgprt, nExp, xPos)
                        xPos = xPos + 0.3
                    End If
                    Cprint(imgprt, " rad", drwFont12, xPos, xPos)

                    CurrentY = CurrentY + h * 2

                    ' The parity of the culvert count picks the general form: whole multiples of θ
                    ' for an even count, half-angle terms for an odd count.
                    If Zai.N_l(0) Mod 2 = 0 Then
                        Lprint(imgprt, "δa＝Ｌs×（tanθ＋tan2θ＋tan3θ＋……", drwFont12, 3)
                        CurrentY = CurrentY + h * 1.2
                        Lprint(imgprt, "＋tan3θ＋tan2θ＋tanθ）", drwFont12, 10)
                    Else
                        Lprint(imgprt, "δa＝Ｌs×{tanθ/2＋tan(θ+θ/2)＋tan(2θ+θ/2)＋……", drwFont12, 3)
                        CurrentY = CurrentY + h * 1.2
                        Lprint(imgprt, "＋tan(2θ+θ/2)＋tan(θ+θ/2)＋tanθ/2｝", drwFont12, 10)
                    End If

                    CurrentY = CurrentY + h * 1.2

                    ' Term counts. For N_l(0)=7, n2=3 and n3=1, and n2 is odd, so n1=2. For 9,
                    ' n2=4 and n3=2, so n1=2. For 6, n2=2 and n3=1.
                    n2 = Int((Zai.N_l(0) - 1) / 2)
                    n3 = Fix(n2 / 2)

                    If n2 Mod 2 = 1 Then
                        n1 = n3 + 1
                    Else
                        n1 = n3
                    End If

                    ' For an odd count, n1 rising terms are followed by n3 falling terms. With 7
                    ' this gives tan(θ/2)+tan(θ+θ/2)+tan(θ/2), and with 9 it gives four terms.
                    If Zai.N_l(0) Mod 2 = 1 Then
                        Cprint(imgprt, "＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "×｛", drwFont12, 3.7, xPos)

                        For K = 1 To n1
                            If K > 1 Then
                                Cprint(imgprt, "＋", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xPos, xPos)
                            ' Term K shows (K-1)×θ+θ/2. The multiplier is omitted for K=2, and the
                            ' whole-θ part is omitted for K=1.
                            If K > 2 Then
                                Cprint(imgprt, Trim(Str(K - 1)) & "×", drwFont12, xPos, xPos)
                            End If
                            If K > 1 Then
                                Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & "＋", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & "/2)", drwFont12, xPos, xPos)

                            ' Once the line passes 16 units, CurrentY moves down 3.2h and a blank
                            ' is printed at column 3.7 before the series continues.
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + h * 2
                                CurrentY = CurrentY + h * 1.2
                                Lprint(imgprt, " ", drwFont12, 3.7)
                            End If
                        Next

                        ' The falling terms mirror the rising ones in reverse order, which makes
                        ' the series symmetric.
                        For K = n3 To 1 Step -1
                            Cprint(imgprt, "＋tan(", drwFont12, xPos, xPos)
                            If K > 2 Then
                                Cprint(imgprt, Trim(Str(K - 1)) & "×", drwFont12, xPos, xPos)
                            End If
                            If K > 1 Then
                                Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & "＋", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & "/2)", drwFont12, xPos, xPos)
                            ' No wrap is made after the last term (K=1), so the closing brace
                            ' stays on the same line.
                            If CurrentX > Prt.unit * 16 And K <> 1 Then
                                CurrentY = CurrentY + h * 2
                                CurrentY = CurrentY + h * 1.2
                                Lprint(imgprt, " ", drwFont12, 3.7)
                            End If
                        Next
                        Cprint(imgprt, "｝", drwFont12, xPos, xPos)

                    Else
                        ' For an even count, n3+1 rising terms are followed by n3 falling terms.
                        ' With 6 this gives tanθ+tan(2×θ)+tanθ.
                        Cprint(imgprt, "＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "×（", drwFont12, 3.7, xPos)

                        For K = 1 To n3 + 1
                            If K > 1 Then
                                Cprint(imgprt, "＋", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xPos, xPos)
                            If K > 1 Then
                                Cprint(imgprt, Trim(Str(K)) & "×", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & ")", drwFont12, xPos, xPos)
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + h * 2
                                CurrentY = CurrentY + h * 1.2
                                Lprint(imgprt, " ", drwFont12, 3.7)
                            End If
                        Next
                        For K = n3 To 1 Step -1
                            Cprint(imgprt, "＋tan(", drwFont12, xPos, xPos)
                            If K > 1 Then
                                Cprint(imgprt, Trim(Str(K)) & "×", drwFont12, xPos, xPos)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(M).T_a(1), 3, 5, 5) & ")", drwFont12, xPos, xPos)
                            If CurrentX > Prt.unit * 16 And K <> 1 Then
                                CurrentY = CurrentY + h * 2
                                CurrentY = CurrentY + h * 1.2
                                Lprint(imgprt, " ", drwFont12, 3.7)
                            End If
                        Next

                        Cprint(imgprt, "）", drwFont12, xPos, xPos)
                    End If

                    CurrentY = CurrentY + h * 1.2
                    ' The printed result is read from δsmaxa(0) and is not computed from the
                    ' series shown above.
                    Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(M).δsmaxa(0), 3, 6, 5) & " m", drwFont12, 3.7)
                Next
            End If

            ' This gap is added whether or not the case 1 section was printed.
            CurrentY = CurrentY + h * 3
        End With
        pen.Dispose()

    End Sub

End Module
