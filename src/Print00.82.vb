' Prints two fixed text sections of a liquefaction-check report, drawing on g_p when imgprt is
' "Printer" and on g_f otherwise. Each routine measures one full-width character in drwFont12 and
' uses its height as the line unit. The shared CurrentY moves down 2 units after headings and 1.2
' units between lines, so each call continues from wherever the previous output left CurrentY.
' LevelFlag = 2 adds the cyclic triaxial strength and ground-motion correction sections and pushes
' later section numbers up by two. Print_L4P prints only a heading and leaves the body to
' Print_9H.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module Print00

    ''' <summary>
    ''' Writes sections 1-8 to 1-10, or only 1-8 when LevelFlag is not 2. It ends with a 2-unit gap
    ''' so the next section starts clear of the last definition line.
    ''' </summary>
    Public Sub Print_L3P(ByRef imgprt As String)

        Dim wPrinterp As Object
        Dim Denka As System.Drawing.Pen
        Dim w_wx As Object
        Dim w_wy As Object
        Dim ssize As System.Drawing.SizeF
        Denka = New System.Drawing.Pen(System.Drawing.Brushes.Black)
        ssize = New System.Drawing.SizeF

        ' Under Option Compare Text this comparison ignores case, so "printer" also selects g_p.
        If (imgprt = "Printer") Then
            wPrinterp = g_p
        Else
            wPrinterp = g_f
        End If
        Dim wNAk As Double

        With wPrinterp.Graphics
            ' Only the height of this glyph is used. If it measures 20 units, a heading gap is 40,
            ' a line step is 24 and a script offset is 2.
            ssize = .MeasureString("あ", drwFont12)
            w_wx = ssize.Width
            w_wy = ssize.Height
        End With

        ' The RL and Cw sections exist only for this level, which is why the later section numbers
        ' and the extra "(1)/(2)" headings also depend on it.
        If LevelFlag = 2 Then
            '1-8 繰返し三軸強度比の算定
            Lprint(imgprt, " 1-8 繰返し三軸強度比の算定", drwFont12)
            CurrentY = CurrentY + (w_wy * 2)

            'ＲL
            Lprint(imgprt, "ＲL", drwFont12, 3)
            ' CurrentY is not advanced between these calls, so the formula and its range condition
            ' share one row, placed at the different column arguments.
            Lprint(imgprt, "＝ 0.0882√（Ｎa／1.7）", drwFont12, 4)
            Lprint(imgprt, "（Ｎa＜ 14）", drwFont12, 15.5)
            CurrentY = CurrentY + (w_wy * 1.2)

            'ＲL
            Lprint(imgprt, "ＲL", drwFont12, 3)
            Cprint(imgprt, "＝ 0.0882√（Ｎa／1.7）＋1.6×10", drwFont12, 4, wNAk)
            ' CurrentY is raised by 0.1 unit for each small drwFont9 piece and restored right
            ' after it. The net change is zero, so the closing condition at 15.5 lands on the
            ' formula's baseline.
            CurrentY = CurrentY - (w_wy * 0.1)
            Cprint(imgprt, "-6", drwFont9, wNAk, wNAk)
            CurrentY = CurrentY + (w_wy * 0.1)
            Cprint(imgprt, "・（Ｎa－14）", drwFont12, wNAk, wNAk)
            CurrentY = CurrentY - (w_wy * 0.1)
            Cprint(imgprt, "4.5", drwFont9, wNAk, wNAk)
            CurrentY = CurrentY + (w_wy * 0.1)
            Lprint(imgprt, "（14 ≦Ｎa）", drwFont12, 15.5)
            CurrentY = CurrentY + (w_wy * 2)

            '1-9 地震動特性による補正係数の算定
            Lprint(imgprt, " 1-9 地震動特性による補正係数の算定", drwFont12)
            CurrentY = CurrentY + (w_wy * 2)

            'レベル１地震動の場合
            'Cw
            Lprint(imgprt, "（レベル１の地震動の場合）", drwFont12, 3)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "Ｃw", drwFont12, 4)
            Lprint(imgprt, "＝ 1.0", drwFont12, 5)
            CurrentY = CurrentY + (w_wy * 2)

            'レベル２地震動の場合
            'Cw
            Lprint(imgprt, "（レベル２の地震動の場合）", drwFont12, 3)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "Ｃw", drwFont12, 4)
            Lprint(imgprt, "＝ 1.0", drwFont12, 5)
            'Cw
            Lprint(imgprt, "（ＲL≦0.1）", drwFont12, 10)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "Ｃw", drwFont12, 4)
            Lprint(imgprt, "＝ 3.3ＲL＋0.67", drwFont12, 5)
            Lprint(imgprt, "（0.1＜ＲL≦0.4）", drwFont12, 10)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "Ｃw", drwFont12, 4)
            Lprint(imgprt, "＝ 2.0", drwFont12, 5)
            Lprint(imgprt, "（0.4＜ＲL）", drwFont12, 10)

            CurrentY = CurrentY + (w_wy * 2)
        End If

        'ＦLの計算
        If (LevelFlag = 2) Then
            '1-10 液状化に対する抵抗率の算定
            Lprint(imgprt, " 1-10 液状化に対する抵抗率の算定", drwFont12)
        Else
            '1-8 液状化に対する抵抗率の算定
            Lprint(imgprt, " 1-8 液状化に対する抵抗率の算定", drwFont12)
        End If
        CurrentY = CurrentY + (w_wy * 2)
        ' The FL ≤ 1.0 rule is printed as fixed text. This routine evaluates no FL value.
        Lprint(imgprt, "　液状化に対する抵抗率ＦLが 1.0以下の土層については、液状化するものとする。", drwFont12, 2)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "ＦL ＞ 1.0　………　液状化しないものと判定される。", drwFont12, 4)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "ＦL ≦ 1.0　………　液状化するものと判定される。", drwFont12, 4)
        CurrentY = CurrentY + (w_wy * 2)

        '液状化する土層に対する措置の例
        If (LevelFlag = 2) Then
            ' When LevelFlag is 2, the backfill measure is labelled as the level 1 case so the
            ' level 2 measures can follow. Otherwise it prints without a label.
            Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + (w_wy * 1.2)
        End If
        Lprint(imgprt, "　液状化時に発生する過剰間隙水圧を速やかに消散させ、管きょ底面に作用する", drwFont12, 2.5)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "揚圧力の低減が期待できる埋戻し材（砕石等）を用いる。", drwFont12, 2.5)
        CurrentY = CurrentY + (w_wy * 1.2)
        If (LevelFlag = 2) Then
            ' The extra 2 units separate the level 2 block from the level 1 text above it.
            CurrentY = CurrentY + (w_wy * 2)
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "　液状化の発生防止策、被害軽減方策等があり、別表１に示すような方法が考え", drwFont12, 2.5)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "られるので、施工現場に適した工法を検討して決定する。また、埋戻し材の液状", drwFont12, 2.5)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "化によって管路が浮上した例もあることから、液状化の恐れのない埋戻し材（改", drwFont12, 2.5)
            CurrentY = CurrentY + (w_wy * 1.2)
            Lprint(imgprt, "良土または砕石等）で埋戻しを行うことが重要である。", drwFont12, 2.5)
            CurrentY = CurrentY + (w_wy * 1.2)
        End If

        CurrentY = CurrentY + (w_wy * 2)

        ' These formulas are printed as text only, with the symbol at column 4 and its definition
        ' at column 5. No quantity is computed here.
        Lprint(imgprt, "ＦL", drwFont12, 4)
        Lprint(imgprt, "＝Ｒ／Ｌ", drwFont12, 5)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "Ｒ", drwFont12, 4)
        Lprint(imgprt, "＝ＣwＲL", drwFont12, 5)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "Ｌ", drwFont12, 4)
        Lprint(imgprt, "＝ｒd・Ｋhc・σv／σ'v", drwFont12, 5)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "ｒd", drwFont12, 4)
        Lprint(imgprt, "＝1.0－0.015Ｘ", drwFont12, 5)
        CurrentY = CurrentY + (w_wy * 2)
        ' The symbol glossary uses columns 6 and 9, indented past the formulas above.
        Lprint(imgprt, "ここに  ＦL", drwFont12, 6)
        Lprint(imgprt, "；液状化に対する抵抗率", drwFont12, 9)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "　　　  Ｒ", drwFont12, 6)
        Lprint(imgprt, "；動的せん断強度比", drwFont12, 9)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "　　　  Ｌ", drwFont12, 6)
        Lprint(imgprt, "；地震時せん断応力比", drwFont12, 9)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "　　　  ｒd", drwFont12, 6)
        Lprint(imgprt, "；地震時せん断応力比の深さ方向の低減係数", drwFont12, 9)
        CurrentY = CurrentY + (w_wy * 1.2)
        Lprint(imgprt, "　　　  Ｘ", drwFont12, 6)
        Lprint(imgprt, "；地表面からの深さ (m)", drwFont12, 9)

        CurrentY = CurrentY + (w_wy * 2)
        Denka.Dispose()
    End Sub
    ''' <summary>
    ''' Prints the heading for the soil-constant reduction section, numbered 1-12 when LevelFlag is
    ''' 2 and 1-10 otherwise.
    ''' </summary>
    Public Sub Print_L4P(ByRef imgprt As String)

        Dim wPrinterp As Object
        Dim Denka As System.Drawing.Pen
        Dim w_wx As Object
        Dim w_wy As Object
        Dim ssize As System.Drawing.SizeF
        Denka = New System.Drawing.Pen(System.Drawing.Brushes.Black)
        ssize = New System.Drawing.SizeF

        If (imgprt = "Printer") Then
            wPrinterp = g_p
        Else
            wPrinterp = g_f
        End If
        With wPrinterp.Graphics
            ssize = .MeasureString("あ", drwFont12)
            w_wx = ssize.Width
            w_wy = ssize.Height
        End With
        If LevelFlag = 2 Then
            Lprint(imgprt, " 1-12 土質定数の低減係数（参考）", drwFont12)
        Else
            Lprint(imgprt, " 1-10 土質定数の低減係数（参考）", drwFont12)
        End If
        CurrentY = CurrentY + (w_wy * 2)

        ' Print_9H is called after the heading gap, so its output starts 2 units below the
        ' heading.
        Call Print_9H(imgprt)
        Denka.Dispose()
    End Sub
End Module
