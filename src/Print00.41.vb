' Lays out the ground-condition pages of a calculation report, drawing either on g_p or, for any
' imgprt value other than "Printer", on g_f. Print_1P writes the section heading, the box-size
' line, the seismic zone and the model figure with its caption. Print_2P writes the next
' subsection, which explains layer averaging and gives the formulas for average unit weight and
' the characteristic value TG. Both position each piece by moving the shared CurrentY (and
' sometimes CurrentX) before calling Lprint or Cprint, so each line's place depends on every step
' before it. Option Compare Text makes the "Printer" test ignore case.
Option Compare Text

Imports 可とう拡販用.ClsComFunc
Imports 可とう拡販用.FILE_Renamed
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Module Print00


    Public Sub Print_2P(ByRef imgprt As String)
        Dim X As Double
        Dim Y As Double
        Dim txt As String
        Dim obj As Object
        'フォント変換用

        '最初に文字サイズを取得(注意)表10-1.1
        Dim size As New SizeF

        Dim txtl As Double
        Dim UnderY As Double    '記録ポジション

        ' txt receives "4" or "2" by implicit conversion and serves as the chapter number in every
        ' heading below.
        If P_Size.Kozo = 2 Then
            txt = 4
        Else
            txt = 2
        End If

        ' Any other value, including an empty string, selects g_f.
        If imgprt = "Printer" Then
            obj = g_p
        Else
            obj = g_f
        End If
        With obj.Graphics
            ' Y is the height of a full-width glyph in drwFont12; formula offsets below are
            ' multiples of Y, while prose lines step by Prt.unit.
            size = .MeasureString("あ", drwFont12)
            X = size.Width
            Y = size.Height

            Dim w As Double = .VisibleClipBounds.Width

            Lprint(imgprt, " " & txt & "-2 地盤条件と地盤定数の設定", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 0.8

            ' The figure number follows the same Kozo test as the caption printed by Print_1P, so
            ' the text and the figure agree.
            If P_Size.Kozo = 2 Then
                Lprint(imgprt, "　ボーリング柱状図、物理試験結果より、図 4-1 に示すような層区分、層厚及び単", drwFont12, 2)
            Else
                Lprint(imgprt, "　ボーリング柱状図、物理試験結果より、図 2-1 に示すような層区分、層厚及び単", drwFont12, 2)
            End If

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "位体積重量が求められる。物理試験を行わなかった場合の土の単位体積重量は、道", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 0.6
            If P_Size.Kozo = 2 Then
                Lprint(imgprt, "路橋示方書Ｖ耐震設計編を参考にして推定する。図 4-1 には表層地盤のみを記して", drwFont12, 2)
            Else
                Lprint(imgprt, "路橋示方書Ｖ耐震設計編を参考にして推定する。図 2-1 には表層地盤のみを記して", drwFont12, 2)
            End If

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "いるが、その下位には砂質土質の場合はＮ値50以上、粘性土質の場合はＮ値が２５", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "以上の地層の上面、またはせん断弾性波速度 300m/sec以上の基盤が埋積している。", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "　応答変位法を用いて耐震設計を行うのに必要な、せん断変形係数 Gs、表層地盤の", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "せん断弾性波速度 Vsは、なるべく実測により求めるのが望ましいが、本設計では設", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "計施工要領（案）2.2.2.に示されるＮ値との関係を用いて求める。", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 1.2
            Lprint(imgprt, "  " & txt & "-2-1 表層地盤の一層系への置き換え", drwFont12, 1)

            CurrentY = CurrentY + Prt.unit * 1.2
            CurrentX = FILOPEN.LMARGIN + Prt.unit * 1.8
            Lprint(imgprt, "   (1)各地層の平均Ｎ値の設定", drwFont12, 1)

            CurrentY = CurrentY + Prt.unit * 1.6
            ' The heading is built piecewise: txtl is the last argument of each Cprint and the
            ' start column of the next piece, so the parts run on along one line. Dropping 0.4Y
            ' and rising back draws "teq" as a smaller subscript and returns to the baseline.
            Cprint(imgprt, "   (2)表層地盤の土の平均単位体積重量 γ", drwFont12, 1, txtl)
            CurrentY = CurrentY + Y * 0.4
            Cprint(imgprt, "teq", drwFont9, txtl, txtl)
            CurrentY = CurrentY - Y * 0.4
            Cprint(imgprt, "の算定", drwFont12, txtl, txtl)

            CurrentY = CurrentY + Y * 3

            CurrentY = CurrentY + Y * 0.6
            ' This row's CurrentY is the formula baseline, called B in the comments below.
            Cprint(imgprt, "γ", drwFont12, 4, txtl)
            CurrentY = CurrentY + Y * 0.4
            Cprint(imgprt, "teq", drwFont9, txtl, txtl)
            CurrentY = CurrentY - Y * 0.4

            Cprint(imgprt, "＝", drwFont12, txtl, txtl)

            LineLen2(imgprt, "＝", drwFont12, txtl, 2.5)


            ' The numerator sits 1.2Y above B, and UnderY keeps that line. With -0.8Y and then
            ' +1.8Y, "n" lands at B-2.0Y and "i=1" at B-0.2Y, and then the numerator line is
            ' restored.
            CurrentY = CurrentY - Y * 1.2
            Cprint(imgprt, "Σγ", drwFont12, txtl, txtl)
            UnderY = CurrentY
            CurrentY = CurrentY - Y * 0.8
            Lprint(imgprt, "n", drwFont9, txtl - 0.9)
            CurrentY = CurrentY + Y * 1.8
            Lprint(imgprt, "i=1", drwFont9, txtl - 1)
            CurrentY = UnderY


            CurrentY = CurrentY + Y * 0.4
            Cprint(imgprt, "ti", drwFont9, txtl - 0.1, txtl)
            CurrentY = CurrentY - Y * 0.4
            Cprint(imgprt, "・Ηi", drwFont12, txtl - 0.1, txtl)
            ' Moving +1.9Y from B-1.2Y puts the denominator Η at B+0.7Y, below the "＝" row.
            CurrentY = CurrentY + Y * 1.9
            Lprint(imgprt, "Η", drwFont12, 6.8)


            ' The explanation rows start at B+2.2Y.
            CurrentY = CurrentY + Y * 1.5
            Cprint(imgprt, "ここに γ", drwFont12, 5.5, txtl)
            CurrentY = CurrentY + Y * 0.4
            Cprint(imgprt, "ti", drwFont9, txtl, txtl)
            CurrentY = CurrentY - Y * 0.4
            Cprint(imgprt, "；ｉ番目の単位体積重量 ", drwFont12, 8, txtl)
            ' The small "3" is the exponent of m³; unlike the subscripts it is not shifted.
            Cprint(imgprt, "(kN/ｍ", drwFont12, txtl, txtl)
            Cprint(imgprt, "3", drwFont9, txtl, txtl)
            Cprint(imgprt, ")", drwFont12, txtl, txtl)

            CurrentY = CurrentY + Y * 1.2
            Lprint(imgprt, "　　　 Ηi", drwFont12, 5.5)
            Lprint(imgprt, "；ｉ番目の地層の厚さ (m)", drwFont12, 8)

            CurrentY = CurrentY + Y * 1.2
            Lprint(imgprt, "　　　 Η", drwFont12, 5.5)
            Lprint(imgprt, "；表層地盤の厚さ (m)", drwFont12, 8)


            CurrentY = CurrentY + Y * 2
            Cprint(imgprt, "   (3)表層地盤の特性値Ｔ", drwFont12, 1, txtl)
            CurrentY = CurrentY + Y * 0.2
            Cprint(imgprt, "Ｇ", drwFont9, txtl, txtl)
            CurrentY = CurrentY - Y * 0.2
            Cprint(imgprt, "の算定", drwFont12, txtl, txtl)


            CurrentY = CurrentY + Y * 2
            Lprint(imgprt, "　要領（案）2.2.1.より次式で求める。", drwFont12, 3)


            CurrentY = CurrentY + Y * 3
            Cprint(imgprt, "Ｔ", drwFont12, 4, txtl)
            CurrentY = CurrentY + Y * 0.2
            Cprint(imgprt, "Ｇ", drwFont9, txtl, txtl)
            CurrentY = CurrentY - Y * 0.2
            Cprint(imgprt, "＝Σ", drwFont12, txtl, txtl)
            ' The same limit placement with Σ on baseline B puts "n" at B-0.8Y and "i=1" at
            ' B+1.0Y.
            UnderY = CurrentY
            CurrentY = CurrentY - Y * 0.8
            Lprint(imgprt, "n", drwFont9, txtl - 0.5)
            CurrentY = CurrentY + Y * 1.8
            Lprint(imgprt, "i=1", drwFont9, txtl - 0.6)
            CurrentY = UnderY
            LineLen2(imgprt, "＝Σ", drwFont12, txtl, 1.1)
            ' 4Ηi goes at B-0.6Y and Ｖsi at B+0.6Y, stacked above and below the row that LineLen2
            ' was given.
            CurrentY = CurrentY - Y * 0.6
            Lprint(imgprt, "4Ηi", drwFont12, txtl)
            CurrentY = CurrentY + Y * 1.2
            Lprint(imgprt, "Ｖsi", drwFont12, txtl)

            CurrentY = CurrentY + Y * 3
            Lprint(imgprt, "ここに Ηi ；ｉ番目の地層の厚さ (m)", drwFont12, 5.5)

            CurrentY = CurrentY + Y * 1.2
            Lprint(imgprt, "　　　 Ｖsi；ｉ番目の地層の平均せん断弾性波速度 (m/s)", drwFont12, 5.5)

            CurrentY = CurrentY + Y * 2
            Lprint(imgprt, "Ｖsiの値は次式による。", drwFont12, 5.5)


            CurrentY = CurrentY + Y * 2
            Lprint(imgprt, "粘性土層の場合", drwFont12, 6.5)

            CurrentY = CurrentY + Y * 3
            ' The small "1/3" is printed as the exponent; the N ranges are text only and nothing
            ' is computed here.
            Cprint(imgprt, "Ｖsi＝100･Ｎi", drwFont12, 7.5, txtl)
            Cprint(imgprt, "1/3", drwFont9, txtl, txtl)
            Cprint(imgprt, "　（1≦Ｎi≦25）", drwFont12, txtl, txtl)

            CurrentY = CurrentY + Y * 2
            Lprint(imgprt, "砂質土層の場合", drwFont12, 6.5)
            CurrentY = CurrentY + Y * 3
            Cprint(imgprt, "Ｖsi＝80･Ｎi", drwFont12, 7.5, txtl)
            Cprint(imgprt, "1/3", drwFont9, txtl, txtl)
            Cprint(imgprt, "　（1≦Ｎi≦50）", drwFont12, txtl, txtl)

            CurrentY = CurrentY + Y * 3
            Lprint(imgprt, "Ｎi ；標準貫入試験によるｉ番目の地層の平均Ｎ値", drwFont12, 7)


        End With
    End Sub


    Public Sub Print_1P(ByVal imgPrt As String)
        Dim buf As String = ""
        Dim st As String
        Dim obj As Object


        If imgPrt = "Printer" Then
            obj = g_p
        Else
            obj = g_f
        End If
        With obj.Graphics
            Dim w As Double = .VisibleClipBounds.Width

            ' st gets "4" or "2" by the same Kozo rule as Print_2P, so the numbering runs on from
            ' st-1 to st-2.
            If P_Size.Kozo = 2 Then
                st = 4
            Else
                st = 2
            End If

            ' Kata 1 prints one width; otherwise the two widths are shown summed in parentheses.
            ' "####0" prints a whole number, so Bi 2000, Hi 1500, L 3000 gives "・－2000×1500×3000".
            If P_Size.Kata = 1 Then
                Lprint(imgPrt, "・－" & Format(P_Size.Bi, "####0") & "×" & Format(P_Size.Hi, "####0") & _
                  "×" & Format(P_Size.L, "####0"), drwFont13, 3)
            Else
                Lprint(imgPrt, "・－" & "(" & Format(P_Size.Bi1, "####0") & "＋" & Format(P_Size.Bi2, "####0") & _
                  ")×" & Format(P_Size.Hi, "####0") & "×" & Format(P_Size.L, "####0"), drwFont13, 3)
            End If

            Lprint(imgPrt, "□", drwFont13, 3)

            CurrentY = CurrentY + Prt.unit * 0.8
            Lprint(imgPrt, st & ".地盤条件", drwFont12, 1)

            CurrentY = CurrentY + Prt.unit * 0.8
            Lprint(imgPrt, " " & st & "-1 計算モデルの設定", drwFont12, 1)


            CurrentY = CurrentY + Prt.unit * 0.8

            ' Tiki 0, 1 and 2 give Ａ, Ｂ and Ｃ; any other value leaves buf empty, and the sentence
            ' prints with no zone letter.
            Select Case S_data.Tiki
                Case 0
                    buf = "Ａ"
                Case 1
                    buf = "Ｂ"
                Case 2
                    buf = "Ｃ"
            End Select
            Lprint(imgPrt, "耐震設計上の地域区分は、" & buf & "地域とする。", drwFont12, 2)

            CurrentY = CurrentY + Prt.unit * 2

            ' Print_Z1_1 gets the same target string; the unit note below is drawn at whatever
            ' CurrentX and CurrentY hold when it returns.
            Print_Z1_1(imgPrt)

            ' DrawString draws straight onto the chosen surface's Graphics rather than going
            ' through Lprint, so CurrentY is advanced by hand after it.
            .DrawString("　単位：ｍ", drwFont10, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Prt.unit * 0.8
            Lprint(imgPrt, "図 " & st & "-1 可とうボックスカルバートおよび土質一般図", drwFont12, 5)
        End With
    End Sub

End Module
