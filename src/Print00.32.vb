' Draws a scaled cross-section onto either the printer surface g_p or the form surface g_f, then
' adds dimension chains and returns a y coordinate for the caller's next content. Print_Z1 reads
' every size from the shared C_Size and P_Size records and scales them by DrwScale around the
' centre point (orgX1, orgY1). It draws the outer rectangle first, then one chamfered opening when
' P_Size.Kata is 1 and two openings otherwise. Width chains are passed to Dmline_W and height
' chains to Dmline_H, and flag chooses the full set or a reduced one. Offsets outside the part are
' multiples of Prt.unit, and the result is the outline bottom plus 3 units, which clears the
' lowest dimension row at 2 units.
Option Compare Text
Option Explicit On

Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Module Print00

    '***********************************************************************
    '   機能｜無し
    '   引数｜ in   :none
    '       ｜ out  :none
    '   戻値｜ none
    '   備考｜ Z1曲げ屏
    '***********************************************************************
    Function Print_Z1(ByVal imgPrt As String, ByRef pic_pen As Pen, ByRef orgX1 As Double, ByRef orgY1 As Double, _
                      ByRef orgY2 As Double, _
                      ByRef DrwScale As Double, ByRef flag As Short) As Double
        ' Label texts handed to Dmline_W and Dmline_H, one per span, in the same order as the x or
        ' y points they sit between.
        Dim strTmp() As String
        ' Left untyped so either g_p or g_f can be assigned, as long as it exposes Graphics.
        ' Because of Option Compare Text, imgPrt is matched without regard to case, so "printer"
        ' also selects g_p.
        Dim PrtOjbct

        ' In the rectangle calls these are left, top, width and height. In every DrawLine chain,
        ' fmtLeft and fmtTop hold a segment's start point, while fmtWidth and fmtHigh hold its end
        ' x and end y, not sizes.
        Dim fmtWidth, fmtHigh, fmtLeft, fmtTop As Integer
        ' Point lists for the dimension routines. Six slots fit the longest chain, which has five
        ' spans and therefore six x points.
        Dim xDmline(5), yDmline(5) As Double

        Dim CurSize As SizeF

        ' Six label slots, indexes 0 to 5. Later chains reuse the low slots, so higher slots can
        ' keep texts from an earlier chain.
        ReDim strTmp(5)

        '寸法線
        If imgPrt = "Printer" Then PrtOjbct = g_p Else PrtOjbct = g_f

        ' The pen is the caller's object, so this solid style stays set on it after the function
        ' returns.
        pic_pen.DashStyle = Drawing2D.DashStyle.Solid

        '図形表示
        '●基本外形寸法を記入
        fmtLeft = CInt(orgX1 - C_Size.Bo / 2 * DrwScale)                '枠左側
        fmtTop = CInt(orgY1 - C_Size.Ho / 2 * DrwScale)
        fmtWidth = CInt(C_Size.Bo * DrwScale)                           '枠幅
        fmtHigh = CInt(C_Size.Ho * DrwScale)
        PrtOjbct.Graphics.DrawRectangle(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

        '締付装置用寸法
        If P_Size.Kata = 1 Then
            ' Single opening of Bi by Hi, traced clockwise as an octagon with 45-degree corner
            ' cuts of size C. The start point is on the left wall, C below the opening top, and
            ' the opening top lies T1 below the outline top.
            fmtLeft = CInt(orgX1 - C_Size.Bi / 2 * DrwScale)             '枠左側
            fmtTop = CInt(orgY1 - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DrwScale)
            ' First corner cut runs up and right by C. With Bi=600, C=50, DrwScale=0.1 and
            ' orgX1=500, the start x is 470, this cut ends at 475, the top edge runs to 525, and
            ' the next cut ends at 530, which is orgX1 + Bi/2.
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            ' Copying the end point into the start point keeps the path continuous. Without these
            ' copies, the next segment would begin from stale values.
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + (C_Size.Bi - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            ' Wall length is Hi minus two cuts, so the straight part plus the corner cuts at both
            ' ends spans the full Hi.
            fmtHigh = CInt(fmtTop + (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - (C_Size.Bi - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            fmtHigh = CInt(fmtTop - (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            ' Final wall goes back up to the start point, although each step is rounded by CInt on
            ' its own.
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
        Else
            ' Two openings. The left one begins T3 inside the outline's left edge, is Bi1 wide,
            ' and is traced clockwise with the same cut pattern as the single opening.
            fmtLeft = CInt(orgX1 - (C_Size.Bo / 2 - C_Size.T3) * DrwScale)             '枠左側
            fmtTop = CInt(orgY1 - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DrwScale)
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + (C_Size.Bi1 - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            fmtHigh = CInt(fmtTop + (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - (C_Size.Bi1 - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            fmtHigh = CInt(fmtTop - (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            ' Right opening starts on its right wall, T5 inside the outline's right edge, and runs
            ' leftward as a mirror of the left opening. It uses width Bi2 and the same Hi and C,
            ' so its left wall depends only on Bi2 and not on T4.
            fmtLeft = CInt(orgX1 + (C_Size.Bo / 2 - C_Size.T5) * DrwScale)
            fmtTop = CInt(orgY1 - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DrwScale)
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - (C_Size.Bi2 - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft - C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            fmtHigh = CInt(fmtTop + (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop + C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + (C_Size.Bi2 - C_Size.C * 2) * DrwScale) '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = fmtWidth
            fmtTop = fmtHigh
            fmtWidth = fmtLeft + 0
            fmtHigh = CInt(fmtTop - (C_Size.Hi - C_Size.C - C_Size.C) * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
        End If

        '寸法線 W
        If flag = 0 Then
            ' Flag 0 draws the full set: the wall and opening chain, the overall width, the
            ' right-hand vertical chain and both C callouts. Any other flag value draws opening
            ' sizes and heights only.
            If P_Size.Kata = 1 Then
                '締付装置用寸法
                strTmp(0) = DataFMT(C_Size.T3, 3, 7, 5)
                ' Three spans, labelled T3, Bi and T3. The right wall reuses the T3 text because
                ' the single opening is drawn centred, so both walls come out equal on paper.
                strTmp(1) = DataFMT(C_Size.Bi, 3, 7, 5)
                strTmp(2) = strTmp(0)
                xDmline(0) = orgX1 - C_Size.Bo / 2 * DrwScale
                xDmline(1) = orgX1 - C_Size.Bi / 2 * DrwScale
                xDmline(2) = orgX1 + C_Size.Bi / 2 * DrwScale
                xDmline(3) = orgX1 + C_Size.Bo / 2 * DrwScale
                ' Both y values lie below the outline bottom, at 0.1 and 0.8 units. The overall
                ' width row uses 2 units, so the two rows stack without overlapping.
                yDmline(0) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.1 * Prt.unit
                yDmline(1) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.8 * Prt.unit
                Dmline_W(imgPrt, 3, strTmp, xDmline, yDmline, 1)
            Else
                '締付装置用寸法
                strTmp(0) = DataFMT(C_Size.T3, 3, 7, 5)
                ' Five spans, labelled T3, Bi1, T4, Bi2 and T5, over six x points. The fifth point
                ' is placed from the right edge by T5, so the Bi2 span covers whatever lies
                ' between the fourth and fifth points.
                strTmp(1) = DataFMT(C_Size.Bi1, 3, 7, 5)
                strTmp(2) = DataFMT(C_Size.T4, 3, 7, 5)
                strTmp(3) = DataFMT(C_Size.Bi2, 3, 7, 5)
                strTmp(4) = DataFMT(C_Size.T5, 3, 7, 5)
                xDmline(0) = orgX1 - C_Size.Bo / 2 * DrwScale
                xDmline(1) = orgX1 - (C_Size.Bo / 2 - C_Size.T3) * DrwScale
                xDmline(2) = orgX1 - (C_Size.Bo / 2 - C_Size.T3 - C_Size.Bi1) * DrwScale
                xDmline(3) = orgX1 - (C_Size.Bo / 2 - C_Size.T3 - C_Size.Bi1 - C_Size.T4) * DrwScale
                xDmline(4) = orgX1 + (C_Size.Bo / 2 - C_Size.T5) * DrwScale
                xDmline(5) = orgX1 + C_Size.Bo / 2 * DrwScale
                yDmline(0) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.1 * Prt.unit
                yDmline(1) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.8 * Prt.unit
                Dmline_W(imgPrt, 5, strTmp, xDmline, yDmline, 1)
            End If

            '全巾
            strTmp(0) = DataFMT(C_Size.Bo, 3, 7, 5)
            ' Overall width is a single span from the outline's left edge to its right edge. Only
            ' slot 0 is reset because the count passed is 1.
            xDmline(0) = orgX1 - C_Size.Bo / 2 * DrwScale
            xDmline(1) = orgX1 + C_Size.Bo / 2 * DrwScale
            yDmline(0) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.1 * Prt.unit
            yDmline(1) = orgY1 + C_Size.Ho / 2 * DrwScale + 2 * Prt.unit
            Dmline_W(imgPrt, 1, strTmp, xDmline, yDmline, 1)

            '寸法線H縦寸法(右側）
            strTmp(0) = DataFMT(C_Size.T1, 3, 7, 5)
            strTmp(1) = DataFMT(C_Size.Hi, 3, 7, 5)
            strTmp(2) = DataFMT(C_Size.T2, 3, 7, 5)
            ' Right-side chain with x offsets of 0.5 and 0.1 units outside the outline. Its four y
            ' points are the outline top, the opening top, the opening bottom and the outline
            ' bottom, which give the spans T1, Hi and T2.
            xDmline(0) = orgX1 + C_Size.Bo / 2 * DrwScale + 0.5 * Prt.unit
            xDmline(1) = orgX1 + C_Size.Bo / 2 * DrwScale + 0.1 * Prt.unit
            yDmline(0) = orgY1 - C_Size.Ho / 2 * DrwScale
            ' Hi is dimensioned from the opening top edge, T1 below the outline top.
            yDmline(1) = orgY1 - (C_Size.Ho / 2 - C_Size.T1) * DrwScale
            yDmline(2) = orgY1 - (C_Size.Ho / 2 - C_Size.T1 - C_Size.Hi) * DrwScale
            yDmline(3) = orgY1 + C_Size.Ho / 2 * DrwScale
            Dmline_H(imgPrt, 3, strTmp, xDmline, yDmline, 1)

            '▲を記入
            fmtLeft = CInt(orgX1 - C_Size.Bi / 2 * DrwScale)         '枠左側
            ' Horizontal C callout. Two strokes, each 0.2 unit across and 0.1 unit up or down,
            ' form a left-pointing arrowhead at the opening's left wall. The callout sits half a
            ' unit above where the lower corner cut meets the wall.
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit * 0.5)
            fmtWidth = CInt(fmtLeft + 0.2 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop - 0.1 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = CInt(orgX1 - C_Size.Bi / 2 * DrwScale)         '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit * 0.5)
            fmtWidth = CInt(fmtLeft + 0.2 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop + 0.1 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            fmtLeft = CInt(orgX1 - C_Size.Bi / 2 * DrwScale)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit * 0.5)
            ' Line between the arrowheads, exactly C long, running to the point where the corner
            ' cut meets the bottom edge.
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale)               '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            ' Arrowhead at the far end of the C line. Its strokes run back toward the left, so it
            ' points right.
            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit * 0.5)
            fmtWidth = CInt(fmtLeft - 0.2 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop - 0.1 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit * 0.5)
            fmtWidth = CInt(fmtLeft - 0.2 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop + 0.1 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            ' Extension line at the height where the corner cut meets the wall. It starts 0.1 unit
            ' right of the wall and reaches 0.6 unit past the end of the C line, leaving room for
            ' the arrow row above it.
            fmtLeft = CInt(orgX1 - Define.C_Size.Bi / 2 * DrwScale + 0.1 * Prt.unit)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale)
            fmtWidth = CInt(fmtLeft + C_Size.C * DrwScale + Prt.unit * 0.6)               '枠幅
            fmtHigh = fmtTop + 0
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            '寸法線H(左側上段)
            CurrentX = CInt(orgX1 - Define.C_Size.Bi / 2 * DrwScale)
            ' Text for C is placed one unit above the corner's upper point, left-aligned at the
            ' opening wall, so it sits above the arrow row that is half a unit up.
            CurrentY = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale - Prt.unit)
            PrtOjbct.Graphics.DrawString(DataFMT(C_Size.C, 3, 5, 5), drwFont9, Brushes.Black, CurrentX, CurrentY)

            '共通2段目
            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + 0.5 * Prt.unit)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2) * DrwScale)
            fmtWidth = CInt(fmtLeft + 0.1 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop - 0.2 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + 0.5 * Prt.unit)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2) * DrwScale)
            fmtWidth = CInt(fmtLeft - 0.1 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop - 0.2 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + 0.5 * Prt.unit)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2) * DrwScale)
            fmtWidth = fmtLeft + 0                             '枠幅
            ' Vertical line of length C, running up from the opening bottom to the level of the
            ' upper arrowhead.
            fmtHigh = CInt(fmtTop - C_Size.C * DrwScale)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + 0.5 * Prt.unit)             '枠左側
            ' Upper arrowhead at bottom minus C. Its strokes drop 0.2 unit, so it points up.
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale)
            fmtWidth = CInt(fmtLeft + 0.1 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop + 0.2 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)
            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + 0.5 * Prt.unit)             '枠左側
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2 - C_Size.C) * DrwScale)
            fmtWidth = CInt(fmtLeft - 0.1 * Prt.unit)                             '枠幅
            fmtHigh = CInt(fmtTop + 0.2 * Prt.unit)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            fmtLeft = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale)             '枠左側
            ' Vertical extension line where the corner cut meets the bottom edge. It starts 0.1
            ' unit above the bottom and rises C plus 0.6 unit.
            fmtTop = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2) * DrwScale - 0.1 * Prt.unit)
            fmtWidth = fmtLeft + 0                             '枠幅
            fmtHigh = CInt(fmtTop + -C_Size.C * DrwScale - Prt.unit * 0.6)
            PrtOjbct.Graphics.DrawLine(pic_pen, fmtLeft, fmtTop, fmtWidth, fmtHigh)

            '寸法線設定
            CurSize = PrtOjbct.Graphics.MeasureString(DataFMT(C_Size.C, 3, 5, 5), drwFont9)
            CurrentX = CInt(orgX1 - (C_Size.Bi / 2 - C_Size.C) * DrwScale + CurSize.Width)
            CurrentY = CInt(orgY1 + (C_Size.Ho / 2 - C_Size.T2) * DrwScale - CurSize.Height)
            PrtOjbct.Graphics.DrawString(DataFMT(C_Size.C, 3, 5, 5), drwFont9, Brushes.Black, CurrentX, CurrentY)
        Else
            ' Reduced set: only the opening widths and Hi are dimensioned, with no wall
            ' thicknesses and no C callouts.
            If P_Size.Kata = 1 Then
                '締付装置用寸法
                strTmp(0) = DataFMT(C_Size.Bi, 3, 7, 5)
                xDmline(0) = orgX1 - C_Size.Bi / 2 * DrwScale
                xDmline(1) = orgX1 + C_Size.Bi / 2 * DrwScale
                yDmline(0) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.1 * Prt.unit
                yDmline(1) = orgY1 + C_Size.Ho / 2 * DrwScale + 2 * Prt.unit
                Dmline_W(imgPrt, 1, strTmp, xDmline, yDmline, 1)
            Else
                '締付装置用寸法
                strTmp(0) = DataFMT(C_Size.Bi1, 3, 7, 5)
                strTmp(1) = ""
                strTmp(2) = DataFMT(C_Size.Bi2, 3, 7, 5)
                xDmline(0) = orgX1 - (C_Size.Bo / 2 - C_Size.T3) * DrwScale
                xDmline(1) = orgX1 - (C_Size.Bo / 2 - C_Size.T3 - C_Size.Bi1) * DrwScale
                xDmline(2) = orgX1 - (C_Size.Bo / 2 - C_Size.T3 - C_Size.Bi1 - C_Size.T4) * DrwScale
                xDmline(3) = orgX1 + (C_Size.Bo / 2 - C_Size.T5) * DrwScale
                yDmline(0) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.1 * Prt.unit
                yDmline(1) = orgY1 + C_Size.Ho / 2 * DrwScale + 0.8 * Prt.unit
                Dmline_W(imgPrt, 3, strTmp, xDmline, yDmline, 1)
            End If

            '寸法線H縦寸法(右側）
            strTmp(0) = DataFMT(C_Size.Hi, 3, 7, 5)
            ' Single Hi span from the opening top to the opening bottom, at the same 0.5 and 0.1
            ' unit offsets as the full chain.
            xDmline(0) = orgX1 + C_Size.Bo / 2 * DrwScale + 0.5 * Prt.unit
            xDmline(1) = orgX1 + C_Size.Bo / 2 * DrwScale + 0.1 * Prt.unit
            yDmline(0) = orgY1 - (C_Size.Ho / 2 - C_Size.T1) * DrwScale
            yDmline(1) = orgY1 - (C_Size.Ho / 2 - C_Size.T1 - C_Size.Hi) * DrwScale
            Dmline_H(imgPrt, 1, strTmp, xDmline, yDmline, 1)
        End If

        '寸法線H縦寸法(右側）
        '全高
        strTmp(0) = DataFMT(C_Size.H1, 3, 7, 5)
        ' Outermost vertical chain at 1.5 units, beyond the 0.5-unit chain, and drawn for every
        ' flag value. Its first span runs from the caller's orgY2 to the outline top (H1), and its
        ' second spans the outline itself (Ho).
        strTmp(1) = DataFMT(C_Size.Ho, 3, 7, 5)
        xDmline(0) = orgX1 + C_Size.Bo / 2 * DrwScale + 1.5 * Prt.unit
        xDmline(1) = orgX1 + C_Size.Bo / 2 * DrwScale + 0.1 * Prt.unit
        yDmline(0) = orgY2
        yDmline(1) = orgY1 - C_Size.Ho / 2 * DrwScale
        yDmline(2) = orgY1 + C_Size.Ho / 2 * DrwScale
        ' Flag 0 passes a count of 2, for both H1 and Ho. Other values pass 1, so only the H1 span
        ' between orgY2 and the outline top is requested.
        If flag = 0 Then
            Dmline_H(imgPrt, 2, strTmp, xDmline, yDmline, 1)
        Else
            Dmline_H(imgPrt, 1, strTmp, xDmline, yDmline, 1)                    '2023/3/16
        End If

        '最大外形寸法を返す
        Print_Z1 = orgY1 + C_Size.Ho / 2 * DrwScale + 3 * Prt.unit
    End Function

End Module
