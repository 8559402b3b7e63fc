' Prints the table-of-contents page for the special-design calculation, either to the printer or
' to the other drawing target. Option Compare Text makes string comparisons case-insensitive,
' including the imgPrt = "Printer" test. The routine draws a centred title flanked by two short
' rules, then prints one block of entries for each enabled check (liquefaction, liquefied-ground
' countermeasures, bends, structure joints, special manholes, flow, abrupt ground change).
' CurrentX and CurrentY are shared position state that Lprint and LLine also use, so every entry
' first moves CurrentY down and then makes the same Lprint, LLine, Lprint sequence. Main headings
' are numbered from a running counter, so the numbering stays consecutive whichever checks are
' switched off.
Option Compare Text

Partial Module Print00
    '*********************************************************************************
    '       サブルーチン       ： Print_Mokuji_L
    '       処理               ： 目次リストの印刷（基準値：横）
    '       引数               ： imgPrt        印刷区分
    '       変数               ： a             中央のセンター位置
    '                          ： b             表示文字列
    '                          ： c             イメージプリンタクラス
    '                          ： d             項目番号（大項目）
    '                          ： e             項目番号（小項目）
    '                          ： w             線の巾
    '*********************************************************************************
    Public Sub Print_Mokuji_L(ByVal imgPrt As String)

        Dim a As Double
        Dim b As String
        Dim c As Object
        ' d holds the number of the last main heading printed and rises by one for each heading. e
        ' counts sub-items already printed under the current section, so that an optional later
        ' sub-item takes the next number.
        Dim d, e As Short

        Dim w As Double
        Dim g As Pen
        Dim sz As New SizeF
        ' A single one-pixel black pen draws both title rules; it is disposed at the end of the
        ' routine.
        g = New Pen(Brushes.Black)
        '-target-
        If imgPrt = "Printer" Then
            c = g_p
        Else
            c = g_f
        End If

        Dim L, T, R, Y As Integer

        ' c is declared As Object, so Graphics and its members are resolved at run time.
        With c.Graphics
            w = .VisibleClipBounds.Width
            .DrawString("", drwFont14B, Brushes.Black, CurrentX, CurrentY)
            ' The title starts six units right of the left margin and one unit from the top.
            CurrentX = FILOPEN.LMARGIN + Prt.unit * 6
            CurrentY = Prt.unit

            b = "特　殊　設　計　：　目　次"
            .DrawString(b, drwFont14B, Brushes.Black, CurrentX, CurrentY)
            '中央のセンター位置を求める為に文字列の巾を調べる
            sz = .MeasureString(b, drwFont14B)
            ' Half the title's measured height gives the vertical middle of the title line, where
            ' both rules are drawn.
            a = sz.Height / 2

            ' Each rule is two units long and horizontal, because Y equals T. The left rule spans
            ' 3.5 to 5.5 units and the right rule spans 13.5 to 15.5 units from the margin,
            ' bracketing a title that starts at 6 units.
            L = FILOPEN.LMARGIN + Prt.unit * 3.5
            T = CurrentY + a
            R = L + 2 * Prt.unit
            Y = T + 0
            g.Width = 1
            .DrawLine(g, L, T, R, Y)
            L = FILOPEN.LMARGIN + Prt.unit * 13.5
            T = CurrentY + a
            R = L + 2 * Prt.unit
            Y = T + 0
            .DrawLine(g, L, T, R, Y)

            ' Both counters start at zero, so the first enabled section is numbered 1.
            d = 0 : e = 0
            ' The liquefaction section always comes first, so its number is fixed as 1 in the text
            ' and d is set directly rather than incremented.
            If LiquidFlag = 1 Then
                d = 1
                CurrentY = CurrentY + Prt.unit
                b = "1．液状化の判定　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                ' Entries are spaced 0.8 units before a heading or the first sub-item and 0.6
                ' units between later sub-items.
                CurrentY = CurrentY + Prt.unit * 0.8
                b = "　1－ 1 設計条件　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                ' LevelFlag = 2 selects the twelve-item list that includes the surface-ground and
                ' ground-type steps. Any other value prints the shorter ten-item list, so the same
                ' titles carry different numbers in the two branches.
                If LevelFlag = 2 Then
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 2 表層地盤の特性値Ｔ"
                    Lprint(imgPrt, b, drwFont11)
                    '表示できる文字列の長さを求めます(1行単位)
                    sz = .MeasureString(b, drwFont11)
                    b = "Ｇ　"
                    CurrentX = CurrentX + sz.Width
                    CurrentY = CurrentY + Prt.unit * 0.1
                    .DrawString(b, drwFont9, Brushes.Black, CurrentX, CurrentY)
                    ' Y is restored after the subscript, so the 0.6-unit spacing of the next entry
                    ' starts from the entry's own line.
                    CurrentY = CurrentY - Prt.unit * 0.1
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 3 地盤種別の判定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 4 設計水平震度の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 5 上載圧、有効上載圧の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 6 細粒分含有率によるＮ値の補正係数の算定（砂質土の場合のみ）　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 7 補正Ｎ値の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 8 繰返し三軸強度比の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 9 地震動特性による低減率の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－10 液状化に対する抵抗率の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－11 液状化の判定結果　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－12 土質定数の低減係数（参考）　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                Else
                    ' In the ten-item branch the second entry gets the same subscript step after
                    ' its measured width.
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 2 設計水平震度の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    '表示できる文字列の長さを求めます(1行単位)
                    sz = .MeasureString(b, drwFont11)
                    CurrentX = CurrentX + sz.Width
                    b = "Ｇ　"
                    CurrentY = CurrentY + Prt.unit * 0.1
                    .DrawString(b, drwFont9, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY - Prt.unit * 0.1
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 3 上載圧、有効上載圧の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 4 細粒分含有率によるＮ値の補正係数の算定（砂質土の場合のみ）　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 5 補正Ｎ値の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 6 繰返し三軸強度比の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 7 地震動特性による低減率の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 8 液状化に対する低減率の算定　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－ 9 液状化の判定結果　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　1－10 土質定数の低減係数（参考）　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                End If
                ' The countermeasures section is only reachable inside the liquefaction block,
                ' where d is 1, so its fixed "2．" text matches the incremented d.
                If Jisin_Renamed(0).liquid_h > 0 Then
                    d = d + 1
                    CurrentY = CurrentY + Prt.unit * 0.8
                    b = "2．液状化地盤の対処　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    CurrentY = CurrentY
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                    CurrentY = CurrentY + Prt.unit * 0.8
                    b = "　2－1 液状化による浮き上がりに対しての対策　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　2－2 液状化による沈下に対しての対策　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                End If
            End If

            '屈曲部チェック
            If KyokuFlag = 1 Then
                d = d + 1
                CurrentY = CurrentY + Prt.unit * 0.8
                b = Trim(Str(d)) + "．屈曲部　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
            End If
            ' e restarts at zero, so the special-manhole item below is numbered 1 when no
            ' structure-joint sub-item was printed.
            e = 0
            '構造物との取付部
            If KozoFlag = 1 Then
                d = d + 1
                CurrentY = CurrentY + Prt.unit * 0.8
                b = Trim(Str(d)) + "．構造物との取付部　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                CurrentY = CurrentY + Prt.unit * 0.8
                ' After the single structure-joint sub-item e is 1, so a following special-manhole
                ' item becomes d－2.
                e = e + 1
                b = "　" + Trim(Str(d)) + "－1 構造物との取付部　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
            End If

            ' This test does not depend on KozoFlag, and the item is numbered under the current
            ' value of d. Example: with liquefaction (including the countermeasures section),
            ' bends and structure joints enabled, d reaches 4, giving "4．構造物との取付部", "4－1" and then
            ' "4－2" here. With KozoFlag off, the item takes the number of whichever heading was
            ' printed last, with sub-number 1.
            If ManFlag = 1 Then
                CurrentY = CurrentY + Prt.unit * 0.8
                b = "　" + Trim(Str(d)) + "－" + Trim(Str(e + 1)) + " 特殊人孔との取付部　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
            End If

            '流動化チェック
            If RyudoFlag = 1 Then
                d = d + 1
                CurrentY = CurrentY + Prt.unit * 0.8
                b = Trim(Str(d)) + "．流動化　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                CurrentY = CurrentY + Prt.unit * 0.8
                b = "　" + Trim(Str(d)) + "－1 流動化による地盤の永久ひずみ　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                ' The first flow sub-item is always printed, so e is set to 1 before the optional
                ' direction entries.
                e = 1
                '配管方向に対して流動化が平行の場合
                If Zai.R_h = 1 Then
                    e = e + 1
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　" + Trim(Str(d)) + "－2 管路に平行に流動化が生じる場合　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                End If
                ' The perpendicular-flow entry takes e + 1. It is d－3 when the parallel entry was
                ' printed and d－2 when it was not.
                If Zai.R_v = 1 Then
                    CurrentY = CurrentY + Prt.unit * 0.6
                    b = "　" + Trim(Str(d)) + "－" + Trim(Str(e + 1)) + " 管路に直角に流動化が生じる場合　"
                    Lprint(imgPrt, b, drwFont11)
                    LLine(imgPrt, b, drwFont11)
                    b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
                End If
            End If

            '地盤急変部
            If TibanFlag = 1 Then
                d = d + 1
                CurrentY = CurrentY + Prt.unit * 0.8
                b = Trim(Str(d)) + "．地盤の急変部　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                CurrentY = CurrentY
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)

                CurrentY = CurrentY + Prt.unit * 0.8
                b = "　" + Trim(Str(d)) + "－1 表層地盤の固有周期Ｔsの算定　"
                Lprint(imgPrt, b, drwFont11)
                LLine(imgPrt, b, drwFont11)
                b = "  " : Lprint(imgPrt, b, drwFont11, 17.7)
            End If
        End With
        ' The pen is released here. The Graphics object belongs to g_p or g_f and is left open for
        ' the caller.
        g.Dispose()
    End Sub
End Module
