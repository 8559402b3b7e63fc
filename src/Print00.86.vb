' Draws the liquefaction judgement result page for one seismic level onto either the printer
' surface or the on-screen surface. It shares the module-level CurrentX/CurrentY cursor and
' LMARGIN with Lprint and the other printing routines. Print_Z9_1 first writes a band of condition
' boxes: seismic level, ground type, earthquake type, region, correction factor and groundwater.
' It then draws a 12-unit-tall table whose left ruler marks cumulative depth at half a unit per
' metre from 0 to 20 m, and fills one row band per soil layer from C_data. LMARGIN is shifted
' right by one unit while drawing and restored at the end, and CurrentY is left at the bottom of
' the table.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Print00

    ''' <summary>
    ''' imgprt picks the surface: "Printer", compared case-insensitively under Option Compare Text,
    ''' draws to g_p, and any other value draws to g_f. level chooses the heading, the level label
    ''' and which fl entry decides whether a layer's calculation columns are printed, so it must be
    ''' a valid index into fl.
    ''' </summary>
    Public Sub Print_Z9_1(ByRef imgprt As String, ByRef level As Short)
        Dim w0, h0 As Double
        ' Declared as Object so the same calls bind late to whichever surface is chosen; with
        ' Option Strict Off, members such as .Drawline resolve at run time whatever their letter
        ' case.
        Dim g_gr As Object 'Printer OBJECT '印刷時 & 画面表示時
        Dim Pen_z1 As New Pen(Brushes.Black)
        Dim WP, y As Double
        ' Receives the measured size of one full-width character in drwFont10; its height becomes
        ' h0, the line height behind every text-relative vertical offset below.
        Dim sz As New SizeF
        '======================================================================================
        If imgprt = "Printer" Then
            g_gr = g_p '印刷時
        Else
            g_gr = g_f '画面表示時
        End If
        '-----------------------------------------------------
        WP = LMARGIN
        ' WP holds the caller's margin so it can be put back at the end; every x below is relative
        ' to this shifted margin.
        LMARGIN = LMARGIN + Prt.unit * 1
        With g_gr.Graphics
            sz = .MeasureString("あ", drwFont10)

            w0 = sz.Width
            h0 = sz.Height
            ' Moves the cursor up one line so the title is written above the incoming position;
            ' the matching +h0 afterwards cancels the shift before the boxes are drawn.
            CurrentY = CurrentY - h0 * 1
            ' The section title appears only for level 0, numbered 1-11 when LevelFlag is 2 and
            ' 1-9 otherwise.
            If level = 0 Then
                If Define.LevelFlag = 2 Then '2011/06/07 新基準
                    Lprint(imgprt, " 1-11 液状化の判定結果", drwFont12, 1)
                Else
                    Lprint(imgprt, " 1-9 液状化の判定結果", drwFont12, 1)
                End If
            End If
            CurrentY = CurrentY + h0 * 1
            '-----------------------------------------------------
            Pen_z1.Width = 2
            y = CurrentY
            ' Declared Integer, so each coordinate assigned below is rounded to a whole value. For
            ' DrawRectangle, x2 and y2 carry width and height, but for DrawLine they are the end
            ' point, so the same variables change meaning from call to call.
            Dim x1, x2, y1, y2 As Integer
            x1 = LMARGIN + Prt.unit * 0.8
            y1 = y
            x2 = 5.3 * Prt.unit
            y2 = Prt.unit * 1.2
            ' Each condition box is 1.2 units tall, split into two rows by a line one text height
            ' plus 0.2 units down and into two cells by a vertical divider; this first box spans
            ' 0.8 to 6.1 units with its divider at 3.9.
            .DrawRectangle(Pen_z1, x1, y1, x2, y2)

            x1 = LMARGIN + Prt.unit * 0.8
            y1 = y + h0 + Prt.unit * 0.2
            x2 = x1 + 5.3 * Prt.unit
            y2 = y1

            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + Prt.unit * 3.9
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 1.2

            .Drawline(Pen_z1, x1, y1, x2, y2)

            x1 = LMARGIN + Prt.unit * 6.8
            y1 = y
            x2 = 6 * Prt.unit
            y2 = Prt.unit * 1.2
            ' Second box spans 6.8 to 12.8 units, divider at 9.9.
            .DrawRectangle(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + Prt.unit * 6.8
            y1 = y + h0 + Prt.unit * 0.2
            x2 = x1 + 6 * Prt.unit
            y2 = y1

            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + Prt.unit * 9.9
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 1.2

            .Drawline(Pen_z1, x1, y1, x2, y2)

            x1 = LMARGIN + Prt.unit * 13.3
            y1 = y
            x2 = 5.3 * Prt.unit
            y2 = Prt.unit * 1.2
            ' Third box spans 13.3 to 18.6 units, divider at 15.6.
            .DrawRectangle(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + Prt.unit * 13.3
            y1 = y + h0 + Prt.unit * 0.2
            x2 = x1 + 5.3 * Prt.unit
            y2 = y1

            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + Prt.unit * 15.6
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 1.2

            .Drawline(Pen_z1, x1, y1, x2, y2)

            '-----------------------------------------------------
            CurrentY = y + Prt.unit * 0.08
            Lprint(imgprt, "耐震レベル", drwFont12, 1)
            ' Level 2 is shown only when LevelFlag is 2 and level is non-zero; every other
            ' combination prints Level 1.
            If Define.LevelFlag = 2 Then
                If level = 0 Then
                    Lprint(imgprt, "レベル１", drwFont12, 4)
                Else
                    Lprint(imgprt, "レベル２", drwFont12, 4)
                End If
            Else
                Lprint(imgprt, "レベル１", drwFont12, 4)
            End If
            Lprint(imgprt, "地盤種別", drwFont12, 7.5)
            ' A T_type outside 1 to 3 leaves the ground-type cell blank, as does a Tiki outside 0
            ' to 2 in the second row.
            Select Case Define.S_data.T_type
                Case 1
                    Lprint(imgprt, "Ⅰ種地盤", drwFont12, 10.5)
                Case 2
                    Lprint(imgprt, "Ⅱ種地盤", drwFont12, 10.5)
                Case 3
                    Lprint(imgprt, "Ⅲ種地盤", drwFont12, 10.5)
            End Select
            ' Any non-zero LiquidType is printed as Type II.
            If LiquidType = 0 Then
                Lprint(imgprt, "タイプⅠ", drwFont12, 13.5)
                Lprint(imgprt, "海洋型", drwFont12, 16.2)
            Else
                Lprint(imgprt, "タイプⅡ", drwFont12, 13.5)
                Lprint(imgprt, "内陸型", drwFont12, 16.2)
            End If
            '-----------------------------------------------------
            CurrentY = y + Prt.unit * 0.68
            ' Second row of the boxes, 0.68 units below their top edge.
            Lprint(imgprt, "地域区分", drwFont12, 1)
            Select Case Define.S_data.Tiki
                Case 0
                    Lprint(imgprt, "Ａ地域", drwFont12, 4.1)
                Case 1
                    Lprint(imgprt, "Ｂ地域", drwFont12, 4.1)
                Case 2
                    Lprint(imgprt, "Ｃ地域", drwFont12, 4.1)
            End Select
            Lprint(imgprt, "地域補正係数", drwFont12, 7)
            Lprint(imgprt, "Ｃz ＝ " & DataFMTH(Define.S_data.cZ, 2, 4, 5), drwFont12, 10)
            Lprint(imgprt, "地下水位", drwFont12, 13.5)
            Lprint(imgprt, "ＧＬ－" & DataFMTH(Define.S_data.HW, 2, 5, 5), drwFont12, 15.7)
            '====================================================================================
            CurrentX = LMARGIN + 1 * Prt.unit '戻し
            '-----------------------------------------------------
            y = CurrentY + h0 * 2
            Pen_z1.Width = 2
            x1 = LMARGIN
            y1 = y
            x2 = 18.7 * Prt.unit
            y2 = Prt.unit * 12
            ' Outer frame, 18.7 by 12 units, drawn with the heavy pen; inner lines use width 1.
            .DrawRectangle(Pen_z1, x1, y1, x2, y2)

            '-----------------------------------------------------
            Pen_z1.Width = 1
            ' Dividers at 0.8, 2.7, 4 and 5.2 units run the full 12-unit height because their
            ' headings fill the whole header block.
            x1 = LMARGIN + 0.8 * Prt.unit
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 12
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 2.7 * Prt.unit
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 12
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 4 * Prt.unit
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 12
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 5.2 * Prt.unit
            y1 = y
            x2 = x1
            y2 = y1 + Prt.unit * 12
            .Drawline(Pen_z1, x1, y1, x2, y2)
            ' From 6.7 units rightwards, dividers start 0.5 units down, leaving the top half-unit
            ' as one merged cell for the group heading written at 8.2.
            x1 = LMARGIN + 6.7 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 11.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 8.2 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 11.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 9.7 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 11.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            ' At 11.2, 12.7 and 17.2 units the divider is drawn in two pieces, 0.5 to 1.0 and 1.5
            ' to 12 units. The gap in the units row lets (kN/m3) and (kN/㎡) run across the
            ' divider.
            x1 = LMARGIN + 11.2 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 0.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 11.2 * Prt.unit
            y1 = y + Prt.unit * 1.5
            x2 = x1
            y2 = y1 + Prt.unit * 10.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 12.7 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 0.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 12.7 * Prt.unit
            y1 = y + Prt.unit * 1.5
            x2 = x1
            y2 = y1 + Prt.unit * 10.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 14.2 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 11.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 15.7 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 11.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 17.2 * Prt.unit
            y1 = y + Prt.unit * 0.5
            x2 = x1
            y2 = y1 + Prt.unit * 0.5
            .Drawline(Pen_z1, x1, y1, x2, y2)
            x1 = LMARGIN + 17.2 * Prt.unit
            y1 = y + Prt.unit * 1.5
            x2 = x1
            y2 = y1 + Prt.unit * 10.5
            .Drawline(Pen_z1, x1, y1, x2, y2)

            '-----------------------------------------------------
            CurrentY = y + Prt.unit * 0.05
            ' "深" here and "さ" on the next row stack vertically in the narrow first column.
            Lprint(imgprt, "深", drwFont12, 0.2)
            Lprint(imgprt, "計算", drwFont12, 2.8)
            Lprint(imgprt, "基 礎 デ ー タ", drwFont12, 8.2)
            CurrentY = CurrentY + h0 * 1.3
            CurrentX = LMARGIN + 0.2 * Prt.unit
            .DrawString("さ", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 1 * Prt.unit
            .DrawString("土質名", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 2.8 * Prt.unit
            .DrawString("深度", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 4.2 * Prt.unit
            .DrawString("Vsi", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 5.5 * Prt.unit
            .DrawString("Ｎ値", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 6.9 * Prt.unit
            .DrawString("Ｄ50", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 8.4 * Prt.unit
            .DrawString("Ｄ10", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 9.9 * Prt.unit
            .DrawString("γt1", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 11.4 * Prt.unit
            .DrawString("γt2", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 12.8 * Prt.unit
            .DrawString("γ't2", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 14.5 * Prt.unit
            .DrawString("ＦＣ", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 16 * Prt.unit
            .DrawString("σv", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 17.4 * Prt.unit
            .DrawString("σ'v", drwFont12, Brushes.Black, CurrentX, CurrentY)

            '-----------------------------------------------------
            CurrentY = CurrentY + h0 * 1.3
            CurrentX = LMARGIN + 0.1 * Prt.unit
            .DrawString("(m)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 2.9 * Prt.unit
            .DrawString("(m)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 4 * Prt.unit
            .DrawString("(m/s)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 6.9 * Prt.unit
            .DrawString("(mm)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 8.4 * Prt.unit
            .DrawString("(mm)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 11.1 * Prt.unit
            ' The cubic unit is assembled from three strings, with the exponent drawn in the
            ' smaller drwFont9.
            .DrawString("(kＮ/m", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 12.5 * Prt.unit
            .DrawString("3", drwFont9, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 12.7 * Prt.unit
            .DrawString(")", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 14.4 * Prt.unit
            .DrawString("(％)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            CurrentX = LMARGIN + 16.2 * Prt.unit
            .DrawString("(kＮ/㎡)", drwFont12, Brushes.Black, CurrentX, CurrentY)
            '-----------------------------------------------------

            '-----------------------------------------------------
            CurrentX = LMARGIN + 0.1 * Prt.unit
            ' Depth-zero line, 1.65 units below the table top, running from the ruler to the right
            ' frame; the " 0" label is drawn at the same height.
            x1 = LMARGIN + 0.7 * Prt.unit
            y1 = y + Prt.unit * 0.5 * 3 + 0.15 * Prt.unit
            x2 = x1 + 18 * Prt.unit
            y2 = y1
            .Drawline(Pen_z1, x1, y1, x2, y2)
            '-----------------------------------------------------
            .DrawString(" 0", drwFont10, Brushes.Black, CurrentX, y1)
            ' Ticks fall at y + 0.5u·(3.5 + i), the same scale the layer loop uses, so tick i
            ' marks i metres of cumulative thickness. For example, i = 4 gives y + 3.75u, and i =
            ' 20 gives y + 11.75u, just inside the 12-unit frame.
            For i As Short = 1 To 20
                x1 = LMARGIN + 0.7 * Prt.unit
                y1 = y + Prt.unit * 0.5 * (3 + i) + 0.25 * Prt.unit
                x2 = x1 + 0.1 * Prt.unit
                y2 = y1
                .Drawline(Pen_z1, x1, y1, x2, y2)

                CurrentX = LMARGIN + 0.1 * Prt.unit
                ' Single-digit labels get a leading space so they line up roughly with two-digit
                ' ones; each label is raised 0.15 units to sit beside its tick.
                If i < 10 Then
                    CurrentX = LMARGIN + 0.1 * Prt.unit
                    .DrawString(Space(1) & Format(i, "#0"), drwFont10, Brushes.Black, CurrentX, y1 - 0.15 * Prt.unit)
                Else
                    CurrentX = LMARGIN + 0.1 * Prt.unit
                    .DrawString(Format(i, "#0"), drwFont10, Brushes.Black, CurrentX, y1 - 0.15 * Prt.unit)
                End If
            Next i

            '=======計算用基礎データ================================================
            Dim Depth As Double
            Depth = 0
            ' Rows are placed by the running sum of layer thicknesses h, not by C_data(i).Depth,
            ' which is only printed as text.
            For i As Short = 0 To So_cnt - 1
                ' A layer's bottom boundary is drawn only when it ends above 20 m. For example,
                ' thicknesses 2 and 3 put lines at y + 2.75u and y + 4.25u; a layer reaching 20 m
                ' or beyond gets no line here.
                If 20 > Depth + C_data(i).h Then
                    x1 = LMARGIN + 0.8 * Prt.unit
                    y1 = y + Prt.unit * 0.5 * (3.5 + Depth + C_data(i).h)
                    x2 = x1 + 17.9 * Prt.unit
                    y2 = y1
                    .Drawline(Pen_z1, x1, y1, x2, y2)
                End If
                CurrentX = LMARGIN + 1.7 * Prt.unit
                ' Text is centred on the layer's mid-depth, then clamped to 11.9 units minus one
                ' line height so labels of deep layers stay inside the frame.
                CurrentY = y + Prt.unit * 0.5 * (3.5 + Depth + C_data(i).h / 2) - h0 / 2
                If CurrentY >= y + Prt.unit * 12 - h0 Then
                    CurrentY = y + Prt.unit * 11.9 - h0
                End If
                Depth = Depth + C_data(i).h
                ' After Depth advances, a layer whose top is at 19 m or deeper ends the loop
                ' before its values are written, so it and all later layers stay unlabelled,
                ' though its boundary line may already be drawn.
                If Depth - C_data(i).h >= 19 Then
                    Exit For
                End If
                ' The soil name is centred on 1.6 units using its measured width.
                sz = .MeasureString(C_data(i).Skbun, drwFont10)

                CurrentX = LMARGIN + 1.6 * Prt.unit - sz.Width / 2
                .DrawString(C_data(i).Skbun, drwFont10, Brushes.Black, CurrentX, CurrentY)
                CurrentX = LMARGIN + 4.1 * Prt.unit
                .DrawString(DataFMTH(C_data(i).Vs, 0, 4, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                CurrentX = LMARGIN + 9.9 * Prt.unit
                .DrawString(DataFMTH(C_data(i).rt1, 1, 4, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                CurrentX = LMARGIN + 11.4 * Prt.unit
                .DrawString(DataFMTH(C_data(i).rt2, 1, 4, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                CurrentX = LMARGIN + 12.9 * Prt.unit
                .DrawString(DataFMTH(C_data(i).rt2_d, 1, 4, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)

                ' Vs and the three unit weights print for every layer reached. Depth, N, D50, D10,
                ' FC, σv and σ'v are skipped where fl for this level equals -1.
                If C_data(i).fl(level) <> -1 Then
                    CurrentX = LMARGIN + 2.7 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).Depth, 3, 6, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 5.9 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).n, 0, 2, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 6.9 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).D_50, 3, 5, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 8.4 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).D_10, 3, 5, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 14.4 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).FC, 2, 5, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 15.8 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).σv, 2, 6, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = LMARGIN + 17.3 * Prt.unit
                    .DrawString(DataFMTH(C_data(i).σv_d, 2, 6, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)
                End If
            Next i
            '====================================================================================
            For i As Short = 0 To So_cnt
                If i = 0 Then
                    x1 = LMARGIN + 5.2 * Prt.unit
                    y1 = y + Prt.unit * 0.5 * (1 + i)
                    x2 = x1 + 13.5 * Prt.unit
                    y2 = y1
                    .Drawline(Pen_z1, x1, y1, x2, y2)

                    x1 = LMARGIN + 9.7 * Prt.unit
                    y1 = y + Prt.unit * 0.5 * (2 + i)
                    x2 = x1 + 4.5 * Prt.unit
                    y2 = y1
                    .Drawline(Pen_z1, x1, y1, x2, y2)
                    x1 = LMARGIN + 15.7 * Prt.unit
                    y1 = y + Prt.unit * 0.5 * (2 + i)
                    x2 = x1 + 3 * Prt.unit
                    y2 = y1
                    .Drawline(Pen_z1, x1, y1, x2, y2)
                ElseIf i = 1 Then
                    x1 = LMARGIN
                    y1 = y + Prt.unit * 0.5 * (2 + i)
                    x2 = x1 + 18.7 * Prt.unit
                    y2 = y1
                    .Drawline(Pen_z1, x1, y1, x2, y2)
                End If
            Next i

            ' Leaves the cursor at the frame's bottom edge for whatever is printed next.
            CurrentY = y + Prt.unit * 12
        End With
        Pen_z1.Dispose()

        ' Restores the margin saved on entry, so the caller sees LMARGIN unchanged.
        LMARGIN = WP
    End Sub
End Module
