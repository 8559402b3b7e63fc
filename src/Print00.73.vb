' Prints the section of a free-form report on liquefaction that runs parallel to the pipeline, to
' either the printer surface g_p or the surface g_f. It draws a fixed figure with an explanation
' beside it, the flexible box culvert count, the allowable-displacement series and a verdict.
' Every value comes from Jisin_Renamed(1), Zai, C_Size and Ryucnt, which are filled before the
' call. Layout state lives in the shared CurrentX and CurrentY, which Lprint and Cprint read as
' they place text. A second block, printed only when Ryukato(2) is nonzero, repeats the series for
' an increased count. Option Compare Text makes string comparisons in this file, the "Printer"
' test among them, ignore case.
Option Compare Text

Partial Module Print00

    '=========================================================================
    '   機能　　　：  流動化が生じる場合　フリー入力帳票(A2,A3)[Print_Ryu_h]
    '   返り値　　：  
    '   機能説明　：  帳票を発行する  
    '   備考　　　：  
    '=========================================================================
    Sub Print_Ryu_h(ByRef imgprt As String, ByRef number As Short)
        ' fb is the height of one full-width character in drwFont12. It is the unit for every
        ' vertical step below: 1.2 within a paragraph or formula, and 2 between blocks.
        Dim fa As Double, fb As Double                          'フォントサイズ幅，高さ
        Dim i As Short
        ' CT is late-bound Object, so one With block can draw on either g_p or g_f through their
        ' Graphics member.
        Dim CT As Object
        Dim CurrentY_bf As Double

        Dim L As Short
        Dim mm As Short
        Dim SL As Short
        Dim pe As New Pen(Brushes.Black)
        Dim xp1 As Double
        Dim xp2 As Double
        Dim xp3 As Double

        Dim imag As System.Drawing.Image

        'SizeF構造体を宣言
        Dim sz As New SizeF

        ' Any value other than "Printer" sends the drawing to g_f. The same imgprt string is
        ' passed to every Lprint and Cprint call, so text and image go to the same surface.
        If imgprt = "Printer" Then
            CT = g_p
        Else
            CT = g_f
        End If

        With CT.Graphics

            'MeasureStringメソッドを使用する
            sz = .MeasureString("あ", drwFont12)

            '文字列の幅を取得
            fa = sz.Width
            '文字列の高さを取得 
            fb = sz.Height

            '表題
            Lprint(imgprt, " " & Trim(Str(number)) & "-2 管路に平行に流動化が生じる場合", drwFont12)
            CurrentY = CurrentY + fb * 2

            L = 1
            ' xp1 is the figure's left edge, 3.5 Prt.unit in from LMARGIN. CInt rounds it when it
            ' is copied to CurrentX.
            xp1 = LMARGIN + 3.5 * Prt.unit
            ' CurrentY_bf keeps the row just below the title, so the explanation can later be
            ' printed beside the figure instead of under it.
            CurrentY_bf = CurrentY

            CurrentX = CInt(xp1)
            CurrentY = CurrentY + fb * 2


            ' The bitmap path is fixed relative to the application folder and does not depend on
            ' number, so every call draws the same figure.
            imag = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\15－2 管路に平行に流動化が生じる場合.bmp")

            ' The image is drawn at its own pixel size, two line heights below the saved row.
            .DrawImage(imag, CurrentX, CurrentY, imag.Width, imag.Height)
            ' Disposing right after DrawImage releases the loaded bitmap. What was already drawn
            ' stays on the surface.
            imag.Dispose()

            ' Restoring CurrentY puts the four explanation lines at column 11, beside the figure
            ' and level with the saved row.
            CurrentY = CurrentY_bf

            Lprint(imgprt, "図のような変位に対し、各ボックス", drwFont12, 11)
            CurrentY = CurrentY + fb * 1.2
            Lprint(imgprt, "カルバートの継手の変位が許容内に", drwFont12, 11)
            CurrentY = CurrentY + fb * 1.2
            Lprint(imgprt, "納まるよう可とうボックスカルバー", drwFont12, 11)
            CurrentY = CurrentY + fb * 1.2
            Lprint(imgprt, "トを設置する。", drwFont12, 11)
            CurrentY = CurrentY + fb * 1.2

            ' The gap after the explanation is a fixed five line heights and is not taken from
            ' imag.Height. Where section (1) starts therefore depends on the figure fitting in
            ' that space.
            CurrentY = CurrentY + fb * 5


            Lprint(imgprt, "  (1) 可とうボックスカルバート個数の算定", drwFont12)
            CurrentY = CurrentY + fb * 2
            Lprint(imgprt, "ｎ＝ＬＬ／Ｌs", drwFont12, 4)

            CurrentY = CurrentY + fb * 1.2
            ' Shows the division of Zai.Rlen by Zai.Tugite. The count on the next line is read
            ' from Ryukato(0), not computed here, so the quotient and the count agree only if the
            ' caller filled them consistently.
            Lprint(imgprt, "＝" & DataFMT(Zai.Rlen, 3, 8, 5) & "／" & DataFMT(Zai.Tugite, 2, 6, 5), drwFont12, 4.5)
            CurrentY = CurrentY + fb * 1.2
            Lprint(imgprt, "＝" & Trim(Str(Jisin_Renamed(L).Ryukato(0))) & "　箇所　[少数点以下を切り上げて１プラスする。]", drwFont12, 4.5)
            CurrentY = CurrentY + fb * 2

            Lprint(imgprt, "  (2) 許容変位量の算定", drwFont12)
            CurrentY = CurrentY + fb * 2

            ' The parity of the count picks the template. Even counts use whole multiples of θ;
            ' odd counts use the half-step angles θ/2, θ+θ/2, 2θ+θ/2 and so on.
            If Jisin_Renamed(L).Ryukato(0) Mod 2 = 0 Then '偶数
                Lprint(imgprt, "δa＝Ｌs×（tanθ＋tan2θ＋tan3θ＋……", drwFont12, 3)
                CurrentY = CurrentY + fb * 1.2
                Lprint(imgprt, "＋tan3θ＋tan2θ＋tanθ）", drwFont12, 10)
            Else
                Lprint(imgprt, "δa＝Ｌs×{tanθ/2＋tan(θ+θ/2)＋tan(2θ+θ/2)＋……", drwFont12, 3)
                CurrentY = CurrentY + fb * 1.2
                Lprint(imgprt, "＋tan(2θ+θ/2)＋tan(θ+θ/2)＋tanθ/2｝", drwFont12, 10)
            End If
            CurrentY = CurrentY + fb * 1.2

            ' SL is the number of tan terms written out. For even n it is Int((n−1)/2), so n=8
            ' gives 3. For odd n it is (n−1)/2, so n=7 gives 3.
            SL = Int((Jisin_Renamed(L).Ryukato(0) - 1) / 2)

            ' mm is the number of terms that mirror on each side of the symmetric series. When SL
            ' is odd, the ascending loop writes mm+1 terms so the middle term appears once; when
            ' SL is even, both halves have mm. For n=7 (SL=3, mm=1) the output is
            ' tan(θ/2)＋tan(θ+θ/2)＋tan(θ/2).
            mm = Fix(SL / 2)


            If Jisin_Renamed(L).Ryukato(0) Mod 2 = 1 Then '奇数

                ' This call starts at column 4.7 and hands xp2 on. Every later Cprint continues
                ' from xp2, so the pieces sit end to end. xp3 keeps the position just after the
                ' opening brace as the indent for wrapped lines.
                Cprint(imgprt, "＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "×{", drwFont12, 4.7, xp2)
                xp3 = xp2

                If SL Mod 2 = 1 Then
                    For i = 1 To mm + 1
                        If i > 1 Then 'はじめでない場合は「+」
                            Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                        ' Odd-branch term i is tan((i−1)×θ+θ/2), with θ printed from T_a(1). i=1
                        ' gives tan(θ/2), i=2 gives tan(θ+θ/2) with no multiplier, and i=3 gives
                        ' tan(2×θ+θ/2).
                        If i > 2 Then
                            Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                        End If
                        If i > 1 Then
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                        ' The wrap test runs after each complete term, so a term is never split.
                        ' Past 16 Prt.unit, the row advances, a blank is printed at column 7, and
                        ' xp2 returns to the indent xp3.
                        If CurrentX > Prt.unit * 16 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If
                    Next i
                Else
                    For i = 1 To mm
                        If i > 1 Then 'はじめでない場合は「+」
                            Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                        If i > 2 Then
                            Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                        End If
                        If i > 1 Then
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                        If CurrentX > Prt.unit * 16 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If

                    Next i
                End If

                ' The descending loop writes the first mm terms again in reverse order, each with
                ' a leading "＋". With mm=0, as for n=3, it writes nothing and only the single
                ' ascending term appears.
                For i = mm To 1 Step -1
                    Cprint(imgprt, "＋tan(", drwFont12, xp2, xp2)
                    If i > 2 Then
                        Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                    End If
                    If i > 1 Then
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                    End If
                    Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                    ' The i<>1 condition keeps the last term on the same row as the closing brace
                    ' printed after the loop.
                    If CurrentX > Prt.unit * 16 And i <> 1 Then
                        CurrentY = CurrentY + fb * 1.2
                        Lprint(imgprt, " ", drwFont12, 7)
                        xp2 = xp3
                    End If
                Next i
                Cprint(imgprt, "｝", drwFont12, xp2, xp2)
            Else  '偶数

                Cprint(imgprt, "＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "×（", drwFont12, 4.7, xp2)
                xp3 = xp2

                If SL Mod 2 = 1 Then
                    For i = 1 To mm + 1
                        If i > 1 Then 'はじめでない場合は「+」
                            Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                        If i > 1 Then
                            ' Even-branch term i is tan(i×θ), with θ printed from T_a(0), and i=1
                            ' has no multiplier. So n=8 (SL=3, mm=1) prints
                            ' tan(θ)＋tan(2×θ)＋tan(θ), and n=4 (SL=1, mm=0) prints tan(θ) alone.
                            Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                        If CurrentX > Prt.unit * 16 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If
                    Next i
                Else
                    For i = 1 To mm
                        If i > 1 Then 'はじめでない場合は「+」
                            Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                        If i > 1 Then
                            Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                        If CurrentX > Prt.unit * 16 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If
                    Next i
                End If

                ' The mirror half of the even series uses the same i×θ form, in reverse order,
                ' down to tan(θ).
                For i = mm To 1 Step -1
                    Cprint(imgprt, "＋tan(", drwFont12, xp2, xp2)
                    If i > 1 Then
                        Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                    End If
                    Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                    If CurrentX > Prt.unit * 16 And i <> 1 Then
                        CurrentY = CurrentY + fb * 1.2
                        Lprint(imgprt, " ", drwFont12, 7)
                        xp2 = xp3
                    End If
                Next i

                Cprint(imgprt, "）", drwFont12, xp2, xp2)

            End If

            ' The evaluated result goes one row below the closing bracket, whichever row the
            ' series ended on after wrapping.
            CurrentY = CurrentY + fb * 1.2

            ' The result shown is the stored δRyua(0), not a sum formed here from the terms drawn
            ' above.
            Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(L).δRyua(0), 3, 7, 5), drwFont12, 4.7)

            CurrentY = CurrentY + fb * 2

            Cprint(imgprt, "従って　δ＝" & DataFMT(Jisin_Renamed(L).δRyu, 3, 7, 5) & " m ", drwFont12, 3, xp2)
            ' The sign comes from the flags smax_Out(0)=1 or a nonzero Ryukato(2), not from a
            ' numeric comparison of δRyu with δRyua(0). The same condition picks the verdict text
            ' below, so the sign and the verdict always match.
            If Jisin_Renamed(L).smax_Out(0) = 1 Or Jisin_Renamed(L).Ryukato(2) <> 0 Then
                Cprint(imgprt, "≧", drwFont12, xp2, xp2)
            Else
                Cprint(imgprt, "＜", drwFont12, xp2, xp2)
            End If

            Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(L).δRyua(0), 3, 7, 5) & " m", drwFont12, xp2, xp2)

            If Jisin_Renamed(L).smax_Out(0) = 1 Or Jisin_Renamed(L).Ryukato(2) <> 0 Then
                Cprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, xp2, xp2)
            Else
                Cprint(imgprt, "となり、安全である。", drwFont12, xp2, xp2)
            End If

            CurrentY = CurrentY + fb * 2

            ' A nonzero Ryukato(2) holds the increased count. This block prints that count and
            ' then repeats the series and comparison with it, using δRyua(2).
            If Jisin_Renamed(L).Ryukato(2) <> 0 Then

                Lprint(imgprt, "検討結果が安全でない為、可とうボックスカルバート個数を増加して対応する。", drwFont12, 3)
                CurrentY = CurrentY + fb * 2
                Lprint(imgprt, "ｎ＝" & Trim(Str(Jisin_Renamed(L).Ryukato(2))) & "　箇所", drwFont12, 5)
                CurrentY = CurrentY + fb * 2

                ' SL and mm are recomputed from Ryukato(2), overwriting the values used for the
                ' first series; the term layout follows the same parity rules.
                SL = Int((Jisin_Renamed(L).Ryukato(2) - 1) / 2)

                mm = Fix(SL / 2)


                If Jisin_Renamed(L).Ryukato(2) Mod 2 = 1 Then '奇数

                    ' The multiplier shown is Zai.Tugite − C_Size.L × Ryucnt + 1, not Zai.Tugite
                    ' alone. For example, Tugite 10, C_Size.L 2 and Ryucnt 1 print 9.
                    Cprint(imgprt, "δa＝" & DataFMT(Zai.Tugite - C_Size.L * Ryucnt + 1, 2, 6, 5) & "×{", drwFont12, 4.5, xp2)

                    ' xp3 is reset because this series starts at column 4.5 after "δa＝", so
                    ' wrapped rows indent to a different position than in the first series.
                    xp3 = xp2
                    If SL Mod 2 = 1 Then
                        For i = 1 To mm + 1
                            If i > 1 Then 'はじめでない場合は「+」
                                Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                            If i > 2 Then
                                Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                            End If
                            If i > 1 Then
                                Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + fb * 1.2
                                Lprint(imgprt, " ", drwFont12, 7)
                                xp2 = xp3
                            End If
                        Next i
                    Else
                        For i = 1 To mm
                            If i > 1 Then 'はじめでない場合は「+」
                                Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                            If i > 2 Then
                                Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                            End If
                            If i > 1 Then
                                Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + fb * 1.2
                                Lprint(imgprt, " ", drwFont12, 7)
                                xp2 = xp3
                            End If
                        Next i
                    End If

                    For i = mm To 1 Step -1
                        Cprint(imgprt, "＋tan(", drwFont12, xp2, xp2)
                        If i > 2 Then
                            Cprint(imgprt, Trim(Str(i - 1)) & "×", drwFont12, xp2, xp2)
                        End If
                        If i > 1 Then
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "＋", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(1), 3, 5, 5) & "/2)", drwFont12, xp2, xp2)
                        If CurrentX > Prt.unit * 16 And i <> 1 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If
                    Next i
                    Cprint(imgprt, "｝", drwFont12, xp2, xp2)
                Else  '偶数

                    ' The even case takes its multiplier from the same expression and prints its
                    ' terms from T_a(0), as in the first even series.
                    Cprint(imgprt, "δa＝" & DataFMT(Zai.Tugite - C_Size.L * Ryucnt + 1, 2, 6, 5) & "×（", drwFont12, 4.5, xp2)

                    xp3 = xp2
                    If SL Mod 2 = 1 Then
                        For i = 1 To mm + 1
                            If i > 1 Then 'はじめでない場合は「+」
                                Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                            If i > 1 Then
                                Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + fb * 1.2
                                Lprint(imgprt, " ", drwFont12, 7)
                                xp2 = xp3
                            End If
                        Next i
                    Else
                        For i = 1 To mm
                            If i > 1 Then 'はじめでない場合は「+」
                                Cprint(imgprt, "＋", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, "tan(", drwFont12, xp2, xp2)
                            If i > 1 Then
                                Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                            End If
                            Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                            If CurrentX > Prt.unit * 16 Then
                                CurrentY = CurrentY + fb * 1.2
                                Lprint(imgprt, " ", drwFont12, 7)
                                xp2 = xp3
                            End If
                        Next i
                    End If

                    For i = mm To 1 Step -1
                        Cprint(imgprt, "＋tan(", drwFont12, xp2, xp2)
                        If i > 1 Then
                            Cprint(imgprt, Trim(Str(i)) & "×", drwFont12, xp2, xp2)
                        End If
                        Cprint(imgprt, DataFMT(Jisin_Renamed(L).T_a(0), 3, 5, 5) & ")", drwFont12, xp2, xp2)
                        If CurrentX > Prt.unit * 16 And i <> 1 Then
                            CurrentY = CurrentY + fb * 1.2
                            Lprint(imgprt, " ", drwFont12, 7)
                            xp2 = xp3
                        End If
                    Next i

                    Cprint(imgprt, "）", drwFont12, xp2, xp2)

                End If

                CurrentY = CurrentY + fb * 1.2

                ' The evaluated value is the stored δRyua(2), printed at column 6.
                Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(L).δRyua(2), 3, 7, 5), drwFont12, 6)

                CurrentY = CurrentY + fb * 2

                ' The comparison line starts at column 4, one step right of the column used in the
                ' first comparison.
                Cprint(imgprt, "従って　δ＝" & DataFMT(Jisin_Renamed(L).δRyu, 3, 7, 5) & " m ", drwFont12, 4, xp2)
                ' The sign compares δ with the increased count's δa(2); the count was raised until
                ' δ no longer exceeded it.
                If Jisin_Renamed(L).δRyu > Jisin_Renamed(L).δRyua(2) Then
                    Cprint(imgprt, "≧", drwFont12, xp2, xp2)
                Else
                    Cprint(imgprt, "＜", drwFont12, xp2, xp2)
                End If

                Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(L).δRyua(2), 3, 7, 5) & " m", drwFont12, xp2, xp2)

                ' The verdict text in this branch is fixed; only the comparison sign above depends
                ' on δ and δa(2).
                Cprint(imgprt, "となり、安全である。", drwFont12, xp2, xp2)
                CurrentY = CurrentY + fb * 2
                ' The spacing line shows Zai.Rlen divided by the increased count minus one. The
                ' value after "＝" is the stored Ryukan, not the result of that division.
                Lprint(imgprt, "その場合、継ぎ手間隔を　" & DataFMT(Zai.Rlen, 3, 8, 5) & "／（" & Trim(Str(Jisin_Renamed(L).Ryukato(2))) & "－1）＝" & DataFMT(Jisin_Renamed(L).Ryukan, 3, 7, 5) & " m 以下とする。", drwFont12, 4)

            End If

        End With
        pe.Dispose()


    End Sub

End Module
