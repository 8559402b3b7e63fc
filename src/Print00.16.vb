' Renders two pages of a chapter 13 report section that derives equivalent bending stiffness,
' drawing to the printer graphics (g_p) when imgprt equals "Printer" and to the file graphics
' (g_f) otherwise. Each routine measures the full-width character "あ" in drwFont12 and uses its
' height as the line unit, advancing the shared CurrentY cursor by multiples of it between Lprint
' and Cprint calls. Values come from Define.Gosei and Define.Zai. Print_13P prints the method
' text, a figure and item 1) (horizontal), and Print_13P_1 continues with item 2) (vertical) and
' then calls Print_5H for the constants table.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Module Print00
    '13章
	Public Sub Print_13P(ByRef imgprt As String)

        Dim F As Double
        Dim dat10 As Short
        Dim sezF As New SizeF
        Dim S1 As Double, S2 As Double
        Dim gg As Object


        ' Because of Option Compare Text this match ignores case, so "printer" also selects g_p.
        If imgprt = "Printer" Then
            gg = g_p
        Else
            gg = g_f
        End If
        Dim grp As Object = gg.Graphics

        ' S2, the height of one 12-point character, is the vertical unit for every CurrentY step
        ' below.
        sezF = grp.MeasureString("あ", drwFont12)
        S1 = sezF.Width
        S2 = sezF.Height

        Lprint(imgprt, "   (3) 等価曲げ剛性の算出", drwFont12, 1)
        CurrentY += S2 * 2

        Lprint(imgprt, "　等価曲げ剛性の算出方法は、目地部を回転ばねに置き換えた単純ばりモデルの材", drwFont12, 2)
        CurrentY += S2 * 1.2
        Lprint(imgprt, "端に単位モーメント荷重を作用させ、梁中央における変位量δを回転モーメント荷", drwFont12, 2)
        CurrentY += S2 * 1.2
        Lprint(imgprt, "重が作用する単純梁に置き換えて断面二次モーメントを逆算にて算出する。", drwFont12, 2)
        CurrentY += S2 * 2


        '  回転ばねモデル
        CurrentY += S2 * 2

        ' The figure is read from template\IMG under the application folder and drawn at its own
        ' pixel size at the cursor, then disposed as soon as it has been drawn.
        Dim img1 As Image = ImageFromFile(My.Application.Info.DirectoryPath & "\" & "template\IMG\" & "図－解2.4.7等価曲げ剛性の算出.bmp")
        grp.DrawImage(img1, CurrentX, CurrentY, img1.Width, img1.Height)  '寸法を元に表示
        img1.Dispose()

        ' The 13-line skip is fixed rather than taken from img1.Height, so the caption position
        ' does not follow the bitmap's actual height.
        CurrentY += S2 * 13
        Lprint(imgprt, "図－解 2.4.7.等価曲げ剛性の算出", drwFont12, 6)
        CurrentY += S2 * 2 '1#

        CurrentY += S2 * 1.2

        Cprint(imgprt, "　前項で求めた水平・鉛直方向Ｋ", drwFont12, 2, F)
        ' Dropping the cursor 0.2 line and switching to drwFont9 prints θ as a subscript of K, and
        ' the next line restores the baseline.
        CurrentY += S2 * 0.2
        Cprint(imgprt, ("θ"), drwFont9, F, F)
        CurrentY -= S2 * 0.2
        Cprint(imgprt, "（回転ばね定数）を用いて計算すると、", drwFont12, F, F)
        CurrentY += S2 * 2

        Cprint(imgprt, "変位量（水平）δ＝" & DataFMT(DataF_10(Define.Gosei.HeniH, dat10), 3, 6, 5), drwFont12, 3.5, F)
        ' DataF_10 receives dat10, and Data10_Str is called only when dat10 is left nonzero;
        ' otherwise nothing is printed between the value and the " m" unit.
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, " m", drwFont12, F + 0.4)

        CurrentY += S2 * 1.2
        Cprint(imgprt, "　　　（鉛直）δ＝" & DataFMT(DataF_10(Define.Gosei.HeniV, dat10), 3, 6, 5), drwFont12, 3.5, F)
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, " m", drwFont12, F + 0.4)

        CurrentY += S2 * 2

        Lprint(imgprt, "単純梁に回転モーメント荷重を作用させた時の断面二次モーメントＩを逆算する。", drwFont12, 2)
        CurrentY += S2 * 3
        Lprint(imgprt, "    1) 水平方向", drwFont12, 1)
        CurrentY += S2 * 2
        Lprint(imgprt, "　水平方向の断面二次モーメントを求めると、下記式(単純梁の部材端に回転モ", drwFont12, 2)
        CurrentY += S2 * 1.2
        Lprint(imgprt, "ーメント荷重が働いたとき、部材中央に発生するたわみ)が与えられ、", drwFont12, 2)

        CurrentY += S2 * 1.5

        Dim img11 As Image = ImageFromFile(My.Application.Info.DirectoryPath & "\" & "template\IMG\" & "Moment_siki.bmp")
        grp.DrawImage(img11, CurrentX, CurrentY, img11.Width, img11.Height)  '寸法を元に表示
        img11.Dispose()

        CurrentY += S2 * 3.5
        Lprint(imgprt, "　ここに、可とうボックスカルバート１ブロックの半分の長さＸ＝" & DataFMT(Define.Gosei.X_data, 1, 4, 5) & " m（可とう", drwFont12, 2)
        CurrentY += S2 * 1.2
        Lprint(imgprt, "継手間隔中央）を上式に代入すると、", drwFont12, 2)
        CurrentY += S2 * 2
        ' The numerator is L²·(10(2X/L − 3X²/L² + X³/L³) + 10(X/L − X³/L³)), where L =
        ' Define.Zai.Tugite and X = Define.Gosei.X_data. For example, L = 2 and X = 1 give
        ' 4·(10·0.375 + 10·0.375) = 30, which is printed before "／（６×".
        Cprint(imgprt, " δ＝" & DataFMTV(Define.Zai.Tugite ^ 2 * (10 * (2 * Define.Gosei.X_data / Define.Zai.Tugite - 3 * Define.Gosei.X_data ^ 2 / Define.Zai.Tugite ^ 2 + Define.Gosei.X_data ^ 3 / Define.Zai.Tugite ^ 3) + 10 * (Define.Gosei.X_data / Define.Zai.Tugite - Define.Gosei.X_data ^ 3 / Define.Zai.Tugite ^ 3)), 0, 6, 5) & "／（６×", drwFont12, 5, F)
        ' Ec is multiplied by 1000 before formatting and shown as the middle factor of the
        ' denominator.
        Cprint(imgprt, DataFMT(DataF_10(Define.Zai.Ec * 1000, dat10), 2, 4, 5), drwFont12, F, F)
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, "×Ｉh） となり、", drwFont12, F + 0.4)
        CurrentY += S2 * 2
        Cprint(imgprt, " δ＝" & DataFMT(DataF_10(Define.Gosei.HeniH, dat10), 3, 6, 5), drwFont12, 5, F)
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, ("を代入してＩhを求めると、"), drwFont12, F + 0.4)
        CurrentY += S2 * 2
        '<--- 2015.02.09 .4 to .7 modify start 
        ' 　　仕様における変更だが、添え字の設定に不具合あり。改修を実施。
        Cprint(imgprt, "Ｉh＝" & DataFMT(Define.Gosei.IH(1), 4, 7, 5) & "m", drwFont12, 5, F) '1#
        ' Raising the cursor 0.2 line for the 9-point "4" forms the exponent of m⁴, and the
        ' following line lowers it back.
        CurrentY -= S2 * 0.2
        Cprint(imgprt, "4", drwFont9, F, F)
        CurrentY += S2 * 0.2
        Lprint(imgprt, " となる。", drwFont12, F)
        '--->

        grp = Nothing
    End Sub

    '13章
    Public Sub Print_13P_1(ByRef imgprt As String)

        Dim F As Double
        Dim dat10 As Short
        Dim sezF As New SizeF
        Dim S1 As Double, S2 As Double
        Dim gg As Object


        If imgprt = "Printer" Then
            gg = g_p
        Else
            gg = g_f
        End If
        Dim grp As Object = gg.Graphics

        sezF = grp.MeasureString("あ", drwFont12)
        S1 = sezF.Width
        S2 = sezF.Height

        Lprint(imgprt, "    2) 鉛直方向", drwFont12, 1)
        CurrentY += S2 * 2
        Lprint(imgprt, "　水平方向と同様に、", drwFont12, 2)
        CurrentY += S2 * 2
        ' This is the same numerator as in the horizontal case; only the displacement (HeniV) and
        ' the result (IV(1)) differ.
        Cprint(imgprt, " δ＝" & DataFMTV(Define.Zai.Tugite ^ 2 * (10 * (2 * Define.Gosei.X_data / Define.Zai.Tugite - 3 * Define.Gosei.X_data ^ 2 / Define.Zai.Tugite ^ 2 + Define.Gosei.X_data ^ 3 / Define.Zai.Tugite ^ 3) + 10 * (Define.Gosei.X_data / Define.Zai.Tugite - Define.Gosei.X_data ^ 3 / Define.Zai.Tugite ^ 3)), 0, 6, 5) & "／（６×", drwFont12, 5, F)
        Cprint(imgprt, DataFMT(DataF_10(Define.Zai.Ec * 1000, dat10), 2, 4, 5), drwFont12, F, F)
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, "×Ｉv）となり、", drwFont12, F + 0.4)
        CurrentY += S2 * 2
        Cprint(imgprt, " δ＝" & DataFMT(DataF_10(Define.Gosei.HeniV, dat10), 3, 6, 5), drwFont12, 5, F)
        If dat10 <> 0 Then
            Data10_Str(imgprt, dat10, F)
        End If
        Lprint(imgprt, ("を代入してＩvを求めると、"), drwFont12, F + 0.4)
        CurrentY += S2 * 2
        '<--- 2015.02.09 .4 to .7 modify start 
        Psisu(imgprt, "Ｉv＝" & DataFMT(Define.Gosei.IV(1), 4, 7, 5) & "m^4 となる。", drwFont12, 5)
        CurrentY += S2 * 2
        '--->
        Lprint(imgprt, "以上の結果より諸定数をまとめて表 5-1 に示す。", drwFont12, 2)
        CurrentY += S2 * 2
        Lprint(imgprt, "表 5-1 可とうボックスカルバート断面の諸定数", drwFont12, 4)
        CurrentY += S2 * 1.2

        ' Print_5H draws table 5-1 beneath the caption printed just above.
        Call Print_5H(imgprt)


        ' Only the local reference is cleared; the graphics object is not disposed here.
        grp = Nothing
    End Sub

    Public Sub Print_Dentatu(ByRef imgprt As Control)

    End Sub

End Module
