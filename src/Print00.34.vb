' Draws one fixed dimensioned figure onto the printer or file graphics surface, placed below
' whatever was last drawn. The sketch is a front view and, 7 units to its right, a side profile.
' Every size is a multiple of Prt.unit, so the drawing scales with that unit. Dimension lines come
' from Dmline_H, and the text labels are measured and placed here. The routine reads CurrentY to
' find its top and then sets CurrentY below the figure, so calls must run in page order.
Option Compare Text

Imports System.Drawing.Printing
Partial Module Print00

    '-----------------------------------------------------------------------------------
    '   図面の表示
    '
    '   <<< 図５パンタグラフねじり抵抗用 >>>
    '-----------------------------------------------------------------------------------
    Public Sub Print_Z4(ByVal imgPrt As String)

        ' HH (6.25 units) and LL (5 units) are the height and width of the outer rectangle centred
        ' on (kx, ky); most coordinates below are offsets from its edges kx±LL/2 and ky±HH/2.
        Dim HH As Double
        Dim LL As Double
        Dim kx As Double
        Dim ky As Double
        Dim ss As Integer, sc As Integer

        Dim X(5) As Double
        Dim strArray() As String
        Dim D(5) As Double
        ReDim strArray(5)

        Dim bPen As New Pen(Brushes.Black)
        Dim sz As New SizeF
        Dim xx As Double
        Dim yy As Double
        Dim CpX As Double
        Dim LH As Double    ' 線の長さ(横)
        Dim RR As Double
        Dim R As Double

        Dim CX As Integer
        Dim CY As Integer
        Dim SW As Integer
        Dim SH As Integer

        '円孤
        Dim XX0 As Integer
        Dim YY0 As Integer


        '******************************************************************************
        '   現在のプリンターを開く
        '******************************************************************************
        Dim G As Object
        ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p; any
        ' other value draws through g_f.
        If imgPrt = "Printer" Then
            G = g_p
        Else
            G = g_f
        End If
        With G.Graphics
            sz = .MeasureString("あ", drwFont10)


            '******************************************************************************
            '   印刷処理
            '******************************************************************************
            xx = sz.Width
            yy = sz.Height

            HH = 6.25 * Prt.unit               ' ねじりにより生じるたわみの寸法(図面には記載されない寸法)
            LL = 5 * Prt.unit               ' たわみの終点から取り付け面までの距離(図面には記載されない寸法)
            RR = 0.5 * Prt.unit             ' 補助線と円の隙間
            R = 0.5 * Prt.unit              ' 補助線の始点からの隙間
            LH = 0.3 * Prt.unit             ' 線の長さ・短さ

            kx = FILOPEN.LMARGIN + 6 * Prt.unit
            ky = FILOPEN.LMARGIN + 4 * Prt.unit + CurrentY

            ' CpX is the x of the side profile's vertical edge: kx + 2.5 + 4.5 = kx + 7 units,
            ' leaving 4.5 units of clear space right of the front view.
            CpX = kx + LL / 2 + 4.5 * Prt.unit

            CX = CInt(kx - LL / 2)
            CY = CInt(ky - HH / 2)
            SW = CInt(LL)
            SH = CInt(HH)

            .DrawRectangle(bPen, CX, CY, SW, SH)

            ' Traces an inner outline inset by R horizontally and RR vertically, with corners
            ' chamfered by LH. Each segment starts where the last ended (CX,CY = SW,SH). The
            ' straight runs are LL−2(R+LH) = 3.4 units wide and HH−2(RR+LH) = 4.65 units tall, so
            ' the eight strokes close on the start point.
            CurrentX = CInt(kx - LL / 2 + R)
            CurrentY = CInt(ky - HH / 2 + RR + LH)
            CX = CurrentX
            CY = CurrentY
            SW = CInt(CX + LH)
            SH = CInt(CY - LH)

            .Drawline(bPen, CX, CY, SW, SH)
            CX = SW
            CY = SH
            SW = CInt(CX + LL - (R + LH) * 2)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX + LH)
            SH = CInt(CY + LH)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CX
            SH = CInt(CY + HH - (RR + LH) * 2)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX - LH)
            SH = CInt(CY + LH)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX - (LL - (R + LH) * 2))
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX - LH)
            SH = CInt(CY - LH)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CX
            SH = CInt(CY - (HH - (RR + LH) * 2))
            .Drawline(bPen, CX, CY, SW, SH)


            ' A full-width top strip RR high, then two side strips R wide that run from below it
            ' down to 3 units below the top edge.
            CX = CInt(kx - LL / 2)
            CY = CInt(ky - HH / 2)
            SW = CInt(LL)
            SH = CInt(RR)
            .DrawRectangle(bPen, CX, CY, SW, SH)

            CX = CInt(kx - LL / 2)
            CY = CInt(ky - HH / 2 + RR)
            SW = CInt(R)
            SH = CInt(3 * Prt.unit - RR)
            .DrawRectangle(bPen, CX, CY, SW, SH)

            CX = CInt(kx + LL / 2 - R)
            CY = CInt(ky - HH / 2 + RR)
            SW = CInt(R)
            SH = CInt(3 * Prt.unit - RR)
            .DrawRectangle(bPen, CX, CY, SW, SH)


            '------------------------------------------------------------------------
            '   引出し線とマーク
            '------------------------------------------------------------------------
            CX = CInt(CpX)
            ' Side profile: right 1.13 units, then a slanted edge that drops HH and moves left
            ' 1.13×HH/3 ≈ 2.35 units. Then right by 1.13×(HH−3)/3 ≈ 1.22 units and up HH. The
            ' slant crosses x=CpX exactly 3 units below the top, and the last two strokes return
            ' to the start within CInt rounding.
            CY = CInt(ky - HH / 2)
            SW = CInt(CX + 1.13 * Prt.unit)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX - 1.13 * Prt.unit * (HH) / (3 * Prt.unit))
            SH = CInt(CY + HH)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX + 1.13 * Prt.unit * (HH - 3 * Prt.unit) / (3 * Prt.unit))
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CX
            SH = CInt(CY - HH)
            .Drawline(bPen, CX, CY, SW, SH)


            ' X(1) and X(0) hold the inner and outer x of the dimension; D(0) and D(1) are the two
            ' measured y levels. Here they span from the middle of the top strip down to the
            ' 3-unit level.
            strArray(0) = "yc1"
            X(1) = kx + LL / 2 + 0.1 * Prt.unit
            X(0) = kx + LL / 2 + 0.5 * Prt.unit
            D(0) = ky - HH / 2 + RR / 2
            D(1) = ky - HH / 2 + 3 * Prt.unit
            Call Dmline_H(imgPrt, 1, strArray, X, D, 1)

            strArray(0) = "yc2"
            X(1) = kx - LL / 2 - 0.1 * Prt.unit
            X(0) = kx - LL / 2 - 0.5 * Prt.unit
            D(0) = ky - HH / 2 + RR + (3 * Prt.unit - RR) / 2       ' 引出し線とマーク
            D(1) = ky - HH / 2 + 3 * Prt.unit
            Call Dmline_H(imgPrt, 1, strArray, X, D, 0)

            ' The extension line runs from just right of the rectangle to its left edge minus 0.1
            ' unit, which matches yc2's X(1). This carries yc2's upper level across the whole
            ' front view.
            CX = CInt(kx + LL / 2 + 0.05 * Prt.unit)
            CY = CInt(D(0))
            SW = CInt(CX - LL - 0.15 * Prt.unit)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            ' Joins the 3-unit level of the front view to the point where the profile's slant
            ' crosses CpX.
            CX = CInt(kx + LL / 2 + 0.1 * Prt.unit)
            CY = CInt(ky - HH / 2 + 3 * Prt.unit)
            SW = CInt(CpX - 0.1 * Prt.unit)
            SH = CInt(ky - HH / 2 + 3 * Prt.unit)
            .Drawline(bPen, CX, CY, SW, SH)


            CX = CInt(kx)
            CY = CInt(ky - HH / 2 + RR / 2)
            SW = CInt(CX + LL / 2)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)


            strArray(0) = "x"
            X(1) = kx + LL / 2 + 0.1 * Prt.unit
            X(0) = kx + LL / 2 + 1.1 * Prt.unit
            D(0) = ky - HH / 2
            D(1) = ky - HH / 2 + 3 * Prt.unit
            Call Dmline_H(imgPrt, 1, strArray, X, D, 1)

            strArray(0) = "x"
            ' The second "x" dimension sits beside the profile. The line after it extends D(1)
            ' from CpX to this dimension's inner x, because no outline edge reaches there.
            X(1) = CpX + 0.85 * Prt.unit
            X(0) = CpX + 2.1 * Prt.unit
            D(0) = ky - HH / 2
            D(1) = ky - HH / 2 + 3 * Prt.unit
            Call Dmline_H(imgPrt, 1, strArray, X, D, 1)

            CX = CInt(CpX + 0.1 * Prt.unit)
            CY = CInt(D(1))
            SW = CInt(X(1))
            SH = CInt(D(1))
            .Drawline(bPen, CX, CY, SW, SH)


            '-------------------------------------------------------------------------------
            '   寸法表示
            '-------------------------------------------------------------------------------
            Dim str As String
            str = "εc"
            sz = .MeasureString(str, drwFont10)
            CurrentX = CpX + 0.3 * Prt.unit
            CurrentY = ky - HH / 2 - sz.Height
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)

            strArray(0) = "d2"
            X(1) = CpX + 1.85 * Prt.unit
            X(0) = CpX + 3.1 * Prt.unit
            D(0) = ky - HH / 2
            ' d2 spans from the top edge to RR above the bottom edge, the lower boundary of the
            ' inner outline.
            D(1) = ky + HH / 2 - RR
            Call Dmline_H(imgPrt, 1, strArray, X, D, 1)

            CX = CInt(CpX)
            CY = CInt(D(1))
            ' The short stroke extends 0.75×1.8/1.4 ≈ 0.96 unit left of CpX at the d2 lower level.
            SW = CInt(CX - 0.75 * Prt.unit * (1.8 * Prt.unit) / (1.4 * Prt.unit))
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CX = CInt(CpX)
            CY = CInt(D(1))
            SW = CInt(X(1))
            SH = CInt(D(1))
            .Drawline(bPen, CX, CY, SW, SH)


            str = "T2"
            sz = .MeasureString(str, drwFont10)
            ' T2 is right-aligned against the rectangle's left edge and vertically centred on the
            ' d2 lower level; εt2 below reuses that CurrentY.
            CurrentX = kx - LL / 2 - sz.Width
            CurrentY = D(1) - sz.Height / 2
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)

            str = "εt2"
            sz = .MeasureString(str, drwFont10)
            CurrentX = kx + LL / 2 + 3 * Prt.unit - sz.Width / 2
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)

            str = "AP"
            sz = .MeasureString(str, drwFont10)
            CurrentX = kx + LL / 2 - R / 2 - sz.Width / 2
            CurrentY = D(1) - sz.Height
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)

            str = "AC1"
            sz = .MeasureString(str, drwFont10)
            ' AC1 leader: a slanted stroke from the top strip's centre line goes up 0.5 unit. It
            ' then runs horizontally as long as the measured label, and the text sits on top of
            ' that run.
            CX = CInt(kx - 0.5 * Prt.unit)
            CY = CInt(ky - HH / 2 + RR / 2)
            SW = CInt(CX + Prt.unit * 0.1)
            SH = CInt(CY - Prt.unit * 0.5)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = SW
            CY = SH
            SW = CInt(CX + sz.Width)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CurrentX = CX
            CurrentY = CInt(SH - sz.Height)
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)


            str = "AC2"
            sz = .MeasureString(str, drwFont10)
            ' AC2 leader starts at the middle of the right side strip, 2.2 units below the top,
            ' and runs 1.2 units left; the label sits above its far end.
            CX = CInt(kx + LL / 2 - R / 2)
            CY = CInt(ky - HH / 2 + 2.2 * Prt.unit)
            SW = CInt(CX - Prt.unit * 1.2)
            SH = CY
            .Drawline(bPen, CX, CY, SW, SH)

            CurrentX = SW
            CurrentY = CInt(SH - sz.Height)
            .DrawString(str, drwFont10, Brushes.Black, CurrentX, CurrentY)


            ' The two 0.2-unit strokes angled ±0.1 unit from the leader's start form an arrowhead
            ' pointing right at the side strip.
            CX = CInt(kx + LL / 2 - R / 2)
            CY = CInt(ky - HH / 2 + 2.2 * Prt.unit)
            SW = CInt(CX - 0.2 * Prt.unit)
            SH = CInt(CY - 0.1 * Prt.unit)
            .Drawline(bPen, CX, CY, SW, SH)

            CX = CInt(kx + LL / 2 - R / 2)
            CY = CInt(ky - HH / 2 + 2.2 * Prt.unit)
            SW = CInt(CX - 0.2 * Prt.unit)
            SH = CInt(CY + 0.1 * Prt.unit)
            .Drawline(bPen, CX, CY, SW, SH)

            ' The 2-unit square is centred on (CpX, top+3), the point where the slant crosses. The
            ' arc starts at −225° and sweeps 320°, so it nearly encircles that point and leaves a
            ' 40° gap.
            CX = CInt(CpX - Prt.unit * 1)
            CY = CInt(ky - HH / 2 + 3 * Prt.unit - Prt.unit * 1)
            XX0 = CInt(Prt.unit * 2)
            YY0 = CInt(Prt.unit * 2)
            ss = -225
            sc = 320
            .DrawArc(bPen, CX, CY, XX0, YY0, ss, sc)

            '------------------------------------------------------------------------
            '------( 寸法値 )-----------------------------------------
            str = "M=10"
            sz = .MeasureString(str, drwFont10)

            CurrentX = CInt(CpX + 0.3 * Prt.unit)
            CurrentY = CInt(ky + 0.05 * Prt.unit)
            .DrawString(str, drwFont9, Brushes.Black, CurrentX, CurrentY)

            '-----------------( 外径寸法 )--------------
            Dim OperRT As New Rectangle(CInt(kx - LL / 2 + R), CInt(ky + HH / 2 - RR), CInt(Prt.unit * 0.07), CInt(Prt.unit * 0.07))
            .DrawEllipse(bPen, OperRT)

            Dim OperRT2 As New Rectangle(CInt(kx + LL / 2 - R), CInt(ky + HH / 2 - RR), CInt(Prt.unit * 0.07), CInt(Prt.unit * 0.07))
            .DrawEllipse(bPen, OperRT2)

            ' Leaves CurrentY 0.2 unit below the rectangle's bottom so the next drawing starts
            ' beneath this figure.
            CurrentY = CInt(ky + HH / 2 + 0.2 * Prt.unit)
        End With
        bPen.Dispose()

    End Sub
End Module
