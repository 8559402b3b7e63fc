' Draws two pages of the box culvert seismic design report onto the graphics surface chosen by
' imgPrt: g_p when it is "Printer", otherwise g_f. Both methods lay out text by moving the shared
' CurrentY cursor between calls to Lprint, Cprint and LineLen2. Each method starts from whatever
' CurrentY holds and leaves it further down, so the order of calls sets where each block lands.
' Print_Inro writes fixed explanations and formula templates. Print_9P_Inro prints the strain
' formulas with values taken from T_data and Inro, and adds a level 2 block only when
' Define.LevelFlag is 2.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Drawing.Printing

Partial Module Print00

    '印刷縦線位置
    '間隔固定のものに使用

    '印刷標準フォント

#Region "１－３．適用範囲とＩＢボックスカルバート継手部の検討"
    '   目的：適用範囲とＩＢボックスカルバートの検討の記述。
    '   作成：2007.01.16
    Public Sub Print_Inro(ByVal imgPrt As String)
        Dim FontWidth As Double
        Dim FontHeight As Double
        Dim prtStr As String
        Dim Vobj As Object
        Dim NextX As Double
        '-----------------------------------------------------------------------------

        Dim p1 As New Pen(Brushes.Black)
        '文字列を描画する

        If imgPrt = "Printer" Then
            ' Option Compare Text makes this comparison case-insensitive, so "printer" also
            ' selects g_p; any other string, including an empty one, falls through to g_f.
            Vobj = g_p
        Else
            Vobj = g_f
        End If
        ''変数を宣言する
        Dim grx As Object
        ' Vobj is declared As Object, so Graphics is resolved at run time; g_p and g_f only need
        ' to expose a Graphics member that has MeasureString.
        grx = Vobj.Graphics

        '文字列の幅と高さを測定する
        Dim size As New SizeF(0, 0)

        ' FontHeight is the height of one full-width character in drwFont12. The formula lines
        ' below use it instead of Define.Prt.unit, so their raised and lowered parts scale with
        ' the font.
        size = grx.MeasureString("あ", drwFont12)
        FontWidth = size.Width
        FontHeight = size.Height

        prtStr = "ＩＢボックスカルバート縦方向耐震設計書"

        Call Lprint(imgPrt, prtStr, drwFont18, 2.5)
        ' Each print call draws at the current CurrentY, and the code then moves the cursor down
        ' itself. Gaps are multiples of Define.Prt.unit: 2 after the title, 1 after headings and
        ' 0.6 between lines inside a paragraph.
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 2)


        prtStr = "1.適用範囲"
        Call Lprint(imgPrt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit)

        prtStr = "① 液状化地盤でない現場状況"
        Call Lprint(imgPrt, prtStr, drwFont12, 2)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

        prtStr = "② 非液状化の傾斜地盤の永久ひずみが生じない現場状況"
        Call Lprint(imgPrt, prtStr, drwFont12, 2)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

        prtStr = "③ 地盤沈下が生じない現場状況"
        Call Lprint(imgPrt, prtStr, drwFont12, 2)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

        ' This sentence continues on the next printed line because it is split across two Lprint
        ' calls; Lprint is given no wrapping width here.
        prtStr = "上記の現場状況において、地震動によるＩＢ可とうボックスカルバートの継手部の"
        Call Lprint(imgPrt, prtStr, drwFont12, 2)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

        prtStr = "検討を以下行う。"
        Call Lprint(imgPrt, prtStr, drwFont12, 2)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 2)


        prtStr = "2.ＩＢボックスカルバート継手部の検討"
        Call Lprint(imgPrt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit)

        prtStr = " 2-1 地震動による抜出し量"
        Call Lprint(imgPrt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit)

        prtStr = "δ＝εgd・Ｂ×10"
        ' Cprint hands back in NextX the x position that the next call uses, so the superscript 3
        ' is placed right after the formula text however wide the font draws it.
        Call Cprint(imgPrt, prtStr, drwFont12, 4, NextX)
        ' CurrentY moves up 0.2 FontHeight for the smaller drwFont9 exponent and moves back down
        ' by the same amount afterward, leaving the baseline unchanged.
        CurrentY = CurrentY - CDbl(FontHeight * 0.2)
        prtStr = "3"
        Call Cprint(imgPrt, prtStr, drwFont9, NextX, NextX)
        CurrentY = CurrentY + CDbl(FontHeight * 0.2)

        CurrentY = CurrentY + CDbl(Define.Prt.unit)
        prtStr = "ここに、   δ；抜出し量 (mm)"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
        prtStr = "　　　　 εgd；地震動により地盤に生じるひずみ"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(Define.Prt.unit)
        prtStr = "ここで、εgd＝"
        Call Cprint(imgPrt, prtStr, drwFont12, 4.5, NextX)
        ' Stacked fraction at NextX: LineLen2 runs with a length of 0.7. The numerator π then goes
        ' 0.4 unit higher, the denominator Ｌ 0.8 unit lower, and the cursor comes back up 0.4. Net
        ' change is 0, so ・Ｕh(Ｚ) sits on the baseline of εgd＝.
        Call LineLen2(imgPrt, prtStr, drwFont12, NextX, 0.7)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.4)
        prtStr = "π"
        Call Lprint(imgPrt, prtStr, drwFont12, NextX + 0.1)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
        prtStr = "Ｌ"
        Call Lprint(imgPrt, prtStr, drwFont12, NextX + 0.1)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.4)
        prtStr = "・Ｕh(Ｚ)"
        Call Cprint(imgPrt, prtStr, drwFont12, NextX + 0.7, NextX)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 1)
        prtStr = "　　　　   Ｌ；地盤振動の波長 (m)"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
        prtStr = "　　　Ｕh(Ｚ)；地盤の変位振幅（m）"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
        prtStr = "　　　　   Ｂ；製品有効長 (m)"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 2)

        prtStr = " 2-2 地震動による屈曲角"
        Call Lprint(imgPrt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 1)

        prtStr = "θ＝("
        Call Cprint(imgPrt, prtStr, drwFont12, 4, NextX)
        ' The bracketed fraction uses fixed x positions: 5.3 for the rule and numerator, and 5.5
        ' for Ｔs. These depend on how wide "θ＝(" draws at x 4.
        Call LineLen2(imgPrt, prtStr, drwFont12, 5.3, 1.1)
        ' The numerator goes up 0.6 FontHeight and the denominator down 1.2 from there. The cursor
        ' then returns up 0.6, so ")" at x 6.5 lines up with "θ＝(".
        CurrentY = CurrentY - CDbl(FontHeight * 0.6)

        prtStr = "2・π"
        Call Lprint(imgPrt, prtStr, drwFont12, 5.3)
        CurrentY = CurrentY + CDbl(FontHeight * 1.2)

        prtStr = "Ｔs"
        Call Lprint(imgPrt, prtStr, drwFont12, 5.5)
        CurrentY = CurrentY - CDbl(FontHeight * 0.6)

        prtStr = ")"
        Call Cprint(imgPrt, prtStr, drwFont12, 6.5, NextX)
        CurrentY = CurrentY - CDbl(FontHeight * 0.2)

        prtStr = "2"
        Call Cprint(imgPrt, prtStr, drwFont9, NextX, NextX)
        CurrentY = CurrentY + CDbl(FontHeight * 0.2)
        prtStr = "・"
        Call Cprint(imgPrt, prtStr, drwFont12, NextX, NextX)
        ' NextX is moved by hand here: 0.3 after the dot to start the second fraction, then 1.6
        ' (the length of its rule) so "・Ｂ" starts after it.
        NextX = NextX + 0.3
        prtStr = "・"
        Call LineLen2(imgPrt, prtStr, drwFont12, NextX, 1.6)
        NextX = NextX + 1.6
        ' CurrentY offsets from the baseline in FontHeight, traced step by step: −0.6 for Ｕh(Ｚ),
        ' +0.6 for Ｖ, +0.8 for the DS subscript, then +0.6 and +0.4 for the exponent, and −0.2
        ' when "・Ｂ" is drawn.
        CurrentY = CurrentY - CDbl(FontHeight * 0.6)

        prtStr = "Ｕh(Ｚ)"
        Call Lprint(imgPrt, prtStr, drwFont12, 8.1)
        CurrentY = CurrentY + CDbl(FontHeight * 1.2)
        prtStr = "Ｖ"
        Call Lprint(imgPrt, prtStr, drwFont12, 8.3)
        CurrentY = CurrentY + CDbl(FontHeight * 0.2)
        prtStr = "DS"
        Call Lprint(imgPrt, prtStr, drwFont9, 8.8)
        CurrentY = CurrentY - CDbl(FontHeight * 0.2)
        prtStr = "2"
        Call Lprint(imgPrt, prtStr, drwFont9, 9.2)
        CurrentY = CurrentY - CDbl(FontHeight * 0.2)
        CurrentY = CurrentY - CDbl(FontHeight * 0.6)
        prtStr = "・Ｂ"
        Call Lprint(imgPrt, prtStr, drwFont12, NextX)
        CurrentY = CurrentY - CDbl(FontHeight * 0.6)
        CurrentY = CurrentY + CDbl(FontHeight * 1.2)
        CurrentY = CurrentY + CDbl(FontHeight * 2)

        prtStr = "ここに、   θ；継ぎ手部の屈曲角 (rad)"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        ' The legend under θ steps 1.3 FontHeight per line, while the legend above steps in
        ' Define.Prt.unit. Changing the font size therefore changes only this spacing.
        CurrentY = CurrentY + CDbl(FontHeight * 1.3)
        prtStr = "　　　　  Ｔs；地盤の固有周期（sec）"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(FontHeight * 1.3)
        prtStr = "　　　Ｕh(Ｚ)；地盤の変位振幅（m）"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)
        CurrentY = CurrentY + CDbl(FontHeight * 1.3)
        prtStr = "　　　　   Ｂ；製品有効長 (m)"
        Call Lprint(imgPrt, prtStr, drwFont12, 4)

        ' p1 is released here, after the last drawing call in this method.
        grx = Nothing
        p1.Dispose()
    End Sub
