' Prints section 10, the summary table of calculation results, onto g_p or g_f by drawing the grid
' first and then filling its cells. Vertical distances are multiples of the height of one
' full-width character in drwFont12, with each table row 1.2 of those heights tall. Horizontal
' positions are LMARGIN plus multiples of Prt.unit. Text goes wherever the shared CurrentY cursor
' points, and Lprint is called after each step that moves it. The level 1 columns are filled from
' Jisin_Renamed(0) and Zai index 0; when LevelFlag is 2, index 1 fills a second set of columns and
' the grid widens to hold them.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Module Print00

    ''' <summary>
    ''' imgprt picks the output target and is passed unchanged to every Lprint call; the routine
    ''' only reads it, despite ByRef.
    ''' </summary>
    Public Sub Print_10H(ByRef imgprt As String)
        Dim i As Integer
        Dim alng As Integer
        Dim mName As String
        Dim dmy1 As Double
        Dim cnt As Double
        Dim fs As Integer
        Dim XLINE, YLINE As Double
        Dim lx, ly As Integer
        Dim bx, by As Integer

        Dim blnk As Integer
        Dim bx1 As Integer
        Dim ss1 As Double
        Dim sss As Integer
        Dim int1 As Integer
        Dim dmy As Double
        Dim x As Double
        Dim y As Double
        Dim shs As Integer
        Dim zx As Integer
        Dim zy As Integer
        Dim fName As String
        Dim cmd As String
        Dim txt2 As String
        Dim txt1 As String
        Dim txt3 As String
        Dim txt4 As String
        ' Printer and G are declared as Object, so the Graphics calls are late-bound under Option
        ' Strict Off; that is why the lower-case G.Drawline still resolves to DrawLine.
        Dim Printer As Object

        Dim p As New System.Drawing.Pen(Brushes.Black)
        Dim G As Object
        Dim tmpSize As SizeF = New SizeF
        Dim sHgt As Double
        Dim sWdt As Double


        ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p; any
        ' other value selects g_f.
        If imgprt = "Printer" Then
            Printer = g_p
        Else
            Printer = g_f
        End If
        G = Printer.Graphics()

        ' The height of one full-width character is sHgt, the base unit for every vertical step
        ' below; all the ruling and row offsets scale with it.
        tmpSize = G.MeasureString("あ", drwFont12)
        sWdt = tmpSize.Width
        sHgt = tmpSize.Height

        'タイトル----------------------------------------
        Lprint(imgprt, "10.計算結果一覧表", drwFont12, 1.0#)
        ' The cursor moves down two character heights after the title and two more after the
        ' caption, so the grid starts below both.
        CurrentY = CurrentY + sHgt * 2

        Lprint(imgprt, "表 10.計算結果一覧表", drwFont11, 7.0#)
        CurrentY = CurrentY + sHgt * 2


        '罫線-------------------------------
        YLINE = CurrentY
        ' YLINE, captured just above, fixes the top edge of the grid, and every ruling below is
        ' offset from it, so CurrentY must already sit below the captions at that point.
        p.Width = 2
        ' The two branches draw the same rows; only the right edge differs. With LevelFlag 2 the
        ' frame runs from 1.0 to 1.0+17.3 = 18.3 units; otherwise it ends at 1.0+12.55 = 13.55
        ' units.
        If LevelFlag = 2 Then
            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE
            bx = 17.3 * Prt.unit
            by = sHgt * 22 * 1.2

            ' DrawRectangle takes a width and a height, so here bx and by are sizes, not end
            ' points as in the DrawLine calls. The height is 22 rows × 1.2 = 26.4 character
            ' heights.
            Call G.DrawRectangle(p, lx, ly, bx, by) '枠


            ' This rule at row 1 covers only the result columns (8.8+9.5 = 18.3), splitting the
            ' earthquake-level heading from the sub-headings beneath it.
            lx = LMARGIN + 8.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 1
            bx = lx + (Prt.unit * 9.5)
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)
            ' The full-width rule at row 3 closes the header block.
            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 3
            bx = lx + Prt.unit * 17.3
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            ' Rules starting at 3.8 divide the item rows but leave the group-label columns to
            ' their left as one tall cell.
            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 4
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 6
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 8
            bx = lx + Prt.unit * 17.3
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 10
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            ' The row 12 rule starts at 2.7, so it also crosses the direction column and separates
            ' the horizontal-direction pair (rows 8–12) from the vertical-direction pair (rows
            ' 12–16).
            lx = LMARGIN + 2.7 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 12
            bx = lx + Prt.unit * 15.6
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 14
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 16
            bx = lx + Prt.unit * 17.3
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 18
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 20
            bx = lx + Prt.unit * 14.5
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)
        Else
            ' The same rows apply for the single-level layout. Each rule ends at 13.55 units:
            ' 8.8+4.75, 3.8+9.75 and 2.7+10.85 all give 13.55.
            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE
            bx = 12.55 * Prt.unit
            by = sHgt * 22 * 1.2

            Call G.DrawRectangle(p, lx, ly, bx, by) '枠


            lx = LMARGIN + 8.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 1
            bx = lx + (Prt.unit * 4.75)
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 3
            bx = lx + Prt.unit * 12.55
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 4
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 6
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 8
            bx = lx + Prt.unit * 12.55
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 10
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 2.7 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 12
            bx = lx + Prt.unit * 10.85
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 14
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 1.0# * Prt.unit
            ly = YLINE + sHgt * 1.2 * 16
            bx = lx + Prt.unit * 12.55
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 18
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 3.8 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 20
            bx = lx + Prt.unit * 9.75
            by = ly
            Call G.Drawline(p, lx, ly, bx, by)

        End If

        ' The direction column at 2.7 exists only between rows 8 and 16 (8 rows down), the span of
        ' the bending-moment group.
        lx = LMARGIN + 2.7 * Prt.unit
        ly = YLINE + sHgt * 1.2 * 8
        bx = lx
        by = ly + sHgt * 8 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)

        ' The 3.8 line runs from row 3 to the bottom, 3+19 = 22 rows.
        lx = LMARGIN + 3.8 * Prt.unit
        ly = YLINE + sHgt * 1.2 * 3
        bx = lx
        by = ly + sHgt * 19 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)


        ' The lines at 8.0 and 8.8 run the full height and bound the unit column.
        lx = LMARGIN + 8.0# * Prt.unit
        ly = YLINE
        bx = lx
        by = ly + sHgt * 22 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)


        lx = LMARGIN + 8.8 * Prt.unit
        ly = YLINE
        bx = lx
        by = ly + sHgt * 22 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)

        ' Within the header, the lines at 10.7 and 12.6 separate the allowable-value and judgment
        ' headings (rows 1–3 only).
        lx = LMARGIN + 10.7 * Prt.unit
        ly = YLINE + sHgt * 1.2
        bx = lx
        by = ly + sHgt * 2 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)

        lx = LMARGIN + 12.6 * Prt.unit
        ly = YLINE + sHgt * 1.2
        bx = lx
        by = ly + sHgt * 2 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)

        ' The level 2 block starts at 13.55, the same x where the level 1 frame ends. Result,
        ' allowable and judgment are split again at 15.45 and 17.35.
        If LevelFlag = 2 Then


            lx = LMARGIN + 13.55 * Prt.unit
            ly = YLINE
            bx = lx
            by = ly + sHgt * 22 * 1.2
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 15.45 * Prt.unit
            ly = YLINE + sHgt * 1.2
            bx = lx
            by = ly + sHgt * 2 * 1.2
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 17.35 * Prt.unit
            ly = YLINE + sHgt * 1.2
            bx = lx
            by = ly + sHgt * 2 * 1.2
            Call G.Drawline(p, lx, ly, bx, by)

        End If

        ' These restart at row 4 instead of row 3. The gap over rows 3–4 leaves the separation
        ' row's result as one merged cell across result, allowable and judgment.
        lx = LMARGIN + 10.7 * Prt.unit
        ly = YLINE + sHgt * 1.2 * 4
        bx = lx
        by = ly + sHgt * 18 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)


        lx = LMARGIN + 12.6 * Prt.unit
        ly = YLINE + sHgt * 1.2 * 4
        bx = lx
        by = ly + sHgt * 18 * 1.2
        Call G.Drawline(p, lx, ly, bx, by)

        ' The level 2 allowable and judgment dividers leave the same row 3–4 gap.
        If LevelFlag = 2 Then
            lx = LMARGIN + 15.45 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 4
            bx = lx
            by = ly + sHgt * 18 * 1.2
            Call G.Drawline(p, lx, ly, bx, by)

            lx = LMARGIN + 17.35 * Prt.unit
            ly = YLINE + sHgt * 1.2 * 4
            bx = lx
            by = ly + sHgt * 18 * 1.2
            Call G.Drawline(p, lx, ly, bx, by)

        End If

        '項目------------------------------------------
        CurrentY = YLINE + sHgt * 0.1

        ' "単" here and "位" later, both at 8.1, stack into one label. Starting at 0.1, the header
        ' cursor goes to 1.3, 1.9 and 2.5 character heights; the later +1.21 reaches 3.71, just
        ' inside row 3, which starts at 3.6.
        Lprint(imgprt, "単", drwFont11, 8.1)
        Lprint(imgprt, "レベル１地震動", drwFont11, 9.6)
        If LevelFlag = 2 Then
            Lprint(imgprt, "レベル２地震動", drwFont11, 14.2)
        End If
        CurrentY = CurrentY + sHgt * 1.2

        Lprint(imgprt, "計算", drwFont11, 9.2)
        If LevelFlag = 2 Then
            Lprint(imgprt, "計算", drwFont11, 14.0#)
        End If
        ' The allowable and judgment headings sit half a step lower, roughly centred in their
        ' two-row cells.
        CurrentY = CurrentY + sHgt * 0.6

        Lprint(imgprt, "許容値", drwFont11, 10.9)
        Lprint(imgprt, "判定", drwFont11, 12.6)

        If LevelFlag = 2 Then
            Lprint(imgprt, "許容値", drwFont11, 15.7)
            Lprint(imgprt, "判定", drwFont11, 17.4)
        End If

        CurrentY = CurrentY + sHgt * 0.6

        Lprint(imgprt, "位", drwFont11, 8.1)
        Lprint(imgprt, "結果", drwFont11, 9.3)
        If LevelFlag = 2 Then
            Lprint(imgprt, "結果", drwFont11, 14.1)
        End If
        CurrentY = CurrentY + sHgt * 1.21
        ' The separation row has no unit or symbol; it prints only a yes/no text per level.
        Lprint(imgprt, "離間の有無", drwFont11, 4.0#)


        ' N_out equal to 0 prints 離間しない; any other value prints 離間する.
        If Jisin_Renamed(0).N_out = 0 Then
            Lprint(imgprt, "離間しない", drwFont11, 10.3)
        Else
            Lprint(imgprt, "離間する", drwFont11, 10.3)
        End If

        If LevelFlag = 2 Then
            If Jisin_Renamed(1).N_out = 0 Then
                Lprint(imgprt, "離間しない", drwFont11, 15.1)
            Else
                Lprint(imgprt, "離間する", drwFont11, 15.1)
            End If
        End If

        ' Each item uses the same rhythm: label, +0.5 for the unit, values and verdict, +0.61 for
        ' the symbol, then +1.31 to the next label. That adds up to 2.42 character heights, close
        ' to the 2.4 of a two-row cell.
        CurrentY = CurrentY + sHgt * 1.21
        Lprint(imgprt, "ＰＣ鋼材の引張力", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        ' The narrow column at 1.1 carries group headings cut into short fragments on successive
        ' lines, so they read downward inside the merged cell.
        Lprint(imgprt, "地震時軸力に", drwFont11, 1.1)

        Lprint(imgprt, "kN", drwFont11, 8.1)

        ' Pa is the allowable tensile force and is printed against Tn here and again against Tbh
        ' and Tbv below.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Tn, 3, 7, 5), drwFont11, 8.9) 'Tn
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Pa, 3, 7, 5), drwFont11, 10.9)
        ' The verdict is O.K only when the flag is exactly 0; any other value prints N.G.
        If Jisin_Renamed(0).PC_Out = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        ' The level 2 columns repeat the same fields from index 1, offset to 13.7, 15.6 and 17.4.
        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Tn, 3, 7, 5), drwFont11, 13.7) 'Tn
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Pa, 3, 7, 5), drwFont11, 15.6)
            If Jisin_Renamed(1).PC_Out = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If
        CurrentY = CurrentY + sHgt * 0.61
        Lprint(imgprt, "Tn1,Tn2", drwFont11, 4.1)
        CurrentY = CurrentY + sHgt * 1.31
        Lprint(imgprt, "対する検討", drwFont11, 1.1)
        Lprint(imgprt, "目開き量", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "mm", drwFont11, 8.1)
        ' W is multiplied by 1000 to match the mm label; for example, a stored 0.0012 prints as
        ' 1.2.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).W * 1000.0#, 3, 7, 5), drwFont11, 8.9)
        ' Zai.Wa(0) is the allowable opening for level 1 and is reused for the W, wbh and wbv
        ' rows; level 2 uses Wa(1) at 16.2.
        Lprint(imgprt, DataFMTH(Zai.Wa(0), 0, 2, 5), drwFont11, 11.3) 'Wa
        If Jisin_Renamed(0).W_Out = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).W * 1000.0#, 3, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Zai.Wa(1), 0, 2, 5), drwFont11, 16.2) 'Wa
            If Jisin_Renamed(1).W_Out = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If
        CurrentY = CurrentY + sHgt * 0.6
        Lprint(imgprt, "Ｗ1,Ｗ2", drwFont11, 4.1)
        CurrentY = CurrentY + sHgt * 1.31
        Lprint(imgprt, "ＰＣ鋼材の引張力", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5

        Lprint(imgprt, "kN", drwFont11, 8.1)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Tbh, 3, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Pa, 3, 7, 5), drwFont11, 10.9)
        ' The PCh_Out flag is compared with the Double 0#, but the rule is the same: 0 prints O.K.
        If Jisin_Renamed(0).PCh_Out = 0# Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Tbh, 3, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Pa, 3, 7, 5), drwFont11, 15.6)
            If Jisin_Renamed(1).PCh_Out = 0# Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If

        CurrentY = CurrentY + sHgt * 0.61
        ' 地震時 starts the next left heading, and 水平/方向 in the 2.7 column label the
        ' horizontal-direction pair.
        Lprint(imgprt, "地震時", drwFont11, 1.1)
        Lprint(imgprt, "水平", drwFont11, 2.8)

        Lprint(imgprt, "Tbh1,Tbh2", drwFont11, 4.1)
        CurrentY = CurrentY + sHgt * 1.3
        Lprint(imgprt, "曲げモ", drwFont11, 1.1)
        Lprint(imgprt, "方向", drwFont11, 2.8)
        Lprint(imgprt, "目開き量", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "mm", drwFont11, 8.1)
        ' wbh goes through the same ×1000 conversion to mm as W.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).wbh * 1000.0#, 3, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Zai.Wa(0), 0, 2, 5), drwFont11, 11.3) 'Wa
        If Jisin_Renamed(0).Wh_Out = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).wbh * 1000.0#, 3, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Zai.Wa(1), 0, 2, 5), drwFont11, 16.2) 'Wa
            If Jisin_Renamed(1).Wh_Out = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If

        CurrentY = CurrentY + sHgt * 0.6
        Lprint(imgprt, "ーメン", drwFont11, 1.1)
        Lprint(imgprt, "Wbh1,Wbh2", drwFont11, 4.1)

        CurrentY = CurrentY + sHgt * 1.22
        Lprint(imgprt, "トに対", drwFont11, 1.1)
        Lprint(imgprt, "ＰＣ鋼材の引張力", drwFont11, 3.9)

        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "kN", drwFont11, 8.1)
        ' Tbv and wbv fill the vertical-direction pair, labelled 鉛直/方向 in the 2.8 column.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Tbv, 3, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).Pa, 3, 7, 5), drwFont11, 10.9)

        If Jisin_Renamed(0).PCv_Out = 0# Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Tbv, 3, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).Pa, 3, 7, 5), drwFont11, 15.6)
            If Jisin_Renamed(1).PCv_Out = 0# Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If

        CurrentY = CurrentY + sHgt * 0.62
        Lprint(imgprt, "する検", drwFont11, 1.1)
        Lprint(imgprt, "鉛直", drwFont11, 2.8)
        Lprint(imgprt, "Tbv1,Tbv2", drwFont11, 4.1)

        ' This step is 1.42 rather than 1.31, so the displacement items start slightly lower to
        ' line up with the row 16 rule.
        CurrentY = CurrentY + sHgt * 1.42
        Lprint(imgprt, "討", drwFont11, 1.1)
        Lprint(imgprt, "方向", drwFont11, 2.8)
        Lprint(imgprt, "目開き量", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "mm", drwFont11, 8.1)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).wbv * 1000.0#, 3, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Zai.Wa(0), 0, 2, 5), drwFont11, 11.3) 'Wa
        If Jisin_Renamed(0).Wv_Out = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).wbv * 1000.0#, 3, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Zai.Wa(1), 0, 2, 5), drwFont11, 16.2) 'Wa
            If Jisin_Renamed(1).Wv_Out = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If


        CurrentY = CurrentY + sHgt * 0.62
        Lprint(imgprt, "Wbv1,Wbv2", drwFont11, 4.1)
        CurrentY = CurrentY + sHgt * 1.31
        Lprint(imgprt, "軸方向変位", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "mm", drwFont11, 8.1)

        ' U is also multiplied by 1000 for mm but uses different DataFMTH arguments (1, 5, 5) from
        ' the other rows, and its allowable comes from Zai.Ua.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).U * 1000.0#, 1, 5, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Zai.Ua(0), 0, 3, 5), drwFont11, 11.3)
        If Jisin_Renamed(0).U_Out = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).U * 1000.0#, 1, 5, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Zai.Ua(1), 0, 3, 5), drwFont11, 16.1)
            If Jisin_Renamed(1).U_Out = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If
        End If
        CurrentY = CurrentY + sHgt * 0.62
        ' The heading at 1.1 for the flexible-joint clearance group begins here and continues in
        ' the fragments below.
        Lprint(imgprt, "可とう性継ぎ", drwFont11, 1.1)
        Lprint(imgprt, "U1,U2", drwFont11, 4.1)

        CurrentY = CurrentY + sHgt * 1.32
        Lprint(imgprt, "水平方向曲げ角変位", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "手の遊間に対", drwFont11, 1.1)
        Lprint(imgprt, "rad", drwFont11, 8.0#)
        ' Index 0 of T, T_a and UT_Out is the horizontal bending angle; index 1, printed next, is
        ' the vertical one. Both are in rad.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).T(0), 5, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).T_a(0), 5, 7, 5), drwFont11, 10.9)

        If Jisin_Renamed(0).UT_Out(0) = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).T(0), 5, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).T_a(0), 5, 7, 5), drwFont11, 15.6)
            If Jisin_Renamed(1).UT_Out(0) = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If

        End If

        CurrentY = CurrentY + sHgt * 0.62
        Lprint(imgprt, "θh1,θh2", drwFont11, 4.1)

        CurrentY = CurrentY + sHgt * 1.32
        Lprint(imgprt, "する検討", drwFont11, 1.1)
        Lprint(imgprt, "鉛直方向曲げ角変位", drwFont11, 3.9)
        CurrentY = CurrentY + sHgt * 0.5
        Lprint(imgprt, "rad", drwFont11, 8.0#)
        ' The vertical angle row repeats the horizontal pattern with index 1 in every array.
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).T(1), 5, 7, 5), drwFont11, 8.9)
        Lprint(imgprt, DataFMTH(Jisin_Renamed(0).T_a(1), 5, 7, 5), drwFont11, 10.9)
        If Jisin_Renamed(0).UT_Out(1) = 0 Then
            Lprint(imgprt, "O.K", drwFont11, 12.6)
        Else
            Lprint(imgprt, "N.G", drwFont11, 12.6)
        End If

        If LevelFlag = 2 Then
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).T(1), 5, 7, 5), drwFont11, 13.7)
            Lprint(imgprt, DataFMTH(Jisin_Renamed(1).T_a(1), 5, 7, 5), drwFont11, 15.6)
            If Jisin_Renamed(1).UT_Out(1) = 0 Then
                Lprint(imgprt, "O.K", drwFont11, 17.4)
            Else
                Lprint(imgprt, "N.G", drwFont11, 17.4)
            End If

        End If
        CurrentY = CurrentY + sHgt * 0.61
        Lprint(imgprt, "θv1,θv2", drwFont11, 4.1)

        ' The pen was created in this routine and is disposed here; G is only cleared, not
        ' disposed.
        p.Dispose()
        G = Nothing
    End Sub
End Module
