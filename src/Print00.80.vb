' Draws fixed explanatory text for a liquefaction check: the overburden-pressure definitions, the
' fines-content correction factors for the N value, the corrected N value and, depending on
' LevelFlag, the cyclic triaxial strength ratio and the ground-motion factor. Print_L2P_1 picks a
' graphics target from g_p or g_f and measures one full-width character to get a line unit. It
' then emits each line through Lprint, Cprint and Psisu while stepping the shared CurrentY down
' the page. Option Compare Text makes the "Printer" test case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00

    ''' <summary>
    ''' imgprt selects the target: "Printer" draws to g_p, any other value to g_f. CurrentY is
    ''' module state shared with the print helpers; on return it has been advanced past the last
    ''' line drawn, so the caller continues below it.
    ''' </summary>
    Public Sub Print_L2P_1(ByRef imgprt As String)

        Dim MojisuX As Object
        ' MojisuY holds the drwFont12 height of "あ"; every vertical step below is a multiple of
        ' it, e.g. 1.2 between lines of a block and 2 between blocks.
        Dim MojisuY As Object
        Dim prtArgs As Object

        Dim GYpen As New Pen(Brushes.Black)
        Dim p_Size As SizeF
        ' depth is never assigned in this method, so it starts at 0. It is passed to Cprint as the
        ' column of every continuation fragment and as its last argument, while the first fragment
        ' of each formula gets a fixed column such as 3 or 4.
        Dim depth As Double
        ' g and prtArgs are typed Object, so .Graphics and MeasureString are late-bound, which
        ' Option Strict Off permits.
        Dim g As Object
        p_Size = New SizeF() 'VER.01.20.7-.2

        If imgprt = "Printer" Then 'VER.01.20.10-.8 2015/03/15 付加修正 「帳票編集」から のとき CurrentY の値が前段と異なる。
            prtArgs = g_p
        Else
            prtArgs = g_f
        End If
        g = prtArgs.Graphics

        ' Measuring a full-width Japanese character gives one text-line unit for this font on this
        ' target, so spacing scales with the output device rather than using fixed coordinates.
        p_Size = g.MeasureString("あ", drwFont12) 'VER.01.20.7-.2 'あ
        MojisuX = p_Size.Width 'VER.01.20.7-.2
        MojisuY = p_Size.Height 'VER.01.20.7-.2

        '' 木杭　最大推力の計算  ''
        If LevelFlag = 2 Then


            '' １－５　上載圧の算定  ''
            Call Lprint(imgprt, " 1-5 上載圧、有効上載圧の算定", drwFont12, 1) 'VER.01.20.7-.2
            ' The overburden section 1-5 is printed only when LevelFlag = 2; other flags start at
            ' the fines-content section, numbered 1-4.
            CurrentY = CurrentY + MojisuY * 2

            Call Cprint(imgprt, "συ＝γ", drwFont12, 3, depth) 'VER.01.20.7-.2
            ' Subscripts are drawn by dropping 0.3 of a line, printing in drwFont9 and raising
            ' back. If MojisuY is 20, "i1" sits 6 units lower. Each drop must be undone before the
            ' next fragment, or every later line drifts.
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i1", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Cprint(imgprt, "ｈw＋γ", drwFont12, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i2", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Cprint(imgprt, "（Ｘ－ｈw）", drwFont12, depth, depth) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 2
            Call Cprint(imgprt, "συ'＝γ", drwFont12, 3, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i1", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Cprint(imgprt, "ｈw＋γ'", drwFont12, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i2", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Cprint(imgprt, "（Ｘ－ｈw）", drwFont12, depth, depth) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 2
            Call Lprint(imgprt, "ここに συ", drwFont12, 3) 'VER.01.20.7-.2
            Call Psisu(imgprt, "；全上載圧　 (N/mm^2)", drwFont12, 6) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 1.2
            Call Lprint(imgprt, "　　　 συ'", drwFont12, 3) 'VER.01.20.7-.2
            Call Psisu(imgprt, "；有効上載圧 (N/mm^2)", drwFont12, 6) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 1.2
            Call Lprint(imgprt, "　　　  Ｘ", drwFont12, 3) 'VER.01.20.7-.2
            Call Lprint(imgprt, "；地表面からの深さ (m)", drwFont12, 6) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 1.2
            Call Lprint(imgprt, "　　　 ｈw", drwFont12, 3)
            Call Lprint(imgprt, "；地下水位の深さ (m)", drwFont12, 6)

            CurrentY = CurrentY + MojisuY * 1.2
            Call Cprint(imgprt, "　　　 γ", drwFont12, 3, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i1", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Psisu(imgprt, "；地下水位面より浅い位置での土の単位体積重量(kN/m^3)", drwFont12, 6) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 1.2
            Call Cprint(imgprt, "　　　 γ", drwFont12, 3, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i2", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY
            Call Psisu(imgprt, "；地下水位面より深い位置での土の単位体積重量(kN/m^3)", drwFont12, 6) 'VER.01.20.7-.2

            CurrentY = CurrentY + 1.2 * MojisuY
            Call Cprint(imgprt, "　　　γ'", drwFont12, 3, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + 0.3 * MojisuY
            Call Cprint(imgprt, "i2", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - 0.3 * MojisuY 'VER.01.20.7-.2
            Call Psisu(imgprt, "；地下水位面より深い位置での土の有効単位体積重量(kN/m^3)", drwFont12, 6) 'VER.01.20.7-.2

            ' A four-line gap separates the overburden block from the fines-content heading that
            ' follows.
            CurrentY = CurrentY + MojisuY * 4

        End If


        '' １－６　細粒分含有率によるＮ値の補正係数の算定（砂質土の場合のみ）  ''
        If LevelFlag = 2 Then   '' 木杭の最大推力  Flag=2  ''
            ' Section numbers shift with LevelFlag: 1-6 and 1-7 for flag 2, otherwise 1-4 and 1-5,
            ' keeping the sequence continuous whether or not the overburden section was printed.
            Call Lprint(imgprt, " 1-6 細粒分含有率によるＮ値の補正係数の算定（砂質土の場合のみ）", drwFont12, 1) 'VER.01.20.7-.2
        Else
            Call Lprint(imgprt, " 1-4 細粒分含有率によるＮ値の補正係数の算定（砂質土の場合のみ）", drwFont12, 1) 'VER.01.20.7-.2
        End If

        CurrentY = CurrentY + MojisuY * 2
        ' Column 3 holds the symbol, 4 the formula and 8 the FC range. For example, FC = 30 falls
        ' in the middle range: c1 = (30+40)/50 = 1.4 and c2 = (30−10)/18 ≈ 1.11.
        Call Lprint(imgprt, "ｃ1", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝ 1", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "（ 0％≦ FC ＜10％）", drwFont12, 8) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "ｃ1", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝（FC＋40）／50", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "（10％≦ FC＜ 60％）", drwFont12, 8) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "ｃ1", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝FC／20－1", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "（60％≦ FC）", drwFont12, 8) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2
        Call Lprint(imgprt, "ｃ2", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝ 0", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "（ 0％≦ FC ＜10％）", drwFont12, 8) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "ｃ2", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝（FC－10）／18", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "（10％≦ FC）", drwFont12, 8) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2
        Call Lprint(imgprt, "ここに  FC", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；細粒分含有率（％）", drwFont12, 6) 'VER.01.20.7-.2
        ' A step of 1.0 instead of 1.2 keeps this parenthetical visually attached to the FC
        ' definition above it.
        CurrentY = CurrentY + MojisuY * 1.0
        Call Lprint(imgprt, "　（粒径75μm以下の土粒子の通過質量百分率）", drwFont12, 6) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2
        Call Lprint(imgprt, "　　　ｃ1,ｃ2", drwFont12, 3) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；細粒分含有率によるＮ値の補正係数", drwFont12, 6) 'VER.01.20.7-.2

        '' １－７　補正Ｎ値の算定  ''
        CurrentY = CurrentY + MojisuY * 3
        If LevelFlag = 2 Then   '' 木杭の最大推力  Flag=2  ''
            Call Lprint(imgprt, " 1-7 補正Ｎ値の算定", drwFont12, 1) 'VER.01.20.7-.2
        Else
            Call Lprint(imgprt, " 1-5 補正Ｎ値の算定", drwFont12, 1) 'VER.01.20.7-.2
        End If
        'VER.01.20.7-.2
        CurrentY = CurrentY + MojisuY * 2
        Call Lprint(imgprt, "Ｎ1", drwFont12, 4) 'VER.01.20.7-.2
        ' As written, with συ' = 30 the factor is 170/100, so N1 = 1.7·N.
        Call Lprint(imgprt, "＝ 170・Ｎ／（συ'＋70）", drwFont12, 5) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2
        Call Lprint(imgprt, "＜砂質土の場合＞", drwFont12, 3) 'VER.01.20.7-.2
        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "Ｎa", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝ｃ1・Ｎ1＋ｃ2", drwFont12, 5) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2 
        Call Lprint(imgprt, "＜礫質土の場合＞", drwFont12, 3) 'VER.01.20.7-.2
        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "Ｎa", drwFont12, 4) 'VER.01.20.7-.2
        Call Lprint(imgprt, "＝｛1－0.36･log10（Ｄ50／2）｝・Ｎ1", drwFont12, 5) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2
        ' The definitions here use columns 6 and 9 rather than 3 and 6, indenting them under the
        ' Na formulas.
        Call Lprint(imgprt, "ここに  Ｄ50", drwFont12, 6) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；平均粒径(mm)", drwFont12, 9) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "　　　  Ｎ", drwFont12, 6) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；標準貫入試験から得られるＮ値", drwFont12, 9) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "　　　  Ｎ1", drwFont12, 6) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；有効上載圧 100kN/㎡ 相当に換算したＮ値", drwFont12, 9) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 1.2
        Call Lprint(imgprt, "　　　  Ｎa", drwFont12, 6) 'VER.01.20.7-.2
        Call Lprint(imgprt, "；粒度の影響を考慮した補正Ｎ値", drwFont12, 9) 'VER.01.20.7-.2

        CurrentY = CurrentY + MojisuY * 2

        '' １－８　繰返し三軸強度比の算定 Ｒｌ  ''
        If LevelFlag = 1 Then '  建物高さ 20 以下の場合  ''
            ' Sections 1-6 and 1-7 are printed only for LevelFlag = 1. With LevelFlag = 2 or any
            ' other value, output ends after the N-value definitions and the two-line gap above.
            Call Lprint(imgprt, " 1-6 繰返し三軸強度比の算定", drwFont12, 1) 'VER.01.20.7-.2
            CurrentY = CurrentY + MojisuY * 2
            Call Lprint(imgprt, "ＲL", drwFont12, 3) 'VER.01.20.7-.2
            Call Lprint(imgprt, "＝ 0.0882√（Ｎa／1.7）", drwFont12, 4) 'VER.01.20.7-.2
            ' The range condition goes at column 15.5 so it clears the longer second RL formula on
            ' the next line.
            Call Lprint(imgprt, "（Ｎa＜ 14）", drwFont12, 15.5) 'VER.01.20.7-.2

            CurrentY = CurrentY + MojisuY * 1.2
            Call Lprint(imgprt, "ＲL", drwFont12, 3) 'VER.01.20.7-.2
            Call Cprint(imgprt, "＝ 0.0882√（Ｎa／1.7）＋1.6×10", drwFont12, 4, depth) 'VER.01.20.7-.2
            ' Superscripts use a smaller 0.1-line raise in drwFont9, so "-6" and "4.5" read as the
            ' exponents of 10 and (Na−14). Each raise is reversed immediately to return to the
            ' baseline.
            CurrentY = CurrentY - MojisuY * 0.1
            Call Cprint(imgprt, "-6", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + MojisuY * 0.1
            Call Cprint(imgprt, "・（Ｎa－14）", drwFont12, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY - MojisuY * 0.1
            Call Cprint(imgprt, "4.5", drwFont9, depth, depth) 'VER.01.20.7-.2
            CurrentY = CurrentY + MojisuY * 0.1
            ' Placing the condition at the same column 15.5 aligns it with the first RL line.
            Call Lprint(imgprt, "（14 ≦Ｎa）", drwFont12, 15.5) 'VER.01.20.7-.2

            '' １－９　地震動特性による補正係数の算定 Ｃｗ  ''
            CurrentY = CurrentY + MojisuY * 2
            Call Lprint(imgprt, " 1-7 地震動特性による補正係数の算定", drwFont12, 1) 'VER.01.20.7-.2
            CurrentY = CurrentY + MojisuY * 2
            Call Lprint(imgprt, "Ｃw", drwFont12, 4) 'VER.01.20.7-.2
            ' Cw is printed as the constant 1.0.
            Call Lprint(imgprt, "＝ 1.0", drwFont12, 5) 'VER.01.20.7-.2
            CurrentY = CurrentY + MojisuY * 2
        End If

        ' Clearing g drops this method's reference to the target's Graphics object.
        g = Nothing
        GYpen.Dispose()
    End Sub

End Module