#End Region

#Region "１－３．地盤に生じるひずみの算定"
    '   目的：地盤に生じるひずみの算定。
    '   作成：2007.01.16
    Public Sub Print_9P_Inro(ByRef imgprt As String)
        Dim FontHeight As Double
        Dim prtStr As String
        Dim Vobj As Object
        Dim x_M As Short
        Dim NextX As Double
        '-----------------------------------------------------------------------------

        '文字列を描画する

        If imgprt = "Printer" Then
            ' The surface is chosen the same way as in Print_Inro, including the case-insensitive
            ' match.
            Vobj = g_p
        Else
            Vobj = g_f
        End If

        '変数を宣言する
        Dim grx As Object
        grx = Vobj.Graphics

        prtStr = "6.地盤に生じるひずみの算定"
        Call Lprint(imgprt, prtStr, drwFont13)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

        prtStr = " 6-1 レベル１地震動"
        Call Lprint(imgprt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)


        ' x_M is the index into T_data.Uh, T_data.Uv, Inro.εgdh and Inro.εgdv. It is 0 for the
        ' level 1 block and 1 for the level 2 block.
        x_M = 0
        prtStr = "   (1) 水平方向"
        Call Lprint(imgprt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

        prtStr = "εgdh ＝ "
        Call Lprint(imgprt, prtStr, drwFont12, 4)
        ' In the level 1 block the fraction sits at a fixed x of 6, with the numerator 0.3 unit
        ' higher and the denominator 0.6 lower. After the −0.2 step, ・Ｕh(Ｚ) is drawn 0.1 unit
        ' below the label line.
        Call LineLen2(imgprt, "εgdh ＝ ", drwFont12, 6, 0.7)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.3)
        prtStr = "π"
        Call Lprint(imgprt, prtStr, drwFont12, 6.1)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
        prtStr = "Ｌ"
        Call Lprint(imgprt, prtStr, drwFont12, 6.1)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.2)
        prtStr = "・Ｕh(Ｚ)"
        Call Lprint(imgprt, prtStr, drwFont12, 6.7)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
        ' This substitution line only shows the inputs as formatted by DataFMT. The result printed
        ' two lines later is read from Inro.εgdh and is not computed from them, so Inro must
        ' already hold the values for this x_M.
        prtStr = "　    ＝ π／" + DataFMT(T_data.L_dash, 1, 5, 5) + _
                              "×" + DataFMT(T_data.Uh(x_M), 4, 6, 5)
        Call Lprint(imgprt, prtStr, drwFont12, 4)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
        prtStr = "　    ＝ " + DataFMT(Inro.εgdh(x_M), 6, 8, 5)
        Call Lprint(imgprt, prtStr, drwFont12, 4)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

        prtStr = "   (2) 鉛直方向"
        Call Lprint(imgprt, prtStr, drwFont12)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

        prtStr = "εgdv ＝ "
        Call Lprint(imgprt, prtStr, drwFont12, 4)
        Call LineLen2(imgprt, "εgdv ＝ ", drwFont12, 6, 0.7)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.3)
        prtStr = "π"
        Call Lprint(imgprt, prtStr, drwFont12, 6.1)
        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
        prtStr = "Ｌ"
        Call Lprint(imgprt, prtStr, drwFont12, 6.1)
        CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.2)
        prtStr = "・Ｕv(Ｚ)"
        Call Lprint(imgprt, prtStr, drwFont12, 6.7)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
        prtStr = "　    ＝ π／" + DataFMT(T_data.L_dash, 1, 5, 5) + _
                              "×" + DataFMT(T_data.Uv(x_M), 4, 6, 5)
        Call Lprint(imgprt, prtStr, drwFont12, 4)

        CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
        prtStr = "　    ＝ " + DataFMT(Inro.εgdv(x_M), 6, 8, 5)
        Call Lprint(imgprt, prtStr, drwFont12, 4)
        ' The level 2 heading and both of its formulas print only when LevelFlag is exactly 2. For
        ' any other value the method ends after the level 1 vertical strain.
        If (Define.LevelFlag = 2) Then
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
            prtStr = " 6-2 レベル２地震動"
            Call Lprint(imgprt, prtStr, drwFont12)
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)

            x_M = 1
            prtStr = "   (1) 水平方向"
            Call Lprint(imgprt, prtStr, drwFont12)
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

            prtStr = "εgd2h ＝ "
            ' The level 2 labels "εgd2h ＝ " are wider, so the fraction position comes from NextX
            ' returned by Cprint instead of the fixed x of 6 used in level 1.
            Call Cprint(imgprt, prtStr, drwFont12, 4, NextX)
            Call LineLen2(imgprt, "εgd2h ＝ ", drwFont12, NextX, 0.7)
            CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.3)
            prtStr = "π"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.1)
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
            prtStr = "Ｌ"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.1)
            CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.2)
            prtStr = "・Ｕh2(Ｚ)"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.7)

            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
            prtStr = "　    ＝ π／" + DataFMT(T_data.L_dash, 1, 5, 5) + _
                                  "×" + DataFMT(T_data.Uh(x_M), 4, 6, 5)
            ' The level 2 value lines use x 4.2 rather than the 4 used in level 1.
            Call Lprint(imgprt, prtStr, drwFont12, 4.2)

            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
            prtStr = "　    ＝ " + DataFMT(Inro.εgdh(x_M), 6, 8, 5)
            Call Lprint(imgprt, prtStr, drwFont12, 4.2)

            CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

            prtStr = "   (2) 鉛直方向"
            Call Lprint(imgprt, prtStr, drwFont12)
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 1.2)

            prtStr = "εgd2v ＝ "
            Call Cprint(imgprt, prtStr, drwFont12, 4, NextX)
            Call LineLen2(imgprt, "εgd2v ＝ ", drwFont12, NextX, 0.7)
            CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.3)
            prtStr = "π"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.1)
            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.6)
            prtStr = "Ｌ"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.1)
            CurrentY = CurrentY - CDbl(Define.Prt.unit * 0.2)
            prtStr = "・Ｕv(Ｚ)"
            Call Lprint(imgprt, prtStr, drwFont12, NextX + 0.7)

            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
            prtStr = "　    ＝ π／" + DataFMT(T_data.L_dash, 1, 5, 5) + _
                                  "×" + DataFMT(T_data.Uv(x_M), 4, 6, 5)
            Call Lprint(imgprt, prtStr, drwFont12, 4.2)

            CurrentY = CurrentY + CDbl(Define.Prt.unit * 0.8)
            prtStr = "　    ＝ " + DataFMT(Inro.εgdv(x_M), 6, 8, 5)
            Call Lprint(imgprt, prtStr, drwFont12, 4.2)
        End If

        ' grx only drops its reference to the surface's Graphics here. The Graphics object itself
        ' stays with g_p or g_f.
        grx = Nothing
    End Sub
#End Region

End Module
