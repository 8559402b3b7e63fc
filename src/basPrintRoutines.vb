' Draws engineering figures and tables into a Word document through its Shapes collection: a
' layered soil column with a box section beside it, and two stacked result tables with a plotted
' FL profile. The drawing routines compute page coordinates in points from shared data (C_Size,
' P_Size, S_data, C_data, H_data, So_cnt, HSo_cnt) and from the document held in
' basPrintPC.objDoc. They hand each line, freeform, oval or text box to small helpers that select
' a named bookmark, add one shape and return its name. Each composite routine gathers those names
' in a Collection and copies them into an array at the end, and the larger routines call
' DrawBoxculvert, DrawSurfaceMark and DrawGWMark for the repeated symbols. Other routines write
' text or fields into bookmarks, delete table rows, group shapes and choose the report printer by
' P_Size.Kozo.
Option Compare Text
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Imports VB = Microsoft.VisualBasic


Module basPrintRoutines
    ''' <summary>Word's dash styles, for SetDrawLine2's intDash.</summary>
    Public Enum eLineStyle
        ''' <summary>
        ''' The numbers are written to Line.DashStyle unchanged by SetDrawLine2, which skips the
        ''' assignment when it receives 0.
        ''' </summary>
        SOLID_LINE = 1
        SHORT_DASH_LINE = 4
        ALT_SHORT_DASH_LINE = 5
    End Enum
    ''' <summary>
    ''' Draws the outer outline given in dbPoint as one freeform, then one or two inner openings
    ''' with 45-degree chamfered corners, all measured from dbPoint(0) and scaled by
    ''' a_sngLengthUnit. P_Size.Kata = 1 gives a single opening of width Bi; any other value gives
    ''' two openings of widths Bi1 and Bi2 separated by T4. Each opening is traced from its left
    ''' wall across the top, down the right side, back along the bottom and up again, so the nine
    ''' points close on pvPoint(0).
    ''' </summary>
    Public Function DrawBoxculvert( _
                ByRef a_strBookmark As String, _
                ByRef dbPoint() As basPrintPC.points, ByRef a_sngLengthUnit As Single) As String

        ' Nine points: the eight corners of a chamfered opening plus a repeat of the first so the
        ' freeform closes.
        Dim pvPoint(8) As basPrintPC.points

        Dim vnItem As Collection
        Dim i As Short
        vnItem = New Collection

        ' dbPoint is drawn exactly as passed; the callers in this module pass a closed five-point
        ' rectangle.
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, dbPoint))

        ' Only the inner openings depend on P_Size.Kata; the outer outline above is the same in
        ' both cases.
        If P_Size.Kata = 1 Then
            ' The opening starts T3 in from the left and T1 + C down from the top, on the left
            ' wall just below the top-left chamfer. Example with T3 = 0.3, T1 = 0.3, C = 0.1, Bi =
            ' 2, Hi = 1.5 and unit 50: p0 = origin + (15, 20), p1 = + (20, 15), p2 = + (110, 15),
            ' p3 = + (115, 20), so the opening spans 100 points, Bi times the unit.
            pvPoint(0).X = dbPoint(0).X + C_Size.T3 * a_sngLengthUnit
            pvPoint(0).Y = dbPoint(0).Y + (C_Size.T1 + C_Size.C) * a_sngLengthUnit

            pvPoint(1).X = pvPoint(0).X + C_Size.C * a_sngLengthUnit
            pvPoint(1).Y = pvPoint(0).Y - C_Size.C * a_sngLengthUnit

            ' Subtracting 2 * C keeps the total inner width at Bi, because each chamfer on either
            ' side adds C horizontally.
            pvPoint(2).X = pvPoint(1).X + (C_Size.Bi - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(2).Y = pvPoint(1).Y

            pvPoint(3).X = pvPoint(2).X + C_Size.C * a_sngLengthUnit
            pvPoint(3).Y = pvPoint(2).Y + C_Size.C * a_sngLengthUnit

            pvPoint(4).X = pvPoint(3).X
            ' The straight side is Hi - 2C long so that the two chamfers bring the full inner
            ' height to Hi; with the example above it is 65 points plus 5 at each chamfer.
            pvPoint(4).Y = pvPoint(3).Y + (C_Size.Hi - (2 * C_Size.C)) * a_sngLengthUnit

            pvPoint(5).X = pvPoint(4).X - C_Size.C * a_sngLengthUnit
            pvPoint(5).Y = pvPoint(4).Y + C_Size.C * a_sngLengthUnit

            pvPoint(6).X = pvPoint(5).X - (C_Size.Bi - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(6).Y = pvPoint(5).Y

            pvPoint(7).X = pvPoint(6).X - C_Size.C * a_sngLengthUnit
            pvPoint(7).Y = pvPoint(6).Y - C_Size.C * a_sngLengthUnit

            ' The closing point equals the start so ConvertToShape yields a closed outline rather
            ' than an open path.
            pvPoint(8).X = pvPoint(0).X
            pvPoint(8).Y = pvPoint(0).Y

            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))
        Else
            '１本管用
            pvPoint(0).X = dbPoint(0).X + C_Size.T3 * a_sngLengthUnit
            ' The left opening of the two-opening case follows the same path with Bi1 in place of
            ' Bi.
            pvPoint(0).Y = dbPoint(0).Y + (C_Size.T1 + C_Size.C) * a_sngLengthUnit

            pvPoint(1).X = pvPoint(0).X + C_Size.C * a_sngLengthUnit
            pvPoint(1).Y = pvPoint(0).Y - C_Size.C * a_sngLengthUnit

            pvPoint(2).X = pvPoint(1).X + (C_Size.Bi1 - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(2).Y = pvPoint(1).Y

            pvPoint(3).X = pvPoint(2).X + C_Size.C * a_sngLengthUnit
            pvPoint(3).Y = pvPoint(2).Y + C_Size.C * a_sngLengthUnit

            pvPoint(4).X = pvPoint(3).X
            pvPoint(4).Y = pvPoint(3).Y + (C_Size.Hi - (2 * C_Size.C)) * a_sngLengthUnit

            pvPoint(5).X = pvPoint(4).X - C_Size.C * a_sngLengthUnit
            pvPoint(5).Y = pvPoint(4).Y + C_Size.C * a_sngLengthUnit

            pvPoint(6).X = pvPoint(5).X - (C_Size.Bi1 - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(6).Y = pvPoint(5).Y

            pvPoint(7).X = pvPoint(6).X - C_Size.C * a_sngLengthUnit
            pvPoint(7).Y = pvPoint(6).Y - C_Size.C * a_sngLengthUnit

            pvPoint(8).X = pvPoint(0).X
            pvPoint(8).Y = pvPoint(0).Y

            ' pvPoint is overwritten for the second opening only after the first has already been
            ' turned into a shape.
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            '２本管用
            pvPoint(0).X = dbPoint(0).X + (C_Size.T3 + C_Size.Bi1 + C_Size.T4) * a_sngLengthUnit
            ' The second opening starts after the left wall T3, the first opening Bi1 and the
            ' middle wall T4; for example T3 = 0.3, Bi1 = 1.5, T4 = 0.2 at unit 50 puts it 100
            ' points right of the origin.
            pvPoint(0).Y = dbPoint(0).Y + (C_Size.T1 + C_Size.C) * a_sngLengthUnit

            pvPoint(1).X = pvPoint(0).X + C_Size.C * a_sngLengthUnit
            pvPoint(1).Y = pvPoint(0).Y - C_Size.C * a_sngLengthUnit

            pvPoint(2).X = pvPoint(1).X + (C_Size.Bi2 - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(2).Y = pvPoint(1).Y

            pvPoint(3).X = pvPoint(2).X + C_Size.C * a_sngLengthUnit
            pvPoint(3).Y = pvPoint(2).Y + C_Size.C * a_sngLengthUnit

            pvPoint(4).X = pvPoint(3).X
            pvPoint(4).Y = pvPoint(3).Y + (C_Size.Hi - (2 * C_Size.C)) * a_sngLengthUnit

            pvPoint(5).X = pvPoint(4).X - C_Size.C * a_sngLengthUnit
            pvPoint(5).Y = pvPoint(4).Y + C_Size.C * a_sngLengthUnit

            pvPoint(6).X = pvPoint(5).X - (C_Size.Bi2 - (2 * C_Size.C)) * a_sngLengthUnit
            pvPoint(6).Y = pvPoint(5).Y

            pvPoint(7).X = pvPoint(6).X - C_Size.C * a_sngLengthUnit
            pvPoint(7).Y = pvPoint(6).Y - C_Size.C * a_sngLengthUnit

            pvPoint(8).X = pvPoint(0).X
            pvPoint(8).Y = pvPoint(0).Y

            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))
        End If

        ' Collection indexes are one-based, so element i of the zero-based array takes vnItem(i +
        ' 1); the array length equals the number of shapes added.
        Dim FFF(vnItem.Count - 1) As String
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Function

    ''' <summary>
    ''' Lays out a soil-layer table in the left half of the rectangle a_arrUdtRectPos and, in the
    ''' right half, the box section set below the ground line with its dimension lines, an optional
    ''' water level and labels. It reads the X of corners 0 and 1 and the Y of corners 0 and 3.
    ''' Layer thicknesses h from C_data are accumulated in sngc and scaled by a_sngLengthUnit, so
    ''' both halves share one vertical scale, and a_atrPictureTitle is centred under the base line.
    ''' </summary>
    Public Sub DrawDosituzu1( _
        ByRef a_strBookmark As String, ByRef a_arrUdtRectPos() As basPrintPC.points, _
        ByRef a_sngLengthUnit As Single, ByRef a_atrPictureTitle As String)

        Dim avPos(4) As basPrintPC.points
        Dim avPointCyuo() As basPrintPC.points

        Dim i As Short
        Dim FFF() As Object
        Dim vnItem As Collection
        Dim p_txtstyleL As basPrintPC.p_TextBox
        Dim sngc As Single

        Dim PP, lngSp As Double
        vnItem = New Collection

        ' PP is the horizontal middle of the rectangle, the border between the layer table and the
        ' section drawing. Example: X from 50 to 550 gives PP = 300 and a rectangle width W of
        ' 500.
        PP = (a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 + a_arrUdtRectPos(0).X
        lngSp = (a_arrUdtRectPos(3).Y - a_arrUdtRectPos(0).Y) / 2 + a_arrUdtRectPos(0).Y

        ' A two-point buffer reused for every straight line below; each helper call turns its
        ' current contents into a shape before they are overwritten.
        ReDim avPointCyuo(1)
        ' Runs So_cnt + 1 times, once per layer boundary, so the last pass draws only the bottom
        ' boundary lines; sngc is the depth, in model units, of the boundary being drawn. Example:
        ' thicknesses 1.5 and 2.0 at unit 20 put boundaries at the top, top + 30 and top + 70.
        For i = 0 To So_cnt
            '中央線(左)
            avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40
            ' sngc begins at zero as a new Single, so the first boundary lies on the rectangle
            ' top.
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

            ' The first segment is 45 points long, from 40 to 85 right of the rectangle edge,
            ' leaving the first 40 points for the thickness text.
            avPointCyuo(1).X = avPointCyuo(0).X + 45

            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            '中央線(右)
            avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5
            ' The second segment runs from 90 to PP, leaving a 5-point gap after the first so the
            ' two columns read as separate.
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

            avPointCyuo(1).X = PP
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            ' The per-layer lines and labels need C_data(i), so they are skipped on the final
            ' boundary pass.
            If i < So_cnt Then
                '寸法線①
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 5
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + C_data(i).h * a_sngLengthUnit
                ' Arrowed vertical at 45 spans the layer thickness; SetDrawLine3 puts arrowheads
                ' at both ends.
                vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))

                '寸法線②
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + C_data(i).h * a_sngLengthUnit
                ' The plain verticals at 90, 135, PP - 45 and PP form the column borders of the
                ' table for this layer.
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線③
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5 + 45
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + C_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線④
                avPointCyuo(0).X = PP - 45
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + C_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線⑤
                avPointCyuo(0).X = PP

                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + C_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))


                '厚さ
                p_txtstyleL.Left = a_arrUdtRectPos(0).X
                ' The top centres an 18-point box vertically in the layer, (h * unit - 18) / 2
                ' below the layer top. Example: h = 2.0 at unit 20 gives a 40-point layer and an
                ' offset of 11.
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (C_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).h, "#,##0.000"), "Left"))

                '深さ
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 5 + 2.5
                ' The cumulative depth label sits at the bottom of the layer, its top 18 above the
                ' lower boundary, next to the arrow line, and shows sngc + h, the depth of that
                ' lower boundary.
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (C_data(i).h * a_sngLengthUnit - 18)
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber((sngc + C_data(i).h), "#,##0.000"), "Center"))

                '種類
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 5 + (-17.5)
                ' A left of 72.5 with width 80 centres the text at 112.5, midway between the
                ' column borders at 90 and 135.
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (C_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 80
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, C_data(i).Skbun, "Center"))

                '本数
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 45 + 5 + (((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 40 - 5) - (45 + 45 + 45) - 40) / 2
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (C_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, CStr(C_data(i).n), "Center"))

                '据れ率
                p_txtstyleL.Left = basPrintPC.objDoc.PageSetup.PageWidth / 2 - 45 + 2.5
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (C_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).rt1, "#,##0.00"), "Center"))

            End If

            ' sngc advances only after the row is drawn, so each row's top sits at the total depth
            ' of the layers above it.
            sngc = sngc + C_data(i).h

        Next i

        '中央線(左)
        ReDim avPointCyuo(1)
        ' Ground line across the right half, from the page middle to the rectangle's right edge,
        ' at the rectangle top (depth zero).
        avPointCyuo(0).X = basPrintPC.objDoc.PageSetup.PageWidth / 2
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = a_arrUdtRectPos(1).X

        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
        '中央線(右)
        avPointCyuo(0).X = basPrintPC.objDoc.PageSetup.PageWidth / 2
        ' Base line at the total depth reached by the loop, closing the right half at the same
        ' level as the table's last boundary.
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

        avPointCyuo(1).X = a_arrUdtRectPos(1).X
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        ' Reduced to one point because DrawSurfaceMark takes a single start position.
        ReDim avPointCyuo(0)


        '1本管
        avPointCyuo(0).X = PP + 10
        ' The hatched strip starts 10 right of PP on the ground line; DrawSurfaceMark extends it
        ' 82 points to the right.
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y
        vnItem.Add(basPrintRoutines.DrawSurfaceMark(a_strBookmark, avPointCyuo(0)))

        ' The box's left edge centres the outer width Bo on PP + W / 4, the middle of the right
        ' half; its top is H1 below the ground line. Example: PP = 300, W = 500, Bo = 3 at unit 20
        ' gives a left of 395 and a width of 60.
        avPos(0).X = PP + (a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 4 - (C_Size.Bo / 2 * a_sngLengthUnit)
        avPos(0).Y = a_arrUdtRectPos(0).Y + C_Size.H1 * a_sngLengthUnit

        avPos(1).X = avPos(0).X + C_Size.Bo * a_sngLengthUnit
        avPos(1).Y = avPos(0).Y

        avPos(2).X = avPos(1).X
        avPos(2).Y = avPos(1).Y + C_Size.Ho * a_sngLengthUnit

        avPos(3).X = avPos(2).X - C_Size.Bo * a_sngLengthUnit
        avPos(3).Y = avPos(2).Y

        avPos(4).X = avPos(0).X
        ' The fifth point repeats the first so DrawBoxculvert draws a closed outer rectangle.
        avPos(4).Y = avPos(0).Y

        vnItem.Add(basPrintRoutines.DrawBoxculvert(a_strBookmark, avPos, a_sngLengthUnit))

        ' Back to two points for the remaining straight lines.
        ReDim avPointCyuo(1)
        ' Short extension lines from 5 to 25 right of the box mark the levels that the arrows
        ' drawn at box right + 10 run between: the box top here, then T1 below it, then T2 above
        ' the bottom.
        avPointCyuo(0).X = avPos(1).X + 5
        avPointCyuo(0).Y = avPos(1).Y
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        avPointCyuo(0).X = avPos(1).X + 5
        avPointCyuo(0).Y = avPos(1).Y + C_Size.T1 * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        ' Dashed line at half the box height across the inner opening, inset 5 at each end; its
        ' length comes from Bi or Bi1 according to P_Size.Kata, and the literal 4 is the value
        ' eLineStyle names SHORT_DASH_LINE.
        avPointCyuo(0).X = avPos(0).X + C_Size.T1 * a_sngLengthUnit + 5
        avPointCyuo(0).Y = avPos(0).Y + (C_Size.Ho / 2) * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + (IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit) - 10
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, avPointCyuo, intDash:=4))

        avPointCyuo(0).X = avPos(2).X + 5
        avPointCyuo(0).Y = avPos(2).Y - C_Size.T2 * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        ' Water level parts appear only when S_data.Type_W = 1: a line at depth hw from PP + 5 to
        ' 5 short of the box, then the DrawGWMark symbol with its apex 8 further left on the same
        ' level.
        If S_data.Type_W = 1 Then
            '---水位--１本管
            avPointCyuo(0).X = PP + 5
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + S_data.hw * a_sngLengthUnit
            avPointCyuo(1).X = avPos(0).X - 5
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            avPointCyuo(0).X = avPos(0).X - 5 - 8
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + S_data.hw * a_sngLengthUnit
            vnItem.Add(basPrintRoutines.DrawGWMark(a_strBookmark, avPointCyuo(0)))
        End If


        ' Vertical ticks run from 5 to 35 below the box; the width arrow drawn later 30 below
        ' crosses them. With one opening the ticks sit T3 in from each lower corner.
        If P_Size.Kata = 1 Then
            '寸法線（Ｂ）
            avPointCyuo(0).X = avPos(3).X + (C_Size.T3 * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(3).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

            avPointCyuo(0).X = avPos(2).X - (C_Size.T3 * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(2).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
        Else
            '２本管寸法線（Ｂ）
            avPointCyuo(0).X = avPos(3).X + (C_Size.T3 * a_sngLengthUnit)
            ' With two openings the ticks sit at T3, T3 + Bi1 and T3 + Bi1 + T4 from the left
            ' corner and T5 in from the right corner, bounding the spans Bi1 and Bi2.
            avPointCyuo(0).Y = avPos(3).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

            avPointCyuo(0).X = avPos(3).X + ((C_Size.T3 + C_Size.Bi1) * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(3).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

            avPointCyuo(0).X = avPos(3).X + ((C_Size.T3 + C_Size.Bi1 + C_Size.T4) * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(3).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

            avPointCyuo(0).X = avPos(2).X - (C_Size.T5 * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(2).Y + 5
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + 30
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
        End If

        '寸法線（H1）
        avPointCyuo(0).X = avPos(1).X + 10
        ' H1 dimension: an arrowed line from the ground line down to the box top, 10 right of the
        ' box, inside the 5 to 25 extension lines.
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + C_Size.H1 * a_sngLengthUnit
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))
        '寸法線（Ｈ）
        avPointCyuo(0).X = avPos(0).X + (C_Size.T3 * a_sngLengthUnit) + IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit / 3
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + (C_Size.H1 + C_Size.Ho / 2) * a_sngLengthUnit
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))

        '蓋厚
        avPointCyuo(0).X = avPos(1).X + 10
        ' Arrow from T1 below the box top, Hi long, beside the same extension lines.
        avPointCyuo(0).Y = avPos(1).Y + (C_Size.T1 * a_sngLengthUnit)

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + C_Size.Hi * a_sngLengthUnit
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))

        If S_data.Type_W = 1 Then
            '----水位---１本管
            avPointCyuo(0).X = PP + 10
            ' Arrow from the ground line down to the water level, 10 right of PP, over the hatched
            ' strip's start.
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + S_data.hw * a_sngLengthUnit
            vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))
        End If


        '厚さ
        If P_Size.Kata = 1 Then
            '---１本管
            avPointCyuo(0).X = avPos(3).X + C_Size.T3 * a_sngLengthUnit
            ' Arrow 30 below the box bottom spanning the single opening from T3 across Bi, meeting
            ' the two ticks.
            avPointCyuo(0).Y = avPos(3).Y + 30
            avPointCyuo(1).X = avPointCyuo(0).X + (C_Size.Bi * a_sngLengthUnit)
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))
        Else
            ' Two openings get one arrow per span, each starting at its left tick.
            avPointCyuo(0).X = avPos(3).X + (C_Size.T3 * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(3).Y + 30
            avPointCyuo(1).X = avPointCyuo(0).X + (C_Size.Bi1 * a_sngLengthUnit)
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))

            avPointCyuo(0).X = avPos(3).X + ((C_Size.T3 + C_Size.Bi1 + C_Size.T4) * a_sngLengthUnit)
            avPointCyuo(0).Y = avPos(3).Y + 30
            avPointCyuo(1).X = avPointCyuo(0).X + (C_Size.Bi2 * a_sngLengthUnit)
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))
        End If
        '寸法線（H1）値
        p_txtstyleL.Left = avPos(1).X + 15
        ' H1 value, 15 right of the box and centred vertically on its arrow.
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (C_Size.H1 * a_sngLengthUnit - 18) / 2
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.H1, "#,##0.000"), "Left"))
        '寸法線（Ｈ）値
        p_txtstyleL.Left = avPos(0).X + (C_Size.T3 * a_sngLengthUnit) + ((IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit) / 3) + 5
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (((C_Size.H1 + C_Size.Ho / 2) * a_sngLengthUnit - 18) / 2)
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(S_data.Z, "#,##0.000"), "Left"))
        '蓋厚値
        p_txtstyleL.Left = avPos(1).X + 15
        ' Hi value, centred on the arrow that starts T1 below the box top.
        p_txtstyleL.Top = avPos(1).Y + C_Size.T1 * a_sngLengthUnit + (C_Size.Hi * a_sngLengthUnit - 18) / 2
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Hi, "#,##0.000"), "Left"))

        If S_data.Type_W = 1 Then
            '----水位---１本管
            p_txtstyleL.Left = PP + 15
            ' Water level value, centred on the arrow at PP + 10.
            p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (S_data.hw * a_sngLengthUnit - 18) / 2
            p_txtstyleL.Width = 40
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(S_data.hw, "#,##0.000"), "Left"))
        End If


        '厚さ値
        If P_Size.Kata = 1 Then
            '１本管
            p_txtstyleL.Left = avPos(3).X + (C_Size.Bo * a_sngLengthUnit - 40) / 2
            ' Width labels sit just above the arrow line, their top 30 - 18 below the box; the
            ' single-opening label is centred on the full outer width Bo.
            p_txtstyleL.Top = avPos(3).Y + 30 - 18
            p_txtstyleL.Width = 40
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Bi, "#,##0.000"), "Center"))
        Else
            ' Each two-opening label is centred on its own span, Bi1 here and Bi2 below.
            p_txtstyleL.Left = avPos(3).X + (C_Size.T3 * a_sngLengthUnit) + (C_Size.Bi1 * a_sngLengthUnit - 40) / 2
            p_txtstyleL.Top = avPos(3).Y + 30 - 18
            p_txtstyleL.Width = 40
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Bi1, "#,##0.000"), "Center"))

            p_txtstyleL.Left = avPos(3).X + ((C_Size.T3 + C_Size.Bi1 + C_Size.T4) * a_sngLengthUnit) + (C_Size.Bi2 * a_sngLengthUnit - 40) / 2
            p_txtstyleL.Top = avPos(3).Y + 30 - 18
            p_txtstyleL.Width = 40
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Bi2, "#,##0.000"), "Center"))
        End If

        '種類
        p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 45 + 5 + (((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 40 - 5) - (45 + 45 + 45) - 40) / 2
        ' Column headers sit 18 above the rectangle top; the N header uses the same left as the
        ' per-layer n values so they line up.
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "N", "Center"))

        '高さ
        p_txtstyleL.Left = PP - 40 - 2.5
        ' γt header at PP - 42.5, over the column that the rt1 values occupy when the rectangle is
        ' centred on the page.
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "γt", "Center"))


        ' A 50-wide box centred in the right half: PP + (W / 2 - 50) / 2. Example: PP = 300, W =
        ' 500 gives 400, centre 425 = PP + W / 4.
        p_txtstyleL.Left = PP + ((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 50) / 2
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "地表面", "Center"))

        p_txtstyleL.Left = PP + ((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 50) / 2
        ' The same box at the base line depth; since its top equals the line, the label hangs just
        ' below it.
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "基盤面", "Center"))


        ' The unit note ends at the rectangle's right edge by starting 50 before it.
        p_txtstyleL.Left = a_arrUdtRectPos(1).X - 50

        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "単位：m", "Center"))


        ' Title box 300 wide centred on PP, one text height plus 5 below the base line so it
        ' clears the base label.
        p_txtstyleL.Left = PP - 150
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + 5 + 18
        p_txtstyleL.Width = 300
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, a_atrPictureTitle, "Center"))


        ' Collects the shape names in creation order, converting the Collection's one-based
        ' indexes to zero-based.
        ReDim FFF(vnItem.Count - 1)
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Sub

    ''' <summary>
    ''' Same layer table as DrawDosituzu1, driven by H_data and HSo_cnt instead of C_data and
    ''' So_cnt, and without a title. In the section, the width ticks and arrow use T1 from each side
    ''' and a 20-point drop, only Bi is dimensioned whatever P_Size.Kata is, and the H label shows
    ''' H1 + Ho / 2. A few shapes are anchored at the bookmark named S0201_Image instead of
    ''' a_strBookmark, so that bookmark must exist too.
    ''' </summary>
    Public Sub DrawDosituzu2( _
        ByRef a_strBookmark As String, ByRef a_arrUdtRectPos() As basPrintPC.points, _
        ByRef a_sngLengthUnit As Single)

        Dim avPos(4) As basPrintPC.points
        Dim avPointCyuo() As basPrintPC.points

        Dim i As Short
        Dim FFF() As Object
        Dim vnItem As Collection
        Dim p_txtstyleL As basPrintPC.p_TextBox
        Dim sngc As Single

        Dim PP, lngSp As Double
        vnItem = New Collection

        PP = (a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 + a_arrUdtRectPos(0).X
        lngSp = (a_arrUdtRectPos(3).Y - a_arrUdtRectPos(0).Y) / 2 + a_arrUdtRectPos(0).Y

        ReDim avPointCyuo(1)
        ' One pass per boundary of the HSo_cnt layers; the per-layer block below is skipped on the
        ' last pass, as in DrawDosituzu1.
        For i = 0 To HSo_cnt
            '中央線(左)
            avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

            avPointCyuo(1).X = avPointCyuo(0).X + 45

            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            '中央線(右)
            avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

            avPointCyuo(1).X = PP
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            If i < HSo_cnt Then
                '寸法線①
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 5
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + H_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))

                '寸法線②
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + H_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線③
                avPointCyuo(0).X = a_arrUdtRectPos(0).X + 40 + 45 + 5 + 45
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + H_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線④
                avPointCyuo(0).X = PP - 45
                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + H_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '寸法線⑤
                avPointCyuo(0).X = PP

                avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

                avPointCyuo(1).X = avPointCyuo(0).X
                avPointCyuo(1).Y = avPointCyuo(0).Y + H_data(i).h * a_sngLengthUnit
                vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

                '厚さ
                p_txtstyleL.Left = a_arrUdtRectPos(0).X
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (H_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                ' The thickness text is right-aligned here, ending 40 right of the rectangle edge,
                ' where the first table segment begins.
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(H_data(i).h, "#,##0.000"), "Right"))

                '深さ
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 5 + 2.5
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (H_data(i).h * a_sngLengthUnit - 18)
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber((sngc + H_data(i).h), "#,##0.000"), "Center"))

                '種類
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 5 + (-17.5)
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (H_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 80
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, H_data(i).Skbun, "Center"))

                '本数
                p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 45 + 5 + (((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 40 - 5) - (45 + 45 + 45) - 40) / 2
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (H_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, CStr(H_data(i).n), "Center"))

                '据れ率
                p_txtstyleL.Left = basPrintPC.objDoc.PageSetup.PageWidth / 2 - 45 + 2.5
                p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit + (H_data(i).h * a_sngLengthUnit - 18) / 2
                p_txtstyleL.Width = 40
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(H_data(i).rt1, "#,##0.00"), "Center"))

            End If

            sngc = sngc + H_data(i).h

        Next i

        '中央線(左)
        ReDim avPointCyuo(1)
        avPointCyuo(0).X = basPrintPC.objDoc.PageSetup.PageWidth / 2
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = a_arrUdtRectPos(1).X

        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
        '中央線(右)
        avPointCyuo(0).X = basPrintPC.objDoc.PageSetup.PageWidth / 2
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit

        avPointCyuo(1).X = a_arrUdtRectPos(1).X
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))


        '1本管
        ReDim avPointCyuo(0)

        avPointCyuo(0).X = PP + 10
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y
        vnItem.Add(basPrintRoutines.DrawSurfaceMark(a_strBookmark, avPointCyuo(0)))

        avPos(0).X = PP + (a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 4 - (C_Size.Bo / 2 * a_sngLengthUnit)
        avPos(0).Y = a_arrUdtRectPos(0).Y + C_Size.H1 * a_sngLengthUnit

        avPos(1).X = avPos(0).X + C_Size.Bo * a_sngLengthUnit
        avPos(1).Y = avPos(0).Y

        avPos(2).X = avPos(1).X
        avPos(2).Y = avPos(1).Y + C_Size.Ho * a_sngLengthUnit

        avPos(3).X = avPos(2).X - C_Size.Bo * a_sngLengthUnit
        avPos(3).Y = avPos(2).Y

        avPos(4).X = avPos(0).X
        avPos(4).Y = avPos(0).Y

        ' DrawBoxculvert still reads P_Size.Kata, so the inner openings can be one or two even
        ' though only Bi is dimensioned below.
        vnItem.Add(basPrintRoutines.DrawBoxculvert(a_strBookmark, avPos, a_sngLengthUnit))

        ReDim avPointCyuo(1)
        avPointCyuo(0).X = avPos(1).X + 5
        avPointCyuo(0).Y = avPos(1).Y
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        avPointCyuo(0).X = avPos(1).X + 5
        avPointCyuo(0).Y = avPos(1).Y + C_Size.T1 * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        avPointCyuo(0).X = avPos(0).X + C_Size.T1 * a_sngLengthUnit + 5
        avPointCyuo(0).Y = avPos(0).Y + (C_Size.Ho / 2) * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + (IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit) - 10
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine2("S0201_Image", avPointCyuo, intDash:=4))


        avPointCyuo(0).X = avPos(2).X + 5
        avPointCyuo(0).Y = avPos(2).Y - C_Size.T2 * a_sngLengthUnit
        avPointCyuo(1).X = avPointCyuo(0).X + 20
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
        '１本管
        If S_data.Type_W = 1 Then
            '---水位--１本管
            avPointCyuo(0).X = PP + 5
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + S_data.hw * a_sngLengthUnit
            avPointCyuo(1).X = avPos(0).X - 5
            avPointCyuo(1).Y = avPointCyuo(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))
            avPointCyuo(0).X = avPos(0).X - 5 - 8
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y + S_data.hw * a_sngLengthUnit
            vnItem.Add(basPrintRoutines.DrawGWMark(a_strBookmark, avPointCyuo(0)))
        End If

        ' Ticks at T1 in from each lower box corner, from 5 to 25 below the box; the Bi arrow at
        ' 20 below crosses them.
        avPointCyuo(0).X = avPos(3).X + C_Size.T1 * a_sngLengthUnit
        avPointCyuo(0).Y = avPos(3).Y + 5
        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + 20
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        avPointCyuo(0).X = avPos(2).X - C_Size.T1 * a_sngLengthUnit
        avPointCyuo(0).Y = avPos(2).Y + 5
        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + 20
        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, avPointCyuo))

        '寸法線（H1）
        avPointCyuo(0).X = avPos(1).X + 10
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + C_Size.H1 * a_sngLengthUnit
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo, intDash:=0))
        '寸法線（Ｈ）
        avPointCyuo(0).X = avPos(0).X + (C_Size.T3 * a_sngLengthUnit) + IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit / 3
        avPointCyuo(0).Y = a_arrUdtRectPos(0).Y

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + (C_Size.H1 + C_Size.Ho / 2) * a_sngLengthUnit
        vnItem.Add(basPrintRoutines.SetDrawLine3("S0201_Image", avPointCyuo, intDash:=0))
        '蓋厚
        avPointCyuo(0).X = avPos(1).X + 10
        avPointCyuo(0).Y = avPos(1).Y + (C_Size.T1 * a_sngLengthUnit)

        avPointCyuo(1).X = avPointCyuo(0).X
        avPointCyuo(1).Y = avPointCyuo(0).Y + C_Size.Hi * a_sngLengthUnit
        ' No intDash is passed here; SetDrawLine3 does not read intDash and always sets both
        ' arrowheads.
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo))

        If S_data.Type_W = 1 Then
            '----水位---１本管
            avPointCyuo(0).X = PP + 10
            avPointCyuo(0).Y = a_arrUdtRectPos(0).Y
            avPointCyuo(1).X = avPointCyuo(0).X
            avPointCyuo(1).Y = avPointCyuo(0).Y + S_data.hw * a_sngLengthUnit
            vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo))
        End If

        '厚さ
        avPointCyuo(0).X = avPos(3).X + C_Size.T1 * a_sngLengthUnit
        ' Arrow spanning Bi, starting T1 from the box's left corner, on the ticks drawn above.
        avPointCyuo(0).Y = avPos(3).Y + 20
        avPointCyuo(1).X = avPointCyuo(0).X + (C_Size.Bi * a_sngLengthUnit)
        avPointCyuo(1).Y = avPointCyuo(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, avPointCyuo))

        '寸法線（H1）値
        p_txtstyleL.Left = avPos(1).X + 15
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (C_Size.H1 * a_sngLengthUnit - 18) / 2
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.H1, "#,##0.000"), "Left"))
        '寸法線（Ｈ）値
        p_txtstyleL.Left = avPos(0).X + (C_Size.T3 * a_sngLengthUnit) + ((IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) * a_sngLengthUnit) / 3) + 5
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (((C_Size.H1 + C_Size.Ho / 2) * a_sngLengthUnit - 18) / 2)
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        ' The label value is computed as H1 + Ho / 2, the length of the arrow it annotates.
        vnItem.Add(basPrintRoutines.SetTextBox("S0201_Image", p_txtstyleL, FormatNumber(C_Size.H1 + C_Size.Ho / 2, "#,##0.000"), "Left"))
        '蓋厚値
        p_txtstyleL.Left = avPos(1).X + 15
        p_txtstyleL.Top = avPos(1).Y + C_Size.T1 * a_sngLengthUnit + (C_Size.Hi * a_sngLengthUnit - 18) / 2
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Hi, "#,##0.000"), "Left"))

        If S_data.Type_W = 1 Then
            '----水位---１本管
            p_txtstyleL.Left = PP + 15
            p_txtstyleL.Top = a_arrUdtRectPos(0).Y + (S_data.hw * a_sngLengthUnit - 18) / 2
            p_txtstyleL.Width = 40
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(S_data.hw, "#,##0.000"), "Left"))
        End If


        p_txtstyleL.Left = avPos(3).X + (C_Size.Bo * a_sngLengthUnit - 40) / 2
        p_txtstyleL.Top = avPos(3).Y + 20 - 18
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_Size.Bi, "#,##0.000"), "Center"))


        '種類
        p_txtstyleL.Left = a_arrUdtRectPos(0).X + 40 + 45 + 45 + 5 + (((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 40 - 5) - (45 + 45 + 45) - 40) / 2
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "N", "Center"))

        '高さ
        p_txtstyleL.Left = PP - 40 - 2.5
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 40
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "γt", "Center"))

        p_txtstyleL.Left = PP + ((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 50) / 2
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y - 18
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "地表面", "Center"))

        p_txtstyleL.Left = PP + ((a_arrUdtRectPos(1).X - a_arrUdtRectPos(0).X) / 2 - 50) / 2
        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "基盤面", "Center"))


        p_txtstyleL.Left = a_arrUdtRectPos(1).X - 50

        p_txtstyleL.Top = a_arrUdtRectPos(0).Y + sngc * a_sngLengthUnit
        p_txtstyleL.Width = 50
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "単位：m", "Center"))


        ' Collects the shape names in creation order, as in DrawDosituzu1.
        ReDim FFF(vnItem.Count - 1)
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Sub

    ''' <summary>
    ''' Draws a downward-pointing equilateral triangle with its apex at a_udtStartPos and three
    ''' shrinking horizontal bars under the apex, as four freeforms.
    ''' </summary>
    Public Function DrawGWMark( _
                ByRef a_strBookmark As String, _
                ByRef a_udtStartPos As basPrintPC.points) As String

        Dim vnItem As Collection
        Dim i As Short
        Dim pvPoint(3) As basPrintPC.points
        vnItem = New Collection

        pvPoint(0).X = a_udtStartPos.X
        pvPoint(0).Y = a_udtStartPos.Y

        ' The top corners at ±5 and 5√3 (about 8.66) above the apex give every side a length of
        ' 10: sqrt(25 + 75) = 10.
        pvPoint(1).X = pvPoint(0).X + 5
        pvPoint(1).Y = pvPoint(0).Y - 5 * Math.Sqrt(3)

        ' Moves 10 left to the other top corner; the fourth point returns to the apex to close the
        ' triangle.
        pvPoint(2).X = pvPoint(1).X - 10
        pvPoint(2).Y = pvPoint(1).Y

        pvPoint(3).X = pvPoint(0).X
        pvPoint(3).Y = pvPoint(0).Y

        vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

        ' Bars at 3, 6 and 9 below the apex with half-widths 6, 4 and 2, so they are 12, 8 and 4
        ' points long, each centred on the apex X.
        ReDim pvPoint(1)
        For i = 0 To 2
            pvPoint(0).X = a_udtStartPos.X - (6 - 2 * i)
            pvPoint(0).Y = a_udtStartPos.Y + (3 * (i + 1))

            pvPoint(1).X = a_udtStartPos.X + (6 - 2 * i)
            pvPoint(1).Y = pvPoint(0).Y

            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))
        Next i

        Dim FFF(vnItem.Count - 1)
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Function

    ''' <summary>
    ''' Draws two stacked tables in a_udtRect: an upper one whose width is split into twelve columns
    ''' per layer, and a lower one split into ten that holds FL results, a judgement and a
    ''' horizontal plot of FL for level a_intLevel. The box section and water level are drawn to the
    ''' same depth scale as the rows. Rows are placed by cumulative layer depth from C_data rather
    ''' than by index, so a row's height is its layer thickness times that scale. Layers whose
    ''' FL(a_intLevel) is -1 show only some of their values.
    ''' </summary>
    Public Function DrawLiquidResult( _
                ByRef a_strBookmark As String, _
                ByRef a_udtRect As basPrintPC.p_TextBox2, _
                ByRef a_intLevel As Short) As String

        Dim avPos(1) As basPrintPC.p_TextBox2
        Dim p_txtstyleL As basPrintPC.p_TextBox
        Dim vnItem As Collection
        Dim i As Short
        Dim FFF() As Object


        Dim avPosX(1) As Single
        Dim pvPoint() As basPrintPC.points
        Dim sng(2) As Single
        Dim sngYuuyoussuu As Single

        vnItem = New Collection

        ' a_udtRect is ByRef, so the caller's rectangle loses 23 points at the bottom: 5 of gap
        ' plus 18 for the footnote text box drawn at the end.
        a_udtRect.bottom = a_udtRect.bottom - 5 - 18
        '表部
        avPos(0).Left = a_udtRect.Left
        avPos(0).right = a_udtRect.right
        avPos(0).Top = a_udtRect.Top
        ' The remaining height is split in two with 5 points removed on each side of the middle,
        ' giving the upper and lower table areas. Example: Top 100, bottom 600 gives 100 to 345
        ' and 355 to 600.
        avPos(0).bottom = a_udtRect.Top + (a_udtRect.bottom - a_udtRect.Top) / 2 - 5
        '表部
        avPos(1).Left = a_udtRect.Left
        avPos(1).right = a_udtRect.right
        avPos(1).Top = a_udtRect.Top + (a_udtRect.bottom - a_udtRect.Top) / 2 + 5
        avPos(1).bottom = a_udtRect.bottom

        '行の高さ
        sngYuuyoussuu = (avPos(0).bottom - 5 - (avPos(0).Top + 45 + 5)) / 20
        '各列の幅
        avPosX(0) = (avPos(0).right - avPos(0).Left - 25) / 12
        ' Depth scale: points per depth unit such that 20 units fill the upper table below its
        ' 45-point header and 5-point margin, keeping 5 free at the bottom; the lower table and
        ' the box reuse it. Example: an upper table from 100 to 345 gives (340 - 150) / 20 = 9.5.
        ' The column widths leave a 25-point strip on the left and divide the rest into 12 (upper)
        ' or 10 (lower) columns.
        avPosX(1) = (avPos(1).right - avPos(1).Left - 25) / 10

        ReDim pvPoint(1)
        ' A full-width line along the upper table's bottom edge.
        pvPoint(0).X = avPos(0).Left
        pvPoint(0).Y = avPos(0).bottom
        pvPoint(1).X = avPos(0).right
        pvPoint(1).Y = pvPoint(0).Y
        vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, pvPoint))

        '最上列
        sng(0) = 0
        ' Row lines start 25 in from the left, at each layer's top, and the loop stops once the
        ' cumulative depth reaches 22. Example: layers 5 deep draw lines at depths 0, 5, 10, 15
        ' and 20; the next pass sees 25 and exits.
        For i = 0 To So_cnt - 1
            If sng(0) >= 22 Then Exit For       '22行目まで表示

            pvPoint(0).X = avPos(0).Left + 25
            pvPoint(0).Y = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu
            pvPoint(1).X = avPos(0).right
            pvPoint(1).Y = pvPoint(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, pvPoint))
            sng(0) = sng(0) + C_data(i).h
        Next i
        '中央線(左)
        sng(0) = 0
        ' Text rows stop when the cumulative depth reaches 19.5, so a layer whose top lies at 19.5
        ' or deeper gets no values.
        For i = 0 To So_cnt - 1
            If sng(0) >= 39 / 2 Then Exit For       '19.5行目まで表示

            ' The left works out to Left + 25 - X / 2 with a width of 2X, which centres the text
            ' on the first column, Left + 25 to Left + 25 + X.
            p_txtstyleL.Left = avPos(0).Left + 25 + (avPosX(0) - (2 * avPosX(0))) / 2
            p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = 2 * avPosX(0)
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, C_data(i).Skbun, "Center"))

            '深さ
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                ' A width of one column less 5, right-aligned, leaves a 5-point gap before the
                ' next column's start.
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).Depth, "#,##0.000"), "Right"))
            End If

            'せん断強度
            p_txtstyleL.Left = avPos(0).Left + 25 + 2 * avPosX(0)
            p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = avPosX(0) - 5
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).Vs, "#,##0"), "Right"))

            'Ｎ値
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 3 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).n, "#,##0"), "Right"))
            End If

            'D50
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 4 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).D_50, "#,##0.000"), "Right"))
            End If

            '細粒分含有率
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 5 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).D_10, "#,##0.000"), "Right"))
            End If

            'ＰＬレベル
            p_txtstyleL.Left = avPos(0).Left + 25 + 6 * avPosX(0)
            ' Columns 6 to 8 are written with one decimal whatever FL holds.
            p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = avPosX(0) - 5
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).rt1, "#,##0.0"), "Right"))

            'ＰＬレベル（地震時）
            p_txtstyleL.Left = avPos(0).Left + 25 + 7 * avPosX(0)
            p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = avPosX(0) - 5
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).rt2, "#,##0.0"), "Right"))


            'ＰＬレベル深度
            p_txtstyleL.Left = avPos(0).Left + 25 + 8 * avPosX(0)
            p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = avPosX(0) - 5
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).rt2_d, "#,##0.0"), "Right"))


            '液状化強度比
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 9 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).FC, "#,##0.00"), "Right"))
            End If


            '地震時せん断応力
            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 10 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).σv, "#,##0.00"), "Right"))
            End If

            If C_data(i).FL(a_intLevel) <> -1 Then
                p_txtstyleL.Left = avPos(0).Left + 25 + 11 * avPosX(0)
                p_txtstyleL.Top = avPos(0).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(0) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).σv_d, "#,##0.00"), "Right"))
            End If

            ' The depth advances after the row so the next row starts at the bottom of this one.
            sng(0) = sng(0) + C_data(i).h

        Next i

        '下部記入
        ReDim pvPoint(1)
        ' The lower table restarts sng(0) from zero; its row lines stop at cumulative depth 20.
        sng(0) = 0
        For i = 0 To So_cnt - 1
            If sng(0) >= 20 Then Exit For       '20行目(10行目まで表示（最上列も含む）)

            pvPoint(0).X = avPos(1).Left + 25
            pvPoint(0).Y = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu
            pvPoint(1).X = avPos(1).right
            pvPoint(1).Y = pvPoint(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, pvPoint))
            sng(0) = sng(0) + C_data(i).h
        Next i
        '中央線(左)
        sng(0) = 0
        For i = 0 To So_cnt - 1

            If sng(0) >= 39 / 2 Then Exit For       '19.5行目まで表示

            ' avPos(0).Left equals avPos(1).Left, both taken from a_udtRect.Left, and with the
            ' lower column width this centres the text on the lower table's first column.
            p_txtstyleL.Left = avPos(0).Left + 25 + (avPosX(1) - (2 * avPosX(1))) / 2
            p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
            p_txtstyleL.Width = 2 * avPosX(1)
            p_txtstyleL.Height = 18
            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, C_data(i).Skbun, "Center"))

            '深さ
            If C_data(i).FL(a_intLevel) <> -1 Then
                ' Every lower-table value except Skbun is drawn only when FL(a_intLevel) is not
                ' -1.
                p_txtstyleL.Left = avPos(1).Left + 25 + avPosX(1)
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).Depth, "#,##0.000"), "Right"))

                '係数
                p_txtstyleL.Left = avPos(1).Left + 25 + 2 * avPosX(1)
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).γd(a_intLevel), "#,##0.000"), "Right"))

                '補正N値
                p_txtstyleL.Left = avPos(1).Left + 25 + 3 * avPosX(1)
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).L(a_intLevel), "#,##0.000"), "Right"))

                'N値
                p_txtstyleL.Left = avPos(1).Left + 25 + 4 * avPosX(1)
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1) - 5
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).R(a_intLevel), "#,##0.000"), "Right"))

                '細粒分含有率
                p_txtstyleL.Left = avPos(1).Left + 25 + 5 * avPosX(1)
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1) - 5
                p_txtstyleL.Height = 18
                ' The FL value itself in column 5; the plot further right uses the same number.
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(C_data(i).FL(a_intLevel), "#,##0.000"), "Right"))

                '判定
                Select Case C_data(i).DE(a_intLevel)
                    ' DE(a_intLevel) is matched by exact equality against 0, 1/6, 2/6, 4/6 and
                    ' 6/6, and any other value leaves column 6 empty. For 0 the cell shows "0 "
                    ' only when 0 < FL <= 1, otherwise "----".
                    Case 0
                        p_txtstyleL.Left = avPos(1).Left + 25 + 6 * avPosX(1)
                        p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                        p_txtstyleL.Width = avPosX(1)
                        p_txtstyleL.Height = 18
                        If C_data(i).FL(a_intLevel) <= 1 And C_data(i).FL(a_intLevel) > 0 Then
                            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "0 ", "Right"))
                        Else
                            vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "----", "Center"))
                        End If

                    Case 1 / 6
                        p_txtstyleL.Left = avPos(1).Left + 25 + 6 * avPosX(1)
                        ' Fraction fields need a taller box, 35 points, centred on the row the
                        ' same way as the 18-point boxes.
                        p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 35) / 2
                        p_txtstyleL.Width = avPosX(1) - 5
                        p_txtstyleL.Height = 35
                        ' An EQ field with \f(a,b) shows a stacked fraction. The field goes in a
                        ' text box in the cell, and any error from it is ignored.
                        vnItem.Add(basPrintRoutines.SetFieldToTextBox(a_strBookmark, p_txtstyleL, "eq \f(1,6)", "Right"))

                    Case 2 / 6
                        p_txtstyleL.Left = avPos(1).Left + 25 + 6 * avPosX(1)
                        p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 35) / 2
                        p_txtstyleL.Width = avPosX(1) - 5
                        p_txtstyleL.Height = 35
                        ' The value 2/6 is shown as the reduced fraction 1/3 in the EQ field; 4/6
                        ' below likewise shows 2/3.
                        vnItem.Add(basPrintRoutines.SetFieldToTextBox(a_strBookmark, p_txtstyleL, "eq \f(1,3)", "Right"))

                    Case 4 / 6
                        p_txtstyleL.Left = avPos(1).Left + 25 + 6 * avPosX(1)
                        p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 35) / 2
                        p_txtstyleL.Width = avPosX(1) - 5
                        p_txtstyleL.Height = 35
                        vnItem.Add(basPrintRoutines.SetFieldToTextBox(a_strBookmark, p_txtstyleL, "eq \f(2,3)", "Right"))

                    Case 6 / 6
                        p_txtstyleL.Left = avPos(1).Left + 25 + 6 * avPosX(1)
                        p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                        p_txtstyleL.Width = avPosX(1) - 5
                        p_txtstyleL.Height = 18
                        ' 6/6 is printed as the plain number 1 in an ordinary text box.
                        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, FormatNumber(1, "#,##0"), "Right"))
                End Select

                '判定
                p_txtstyleL.Left = avPos(1).Left + 25 + 7 * avPosX(1)
                ' Judgement mark: × when 0 < FL <= 1, ○ for any other FL, including values above
                ' 1.
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + (C_data(i).h * sngYuuyoussuu - 18) / 2
                p_txtstyleL.Width = avPosX(1)
                p_txtstyleL.Height = 18
                vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, IIf(C_data(i).FL(a_intLevel) <= 1 And C_data(i).FL(a_intLevel) > 0, "×", "○"), "Center"))

                '上記判定結果の液状化発生位置を記入する
                sng(1) = avPos(1).Left + 25 + 8 * avPosX(1) + C_data(i).FL(a_intLevel) * avPosX(1) - 1.5
                ' Plot: column 8 is the FL origin and one column width stands for FL = 1, so the
                ' 3-point dot's left is origin + FL * X - 1.5, centring it on the value. Example:
                ' Left 50, X = 40 gives an origin of 395, and FL = 0.8 gives a centre of 427. Dots
                ' past the right edge are pinned with their left at right - 1.5.
                p_txtstyleL.Left = IIf(sng(1) <= avPos(1).right - 1.5, sng(1), avPos(1).right - 1.5)
                ' Vertical centre of the row: the layer top plus half its scaled thickness, less
                ' half the dot size.
                p_txtstyleL.Top = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + C_data(i).h * sngYuuyoussuu / 2 - 1.5
                p_txtstyleL.Width = 3
                p_txtstyleL.Height = 3

                ' SetDrawShape adds an oval AutoShape in the 3 by 3 box.
                vnItem.Add(basPrintRoutines.SetDrawShape(a_strBookmark, p_txtstyleL))


                ' Off-scale values also get a 10-point arrowed line ending 5 short of the right
                ' edge.
                If sng(1) > avPos(1).right - 1.5 Then
                    pvPoint(0).X = avPos(1).right - 5 - 10
                    pvPoint(0).Y = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + C_data(i).h * sngYuuyoussuu / 2
                    pvPoint(1).X = pvPoint(0).X + 10
                    pvPoint(1).Y = pvPoint(0).Y
                    vnItem.Add(basPrintRoutines.SetDrawLine3(a_strBookmark, pvPoint))
                End If

                ' Joins this layer's plot point to the previous layer's when both have values.
                ' sng(0) still holds the current layer's top, so sng(0) - h(i - 1) is the previous
                ' layer's top. Both ends are clamped to the right edge without the 1.5 offset, so
                ' the line meets the dot centres, pinned ones included.
                If i > 0 Then
                    If C_data(i - 1).FL(a_intLevel) <> -1 Then
                        sng(1) = avPos(1).Left + 25 + 8 * avPosX(1) + C_data(i - 1).FL(a_intLevel) * avPosX(1)
                        sng(2) = avPos(1).Left + 25 + 8 * avPosX(1) + C_data(i).FL(a_intLevel) * avPosX(1)

                        pvPoint(0).X = IIf(sng(1) <= avPos(1).right, sng(1), avPos(1).right)
                        pvPoint(0).Y = avPos(1).Top + 45 + 5 + (sng(0) - C_data(i - 1).h) * sngYuuyoussuu + C_data(i - 1).h * sngYuuyoussuu / 2
                        pvPoint(1).X = IIf(sng(2) <= avPos(1).right, sng(2), avPos(1).right)
                        pvPoint(1).Y = avPos(1).Top + 45 + 5 + sng(0) * sngYuuyoussuu + C_data(i).h * sngYuuyoussuu / 2

                        vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, pvPoint))
                    End If
                End If


            End If
            sng(0) = sng(0) + C_data(i).h
        Next i

        ReDim pvPoint(4)
        ' The box section is centred on the start of lower column 9 and placed H1 deep, drawn with
        ' sngYuuyoussuu as its unit so it lines up with the layer rows.
        pvPoint(0).X = avPos(1).Left + 25 + 9 * avPosX(1) - (C_Size.Bo * sngYuuyoussuu) / 2       '格納庫
        pvPoint(0).Y = avPos(1).Top + 45 + 5 + C_Size.H1 * sngYuuyoussuu

        pvPoint(1).X = pvPoint(0).X + C_Size.Bo * sngYuuyoussuu
        pvPoint(1).Y = pvPoint(0).Y

        pvPoint(2).X = pvPoint(1).X
        pvPoint(2).Y = pvPoint(1).Y + C_Size.Ho * sngYuuyoussuu

        pvPoint(3).X = pvPoint(2).X - C_Size.Bo * sngYuuyoussuu
        pvPoint(3).Y = pvPoint(2).Y

        pvPoint(4).X = pvPoint(0).X
        pvPoint(4).Y = pvPoint(0).Y

        vnItem.Add(basPrintRoutines.DrawBoxculvert(a_strBookmark, pvPoint, sngYuuyoussuu))

        ReDim pvPoint(1)
        ' The water level is shown when hw is non-zero: a 20-point line from the FL origin, with
        ' the marker's apex at its midpoint.
        If S_data.hw <> 0 Then
            '---水位---
            pvPoint(0).X = avPos(1).Left + 25 + 8 * avPosX(1)
            pvPoint(0).Y = avPos(1).Top + 45 + 5 + S_data.hw * sngYuuyoussuu

            pvPoint(1).X = pvPoint(0).X + 20
            pvPoint(1).Y = pvPoint(0).Y
            vnItem.Add(basPrintRoutines.SetDrawLine2(a_strBookmark, pvPoint))

            pvPoint(0).X = avPos(1).Left + 25 + 8 * avPosX(1) + 10
            pvPoint(0).Y = avPos(1).Top + 45 + 5 + S_data.hw * sngYuuyoussuu
            vnItem.Add(basPrintRoutines.DrawGWMark(a_strBookmark, pvPoint(0)))
        End If

        ' The footnote spans the page between the margins, inside the 23 points reserved at the
        ' start.
        p_txtstyleL.Left = basPrintPC.objDoc.PageSetup.LeftMargin
        p_txtstyleL.Top = avPos(1).bottom + 5

        p_txtstyleL.Width = basPrintPC.objDoc.PageSetup.PageWidth - basPrintPC.objDoc.PageSetup.LeftMargin - basPrintPC.objDoc.PageSetup.RightMargin
        p_txtstyleL.Height = 18
        vnItem.Add(basPrintRoutines.SetTextBox(a_strBookmark, p_txtstyleL, "(注)判定結果の×印は､液状化する。", "Center"))

        ' Collects the shape names in creation order into a zero-based array.
        ReDim FFF(vnItem.Count - 1)
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Function

    ''' <summary>
    ''' Draws a hatched strip of ten repeats at an 8-point pitch. Each repeat has three 4-point
    ''' diagonals running down-left and three 2-point diagonals running down-right, 60 lines in all,
    ''' covering 82 points across and 4 down from a_udtStartPos.
    ''' </summary>
    Public Function DrawSurfaceMark( _
                ByRef a_strBookmark As String, _
                ByRef a_udtStartPos As basPrintPC.points) As String

        Dim vnItem As Collection
        Dim i As Short
        Dim pvPoint(1) As basPrintPC.points
        vnItem = New Collection

        For i = 0 To 9

            ' The down-left strokes start at 4, 6 and 8 past the repeat's origin and end 4 lower
            ' and 4 left, so the first stroke of the first repeat reaches back to a_udtStartPos.X.
            pvPoint(0).X = a_udtStartPos.X + 4 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y
            pvPoint(1).X = pvPoint(0).X - 4
            pvPoint(1).Y = pvPoint(0).Y + 4
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            pvPoint(0).X = a_udtStartPos.X + 4 + 2 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y
            pvPoint(1).X = pvPoint(0).X - 4
            pvPoint(1).Y = pvPoint(0).Y + 4
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            pvPoint(0).X = a_udtStartPos.X + 4 + 4 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y
            pvPoint(1).X = pvPoint(0).X - 4
            pvPoint(1).Y = pvPoint(0).Y + 4
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            ' The down-right strokes start at (6, 2), (7, 1) and (8, 0) past the origin and run 2
            ' right and 2 down; the last repeat's final stroke ends at 82.
            pvPoint(0).X = a_udtStartPos.X + 4 + 2 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y + 2
            pvPoint(1).X = pvPoint(0).X + 2
            pvPoint(1).Y = pvPoint(0).Y + 2
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            pvPoint(0).X = a_udtStartPos.X + 4 + 3 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y + 1
            pvPoint(1).X = pvPoint(0).X + 2
            pvPoint(1).Y = pvPoint(0).Y + 2
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

            pvPoint(0).X = a_udtStartPos.X + 4 + 4 + (i * 8)
            pvPoint(0).Y = a_udtStartPos.Y
            pvPoint(1).X = pvPoint(0).X + 2
            pvPoint(1).Y = pvPoint(0).Y + 2
            vnItem.Add(basPrintRoutines.SetDrawLine(a_strBookmark, pvPoint))

        Next i

        Dim FFF(vnItem.Count - 1)
        For i = 0 To UBound(FFF)
            FFF(i) = vnItem(i + 1)
        Next i

    End Function

    ''' <summary>
    ''' Val turns the argument into a Double: non-numeric text gives 0, and leading digits such as
    ''' "12abc" give 12. Magnitudes up to 9,999,999 use a_strFormat, and larger ones switch to
    ''' scientific notation.
    ''' </summary>
    Public Function FormatNumber(ByRef a_varValue As Object, ByRef a_strFormat As String) As String

        Dim dblTmp As Double

        dblTmp = Val(a_varValue)

        ' Example: 1234.5 with "#,##0.000" gives "1,234.500"; 12345678.9 is out of range and gives
        ' "1.234568E+07".
        FormatNumber = Format(dblTmp, IIf(dblTmp >= -9999999 And dblTmp <= 9999999, a_strFormat, "0.000000E+00"))

    End Function

    Public Sub InitializeShapes(ByRef a_strBookmark As String)

    End Sub

    ''' <summary>
    ''' Delegates to basPrintInrou when P_Size.Kozo = 2 and to basPrintPC for any other value,
    ''' passing intTime through and returning that routine's result.
    ''' </summary>
    Public Function PrintReport2(ByRef intTime As Integer) As Boolean

        If P_Size.Kozo = 2 Then
            PrintReport2 = basPrintInrou.PrintReport2(intTime)
        Else
            PrintReport2 = basPrintPC.PrintReport2(intTime)
        End If

    End Function

    Public Sub SetTextToBookmark(ByRef strBookMark As String, ByRef strTEXT As String)


        ' Replaces the whole bookmark range with strTEXT; Bookmarks(name) raises an error when no
        ' bookmark has that name.
        basPrintPC.objDoc.Bookmarks(strBookMark).Range.Text = strTEXT

    End Sub

    ''' <summary>
    ''' Inserts a field whose code is strTEXT at the bookmark's range. Type -1 is Word's empty field
    ''' type, so strTEXT is taken as the full field code, and PreserveFormatting is off. Errors, a
    ''' missing bookmark included, are passed over, and the result is always an empty string.
    ''' </summary>
    Public Function SetFieldToBookmark(ByRef strBookMark As String, ByRef strTEXT As String) As String

        On Error Resume Next
        basPrintPC.objDoc.Fields.Add(basPrintPC.objDoc.Bookmarks(strBookMark).Range, -1, strTEXT, False)
        Err.Clear()
        SetFieldToBookmark = ""

    End Function

    ''' <summary>
    ''' Builds one freeform through every point of pvPoint in order, joined by straight segments,
    ''' and returns the new shape's name. Open polylines and closed outlines, where the last point
    ''' equals the first, both go through here.
    ''' </summary>
    Public Function SetDrawLine(ByRef strBookMark As String, ByRef pvPoint() As basPrintPC.points) As String

        Dim i, j As Integer
        Dim objShape As Object
        Dim objGroup As Object
        Dim strBookMark_Cyuuyou As String

        ' Every shape helper selects the bookmark first; the lookup raises an error if the
        ' bookmark is missing.
        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        ' BuildFreeform starts at pvPoint(0); each AddNodes call with segment type 0 (straight
        ' line) and editing type 0 (auto) appends one vertex.
        objGroup = basPrintPC.objDoc.Shapes.BuildFreeform(0, pvPoint(0).X, pvPoint(0).Y)
        With objGroup
            For i = 1 To UBound(pvPoint)
                .AddNodes(0, 0, pvPoint(i).X, pvPoint(i).Y)
            Next i
            .ConvertToShape.Select()
        End With

        ' The name is read from the last shape in the document's Shapes collection, which is taken
        ' to be the one ConvertToShape just created.
        j = basPrintPC.objDoc.Shapes.count
        objShape = basPrintPC.objDoc.Shapes(j)
        SetDrawLine = objShape.name

    End Function

    ''' <summary>
    ''' Adds a single straight line from pvPoint(0) to pvPoint(1); further points are not read.
    ''' intDash is written to Line.DashStyle only when it is non-zero, so the default 0 keeps Word's
    ''' default line style, and 4 gives the dashed lines in the section drawings.
    ''' </summary>
    Public Function SetDrawLine2(ByRef strBookMark As String, ByRef pvPoint() As basPrintPC.points, Optional ByRef intDash As Integer = 0) As String

        Dim i As Integer
        Dim strShapeName As String
        Dim objShape As Object

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        objShape = basPrintPC.objDoc.Shapes.AddLine(pvPoint(0).X, pvPoint(0).Y, pvPoint(1).X, pvPoint(1).Y)

        With objShape
            If intDash <> 0 Then
                .Line.DashStyle = intDash
            End If
        End With

        SetDrawLine2 = objShape.name

    End Function

    ''' <summary>
    ''' Draws the same straight line as SetDrawLine2, but with an open arrowhead (style 3), short
    ''' and narrow (length and width 1), at both ends, for dimension lines. intDash is accepted but
    ''' not read.
    ''' </summary>
    Public Function SetDrawLine3(ByRef strBookMark As String, ByRef pvPoint() As basPrintPC.points, Optional ByRef intDash As Integer = 0) As String

        Dim i As Integer
        Dim strShapeName As String
        Dim objShape As Object

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        objShape = basPrintPC.objDoc.Shapes.AddLine(pvPoint(0).X, pvPoint(0).Y, pvPoint(1).X, pvPoint(1).Y)

        With objShape
            .Line.BeginArrowheadLength = 1
            .Line.BeginArrowheadWidth = 1
            .Line.BeginArrowheadStyle = 3

            .Line.EndArrowheadLength = 1
            .Line.EndArrowheadWidth = 1
            .Line.EndArrowheadStyle = 3
        End With

        SetDrawLine3 = objShape.name

    End Function

    ''' <summary>
    ''' Adds an oval AutoShape (type 9) filling the box given by pvTextStyle and returns its name;
    ''' DrawLiquidResult passes a 3 by 3 box for each plot dot.
    ''' </summary>
    Public Function SetDrawShape(ByRef strBookMark As String, ByRef pvTextStyle As basPrintPC.p_TextBox) As String

        Dim i As Integer
        Dim objShape As Object

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        objShape = basPrintPC.objDoc.Shapes.AddShape(9, pvTextStyle.Left, pvTextStyle.Top, pvTextStyle.Width, pvTextStyle.Height)
        SetDrawShape = objShape.name

    End Function


    ''' <summary>
    ''' Adds a horizontal text box at the given position and size, writes strText, sets the
    ''' paragraph alignment and hides fill and border so only the text shows; returns the shape
    ''' name.
    ''' </summary>
    Public Function SetTextBox(ByRef strBookMark As String, ByRef pvTextStyle As basPrintPC.p_TextBox, ByRef strText As String, ByRef textAligen As String) As String

        Dim i, j As Integer
        Dim objShape As Object
        Dim AlignenmentNum As Integer

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        ' Option Compare Text makes these matches case-insensitive; any other string leaves
        ' AlignenmentNum at 0, the left alignment value.
        Select Case textAligen
            Case "Left"
                AlignenmentNum = 0
            Case "Center"
                AlignenmentNum = 1
            Case "Right"
                AlignenmentNum = 2
        End Select

        objShape = basPrintPC.objDoc.Shapes.AddTextbox(1, pvTextStyle.Left, pvTextStyle.Top, pvTextStyle.Width, pvTextStyle.Height)
        With objShape
            .TextFrame.TextRange.Text = strText
            .TextFrame.TextRange.ParagraphFormat.Alignment = AlignenmentNum
            ' Transparency 1.0 makes the fill fully transparent and Line.Visible = 0 removes the
            ' border, so the box does not cover the lines drawn beneath it.
            .Fill.Transparency = 1.0
            .Line.Visible = 0
        End With

        SetTextBox = objShape.name

    End Function

    ''' <summary>
    ''' Like SetTextBox, but the box starts empty and a field with code strText is inserted into its
    ''' text range; DrawLiquidResult uses it for EQ fraction fields.
    ''' </summary>
    Public Function SetFieldToTextBox( _
                ByRef strBookMark As String, _
                ByRef pvTextStyle As basPrintPC.p_TextBox, _
                ByRef strText As String, _
                ByRef textAligen As String) As String

        Dim i, j As Integer
        Dim objShape As Object

        ' Covers every statement that follows, the bookmark lookup and shape creation included, so
        ' a failure does not stop the routine.
        On Error Resume Next

        Dim AlignenmentNum As Integer

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        Select Case textAligen
            Case "Left"
                AlignenmentNum = 0
            Case "Center"
                AlignenmentNum = 1
            Case "Right"
                AlignenmentNum = 2
        End Select

        objShape = basPrintPC.objDoc.Shapes.AddTextbox(1, pvTextStyle.Left, pvTextStyle.Top, pvTextStyle.Width, pvTextStyle.Height)

        With objShape
            .TextFrame.TextRange.Text = ""

            .TextFrame.TextRange.ParagraphFormat.Alignment = AlignenmentNum

            .Fill.Transparency = 1.0
            .Line.Visible = 0
        End With

        basPrintPC.objDoc.Fields.Add(objShape.TextFrame.TextRange, -1, strText, False)

        Err.Clear()

        ' Returns the new shape's name after the field insertion; the error state is cleared once
        ' more before leaving.
        SetFieldToTextBox = objShape.name

        Err.Clear()

    End Function


    ''' <summary>
    ''' Empties the bookmark's range by writing an empty string through SetTextToBookmark.
    ''' </summary>
    Public Sub DelRange(ByRef strBookMark As String)

        Call SetTextToBookmark(strBookMark, "")

    End Sub

    ''' <summary>
    ''' Deletes rows intStartRow + intCount through intEndRow + intCount of the first table inside
    ''' the bookmark's range, and does nothing when that range holds no table.
    ''' </summary>
    Public Sub TebleDelRange( _
                ByRef strBookMark As String, _
                ByRef intStartRow As Integer, _
                ByRef intEndRow As Integer, _
                ByRef intCount As Integer)

        Dim i As Integer
        Dim objTab As Object

        basPrintPC.objDoc.Bookmarks(strBookMark).select()

        If basPrintPC.objDoc.Bookmarks(strBookMark).Range.Tables.Count <> 0 Then
            objTab = basPrintPC.objDoc.Bookmarks(strBookMark).Range.Tables(1)
            ' Deleting from the highest row downward keeps the remaining row numbers valid,
            ' because removing a row shifts only the rows after it. Example: start 2, end 4, count
            ' 1 deletes rows 5, 4 and 3 in that order.
            For i = intEndRow To intStartRow Step -1
                objTab.rows((i) + intCount).Delete()
            Next i
        End If

    End Sub

    Public Sub ShapesToGroup(ByRef strBookMark As String, ByRef d_arrVarShapeName() As String)

        ' Groups the shapes anchored within the bookmark's range into one shape; d_arrVarShapeName
        ' is not read.
        basPrintPC.objDoc.Bookmarks(strBookMark).Range.ShapeRange.Group()

    End Sub

    ''' <summary>
    ''' With no explicit values, Exist_No is 0 and Exist_Yes is 1.
    ''' </summary>
    Private Enum p_enmExist
        Exist_No
        Exist_Yes
    End Enum
End Module
