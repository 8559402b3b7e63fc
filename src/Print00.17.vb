' Prints the page that derives the vertical displacement, either through g_p when imgPrt is
' "Printer" or through g_f otherwise. It first chooses a background template image from
' Define.Zai.Kata and the parity of Tugite / C_Size.L, and draws it. It then writes, over the
' template, the δc formula and value, a δsp formula whose layout depends on the same type and
' parity tests, and the total δ. All text goes through Lprint, Cprint, LineLen2 and Psisu, which
' share the cursor CurrentY (and CurrentX), and every vertical step is a multiple of secH. The
' printed numbers are only read from Define.Gosei; this routine does not compute them.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
    '********************************************************************************
    '　機能：鉛直方向変位量の算定ページを印刷する
    '　引数：imgPrt 印刷先
    '  戻値：なし
    '********************************************************************************
    Public Sub Print_Band_V(ByVal imgPrt As String)
        Dim strPath As String
        Dim secL, secH As Double
        Dim FixY As Double
        Dim str As Object
        Dim grp As Object
        Dim row, col As Short
        Dim col2 As Double
        Dim colSub As Double
        Dim Pens As New System.Drawing.Pen(Brushes.Black)
        Dim Mgs As SizeF
        Mgs = New SizeF
        '印刷先によりGraphを変更する
        If imgPrt = "Printer" Then
            ' str is declared As Object, so its Graphics property is resolved at run time under
            ' Option Strict Off. Because of Option Compare Text, "printer" in any letter case also
            ' selects g_p.
            str = g_p
        Else
            str = g_f
        End If

        grp = str.Graphics
        ' The height of one 12-point "あ" becomes secH, the unit for every vertical step below.
        ' Changing drwFont12 therefore rescales the whole page layout.
        Mgs = grp.MeasureString("あ", drwFont12)
        secL = Mgs.Width
        secH = Mgs.Height

        ' Kata 0 tests the raw count Tugite / C_Size.L, while any other Kata tests the count plus
        ' one. A count that is not a whole number never gives Mod 2 = 1, so it always selects the
        ' even template.
        If Define.Zai.Kata = 0 Then
            ' Example: if Tugite = 3 × L, the count is 3, and 3 Mod 2 = 1, so the odd template is
            ' used. A count of 4 gives 0, so the even template is used.
            If 1 = ((Define.Zai.Tugite / C_Size.L) Mod 2.0#) Then
                strPath = "\外付け型奇数.wmf"
            Else
                strPath = "\外付け型偶数.wmf"
            End If
        Else
            ' Example: a count of 4 gives (4 + 1) Mod 2 = 1, so the odd template is used. A count
            ' of 3 gives 4 Mod 2 = 0, so the even template is used.
            If 1 = (((Define.Zai.Tugite / C_Size.L) + 1) Mod 2.0#) Then
                strPath = "\内蔵型奇数.wmf"
            Else
                strPath = "\内蔵型偶数.WMF"
            End If
        End If
        ' The path is the application folder, then \template\IMG, then the file name chosen above.
        ' The template folder must ship beside the executable.
        Dim pImage As Drawing.Image = ImageFromFile(My.Application.Info.DirectoryPath + "\template\" + "IMG" + strPath) '元イメージ

        ' The image is drawn first, stretched to 850 × 1111 at the origin, so that all later text
        ' lands on top of it. It is disposed at once because nothing below uses it.
        grp.DrawImage(pImage, 0, 0, 850, 1111)
        pImage.Dispose()

        '******************************************************************
        'タイトル印字
        '******************************************************************
        If Define.Pagefmt = 0 Then
            ' Only format 0 positions the page header. For any other Pagefmt, CurrentY keeps
            ' whatever value the caller left, and the heading prints there.
            CurrentY = CInt(FILOPEN.TMARGIN + (secH * 2.0#))

            ' Example: with LevelFlag 2, SvChack 1 and PageCount 7, the page prints as "Page ： 6".
            ' VB.Str adds a leading space before positive numbers.
            If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 Then
                Lprint(imgPrt, "Page ：" & VB.Str(PageCount - 1), drwFont9, 16.0#)
            Else
                Lprint(imgPrt, "Page ：" & VB.Str(PageCount), drwFont9, 16.0#)
            End If
            CurrentY = CInt(CurrentY + (secH * 2.0#))
        End If
        Lprint(imgPrt, "    2) 鉛直方向変位量の算定", drwFont12, 1.0#)

        ' This gap is measured in Prt.unit rather than secH, so it does not change with the font.
        CurrentY = CInt(CurrentY + (9.5 * Prt.unit))

        Lprint(imgPrt, "図5-2-3 鉛直方向変位量モデル図", drwFont12, 6.0#)

        CurrentY = CInt(CurrentY + (secH * 2.0#))

        '続き
        Lprint(imgPrt, "ｎc ：ボックスの個数", drwFont12, 3.0#)

        CurrentY = CInt(CurrentY + (secH * 1.6))
        Lprint(imgPrt, "ｎc2：＝Int（ｎc／2）", drwFont12, 3.0#)

        CurrentY = CInt(CurrentY + (secH * 1.6))
        Lprint(imgPrt, "ｎc3：＝Int（ｎc2／2）", drwFont12, 3.0#)
        CurrentY = CInt(CurrentY + (secH * 2.5))

        'δc＝
        Lprint(imgPrt, "δc＝", drwFont12, 3.0#)
        ' The fraction is laid out around the current baseline. The numerator is raised 0.6 line,
        ' the denominator is placed 1.5 lines below that, and the value line follows 1.6 lines
        ' lower, 2.5 lines in all.
        LineLen2(imgPrt, "δc＝", drwFont12, 4.2#, 2.5#)
        CurrentY = CInt(CurrentY - (secH * 0.6))
        Psisu(imgPrt, "Ｍ(Ｌs/2)^2", drwFont12, 4.5#)
        CurrentY = CInt(CurrentY + (secH * 1.5))
        Lprint(imgPrt, "2･Ｅｃ･Ｉcv", drwFont12, 4.3#)
        CurrentY = CInt(CurrentY + (secH * 1.6))
        Lprint(imgPrt, "　 ＝" & DataFMT(Define.Gosei.Derut_c(1), 6, 8, 5) & " m", drwFont12, 3.0#)
        'δc：ボックスカルバート自体の変位量 (m)
        CurrentY = CInt(CurrentY + (secH * 2.5))
        Lprint(imgPrt, " δc：ボックスカルバート自体の変位量 (m)", drwFont12, 4.0#)

        '単位モーメント
        CurrentY = CInt(CurrentY + (secH * 1.6))

        Lprint(imgPrt, "  Ｍ：単位モーメント（＝10kN･m）", drwFont12, 4.0#)
        '可とうスパン
        CurrentY = CInt(CurrentY + (secH * 1.6))

        Lprint(imgPrt, " Ｌs：可とうスパン (m)", drwFont12, 4.0#)
        'コンクリートの弾性係数
        CurrentY = CInt(CurrentY + (secH * 1.6))

        Psisu(imgPrt, " Ｅc：コンクリートの弾性係数 （kN/m^2）", drwFont12, 4.0#)
        '離間前の鉛直方向の断面２次モーメント
        CurrentY = CInt(CurrentY + (secH * 1.6))

        Psisu(imgPrt, "Ｉcv：離間前の鉛直方向の断面２次モーメント（m^4）", drwFont12, 4.0#)
        CurrentY = CInt(CurrentY + (secH * 3.0#))

        'δsp＝
        Cprint(imgPrt, "δsp＝", drwFont12, 3.0#, col2)
        ' FixY keeps the δsp baseline. Every superscript, subscript and stacked θ/2 below moves
        ' CurrentY, and each one ends by resetting CurrentY to FixY, which discards any partial
        ' offsets.
        FixY = CurrentY
        If Define.Zai.Kata = 0 Then
            ' Example: a count of 7 gives row = Int(7 / 2) = 3, so row Mod 2 = 1. The outer test
            ' repeats the template parity, and the inner test on row picks one of four formula
            ' shapes.
            row = VB.Int(Define.Zai.Tugite / (2.0# * C_Size.L))
            col = CShort(VB.Fix(row / 2.0#))
            If 1 = ((Define.Zai.Tugite / C_Size.L) Mod 2.0#) Then
                If 1 = (row Mod 2) Then
                    Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    ' The limits are right-aligned to col2 by subtracting the measured width of
                    ' "nc3", converted to page columns by Prt.unit. They are placed 0.8 line above
                    ' the baseline and 1.0 line below it.
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    ' Odd count with odd row is the only Kata 0 shape with the extra
                    ' B･sin{(nc3+1)θ} term.
                    Lprint(imgPrt, "sinｉθ＋Ｂ･sin{（nc3＋1）θ}", drwFont12, col2)
                Else
                    Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    Lprint(imgPrt, "sinｉθ", drwFont12, col2)
                End If
            Else
                If 1 = (row Mod 2) Then
                    Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    ' θ/2 is built in four steps: the preceding text, LineLen2 at col2, θ 0.6 line
                    ' up, and "2" 1.5 lines lower, shifted 0.1 column to sit under θ. The
                    ' following fragment then starts 0.5 column past col2.
                    Cprint(imgPrt, "sin（ｉθ－", drwFont12, col2, col2)
                    LineLen2(imgPrt, "sin（ｉθ－", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 1.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "）＋Ｂ･sin（nc3θ＋", drwFont12, col2 + CDbl(0.5), col2)
                    LineLen2(imgPrt, "）＋Ｂ･sin（nc3θ＋", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 1.6))
                    CurrentY = CInt(FixY)
                    Lprint(imgPrt, "）", drwFont12, col2 + CDbl(0.5))
                Else
                    Cprint(imgPrt, "2Ｂ･Σ", drwFont12, 4.3#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    Cprint(imgPrt, "sin（ｉθ－", drwFont12, col2, col2)
                    LineLen2(imgPrt, "sin（ｉθ－", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 1.6))
                    CurrentY = CInt(FixY)
                    ' The even-count, even-row case prints only the half-angle sum, with no extra
                    ' B･sin term.
                    Lprint(imgPrt, "）", drwFont12, col2 + CDbl(0.5))
                End If
            End If
        ElseIf Define.Zai.Kata = 1 Then

            ' Example: a count of 4 gives row = Int(5 / 2) = 2, so row Mod 2 = 0. A Kata other
            ' than 0 or 1 matches neither branch, so only the "δsp＝" label is printed.
            row = VB.Int(((Define.Zai.Tugite / C_Size.L) + 1) / 2.0#)
            col = CShort(VB.Fix(row / 2.0#))
            If 1 = (((Define.Zai.Tugite / C_Size.L) + 1) Mod 2.0#) Then
                If 1 = (row Mod 2) Then
                    ' Every Kata 1 shape starts with a stacked B/2 at column 4.5. Cprint then
                    ' continues at column 5.0 from the reset baseline.
                    LineLen2(imgPrt, "δsp＝", drwFont12, 4.5#, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "Ｂ", drwFont12, 4.5#)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, 4.6#)
                    CurrentY = CInt(CurrentY - (secH * 1.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "･sinθ･2＋2Ｂ･Σ", drwFont12, 5.0#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    ' In both odd-count Kata 1 shapes, the sum runs from i=2. The shapes differ
                    ' only in whether the B･sin(nc3+1)θ tail is added.
                    Lprint(imgPrt, "i=2", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    CurrentY = CInt(FixY)
                    Lprint(imgPrt, "sinｉθ＋Ｂ･sin（nc3＋1）θ", drwFont12, col2)
                Else
                    LineLen2(imgPrt, "δsp＝", drwFont12, 4.5#, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "Ｂ", drwFont12, 4.5#)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, 4.6#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "･sinθ･2＋2Ｂ･Σ", drwFont12, 5.0#, col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=2", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    CurrentY = CInt(FixY)
                    Lprint(imgPrt, "sinｉθ", drwFont12, col2)
                End If
            Else
                If 1 = (row Mod 2) Then
                    LineLen2(imgPrt, "δsp＝", drwFont12, 4.5#, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "Ｂ", drwFont12, 4.5#)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, 4.6#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "･sin（", drwFont12, 5.0#, col2)
                    LineLen2(imgPrt, "･sin（", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    ' Even-count shapes put the half angle both before and inside the Σ term, as
                    ' sin(θ/2 + iθ).
                    Cprint(imgPrt, "）＋2ＢΣ", drwFont12, col2 + CDbl(0.5), col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    Mgs = grp.MeasureString("nc3", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "sin（", drwFont12, col2, col2)
                    LineLen2(imgPrt, "sin（", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "＋ｉθ）－Ｂ･sin（", drwFont12, col2 + CDbl(0.5), col2)
                    LineLen2(imgPrt, "＋ｉθ）－Ｂ･sin（", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(FixY)
                    Lprint(imgPrt, "＋nc3θ）", drwFont12, col2 + CDbl(0.5))
                Else
                    LineLen2(imgPrt, "δsp＝", drwFont12, 4.5#, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "Ｂ", drwFont12, 4.5#)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, 4.6#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "･sin（", drwFont12, 5.0#, col2)
                    LineLen2(imgPrt, "･sin（", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "）＋2ＢΣ", drwFont12, col2 + CDbl(0.5), col2)
                    CurrentY = CInt(CurrentY - (secH * 0.8))
                    ' In the even-count, even-row case, the upper limit is nc3-1, measured as a
                    ' whole string so that its right edge still meets col2.
                    Mgs = grp.MeasureString("nc3-1", drwFont9)
                    colSub = col2 - CDbl((Mgs.Width / Prt.unit))
                    Lprint(imgPrt, "nc3-1", drwFont9, colSub)
                    CurrentY = CInt(CurrentY + (secH * 1.8))
                    Lprint(imgPrt, "i=1", drwFont9, colSub)
                    CurrentY = CInt(FixY)
                    CurrentX = CInt(col2)
                    CurrentY = CInt(FixY)
                    Cprint(imgPrt, "sin（", drwFont12, col2, col2)
                    LineLen2(imgPrt, "sin（", drwFont12, col2, 0.5#)
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    Lprint(imgPrt, "θ", drwFont12, col2)
                    CurrentY = CInt(CurrentY + (secH * 1.5))
                    Lprint(imgPrt, "2", drwFont12, col2 + CDbl(0.1))
                    CurrentY = CInt(CurrentY - (secH * 0.6))
                    CurrentY = CInt(FixY)
                    Lprint(imgPrt, "＋ｉθ）", drwFont12, col2 + CDbl(0.5))
                End If
            End If
        End If

        ' This step is taken from the reset baseline, so the value line sits 2.6 lines below the
        ' formula whatever its shape.
        CurrentY = CInt(CurrentY + (secH * 2.6))

        ' Derut_sp is divided by 1000 before it is printed in m. For example, 0.875 prints as
        ' 0.000875, while Derut_c is printed without scaling.
        Lprint(imgPrt, "　  ＝" & DataFMT(Define.Gosei.Derut_sp(1) / 1000.0#, 6, 8, 5) & " m", drwFont12, 3.0#)

        CurrentY = CInt(CurrentY + (secH * 2.5))
        'δsp：部材間バネによる変位量 (m)
        Lprint(imgPrt, "δsp：部材間バネによる変位量 (m)", drwFont12, 4.0#)

        'Ｂ：1ピースあたりの長さ (m)
        CurrentY = CInt(CurrentY + (secH * 1.6))
        Lprint(imgPrt, "  Ｂ：1ピースあたりの長さ (m)", drwFont12, 4.0#)
        '  θ：目地部断面での単位モーメント当たりの鉛直方向の回転角（rad）
        CurrentY = CInt(CurrentY + (secH * 1.6))
        Lprint(imgPrt, "  θ：目地部断面での単位モーメント当たりの鉛直方向の回転角（rad）", drwFont12, 4.0#)

        'δ＝δc＋δsp
        CurrentY = CInt(CurrentY + (secH * 2.5))
        Lprint(imgPrt, "δ＝δc＋δsp", drwFont12, 3.0#)
        '＝0.5658＋0.000875＝ 56.5µm
        CurrentY = CInt(CurrentY + (secH * 1.6))

        ' The total is taken from HeniV and is not recomputed from the two terms shown, so the
        ' printed sum matches them only if those fields agree.
        Lprint(imgPrt, "　＝" & DataFMT(Define.Gosei.Derut_c(1), 6, 8, 5) & "＋" & DataFMT(Define.Gosei.Derut_sp(1) / 1000.0#, 6, 8, 5) & "＝ " & DataFMT(Define.Gosei.HeniV, 6, 8, 5) & " m", drwFont12, 3.0#)


        ' Only the reference to the Graphics is dropped. The surface itself stays owned by g_p or
        ' g_f.
        grp = Nothing
        Pens.Dispose()
    End Sub

End Module
