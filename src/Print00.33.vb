' Draws the enlarged cross-section of the reinforcement onto either the printer page or a form
' surface, chosen by imgPrt. Print_Z3 scales the section outline to a fixed area around a centre
' point and traces one or two chamfered rebar loops segment by segment. It then adds spacing
' dimension lines, point markers, an origin label and a text list of the spacings. It reads the
' shared section sizes, spacing tables and point data, and it moves the shared CurrentX/CurrentY
' text cursor, so later printing continues below the list.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Module Print00

    Public Sub Print_Z3(ByVal imgPrt As String)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '           鉄筋拡大図（鉄筋）印刷      
        '   2006.01.04                      （Form_Unit_Z300.vb より）
        '----------------------------------------------------------------------------
        Dim Mline(5) As Double    '水平、鉛直方向寸法線位置配列
        Dim Yline(5) As Double
        Dim Cptn(5) As String     '寸法線文字列

        Dim [char] As Short        '反復変数
        Dim d As String
        Dim TSS As SizeF = New SizeF() '座標文字列幅、高さ
        Dim TYS As SizeF = New SizeF() '座標文字列幅、高さ
        Dim drwPEN As Pen = New Pen(Brushes.Black)
        '
        Dim g_x As Object
        ' Option Compare Text makes this match ignore case, so "printer" also selects g_p; any
        ' other value draws through g_f.
        If imgPrt = "Printer" Then
            g_x = g_p
        Else
            g_x = g_f
        End If
        '
        Dim gc As Object   'グラフィックス
        ' gc is an Object, so every Drawline, DrawEllipse and MeasureString call below is
        ' late-bound, which Option Strict Off permits.
        gc = g_x.Graphics
        Dim CX, CY As Double       '中心座標
        ' Centre of the drawing area: 9 units right of the left margin and 12 units below the top
        ' margin.
        CX = LMARGIN + 9 * Prt.unit : CY = TMARGIN + Prt.unit * 12
        '
        Dim Scale As Double ' E4 < 6 の時は、Prt.unit*6 / Ho でスケールする
        ' Example with Prt.unit = 100 and 8 X spacings: Scale = 600 - 8 - 250 = 342. With fewer
        ' than 6 spacings it stays at 600.
        If SpS(0).Pc_Cnt < 6 Then
            Scale = 6 * Prt.unit
        Else
            Scale = 6 * Prt.unit - SpS(0).Pc_Cnt - 5 * Prt.unit / 2
        End If
        Dim DK As Double = Scale / C_Size.Ho  '倍率
        ' A section more than twice as wide as it is high is scaled by width instead. For example,
        ' Ho = 2 and Bo = 5 gives DK = Scale / 5, which keeps the wide outline inside the same
        ' extent.
        If (C_Size.Ho * 2 < C_Size.Bo) Then DK = Scale / C_Size.Bo
        Dim rcx, rcy, Lx, Ly As Integer
        ' rcx, rcy is the top-left corner of the outer outline, centred on CX, CY. Lx and Ly are
        ' first used as width and height for DrawRectangle, then as segment end points.
        rcx = CInt(CX - C_Size.Bo / 2 * DK) : rcy = CInt(CY - C_Size.Ho / 2 * DK) '基準座標
        Lx = CInt(C_Size.Bo * DK) : Ly = CInt(C_Size.Ho * DK)
        '断面枠描画
        gc.DrawRectangle(drwPEN, rcx, rcy, Lx, Ly)
        '
        If P_Size.Kata = 1 Then   '円型鉄筋
            '拡大図鉄筋描画位置


            '左上コーナー
            rcx = CInt(CX - C_Size.Bi / 2 * DK) : rcy = CInt(CY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DK)
            ' The loop starts on the left inner face, T1 + C below the top edge. It runs
            ' clockwise, with a 45° chamfer of size C at each corner. Each segment starts at the
            ' previous end point, so the order of these steps fixes the shape, and each end point
            ' is rounded on its own.
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '上筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + (C_Size.Bi - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右上コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy + (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '下筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - (C_Size.Bi - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy - (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)

        Else
            '拡大図鉄筋描画位置


            '左上コーナー
            rcx = CInt(CX - (C_Size.Bo / 2 - C_Size.T3) * DK) : rcy = CInt(CY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DK)
            ' Left loop of the two-loop case: it starts T3 in from the left outer edge, and its
            ' straight top and bottom run Bi1 - 2C.
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '上筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + (C_Size.Bi1 - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右上コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy + (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '下筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - (C_Size.Bi1 - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy - (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)

            '左上コーナー
            rcx = CInt(CX + (C_Size.Bo / 2 - C_Size.T5) * DK) : rcy = CInt(CY - (C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * DK)
            ' Right loop: it starts T5 in from the right outer edge and is traced as a mirror
            ' image, leftward first. The corner labels therefore describe the mirrored shape, and
            ' its straight runs are Bi2 - 2C.
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '上筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - (C_Size.Bi2 - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右上コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx - C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy + (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '右下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy + C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '下筋
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + (C_Size.Bi2 - C_Size.C * 2) * DK) : Ly = rcy
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左下コーナー
            rcx = Lx : rcy = Ly
            Lx = CInt(rcx + C_Size.C * DK) : Ly = CInt(rcy - C_Size.C * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
            '左筋
            rcx = Lx : rcy = Ly
            Lx = rcx : Ly = CInt(rcy - (C_Size.Hi - C_Size.C - C_Size.C) * DK)
            gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)

        End If
        '
        '
        For [char] = 0 To SpS(0).Pc_Cnt - 1
            ' X dimensions run from the left edge to each spacing value and are stacked above the
            ' top edge. For example, [char] = 2 is placed 1.2 units above it, so the lines do not
            ' overlap.
            Cptn(0) = "X" & Trim(Str([char] + 1))
            Mline(0) = CX - C_Size.Bo / 2 * DK
            Mline(1) = CX - (C_Size.Bo / 2 - SpS(0).D([char])) * DK
            Yline(0) = CY - C_Size.Ho / 2 * DK - 0.4 * Prt.unit * ([char] + 1)
            Yline(1) = CY - C_Size.Ho / 2 * DK - 0.1 * Prt.unit
            Dmline_W(imgPrt, 1, Cptn, Mline, Yline, 4)
        Next [char]
        For [char] = 0 To SpS(1).Pc_Cnt - 1
            Cptn(0) = "Y" & Trim(Str([char] + 1))
            Mline(0) = CX + C_Size.Bo / 2 * DK + 0.4 * Prt.unit * ([char] + 1)
            Mline(1) = CX + C_Size.Bo / 2 * DK + 0.1 * Prt.unit
            ' Y spacings are measured upward from the bottom edge, and their dimension lines are
            ' stacked to the right of the section.
            Yline(0) = CY + (C_Size.Ho / 2 - SpS(1).D([char])) * DK
            Yline(1) = CY + C_Size.Ho / 2 * DK
            Dmline_H(imgPrt, 1, Cptn, Mline, Yline, 1)
        Next [char]
        '
        Dim WXY As Short
        '座標位置        
        Dim dXYpoint As Rectangle
        For WXY = 0 To Ydata_Cnt - 1
            For [char] = 1 To PCXY_data(WXY).X_Cnt
                ' In each PCXY_data row, D(0) holds the Y value and D(1) to D(X_Cnt) hold the X
                ' values. Each point is a circle 0.05 units across, centred on (left edge + X·DK,
                ' bottom edge − Y·DK).
                dXYpoint = New Rectangle(CInt(CX - (C_Size.Bo / 2 - PCXY_data(WXY).D([char])) * DK - Prt.unit * 0.05 / 2), CInt(CY + (C_Size.Ho / 2 - PCXY_data(WXY).D(0)) * DK - Prt.unit * 0.05 / 2), Prt.unit * 0.05, Prt.unit * 0.05)
                gc.DrawEllipse(drwPEN, dXYpoint)
            Next
        Next
        '原点表示
        d = "原点 X=0,Y=0"
        TSS = gc.MeasureString(d, drwFont10)

        rcx = CInt(CX - C_Size.Bo / 2 * DK) : rcy = CInt(CY + C_Size.Ho / 2 * DK)
        ' Leader from the bottom-left corner, which is where the points above place X = 0, Y = 0.
        ' It goes 0.2 units left and 0.7 units down, then runs horizontally for the measured text
        ' width.
        Lx = CInt(rcx - Prt.unit * 0.2) : Ly = CInt(rcy + Prt.unit * 0.7)
        gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
        rcx = Lx : rcy = Ly : Lx = CInt(rcx + CSng(TSS.Width)) : Ly = rcy
        gc.Drawline(drwPEN, rcx, rcy, Lx, Ly)
        ' The text sits on top of the horizontal leader line, so it is raised by its own height.
        gc.DrawString(d, drwFont10, Brushes.Black, rcx, rcy - TSS.Height)
        '
        d = "位置単位：ｍ"
        TSS = gc.MeasureString(d, drwFont10)            'X,Y単位
        CurrentX = CInt(CX + C_Size.Bo / 2 * DK)
        ' The unit label is set above the top-right corner of the outline. CurrentX and CurrentY
        ' are shared cursor values that are then reset for the spacing list below the drawing.
        CurrentY = CInt(CY - C_Size.Ho / 2 * DK - TSS.Height)
        gc.DrawString(d, drwFont10, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CInt(CY + C_Size.Ho / 2 * DK + 0.8 * Prt.unit)
        For [char] = 0 To SpS(0).Pc_Cnt - 1
            ' The column is 2 + 3·(index mod 6), which gives columns 2, 5, 8, 11, 14 and 17. After
            ' the sixth entry the row advances 0.6 units, but only when more entries follow.
            Lprint(imgPrt, "X" & Trim(Str([char] + 1)) & "=" & DataFMT(SpS(0).D([char]), 3, 7, 5) & "m", drwFont11, 2 + 3 * ([char] Mod 6))  'X,Y間隔
            If [char] = 5 And SpS(0).Pc_Cnt - 1 > 5 Then CurrentY = CInt(CurrentY + Prt.unit * 0.6)
        Next [char]
        ' Leaves a 0.6-unit gap between the X list and the Y list.
        CurrentY = CInt(CurrentY + Prt.unit * 0.6)
        For [char] = 0 To SpS(1).Pc_Cnt - 1
            Lprint(imgPrt, "Y" & Trim(Str([char] + 1)) & "=" & DataFMT(SpS(1).D([char]), 3, 7, 5) & "m", drwFont11, 2 + 3 * ([char] Mod 6))  'X,Y間隔
            If [char] = 5 And SpS(1).Pc_Cnt - 1 > 5 Then CurrentY = CInt(CurrentY + Prt.unit * 0.6)
        Next [char]
        ' Moves the cursor 1.6 units below the Y list, so output printed after this starts clear
        ' of it.
        CurrentY = CInt(CurrentY + Prt.unit * 1.6)
        '配列後処理
        drwPEN.Dispose()
        gc = Nothing
    End Sub

End Module
