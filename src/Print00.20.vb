' Prints the report pages that check whether box-culvert joints open under seismic axial force and
' then introduce that force's calculation. It draws formulas and substituted values onto either
' the printer or the file graphics, chosen by the imgprt string. Both routines move the shared
' CurrentY cursor by multiples of one full-width character's height, so they must be called in
' page order. Print_14P lays out the Ph, Pv, P, P' and Pe derivation and states the verdict from
' the stored N_out flag. Print_15P reads the same flag to decide whether the detailed axial-force
' printout runs before the two printouts that always follow.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Math
Partial Module Print00

    ''' <summary>
    ''' Prints one page. Values are read from shared structures, not computed here, and per-case
    ''' arrays are read at index 0.
    ''' </summary>
    Public Sub Print_14P(ByRef imgprt As String)
        '------------------------------------------------------------------------------------------------------------------------------
        'NO14目次   （１枚印字）
        '------------------------------------------------------------------------------------------------------------------------------
        Dim PenRed As New Pen(Brushes.Black) '目地開きの枠
        Dim g As Object
        Dim p1(4) As Point
        Dim sM As SizeF
        Dim Dim1, DataCha, Dim2 As Double
        Dim pow, i As Short
        Dim len, pai As Double
        Dim l1(5), L2(5) As Double
        sM = New SizeF
        ' Under Option Compare Text the "Printer" test ignores case, and any other value draws
        ' onto g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        With g.Graphics
            ' The width and height of one full-width character in the 12-point font become the
            ' horizontal unit len and the line pitch pai used for every offset below.
            sM = .MeasureString("あ", drwFont12)
            len = sM.Width
            pai = sM.Height

            '表題出力
            Call Lprint(imgprt, "6.地震時の軸力に対する検討", drwFont12, 1.0#)

            CurrentY = CurrentY + pai * 2
            Call Lprint(imgprt, " 6-1 目地の離間有無の判定", drwFont12, 1.0#)

            CurrentY = CurrentY + pai * 2
            Call Lprint(imgprt, "　目開きの照査を要領（案）式（解 2.4.10）を用いて行う。なお、ここでＰ'は、", drwFont12, 2.0#)

            CurrentY = CurrentY + pai * 1.2
            Call Lprint(imgprt, "地震時にボックスカルバートに発生する軸力向引張力で全断面有効（離間前）の", drwFont12, 2.0#)

            CurrentY = CurrentY + pai * 1.2
            Call Lprint(imgprt, "軸剛性により算出する。", drwFont12, 2.0#)

            CurrentY = CurrentY + pai * 2
            ' With LevelFlag 2 the page is labelled as the level 1 ground-motion case, and the
            ' verdict sentences at the end switch wording the same way.
            If LevelFlag = 2 Then
                Call Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1.0#)
            End If
            ' i stays 0, so only the first Jisin_Renamed entry is printed on this page.
            i = 0

            '目地開き計算（上下目地について）
            '①目地面に平行に発生する力（Pｈ）（上下目地の引張力（Ｐｈ～(Ｐｈ上＋Ｐｈ下)／２）

            CurrentY = CurrentY + pai * 2
            ' Dim2 is passed to Cprint and then used as the start column of the next print, so the
            ' pieces of one formula chain along a single row.
            Cprint(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 3.0#, Dim2)
            LineLen2(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 6.4#, 2.0#)
            ' Fraction layout: the numerator is raised 0.6 pitch, the denominator dropped 1.2,
            ' then the cursor goes up 0.6. Since -0.6+1.2-0.6 = 0, CurrentY ends back on the
            ' formula row.
            CurrentY = CurrentY - pai * 0.6
            Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5#)
            CurrentY = CurrentY + pai * 1.2
            Lprint(imgprt, "Ｌ", drwFont12, 7.2#)
            CurrentY = CurrentY - pai * 0.6
            Lprint(imgprt, "・Ｕh", drwFont12, 8.5#)

            CurrentY = CurrentY + pai * 2

            Cprint(imgprt, "　 ＝" + DataFMT(Keisu.α1(0), 4, 7, 5) + "×" + _
                   DataFMT(Keisu.Cx1(0), 4, 7, 5) + "×π×", drwFont12, 3.0#, Dim2)
            ' Ec times 1000 is split by DataF_10 into a printed mantissa and an exponent in pow,
            ' and the power-of-ten suffix is printed only when pow is not zero.
            DataCha = DataF_10(Zai.Ec * 1000, pow)
            Cprint(imgprt, DataFMT(DataCha, 2, 4, 5), drwFont12, Dim2, Dim2)
            If pow <> 0 Then Data10_Str(imgprt, pow, Dim2)
            Lprint(imgprt, "×" + DataFMT(Gosei.A(0), 6, 9, 5) + "×" + _
                   DataFMT(T_data.Uh(0), 4, 6, 5) + "／" + DataFMT(T_data.L, 1, 5, 5), drwFont12, Dim2 + 0.3#)

            CurrentY = CurrentY + pai * 1.2
            Cprint(imgprt, "　 ＝", drwFont12, 3.0#, Dim2)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(i).Ph(0), 0, 8, 5) + " kN", drwFont12, Dim2)
            CurrentY = CurrentY + pai * 2

            Cprint(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 3.0#, Dim2)
            LineLen2(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 6.4#, 2)
            CurrentY = CurrentY - pai * 0.6
            Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5#)
            CurrentY = CurrentY + pai * 1.2
            Lprint(imgprt, "Ｌ", drwFont12, 7.2#)
            CurrentY = CurrentY - pai * 0.6
            ' Pv is printed as a product of two fractions, the second being (Uh+Uv)/2, each laid
            ' out with the same raise, drop, raise offsets.
            Cprint(imgprt, "･", drwFont12, 8.5#, Dim2)

            LineLen2(imgprt, "･", drwFont12, 9.0#, 2.0#)
            CurrentY = CurrentY - pai * 0.6
            Lprint(imgprt, "Ｕh＋Ｕv", drwFont12, 9.1#)
            CurrentY = CurrentY + pai * 1.2
            Lprint(imgprt, "２", drwFont12, 9.7#)
            ' Only one pitch is added here because the bracketed coefficient row and the following
            ' ×(Uh＋Uv)/2 row together form one continued product.
            CurrentY = CurrentY + pai * 1
            Cprint(imgprt, "　 ＝(" + DataFMT(Keisu.α1(0), 4, 7, 5) + "×" + _
                   DataFMT(Keisu.Cx1(0), 4, 7, 5) + "×π×", drwFont12, 3.0#, Dim2)
            DataCha = DataF_10(Zai.Ec * 1000, pow)
            Cprint(imgprt, DataFMT(DataCha, 2, 4, 5), drwFont12, Dim2, Dim2)
            If pow <> 0 Then Data10_Str(imgprt, pow, Dim2)
            Lprint(imgprt, "×" + DataFMT(Gosei.A(0), 6, 9, 5) + "／" + DataFMT(T_data.L, 1, 5, 5) + ")", drwFont12, Dim2 + 0.3#)

            CurrentY = CurrentY + pai * 1.2

            Lprint(imgprt, "×(" + DataFMT(T_data.Uh(0), 4, 6, 5) + "＋" + DataFMT(T_data.Uv(0), 4, 6, 5) + ")／2", drwFont12, 4.0#)


            CurrentY = CurrentY + pai * 1.2
            Cprint(imgprt, "　 ＝", drwFont12, 3.0#, Dim2)
            Lprint(imgprt, DataFMTV(Jisin_Renamed(i).Pv_Renamed(0), 0, 8, 5) + " kN", drwFont12, Dim2)

            CurrentY = CurrentY + pai * 2
            ' Dim1 keeps the row of "P ＝" so the radicand can be printed on that row after the
            ' radical sign is drawn.
            Dim1 = CurrentY
            Cprint(imgprt, "Ｐ ＝", drwFont12, 3.0#, Dim2)
            ' The radical sign is a five-point polyline starting after "P ＝". With len 12 and pai
            ' 16, the X offsets are 24, 25.2, 27.6, 31.2 and 115.2. The Y offsets are 8, 6.4,
            ' 12.8, -3.2 and -3.2. This gives a tick, a dip, a rise above the row and a bar seven
            ' characters long.
            l1(1) = CurrentX + len * 2 'L
            L2(1) = CurrentY + pai * 0.5#
            l1(2) = l1(1) + 0.1 * len
            L2(2) = L2(1) - 0.1 * pai
            l1(3) = l1(2) + 0.2 * len
            L2(3) = L2(2) + 0.4 * pai
            l1(4) = l1(3) + 0.3 * len
            L2(4) = L2(3) - 1.0# * pai
            l1(5) = l1(4) + 7 * len
            L2(5) = L2(4)

            ' The Double coordinates are converted to integer Point values here, so fractional
            ' offsets are rounded.
            p1(0) = New Point(l1(1), L2(1))
            p1(1) = New Point(l1(2), L2(2))
            p1(2) = New Point(l1(3), L2(3))
            p1(3) = New Point(l1(4), L2(4))
            p1(4) = New Point(l1(5), L2(5))
            .DrawLines(PenRed, p1)

            CurrentY = Dim1
            Psisu(imgprt, "２Ｐh^2＋２Ｐv^2", drwFont12, 4.6#)
            CurrentY = CurrentY + pai * 2
            ' The same radical geometry is repeated for the line with substituted values.
            Dim1 = CurrentY
            Cprint(imgprt, "　 ＝", drwFont12, 3.0#, Dim2)
            l1(1) = CurrentX + len * 2 'L
            L2(1) = CurrentY + pai * 0.5#
            l1(2) = l1(1) + 0.1 * len
            L2(2) = L2(1) - 0.1 * pai
            l1(3) = l1(2) + 0.2 * len
            L2(3) = L2(2) + 0.4 * pai
            l1(4) = l1(3) + 0.3 * len
            L2(4) = L2(3) - 1.0# * pai
            l1(5) = l1(4) + 7 * len
            L2(5) = L2(4)

            p1(0) = New Point(l1(1), L2(1))
            p1(1) = New Point(l1(2), L2(2))
            p1(2) = New Point(l1(3), L2(3))
            p1(3) = New Point(l1(4), L2(4))
            p1(4) = New Point(l1(5), L2(5))
            .DrawLines(PenRed, p1)

            CurrentY = Dim1
            Psisu(imgprt, "２×" + DataFMTV(Jisin_Renamed(i).Ph(0), 0, 8, 5) + "^2＋２×" + _
                   DataFMTV(Jisin_Renamed(i).Pv_Renamed(0), 0, 8, 5) + "^2", drwFont12, 4.6#)
            CurrentY = CurrentY + pai * 1
            Cprint(imgprt, "　 ＝", drwFont12, 3.0#, Dim2)
            Lprint(imgprt, DataFMTV(Jisin_Renamed(i).P(0), 0, 8, 5) + " kN", drwFont12, Dim2)

            CurrentY = CurrentY + pai * 3.0#

            Call Lprint(imgprt, "Ｐ’；地震時に、可とうボックスカルバートに発生する軸方向引張力", drwFont12, 2.5#)
            CurrentY = CurrentY + pai * 2

            Call Lprint(imgprt, "Ｐ'＝１／√２･Ｐ", drwFont12, 3.0#)
            CurrentY = CurrentY + pai * 1.2
            ' The factor 1/√2 is computed for display only. The result line shows the stored P_d
            ' rather than multiplying here.
            Cprint(imgprt, "　 ＝" + DataFMT(1.0# / Sqrt(2.0#), 4, 6, 5) + "×", drwFont12, 3.0#, Dim2)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(i).P(0), 0, 9, 5), drwFont12, Dim2)
            CurrentY = CurrentY + pai * 1.2
            Call Lprint(imgprt, "　 ＝" + DataFMTV(Jisin_Renamed(i).P_d(0), 3, 11, 5) + " kN", drwFont12, 3.0#)

            CurrentY = CurrentY + pai * 2
            '②プレキャスト可とうボックスカルバートの有効緊張力（Ｐｅ）
            Call Lprint(imgprt, "Ｐe ；プレキャスト可とうボックスカルバートの縦締め有効緊張力", drwFont12, 2.5#)

            CurrentY = CurrentY + pai * 2
            Call Lprint(imgprt, "Ｐe＝σpe･Ａp･ｎp", drwFont12, 3.0#)
            CurrentY = CurrentY + pai * 1.2
            Cprint(imgprt, "＝" + DataFMT(PC_def.Spe, 1, 7, 5), drwFont12, 3.7#, Dim2)
            Cprint(imgprt, "×" + DataFMT(PC_def.AP, 1, 6, 5) + "×10", drwFont12, Dim2, Dim2)
            ' The smaller font prints -3 as the exponent of the preceding ×10.
            Cprint(imgprt, "-3", drwFont9, Dim2, Dim2)
            Cprint(imgprt, "×" + DataFMT(PC_def.Np, 0, 2, 5), drwFont12, Dim2, Dim2)
            CurrentY = CurrentY + pai * 1.2
            Call Lprint(imgprt, "＝" + DataFMT(Jisin_Renamed(i).Pe, 3, 11, 5) + " kN", drwFont12, 3.7#)

            CurrentY = CurrentY + pai * 2
            Cprint(imgprt, "∴Ｐ'＝", drwFont12, 2.5#, Dim2)
            Cprint(imgprt, DataFMTV(Jisin_Renamed(i).P_d(0), 3, 11, 5) + " kN", drwFont12, Dim2, Dim2)


            ' N_out of 1 prints ≧ and the separation verdict. Any other value prints ＜ and the
            ' non-separation verdict.
            If Jisin_Renamed(i).N_out = 1 Then
                Cprint(imgprt, " ≧", drwFont12, Dim2, Dim2)
            Else
                Cprint(imgprt, " ＜", drwFont12, Dim2, Dim2)
            End If
            Cprint(imgprt, " Ｐe＝", drwFont12, Dim2, Dim2)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(i).Pe, 3, 11, 5) + " kN", drwFont12, Dim2)
            CurrentY = CurrentY + pai * 2

            If Jisin_Renamed(i).N_out = 1 Then
                If LevelFlag = 2 Then
                    Call Lprint(imgprt, "すなわちレベル１地震動時において目地は離間すると見なす。", drwFont12, 2.0#)
                Else
                    Call Lprint(imgprt, "すなわち地震時において目地は離間すると見なす。", drwFont12, 2.0#)
                End If
            Else
                If LevelFlag = 2 Then
                    Call Lprint(imgprt, "すなわちレベル１地震動時において目地は離間しないと見なす。", drwFont12, 2.0#)
                Else
                    Call Lprint(imgprt, "すなわち地震時において目地は離間しないと見なす。", drwFont12, 2.0#)
                End If
            End If
        End With
        PenRed.Dispose()
    End Sub

    ''' <summary>
    ''' First of the two pages for section 6-2.
    ''' </summary>
    Public Sub Print_15P(ByRef imgprt As String)
        '------------------------------------------------------------------------------------------------------------------------------
        'NO15   （２枚印字）１／２
        '------------------------------------------------------------------------------------------------------------------------------
        Dim g As Object
        Dim PenRed As New Pen(Brushes.Black) '目地開きの枠
        Dim sM As SizeF
        Dim len, pai As Double
        sM = New SizeF
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        With g.Graphics
            sM = .MeasureString("あ", drwFont12)
            len = sM.Width
            pai = sM.Height

            Call Lprint(imgprt, " 6-2 地震時軸力の計算", drwFont12, 1.0#)

            CurrentY = CurrentY + pai * 2
            ' This reads the same N_out flag as the verdict on the previous page, so the text
            ' agrees with that conclusion. Only the separation case calls Print_jiku1 for the
            ' detailed axial-force derivation.
            If Jisin_Renamed(0).N_out = 1 Then
                Call Lprint(imgprt, "　前項の判定に基づいて、地震時軸力は目地が離間すると見なして、要領（案）", drwFont12, 2.0#)
                CurrentY = CurrentY + pai * 1.2
                Call Lprint(imgprt, "式（解 2.4.1）～（解 2.4.9）により算出する。", drwFont12, 2.0#)
                CurrentY = CurrentY + pai * 2
                Call Print_jiku1(imgprt)
            Else
                Call Lprint(imgprt, "　前項の判定に基づいて、地震時軸力は目地が離間しない見なして、再計算は行", drwFont12, 2.0#)
                CurrentY = CurrentY + pai * 1.2
                Call Lprint(imgprt, "わない。", drwFont12, 2.0#)
                CurrentY = CurrentY + pai * 2
            End If

            ' Both branches end with another two-pitch gap before Print_Tn1 and Print_Wa1, which
            ' run in every case.
            CurrentY = CurrentY + pai * 2
            Call Print_Tn1(imgprt)

            Call Print_Wa1(imgprt)
        End With
        PenRed.Dispose()
    End Sub
End Module
