' Draws a scaled soil-profile column, with its depth dimensions, water level and structure
' outline, onto either the printer or the file graphics surface. A single scale RT3 converts depth
' into drawing units and is shared by every shape, so all of them stay aligned with the layer
' boundaries. Layers are read from C_data(0 to So_cnt), with depths accumulated in D1. Dmline_H,
' EarthLine and Print_Z1 draw onto the same surface. CurrentY is left below the lowest item drawn,
' so following output does not overlap.
Option Compare Text

Partial Module Print00
    Public Sub Print_Z1_1(ByRef imgprt As String)

        Dim H, HoH, RT3 As Double
        Dim SymbolX As Double
        Dim cs_WK() As String
        cs_WK = New String(21) {}
        Dim Sin As String

        Dim D1 As Double
        Dim SW As Short
        Dim ShoriType As Object
        Dim dY1 As Double
        Dim X0 As Double
        Dim Y0 As Double
        Dim X11 As Integer
        Dim X12 As Integer
        Dim Y11 As Integer
        Dim Y12 As Integer
        Dim p1 As New System.Drawing.Pen(Brushes.Black)
        Dim S1 As New SizeF
        Dim S2 As New SizeF
        Dim sx(2) As Double  '文字配置用
        Dim SY(21) As Double

        ' Under Option Compare Text this comparison ignores case. Any value other than "Printer"
        ' draws onto g_f.
        If imgprt = "Printer" Then
            ShoriType = g_p
        Else
            ShoriType = g_f
        End If

        p1.Width = 1
        p1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        With ShoriType.Graphics

            X0 = .VisibleClipBounds.Width
            X0 = LMARGIN + (4.5) * Prt.unit
            Y0 = CurrentY
            ' HoH is the drawing height available for the column: 11 units when the profile is
            ' shallower than 17, otherwise 17 units.
            H = (13) * Prt.unit
            If (S_data.h < 17) Then
                HoH = (11) * Prt.unit
            Else
                HoH = (17) * Prt.unit
            End If
            ' The scale fits the deeper of the soil profile and the structure depth H1 + Ho/2 into
            ' HoH. For example, h = 20 and H1 + Ho/2 = 12 give HoH = 17 units, so RT3 = 17u/20 =
            ' 0.85u per unit of depth.
            If S_data.h >= C_Size.H1 + C_Size.Ho / 2 Then
                RT3 = HoH / S_data.h
            Else
                RT3 = HoH / (C_Size.H1 + C_Size.Ho / 2)
            End If
            SymbolX = LMARGIN + 13 * Prt.unit
            ' Two width limits can then shrink RT3. The first applies if the structure, centred at
            ' SymbolX, would pass 21 units. The second caps its width Bo*RT3 at 6 units, so in the
            ' example Bo = 8 gives 6.8u, and RT3 becomes 6u/8 = 0.75u.
            If SymbolX + C_Size.Bo * RT3 / 2 + 1 * Prt.unit > Prt.unit * 21 Then RT3 = Prt.unit * 10 / C_Size.Bo 'SCALE SYOKI
            If C_Size.Bo * RT3 > Prt.unit * 6 Then RT3 = Prt.unit * 6 / C_Size.Bo

            '左側　縦必要寸法
            '左モールド寸法
            X11 = X0
            Y11 = Y0
            ' DrawRectangle takes a width and height, not an end point. The X and Y variables are
            ' Integers, so every computed coordinate is rounded to a whole unit.
            X12 = 2 * Prt.unit
            Y12 = S_data.h * RT3
            .DrawRectangle(p1, X11, Y11, X12, Y12)

            X11 = X0 + 3.5 * Prt.unit
            Y11 = Y0
            X12 = X11 + 0
            Y12 = Y11 + (S_data.h * RT3)
            .DrawLine(p1, X11, Y11, X12, Y12)

            X11 = X0 + 5 * Prt.unit
            Y11 = Y0
            X12 = X11 + 0
            Y12 = Y11 + (S_data.h * RT3)
            .DrawLine(p1, X11, Y11, X12, Y12)


            ' The height of "Ｎ" sets the header rows: the underscore goes two text lines above the
            ' column top, and the N, γt and ground-surface labels go one line above.
            S1 = .MeasureString("Ｎ", drwFont10)
            CurrentY = Y0 - S1.Height * 2.0
            CurrentX = X0 + 2.75 * Prt.unit - S1.Width / 2.0
            .DrawString("＿", drwFont10, Brushes.Black, CurrentX, CurrentY)

            CurrentY = Y0 - S1.Height
            CurrentX = X0 + 2.75 * Prt.unit - S1.Width / 2.0
            .DrawString("Ｎ", drwFont10, Brushes.Black, CurrentX, CurrentY)

            S2 = .MeasureString("γｔ", drwFont10)
            CurrentX = X0 + 4.25 * Prt.unit - S2.Width / 2.0
            .DrawString("γｔ", drwFont10, Brushes.Black, CurrentX, CurrentY)

            CurrentX = SymbolX + (1 * Prt.unit)
            .DrawString("地表面", drwFont10, Brushes.Black, CurrentX, CurrentY)

            D1 = 0.0#

            For SW = 0 To So_cnt

                ' The top and bottom boundaries span the full 13-unit width across to the
                ' structure. Inner layer boundaries stop at the table's right edge, 5 units.
                If SW = 0 Or SW = So_cnt Then '最上部
                    X11 = X0
                    Y11 = Y0 + D1 * RT3
                    X12 = X11 + (13 * Prt.unit)
                    Y12 = Y11 + 0

                    .DrawLine(p1, X11, Y11, X12, Y12)

                Else

                    X11 = X0
                    Y11 = Y0 + D1 * RT3
                    X12 = X11 + (5 * Prt.unit)
                    Y12 = Y11 + 0

                    .DrawLine(p1, X11, Y11, X12, Y12)
                End If

                ' The last pass only draws the closing boundary. Every earlier pass labels layer
                ' SW, vertically centred within its own thickness.
                If So_cnt <> SW Then
                    S2 = .MeasureString(C_data(SW).Skbun, drwFont10)
                    CurrentY = Y0 + D1 * RT3 + C_data(SW).h * RT3 / 2 - S1.Height / 2.0 + 2
                    CurrentX = X0 + (1 * Prt.unit) - S2.Width / 2.0
                    .DrawString(C_data(SW).Skbun, drwFont10, Brushes.Black, CurrentX, CurrentY)

                    '----N
                    Sin = DataFMTH(C_data(SW).n, 0, 3, 5)
                    S2 = .MeasureString(Sin, drwFont10)
                    CurrentX = X0 + (2.75 * Prt.unit) - S2.Width / 2.0
                    .DrawString(Sin, drwFont10, Brushes.Black, CurrentX, CurrentY)

                    '----RT1
                    Sin = DataFMTH(C_data(SW).rt1, 2, 5, 5)
                    S2 = .MeasureString(Sin, drwFont10)
                    CurrentX = X0 + (4.25 * Prt.unit) - S2.Width / 2.0
                    .DrawString(Sin, drwFont10, Brushes.Black, CurrentX, CurrentY)

                    '----ya1 -- ya2
                    D1 = D1 + C_data(SW).h
                    ' D1 is advanced before this label, so it shows the cumulative depth of the
                    ' layer's bottom, placed just above that boundary to the left of the column.
                    CurrentX = X0 - (1.5 * Prt.unit)
                    CurrentY = Y0 + D1 * RT3 - S1.Height * 1.1
                    .DrawString(DataFMTH(D1, 3, 6, 5), drwFont10, Brushes.Black, CurrentX, CurrentY)

                End If
            Next

            ' The base label sits just below S_data.h, which need not equal the summed layer
            ' thicknesses used for the lines above.
            CurrentY = Y0 + (S_data.h * RT3) + (Prt.unit * 0.1)
            CurrentX = SymbolX + (1 * Prt.unit)
            .DrawString("基盤面", drwFont10, Brushes.Black, CurrentX, CurrentY)

            '盛土スロープＬ１ （＊地山はTYPE-2のMOJI描画にて行う
            If C_Size.H1 > 0 Then
                sx(0) = X0 + (Prt.unit * 6.2)
                SY(0) = Y0

                Call EarthLine(imgprt, p1, sx(0), SY(0), 5)

            End If

            ' The left dimension chain gets one label and one boundary per layer. SY(SW+1) and
            ' cs_WK(SW) must fit in 22 slots, which limits So_cnt to 20.
            sx(0) = X0 - (1.5 * Prt.unit)
            sx(1) = X0 - (0.1 * Prt.unit)

            SY(0) = Y0
            D1 = 0.0#
            For SW = 0 To So_cnt
                cs_WK(SW) = DataFMTH(C_data(SW).h, 3, 6, 5)
                D1 = D1 + C_data(SW).h * RT3
                SY(SW + 1) = Y0 + D1
            Next

            Dmline_H(imgprt, So_cnt, cs_WK, sx, SY, 0)

            CurrentY = Y0 + HoH + (1 * Prt.unit)

            ' Print_Z1 draws the structure between Y0 and its base depth at the same scale, and
            ' returns a Y coordinate used when CurrentY is finally set.
            dY1 = Print_Z1(imgprt, p1, SymbolX, Y0 + (C_Size.H1 + C_Size.Ho / 2) * RT3, Y0, RT3, 1)

            CurrentY = Y0 + HoH + (1 * Prt.unit)

            ' A zero water depth draws no symbol at all.
            If S_data.hw <> 0 Then

                ' Four stacked lines shrink from 1.05 to 0.1 units, each 0.1 unit lower, to form
                ' the water-level mark.
                X11 = X0 + (Prt.unit * 5.5)
                Y11 = Y0 + (S_data.hw * RT3)

                X12 = X11 + (Prt.unit * 1.05)
                Y12 = Y11 + 0

                .DrawLine(p1, X11, Y11, X12, Y12)

                X11 = X0 + (Prt.unit * 5.8)
                Y11 = Y0 + (S_data.hw * RT3) + (Prt.unit * 0.1)

                X12 = X11 + (Prt.unit * 0.6)
                Y12 = Y11 + 0

                .DrawLine(p1, X11, Y11, X12, Y12)

                X11 = X0 + (Prt.unit * 5.95)
                Y11 = Y0 + (S_data.hw * RT3) + (Prt.unit * 0.2)

                X12 = X11 + (Prt.unit * 0.3)
                Y12 = Y11 + 0

                .DrawLine(p1, X11, Y11, X12, Y12)

                X11 = X0 + (Prt.unit * 6.05)
                Y11 = Y0 + (S_data.hw * RT3) + (Prt.unit * 0.3)

                X12 = X11 + (Prt.unit * 0.1)
                Y12 = Y11 + 0

                .DrawLine(p1, X11, Y11, X12, Y12)

                '下に
                X11 = X0 + (Prt.unit * 6.1)
                ' The next three segments close a small triangle whose tip touches the water line
                ' at X0 + 6.1 units, 0.3 units tall and 0.4 units wide at the top.
                Y11 = Y0 + (S_data.hw * RT3)

                X12 = X11 + (Prt.unit * 0.2)
                Y12 = Y11 - (Prt.unit * 0.3)

                .DrawLine(p1, X11, Y11, X12, Y12)

                '跳ね返る
                X11 = X12
                Y11 = Y12
                X12 = X11 - (Prt.unit * 0.4)
                Y12 = Y11 + 0
                .DrawLine(p1, X11, Y11, X12, Y12)

                '終わり
                X11 = X12
                Y11 = Y12
                X12 = X11 + (Prt.unit * 0.2)
                Y12 = Y11 + (Prt.unit * 0.3)
                .DrawLine(p1, X11, Y11, X12, Y12)

                ' This dimension runs from the surface down to the water level.
                cs_WK(0) = DataFMT(S_data.hw, 3, 6, 5)
                sx(0) = X0 + (5.5 * Prt.unit)
                sx(1) = X0 + (5.4 * Prt.unit)

                SY(0) = Y0
                SY(1) = Y0 + S_data.hw * RT3

                Dmline_H(imgprt, 1, cs_WK, sx, SY, 1)


            End If

            ' The Z dimension sits at the structure's right edge, half of Bo*RT3 from SymbolX, and
            ' reaches down to H1 + Ho/2.
            cs_WK(0) = DataFMT(S_data.Z, 3, 7, 5)
            sx(0) = SymbolX + (C_Size.Bo / 2 * RT3) - (0.3 * Prt.unit)
            sx(1) = SymbolX + (C_Size.Bo / 2 * RT3) - (0.1 * Prt.unit)

            SY(0) = Y0
            SY(1) = Y0 + (C_Size.H1 + C_Size.Ho / 2) * RT3

            Dmline_H(imgprt, 1, cs_WK, sx, SY, 1)
            '左基礎ア
            p1.DashPattern = New Single() {3, 3}

            ' The dashed line is Bi*RT3 wide, nominally centred on SymbolX, and drawn at the depth
            ' just stored in SY(1).
            X11 = SymbolX - (C_Size.Bi / 2 * RT3) + (0.1 * Prt.unit)
            Y11 = SY(1)
            X12 = X11 + (C_Size.Bi * RT3)
            Y12 = Y11 + 0
            .DrawLine(p1, X11, Y11, X12, Y12)

            '接続いれ
            CurrentY = Y0 + S_data.h * RT3 + Prt.unit * 1
            ' CurrentY becomes the lower of one unit below the column and the structure's returned
            ' extent.
            If dY1 > CurrentY Then
                CurrentY = dY1
            End If

        End With

        ' The pen was created here, so it is released here.
        p1.Dispose()

    End Sub

End Module
