' Draws the liquefaction judgement sheet for one seismic level onto either the printer surface or
' the file surface. The sheet is a ruled table of soil layers showing calculation depth, rd, L, R,
' FL=R/L, DE and a ×/○ verdict, next to a plot of FL against depth, a cross-section with chamfered
' inner openings, and a groundwater mark. All x positions are Prt.unit steps from the shared
' FILOPEN.LMARGIN, which is moved one unit right while drawing and then put back. All y positions
' count from Ystart, one text line below the caller's CurrentY, at half a unit per depth step.
' Because of that shared scale, the table rows, depth ticks, FL curve, cross-section and water
' level all line up vertically. Row values come from C_data(0..So_cnt-1), indexed by level, and an
' FL of -1 marks a layer that is not evaluated.
Option Compare Text

Partial Module Print00

    ''' <summary>
    ''' imgprt chooses the surface ("Printer" gives g_p, anything else gives g_f) and is also passed
    ''' on to Lprint. level picks which element of each per-level array in C_data is printed and
    ''' plotted. Both parameters are ByRef, but neither is assigned here.
    ''' </summary>
    Public Sub Print_Z9_2(ByRef imgprt As String, ByRef level As Short)
        '*****************************************************************
        '     液状化判定計算シート出力
        '*****************************************************************

        Dim i As Short

        Dim buf As String
        Dim dblPitch As Double
        Dim area As System.Drawing.SizeF

        ' Declared as Object so that g_p and g_f can both be used through .Graphics; every member
        ' call made through it is late-bound.
        Dim GRPDATA As Object

        ' Stays 0 unless at least one layer has FL(level) <> -1. If it is still 0 at the end, a
        ' message is printed in the table body in place of data.
        Dim ctlH As Short

        ' X and y of the last FL point plotted; the next connecting segment of the FL curve starts
        ' from here.
        Dim PrintContinueF As Double
        Dim PrintContinueY As Double
        ' Running total of C_data(i).h over the layers handled so far, in depth steps. At 0.5
        ' units per step this gives the row offset inside the table.
        Dim ContinueN As Double

        ' Integer coordinates. Several later assignments store Double expressions in them without
        ' CInt, so those values are rounded implicitly.
        Dim Xsv, Ysv, Xev, Yev As Integer
        ' Horizontal scale of the cross-section in units per step. It differs from dblPitch only
        ' when the section would be too wide.
        Dim scl As Double
        Dim Js, jss As Double
        Dim Ystart As Double

        Dim TPen As New System.Drawing.Pen(System.Drawing.Brushes.Black)
        Dim Point_Renamed() As System.Drawing.Point
        Dim WData() As Double
        Dim WData2() As Double

        ' Centre of the cross-section in page coordinates, worked out from C_Size after the layer
        ' loop.
        Dim cOX, cOY As Double

        area = New System.Drawing.SizeF

        ' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
        ' g_p.
        If imgprt = "Printer" Then
            GRPDATA = g_p
        Else
            GRPDATA = g_f
        End If
        ' The original margin is saved so it can be restored at the end. Every x below is measured
        ' from the shifted margin, one unit further right.
        Dim currentXSV As Double
        currentXSV = FILOPEN.LMARGIN
        FILOPEN.LMARGIN = FILOPEN.LMARGIN + Prt.unit * 1

        With GRPDATA.Graphics

            ' The size of one full-width character in drwFont11 sets the line pitch jss. It is
            ' used for header rows and for half-line vertical offsets when centring text.
            area = .MeasureString("あ", drwFont11)
            Js = area.Width
            jss = area.Height

            ' The sheet starts one text line below wherever the caller left CurrentY.
            Ystart = CurrentY + (jss * 1)

            ' The outer frame uses a 2-wide pen. DrawRectangle takes a width and a height, so here
            ' Xev and Yev are sizes (18.7 by 12 units), not end points.
            TPen.Width = 2
            Xsv = FILOPEN.LMARGIN
            Ysv = CInt(Ystart)
            Xev = CInt(18.7 * Prt.unit)
            Yev = CInt(Prt.unit * 12)
            .DrawRectangle(TPen, Xsv, Ysv, Xev, Yev)

            TPen.Width = 1

            ' The rules at 0.8, 2.7, 4, 5.5, 7.6 and 9.7 units run the full 12-unit height. They
            ' separate the columns for depth scale, soil name, calculation depth, rd, L, R and FL.
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 0.8)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 2.7)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 4)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 5.5)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 7.6)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 9.7)
            Ysv = CInt(Ystart)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 12)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            ' The rules at 11.7, 13.7 and 14.7 start 0.5 units down, so the top row stays open for
            ' the spanning heading "resistance factor against liquefaction".
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 11.7)
            Ysv = CInt(Ystart + Prt.unit * 0.5)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 11.5)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 13.7)
            Ysv = CInt(Ystart + Prt.unit * 0.5)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 11.5)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 14.7)
            Ysv = CInt(Ystart + Prt.unit * 0.5)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 11.5)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            ' This rule starts 1.5 units down, below the axis labels, and also serves as the FL =
            ' 1.0 line of the plot.
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 16.7)
            Ysv = CInt(Ystart + Prt.unit * 1.5)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 10.5)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            ' There are three header rows, each jss*1.1 apart. Reading across, they give depth,
            ' soil name, calculation depth (m), reduction coefficient rd, seismic shear stress
            ' ratio L, dynamic shear strength ratio R, FL=R/L, DE and judgement.
            CurrentY = CInt(Ystart + Prt.unit * 0.05)
            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.2)

            .DrawString("深", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 2.8)
            .DrawString("計算", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 4.1)
            .DrawString("低 減", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 5.55)
            .DrawString("地震時せん", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 7.65)
            .DrawString("動的せん断", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 12)
            .DrawString("液状化に対する抵抗率", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = CInt(CurrentY + jss * 1.1)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.2)
            .DrawString("さ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 1)
            .DrawString("土質名", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 2.8)
            .DrawString("深度", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 4.1)
            .DrawString("係 数", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 5.7)
            .DrawString("断応力比", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 8)
            .DrawString("強度比", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = CInt(CurrentY + jss * 1.1)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 2.9)
            .DrawString("(m)", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 4.2)
            .DrawString("ｒｄ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 6.3)
            .DrawString("Ｌ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 8.4)
            .DrawString("Ｒ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 9.75)
            .DrawString("ＦL=Ｒ/Ｌ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 12.3)
            .DrawString("ＤＥ", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 13.8)
            .DrawString("判定", drwFont11, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.1)
            Xsv = FILOPEN.LMARGIN + Prt.unit * 0.7
            ' The zero line of the depth scale sits 1.65 units below Ystart and runs 18 units from
            ' x = 0.7. Its label " 0" is drawn in the margin column at the line's own y.
            Ysv = CInt(Ystart + Prt.unit * 0.5 * 3 + Prt.unit * 0.15)
            Xev = CInt(Xsv + Prt.unit * 18)
            Yev = Ysv
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            .DrawString(" 0", drwFont10, System.Drawing.Brushes.Black, CurrentX, Ysv)

            ' Depth tick i sits at Ystart + 0.5*(3+i) + 0.25 units: i=1 lands at 2.25 and i=20 at
            ' 11.75, just inside the 12-unit frame. The CurrentY computed here is not used for the
            ' label, which is drawn 0.15 units above its tick.
            For i = 1 To 20
                CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + i) - jss / 2)
                Xsv = FILOPEN.LMARGIN + Prt.unit * 0.7
                Ysv = CInt(Ystart + Prt.unit * 0.5 * (3 + i) + Prt.unit * 0.25)
                Xev = CInt(Xsv + Prt.unit * 0.1)
                Yev = Ysv
                .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.1)
                ' Numbers below 10 get a leading space so that one-digit and two-digit labels line
                ' up on the right.
                If i < 10 Then

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.1)
                    .DrawString(Space(1) + Format(i, "#0"), drwFont10, System.Drawing.Brushes.Black, CurrentX, (Ysv - Prt.unit * 0.15))
                Else
                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 0.1)
                    .DrawString(Format(i, "#0"), drwFont10, System.Drawing.Brushes.Black, CurrentX, (Ysv - Prt.unit * 0.15))
                End If
            Next

            '***** 土質ﾃｰﾌﾞﾙの印字 *****

            ContinueN = 0 '継続行数


            ' The boundary under layer i is at 0.5*(3.5 + cumulative h) units. For example, layers
            ' with h = 2 and h = 3 give boundaries at 2.75 and 4.25. A boundary is drawn only
            ' while the cumulative total stays under 20, so no rule goes past the bottom of the
            ' scale.
            For i = 0 To So_cnt - 1 Step 1
                If ContinueN + C_data(i).h < 20 Then

                    Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 0.8)
                    Ysv = CInt(Ystart + Prt.unit * 0.5 * (3.5 + ContinueN + C_data(i).h))
                    Xev = CInt(Xsv + Prt.unit * 17.9)
                    Yev = Ysv
                    .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                End If

                CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 1.7)
                ' Middle of the layer's row band. The soil name is printed here when the layer is
                ' not evaluated, because the evaluated branch moves CurrentY.
                CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + ContinueN + C_data(i).h / 2) - jss / 2)
                ContinueN = ContinueN + C_data(i).h

                ' This check runs after ContinueN has been advanced, so a layer whose top is at
                ' depth 19 or deeper ends the loop. That layer gets no values, no plot point and
                ' no name.
                If (ContinueN - C_data(i).h) >= 19 Then
                    Exit For
                End If

                ' FL = -1 marks an unevaluated layer: its numeric columns, DE, verdict and plot
                ' point are all skipped. Any other value sets ctlH and prints the full row at the
                ' layer's own depth.
                If C_data(i).FL(level) <> -1 Then
                    ctlH = 1
                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 2.7)

                    .DrawString(DataFMTH(C_data(i).Depth, 3, 6, 5), drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 4)
                    .DrawString(DataFMTH(C_data(i).γd(level), 3, 5, 5), drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 6)
                    .DrawString(DataFMTH(C_data(i).L(level), 3, 5, 5), drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 8)
                    .DrawString(DataFMTH(C_data(i).R(level), 3, 5, 5), drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 10)
                    .DrawString(DataFMTH(C_data(i).FL(level), 3, 7, 5), drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 12.1)

                    ' When DE is 0, the cell shows "0" if the layer liquefies (0 < FL <= 1) and a
                    ' dash otherwise.
                    If C_data(i).DE(level) = 0 Then
                        If C_data(i).FL(level) <= 1 And C_data(i).FL(level) > 0 Then
                            '「 ０ 」を印字
                            .DrawString("　０", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Else
                            '「 － 」を印字
                            .DrawString("　―", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        End If
                    Else
                        ' Only values equal to the Double results of 1/6, 1/3, 2/3 or 1 print a
                        ' fraction. Any other nonzero DE leaves the cell empty.
                        Select Case C_data(i).DE(level)
                            Case 1 / 6
                                '「 １／６ 」を印字
                                .DrawString("１／６", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Case 1 / 3
                                '「 １／３ 」を印字
                                .DrawString("１／３", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Case 2 / 3
                                '「 ２／３ 」を印字
                                .DrawString("２／３", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Case 1
                                '「 １ 」を印字
                                .DrawString("　１", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        End Select
                    End If

                    CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 14)
                    ' The verdict is × only for 0 < FL <= 1. FL = 0, negative FL other than -1,
                    ' and FL > 1 all print ○.
                    If C_data(i).FL(level) <= 1 And C_data(i).FL(level) > 0 Then
                        '「 × 」を印字
                        .DrawString("×", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    Else
                        '「 ○ 」を印字
                        .DrawString("○", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End If

                    ' The plot x is 14.7 + 2*FL units, clamped to 18.7 (the frame edge) for FL >=
                    ' 2. So FL = 0.5 goes to 15.7 and FL = 1.0 to 16.7, matching the tick labels
                    ' drawn later. The plot y uses Depth on the table scale, Ystart + 0.5*(3.5 +
                    ' Depth). The first layer only stores its point.
                    If i = 0 Then
                        If C_data(i).FL(level) >= 2 Then
                            PrintContinueF = FILOPEN.LMARGIN + Prt.unit * 18.7
                        Else
                            PrintContinueF = FILOPEN.LMARGIN + Prt.unit * (14.7 + (C_data(i).FL(level)) * 2)
                        End If
                        PrintContinueY = Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth)
                    Else
                        ' If the previous layer's FL is 0, or -1 or below, the curve restarts here
                        ' without a line and this point is stored. In every other case the ElseIf
                        ' holds, and a segment joins the stored point to this layer's point.
                        If C_data(i - 1).FL(level) = 0 Or C_data(i - 1).FL(level) <= -1 Then
                            If C_data(i).FL(level) >= 2 Then
                                PrintContinueF = FILOPEN.LMARGIN + Prt.unit * 18.7
                            Else
                                PrintContinueF = FILOPEN.LMARGIN + Prt.unit * (14.7 + (C_data(i).FL(level)) * 2)
                            End If
                            PrintContinueY = Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth)
                        ElseIf C_data(i - 1).FL(level) <> 0 And C_data(i - 1).FL(level) <> -1 Then

                            Xsv = CInt(PrintContinueF)
                            Ysv = CInt(PrintContinueY)

                            If C_data(i).FL(level) >= 2 Then
                                Xev = CInt(FILOPEN.LMARGIN + Prt.unit * 18.7)
                                Yev = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth))
                                .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                            Else
                                Xev = CInt(FILOPEN.LMARGIN + Prt.unit * (14.7 + (C_data(i).FL(level)) * 2))
                                Yev = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth))
                                .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                            End If

                            ' The stored point takes the rounded end coordinates, so the next
                            ' segment starts exactly where this one ended.
                            PrintContinueF = Xev
                            PrintContinueY = Yev
                        End If
                    End If

                    ' The marker is filled for FL <= 1, which includes 0 and negative values, and
                    ' hollow above 1.
                    If C_data(i).FL(level) <= 1 Then
                        buf = "●"
                    Else
                        buf = "○"

                    End If

                    ' The marker is centred on the plot point using half the size of "○" in
                    ' drwFont6.
                    area = .MeasureString("○", drwFont6)

                    ' For FL >= 2 (off the scale), an arrow is drawn just left of the frame edge.
                    ' The marker is then placed with its corner at 18.7 units instead of being
                    ' centred.
                    If C_data(i).FL(level) >= 2 Then

                        CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 18.3 - area.Width / 2)
                        CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth) - jss / 2 - area.Height / 2)
                        .DrawString("→", drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        CurrentX = CInt(FILOPEN.LMARGIN + 18.7 * Prt.unit)
                        CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth))
                        .DrawString(buf, drwFont6, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        CurrentX = CInt(FILOPEN.LMARGIN + 18.7 * Prt.unit)
                    Else
                        CurrentX = CInt(FILOPEN.LMARGIN + (14.7 + (C_data(i).FL(level)) * 2) * Prt.unit - area.Width / 2)
                        CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth) - area.Height / 2)
                        .DrawString(buf, drwFont6, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    End If

                    ' Back to the depth row, so the soil name is printed level with the layer's
                    ' values.
                    CurrentY = CInt(Ystart + Prt.unit * 0.5 * (3.5 + C_data(i).Depth) - jss / 2)
                End If

                ' Keeps the soil name inside the frame: any row within one line height of the
                ' 12-unit bottom is pulled up to 11.9 units minus jss.
                If CurrentY >= Ystart + Prt.unit * 12 - jss Then
                    CurrentY = CInt(Ystart + Prt.unit * 11.9 - jss)
                End If

                ' The soil name is centred horizontally on x = 1.6 units by subtracting half its
                ' measured width.
                area = .MeasureString(C_data(i).Skbun, drwFont10)
                CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 1.6 - area.Width / 2)
                .DrawString(C_data(i).Skbun, drwFont10, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            Next i

            ' The cross-section is centred on the FL = 1.0 line. Its top lands at Ystart + (3 +
            ' H1)*0.5 + 0.25 units, which is exactly where depth tick H1 is. Its height Ho uses
            ' the same 0.5-unit pitch.
            cOX = FILOPEN.LMARGIN + Prt.unit * 16.7

            dblPitch = 1 / 2 * Prt.unit
            cOY = Ystart + (3 + C_Size.H1 + C_Size.Ho / 2) * dblPitch + Prt.unit * 0.25
            ' The width is reduced when Bo at depth pitch would exceed 3.8 units. For example, Bo
            ' = 10 would be 5 units, so scl becomes 3.8/10 = 0.38 and the drawn width is 3.8.
            ' Heights stay at dblPitch, so a narrowed section is stretched vertically relative to
            ' its width. Bo = 0 takes the Else branch, so the division is never reached.
            If C_Size.Bo * dblPitch > Prt.unit * 3.8 Then
                scl = Prt.unit * 3.8 / C_Size.Bo
            Else
                scl = dblPitch
            End If
            ' Xsv and Ysv are the top-left corner. Xev and Yev are the width and height passed to
            ' DrawRectangle.
            Xsv = CInt(cOX - C_Size.Bo / 2 * scl)
            Ysv = CInt(cOY - C_Size.Ho / 2 * dblPitch)
            Xev = CInt(C_Size.Bo * scl)
            Yev = CInt(C_Size.Ho * dblPitch)
            .DrawRectangle(TPen, Xsv, Ysv, Xev, Yev)

            ' Indexes 1 to 9 hold the nine vertices of one opening. They are refilled for the
            ' second opening in the two-opening case.
            ReDim WData(9)
            ReDim WData2(9)
            ' Kata = 1 draws one opening of width Bi, centred in the section. Any other Kata draws
            ' two openings: one starting T3 inside the left wall with width Bi1, and one starting
            ' T5 inside the right wall with width Bi2, traced leftward.
            If P_Size.Kata = 1 Then
                CurrentX = CInt(cOX - C_Size.Bi / 2 * scl)
                ' The trace starts on the left inner wall, at T1 + C below the outer top, and goes
                ' round eight edges: chamfer, top, chamfer, right wall (Hi - 2C), chamfer, bottom,
                ' chamfer, left wall. Horizontal steps use scl and vertical steps use dblPitch.
                CurrentY = CInt(cOY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * dblPitch)
                WData(1) = CurrentX : WData2(1) = CurrentY
                WData(2) = WData(1) + C_Size.C * scl : WData2(2) = WData2(1) - C_Size.C * dblPitch
                WData(3) = WData(2) + (C_Size.Bi - C_Size.C * 2) * scl : WData2(3) = WData2(2)
                WData(4) = WData(3) + C_Size.C * scl : WData2(4) = WData2(3) + C_Size.C * dblPitch
                WData(5) = WData(4) : WData2(5) = WData2(4) + (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch
                WData(6) = WData(5) - C_Size.C * scl : WData2(6) = WData2(5) + C_Size.C * dblPitch
                WData(7) = WData(6) - (C_Size.Bi - C_Size.C * 2) * scl : WData2(7) = WData2(6)
                WData(8) = WData(7) - C_Size.C * scl : WData2(8) = WData2(7) - C_Size.C * dblPitch
                WData(9) = WData(8) : WData2(9) = WData2(8) - (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch
                ' The ninth point works out equal to the first, so DrawLines closes the octagon
                ' without a separate closing call.
                ReDim Point_Renamed(8)
                Point_Renamed(0) = New System.Drawing.Point(CInt(WData(1)), CInt(WData2(1)))
                Point_Renamed(1) = New System.Drawing.Point(CInt(WData(2)), CInt(WData2(2)))
                Point_Renamed(2) = New System.Drawing.Point(CInt(WData(3)), CInt(WData2(3)))
                Point_Renamed(3) = New System.Drawing.Point(CInt(WData(4)), CInt(WData2(4)))
                Point_Renamed(4) = New System.Drawing.Point(CInt(WData(5)), CInt(WData2(5)))
                Point_Renamed(5) = New System.Drawing.Point(CInt(WData(6)), CInt(WData2(6)))
                Point_Renamed(6) = New System.Drawing.Point(CInt(WData(7)), CInt(WData2(7)))
                Point_Renamed(7) = New System.Drawing.Point(CInt(WData(8)), CInt(WData2(8)))
                Point_Renamed(8) = New System.Drawing.Point(CInt(WData(9)), CInt(WData2(9)))
                .DrawLines(TPen, Point_Renamed)
            Else
                ' The left opening's inner wall is T3 in from the left outer wall. Its top starts
                ' at the same height as in the single-opening case.
                CurrentX = CInt(cOX - (C_Size.Bo / 2 - C_Size.T3) * scl)
                CurrentY = CInt(cOY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * dblPitch)
                WData(1) = CurrentX : WData2(1) = CurrentY
                WData(2) = WData(1) + C_Size.C * scl : WData2(2) = WData2(1) - C_Size.C * dblPitch
                WData(3) = WData(2) + (C_Size.Bi1 - C_Size.C * 2) * scl : WData2(3) = WData2(2)
                WData(4) = WData(3) + C_Size.C * scl : WData2(4) = WData2(3) + C_Size.C * dblPitch
                WData(5) = WData(4) : WData2(5) = WData2(4) + (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch
                WData(6) = WData(5) - C_Size.C * scl : WData2(6) = WData2(5) + C_Size.C * dblPitch
                WData(7) = WData(6) - (C_Size.Bi1 - C_Size.C * 2) * scl : WData2(7) = WData2(6)
                WData(8) = WData(7) - C_Size.C * scl : WData2(8) = WData2(7) - C_Size.C * dblPitch
                WData(9) = WData(8) : WData2(9) = WData2(8) - (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch

                ReDim Point_Renamed(8)
                Point_Renamed(0) = New System.Drawing.Point(CInt(WData(1)), CInt(WData2(1)))
                Point_Renamed(1) = New System.Drawing.Point(CInt(WData(2)), CInt(WData2(2)))
                Point_Renamed(2) = New System.Drawing.Point(CInt(WData(3)), CInt(WData2(3)))
                Point_Renamed(3) = New System.Drawing.Point(CInt(WData(4)), CInt(WData2(4)))
                Point_Renamed(4) = New System.Drawing.Point(CInt(WData(5)), CInt(WData2(5)))
                Point_Renamed(5) = New System.Drawing.Point(CInt(WData(6)), CInt(WData2(6)))
                Point_Renamed(6) = New System.Drawing.Point(CInt(WData(7)), CInt(WData2(7)))
                Point_Renamed(7) = New System.Drawing.Point(CInt(WData(8)), CInt(WData2(8)))
                Point_Renamed(8) = New System.Drawing.Point(CInt(WData(9)), CInt(WData2(9)))
                .DrawLines(TPen, Point_Renamed)

                ' This mirrors the left opening: it starts T5 in from the right outer wall and the
                ' x steps are negated, so Bi2 extends leftward.
                CurrentX = CInt(cOX + (C_Size.Bo / 2 - C_Size.T5) * scl)
                CurrentY = CInt(cOY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * dblPitch)
                WData(1) = CurrentX : WData2(1) = CurrentY
                WData(2) = WData(1) - C_Size.C * scl : WData2(2) = WData2(1) - C_Size.C * dblPitch
                WData(3) = WData(2) - (C_Size.Bi2 - C_Size.C * 2) * scl : WData2(3) = WData2(2)
                WData(4) = WData(3) - C_Size.C * scl : WData2(4) = WData2(3) + C_Size.C * dblPitch
                WData(5) = WData(4) : WData2(5) = WData2(4) + (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch
                WData(6) = WData(5) + C_Size.C * scl : WData2(6) = WData2(5) + C_Size.C * dblPitch
                WData(7) = WData(6) + (C_Size.Bi2 - C_Size.C * 2) * scl : WData2(7) = WData2(6)
                WData(8) = WData(7) + C_Size.C * scl : WData2(8) = WData2(7) - C_Size.C * dblPitch
                WData(9) = WData(8) : WData2(9) = WData2(8) - (C_Size.Hi - C_Size.C - C_Size.C) * dblPitch
                ReDim Point_Renamed(8)
                Point_Renamed(0) = New System.Drawing.Point(CInt(WData(1)), CInt(WData2(1)))
                Point_Renamed(1) = New System.Drawing.Point(CInt(WData(2)), CInt(WData2(2)))
                Point_Renamed(2) = New System.Drawing.Point(CInt(WData(3)), CInt(WData2(3)))
                Point_Renamed(3) = New System.Drawing.Point(CInt(WData(4)), CInt(WData2(4)))
                Point_Renamed(4) = New System.Drawing.Point(CInt(WData(5)), CInt(WData2(5)))
                Point_Renamed(5) = New System.Drawing.Point(CInt(WData(6)), CInt(WData2(6)))
                Point_Renamed(6) = New System.Drawing.Point(CInt(WData(7)), CInt(WData2(7)))
                Point_Renamed(7) = New System.Drawing.Point(CInt(WData(8)), CInt(WData2(8)))
                Point_Renamed(8) = New System.Drawing.Point(CInt(WData(9)), CInt(WData2(9)))
                .DrawLines(TPen, Point_Renamed)
            End If
            '*** 地下水位の描画 ***
            If S_data.hw <> 0 Then
                ' The water level y is Ystart + (3 + hw)*0.5 + 0.25 units, the same place as depth
                ' tick hw. Four strokes of width 0.7, 0.5, 0.3 and 0.1 units step down 0.1 at a
                ' time from there. They are drawn only when hw is nonzero.
                Xsv = FILOPEN.LMARGIN + Prt.unit * 14.8
                Ysv = Ystart + (3 + S_data.hw) * dblPitch + Prt.unit * 0.25
                Xev = CInt(Xsv + Prt.unit * 0.7)
                Yev = Ysv
                .Drawline(TPen, Xsv, Ysv, Xev, Yev)
                Xsv = FILOPEN.LMARGIN + Prt.unit * 14.9
                Ysv = Ystart + (3 + S_data.hw) * dblPitch + Prt.unit * 0.35
                Xev = CInt(Xsv + Prt.unit * 0.5)
                Yev = Ysv
                .Drawline(TPen, Xsv, Ysv, Xev, Yev)
                Xsv = FILOPEN.LMARGIN + Prt.unit * 15
                Ysv = Ystart + (3 + S_data.hw) * dblPitch + Prt.unit * 0.45
                Xev = CInt(Xsv + Prt.unit * 0.3)
                Yev = Ysv
                .Drawline(TPen, Xsv, Ysv, Xev, Yev)
                Xsv = FILOPEN.LMARGIN + Prt.unit * 15.1
                Ysv = Ystart + (3 + S_data.hw) * dblPitch + Prt.unit * 0.55
                Xev = CInt(Xsv + Prt.unit * 0.1)
                Yev = Ysv
                .Drawline(TPen, Xsv, Ysv, Xev, Yev)
                ' An inverted triangle with its apex on the water line at 15.15 units. Its top
                ' edge is 0.2 units wide and 0.14 units higher, and the fourth point returns to
                ' the apex to close it.
                WData(1) = FILOPEN.LMARGIN + Prt.unit * 15.15
                WData2(1) = Ystart + (3 + S_data.hw) * dblPitch + Prt.unit * 0.25
                WData(2) = WData(1) + Prt.unit * 0.1
                WData2(2) = WData2(1) - Prt.unit * 0.14
                WData(3) = WData(2) - Prt.unit * 0.2
                WData2(3) = WData2(2)
                WData(4) = WData(3) + Prt.unit * 0.1
                WData2(4) = WData2(3) + Prt.unit * 0.14
                ReDim Point_Renamed(3)
                Point_Renamed(0) = New System.Drawing.Point(CInt(WData(1)), CInt(WData2(1)))
                Point_Renamed(1) = New System.Drawing.Point(CInt(WData(2)), CInt(WData2(2)))
                Point_Renamed(2) = New System.Drawing.Point(CInt(WData(3)), CInt(WData2(3)))
                Point_Renamed(3) = New System.Drawing.Point(CInt(WData(4)), CInt(WData2(4)))
                .DrawLines(TPen, Point_Renamed)
            End If

            ' No layer was evaluated, so the message "these data do not meet the liquefaction
            ' judgement conditions" goes in the middle of the table. Lprint takes no y argument,
            ' so CurrentY is set first.
            If ctlH = 0 Then
                CurrentY = CInt(Ystart + Prt.unit * 6)
                Call Lprint(imgprt, "当データは、液状化の判定条件に該当しません。", drwFont10, 4)
            End If

            ' Axis ticks at 15.7, 16.7 and 17.7 units are labelled 0.5, 1.0 and 1.5, matching x =
            ' 14.7 + 2*FL. Each label is centred on its tick and sits directly above it at 1.4
            ' units.
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 16.7)
            Ysv = CInt(Ystart + Prt.unit * 1.4)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 0.1)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            buf = "1.0"
            area = .MeasureString(buf, drwFont8)
            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 16.7 - area.Width / 2.0)
            CurrentY = CInt(Ystart + Prt.unit * 1.4 - area.Height)
            .DrawString(buf, drwFont8, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            '********
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 15.7)
            Ysv = CInt(Ystart + Prt.unit * 1.4)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 0.1)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            buf = "0.5"
            area = .MeasureString(buf, drwFont8)
            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 15.7 - area.Width / 2.0)
            CurrentY = CInt(Ystart + Prt.unit * 1.4 - area.Height)
            .DrawString(buf, drwFont8, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            '*******
            Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 17.7)
            Ysv = CInt(Ystart + Prt.unit * 1.4)
            Xev = Xsv
            Yev = CInt(Ysv + Prt.unit * 0.1)
            .Drawline(TPen, Xsv, Ysv, Xev, Yev)

            buf = "1.5"
            area = .MeasureString(buf, drwFont8)
            CurrentX = CInt(FILOPEN.LMARGIN + Prt.unit * 17.7 - area.Width / 2.0)
            CurrentY = CInt(Ystart + Prt.unit * 1.4 - area.Height)
            .DrawString(buf, drwFont8, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            ' Only passes 0 and 1 draw anything. Pass 0 draws the rule at 0.5 units under the
            ' spanning heading, from 9.7 units across 9 units. Pass 1 draws the full-width header
            ' bottom at 1.5 units. With So_cnt = 0 the loop stops after pass 0, so that bottom
            ' rule is not drawn.
            For i = 0 To So_cnt
                If i = 0 Then
                    Xsv = CInt(FILOPEN.LMARGIN + Prt.unit * 9.7)
                    Ysv = CInt(Ystart + Prt.unit * 0.5 * (1 + i))
                    Xev = CInt(Xsv + Prt.unit * 9)
                    Yev = Ysv
                    .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                ElseIf i = 1 Then
                    Xsv = FILOPEN.LMARGIN
                    Ysv = CInt(Ystart + Prt.unit * 0.5 * (2 + i))
                    Xev = CInt(Xsv + Prt.unit * 18.7)
                    Yev = Ysv
                    .Drawline(TPen, Xsv, Ysv, Xev, Yev)

                End If
            Next

            ' The footnote, "× in the judgement means the layer liquefies", is printed 0.25 units
            ' below the 12-unit frame.
            CurrentY = CInt(Ystart + Prt.unit * 12.25)
            Call Lprint(imgprt, "注）判定結果の×印は、液状化する。", drwFont12, 4)

        End With

        ' The pen is released and the shared margin is put back for the caller's next output.
        ' CurrentX and CurrentY are not restored.
        TPen.Dispose()
        FILOPEN.LMARGIN = currentXSV
    End Sub


End Module
