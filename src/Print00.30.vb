' Prints report pages made of headings, Japanese explanatory text, formulas and bitmap figures,
' either to the printer graphics g_p or to the file graphics g_f. Each routine picks its target
' from imgprt and measures one full-width character in drwFont12. It then moves the shared
' CurrentY cursor in multiples of that character height. Text goes through Lprint, Cprint and
' Lprint2 with the same imgprt, while figures are drawn straight onto the chosen Graphics.
' CurrentY is module-level state left wherever each routine stops, so these routines must be
' called in page order, each continuing below the output before it.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00

    ''' <summary>
    ''' Two-figure layout of the section: separate horizontal and vertical model figures (5-1-a and
    ''' 5-1-b), each followed by its own caption, then the balance formulas.
    ''' </summary>
    Public Sub Print_10P_2ren(ByRef imgprt As String)

        Dim wid, hgt As Double
        Dim mg As Short

        Dim pen As New Pen(Brushes.Black)
        Dim KasiSize As SizeF = New SizeF
        Dim Green1, Blue1 As Integer
        Dim oPrevColor, oColor As System.Drawing.Color
        Dim g As Object

        Dim s1 As String
        Dim zz As String

        Dim imgdata As Image

        ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p; any
        ' other value, including an empty string, selects g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        Dim dy As Double
        ' hgt is the line unit for all spacing below; if "あ" measures 20 units high, hgt * 2 skips
        ' 40 units and hgt * 1.2 skips 24.
        KasiSize = g.Graphics.MeasureString("あ", drwFont12)
        wid = KasiSize.Width
        hgt = KasiSize.Height
        mg = 0

        Call Lprint(imgprt, " 5-2 等価曲げ剛性", drwFont12, 1)
        CurrentY = CurrentY + hgt * 2
        Call Lprint(imgprt, "   (1) 回転ばね定数", drwFont12, 1)
        CurrentY = CurrentY + hgt * 2
        Call Lprint(imgprt, "力の釣り合いから、コンクリートおよびＰＣ鋼材のひずみを考え、単位モ", drwFont12, 3)
        CurrentY = CurrentY + hgt * 1.2
        Call Cprint(imgprt, "ーメント当たりの回転ばね定数（Ｋ", drwFont12, 2.5, dy)
        ' Y grows downward in GDI+, so adding 0.2 line drops the small-font θ into a subscript
        ' position; the subtraction after it restores the baseline for the closing text.
        CurrentY = CurrentY + hgt * 0.2
        Call Cprint(imgprt, "θ", drwFont9, dy, dy)
        CurrentY = CurrentY - hgt * 0.2
        Call Cprint(imgprt, "）を算出する。", drwFont12, dy, dy)
        CurrentY = CurrentY + hgt * 2

        Call Lprint(imgprt, "   水平方向のモデル", drwFont12, 1)
        ' Figures are placed at a fixed indent of two Prt.unit steps right of LMARGIN, set here
        ' because DrawImage takes explicit coordinates.
        CurrentX = LMARGIN + Prt.unit * 2
        CurrentY = CurrentY + hgt * 1

        imgdata = ImageFromFile(My.Application.Info.DirectoryPath + "\template\IMG\図5－1－a鋼材配置.bmp")
        ' The bitmap is drawn at its own width and height, and CurrentY then moves down by that
        ' height so the caption starts directly beneath the figure.
        Call g.Graphics.DrawImage(imgdata, CurrentX, CurrentY, imgdata.Width, imgdata.Height)
        CurrentY = CurrentY + imgdata.Height
        ' The first image is released before the second bitmap is loaded into the same variable.
        imgdata.Dispose()

        Call Lprint(imgprt, "図 5-1-a   鋼材配置", drwFont12, 6)
        CurrentY = CurrentY + hgt * 3
        Call Lprint(imgprt, "   鉛直方向のモデル", drwFont12, 1)
        CurrentX = LMARGIN + Prt.unit * 2
        CurrentY = CurrentY + hgt * 2
        imgdata = ImageFromFile(My.Application.Info.DirectoryPath + "\template\IMG\図5－1－b鋼材配置.bmp")
        Call g.Graphics.DrawImage(imgdata, CurrentX, CurrentY, imgdata.Width, imgdata.Height)
        CurrentY = CurrentY + imgdata.Height
        imgdata.Dispose()

        Call Lprint(imgprt, "図 5-1-b   鋼材配置", drwFont12, 6)
        CurrentY = CurrentY + hgt * 2
        Call Lprint(imgprt, "力の釣り合いより", drwFont12, 2.5)
        CurrentY = CurrentY + hgt * 2
        Call Lprint(imgprt, "Ａc・ｙｃ＝Ａc1・ｙc1＋2・Ａc2・ｙc2", drwFont12, 3.5)
        CurrentY = CurrentY + hgt * 1.2
        Call Lprint(imgprt, "Ａc・ｙｃ＝Ｅp／Ｅc・{2・Ａp・(ｄ1－Ｘ)＋2・Ａp・(ｄ2－Ｘ)}", drwFont12, 3.5)
        CurrentY = CurrentY + hgt * 2
        pen.Dispose()

    End Sub

    '
    '    関数名 : Print_10P
    '
    '    概  要 : 10.照査結果  PAGEに表　LEFT=20 , TOP=10
    '
    '    返り値 :なし
    '
    '    機能説明 :    横方向モデル計算書
    '                  (1)回転ばね定数（ＫTN）を算出を表示する
    '
    '    備  考 :なし
    '
    Public Sub Print_10P(ByRef imgprt As String)

        Dim wid, hgt As Double
        Dim mg As Short

        Dim pen As New Pen(Brushes.Black)
        Dim KasiSize As SizeF = New SizeF
        Dim Green1, Blue1 As Integer
        Dim oPrevColor, oColor As System.Drawing.Color
        Dim g As Object

        Dim s1 As String
        Dim zz As String

        Dim imgdata As Image


        'デバイスに関連付けられた、Graphics オブジェクト

        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        KasiSize = g.Graphics.MeasureString("あ", drwFont12)
        wid = KasiSize.Width
        hgt = KasiSize.Height
        mg = 0


        Call Lprint(imgprt, " 5-2 等価曲げ剛性", drwFont12, 1)
        CurrentY = CurrentY + hgt * 1.5
        Call Lprint(imgprt, "   (1) 回転ばね定数の算出", drwFont12, 1)
        CurrentY = CurrentY + hgt * 1.5

        Call Lprint(imgprt, "    1) 水平方向", drwFont12, 1)
        CurrentY = CurrentY + hgt * 1.5

        Call Lprint(imgprt, "力の釣り合いから、コンクリートおよびＰＣ鋼材のひずみを考え、単位モ", drwFont12, 3)
        CurrentY = CurrentY + hgt * 1.0
        Call Lprint(imgprt, "ーメント当たりの回転ばね定数（Ｋ", drwFont12, 2.5)
        CurrentY = CurrentY + hgt * 0.2
        ' The 0.2-line drop before this call and the equal rise after the next one give the θ a
        ' subscript offset while the closing text returns to the baseline of the line before it.
        Call Lprint2(imgprt, "ーメント当たりの回転ばね定数（Ｋ", "θ", drwFont12, drwFont9)
        CurrentY = CurrentY - hgt * 0.2
        Call Lprint2(imgprt, "θ", "）を算出する。", drwFont9, drwFont12)
        CurrentY = CurrentY + hgt * 1

        ' This layout shows a single combined figure (5-1) indented three Prt.unit steps, one more
        ' than the two-figure variant.
        CurrentX = LMARGIN + Prt.unit * 3
        imgdata = ImageFromFile(My.Application.Info.DirectoryPath + "\template\IMG\図5－1鋼材配置.bmp")
        Call g.Graphics.DrawImage(imgdata, CurrentX, CurrentY, imgdata.Width, imgdata.Height)
        CurrentY = CurrentY + imgdata.Height
        imgdata.Dispose()

        Call Lprint(imgprt, "図 5-1 鋼材配置", drwFont12, 5)
        CurrentY = CurrentY + hgt * 1.5
        Call Lprint(imgprt, "力の釣り合いより", drwFont12, 2.5)
        CurrentY = CurrentY + hgt * 1
        Call Lprint(imgprt, "Ａc・ｙｃ＝Ａc1・ｙc1＋2・Ａc2・ｙc2", drwFont12, 3.5)
        CurrentY = CurrentY + hgt * 1
        Call Lprint(imgprt, "Ａc・ｙｃ＝Ｅp／Ｅc・{2・Ａp・(ｄ1－Ｘ)＋2・Ａp・(ｄ2－Ｘ)}", drwFont12, 3.5)
        CurrentY = CurrentY + hgt * 1.5
        pen.Dispose()

    End Sub


    '
    '    関数名 : Print_11P
    '
    '    概  要 : 10.照査結果  PAGEに表　LEFT=20 , TOP=10
    '
    '    返り値 :なし
    '
    '    機能説明 :    P12-1部材 　回転ばね定数:式表示　
    '
    '    備  考 :なし
    '

    Public Sub Print_11P(ByRef imgprt As String, ByRef flag As Short)

        Dim wid, hgt As Double
        Dim KasiSize As SizeF = New SizeF
        Dim Green1, Blue1 As Integer
        Dim oPrevColor, oColor As System.Drawing.Color
        Dim g As Object
        Dim s1 As String
        Dim zz As String

        Dim imgdata As Image

        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        ' Kaitenbane_siki runs first with the caller's flag, so the symbol legend below is printed
        ' from wherever it leaves CurrentY.
        Call Kaitenbane_siki(imgprt, flag)
        KasiSize = g.Graphics.MeasureString("あ", drwFont12)
        wid = KasiSize.Width
        hgt = KasiSize.Height
        Call Lprint(imgprt, "ここに　εt ；コンクリートの引張ひずみ", drwFont12, 2)
        CurrentY = CurrentY + hgt * 1.2
        Call Lprint(imgprt, "δ　；可とうスパン内の部材中央の変位 (m)", drwFont12, 3.8)
        CurrentY = CurrentY + hgt * 1.2
        Call Lprint(imgprt, "δ’；ボックスカルバート１ピース分の変位 (m)", drwFont12, 3.8)
        CurrentY = CurrentY + hgt * 1.2
        Call Lprint(imgprt, "θ　；目地部断面での単位モーメントあたりの回転角 (rad)", drwFont12, 3.8)
        CurrentY = CurrentY + hgt * 1.2
        ' CurrentY is not advanced past this last legend line, so the caller decides the spacing
        ' that follows.
        Call Lprint(imgprt, "ｋθ；ボックスカルバート目地部の回転ばね定数  (kN･m／rad)", drwFont12, 3.8)

    End Sub


    '
    '    関数名 : Print_10_2P
    '
    '    概  要 : 横方向の釣り合い
    '
    '    返り値 :なし
    '
    '    機能説明 :    横方向モデル計算書（5-1-(2)追加分）
    '
    '    備  考 :なし
    '
    Public Sub Print_10_2P(ByRef imgprt As String)

        Dim wid, hgt As Double

        Dim KasiSize As SizeF = New SizeF
        Dim Green1, Blue1 As Integer
        Dim oPrevColor, oColor As System.Drawing.Color
        Dim g As Object

        Dim s1 As String
        Dim zz As String

        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        KasiSize = g.Graphics.MeasureString("あ", drwFont12)
        wid = KasiSize.Width
        hgt = KasiSize.Height

        Call Lprint(imgprt, "　図 5-1-a 鋼材配置より圧縮縁から中立軸までの距離 Ｘhを求めると、", drwFont12, 2.5)
        CurrentY = CurrentY + hgt * 1
        Call Lprint(imgprt, "下記式が導かれ、", drwFont12, 2.5)
        CurrentY = CurrentY + hgt * 1.5
        ' The first Horiz_Danmen block is always printed with argument 0. A second block with
        ' argument 3 follows after another 1.5-line gap only when P_Size.Kata equals 2.
        Call Horiz_Danmen(imgprt, 0)
        CurrentY = CurrentY + hgt * 1.5
        If P_Size.Kata = 2 Then
            Call Horiz_Danmen(imgprt, 3)
        End If
    End Sub

End Module
