' Draws one section of a printed or on-screen calculation sheet: the formulas for Cx1, Cx2 and
' Cx3, each with a hand-drawn root sign, followed by the current values of the terms they use. The
' target surface is chosen from imgprt. Line height and character width are measured once from
' drwFont12, and the shared CurrentY cursor is moved by multiples of them between the Lprint,
' Cprint and Psisu calls. Print_Cx1_H then continues on the same target from wherever CurrentY was
' left.
Option Compare Text

Imports VB = Microsoft.VisualBasic

Partial Module Print00
    '
    '   可とう計算書
    '
    '   Cx１計算式，図 他
    '
    Sub Print_Cx1(ByRef imgprt As String)
        Dim pen As New System.Drawing.Pen(Brushes.Black)
        Dim drwPoly() As Point          ' ポリゴン描画ワーク
        Dim drw As Object               ' 描画オブジェクト
        Dim lcx, lcy As Object
        Dim sz As SizeF
        Dim dpx(5), dpy(5) As Double
        Dim x As Double
        Dim y As Object
        Dim ix As Short
        '
        '----- ローカルに描画をするための参照を取得する -----
        '
        If imgprt = "Printer" Then                  ' 印刷時
            ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p;
            ' any other value draws on g_f.
            drw = g_p                               ' 描画オブジェクト
        Else
            drw = g_f
        End If
        '----- 初期設定値を求める -----
        Dim g1 As Object = drw.Graphics        ' 描画オブジェクト
        ' One full-width character gives lcx (width) and lcy (height); every offset below is a
        ' multiple of these, so the layout scales with the font.
        sz = g1.MeasureString("あ", drwFont12)
        lcx = sz.Width
        lcy = sz.Height
        ix = 0      ' ix:ｼｰｹﾝｽ番号(0:左,-1:左右,1:右)
        '----- Ｃx１計算式 -----
        Lprint(imgprt, "  9-2-2.継手による軸力の低減係数", drwFont12, 1)
        CurrentY += lcy * 2
        Lprint(imgprt, "   (1) Ｃx１，Ｃx２，Ｃx３の算定式", drwFont12, 1)
        CurrentY += lcy * 4
        Cprint(imgprt, "Ｃx１＝", drwFont12, 2.5, x)
        ' CurrentX after Cprint becomes the left reference for the root sign drawn next.
        x = CurrentX
        LineLen3(imgprt, "Ｃx１＝", drwFont12, 4.1, 8)
        ' The cursor is raised 0.6 line heights; y keeps this position both as the root sign's
        ' base and for restoring CurrentY after drawing.
        CurrentY -= lcy * 0.6
        y = CurrentY
        '----- 折れ線データ設定 -----
        '
        dpx(1) = x + (lcx * 5) : dpy(1) = y + lcy * 0.5
        dpx(2) = dpx(1) + lcx * 0.1 : dpy(2) = dpy(1) + lcy * (-0.1)
        dpx(3) = dpx(2) + lcx * 0.2 : dpy(3) = dpy(2) + lcy * 0.4
        dpx(4) = dpx(3) + lcx * 0.3 : dpy(4) = dpy(3) + lcy * (-1)
        dpx(5) = dpx(4) + lcx * 8.4 : dpy(5) = dpy(4)
        '----- 折れ線 -----
        '
        ReDim drwPoly(4)
        ' Point takes whole numbers, so the Double coordinates are rounded when converted.
        drwPoly(0) = New Point(dpx(1), dpy(1))
        drwPoly(1) = New Point(dpx(2), dpy(2))
        drwPoly(2) = New Point(dpx(3), dpy(3))
        drwPoly(3) = New Point(dpx(4), dpy(4))
        drwPoly(4) = New Point(dpx(5), dpy(5))
        g1.DrawLines(pen, drwPoly)
        '
        CurrentY = y
        Psisu(imgprt, "φ1(χ)^2＋φ2(χ)^2", drwFont12, 5.8)
        CurrentY += lcy * 1.3
        Lprint(imgprt, "exp(ν'･λ1･L')－exp(-ν'･λ1･L')", drwFont12, 4.3)
        CurrentY += lcy * 0.5
        CurrentY += lcy * 3
        Lprint(imgprt, "ここに、", drwFont12, 2)
        Lprint(imgprt, "Ｃx１；継手から距離ｘ(m)における軸力の低減係数", drwFont12, 5)
        CurrentY += lcy * 2
        Lprint(imgprt, "　Ｌ'；換算波長Ｌ'＝√2・Ｌ＝" & DataFMT(T_data.L_dash, 1, 5, 5) & "(m)", drwFont12, 5)
        CurrentY += lcy * 2
        Lprint(imgprt, "　Ｌs；可とう継手スパン　Ｌs＝" & DataFMT(Zai.Tugite, 1, 6, 5) & "(m)", drwFont12, 5)
        CurrentY += lcy * 2
        ' x is printed as half the joint span, matching the definition on the label.
        Lprint(imgprt, "　ｘ ；ｘ ＝Ｌs／２ ＝" & DataFMT(Zai.Tugite / 2, 2, 9, 5) & "(m)", drwFont12, 5)
        CurrentY += lcy * 2
        Lprint(imgprt, "　ν'；ν'＝Ｌs／Ｌ'＝" & DataFMT(Keisu.γ_d, 4, 9, 5), drwFont12, 5)
        CurrentY += lcy * 2
        Lprint(imgprt, "　μ'；μ'＝ｘ／Ｌ'＝" & DataFMT(Keisu.μ_d, 4, 9, 5), drwFont12, 5)
        CurrentY += lcy * 2
        Lprint(imgprt, "φ1(χ)＝[exp(－ν'λ1 Ｌ')－cos(2πν')]･exp(μ'λ1 Ｌ')", drwFont12, 3.5)
        CurrentY += lcy * 2
        Lprint(imgprt, "－[exp(ν'λ1 Ｌ')－cos(2πν')]･exp(－μ'λ1 Ｌ')", drwFont12, 5.5)
        CurrentY += lcy * 2
        Lprint(imgprt, "＋2sinh(ν'λ1 Ｌ')･cos(2πμ')", drwFont12, 5.5)
        CurrentY += lcy * 2
        Lprint(imgprt, "φ2(χ)＝2sin(2πν')･sinh(μ'λ1 Ｌ')－2sin(2πμ')･sinh(ν'λ1 Ｌ')", drwFont12, 3.5)
        CurrentY += lcy * 2
        '
        CurrentY += lcy * 2
        Cprint(imgprt, "Ｃx２＝", drwFont12, 2.5, x)
        x = CurrentX
        y = CurrentY
        '----- 折れ線データ設定 -----
        '
        dpx(1) = x + (lcx * 3) : dpy(1) = y + lcy * 0.5
        dpx(2) = dpx(1) + lcx * 0.1 : dpy(2) = dpy(1) + lcy * (-0.1)
        dpx(3) = dpx(2) + lcx * 0.2 : dpy(3) = dpy(2) + lcy * 0.4
        dpx(4) = dpx(3) + lcx * 0.3 : dpy(4) = dpy(3) + lcy * (-1)
        dpx(5) = dpx(4) + lcx * 9.3 : dpy(5) = dpy(4)
        '----- 折れ線 -----
        '
        ReDim drwPoly(4)
        drwPoly(0) = New Point(dpx(1), dpy(1))
        drwPoly(1) = New Point(dpx(2), dpy(2))
        drwPoly(2) = New Point(dpx(3), dpy(3))
        drwPoly(3) = New Point(dpx(4), dpy(4))
        drwPoly(4) = New Point(dpx(5), dpy(5))
        g1.DrawLines(pen, drwPoly)
        '
        CurrentY = y
        Psisu(imgprt, "φ3h(χ)^2＋φ4h(χ)^2", drwFont12, 4.6)
        ' A three-line gap separates each root expression from the next formula.
        CurrentY += lcy * 3

        Cprint(imgprt, "Ｃx３＝", drwFont12, 2.5, x)
        x = CurrentX
        y = CurrentY
        '----- 折れ線データ設定 -----
        '
        dpx(1) = x + (lcx * 3) : dpy(1) = y + lcy * 0.5
        dpx(2) = dpx(1) + lcx * 0.1 : dpy(2) = dpy(1) + lcy * (-0.1)
        dpx(3) = dpx(2) + lcx * 0.2 : dpy(3) = dpy(2) + lcy * 0.4
        dpx(4) = dpx(3) + lcx * 0.3 : dpy(4) = dpy(3) + lcy * (-1)
        dpx(5) = dpx(4) + lcx * 9.3 : dpy(5) = dpy(4)
        '----- 折れ線 -----
        '
        ReDim drwPoly(4)
        drwPoly(0) = New Point(dpx(1), dpy(1))
        drwPoly(1) = New Point(dpx(2), dpy(2))
        drwPoly(2) = New Point(dpx(3), dpy(3))
        drwPoly(3) = New Point(dpx(4), dpy(4))
        drwPoly(4) = New Point(dpx(5), dpy(5))
        g1.DrawLines(pen, drwPoly)
        '
        CurrentY = y
        Psisu(imgprt, "φ3v(χ)^2＋φ4v(χ)^2", drwFont12, 4.6)
        CurrentY += lcy * 3
        '----- Ｃxh計算式 -----
        Print_Cx1_H(imgprt)
        '----- 後処理 -----
        pen.Dispose()
        ' Only the local reference is dropped; the Graphics object still belongs to g_p or g_f,
        ' which Print_Cx1_H has already used.
        g1 = Nothing
    End Sub

End Module
