' Draws the calculation-sheet figure for a flexible joint on either the printer or the preview
' graphics, chosen by the imgprt string. Print_Z2 places every shape relative to a table origin
' taken from the margins and the module-level CurrentY, in multiples of Prt.unit. It draws the box
' outline, the joint lines chosen by Zai.Kata, the ground and centre lines and the leader labels.
' It then passes dimension lines to Dmline_W, Dmline_H and EarthLine, with labels built from Zai,
' PC_def, C_Size and S_data values formatted by DataFMT. On return CurrentY is set to a fixed
' place below the figure for whatever prints next.
Option Compare Text
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Module Print00
    '******************************************************************************
    'Name       : Public Sub Print_Z2(imgprt As String)
    'Description:
    '   計算書図形出力（可とう性継手）
    'Arguments  : imgprt=出力先(Printer or Preview)
    'Returns    : なし
    '******************************************************************************
    Public Sub Print_Z2(ByRef imgprt As String)

        Dim L As Double
        Dim H1 As Double
        Dim w As Double
        Dim TableStartX As Double
        Dim TableStartY As Double
        Dim DmL(5) As String
        Dim DmX(5) As Double
        Dim Dmy(5) As Double
        Dim i As Short
        Dim cnt As Short
        Dim StrW As String
        Dim str As String
        ' Late-bound, so g_p and g_f only need to expose a Graphics member at run time.
        Dim g As Object
        ' Double coordinates assigned to these Integers are rounded to whole numbers. For
        ' DrawRectangle calls, ex and ey hold the width and height, not the end point.
        Dim sx As Integer
        Dim sy As Integer
        Dim ex As Integer
        Dim ey As Integer
        Dim p As New System.Drawing.Pen(System.Drawing.Brushes.Black)

        Dim SizeS As System.Drawing.SizeF
        Dim SizeE As System.Drawing.SizeF
        '****************

        If imgprt = "Printer" Then
            ' Option Compare Text makes this comparison case-insensitive. Any value other than
            ' "Printer" selects the preview target.
            g = g_p
        Else
            g = g_f
        End If

        With g.Graphics

            '****************
            '　計算書
            '****************
            TableStartX = LMARGIN + 3.5 * Prt.unit
            TableStartY = TMARGIN + 4 * Prt.unit + CurrentY
            ' The figure's top, the GL line, sits at TMARGIN plus the current print position, so
            ' the figure follows whatever was printed before it.
            TableStartY = TMARGIN + CurrentY

            L = 9.3 * Prt.unit
            H1 = 2.2 * Prt.unit

            cnt = 14                '本数
            ' With 14 spacings over L = 9.3 units, w is about 0.664 units. Joint x positions are
            ' TableStartX + 0.25 units + w·i for i = 0 to 14, so i = 14 falls at 0.25 units + L.
            w = L / cnt

            '****************
            '　コンクリート
            '****************
            sx = TableStartX
            ' The box top lies 2 units below GL and its bottom at 2 units + H1, which is 4.2
            ' units.
            sy = TableStartY + Prt.unit * 2
            ex = sx + Prt.unit * 9.8
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            sx = TableStartX
            sy = TableStartY + Prt.unit * 2 + H1
            ex = sx + Prt.unit * 9.8
            ey = sy
            .Drawline(p, sx, sy, ex, ey)
            ' Four 0.2 × 0.1 unit rectangles sit just inside the top and bottom edges, at 0.5 and
            ' at 9.1 units.
            sx = TableStartX + Prt.unit * 0.5
            sy = TableStartY + Prt.unit * 2.1
            ex = Prt.unit * 0.2
            ey = Prt.unit * 0.1
            .DrawRectangle(p, sx, sy, ex, ey)

            sx = TableStartX + Prt.unit * 0.5
            sy = TableStartY + Prt.unit * 1.8 + H1
            ex = Prt.unit * 0.2
            ey = Prt.unit * 0.1
            .DrawRectangle(p, sx, sy, ex, ey)

            sx = TableStartX + Prt.unit * 9.1
            sy = TableStartY + Prt.unit * 2.1
            ex = Prt.unit * 0.2
            ey = Prt.unit * 0.1
            .DrawRectangle(p, sx, sy, ex, ey)

            sx = TableStartX + Prt.unit * 9.1
            sy = TableStartY + Prt.unit * 1.8 + H1
            ex = Prt.unit * 0.2
            ey = Prt.unit * 0.1
            .DrawRectangle(p, sx, sy, ex, ey)

            For i = 0 To cnt

                ' For Kata 1 only odd i are drawn (i = 1 is already odd): 1, 3, …, 13, which gives
                ' seven lines. For Kata 0 the even i from 0 to 14 are drawn, eight lines. Any
                ' other Kata draws none.
                If Zai.Kata = 1 And (i = 1 Or i Mod 2 <> 0) Then

                    sx = TableStartX + Prt.unit * 0.25 + w * i
                    sy = TableStartY + Prt.unit * 2
                    ex = sx
                    ey = sy + H1
                    .Drawline(p, sx, sy, ex, ey)

                ElseIf Zai.Kata = 0 And (i < 1 Or i = cnt Or i Mod 2 = 0) Then

                    sx = TableStartX + Prt.unit * 0.25 + w * i
                    sy = TableStartY + Prt.unit * 2
                    ex = sx
                    ey = sy + H1
                    .Drawline(p, sx, sy, ex, ey)

                End If

            Next

            ' Dash-dot centre line at the box's mid-height, 2 + 1.1 = 3.1 units below GL.
            p.DashPattern = New Single() {7, 5, 3, 5}
            sx = TableStartX
            sy = TableStartY + Prt.unit * 2 + H1 / 2
            ex = sx + Prt.unit * 9.8
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            '****************
            '　地面
            '****************
            p.DashPattern = New Single() {3, 3}
            ' The pen keeps the {3,3} pattern. These ground lines run 0.25 units inside the top
            ' and bottom edges.
            sx = TableStartX
            sy = TableStartY + Prt.unit * 2.25
            ex = sx + Prt.unit * 9.8
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            sx = TableStartX
            sy = TableStartY + Prt.unit * 1.75 + H1
            ex = sx + Prt.unit * 9.8
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            '****************
            '　重心線
            '****************
            p.DashStyle = Drawing2D.DashStyle.Solid
            ' The earlier Solid reset makes these rectangles and every later line solid. The
            ' rectangles are 0.2 units wide and centred on the first (0.25 units) and last (0.25
            ' units + L) joint positions.
            sx = TableStartX + Prt.unit * 0.15
            sy = TableStartY + Prt.unit * 2
            ex = Prt.unit * 0.2
            ey = H1
            .DrawRectangle(p, sx, sy, ex, ey)

            sx = TableStartX + Prt.unit * 0.15 + L
            sy = TableStartY + Prt.unit * 2
            ex = Prt.unit * 0.2
            ey = H1
            .DrawRectangle(p, sx, sy, ex, ey)

            sx = TableStartX + Prt.unit * 0.3 + L
            sy = TableStartY + Prt.unit * 2
            ex = sx
            ey = sy + H1
            .Drawline(p, sx, sy, ex, ey)

            '****************
            '　寸法
            '****************
            StrW = "可とう性継手"
            ' The measured width sets the underline length, so the text sits on the leader's
            ' horizontal stroke.
            SizeS = .MeasureString(StrW, drwFont9)

            '　上方１

            sx = TableStartX + Prt.unit * 0.25
            ' The leader starts at the i = 0 joint, 0.9 units into the box. It rises 1.4 units
            ' while moving 0.8 units right.
            sy = TableStartY + Prt.unit * 2.9
            ex = sx + Prt.unit * 0.8
            ey = sy - Prt.unit * 1.4
            .Drawline(p, sx, sy, ex, ey)

            sx = ex
            sy = ey
            ex = sx + SizeS.Width
            ey = sy
            .Drawline(p, sx, sy, ex, ey)
            .DrawString(StrW, drwFont9, System.Drawing.Brushes.Black, sx, sy - SizeS.Height)

            StrW = "ボックスカルバートの重心線"
            SizeS = .MeasureString(StrW, drwFont9)

            '　上方１

            sx = TableStartX + Prt.unit * 3.7
            ' The second leader starts on the centre line at 3.7 units.
            sy = TableStartY + Prt.unit * 2 + H1 / 2
            ex = sx + Prt.unit * 0.4
            ey = sy - Prt.unit * 1.7
            .Drawline(p, sx, sy, ex, ey)

            sx = ex
            sy = ey
            ex = sx + SizeS.Width
            ey = sy
            .Drawline(p, sx, sy, ex, ey)
            .DrawString(StrW, drwFont9, System.Drawing.Brushes.Black, sx, sy - SizeS.Height)

            '****************
            '　ＧＬ
            '****************
            sx = TableStartX
            sy = TableStartY
            ex = sx + Prt.unit * 11
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            StrW = "ＧＬ"
            ' The height of "ＧＬ" is reused as the vertical offset for the "地表面" label and the
            ' base-plane label.
            SizeS = .MeasureString(StrW, drwFont9)
            .DrawString(StrW, drwFont9, System.Drawing.Brushes.Black, TableStartX + Prt.unit / 2, sy - SizeS.Height)
            .DrawString("地表面", drwFont9, System.Drawing.Brushes.Black, TableStartX + Prt.unit * 9.5, sy - SizeS.Height)
            DmX(0) = TableStartX + Prt.unit * 9             '左下基盤地表面端ライン座標
            Dmy(0) = TableStartY

            ' Called with the same pen and final argument for the ground line here and the base
            ' plane below, each time at 9 units along.
            EarthLine(imgprt, p, DmX(0), Dmy(0), 3)

            sx = TableStartX
            ' The base plane lies 7.3 units below GL. The height dimension at the 10.3-unit x
            ' position ends at the same 7.3.
            sy = TableStartY + Prt.unit * 7.3
            ex = sx + Prt.unit * 10
            ey = sy
            .Drawline(p, sx, sy, ex, ey)

            .DrawString("耐震計算上の基盤面", drwFont9, System.Drawing.Brushes.Black, TableStartX + Prt.unit * 6, sy - SizeS.Height)

            DmX(0) = TableStartX + Prt.unit * 9             '左下基盤地表面端ライン座標
            Dmy(0) = TableStartY + Prt.unit * 7.3

            EarthLine(imgprt, p, DmX(0), Dmy(0), 3)

            'ＰＣ鋼材用

            If Zai.Kata = 0 Then            'シェラックの継手
                ' Only the formula text depends on Kata. The printed value is PC_def.LLp in both
                ' branches.
                DmL(0) = "ＰＣ鋼材の緊張長さ　Ｌp＝Ｂ・（ｎc－２）＋（Ｂ－ｂ）＝" & DataFMT(PC_def.LLp, 2, 6, 5) & "m"
            Else
                DmL(0) = "ＰＣ鋼材の緊張長さ　Ｌp＝Ｂ・（ｎc－２）＋（１／２×Ｂ－ｂ）＝" & DataFMT(PC_def.LLp, 2, 6, 5) & "m"
            End If

            DmX(0) = TableStartX + 0.7 * Prt.unit       '右下寸法開始座標
            ' The span runs from the right edge of the left small rectangles (0.7 units) to the
            ' left edge of the right ones (9.1 units).
            DmX(1) = TableStartX + 9.1 * Prt.unit       '右下寸法終了座標
            Dmy(0) = TableStartY + Prt.unit * 0.8       '右下寸法開始座標
            Dmy(1) = TableStartY + Prt.unit * 1.9       '右下寸法終了座標
            Dmline_W(imgprt, 1, DmL, DmX, Dmy, 3)

            If Zai.Kata = 0 Then            'シェラックの継手
                DmL(0) = "継ぎ手間隔Ｌs＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "m　ｎｃ＝" & Format(Zai.Nc, "##0") & "個"
            Else
                ' The count is shown split as (Nc−2)+2, so Nc = 10 prints "8＋2＝10個".
                DmL(0) = "継ぎ手間隔Ｌs＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "m　ｎｃ＝" & Format(Zai.Nc - 2, "##0") & "＋2＝" & Format(Zai.Nc, "##0") & "個"
            End If

            DmX(0) = TableStartX + 0.25 * Prt.unit           '右下寸法開始座標
            ' Spans L from joint i = 0 to i = 14, starting just below the box.
            DmX(1) = TableStartX + 0.25 * Prt.unit + L       '右下寸法終了座標
            Dmy(0) = TableStartY + Prt.unit * 2.1 + H1       '右下寸法開始座標
            Dmy(1) = TableStartY + Prt.unit * 3.6 + H1
            Dmline_W(imgprt, 1, DmL, DmX, Dmy, 2)

            DmL(0) = "ピース長"
            DmL(1) = DataFMT(C_Size.L, 2, 5, 5) & "m"
            If Zai.Kata = 1 Then
                ' Spans two joint spacings between drawn lines: odd 3 to 5 for Kata 1, otherwise
                ' even 4 to 6. The length is 2w, about 1.33 units.
                DmX(0) = TableStartX + Prt.unit * 0.25 + w * 3      '右下寸法開始座標
                DmX(1) = TableStartX + Prt.unit * 0.25 + w * 5      '右下寸法終了座標
            Else
                DmX(0) = TableStartX + Prt.unit * 0.25 + w * 4      '右下寸法開始座標
                DmX(1) = TableStartX + Prt.unit * 0.25 + w * 6      '右下寸法終了座標
            End If
            Dmy(0) = TableStartY + Prt.unit * 2.1 + H1        '右下寸法開始座標
            Dmy(1) = TableStartY + Prt.unit * 2.7 + H1
            Dmline_W(imgprt, 1, DmL, DmX, Dmy, 2)

            '****************
            '　高さ用寸法
            '****************
            DmL(0) = ""
            ' DmL is shared by every call. DmL(0) is cleared here, but DmL(1) still holds the
            ' piece-length text set earlier.
            DmX(0) = TableStartX + 10.3 * Prt.unit       '寸法開始座標
            DmX(1) = TableStartX + 10.3 * Prt.unit       '寸法終了座標
            Dmy(0) = TableStartY
            Dmy(1) = TableStartY + 7.3 * Prt.unit
            Dmline_H(imgprt, 1, DmL, DmX, Dmy, 1)

            ' CurrentX and CurrentY are module-level and serve here as the text cursor.
            CurrentX = TableStartX + 10.0 * Prt.unit
            CurrentY = TableStartY + Prt.unit * 5.8

            StrW = "基盤面までの深さ"
            str = DataFMT(S_data.h, 2, 6, 5) & "m"

            .DrawString(StrW, drwFont9, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            SizeS = .MeasureString(StrW, drwFont9)
            SizeE = .MeasureString(str, drwFont9)

            ' Centres the value under the label. A label 80 wide and a value 40 wide start the
            ' value 20 right of the label.
            CurrentX = TableStartX + 10.0 * Prt.unit + SizeS.Width / 2 - SizeE.Width / 2
            CurrentY = CurrentY + SizeS.Height

            .DrawString(str, drwFont9, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            '****************
            '　高さ用寸法
            '****************
            DmL(0) = "躯体重心"
            DmL(1) = DataFMT(S_data.Z, 3, 7, 5) & "m"
            DmX(0) = TableStartX + 12.4 * Prt.unit       '寸法開始座標
            ' L + 0.5 units is 9.8 units, the right end of the box lines.
            DmX(1) = TableStartX + L + 0.5 * Prt.unit    '寸法終了座標
            Dmy(0) = TableStartY
            Dmy(1) = TableStartY + Prt.unit * 2 + H1 / 2
            Dmline_H(imgprt, 1, DmL, DmX, Dmy, 2)

            DmL(0) = "土被り"
            ' DmL(0) to DmL(3) are filled, and the y values 0, 2 units and 2 units + H1 separate
            ' the cover from the box height.
            DmL(2) = DataFMT(C_Size.H1, 3, 7, 5) & "m"
            DmL(1) = "躯体全高"
            DmL(3) = DataFMT(C_Size.Ho, 3, 7, 5) & "m"
            DmX(0) = TableStartX + 10.8 * Prt.unit       '寸法開始座標
            DmX(1) = TableStartX + L + 0.5 * Prt.unit    '寸法終了座標
            Dmy(0) = TableStartY
            Dmy(1) = TableStartY + 2 * Prt.unit
            Dmy(2) = TableStartY + 2 * Prt.unit + H1
            Dmline_H(imgprt, 2, DmL, DmX, Dmy, 2)

            ' A fixed position 13 units below TMARGIN, independent of the CurrentY the routine
            ' started with.
            CurrentY = TMARGIN + 13 * Prt.unit

        End With
        ' The pen is disposed only after all drawing calls, including those that received it.
        p.Dispose()

    End Sub

End Module
