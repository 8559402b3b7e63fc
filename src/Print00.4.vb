' Lays out the report section on how seismic ground strain transfers to a box culvert, on either
' the printer surface g_p or the surface g_f. It prints headings, then three λ formulas whose
' root-style signs are drawn as polylines, then three α fractions, and finally hands on to
' Print_Dentatu_H. Placement uses the shared CurrentX and CurrentY, which this code moves in
' multiples of one measured character between calls to Lprint, Cprint, LineLen2 and Psisu. Each
' formula saves its starting row so that later parts can return to it.
Option Compare Text

Imports Microsoft.VisualBasic.PowerPacks

Partial Module Print00


    '*************************************************
    '	伝達曲線図の印刷
    '
    '	戻り値:無し
    '
    '	機能:伝達曲線を描画する
    '*************************************************
    Sub Print_Dentatu1(ByRef imgprt As String)

        Dim sizeF As SizeF
        Dim pen As New Pen(Brushes.Black)
        ' Declared as Object, so arithmetic with w is late-bound; it holds the width of one
        ' full-width character and scales every x offset below.
        Dim w As Object
        Dim h As Double
        Dim pts As Point()
        ' Declared as Object so that .Graphics in the With block is resolved at run time, which
        ' means whichever of g_p or g_f is chosen must expose a Graphics member.
        Dim graphics_Renamed As Object
        sizeF = New System.Drawing.SizeF
        Dim tx(5) As Double
        Dim d_wk As Double
        Dim ty(5) As Double

        ' Under Option Compare Text this test ignores case, so "printer" also selects g_p; any
        ' other value, including an empty string, selects g_f.
        If imgprt = "Printer" Then
            graphics_Renamed = g_p
        Else
            graphics_Renamed = g_f
        End If

        With graphics_Renamed.Graphics
            'グラフ座標取得
            sizeF = .MeasureString("あ", drwFont12)
            w = sizeF.Width
            h = sizeF.Height

            '伝達率
            '以下伝達率------------------------------------------------

            Call Lprint(imgprt, "9.伝達率の算定および低減係数算定グラフ", drwFont12)
            CurrentY = CurrentY + h * 2

            '2018/08/23 Ⅴ.2.2.0 UPDATE START --------------------------------

            Call Lprint(imgprt, " 9-1 地震時地盤ひずみのボックスカルバートに対する伝達率", drwFont12)
            CurrentY = CurrentY + h * 2
            Call Lprint(imgprt, "   (1) 特性係数", drwFont12)
            CurrentY = CurrentY + h * 3

            '1)　縦断方向の伝達率λ1
            Dim tmp As Double
            Dim d_dum As Double
            '------------------------------------------------------
            tmp = CurrentY
            ' d_dum is passed only to satisfy Cprint's signature; its value is not read
            ' afterwards.
            Call Cprint(imgprt, "λ1＝", drwFont12, 3, d_dum)

            'ポイント計算
            tx(1) = CurrentX + 2 * w
            ty(1) = tmp + h * 0.5
            tx(2) = tx(1) + 0.1 * w
            ty(2) = ty(1) + -0.1 * h
            tx(3) = tx(2) + 0.3 * w
            ty(3) = ty(2) + 0.9 * h
            tx(4) = tx(3) + 0.3 * w
            ty(4) = ty(3) + -2 * h
            tx(5) = tx(4) + 3.4 * w
            ty(5) = ty(4)

            'x座標に補正をかける
            'なし

            ReDim pts(4)
            pts(0) = New Point(CInt(tx(1)), CInt(ty(1)))
            pts(1) = New Point(CInt(tx(2)), CInt(ty(2)))
            pts(2) = New Point(CInt(tx(3)), CInt(ty(3)))
            pts(3) = New Point(CInt(tx(4)), CInt(ty(4)))
            pts(4) = New Point(CInt(tx(5)), CInt(ty(5)))

            ' DrawLines joins the points in order as an open polyline, so the overbar is not
            ' closed back to the tick.
            .DrawLines(pen, pts)
            '2018/08/23 Ⅴ.2.2.0 UPDATE END ---------------------------------

            CurrentY = tmp
            Call LineLen2(imgprt, "λ1＝", drwFont12, 4.6, 1.8)


            ' The numerator goes 0.6 line above the row and the denominator 1.5 lines below that,
            ' stacking both parts around the fraction bar.
            CurrentY = CurrentY - h * 0.6
            Call Lprint(imgprt, "Ｋ1", drwFont12, 4.9)

            CurrentY = CurrentY + h * 1.5

            Call Lprint(imgprt, "(ＥＡ)eq", drwFont12, 4.6)

            '2)　水平面内の伝達率λ2

            CurrentY = CurrentY + h * 2

            tmp = CurrentY
            Call Cprint(imgprt, "λ2＝", drwFont12, 3, d_dum)

            'ポイント計算
            tx(1) = CurrentX + 2 * w
            ty(1) = tmp + h * 0.5
            tx(2) = tx(1) + 0.1 * w
            ty(2) = ty(1) + -0.1 * h
            tx(3) = tx(2) + 0.3 * w
            ty(3) = ty(2) + 0.9 * h
            tx(4) = tx(3) + 0.3 * w
            ty(4) = ty(3) + -2 * h
            tx(5) = tx(4) + 3.4 * w
            ty(5) = ty(4)

            'x座標に補正をかける
            'なし

            ReDim pts(4)
            pts(0) = New Point(CInt(tx(1)), CInt(ty(1)))
            pts(1) = New Point(CInt(tx(2)), CInt(ty(2)))
            pts(2) = New Point(CInt(tx(3)), CInt(ty(3)))
            pts(3) = New Point(CInt(tx(4)), CInt(ty(4)))
            pts(4) = New Point(CInt(tx(5)), CInt(ty(5)))

            .DrawLines(pen, pts)

            CurrentY = tmp
            Call LineLen2(imgprt, "λ2＝", drwFont12, 4.6, 1.8)


            CurrentY = CurrentY - h * 0.6
            ' A small "4" in drwFont9 is placed to the left of Ｋ2, at offset 4.1 against Ｋ2's 4.9.
            Call Lprint(imgprt, "4", drwFont9, 4.1)
            Call Lprint(imgprt, "Ｋ2", drwFont12, 4.9)

            CurrentY = CurrentY + h * 1.5

            Call Lprint(imgprt, "(ＥI)heq", drwFont12, 4.6)

            '3)　鉛直面内の伝達率λ3

            CurrentY = CurrentY + h * 2

            tmp = CurrentY
            Call Cprint(imgprt, "λ3＝", drwFont12, 3, d_dum)

            'ポイント計算
            tx(1) = CurrentX + 2 * w
            ty(1) = tmp + h * 0.5
            tx(2) = tx(1) + 0.1 * w
            ty(2) = ty(1) + -0.1 * h
            tx(3) = tx(2) + 0.3 * w
            ty(3) = ty(2) + 0.9 * h
            tx(4) = tx(3) + 0.3 * w
            ty(4) = ty(3) + -2 * h
            tx(5) = tx(4) + 3.4 * w
            ty(5) = ty(4)

            'x座標に補正をかける
            'なし

            ReDim pts(4)
            pts(0) = New Point(CInt(tx(1)), CInt(ty(1)))
            pts(1) = New Point(CInt(tx(2)), CInt(ty(2)))
            pts(2) = New Point(CInt(tx(3)), CInt(ty(3)))
            pts(3) = New Point(CInt(tx(4)), CInt(ty(4)))
            pts(4) = New Point(CInt(tx(5)), CInt(ty(5)))

            .DrawLines(pen, pts)

            CurrentY = tmp
            Call LineLen2(imgprt, "λ3＝", drwFont12, 4.6, 1.8)


            CurrentY = CurrentY - h * 0.6
            Call Lprint(imgprt, "4", drwFont9, 4.1)
            Call Lprint(imgprt, "Ｋ3", drwFont12, 4.9)

            CurrentY = CurrentY + h * 1.5

            Call Lprint(imgprt, "(ＥI)veq", drwFont12, 4.6)

            CurrentY = CurrentY + h * 2

            Call Lprint(imgprt, "   (2) 地震時地盤ひずみのボックスカルバートに対する伝達率の算定", drwFont12, 1)
            CurrentY = CurrentY + h * 2

            Call Lprint(imgprt, "    1) 縦断方向の伝達率", drwFont12, 1)

            CurrentY = CurrentY + h * 2

            tmp = CurrentY
            Call Lprint(imgprt, "α1＝", drwFont12, 3)

            Call LineLen2(imgprt, "α1＝", drwFont12, 4.3, 3)

            CurrentY = CurrentY - h * 0.6
            Call Psisu(imgprt, "1", drwFont12, 5.8)

            CurrentY = CurrentY + h * 2
            ' d_wk records the row of the denominator "1+(" so that the closing exponent can be
            ' returned to it.
            d_wk = CurrentY
            Call Lprint(imgprt, "1+(", drwFont12, 4.3)
            Call LineLen2(imgprt, "1+(", drwFont12, 5.1, 1.5)

            CurrentY = CurrentY - h * 0.6
            Call Lprint(imgprt, "2π", drwFont12, 5.8)
            CurrentY = CurrentY + h * 1.5
            Call Lprint(imgprt, "λ1・Ｌ'", drwFont12, 5.1)

            CurrentY = CurrentY - h * 0.6
            ' Assigning d_wk replaces the adjustment on the previous line, so ")^2" lands on the
            ' same row as "1+(".
            CurrentY = d_wk
            Call Psisu(imgprt, ")^2", drwFont12, 6.9)

            CurrentY = CurrentY + h * 3


            Call Lprint(imgprt, "    2) 水平面内の伝達率", drwFont12, 1)

            CurrentY = CurrentY + h * 2

            tmp = CurrentY
            Call Lprint(imgprt, "α2＝", drwFont12, 3)

            Call LineLen2(imgprt, "α2＝", drwFont12, 4.3, 3)

            CurrentY = CurrentY - h * 0.6
            Call Psisu(imgprt, "1", drwFont12, 5.8)

            CurrentY = CurrentY + h * 2
            d_wk = CurrentY
            Call Lprint(imgprt, "1+(", drwFont12, 4.3)
            Call LineLen2(imgprt, "1+(", drwFont12, 5.1, 1.5)

            CurrentY = CurrentY - h * 0.6
            Call Lprint(imgprt, "2π", drwFont12, 5.8)
            CurrentY = CurrentY + h * 1.5
            Call Lprint(imgprt, "λ2・Ｌ", drwFont12, 5.1)

            CurrentY = CurrentY - h * 0.6
            ' The closing ")^4" is returned to the "1+(" row in the same way as for α1.
            CurrentY = d_wk
            Call Psisu(imgprt, ")^4", drwFont12, 6.9)

            CurrentY = CurrentY + h * 3

            Call Lprint(imgprt, "    3) 鉛直面内の伝達率", drwFont12, 1)

            CurrentY = CurrentY + h * 2

            tmp = CurrentY
            Call Lprint(imgprt, "α3＝", drwFont12, 3)

            Call LineLen2(imgprt, "α3＝", drwFont12, 4.3, 3)

            CurrentY = CurrentY - h * 0.6
            Call Psisu(imgprt, "1", drwFont12, 5.8)

            CurrentY = CurrentY + h * 2
            d_wk = CurrentY
            Call Lprint(imgprt, "1+(", drwFont12, 4.3)
            Call LineLen2(imgprt, "1+(", drwFont12, 5.1, 1.5)

            CurrentY = CurrentY - h * 0.6
            Call Lprint(imgprt, "2π", drwFont12, 5.8)
            CurrentY = CurrentY + h * 1.5
            Call Lprint(imgprt, "λ3・Ｌ", drwFont12, 5.1)

            CurrentY = CurrentY - h * 0.6
            ' As above, d_wk sets the row for the α3 exponent.
            CurrentY = d_wk
            Call Psisu(imgprt, ")^4", drwFont12, 6.9)

            CurrentY = CurrentY + h * 2

            ' The next section starts from the CurrentY left here, on the same surface chosen by
            ' imgprt.
            Print_Dentatu_H(imgprt)
        End With
        ' The pen is released only after every polyline has been drawn.
        pen.Dispose()

    End Sub


End Module
