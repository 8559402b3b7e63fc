' Draws one fixed figure onto the graphics surface the caller names. The figure is a row of nine
' equal boxes joined by small connectors, support triangles under both ends, curved end arrows
' with M beside them, a sagging polyline with its deepest point marked δ, and the strings B, EI
' and Kθ. Every position is a multiple of Prt.unit, measured from the left margin and from the
' shared CurrentY. CurrentY is read once on entry and moved past the figure on exit. Option
' Compare Text makes the "Printer" test case-insensitive.
Option Compare Text

Module Print00
    Sub Print_Z5(ByRef imgprt As String)

        Dim oldFsize As Double
        Dim Width As Double 'Strの幅
        Dim Height As Double 'Strの高さ


        Dim OldX As Integer
        Dim OldY As Integer
        Dim StX As Integer 'Rectangle用 開始Ｘ座標
        Dim StY As Integer 'Rectangle用 開始Ｙ座標
        Dim EdX As Integer 'Rectangle用 終了Ｘ座標
        Dim EdY As Integer 'Rectangle用 終了Ｙ座標

        Dim i As Short
        Dim j As Short

        Dim p(5) As Double    'p 印字座標格納用
        Dim t(5) As Double    'p 印字座標格納用

        Dim s(5) As String    's 印字内容格納用
        Dim W As Double
        Dim H As Double
        Dim str As String
        Dim G As Object
        Dim bh As Double
        Dim bs As Short
        Dim dy As Double    'DrawRectangleで使用する寸法
        Dim ey As Double
        Dim dy1 As Double    'DrawRectangleで使用する寸法
        Dim ey1 As Double
        Dim teb As Pen
        Dim ss As SizeF
        Dim mm As SizeF
        Dim SA As Integer 'DrawArcで使用する開始座標
        Dim ST1 As Integer 'DrawArcStart
        Dim SW1 As Integer  'DrawArcStart
        Dim SD As Integer    'Drawarcで使用する角度
        Dim bf() As Double 'Drawline作成用 X座標配列
        Dim by() As Double 'Drawline作成用 Y座標配列
        Dim bp() As System.Drawing.Point 'Drawline作成用 座標配列
        Dim edx1, edy1, sx1, sy1 As Integer
        ss = New SizeF
        mm = New SizeF
        teb = New Pen(Brushes.Black)


        ' Any other value, including an empty string, draws on g_f. G is a late-bound Object, so
        ' .Graphics is resolved at run time.
        If imgprt = "Printer" Then G = g_p Else G = g_f
        With G.Graphics
            ' dy is the box side (1.1 units) and dy1 the gap (0.2 units), so box i starts at ey +
            ' 1.3 units × i. ey1, the top of every box, must be taken from CurrentY here, before
            ' CurrentY is reused below as a text cursor.
            dy = 1.1 * Prt.unit
            dy1 = 0.2 * Prt.unit
            ey = FILOPEN.LMARGIN + 4.3 * Prt.unit
            ey1 = CurrentY + (1.0# * Prt.unit)
            ss = .MeasureString("あ", drwFont10)
            W = ss.Width
            H = ss.Height
            ' Draws nine boxes, i = 0..8, and the last ends at ey + 9·dy + 8·dy1 = ey + 11.5
            ' units. StX..EdY are Integer, so each coordinate is rounded.
            For i = 0 To 8 '寸法表示枠は外側から書き込む
                StX = ey + (dy + dy1) * i
                StY = ey1
                EdX = dy
                EdY = dy
                .DrawRectangle(teb, StX, StY, EdX, EdY)

                ' Only the eight gaps between boxes get a connector, because the ninth box has no
                ' neighbour to its right. For i = 2 the gap runs from ey + 3.7 to ey + 3.9 units,
                ' and both lines and both arcs fall inside it.
                If i <> 8 Then
                    StX = ey + dy + ((dy + dy1) * i)
                    StY = ey1 + (dy / 2.0#)
                    EdX = StX + (0.05 * Prt.unit)
                    EdY = StY
                    .Drawline(teb, StX, StY, EdX, EdY)
                    StX = ey + dy + ((dy + dy1) * i) + (0.1 * Prt.unit)
                    StY = ey1 + (dy / 2.0#)
                    SA = (Prt.unit * 0.1) '半径
                    ST1 = (Prt.unit * 0.1)
                    SW1 = 90
                    SD = -270
                    .DrawArc(teb, StX, StY, SA, ST1, SW1, SD)
                    StX = ey + dy + ((dy + dy1) * i) + (0.125 * Prt.unit)
                    StY = ey1 + (dy / 2.0#)
                    SA = (Prt.unit * 0.05) '半径
                    ST1 = (Prt.unit * 0.05)
                    SW1 = 90
                    SD = -270
                    .DrawArc(teb, StX, StY, SA, ST1, SW1, SD)
                    StX = ey + dy + ((dy + dy1) * i) + (0.125 * Prt.unit)
                    StY = ey1 + (dy / 2.0#)
                    EdX = StX + (0.05 * Prt.unit)
                    EdY = StY
                    .Drawline(teb, StX, StY, EdX, EdY)
                End If
            Next i

            ' Draws an equilateral triangle of side 0.2 units (height √3 × 0.1) hanging from the
            ' first box's bottom-left corner. The same three strokes are repeated next for the
            ' ninth box's bottom-right corner.
            StX = ey
            StY = ey1 + dy
            EdX = StX - 0.1 * Prt.unit
            EdY = StY + (Math.Sqrt(3) * 0.1 * Prt.unit)
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = EdX
            StY = EdY
            EdX = StX + (0.2 * Prt.unit)
            EdY = StY
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = EdX
            StY = EdY
            EdX = StX - 0.1 * Prt.unit
            EdY = StY - (Math.Sqrt(3) * 0.1 * Prt.unit)
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = ey + (dy * 9) + (dy1 * 8)
            StY = ey1 + dy
            EdX = StX - 0.1 * Prt.unit
            EdY = StY + (Math.Sqrt(3) * 0.1 * Prt.unit)
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = EdX
            StY = EdY
            EdX = StX + (0.2 * Prt.unit)
            EdY = StY
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = EdX
            StY = EdY
            EdX = StX - 0.1 * Prt.unit
            EdY = StY - (Math.Sqrt(3) * 0.1 * Prt.unit)
            .Drawline(teb, StX, StY, EdX, EdY)
            ' Dmline_W gets one string, with box 6's left and right edges as the x pair and a y
            ' pair from 0.6 to 0.1 units above the boxes.
            s(0) = "B"
            p(0) = ey + ((dy + dy1) * 6)
            p(1) = ey + ((dy + dy1) * 6) + dy
            t(0) = ey1 - (0.6 * Prt.unit)
            t(1) = ey1 - (0.1 * Prt.unit)
            Dmline_W(imgprt, 1, s, p, t, 3)
            ' EI starts 0.2 units into box 3, and its measured height ends 0.1 units above the box
            ' tops.
            str = "EI"
            ss = .MeasureString(str, drwFont10)
            CurrentX = ey + ((dy + dy1) * 3) + 0.2 * Prt.unit
            CurrentY = ey1 - ss.Height - (0.1 * Prt.unit)
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)
            ' The leader starts 0.1 units left of box 4 at mid-height and rises 0.8 units over
            ' 0.4. It then runs 0.9 units right, and K is written on that shelf 0.5 units back
            ' from its end.
            StX = ey + ((dy + dy1) * 4) - (0.1 * Prt.unit)
            StY = ey1 + (dy / 2.0#)
            EdX = StX + (0.4 * Prt.unit)
            EdY = StY - (0.8 * Prt.unit)
            .Drawline(teb, StX, StY, EdX, EdY)
            StX = EdX
            StY = EdY
            EdX = StX + (0.9 * Prt.unit)
            EdY = StY
            .Drawline(teb, StX, StY, EdX, EdY)
            CurrentY = EdY - H
            CurrentX = EdX - (0.5 * Prt.unit)
            .DrawString("K", drwFont10, Brushes.Black, CurrentX, CurrentY)
            ' θ, in the smaller font, is shifted down a fifth of a glyph height and right by half
            ' the width measured for "あ", so it sits low beside K.
            CurrentY += H * 0.2
            CurrentX += W * 0.5
            .DrawString("θ", drwFont8, Brushes.Black, CurrentX, CurrentY)
            ' The 1.2-unit arc box is centred at (ey − 0.15, ey1 − 0.15) units, just outside the
            ' first box. The arc sweeps from the bottom of the circle round to its rightmost
            ' point, and the short stroke that follows is drawn near that end.
            StX = ey - (0.75 * Prt.unit)
            StY = ey1 - (0.75 * Prt.unit)
            SA = (Prt.unit * 1.2) '半径
            ST1 = (Prt.unit * 1.2)
            SW1 = 90
            SD = 270 '角度
            .DrawArc(teb, StX, StY, SA, ST1, SW1, SD)
            StX = ey - 0.2 * Prt.unit + (Prt.unit * 0.65)
            StY = ey1 - 0.2 * Prt.unit
            EdX = StX + 0.03 * Prt.unit
            EdY = StY - 0.2 * Prt.unit
            .Drawline(teb, StX, StY, EdX, EdY)
            ' This is the mirror of the left arc: it is centred 0.15 units past the last box's
            ' right edge, with the sweep reversed.
            StX = ey + ((dy + dy1) * 9) - (Prt.unit * 0.65)
            StY = ey1 - (0.75 * Prt.unit)
            SA = (Prt.unit * 1.2)
            ST1 = (Prt.unit * 1.2)
            SW1 = 90
            SD = -270
            .DrawArc(teb, StX, StY, SA, ST1, SW1, SD)
            StX = ey + ((dy + dy1) * 9) - (Prt.unit * 0.65)
            StY = ey1 - (0.2 * Prt.unit)
            EdX = StX - 0.03 * Prt.unit
            EdY = StY - 0.2 * Prt.unit
            .Drawline(teb, StX, StY, EdX, EdY)
            ' M goes 1.1 units left of the first box and 0.9 units right of the last (0.2 gap +
            ' 0.7), both two glyph heights above the box tops.
            str = "M"
            CurrentX = ey - (1.1 * Prt.unit)
            CurrentY = ey1 - (H * 2)
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)
            CurrentX = ey + ((dy + dy1) * 9) + (0.7 * Prt.unit)
            CurrentY = ey1 - (H * 2)
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)
            ' bf/by are filled from index 1, leaving index 0 unused. The points run from the first
            ' box's bottom-left corner, through the centre of each box, to the ninth box's
            ' bottom-right corner, so the curve starts and ends at the triangles.
            ReDim bf(11), by(11)
            bf(1) = ey
            by(1) = ey1 + dy
            bf(2) = bf(1) + (dy / 2.0#)
            ' The drops add up to 0.4 units at bf(6), the centre of box 4, and the curve then
            ' rises back by the same 0.4 units.
            by(2) = by(1) + (0.1 * Prt.unit)
            bf(3) = bf(2) + dy + dy1
            by(3) = by(2) + (0.1 * Prt.unit)
            bf(4) = bf(3) + dy + dy1
            by(4) = by(3) + (0.1 * Prt.unit)
            bf(5) = bf(4) + dy + dy1
            by(5) = by(4) + (0.08 * Prt.unit)
            bf(6) = bf(5) + dy + dy1
            by(6) = by(5) + (0.02 * Prt.unit)
            bf(7) = bf(6) + dy + dy1
            by(7) = by(6) - (0.02 * Prt.unit)
            bf(8) = bf(7) + dy + dy1
            by(8) = by(7) - (0.08 * Prt.unit)
            bf(9) = bf(8) + dy + dy1
            by(9) = by(8) - (0.1 * Prt.unit)
            bf(10) = bf(9) + dy + dy1
            by(10) = by(9) - (0.1 * Prt.unit)
            bf(11) = bf(10) + (dy / 2.0#)
            by(11) = by(10) - (0.1 * Prt.unit)
            ' bp holds the eleven points zero-based. Point takes integers, so the Double
            ' coordinates are rounded.
            ReDim bp(10)
            bp(0) = New System.Drawing.Point(bf(1), by(1))
            bp(1) = New System.Drawing.Point(bf(2), by(2))
            bp(2) = New System.Drawing.Point(bf(3), by(3))
            bp(3) = New System.Drawing.Point(bf(4), by(4))
            bp(4) = New System.Drawing.Point(bf(5), by(5))
            bp(5) = New System.Drawing.Point(bf(6), by(6))
            bp(6) = New System.Drawing.Point(bf(7), by(7))
            bp(7) = New System.Drawing.Point(bf(8), by(8))
            bp(8) = New System.Drawing.Point(bf(9), by(9))
            bp(9) = New System.Drawing.Point(bf(10), by(10))
            bp(10) = New System.Drawing.Point(bf(11), by(11))
            .DrawLines(teb, bp)
            ' Both x values are the centre of box 4, and the y span is exactly 0.4 units below the
            ' boxes, matching the curve's deepest point.
            s(0) = "δ"
            p(1) = ey + ((dy + dy1) * 4) + (dy / 2.0#)
            p(0) = ey + ((dy + dy1) * 4) + (dy / 2.0#)
            t(0) = ey1 + dy
            t(1) = ey1 + dy + (0.4 * Prt.unit)
            Dmline_H(imgprt, 1, s, p, t, 0)
            ' Leaves CurrentY one unit below the boxes, so later output starts 3.1 units (1.0 +
            ' 1.1 + 1.0) below the CurrentY this method received.
            CurrentY = ey1 + dy + (1.0# * Prt.unit)
        End With
        ' The pen is created in this method and released only after the last draw.
        teb.Dispose()
    End Sub


End Module
