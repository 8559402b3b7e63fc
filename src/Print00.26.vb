' Lays out the formula section for the joint angular displacement coefficient C_R, either on the
' printer surface or on a second graphics surface. When flag is 0 it prints the horizontal-plane
' variant; any other value prints the vertical-plane one, which differs only in the h/V, β2/β3 and
' α2/α3 labels. All placement goes through the shared CurrentX/CurrentY cursor and the print
' helpers. Vertical steps are multiples of one full-width character's height in drwFont12.
' Subscripts and fraction parts shift CurrentY and then restore a saved baseline, so each row
' leaves the cursor where the next row expects it. Option Compare Text makes the imgprt =
' "Printer" test case-insensitive.
Option Compare Text

Imports hasp_net_windows
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module Print00
    ''' <summary>
    ''' flag selects horizontal (0) or vertical (anything else); flag and imgprt are passed on
    ''' unchanged to the helpers and finally to Print_CR_H.
    ''' </summary>
    Public Sub Print_CR(ByRef flag As Short, ByRef imgprt As String)
        Dim xx
        Dim yy
        Dim YP
        Dim y1 As Short
        Dim XP As Double
        ' Indices 1 to 5 hold the vertices of the radical sign drawn over the β definition.
        Dim dblDeriveX(0 To 5) As Double
        Dim dblY As Object
        Dim dblDeriveY(0 To 5) As Double
        Dim gr
        Dim pen1 As New Drawing.Pen(Brushes.Black)
        Dim arr() As Point
        Dim sz As SizeF
        sz = New SizeF()

        If imgprt = "Printer" Then
            gr = g_p
        Else
            gr = g_f
        End If

        ' One full-width character sets the units: xx for horizontal offsets in the radical, and
        ' yy for every vertical cursor step.
        sz = gr.Graphics.MeasureString("あ", drwFont12)
        xx = sz.Width
        yy = sz.Height

        y1 = 0
        If flag = 0 Then
            Call Cprint(imgprt, "  9-3-2.継手角変位係数：Ｃ", drwFont12, 1, dblY)
            ' Subscript pattern: drop half a line, print R in the smaller font, then lift back so
            ' the following text stays on the main baseline.
            CurrentY = CurrentY + (yy * 0.5)
            ' dblY holds the column left by the previous Cprint call; starting 0.1 earlier tucks
            ' the subscript against the preceding letter.
            Call Cprint(imgprt, "R", drwFont9, dblY - 0.1, dblY)
            CurrentY = CurrentY - (yy * 0.5)
            Call Cprint(imgprt, "算定式", drwFont12, dblY, dblY)

            CurrentY = CurrentY + (yy * 2)
            Call Cprint(imgprt, "   (1) 水平面内の継手角変位係数：Ｃ", drwFont12, 1, dblY)
            CurrentY = CurrentY + (yy * 0.5)
            Call Cprint(imgprt, "R", drwFont9, dblY - 0.1, dblY)
            CurrentY = CurrentY - (yy * 0.5)
            Call Cprint(imgprt, "h 算定式", drwFont12, dblY, dblY)
        Else
            Call Cprint(imgprt, "   (2) 鉛直面内の継手角変位係数：Ｃ", drwFont12, 1, dblY)
            CurrentY = CurrentY + (yy * 0.5)
            Call Cprint(imgprt, "R", drwFont9, dblY - 0.1, dblY)
            CurrentY = CurrentY - (yy * 0.5)
            Call Cprint(imgprt, "V 算定式", drwFont12, dblY, dblY)
        End If
        CurrentY = CurrentY + (yy * 4)
        Call Cprint(imgprt, "Ｃ", drwFont12, 2.5, dblY)
        CurrentY = CurrentY + (yy * 0.5)
        Call Cprint(imgprt, "R", drwFont9, dblY - 0.1, dblY)
        CurrentY = CurrentY - (yy * 0.5)
        If flag = 0 Then
            Call Cprint(imgprt, "h＝", drwFont12, dblY, dblY)
        Else
            Call Cprint(imgprt, "V＝", drwFont12, dblY, dblY)
        End If
        ' YP and XP save the baseline and the start of the fraction so that numerator, denominator
        ' and later terms can each be placed relative to them.
        YP = CurrentY
        XP = CurrentX
        LineLen3(imgprt, "h＝", drwFont12, 3.9, 0.8)
        ' Each fraction puts its numerator 0.6 lines above the baseline and its denominator 1.3
        ' lines below that, which is 0.7 lines under the baseline; both are indented 2 from XP.
        CurrentY = CurrentY - (yy * 0.6)
        CurrentX = XP + 2
        Call Lprint2(imgprt, "h＝", " 2", drwFont12, drwFont12)
        CurrentY = CurrentY + (yy * 1.3)
        CurrentX = XP + 2
        Call Lprint2(imgprt, "h＝", "Ψ5", drwFont12, drwFont12)
        CurrentY = YP
        Call Lprint2(imgprt, "ああ", "･", drwFont12, drwFont12)
        XP = CurrentX
        LineLen3(imgprt, "･", drwFont12, 5.2, 0.8)
        CurrentY = CurrentY - (yy * 0.6)
        CurrentX = XP + 2
        Call Lprint2(imgprt, "･", "γ2", drwFont12, drwFont12)
        CurrentY = CurrentY + (yy * 1.3)
        CurrentX = XP + 2
        If flag = 0 Then
            Call Lprint2(imgprt, "･", "β2", drwFont12, drwFont12)
        Else
            Call Lprint2(imgprt, "･", "β3", drwFont12, drwFont12)
        End If
        CurrentY = YP
        ' The absolute-value bar opens here and closes after −Ψ7, so the bracket reads |Ψ2·cosγ2 +
        ' γ2·Ψ3·sinγ2/β2 − Ψ7|.
        Call Lprint2(imgprt, "ああ", "･|Ψ2･cosγ2＋", drwFont12, drwFont12)
        XP = CurrentX
        LineLen3(imgprt, "･|Ψ2･cosγ2＋", drwFont12, 9.5, 3.3)
        CurrentY = CurrentY - (yy * 0.6)
        CurrentX = XP + 2
        Call Lprint2(imgprt, "･|Ψ2･cosγ2＋", "γ2･Ψ3･sinγ2", drwFont12, drwFont12)
        CurrentY = CurrentY + (yy * 1.3)
        CurrentX = XP + 2
        If flag = 0 Then
            Call Lprint2(imgprt, "･|Ψ2･cosγ2＋", "　　　β2", drwFont12, drwFont12)
        Else
            Call Lprint2(imgprt, "･|Ψ2･cosγ2＋", "　　　β3", drwFont12, drwFont12)
        End If
        CurrentY = YP
        Call Lprint2(imgprt, "あああああああa", "－Ψ7|", drwFont12, drwFont12)
        
        CurrentY = CurrentY + (yy * 4)
        Call Lprint(imgprt, "ここに、", drwFont12, 2)
        YP = CurrentY
        If flag = 0 Then
            Call Lprint(imgprt, "β2＝", drwFont12, 4)
        Else
            Call Lprint(imgprt, "β3＝", drwFont12, 4)
        End If
        'グラフ描画
        dblDeriveX(1) = CurrentX + (2 * xx)
        dblDeriveY(1) = YP + (yy * 0.5)
        dblDeriveX(2) = dblDeriveX(1) + (0.1 * xx)
        dblDeriveY(2) = dblDeriveY(1) + ((-0.1) * yy)
        dblDeriveX(3) = dblDeriveX(2) + (0.3 * xx)
        dblDeriveY(3) = dblDeriveY(2) + (0.9 * yy)
        dblDeriveX(4) = dblDeriveX(3) + (0.3 * xx)
        dblDeriveY(4) = dblDeriveY(3) + ((-2) * yy)
        dblDeriveX(5) = dblDeriveX(4) + (6.1 * xx)
        dblDeriveY(5) = dblDeriveY(4)

        ReDim arr(4)
        ' Point takes integers, so each Double coordinate is rounded to whole units here.
        arr(0) = New Point(dblDeriveX(1), dblDeriveY(1))
        arr(1) = New Point(dblDeriveX(2), dblDeriveY(2))
        arr(2) = New Point(dblDeriveX(3), dblDeriveY(3))
        arr(3) = New Point(dblDeriveX(4), dblDeriveY(4))
        arr(4) = New Point(dblDeriveX(5), dblDeriveY(5))
        ' DrawLines joins consecutive points, so five points give four connected strokes.
        gr.Graphics.DrawLines(pen1, arr)
        pen1.Dispose()
        CurrentY = YP
        Call LineLen2(imgprt, "β2＝", drwFont12, 5.8, 2.8)
        CurrentY = CurrentY - (yy * 0.6)
        ' The small 4 in front of the radical makes it a fourth root.
        Call Lprint(imgprt, "4", drwFont9, 5.2)
        Call Lprint(imgprt, "Ｋ2", drwFont12, 7)
        CurrentY = CurrentY + (yy * 1.5)
        If flag = 0 Then
            Call Lprint(imgprt, "4･Ｅc･Iheq", drwFont12, 6)
        Else
            Call Lprint(imgprt, "4･Ｅc･IVeq", drwFont12, 6)
        End If
        CurrentY = YP
        Call Lprint(imgprt, "･Ｌs", drwFont12, 8.6)
        CurrentY = CurrentY + (yy * 3)
        Call Lprint(imgprt, "γ2＝2･π･Ｌs／Ｌ", drwFont12, 4)
        CurrentY = CurrentY + (yy * 3)
        YP = CurrentY
        If flag = 0 Then
            Call Lprint(imgprt, "α2＝", drwFont12, 4)
        Else
            Call Lprint(imgprt, "α3＝", drwFont12, 4)
        End If

        ' α is a compound fraction: 1 over (1 + ¼·(γ2/β2)^4). The nested ¼ fraction and the
        ' bracket are placed relative to YP1.
        LineLen3(imgprt, "α2＝", drwFont12, 5.2, 3.2)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 7)
        CurrentY = CurrentY + (yy * 2)
        Call Lprint(imgprt, "1＋", drwFont12, 5.2)
        ' YP1 is the baseline of the denominator row. It is restored before the parentheses so
        ' that both parentheses sit on that row.
        Dim YP1 As Double = CurrentY
        LineLen2(imgprt, "1＋", drwFont12, 5.9, 0.6)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 6.1)
        CurrentY = CurrentY + (yy * 1.6)
        Call Lprint(imgprt, "4", drwFont12, 6.1)
        CurrentY = YP1
        Call Lprint(imgprt, "(", drwFont12, 6.6)
        LineLen2(imgprt, "(", drwFont12, 6.9, 1.1)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "γ2", drwFont12, 7)
        CurrentY = CurrentY + (yy * 1.6)
        If flag = 0 Then
            Call Lprint(imgprt, "β2", drwFont12, 7)
        Else
            Call Lprint(imgprt, "β3", drwFont12, 7)
        End If
        CurrentY = YP1
        Call Lprint(imgprt, ")", drwFont12, 8)
        ' YP1 is YP + 1.4 lines, so YP + 0.7 puts the exponent 4 above the denominator row, as a
        ' superscript on the closing parenthesis.
        CurrentY = YP + (yy * 0.7)
        Call Lprint(imgprt, "4", drwFont9, 8.2)
        CurrentY = CurrentY + (yy * 5)
        YP = CurrentY
        ' Ψ2, Ψ3, Ψ5 and Ψ7 share one pattern: a label, a coefficient fraction (1/2 or 1/4) around
        ' the row, then the expression back on the row, with 4 lines between definitions.
        Call Lprint(imgprt, "Ψ2＝", drwFont12, 4)
        LineLen3(imgprt, "Ψ2＝", drwFont12, 5.2, 0.5)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 5.3)
        CurrentY = CurrentY + (yy * 1.5)
        Call Lprint(imgprt, "2", drwFont12, 5.3)
        CurrentY = YP
        If flag = 0 Then
            Call Lprint(imgprt, "（sinβ2･coshβ2＋cosβ2･sinhβ2）", drwFont12, 5.7)
        Else
            Call Lprint(imgprt, "（sinβ3･coshβ3＋cosβ3･sinhβ3）", drwFont12, 5.7)
        End If
        CurrentY = CurrentY + (yy * 4)
        YP = CurrentY
        Call Lprint(imgprt, "Ψ3＝", drwFont12, 4)
        LineLen3(imgprt, "Ψ3＝", drwFont12, 5.2, 0.5)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 5.3)
        CurrentY = CurrentY + (yy * 1.5)
        Call Lprint(imgprt, "2", drwFont12, 5.3)
        CurrentY = YP
        If flag = 0 Then
            Call Lprint(imgprt, "sinβ2･sinhβ2", drwFont12, 5.9)
        Else
            Call Lprint(imgprt, "sinβ3･sinhβ3", drwFont12, 5.9)
        End If
        CurrentY = CurrentY + (yy * 4)
        YP = CurrentY
        Call Lprint(imgprt, "Ψ5＝", drwFont12, 4)
        LineLen3(imgprt, "Ψ5＝", drwFont12, 5.2, 0.5)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 5.3)
        CurrentY = CurrentY + (yy * 1.5)
        Call Lprint(imgprt, "2", drwFont12, 5.3)
        CurrentY = YP
        If flag = 0 Then
            ' Only this expression goes through Psisu rather than Lprint; it is the one that
            ' contains ^ markers.
            Call Psisu(imgprt, "（sinh^2β2－sin^2β2）", drwFont12, 5.6)
        Else
            Call Psisu(imgprt, "（sinh^2β3－sin^2β3）", drwFont12, 5.6)
        End If

        CurrentY = CurrentY + (yy * 4)
        YP = CurrentY
        Call Lprint(imgprt, "Ψ7＝", drwFont12, 4)
        LineLen3(imgprt, "Ψ7＝", drwFont12, 5.2, 0.5)
        CurrentY = CurrentY - (yy * 0.6)
        Call Lprint(imgprt, "1", drwFont12, 5.3)
        CurrentY = CurrentY + (yy * 1.5)
        Call Lprint(imgprt, "4", drwFont12, 5.3)
        CurrentY = YP
        If flag = 0 Then
            Call Lprint(imgprt, "（sinh2β2＋sin2β2）", drwFont12, 5.6)
        Else
            Call Lprint(imgprt, "（sinh2β3＋sin2β3）", drwFont12, 5.6)
        End If

        CurrentY = CurrentY + (yy * 3)
        ' Print_CR_H continues the section from the cursor as it is left here, 3 lines below the
        ' Ψ7 row, with the same flag and target.
        Call Print_CR_H(flag, imgprt)
    End Sub

End Module
