' Prints the level-2 earthquake section of the calculation sheet for a flexible box culvert. It
' shows the formulas and substituted values for Ph and Pv, combines them into P under a hand-drawn
' radical sign, derives P' = P/√2 and the effective prestress Pe, and then states whether the
' joint separates. Print_14P_2 only formats and positions text. Every result it shows is read from
' module data such as Jisin_Renamed, Keisu, Gosei, T_data and PC_def, which must already be
' filled. All layout moves the shared CurrentX/CurrentY cursor in multiples of the size of "あ" in
' drwFont12.
Option Compare Text

Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic

Partial Module Print00


#Region "グローバル変数"

#End Region

#Region "可とうOption1 14P追加 2/12 Add"

    '-------------------------------------------------------------------------------
    '   14P 構造物では可とうしない場合の選定(2)
    '-------------------------------------------------------------------------------
    Public Sub Print_14P_2(ByRef imgprt As String)
        Dim i, j, s As Short
        Dim myp As New System.Drawing.Pen(Brushes.Black)
        Dim mysize As SizeF
        Dim f As Short
        ' Width and Height are the measured size of one "あ" and serve as the unit for every cursor
        ' step and every radical-sign point; LineX/LineY index 0 is never used.
        Dim LineX(), LineY(), Width, Height, val1, val2, x1, y1, h As Double
        Dim myPointA() As Point
        ' g is declared as Object, so the same .Graphics calls work late-bound on whichever of g_p
        ' or g_f is chosen.
        Dim g As Object
        '   変数g をGraphicsオブジェクトの変数として定義します。

        mysize = New SizeF

        '描画先とするImageオブジェクトを作成する
        If imgprt = "Printer" Then
            ' Under Option Compare Text this test ignores case, so "printer" also selects g_p; any
            ' other string draws to g_f.
            g = g_p
        Else
            g = g_f
        End If

        'ImageオブジェクトのGraphicsオブジェクトを作成する
        With g.Graphics

            '文字「あ」の大きさを計測
            mysize = .MeasureString("あ", drwFont12)
            ' 文字列を印刷するのに必要な幅と高さを取得 
            Width = mysize.Width
            Height = mysize.Height

            ' s = 1 selects the Jisin_Renamed entry for every result printed here, in step with
            ' index 1 of T_data.Uh and T_data.Uv.
            s = 1

            Call Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)

            CurrentY = CurrentY + Height * 2
            ' h is never assigned in this method; it is passed as the last argument of each
            ' Cprint, and the next call starts at h, so the pieces continue along one line.
            Call Cprint(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 3, h)
            Call LineLen2(imgprt, "Ｐh＝α1･Ｃx1･", drwFont12, 6.4, 2)
            ' The fraction is set by moving the cursor up 0.6 height for the numerator, down 1.2
            ' for the denominator and up 0.6 again, a net move of zero, so the trailing "・Ｕh2"
            ' sits on the Ph baseline.
            CurrentY = CurrentY - Height * 0.6
            Call Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)
            CurrentY = CurrentY + Height * 1.2
            Call Lprint(imgprt, "Ｌ", drwFont12, 7.2)
            CurrentY = CurrentY - Height * 0.6
            Call Lprint(imgprt, "・Ｕh2", drwFont12, 8.5)
            CurrentY = CurrentY + Height * 2

            Call Cprint(imgprt, "　 ＝" & DataFMT(Keisu.α1(0), 4, 7, 5) & "×" & DataFMT(Keisu.Cx1(0), 4, 7, 5) & "×π×", drwFont12, 3, h)
            ' f is read back after DataF_10, and only a non-zero value makes Data10_Str print
            ' extra text at h.
            Call Cprint(imgprt, DataFMTV(DataF_10(Zai.Ec * 1000, f), 2, 4, 5), drwFont12, h, h)
            If f <> 0 Then Call Data10_Str(imgprt, f, h)

            ' Printing resumes 0.3 units to the right of h, leaving a small gap after the chained
            ' value.
            Call Lprint(imgprt, "×" & DataFMT(Gosei.A(0), 6, 9, 5) & "×" & DataFMT(T_data.Uh(1), 4, 6, 5) & "／" & DataFMT(T_data.L, 1, 5, 5), drwFont12, h + 0.3)

            CurrentY = CurrentY + Height * 1.2
            Call Cprint(imgprt, "　 ＝", drwFont12, 3, h)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(s).Ph(0), 0, 8, 5) & " kN", drwFont12, h)
            CurrentY = CurrentY + Height * 2

            Call Cprint(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 3, h)
            Call LineLen2(imgprt, "Ｐv＝α1･Ｃx1･", drwFont12, 6.4, 2)
            CurrentY = CurrentY - Height * 0.6
            Call Lprint(imgprt, "π･Ｅ･Ａ", drwFont12, 6.5)
            CurrentY = CurrentY + Height * 1.2
            Call Lprint(imgprt, "Ｌ", drwFont12, 7.2)
            CurrentY = CurrentY - Height * 0.6
            Call Cprint(imgprt, "･", drwFont12, 8.5, h)
            Call LineLen2(imgprt, "･", drwFont12, 9, 2.5)
            CurrentY = CurrentY - Height * 0.6
            Call Lprint(imgprt, "Ｕh2＋Ｕv2", drwFont12, 9.1)
            CurrentY = CurrentY + Height * 1.2
            Call Lprint(imgprt, "２", drwFont12, 9.7)
            ' Traced from the Pv baseline, the offsets are -0.6, +0.6, 0, -0.6, +0.6 and +1.6
            ' heights, so the next line starts 1.6 heights lower.
            CurrentY = CurrentY + Height * 1

            Call Cprint(imgprt, "　 ＝(" & DataFMT(Keisu.α1(0), 4, 7, 5) & "×" & DataFMT(Keisu.Cx1(0), 4, 7, 5) & "×π×", drwFont12, 3, h)
            Call Cprint(imgprt, DataFMT(DataF_10(Zai.Ec * 1000, f), 2, 4, 5), drwFont12, h, h)
            If f <> 0 Then Call Data10_Str(imgprt, f, h)

            Call Lprint(imgprt, "×" & DataFMT(Gosei.A(0), 6, 9, 5) & "／" & DataFMT(T_data.L, 1, 5, 5) & ")", drwFont12, h + 0.3)
            CurrentY = CurrentY + Height * 1.2

            Call Lprint(imgprt, "×(" & DataFMT(T_data.Uh(1), 4, 6, 5) & "＋" & DataFMT(T_data.Uv(1), 4, 6, 5) & ")／2", drwFont12, 8)
            CurrentY = CurrentY + Height * 1.2

            Call Cprint(imgprt, "　 ＝", drwFont12, 3, h)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(s).Pv_Renamed(0), 0, 8, 5) & " kN", drwFont12, h)
            CurrentY = CurrentY + Height * 2

            val2 = CurrentY

            Call Cprint(imgprt, "Ｐ ＝", drwFont12, 3, h)

            'Pointオブジェクトの配列を作成する
            'Graphicsオブジェクトのメソッドによっては、コレクションや配列の引数を
            'とるものがあります。たとえば、DrawLinesメソッドは配列の長さが4以上の
            'Pointオブジェクトを渡して、複数の点を結ぶ折れ線をえがくことが出来ます
            'これをCurrentXを使うようにします
            ReDim LineX(5), LineY(5)
            ' The radical sign starts two widths right of the cursor. Its points step by +0.1,
            ' +0.2, +0.3 and +7 widths horizontally, and by +0.5, -0.1, +0.4, -1 and 0 heights
            ' vertically. This gives y offsets of 0.5, 0.4, 0.8, -0.2 and -0.2, so the top bar
            ' runs 0.2 height above the cursor for 7 widths.
            LineX(1) = CurrentX + Width * 2
            LineY(1) = CurrentY + Height * 0.5
            LineX(2) = LineX(1) + 0.1 * Width
            LineY(2) = LineY(1) + (-1 * 0.1 * Height)
            LineX(3) = LineX(2) + 0.2 * Width
            LineY(3) = LineY(2) + 0.4 * Height
            LineX(4) = LineX(3) + 0.3 * Width
            LineY(4) = LineY(3) + (-1 * Height)
            LineX(5) = LineX(4) + 7 * Width
            LineY(5) = LineY(4)
            ' Point takes integer coordinates, so each Double is rounded when converted; the five
            ' points produce four connected segments.
            ReDim myPointA(4)
            myPointA(0) = New Point(LineX(1), LineY(1))
            myPointA(1) = New Point(LineX(2), LineY(2))
            myPointA(2) = New Point(LineX(3), LineY(3))
            myPointA(3) = New Point(LineX(4), LineY(4))
            myPointA(4) = New Point(LineX(5), LineY(5))
            'DrawLinesメソッドを使って折れ線を描画
            .DrawLines(myp, myPointA)

            ' The radicand is printed at column 4.6, under the bar that was just drawn.
            Call Psisu(imgprt, "２Ｐh^2＋２Ｐv^2", drwFont12, 4.6)
            CurrentY = CurrentY + Height * 2

            val2 = CurrentY

            Call Cprint(imgprt, "　 ＝", drwFont12, 3, h)

            'Pointオブジェクトの配列を作成する
            'Graphicsオブジェクトのメソッドによっては、コレクションや配列の引数を
            'とるものがあります。たとえば、DrawLinesメソッドは配列の長さが4以上の
            'Pointオブジェクトを渡して、複数の点を結ぶ折れ線をえがくことが出来ます
            'これをCurrentXを使うようにします
            LineX(1) = CurrentX + Width * 2
            LineY(1) = CurrentY + Height * 0.5
            LineX(2) = LineX(1) + 0.1 * Width
            LineY(2) = LineY(1) + (-1 * 0.1 * Height)
            LineX(3) = LineX(2) + 0.2 * Width
            LineY(3) = LineY(2) + 0.4 * Height
            LineX(4) = LineX(3) + 0.3 * Width
            LineY(4) = LineY(3) + (-1 * Height)
            LineX(5) = LineX(4) + 7 * Width
            LineY(5) = LineY(4)
            ReDim myPointA(4)
            myPointA(0) = New Point(LineX(1), LineY(1))
            myPointA(1) = New Point(LineX(2), LineY(2))
            myPointA(2) = New Point(LineX(3), LineY(3))
            myPointA(3) = New Point(LineX(4), LineY(4))
            myPointA(4) = New Point(LineX(5), LineY(5))
            'DrawLinesメソッドを使って折れ線を描画
            .DrawLines(myp, myPointA)

            ' CurrentY is set back to the value saved before the second radical, so the
            ' substituted radicand shares that baseline.
            CurrentY = val2

            Call Psisu(imgprt, "２×" & DataFMTV(Jisin_Renamed(s).Ph(0), 0, 8, 5) & "^2＋２×" & DataFMTV(Jisin_Renamed(s).Pv_Renamed(0), 0, 8, 5) & "^2", drwFont12, 4.6)
            CurrentY = CurrentY + Height * 2
            Call Cprint(imgprt, "　 ＝", drwFont12, 3, h)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(s).P(0), 0, 8, 5) & " kN", drwFont12, h)
            CurrentY = CurrentY + Height * 2
            Call Lprint(imgprt, "Ｐ’；地震時に、可とうボックスカルバートに発生する軸方向引張力", drwFont12, 2.5)
            CurrentY = CurrentY + Height * 2
            Call Lprint(imgprt, "Ｐ'＝１／√２･Ｐ", drwFont12, 3)
            CurrentY = CurrentY + Height * 1.2
            ' The factor 1/√2 is computed only for display; P_d itself is read from Jisin_Renamed
            ' and is not recalculated here.
            Call Cprint(imgprt, "　 ＝" & DataFMT(1 / Math.Sqrt(2), 4, 6, 5) & "×", drwFont12, 3.7, h)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(s).P(0), 0, 9, 5), drwFont12, h)
            CurrentY = CurrentY + Height * 1.2
            Call Lprint(imgprt, "　 ＝" & DataFMTV(Jisin_Renamed(s).P_d(0), 3, 11, 5) & " kN", drwFont12, 3)
            CurrentY = CurrentY + Height * 2
            Call Lprint(imgprt, "Ｐe ；プレキャスト可とうボックスカルバートの縦締め有効緊張力", drwFont12, 2.5)
            CurrentY = CurrentY + Height * 2
            Call Lprint(imgprt, "Ｐe＝σpe･Ａp･ｎp", drwFont12, 3)
            CurrentY = CurrentY + Height * 1.2
            Call Cprint(imgprt, "＝" & DataFMT(PC_def.Spe, 1, 7, 5), drwFont12, 3.7, h)
            Call Cprint(imgprt, "×" & DataFMT(PC_def.AP, 1, 6, 5) & "×10", drwFont12, h, h)
            ' "-3" is printed in the smaller drwFont9 directly after "×10", so it reads as the
            ' exponent.
            Call Cprint(imgprt, "-3", drwFont9, h, h)
            Call Cprint(imgprt, "×" & DataFMT(PC_def.Np, 0, 2, 5), drwFont12, h, h)
            CurrentY = CurrentY + Height * 1.2
            Call Lprint(imgprt, "＝" & DataFMTV(Jisin_Renamed(s).Pe, 3, 11, 5) & " kN", drwFont12, 3.7)
            CurrentY = CurrentY + Height * 2
            Call Cprint(imgprt, "∴Ｐ'＝", drwFont12, 2.5, h)
            Call Cprint(imgprt, DataFMTV(Jisin_Renamed(s).P_d(0), 3, 11, 5) & " kN", drwFont12, h, h)
            ' The same N_out flag drives both the comparison sign here and the conclusion sentence
            ' below: 1 gives ≧ and "separates", and any other value gives ＜ and "does not
            ' separate".
            If Jisin_Renamed(s).N_out = 1 Then
                Call Cprint(imgprt, " ≧", drwFont12, h, h)
            Else
                Call Cprint(imgprt, " ＜", drwFont12, h, h)
            End If
            Call Cprint(imgprt, " Ｐe＝", drwFont12, h, h)
            Call Lprint(imgprt, DataFMTV(Jisin_Renamed(s).Pe, 3, 11, 5) & " kN", drwFont12, h)
            CurrentY = CurrentY + Height * 2
            If Jisin_Renamed(s).N_out = 1 Then
                Call Lprint(imgprt, "すなわちレベル２地震動時において目地は離間すると見なす。", drwFont12, 2)
            Else
                Call Lprint(imgprt, "すなわちレベル２地震動時において目地は離間しないと見なす。", drwFont12, 2)
            End If
        End With
        ' Only the pen created in this method is released; the Graphics holder comes from g_p or
        ' g_f and is left open.
        myp.Dispose()

    End Sub

#End Region

End Module
