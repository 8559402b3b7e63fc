' Draws one printed figure of a layered ground column beside a structure outline, onto the printer
' page or the other graphics target chosen by imgprt. Depths in meters are turned into page units
' by one scale factor, rato, so every vertical position is y0 plus a depth times rato. The column
' and its per-layer labels are drawn first, then dimension lines through EarthLine and Dmline_H,
' an optional water level mark, and the structure through Print_Z1. The shared CurrentX/CurrentY
' position places each text and is left below the whole figure on return. Option Compare Text
' makes the "Printer" test below ignore case.
Option Compare Text

Imports VB = Microsoft.VisualBasic

Partial Module Print00
    Public Sub Print_Z1_2(ByRef imgprt As String)

        Dim linDy1 As Double
        Dim X0 As Double, X1 As Double
        Dim s0 As String, y() As String
        Dim yt0 As Double, yt1 As Double
        Dim w1 As Double
        Dim rato As Double
        Dim i As Short
        Dim Y2 As Double
        Dim y0 As Double
        Dim solidpen As Pen

        Dim PE As Object
        Dim Gra As Object
        Dim RPos As SizeF = Nothing, RPos1 As SizeF = Nothing
        Dim iw As Integer, ih As Integer
        Dim w2 As Double
        Dim TX(2) As Double
        Dim ix As Integer, iy As Integer
        Dim TY1(21) As Double

        ReDim y(21)

        'ペン設定
        solidpen = New Pen(Brushes.Black)

        ' Any casing of "Printer" selects g_p; every other value falls back to g_f.
        If imgprt = "Printer" Then
            PE = g_p
        Else
            PE = g_f
        End If
        Gra = PE.Graphics

        ' Only the height, yt1, is kept; yt0 is reused below as a running depth.
        RPos = Gra.MeasureString("あ", drwFont12)
        yt0 = RPos.Width
        yt1 = RPos.Height

        ' The column starts 4.5 units in from the margin so depth labels at X0 - 1.5 units still
        ' fit.
        X0 = FILOPEN.LMARGIN + 4.5 * Prt.unit
        y0 = CurrentY + 1.0# * Prt.unit
        w1 = 13.0# * Prt.unit
        ' For example, h = 10 m gives w2 = 11 units and rato = 1.1 units per meter, while h = 20 m
        ' gives w2 = 17 units and rato = 0.85.
        If (HS_data.h < 17.0#) Then
            w2 = 11.0# * Prt.unit
        Else
            w2 = 17.0# * Prt.unit
        End If
        rato = w2 / HS_data.h
        X1 = FILOPEN.LMARGIN + 13 * Prt.unit
        Y2 = y0 + C_Size.H1 * rato
        ' If half the structure width, drawn from X1, would pass 21 units, the scale is reset so
        ' that the full width Bo takes 10 units, overriding the depth-based scale.
        If X1 + C_Size.Bo * rato / 2 + 1.0# * Prt.unit > Prt.unit * 21 Then
            rato = Prt.unit * 10 / C_Size.Bo
        End If

        '柱状表示
        ix = X0
        iy = y0
        iw = 2.0# * Prt.unit
        ' Assigning Doubles to these Integer variables rounds every coordinate to whole drawing
        ' units.
        ih = HS_data.h * rato
        Gra.DrawRectangle(solidpen, ix, iy, iw, ih)

        'N
        ix = X0 + 3.5 * Prt.unit
        iy = y0
        iw = ix + 0
        ih = iy + HS_data.h * rato
        Gra.DrawLine(solidpen, ix, iy, iw, ih)

        'N
        ix = X0 + 5.0# * Prt.unit
        iy = y0
        iw = ix + 0
        ih = iy + HS_data.h * rato
        Gra.DrawLine(solidpen, ix, iy, iw, ih)

        RPos = Gra.MeasureString("Ｎ", drwFont10)
        CurrentY = y0 - RPos.Height * 2
        CurrentX = X0 + 2.75 * Prt.unit - RPos.Width / 2
        Gra.DrawString("＿", drwFont10, Brushes.Black, CurrentX, CurrentY)

        CurrentY = y0 - RPos.Height
        CurrentX = X0 + 2.75 * Prt.unit - RPos.Width / 2
        Gra.DrawString("Ｎ", drwFont10, Brushes.Black, CurrentX, CurrentY)


        RPos1 = Gra.MeasureString("γｔ", drwFont10)
        CurrentX = X0 + 4.25 * Prt.unit - RPos1.Width / 2
        Gra.DrawString("γｔ", drwFont10, Brushes.Black, CurrentX, CurrentY)

        CurrentX = X1 + 1.0# * Prt.unit
        Gra.DrawString("地表面", drwFont10, Brushes.Black, CurrentX, CurrentY)

        yt0 = 0.0#
        ' This loop runs HSo_cnt + 1 times, once per boundary line. The top and bottom lines span
        ' 13 units under the structure, and inner lines span only the 5-unit column. yt0 holds the
        ' unscaled depth of the current layer top.
        For i = 0 To HSo_cnt

            If i = 0 Then
                ix = X0
                iy = y0 + yt0 * rato
                iw = ix + 13.0# * Prt.unit
                ih = iy + 0
                Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ElseIf i = HSo_cnt Then
                ix = X0
                iy = y0
                iy = iy + (yt0 * rato)
                iw = ix + 13.0# * Prt.unit
                ih = iy + 0
                Gra.DrawLine(solidpen, ix, iy, iw, ih)

            Else
                ix = X0
                iy = y0 + (yt0 * rato)
                iw = ix + 5.0# * Prt.unit
                ih = iy + 0
                Gra.DrawLine(solidpen, ix, iy, iw, ih)
            End If

            If HSo_cnt <> i Then
                RPos1 = Gra.MeasureString(H_data(i).Skbun, drwFont10)
                ' Labels are centered vertically in the layer: layer top plus half its scaled
                ' height, minus half the text height of "Ｎ" measured earlier, plus 2.
                CurrentY = y0 + (yt0 * rato) + H_data(i).h * rato / 2 - RPos.Height / 2 + 2
                CurrentX = X0 + 1.0# * Prt.unit - RPos1.Width / 2
                Gra.DrawString(H_data(i).Skbun, drwFont10, Brushes.Black, CurrentX, CurrentY)

                s0 = DataFMTH(H_data(i).n, 0, 3, 5)
                RPos1 = Gra.MeasureString(s0, drwFont10)
                CurrentX = X0 + 2.75 * Prt.unit - RPos1.Width / 2
                Gra.DrawString(s0, drwFont10, Brushes.Black, CurrentX, CurrentY)

                s0 = DataFMTH(H_data(i).rt1, 2, 5, 5)
                RPos1 = Gra.MeasureString(s0, drwFont10)
                CurrentX = X0 + 4.25 * Prt.unit - RPos1.Width / 2
                Gra.DrawString(s0, drwFont10, Brushes.Black, CurrentX, CurrentY)

                '標高・深度
                CurrentX = X0 - 1.5 * Prt.unit
                ' The depth is written just above its boundary line, 1.1 glyph heights up.
                CurrentY = y0 + (yt0 * rato) - yt1 * 1.1
                Gra.DrawString(DataFMTH(yt0, 3, 6, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)

                yt0 = yt0 + H_data(i).h
            End If
        Next

        CurrentY = y0 + HS_data.h * rato + Prt.unit * 0.1
        CurrentX = X1 + 1.0# * Prt.unit
        Gra.DrawString("基盤面", drwFont10, Brushes.Black, CurrentX, CurrentY)
        CurrentX = CurrentX + 1.0# * Prt.unit
        CurrentY = CurrentY + (yt1 * 0.4)
        Gra.DrawString("　　単位：ｍ", drwFont10, Brushes.Black, CurrentX, CurrentY)

        If C_Size.H1 > 0.0# Then
            TX(0) = X0 + Prt.unit * 6.2
            TY1(0) = y0
            Call EarthLine(imgprt, solidpen, TX(0), TY1(0), 5)
        End If

        TX(0) = X0 - 1.5 * Prt.unit
        TX(1) = X0 - 0.1 * Prt.unit
        TY1(0) = y0

        yt0 = 0.0#
        ' Here yt0 accumulates scaled depth. TY1(i + 1) becomes the bottom of layer i, and TY1(0)
        ' is the surface, so TY1 and y hold 22 entries and HSo_cnt up to 20 stays in range.
        For i = 0 To HSo_cnt
            y(i) = DataFMTH(H_data(i).h, 3, 6, 5)
            yt0 = yt0 + H_data(i).h * rato

            TY1(i + 1) = y0 + yt0
        Next

        Call Dmline_H(imgprt, HSo_cnt, y, TX, TY1, 0)

        If S_data.hw <> 0.0# Then

            ' The water mark is four shortening lines under the level (1.05, 0.6, 0.3, 0.1 units)
            ' and a triangle. Its apex touches the level at X0 + 6.1 units.
            ix = X0 + Prt.unit * 5.5
            iy = y0 + S_data.hw * rato
            iw = ix + Prt.unit * 1.05
            ih = iy + 0
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ix = X0 + Prt.unit * 5.8
            iy = y0 + S_data.hw * rato + Prt.unit * 0.1
            iw = ix + Prt.unit * 0.6
            ih = iy + 0
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ix = X0 + Prt.unit * 5.95
            iy = y0 + S_data.hw * rato + Prt.unit * 0.2
            iw = ix + Prt.unit * 0.3
            ih = iy + 0
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ix = X0 + Prt.unit * 6.05
            iy = y0 + S_data.hw * rato + Prt.unit * 0.3
            iw = ix + Prt.unit * 0.1
            ih = iy + 0
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ix = X0 + Prt.unit * 6.1
            iy = y0 + S_data.hw * rato
            iw = ix + Prt.unit * 0.2
            ih = iy - Prt.unit * 0.3
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ' Each triangle side starts where the previous one ended, which closes the outline
            ' back at the apex.
            ix = iw
            iy = ih
            iw = ix - Prt.unit * 0.4
            ih = iy + 0
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            ix = iw
            iy = ih
            iw = ix + Prt.unit * 0.2
            ih = iy + Prt.unit * 0.3
            Gra.DrawLine(solidpen, ix, iy, iw, ih)

            y(0) = DataFMT(S_data.hw, 3, 6, 5)
            TX(0) = X0 + 5.5 * Prt.unit
            TX(1) = X0 + 5.4 * Prt.unit
            TY1(0) = y0
            TY1(1) = y0 + S_data.hw * rato
            Call Dmline_H(imgprt, 1, y, TX, TY1, 1)
        End If

        ' CurrentY is set below the scaled column before Print_Z1 is called.
        CurrentY = y0 + w2 + 1.0# * Prt.unit
        linDy1 = Print_Z1(imgprt, solidpen, X1, y0 + (C_Size.H1 + C_Size.Ho / 2) * rato, y0, rato, 1)

        'X軸・中心線
        y(0) = DataFMT(S_data.Z, 3, 7, 5)
        TX(0) = X1 + C_Size.Bo / 2 * rato - 0.3 * Prt.unit
        TX(1) = X1 + C_Size.Bo / 2 * rato - 0.1 * Prt.unit
        TY1(0) = y0
        ' This is the same depth passed to Print_Z1. The dashed line below reuses it through
        ' TY1(1), so it must be set first.
        TY1(1) = y0 + (C_Size.H1 + C_Size.Ho / 2) * rato
        Call Dmline_H(imgprt, 1, y, TX, TY1, 1)

        '加振点 ？
        solidpen.DashPattern = New Single() {3.0F, 3.0F}
        ix = X1 - C_Size.Bi / 2 * rato + 0.1 * Prt.unit
        iy = TY1(1)
        iw = ix + C_Size.Bi * rato
        ih = iy
        Gra.DrawLine(solidpen, ix, iy, iw, ih)

        CurrentY = y0 + HS_data.h * rato + (1.0# * Prt.unit)

        ' The next output starts below the lower of the column bottom plus one unit and the
        ' position returned by Print_Z1.
        If (linDy1 > CurrentY) Then
            CurrentY = linDy1
        End If

        solidpen.Dispose()
        ' Only the reference is dropped. The Graphics stays owned by g_p or g_f.
        Gra = Nothing

    End Sub
End Module
