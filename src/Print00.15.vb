' Prints the vertical-direction part of the section calculation: it derives the neutral axis depth
' Xv and the second moment of area Ie for two cases, top slab in compression and bottom slab in
' compression. For each case it prints the balance equation term by term, then the quadratic with
' its root, then the Print_4H table. It finishes with the case selected by SpS(1).flag. Layout
' depends on the shared CurrentY cursor, which every step advances by multiples of one text line
' height.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
    '印刷用************************************************************************************************
    '	機能:断面力作成
    '	返り値:なし
    'Print_13_4()を参考に作る
    '***************************************************************************************************
    Public Sub Print_12P(ByRef imgprt As String)
        Dim i As Short
        Dim Free, Height As Double
        Dim Offset As Double
        Dim Fml As String
        Dim Mxi, Fmn As Short
        Dim Mxs As Short
        Dim Dc As Object
        Dim Gr As Object
        Dim Size As New SizeF

        Mxs = 1
        ' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
        ' the printer surface g_p; any other value draws on g_f.
        If imgprt = "Printer" Then
            Dc = g_p
        Else
            Dc = g_f 'KENSAKU SYUSEI
        End If
        Gr = Dc.Graphics
        ' The height of one full-width character in drwFont12 is the line unit for all later
        ' spacing, so changing the font rescales every gap.
        Size = Gr.MeasureString("あ", drwFont12) 'KENSAKU SYUSEI
        Free = Size.Width 'フリースペース
        Height = Size.Height
        '計算式 1
        Call Lprint(imgprt, "    2) 鉛直方向", drwFont12, 1.0#) 'KENSAKU SYUSEI

        ' Each gap is a multiple of that line height, rounded to an integer; 1.5 gives a wider gap
        ' before a new block and 1.0 starts the next line.
        CurrentY = CInt(CurrentY + Height * 1.5)
        Call Lprint(imgprt, "　水平方向と同様に、図 5-1 鋼材配置より圧縮縁から中立軸 Ｘvを求めると、", drwFont12, 2.5) 'KENSAKU SYUSEI 2011/11/08
        CurrentY = CInt(CurrentY + Height * 1.0#)
        Call Lprint(imgprt, "下記式が導かれ", drwFont12, 2.5) 'KENSAKU SYUSEI 2011/11/08

        '頂版と底版(J5 = 0.スチールが圧縮=上側 　J5=1..コンクリが圧縮　=下側 )　計算2ケース用に
        For i = 1 To 2
            CurrentY = CInt(CurrentY + Height * 1.5)
            If i = 1 Then
                Call Lprint(imgprt, "     ① 頂版が圧縮側の場合", drwFont12, 1.0#) 'KENSAKU SYUSEI 2011/11/08
            Else
                Call Lprint(imgprt, "     ② 底版が圧縮側の場合", drwFont12, 1.0#) 'KENSAKU SYUSEI 2011/11/08
            End If
            CurrentY = CInt(CurrentY + Height * 1.0#)
            ' The same text is printed and then kept in Fml. Fmn is read after DataF_10 runs and
            ' decides whether a power-of-ten part is drawn at column 8.6.
            Call Lprint(imgprt, DataFMT(C_Size.Bo, 3, 6, 5) & "Ｘ・(Ｘ－Ｘ／2）＝" & DataFMT(DataF_10(PC_def.Ep * 1000, Fmn), 1, 4, 5), drwFont12, 2.5) 'KENSAKU SYUSEI mm->m
            Fml = DataFMT(C_Size.Bo, 3, 6, 5) & "Ｘ・(Ｘ－Ｘ／2）＝" & DataFMT(DataF_10(PC_def.Ep * 1000, Fmn), 1, 4, 5)
            If Fmn <> 0 Then
                Call Data10_Str2(imgprt, Fml, Fmn, 8.6#)
            End If

            ' From here on, Fml always holds the fragment just printed, and each Lprint2 call
            ' receives it together with the next fragment. Every call must therefore be followed
            ' by updating Fml, or the next fragment gets the wrong predecessor.
            Fml = CStr(Fmn)
            Call Lprint2(imgprt, Fml, "／(", drwFont12, drwFont12) 'KENSAKU SYUSEI
            Call Lprint2(imgprt, "／(", DataFMT(DataF_10(Zai.Ec * 1000, Fmn), 2, 4, 5), drwFont12, drwFont12) 'KENSAKU SYUSEI
            Fml = DataFMT(DataF_10(Zai.Ec * 1000, Fmn), 2, 4, 5)
            If Fmn <> 0 Then
                Call Data10_Str2(imgprt, Fml, Fmn, 11.8#)
            End If
            Fml = CStr(Fmn)
            Call Lprint2(imgprt, Fml, ")×｛", drwFont12, drwFont12) 'KENSAKU SYUSEI
            Fml = ")×｛"

            If i = 1 Then
                ' Case ① walks the strands from the last index down to 0 and measures each depth
                ' as Ho minus D. Both cases read SpS(Mxs), which is SpS(1), whatever the value of
                ' i.
                Mxi = SpS(Mxs).Pc_Cnt - 1 '***** - 1 2011/8/23
                '＋ｎ１As１(Ho－ｄ１－Ｘ)+ｎ２As2（Ho-ｄ２－Ｘ)＝0 の式を作る。
                printflag = 0
                Do While Mxi >= 0
                    ' printflag sets the layout. The first term gets no sign, odd counts start a
                    ' new line with "＋" at column 4.0, and even counts add "＋" inline. With four
                    ' strands the output is: term0 / ＋term1 ＋term2 / ＋term3.
                    If printflag = 0 Then
                    ElseIf printflag Mod 2 = 1 Then
                        CurrentY = CInt(CurrentY + Height * 1.0#)
                        Call Cprint(imgprt, "＋", drwFont12, 4.0#, Offset) 'KENSAKU SYUSEI
                        Fml = "＋"

                    Else
                        Call Lprint2(imgprt, Fml, "＋", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "＋"
                    End If
                    If SpS(Mxs).Pc_Cnt <= Mxi Then
                    Else
                        Call Lprint2(imgprt, Fml, Trim(Str(SpS(Mxs).n(Mxi))) + "×", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = Trim(Str(SpS(Mxs).n(Mxi))) + "×"
                    End If
                    Call Lprint2(imgprt, Fml, DataFMT(PC_def.AP / 1000000, 7, 10, 5) + "×(", drwFont12, drwFont12) 'KENSAKU SYUSEI
                    Fml = DataFMT(PC_def.AP / 1000000, 7, 10, 5) + "×("
                    ' The bracket is written so that it reads as depth minus X when the depth is
                    ' at least SpS(1).Kai. For example, with Ho−D = 0.250 and Kai = 0.120 it
                    ' prints "(0.250－Ｘ)". With Ho−D = 0.080 it prints "(Ｘ－0.080)".
                    If C_Size.Ho - SpS(Mxs).D(Mxi) >= SpS(Mxs).Kai Then
                        Call Lprint2(imgprt, Fml, DataFMT(C_Size.Ho - SpS(Mxs).D(Mxi), 3, 8, 5), drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = DataFMT(C_Size.Ho - SpS(Mxs).D(Mxi), 3, 8, 5)
                        Call Lprint2(imgprt, Fml, "－Ｘ)", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "－Ｘ)"
                    Else
                        Call Lprint2(imgprt, Fml, "Ｘ－", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "Ｘ－"
                        Call Lprint2(imgprt, Fml, DataFMT(C_Size.Ho - SpS(Mxs).D(Mxi), 3, 8, 5), drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = DataFMT(C_Size.Ho - SpS(Mxs).D(Mxi), 3, 8, 5)
                        Call Lprint2(imgprt, Fml, ")", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = ")"
                    End If
                    printflag = printflag + 1
                    Mxi = Mxi - 1
                Loop
                '*************************************
            Else
                '＋ｎ１xAs１(Ho－ｄ１－Ｘ)+ｎ２xAs2（Ho-ｄ２－Ｘ)＝0 の式を作る。
                Mxi = 0
                printflag = 0
                ' Case ② walks the strands from index 0 upward and uses D directly, without
                ' subtracting it from Ho.
                Do While Mxi <= SpS(Mxs).Pc_Cnt - 1
                    If printflag = 0 Then
                    ElseIf printflag Mod 2 = 1 Then
                        CurrentY = CInt(CurrentY + Height * 1.0#)
                        Call Cprint(imgprt, "＋", drwFont12, 4.0#, Offset) 'KENSAKU SYUSEI
                        Fml = "＋"
                    Else
                        Call Lprint2(imgprt, Fml, "＋", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "＋"
                    End If
                    If SpS(Mxs).Pc_Cnt > Mxi Then
                        Call Lprint2(imgprt, Fml, Trim(Str(SpS(Mxs).n(Mxi))) + "×", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = Trim(Str(SpS(Mxs).n(Mxi))) + "×"
                    End If
                    Call Lprint2(imgprt, Fml, DataFMT(PC_def.AP / 1000000, 7, 10, 5) + "×(", drwFont12, drwFont12) 'KENSAKU SYUSEI
                    Fml = DataFMT(PC_def.AP / 1000000, 7, 10, 5) + "×("
                    ' The same sign rule applies, comparing the raw depth D with SpS(1).Kai.
                    If SpS(Mxs).D(Mxi) >= SpS(Mxs).Kai Then
                        Call Lprint2(imgprt, Fml, DataFMT(SpS(Mxs).D(Mxi), 3, 8, 5), drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = DataFMT(SpS(Mxs).D(Mxi), 3, 8, 5)
                        Call Lprint2(imgprt, Fml, "－Ｘ)", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "－Ｘ)"
                    Else
                        Call Lprint2(imgprt, Fml, "Ｘ－", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = "Ｘ－"
                        Call Lprint2(imgprt, Fml, DataFMT(SpS(Mxs).D(Mxi), 3, 8, 5), drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = DataFMT(SpS(Mxs).D(Mxi), 3, 8, 5)
                        Call Lprint2(imgprt, Fml, ")", drwFont12, drwFont12) 'KENSAKU SYUSEI
                        Fml = ")"
                    End If
                    printflag = printflag + 1
                    Mxi = Mxi + 1
                Loop
            End If
            ' The closing brace is placed after the last fragment held in Fml, so the equation
            ' continues on the current line.
            Call Lprint2(imgprt, Fml, "｝", drwFont12, drwFont12) 'KENSAKU SYUSEI
            CurrentY = CInt(CurrentY + Height * 1.0#)

            ' The coefficients come from SpS(i), the current case, not from SpS(1). The constant
            ' term is printed after a fixed minus sign, using its absolute value.
            Call Psisu(imgprt, DataFMT(SpS(i).A(0), 3, 6, 5) + "Ｘ^2＋" + DataFMT(SpS(i).A(1), 4, 7, 5) _
               + "Ｘ－" + DataFMT(Math.Abs(SpS(i).A(2)), 4, 7, 5) + "＝0 より Ｘを求めると、", drwFont12, 2.5) 'KENSAKU SYUSEI
            CurrentY = CInt(CurrentY + Height * 1.0#)
            Call Lprint(imgprt, "Ｘv＝" + DataFMT(SpS(i).Kai, 4, 7, 5) + " m となり、", drwFont12, 2.5) 'KENSAKU SYUSEI
            CurrentY = CInt(CurrentY + Height * 1.5#)

            '***
            '断面２次モーメント
            Call Lprint(imgprt, "次に断面２次モーメント Ｉe を求めると、", drwFont12, 2.0#) 'KENSAKU SYUSEI 2011/11/08
            CurrentY = CInt(CurrentY + Height * 1.0#)
            ' Print_4H receives the case number i and prints its own rows between the two CurrentY
            ' steps.
            Call Print_4H(imgprt, i)
            CurrentY = CInt(CurrentY + Height * 0.5#)
            Call Psisu(imgprt, "ｙc＝" + DataFMT(SpS(i).Len_Renamed, 5, 8, 5) + " m" + "  Ｉe＝" + DataFMT(SpS(i).Ie, 5, 8, 5) + " m^4", drwFont12, 4.0#) 'KENSAKU SYUSEI 2011/11/08
            '***

        Next i
        '頂版と底版(J5 = 0.スチールが圧縮=上側 　J5=1..コンクリが圧縮　=下側 )
        CurrentY = CInt(CurrentY + Height * 1.2#)
        ' SpS(1).flag picks which case the rest of the calculation uses. A value of 1 selects ①,
        ' and any other value prints the ② sentence.
        If SpS(1).flag = 1 Then
            Call Lprint(imgprt, "①の頂版のコンクリートを圧縮断面になる方を作用して、以下検討を行う。", drwFont12, 2.0#)
        Else
            Call Lprint(imgprt, "②の底版のコンクリートを圧縮断面になる方を作用して、以下検討を行う。", drwFont12, 2.0#)
        End If

        CurrentY = CInt(CurrentY + Height * 1.2#)
        ' The flag is also used as an index into SpS, so the printed values match the sentence
        ' above only when the flag is 1 or 2.
        Call Psisu(imgprt, "故に、ｙc＝" + DataFMT(SpS(SpS(1).flag).Len_Renamed, 5, 8, 5) + " m" + "  Ｉe＝" + DataFMT(SpS(SpS(1).flag).Ie, 5, 8, 5) + " m^4 となる。", drwFont12, 2.0#) 'KENSAKU SYUSEI 2011/11/08

        ' Only the local reference to the Graphics object is released here. Dc, and the surface it
        ' points to, are left as they are.
        Gr = Nothing

    End Sub
End Module
