' Renders one report page on horizontal displacement: a WMF template chosen from Zai.Kata and the
' parity of Zai.Tugite / C_Size.L is drawn as the page background, then headings, the δc formula,
' one of several δsp formula layouts and the δ total are written over it. Print_Band_H picks the
' drawing target from imgPrt and shares the layout state CurrentY, CurrentX and Prt.unit with the
' helpers Lprint, Cprint, Psisu and LineLen2. It moves CurrentY between calls so each helper
' writes on the row set just before it. The printed numbers are read from Gosei, not computed
' here. Option Compare Text makes the imgPrt test case-insensitive, and Option Strict Off permits
' the late-bound G_TEMP.Graphics access.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module Print00

    '***************************************************************
    '*
    '*■処理内容：水平方向の変位量－1
    '*
    '***************************************************************
    Public Sub Print_Band_H(ByVal imgPrt As String)
        Dim imgPath As String
        Dim TmpSizeX, TmpSizeY As Double
        Dim img As Image
        ' Filled through Cprint's last argument; after each call the code treats it as the x
        ' position, in Prt.unit steps like the other position arguments, where the next formula
        ' fragment continues.
        Dim dummy As Double
        ' Holds the x of the Σ limits in the branches where dummy must stay at the end of the Σ
        ' text so the summand can follow it directly.
        Dim limitX As Double
        Dim G_TEMP As Object
        Dim pen As New System.Drawing.Pen(Brushes.Black)

        ' Baseline row of the δsp formula; every raised limit, numerator or denominator step
        ' returns to this row.
        Dim stkY As Double
        Dim itemp As Short
        Dim ntemp As Short
        Dim msize As SizeF
        msize = New SizeF(0, 0)
        ' Under Option Compare Text, "printer" in any letter case selects g_p; every other value
        ' draws on g_f.
        If imgPrt = "Printer" Then
            G_TEMP = g_p
        Else
            G_TEMP = g_f
        End If

        ' G_TEMP is an Object, so this Graphics access is resolved at run time.
        With G_TEMP.Graphics

            ' The height of one full-width character in drwFont12 becomes the row unit; every
            ' later CurrentY move is a multiple of TmpSizeY.
            msize = .MeasureString("あ", drwFont12)
            TmpSizeX = msize.Width
            TmpSizeY = msize.Height


            '**********　カルバート間バネの模式図を書く。２ボックス *************

            If Zai.Kata = 0 Then
                ' Division binds tighter than Mod, so this tests (Tugite / L) Mod 2. For example,
                ' 30 / 10 = 3 gives 1 and picks the odd template. 40 / 10 = 4, or a quotient that
                ' is not whole such as 3.5 (remainder 1.5), falls to the even one.
                If Zai.Tugite / C_Size.L Mod 2 = 1 Then
                    imgPath = "\外付け型奇数.wmf"
                Else
                    imgPath = "\外付け型偶数.wmf"
                End If
            Else
                ' Every Kata other than 0 lands here, and one is added before the parity test, so
                ' 40 / 10 gives 5 and the odd template. The formula branch further down repeats
                ' this test for Kata 1, which keeps the picture and the formula matched.
                If (Zai.Tugite / C_Size.L + 1) Mod 2 = 1 Then
                    imgPath = "\内蔵型奇数.wmf"
                Else
                    imgPath = "\内蔵型偶数.WMF"
                End If
            End If
            ' imgPath already begins with a backslash, so the result is the application folder,
            ' then template\IMG, then the file. The image is loaded on each call and disposed
            ' right after drawing.
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\" & "template" & "\" & "IMG" & imgPath)
            ' The template is drawn first at a fixed 800 x 1131, so all later text lands on top of
            ' it.
            .DrawImage(img, 0, 0, 800, 1131)
            img.Dispose()

            '****************************************
            If printflag = 0 Then
            End If
            ' The page header is drawn only when Pagefmt is 0. When LevelFlag is 2, PageCount is
            ' at least 6 and SvChack is 1, the shown number is one less than PageCount.
            If Pagefmt = 0 Then
                CurrentY = FILOPEN.TMARGIN + (TmpSizeY * 2)
                If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 Then
                    Lprint(imgPrt, "Page ：" + Str(PageCount - 1), drwFont9, 16)
                Else
                    Lprint(imgPrt, "Page ：" + Str(PageCount), drwFont9, 16)
                End If
                CurrentY = CurrentY + (TmpSizeY * 2)
            End If

            Lprint(imgPrt, "   (2) 変位の算定", drwFont12, 1)
            CurrentY = CurrentY + (TmpSizeY * 2)
            Lprint(imgPrt, "    1) 水平方向変位量の算定", drwFont12, 1)
            ' This gap is measured in Prt.unit rather than text rows and leaves room above the
            ' figure caption.
            CurrentY = CurrentY + (Prt.unit * 9)
            Lprint(imgPrt, "図5-2-2 水平方向変位量モデル図", drwFont12, 6)
            CurrentY = CurrentY + (TmpSizeY * 2)
            Lprint(imgPrt, "ｎc ：ボックスの個数", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, "ｎc2：＝Int（ｎc／2）", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, "ｎc3：＝Int（ｎc2／2）", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 2.5)
            Lprint(imgPrt, "δc＝", drwFont12, 3)
            ' The fraction is built around the rule LineLen2 draws from x 4.2 with length 2.5: the
            ' numerator is printed 0.6 rows higher and the denominator 1.5 rows lower.
            LineLen2(imgPrt, "δc＝", drwFont12, 4.2, 2.5)
            CurrentY = CurrentY - (TmpSizeY * 0.6)
            Psisu(imgPrt, "Ｍ(Ｌs/2)^2", drwFont12, 4.5)
            CurrentY = CurrentY + (TmpSizeY * 1.5)
            Lprint(imgPrt, "2･Ｅｃ･Ｉch", drwFont12, 4.3)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            ' δc is printed as stored, whereas δsp is divided by 1000 further down.
            Lprint(imgPrt, "　 ＝" & DataFMT(Gosei.Derut_c(0), 6, 8, 5) & " m", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 1.5)
            Lprint(imgPrt, " δc：ボックスカルバート自体の変位量 (m)", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, "  Ｍ：単位モーメント（＝10kN･m）", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, " Ｌs：可とうスパン (m)", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Psisu(imgPrt, " Ｅc：コンクリートの弾性係数 （kN/m^2）", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Psisu(imgPrt, "Ｉch：離間前の水平方向の断面２次モーメント（m^4）", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 3)
            ' Prints the label at x 3 and leaves its end x in dummy; the Kata 1 branches start
            ' their B/2 fraction right there.
            Cprint(imgPrt, "δsp＝", drwFont12, 3, dummy)
            stkY = CurrentY

            ' Only Kata 0 and 1 draw a δsp formula. For any other value just the "δsp＝" label
            ' appears, although the template step above treated that value as the interior type.
            If Zai.Kata = 0 Then
                ' Here itemp is Int(Tugite / (2·L)). Together with the parity of Tugite / L, it
                ' picks one of four layouts. For example, 30 / 10 = 3 (odd) with itemp = Int(1.5)
                ' = 1 (odd) gives the sum plus the B·sin{(nc3+1)θ} tail. 40 / 10 = 4 with itemp =
                ' 2 gives the sin(iθ − θ/2) sum with no tail.
                itemp = Int((Zai.Tugite / (2 * C_Size.L)))
                ntemp = Fix(itemp / 2)
                If Zai.Tugite / C_Size.L Mod 2 = 1 Then
                    If itemp Mod 2 = 1 Then

                        Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        ' The upper limit is raised 0.8 rows and moved left by its own drwFont9
                        ' width, converted to Prt.unit, so it ends where the Σ text ends. The
                        ' lower limit goes 1.8 rows down at the same x.
                        msize = .MeasureString("nc3", drwFont9)
                        ' In this branch dummy itself is moved left, so the summand is placed at
                        ' the fixed x 5.6 rather than after Σ.
                        dummy = dummy - (msize.Width / Prt.unit)
                        Lprint(imgPrt, "nc3", drwFont9, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, dummy)
                        CurrentY = stkY
                        CurrentX = dummy
                        Lprint(imgPrt, "sinｉθ＋Ｂ･sin{（nc3＋1）θ}", drwFont12, 5.6)
                    Else
                        Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        dummy = dummy - (msize.Width / Prt.unit)
                        Lprint(imgPrt, "nc3", drwFont9, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, dummy)
                        CurrentY = stkY
                        CurrentX = dummy
                        Lprint(imgPrt, "sinｉθ", drwFont12, 5.6)
                    End If
                Else
                    '//　偶数　//
                    If itemp Mod 2 = 1 Then

                        Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        dummy = dummy - (msize.Width / Prt.unit)
                        Lprint(imgPrt, "nc3", drwFont9, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, dummy)
                        CurrentY = stkY
                        CurrentX = dummy
                        ' Each inline θ/2 follows the same steps. A rule of length 0.5 is drawn at
                        ' dummy, θ is printed 0.6 rows up and 2 is printed 1.5 rows down at dummy
                        ' + 0.1. The next fragment then starts at dummy + 0.5, just past the
                        ' fraction.
                        Cprint(imgPrt, "sin（ｉθ－", drwFont12, 5.6, dummy)

                        LineLen2(imgPrt, "sin（ｉθ－", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "）＋Ｂ･sin（nc3θ＋", drwFont12, dummy + 0.5, dummy)
                        LineLen2(imgPrt, "）＋Ｂ･sin（nc3θ＋", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)

                        CurrentY = stkY
                        Lprint(imgPrt, "）", drwFont12, dummy + 0.5)
                    Else
                        Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        ' Using limitX leaves dummy at the end of the Σ text, so the summand on
                        ' the next Cprint starts directly after it.
                        limitX = dummy - msize.Width / Prt.unit
                        Lprint(imgPrt, "nc3", drwFont9, limitX)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, limitX)
                        CurrentY = stkY
                        CurrentX = dummy
                        Cprint(imgPrt, "sin（ｉθ－", drwFont12, dummy, dummy)
                        LineLen2(imgPrt, "sin（ｉθ－", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        CurrentY = stkY
                        Lprint(imgPrt, "）", drwFont12, dummy + 0.5)

                    End If

                End If


            ElseIf Zai.Kata = 1 Then
                ' Here itemp is Int((q + 1) / 2), with q = Tugite / L. For example, q = 4 gives 5
                ' (odd) and itemp = Int(2.5) = 2, which selects the plain sin iθ sum from i=2. q =
                ' 5 gives 6 (even) and itemp = 3, which selects the layout with two θ/2 terms and
                ' the trailing −B·sin(θ/2 + nc3θ).
                itemp = Int(((Zai.Tugite / C_Size.L + 1) / 2))
                ntemp = Fix(itemp / 2)

                If (Zai.Tugite / C_Size.L + 1) Mod 2 = 1 Then
                    '// ボックスカルバート内蔵型////

                    If itemp Mod 2 = 1 Then
                        ' Each Kata 1 layout opens with a B over 2 fraction placed at the end of
                        ' "δsp＝", using the dummy left by the Cprint above.
                        LineLen2(imgPrt, "δsp＝", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "Ｂ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)

                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        ' Y is reset to stkY before the next fragment, which is placed at the
                        ' fixed x 5 instead of after the fraction.
                        Cprint(imgPrt, "･sinθ･2＋2Ｂ･Σ", drwFont12, 5, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        limitX = dummy - msize.Width / Prt.unit
                        Lprint(imgPrt, "nc3", drwFont9, limitX)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        ' In these two odd layouts the sum starts at i=2; the other layouts start
                        ' at i=1.
                        Lprint(imgPrt, "i=2", drwFont9, limitX)
                        CurrentY = stkY
                        CurrentX = dummy
                        CurrentY = stkY
                        Lprint(imgPrt, "sinｉθ＋Ｂ･sin｛（nc3＋1）θ｝", drwFont12, dummy)
                    Else

                        LineLen2(imgPrt, "δsp＝", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "Ｂ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)

                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "･sinθ･2＋2Ｂ･Σ", drwFont12, 5, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        limitX = dummy - msize.Width / Prt.unit
                        Lprint(imgPrt, "nc3", drwFont9, limitX)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=2", drwFont9, limitX)
                        CurrentY = stkY
                        CurrentX = dummy
                        CurrentY = stkY
                        Lprint(imgPrt, "sinｉθ", drwFont12, dummy)
                    End If
                Else

                    If itemp Mod 2 = 1 Then

                        LineLen2(imgPrt, "δsp＝", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "Ｂ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)

                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "･sin（", drwFont12, dummy + 0.5, dummy)

                        LineLen2(imgPrt, "･sin（", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        ' The Σ limits use limitX, so dummy keeps the end of this text and the
                        ' following "sin（" continues directly after Σ.
                        Cprint(imgPrt, "）＋2ＢΣ", drwFont12, dummy + 0.5, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        msize = .MeasureString("nc3", drwFont9)
                        limitX = dummy - msize.Width / Prt.unit
                        Lprint(imgPrt, "nc3", drwFont9, limitX)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, limitX)
                        CurrentY = stkY
                        CurrentY = stkY
                        Cprint(imgPrt, "sin（", drwFont12, dummy, dummy)

                        LineLen2(imgPrt, "sin（", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "＋ｉθ）－Ｂ･sin（", drwFont12, dummy + 0.5, dummy)
                        LineLen2(imgPrt, "＋ｉθ）－Ｂ･sin（", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)

                        CurrentY = stkY
                        Lprint(imgPrt, "＋nc3θ）", drwFont12, dummy + 0.5)
                    Else
                        LineLen2(imgPrt, "δsp＝", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "Ｂ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)

                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "･sin（", drwFont12, dummy + 0.5, dummy)
                        LineLen2(imgPrt, "･sin（", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 1.6)
                        CurrentY = stkY
                        Cprint(imgPrt, "）＋2ＢΣ", drwFont12, dummy + 0.5, dummy)
                        CurrentY = CurrentY - (TmpSizeY * 0.8)
                        ' The upper limit here is nc3-1, so its own width is measured to keep it
                        ' right-aligned with Σ.
                        msize = .MeasureString("nc3-1", drwFont9)
                        limitX = dummy - msize.Width / Prt.unit
                        Lprint(imgPrt, "nc3-1", drwFont9, limitX)
                        CurrentY = CurrentY + (TmpSizeY * 1.8)
                        Lprint(imgPrt, "i=1", drwFont9, limitX)
                        CurrentY = stkY
                        CurrentX = dummy
                        CurrentY = stkY
                        Cprint(imgPrt, "sin（", drwFont12, dummy, dummy)
                        LineLen2(imgPrt, "sin（", drwFont12, dummy, 0.5)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        Lprint(imgPrt, "θ", drwFont12, dummy)
                        CurrentY = CurrentY + (TmpSizeY * 1.5)
                        Lprint(imgPrt, "2", drwFont12, dummy + 0.1)
                        CurrentY = CurrentY - (TmpSizeY * 0.6)
                        CurrentY = stkY
                        Lprint(imgPrt, "＋ｉθ）", drwFont12, dummy + 0.5)
                    End If
                End If
            End If

            ' This advance of 2.6 rows clears the lower Σ limit before the value line.
            CurrentY = CurrentY + (TmpSizeY * 2.6)
            ' Derut_sp(0) is divided by 1000 for display in m. For example, a stored 12.5 prints
            ' as 0.0125.
            Lprint(imgPrt, "　  ＝" & DataFMT(Gosei.Derut_sp(0) / 1000, 6, 8, 5) & " m ", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 2.5)
            Lprint(imgPrt, "δsp：部材間バネによる変位量 (m)", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, "  Ｂ：1ピースあたりの長さ (m)", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 1.6)
            Lprint(imgPrt, "  θ：目地部断面での単位モーメント当たりの水平方向の回転角（rad）", drwFont12, 4)
            CurrentY = CurrentY + (TmpSizeY * 2.5)
            Lprint(imgPrt, "δ＝δc＋δsp", drwFont12, 3)
            CurrentY = CurrentY + (TmpSizeY * 1.6)

            ' The total printed is Gosei.HeniH as stored, not the sum of the two terms. The line
            ' therefore shows δc, the same scaled δsp, and the stored total side by side.
            Lprint(imgPrt, "　＝" & DataFMT(Gosei.Derut_c(0), 6, 8, 5) & "＋" & DataFMT(Gosei.Derut_sp(0) / 1000, 6, 8, 5) & "＝ " & DataFMT(Gosei.HeniH, 6, 8, 5) & " m", drwFont12, 3)
        End With
        pen.Dispose()

    End Sub

End Module
