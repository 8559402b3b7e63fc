' Draws the results page onto either the printer or the file graphics: a boxed table of ground
' displacement amplitude and ground strain (section 9), then a boxed check table of pull-out
' amount and bending angle, each with its allowable value and an OK/NG judgment (section 10).
' Borders and grid lines are drawn with one pen straight onto the chosen Graphics. Text is placed
' through Lprint at the shared CurrentY, which this routine moves down in fractions of a measured
' character height. The shared FILOPEN.LMARGIN is shifted right by one print unit on entry and put
' back at the end, so every grid offset is measured from the indented margin. LevelFlag = 2 adds
' level-2 columns read from index 1 of each result array; otherwise only index 0 is read.
Option Compare Text

Partial Module Print00
    ''' <summary>
    ''' Expects CurrentY to sit where section 9 should begin; on return CurrentY sits on the last
    ''' row of section 10 and LMARGIN again holds its entry value. imgprt selects the drawing target
    ''' and is passed on unchanged to every Lprint call. intPrint only chooses between two column
    ''' layouts for the check table: non-zero gives the narrower grid (11.3 or 18.1 units wide),
    ''' zero the wider one (11.9 or 19.3). Both layouts print the same values and judgments.
    ''' </summary>
    Public Sub Print_11H_Inro(ByRef imgprt As String, ByRef intPrint As Short)
        ' Its width is set to 2 before anything is drawn. Every border and grid line on the page
        ' uses this one pen, and it is disposed after the last line.
        Dim RectPen As New Pen(Brushes.Black)
        ' Top edge of the check table, captured once so its grid stays anchored while CurrentY
        ' keeps moving down through the rows.
        Dim LastY As Double
        Dim leftX As Integer    'バーの開始点Ｘ座標
        Dim leftY As Integer    'バーの開始点Ｙ座標
        ' In the DrawRectangle calls rightX and rightY are passed as width and height, because
        ' Graphics.DrawRectangle takes x, y, width, height. In the DrawLine calls they are the
        ' true end point.
        Dim rightX As Integer   'バーの終点Ｘ座標
        Dim rightY As Integer   'バーの終点Ｙ座標
        Dim setumei As Double
        ' Height of one full-width character in drwFont12. Every vertical step in both tables, for
        ' the grid and for CurrentY alike, is a multiple of this value.
        Dim setumeiMozi As Double
        ' Top edge of the section 9 table. Every grid line of that table is offset from it.
        Dim topY As Double
        Dim sz As SizeF
        ' Holds the caller's margin so the restore at the end can undo the one-unit indent.
        Dim LEFTMERGIN As Double

        ' Declared as Object, so .Graphics and the drawing calls on it are resolved at run time
        ' against whichever of g_p or g_f is picked.
        Dim gg As Object
        Dim MAXXpix As Double
        ' Reused as the level index: 0 for the level-1 columns, 1 for the level-2 columns.
        Dim i As Short

        sz = New SizeF

        ' With Option Compare Text this comparison ignores case, so "printer" also selects g_p.
        ' Any other value selects g_f.
        If imgprt = "Printer" Then
            gg = g_p
            Const FONTMJ As Double = 1.21
            MAXXpix = FONTMJ
        Else
            gg = g_f
            Const FONTMJ As Double = 1.2
            MAXXpix = FONTMJ
        End If

        ' Saved before the shift below, because LMARGIN is shared state that other print routines
        ' read after this one returns.
        LEFTMERGIN = FILOPEN.LMARGIN

        ' Indents the whole page one print unit. CShort rounds the sum to a Short, so a fractional
        ' unit is rounded before it is stored.
        FILOPEN.LMARGIN = CShort(FILOPEN.LMARGIN + (Define.Prt.unit * 1))

        With gg.Graphics
            ' Measures one full-width character. Its height sets the row pitch for all of the
            ' layout below.
            sz = .MeasureString("あ", drwFont12)

            setumei = CDbl(sz.Width)
            setumeiMozi = CDbl(sz.Height)
            '   計算結果の注釈文

            Lprint(imgprt, "9.計算結果", drwFont12, 1)

            ' This gap below the heading is a fraction of a print unit, not of the character
            ' height.
            CurrentY = CurrentY + (Define.Prt.unit * 0.6#)
            ' Fixes the table top at the current line, before the text advances start.
            topY = CurrentY

            RectPen.Width = 2
            ' Level 2 makes the box 17 units wide so it fits two level columns. Otherwise it is
            ' 12.25 units wide, holding the level-1 column only.
            If LevelFlag = 2 Then
                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY)
                rightX = CInt(Prt.unit * 17)
                ' Eleven rows, each 1.2 character heights tall, so the box is 13.2 heights high.
                ' Horizontal rules fall on rows 1, 3, 5, 7 and 9.
                rightY = CInt(sz.Height * 11 * 1.2)
                .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                ' Row-1 rule under the level headers only. It starts at the 7.5-unit unit-column
                ' edge and ends at the right border: 7.5 + 9.5 = 17.
                leftX = CInt(FILOPEN.LMARGIN + 7.5 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 1)
                rightX = CInt(leftX + 9.5 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' Full-width rule at row 3, which ends the two header rows.
                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY + sz.Height * 1.2 * 3)
                rightX = CInt(leftX + 17 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' Row-5 rule starts at 2.8 units, so the category label in the left column spans
                ' both of its direction sub-rows. The rule ends at 2.8 + 14.2 = 17.
                leftX = CInt(FILOPEN.LMARGIN + 2.8 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 5)
                rightX = CInt(leftX + 14.2 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' Full-width rule at row 7, between the displacement block and the strain block.
                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY + sz.Height * 1.2 * 7)
                rightX = CInt(leftX + 17 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' Row-9 divider between the horizontal and vertical sub-rows of the strain block.
                leftX = CInt(FILOPEN.LMARGIN + 2.8 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 9)
                rightX = CInt(leftX + 14.2 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)
            Else
                ' Narrow level-1-only layout. Each partial rule still ends at the 12.25 edge: 7.5
                ' + 4.75 and 2.8 + 9.45 both give 12.25.
                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY)
                rightX = CInt(12.25 * Define.Prt.unit)
                rightY = CInt(sz.Height * 11 * 1.2)
                .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                leftX = CInt(FILOPEN.LMARGIN + 7.5 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 1)
                rightX = CInt(leftX + 4.75 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY + sz.Height * 1.2 * 3)
                rightX = CInt(leftX + 12.25 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CInt(FILOPEN.LMARGIN + 2.8 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 5)
                rightX = CInt(leftX + 9.45 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CShort(FILOPEN.LMARGIN)
                leftY = CInt(topY + sz.Height * 1.2 * 7)
                rightX = CInt(leftX + 12.25 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CInt(FILOPEN.LMARGIN + 2.8 * Prt.unit)
                leftY = CInt(topY + sz.Height * 1.2 * 9)
                rightX = CInt(leftX + 9.45 * Prt.unit)
                rightY = leftY
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)
            End If

            '   計算結果左縦線

            leftX = CInt(FILOPEN.LMARGIN + 2.8 * Prt.unit)
            ' The left column divider starts at row 3 and runs 8 rows to the bottom (3 + 8 = 11),
            ' leaving the header rows undivided.
            leftY = CInt(topY + sz.Height * 1.2 * 3)
            rightX = leftX
            rightY = CInt(leftY + (sz.Height * 8 * 1.2))
            .DrawLine(RectPen, leftX, leftY, rightX, rightY)

            '   単位の縦線

            leftX = CInt(FILOPEN.LMARGIN + 6.7 * Prt.unit)
            ' The lines at 6.7 and 7.5 units bound the unit column and run the full 11 rows.
            leftY = CInt(topY)
            rightX = leftX
            rightY = CInt(leftY + (sz.Height * 11 * 1.2))
            .DrawLine(RectPen, leftX, leftY, rightX, rightY)

            leftX = CInt(FILOPEN.LMARGIN + 7.5 * Prt.unit)
            leftY = CInt(topY)
            rightX = leftX
            rightY = CInt(leftY + (sz.Height * 11 * 1.2))
            .DrawLine(RectPen, leftX, leftY, rightX, rightY)

            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                ' Splits the level-1 and level-2 columns. It lies exactly where the narrow box
                ' would have its right edge.
                leftX = CInt(FILOPEN.LMARGIN + (12.25 * Prt.unit))
                leftY = CInt(topY)
                rightX = leftX
                rightY = CInt(leftY + (sz.Height * 11 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)
            End If


            '   地震動強さの文
            '   計算結果の文

            CurrentY = CurrentY + (setumeiMozi * 0.1)
            ' "単" here and "位" three lines down stack vertically to make the unit header.
            Lprint(imgprt, "単", drwFont11, 6.9#)
            ' Level headers sit in the first header row; the second row holds the
            ' calculation-result labels.
            Lprint(imgprt, "レベル１地震動", drwFont11, 8.3#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, "レベル２地震動", drwFont11, 12.9#)
            End If

            ' Drops 1.8 character heights, from the first header row into the second.
            CurrentY = CurrentY + (setumeiMozi * 1.8)
            Lprint(imgprt, "計算結果", drwFont11, 9#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, "計算結果", drwFont11, 13.7#)
            End If

            CurrentY = CurrentY + (setumeiMozi * 0.6)
            Lprint(imgprt, "位", drwFont11, 6.9#)

            ' Each data row follows one pattern: direction label, then +0.5 for the unit and
            ' values, then +0.6 for the symbol. The values therefore sit between the direction
            ' name and its symbol.
            CurrentY = CurrentY + (setumeiMozi * 1.3)
            Lprint(imgprt, "水平方向", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 0.5)
            ' The category label is split over two lines ("地盤の" here, "変位振幅" later), one beside
            ' each direction sub-row.
            Lprint(imgprt, "地盤の", drwFont11, 0.7#)           '   変位Ｕｈ(Ｚ)
            Lprint(imgprt, "ｍ", drwFont11, 6.9#)
            ' Index 0 is the level-1 result. The same field at index 1 is read only when LevelFlag
            ' = 2.
            Lprint(imgprt, DataFMTH(Define.T_data.Uh(0), 4, 6, 5), drwFont11, 8.5#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, DataFMTH(Define.T_data.Uh(1), 4, 6, 5), drwFont11, 13.3#)
            End If

            CurrentY = CurrentY + (setumeiMozi * 0.6#)
            Lprint(imgprt, "Ｕh(Ｚ)", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 1.3)
            ' Second half of the category label. It shares its line with the vertical-direction
            ' label.
            Lprint(imgprt, "変位振幅", drwFont11, 0.4#)

            Lprint(imgprt, "鉛直方向", drwFont11, 3.4#)


            CurrentY = CurrentY + (setumeiMozi * 0.5)

            Lprint(imgprt, "ｍ", drwFont11, 6.9#)
            ' Vertical displacement, printed in the same columns and format as the horizontal
            ' value above.
            Lprint(imgprt, DataFMTH(Define.T_data.Uv(0), 4, 6, 5), drwFont11, 8.5#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, DataFMTH(Define.T_data.Uv(1), 4, 6, 5), drwFont11, 13.3#)
            End If

            CurrentY = CurrentY + (setumeiMozi * 0.6#)
            Lprint(imgprt, "Ｕv(Ｚ)", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 1.3)
            Lprint(imgprt, "水平方向", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 0.5)
            ' Strain block label. It is placed further left than the displacement label because
            ' the text is longer.
            Lprint(imgprt, "地盤に生じる", drwFont11, 0.1#)

            ' A dash fills the unit column for this dimensionless quantity.
            Lprint(imgprt, "-", drwFont11, 6.9#)
            ' Strain uses different DataFMTH arguments (6, 8, 5) from the displacements (4, 6, 5).
            Lprint(imgprt, DataFMTH(Define.Inro.εgdh(0), 6, 8, 5), drwFont11, 8.5#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, DataFMTH(Define.Inro.εgdh(1), 6, 8, 5), drwFont11, 13.3#)
            End If
            CurrentY = CurrentY + (setumeiMozi * 0.6#)
            Lprint(imgprt, "εgdh", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 1.3)
            Lprint(imgprt, "ひずみ", drwFont11, 0.6#)
            Lprint(imgprt, "鉛直方向", drwFont11, 3.4#)

            CurrentY = CurrentY + (setumeiMozi * 0.5)
            Lprint(imgprt, "-", drwFont11, 6.9#)
            Lprint(imgprt, DataFMTH(Define.Inro.εgdv(0), 6, 8, 5), drwFont11, 8.5#)
            'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
            If LevelFlag = 2 Then
                Lprint(imgprt, DataFMTH(Define.Inro.εgdv(1), 6, 8, 5), drwFont11, 13.3#)
            End If
            CurrentY = CurrentY + (setumeiMozi * 0.6#)
            ' The explicit advances since the table top add up to 12.1 character heights, which
            ' keeps every line inside the 13.2-height box.
            Lprint(imgprt, "εgdv", drwFont11, 3.4#)

            '   照査結果の注釈文

            CurrentY = CurrentY + setumeiMozi * 2.8#
            ' By the explicit advances, this heading sits 14.9 heights below the table top, clear
            ' of the box bottom at 13.2.
            Lprint(imgprt, "10.照査結果一覧表", drwFont12, 1)

            CurrentY = CurrentY + (setumeiMozi * 1.8)

            ' Counting only the explicit advances, the check table starts 16.7 character heights
            ' below the first table's top.
            LastY = CurrentY

            ' Both branches draw the same rows with the same data. Only the column offsets and
            ' total widths differ.
            If intPrint <> 0 Then
                ' The second level needs three extra columns (result, allowable, judgment), so the
                ' box grows from 11.3 to 18.1 units.
                If LevelFlag = 2 Then

                    leftX = CInt(FILOPEN.LMARGIN)
                    leftY = CInt(LastY)
                    rightX = CInt(Prt.unit * 18.1)
                    ' Uses setumeiMozi for the row pitch, which holds the same measured height as
                    ' sz.Height used in the first table.
                    rightY = CInt(setumeiMozi * 11 * 1.2)
                    .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                    ' Row-1 rule under the level headers, from the 4.5 unit-column edge to the
                    ' right border: 4.5 + 13.6 = 18.1.
                    leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 1)
                    rightX = CInt(leftX + 13.6 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                    rightX = CInt(leftX + 18.1 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    ' Starts at 1.9 units so the left category label spans both direction
                    ' sub-rows, as in the first table.
                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 5)
                    rightX = CInt(leftX + 16.2 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 7)
                    rightX = CInt(leftX + 18.1 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 9)
                    rightX = CInt(leftX + 16.2 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                Else

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY)
                    rightX = CInt(Prt.unit * 11.3)
                    rightY = CInt(setumeiMozi * 11 * 1.2)
                    .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 1)
                    rightX = CInt(leftX + 6.8 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                    rightX = CInt(leftX + 11.3 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 5)
                    rightX = CInt(leftX + 9.35 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 7)
                    rightX = CInt(leftX + 11.3 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 9)
                    rightX = CInt(leftX + 9.35 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                End If

                ' Left divider for the direction labels, running from row 3 down 8 rows to the
                ' bottom.
                leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 8 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' The lines at 3.8 and 4.5 units bound the unit column over the full height.
                leftX = CInt(FILOPEN.LMARGIN + 3.8 * Prt.unit)
                leftY = CInt(LastY)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                leftY = CInt(LastY)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                ' The lines at 7.4 and 10.3 start at row 1, so the level header above spans all
                ' three sub-columns. They then run 10 rows to the bottom.
                leftX = CInt(FILOPEN.LMARGIN + 7.4 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                leftX = CInt(FILOPEN.LMARGIN + 10.3 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                If LevelFlag = 2 Then

                    ' Level-2 block: 11.3 is the full-height divider from level 1, and 14.2 and
                    ' 17.1 mirror the 7.4 and 10.3 sub-column lines.
                    leftX = CInt(FILOPEN.LMARGIN + 11.3 * Prt.unit)
                    leftY = CInt(LastY)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 14.2 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 17.1 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                End If


                '   地震動の強さ表示

                '   計算結果の注釈文
                CurrentY = CurrentY + (setumeiMozi * 0.1#)

                ' Starts the unit header at 3.9, inside the 3.8–4.5 unit column.
                Lprint(imgprt, "単", drwFont11, 3.9#)

                Lprint(imgprt, "レベル１地震動", drwFont11, 6.5#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    ' Level-2 header, printed only when the extra columns were drawn.
                    Lprint(imgprt, "レベル２地震動", drwFont11, 12.9#)
                End If
                CurrentY = CurrentY + (setumeiMozi * 1.8)
                '   計算結果の注釈文

                Lprint(imgprt, "計算結果", drwFont11, 5.1#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    ' Second result heading at 11.9, inside the level-2 block that starts at 11.3.
                    Lprint(imgprt, "計算結果", drwFont11, 11.9#)
                End If
                '   計算結果の注釈文
                Lprint(imgprt, "許容値", drwFont11, 8.2#)
                ' The judgment heading sits at 10.4, just right of the 10.3 divider.
                Lprint(imgprt, "判定", drwFont11, 10.4#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    Lprint(imgprt, "許容値", drwFont11, 15)
                    Lprint(imgprt, "判定", drwFont11, 17.2#)
                End If

                ' Second character of the stacked unit header.
                CurrentY = CurrentY + (setumeiMozi * 0.6)
                Lprint(imgprt, "位", drwFont11, 3.9#)
                ' This step is 1.2 heights here but 1.3 in the first table, because the rows sit
                ' at a different vertical offset.
                CurrentY = CurrentY + (setumeiMozi * 1.2)
                Lprint(imgprt, "水平方向", drwFont11, 2#)
                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "mm", drwFont11, 3.9#)
                ' Calculated horizontal pull-out next to its allowable δa_s for level 1.
                Lprint(imgprt, DataFMTH(Define.Inro.δh(0), 2, 7, 5), drwFont11, 4.7#)
                Lprint(imgprt, DataFMTH(Define.Inro.δa_s(0), 1, 4, 5), drwFont11, 8.3#)

                ' NG only when the value strictly exceeds the allowable; equality is OK. For
                ' example, δh 2.5 against δa_s 2.5 gives OK, and 2.6 gives NG.
                If Define.Inro.δh(0) > Define.Inro.δa_s(0) Then
                    Lprint(imgprt, "NG", drwFont11, 10.5#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 10.5#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    ' Same test for level 2, reading index 1 of both arrays.
                    Lprint(imgprt, DataFMTH(Define.Inro.δh(1), 2, 7, 5), drwFont11, 11.4#)
                    Lprint(imgprt, DataFMTH(Define.Inro.δa_s(1), 1, 4, 5), drwFont11, 15.1#)

                    If Define.Inro.δh(1) > Define.Inro.δa_s(1) Then
                        Lprint(imgprt, "NG", drwFont11, 17.3#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 17.3#)
                    End If
                End If

                CurrentY = CurrentY + setumeiMozi * 0.6#
                Lprint(imgprt, "δh", drwFont11, 2.4#)

                CurrentY = CurrentY + setumeiMozi * 1#
                ' The category label goes 1.0 below the symbol line, and the vertical label 0.4
                ' further down, so the label sits between the two direction sub-rows.
                Lprint(imgprt, "抜出し量", drwFont11, 0.1#)
                CurrentY = CurrentY + setumeiMozi * 0.4#
                Lprint(imgprt, "鉛直方向", drwFont11, 2#)
                CurrentY = CurrentY + (setumeiMozi * 0.5)

                Lprint(imgprt, "mm", drwFont11, 3.9#)
                Lprint(imgprt, DataFMTH(Define.Inro.δv(0), 2, 7, 5), drwFont11, 4.7#)
                ' Vertical pull-out is checked against the same δa_s allowable as horizontal
                ' pull-out.
                Lprint(imgprt, DataFMTH(Define.Inro.δa_s(0), 1, 4, 5), drwFont11, 8.3#)

                ' Same strict comparison as the horizontal row: only a value above δa_s prints NG.
                If Define.Inro.δv(0) > Define.Inro.δa_s(0) Then
                    Lprint(imgprt, "NG", drwFont11, 10.5#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 10.5#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    Lprint(imgprt, DataFMTH(Define.Inro.δv(1), 2, 7, 5), drwFont11, 11.4#)
                    Lprint(imgprt, DataFMTH(Define.Inro.δa_s(1), 1, 4, 5), drwFont11, 15.1#)
                    If Define.Inro.δv(1) > Define.Inro.δa_s(1) Then
                        Lprint(imgprt, "NG", drwFont11, 17.3#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 17.3#)
                    End If
                End If

                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "δv", drwFont11, 2.4#)


                ' A 1.4 step here, where the wider layout uses 1.3 for the same move.
                CurrentY = CurrentY + (setumeiMozi * 1.4)
                Lprint(imgprt, "水平方向", drwFont11, 2#)

                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "-", drwFont11, 4#)
                ' Level-1 index for the angle arrays.
                i = 0
                ' Converts radians to degrees and formats to five decimals. For example, 0.01 rad
                ' × 180 / π = 0.5729578, printed as "0.57296(°)".
                Lprint(imgprt, Format(Define.Inro.θh_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 4.6#)

                Lprint(imgprt, Format(Define.Inro.θha_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 7.5#)
                ' The test compares the raw radian values, not the rounded degrees, so two angles
                ' that print the same can still give NG.
                If Define.Inro.θh_rad(i) > Define.Inro.θha_rad(i) Then
                    Lprint(imgprt, "NG", drwFont11, 10.5#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 10.5#)
                End If
                If LevelFlag = 2 Then
                    ' Switches to the level-2 index for the same conversion and test.
                    i = 1
                    Lprint(imgprt, Format(Define.Inro.θh_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 11.4#)

                    Lprint(imgprt, Format(Define.Inro.θha_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 14.3#)
                    If Define.Inro.θh_rad(i) > Define.Inro.θha_rad(i) Then
                        Lprint(imgprt, "NG", drwFont11, 17.3#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 17.3#)
                    End If
                End If

                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "θh", drwFont11, 2.4#)

                CurrentY = CurrentY + setumeiMozi * 1#
                ' Bending-angle category label, placed between the horizontal and vertical
                ' sub-rows like the pull-out label.
                Lprint(imgprt, "屈曲角", drwFont11, 0.3#)
                CurrentY = CurrentY + setumeiMozi * 0.4#
                Lprint(imgprt, "鉛直方向", drwFont11, 2#)
                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "-", drwFont11, 4#)
                ' Resets the index to level 1 for the vertical angles.
                i = 0
                Lprint(imgprt, Format(Define.Inro.θv_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 4.6#)

                Lprint(imgprt, Format(Define.Inro.θva_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 7.5#)
                ' Vertical bending angle checked against its own allowable, θva_rad, with the same
                ' strict rule.
                If Define.Inro.θv_rad(i) > Define.Inro.θva_rad(i) Then
                    Lprint(imgprt, "NG", drwFont11, 10.5#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 10.5#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    ' Level-2 vertical angles at index 1, drawn in the 11.4–17.3 positions.
                    i = 1
                    Lprint(imgprt, Format(Define.Inro.θv_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 11.4#)

                    Lprint(imgprt, Format(Define.Inro.θva_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 14.3#)
                    If Define.Inro.θv_rad(i) > Define.Inro.θva_rad(i) Then
                        Lprint(imgprt, "NG", drwFont11, 17.3#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 17.3#)
                    End If
                End If
                ' Symbol line closing the last row of the narrow layout.
                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "θv", drwFont11, 2.4#)

            Else 'If intPrint <> 0 Then
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY)
                    rightX = CInt(Prt.unit * 19.3)
                    rightY = CInt(setumeiMozi * 11 * 1.2)
                    .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 1)
                    rightX = CInt(leftX + 14.8 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                    rightX = CInt(leftX + 19.3 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    ' Row-5 sub-row divider: 1.9 + 17.4 = 19.3 reaches the right border.
                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 5)
                    rightX = CInt(leftX + 17.4 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 7)
                    rightX = CInt(leftX + 19.3 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 9)
                    rightX = CInt(leftX + 17.4 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                Else

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY)
                    rightX = CInt(Prt.unit * 11.9)
                    rightY = CInt(setumeiMozi * 11 * 1.2)
                    .DrawRectangle(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 1)
                    rightX = CInt(leftX + 7.4 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                    rightX = CInt(leftX + 11.9 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 5)
                    rightX = CInt(leftX + 9.95 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CShort(FILOPEN.LMARGIN)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 7)
                    rightX = CInt(leftX + 11.9 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2 * 9)
                    rightX = CInt(leftX + 9.95 * Prt.unit)
                    rightY = leftY
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                End If

                ' The left divider, unit-column lines and row structure match the narrow layout;
                ' only the later columns move.
                leftX = CInt(FILOPEN.LMARGIN + 1.9 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2 * 3)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 8 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                leftX = CInt(FILOPEN.LMARGIN + 3.8 * Prt.unit)
                leftY = CInt(LastY)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                leftX = CInt(FILOPEN.LMARGIN + 4.5 * Prt.unit)
                leftY = CInt(LastY)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                ' Sub-column lines move to 7.7 and 10.9, compared with 7.4 and 10.3 in the narrow
                ' layout.
                leftX = CInt(FILOPEN.LMARGIN + 7.7 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                leftX = CInt(FILOPEN.LMARGIN + 10.9 * Prt.unit)
                leftY = CInt(LastY + setumeiMozi * 1.2)
                rightX = leftX
                rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                .DrawLine(RectPen, leftX, leftY, rightX, rightY)


                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then

                    ' Level-2 lines at 11.9, about 15.1 and 18.3, matching the 19.3 right edge.
                    leftX = CInt(FILOPEN.LMARGIN + 11.9 * Prt.unit)
                    leftY = CInt(LastY)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 11 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 15.100000000000001 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)

                    leftX = CInt(FILOPEN.LMARGIN + 18.3 * Prt.unit)
                    leftY = CInt(LastY + setumeiMozi * 1.2)
                    rightX = leftX
                    rightY = CInt(leftY + (setumeiMozi * 10 * 1.2))
                    .DrawLine(RectPen, leftX, leftY, rightX, rightY)
                End If


                '   地震動の強さ表示

                '   計算結果の注釈文
                CurrentY = CurrentY + (setumeiMozi * 0.1#)

                ' Text columns shift right to match the wider grid, for example judgments at 11.1
                ' and 18.5 instead of 10.5 and 17.3.
                Lprint(imgprt, "単", drwFont11, 3.9#)

                Lprint(imgprt, "レベル１地震動", drwFont11, 6.5#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    ' Level-2 header at 13.9, inside the block that starts at 11.9.
                    Lprint(imgprt, "レベル２地震動", drwFont11, 13.9#)
                End If
                CurrentY = CurrentY + (setumeiMozi * 1.8)
                '   計算結果の注釈文

                Lprint(imgprt, "計算結果", drwFont11, 5.2#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    Lprint(imgprt, "計算結果", drwFont11, 12.5#)
                End If
                '   計算結果の注釈文
                Lprint(imgprt, "許容値", drwFont11, 8.6#)
                ' Judgment heading at 11.0, just right of the 10.9 divider.
                Lprint(imgprt, "判定", drwFont11, 11#)
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    Lprint(imgprt, "許容値", drwFont11, 16)
                    Lprint(imgprt, "判定", drwFont11, 18.4#)
                End If

                CurrentY = CurrentY + (setumeiMozi * 0.6)
                Lprint(imgprt, "位", drwFont11, 3.9#)

                CurrentY = CurrentY + (setumeiMozi * 1.2)
                Lprint(imgprt, "水平方向", drwFont11, 2#)

                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "mm", drwFont11, 3.9#)
                ' Values move from 4.7 to 4.8 and from 8.3 to 8.8 to fit the wider result and
                ' allowable cells.
                Lprint(imgprt, DataFMTH(Define.Inro.δh(0), 2, 7, 5), drwFont11, 4.8#)
                Lprint(imgprt, DataFMTH(Define.Inro.δa_s(0), 1, 4, 5), drwFont11, 8.8#)



                ' Same strict test as the narrow layout: an equal value prints OK.
                If Define.Inro.δh(0) > Define.Inro.δa_s(0) Then
                    Lprint(imgprt, "NG", drwFont11, 11.1#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 11.1#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then


                    Lprint(imgprt, DataFMTH(Define.Inro.δh(1), 2, 7, 5), drwFont11, 12.2#)
                    Lprint(imgprt, DataFMTH(Define.Inro.δa_s(1), 1, 4, 5), drwFont11, 16.2#)


                    ' Level-2 horizontal pull-out judged at 18.5, between the 18.3 line and the
                    ' 19.3 border.
                    If Define.Inro.δh(1) > Define.Inro.δa_s(1) Then
                        Lprint(imgprt, "NG", drwFont11, 18.5#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 18.5#)
                    End If
                End If
                ' Symbol for the horizontal pull-out row.
                CurrentY = CurrentY + setumeiMozi * 0.6#
                Lprint(imgprt, "δh", drwFont11, 2.4#)

                CurrentY = CurrentY + setumeiMozi * 1#
                Lprint(imgprt, "抜出し量", drwFont11, 0.1#)
                CurrentY = CurrentY + setumeiMozi * 0.4#
                Lprint(imgprt, "鉛直方向", drwFont11, 2#)

                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "mm", drwFont11, 3.9#)
                Lprint(imgprt, DataFMTH(Define.Inro.δv(0), 2, 7, 5), drwFont11, 4.8#)
                Lprint(imgprt, DataFMTH(Define.Inro.δa_s(0), 1, 4, 5), drwFont11, 8.8#)

                ' Vertical pull-out again checked against the shared δa_s allowable.
                If Define.Inro.δv(0) > Define.Inro.δa_s(0) Then
                    Lprint(imgprt, "NG", drwFont11, 11.1#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 11.1#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    Lprint(imgprt, DataFMTH(Define.Inro.δv(1), 2, 7, 5), drwFont11, 12.2#)
                    Lprint(imgprt, DataFMTH(Define.Inro.δa_s(1), 1, 4, 5), drwFont11, 16.2#)
                    If Define.Inro.δv(1) > Define.Inro.δa_s(1) Then
                        Lprint(imgprt, "NG", drwFont11, 18.5#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 18.5#)
                    End If
                End If
                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "δv", drwFont11, 2.4#)


                ' A 1.3 step here, where the narrow layout uses 1.4.
                CurrentY = CurrentY + (setumeiMozi * 1.3)
                Lprint(imgprt, "水平方向", drwFont11, 2#)

                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "-", drwFont11, 4#)

                i = 0
                ' Degree conversion as in the narrow layout, printed at 5.0 and 8.2 to fit the
                ' wider cells.
                Lprint(imgprt, Format(Define.Inro.θh_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 5#)

                Lprint(imgprt, Format(Define.Inro.θha_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 8.2#)
                ' Compares the unrounded radian values.
                If Define.Inro.θh_rad(i) > Define.Inro.θha_rad(i) Then
                    Lprint(imgprt, "NG", drwFont11, 11.1#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 11.1#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    i = 1
                    Lprint(imgprt, Format(Define.Inro.θh_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 12.4#)

                    Lprint(imgprt, Format(Define.Inro.θha_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 15.6#)
                    If Define.Inro.θh_rad(i) > Define.Inro.θha_rad(i) Then
                        Lprint(imgprt, "NG", drwFont11, 18.5#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 18.5#)
                    End If
                End If

                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "θh", drwFont11, 2.4#)

                CurrentY = CurrentY + setumeiMozi * 1#
                Lprint(imgprt, "屈曲角", drwFont11, 0.3#)
                ' A 0.3 step here, where the narrow layout uses 0.4 for the same label.
                CurrentY = CurrentY + setumeiMozi * 0.3#
                Lprint(imgprt, "鉛直方向", drwFont11, 2#)
                CurrentY = CurrentY + (setumeiMozi * 0.5)
                Lprint(imgprt, "-", drwFont11, 4#)

                i = 0
                Lprint(imgprt, Format(Define.Inro.θv_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 5#)

                Lprint(imgprt, Format(Define.Inro.θva_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 8.2#)
                ' Level-1 vertical bending-angle judgment.
                If Define.Inro.θv_rad(i) > Define.Inro.θva_rad(i) Then
                    Lprint(imgprt, "NG", drwFont11, 11.1#)
                Else
                    Lprint(imgprt, "OK", drwFont11, 11.1#)
                End If
                'UPGRADE_WARNING: オブジェクト LevelFlag の既定のプロパティを解決できませんでした。詳細についてはク
                If LevelFlag = 2 Then
                    i = 1
                    Lprint(imgprt, Format(Define.Inro.θv_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 12.4#)

                    Lprint(imgprt, Format(Define.Inro.θva_rad(i) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont11, 15.6#)
                    ' Level-2 vertical judgment, reading index 1 set just above.
                    If Define.Inro.θv_rad(i) > Define.Inro.θva_rad(i) Then
                        Lprint(imgprt, "NG", drwFont11, 18.5#)
                    Else
                        Lprint(imgprt, "OK", drwFont11, 18.5#)
                    End If
                End If
                ' Last row; CurrentY is left here for whatever prints next.
                CurrentY = CurrentY + (setumeiMozi * 0.6#)
                Lprint(imgprt, "θv", drwFont11, 2.4#)

            End If

        End With
        ' Releases the pen's drawing resources once the grid is complete.
        RectPen.Dispose()
        ' Restores the caller's margin. LEFTMERGIN holds the original Short exactly, so the value
        ' is returned unchanged.
        FILOPEN.LMARGIN = CShort(LEFTMERGIN)

    End Sub

End Module
