' Draws two report sections, one on bends and one on permanent ground strain from
' liquefaction-induced flow, onto either the printer surface g_p or the on-screen surface g_f.
' Both subs share the module-level CurrentX/CurrentY cursor. They move it down by multiples of the
' measured height of one full-width character after each printed line. Option Compare Text makes
' the imgprt check case-insensitive, so "printer" also selects the printer.
Option Compare Text
Imports 可とう拡販用.Module1
Imports 可とう拡販用.Module2
Imports 可とう拡販用.Module3
Partial Module Print00
    '印刷用座標
    'フォント

    '------------------------------------------------------------------------------------
    '   条件付き許容値　　屈曲部
    '
    '   Parameter   I   imgprt          印刷先（Printer:プリンタ  Picture:画面）
    '               I   number          章番号
    '------------------------------------------------------------------------------------
    Public Sub Print_kukyoku(ByRef imgprt As String, ByRef number As Short)
        Dim SizeWidth As Double
        Dim SizeHeight As Double
        Dim Obj As Object
        Dim img As Image
        Dim myPen As Pen = New Pen(Brushes.Black)
        Dim SizeIF As New SizeF

        ' Any value other than "Printer" selects the screen surface. Obj is late-bound, so
        ' .Graphics is resolved at run time on whichever object was chosen.
        If imgprt = "Printer" Then
            Obj = g_p
        Else
            Obj = g_f
        End If

        '文字のサイズを計算する
        With Obj.Graphics
            ' The size of one full-width character is the layout unit. A gap of SizeHeight * 2
            ' leaves two text lines, and SizeHeight * 1.2 is normal line spacing.
            SizeIF = .MeasureString("あ", drwFont12)
            SizeWidth = SizeIF.Width
            SizeHeight = SizeIF.Height
            Lprint(imgprt, Trim(Str(number)) & "．屈曲部", drwFont12, 1)
            CurrentY = CurrentY + SizeHeight * 2
            Lprint(imgprt, "　屈曲部においては地震時の歪みが集中する傾向があるため、下図のように可とう", drwFont12, 2)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "ボックスカルバートを設けるものとする。", drwFont12, 2)
            CurrentY = CurrentY + SizeHeight * 2.2

            Dim py As Double
            ' py keeps the top of the first picture so the second can sit beside it, and px keeps
            ' its left edge so the third can return to that column.
            py = CurrentY
            CurrentX = CurrentX + SizeWidth * 2
            Dim px As Double
            px = CurrentX

            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\13．屈曲部01.bmp")
            ' Images are drawn at their own pixel width and height with no scaling, so the layout
            ' depends on the bitmap sizes.
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
            CurrentY = CurrentY + img.Height + SizeHeight * 1
            Lprint(imgprt, "平面屈曲部", drwFont12, 4)

            ' The second picture goes to the right of the first, shifted by the first image's
            ' width plus three character widths, with its top level with the first.
            CurrentY = py
            CurrentX = CurrentX + img.Width + SizeWidth * 3
            ' Each image is disposed before the variable is reused, releasing the loaded bitmap.
            img.Dispose()
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\13．屈曲部02.bmp")
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
            CurrentY = CurrentY + img.Height + SizeHeight * 1
            img.Dispose()
            Lprint(imgprt, "平面屈曲部", drwFont12, 12)

            ' The third picture returns to the left column. Its vertical position continues from
            ' below the second picture's caption.
            CurrentX = px
            CurrentY = CurrentY + SizeHeight * 2
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\13．屈曲部03.bmp")
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
            CurrentY = CurrentY + img.Height + SizeHeight * 1
            img.Dispose()
            Lprint(imgprt, "鉛直屈曲部", drwFont12, 4)
        End With
        myPen.Dispose()
    End Sub
    '------------------------------------------------------------------------------------
    '   条件付き許容値　　流動化による地盤の永久ひずみへの適応条件
    '
    '   Parameter   I   imgprt          印刷先（Printer:プリンタ  Picture:画面）
    '               I   number          章番号
    '------------------------------------------------------------------------------------
    Public Sub Print_Ryu(ByRef imgprt As String, ByRef number As Short)
        Dim SizeWidth As Double
        Dim SizeHeight As Double
        Dim Obj As Object
        Dim myPen As Pen = New Pen(Brushes.Black)
        Dim SizeIF As New SizeF
        Dim sngposset As Double
        Dim jyusyo As Short

        If imgprt = "Printer" Then
            Obj = g_p
        Else
            Obj = g_f
        End If

        '文字のサイズを計算する
        With Obj.Graphics
            SizeIF = .MeasureString("あ", drwFont12)
            SizeWidth = SizeIF.Width
            SizeHeight = SizeIF.Height
            Lprint(imgprt, Trim(Str(number)) & ".流動化　＜レベル２のみ＞", drwFont12, 1)
            CurrentY = CurrentY + SizeHeight * 2

            ' jyusyo picks entry 1 of Jisin_Renamed for the decision below, the same entry read
            ' directly for the liquefaction line.
            jyusyo = 1

            Lprint(imgprt, Trim(Str(number)) & "-1 流動化による地盤の永久ひずみ", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 2
            Lprint(imgprt, "　「下水道施設の耐震対策指針と解説」によれば、レベル２地震動による地盤の永久ひ", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "ずみとして次の３項目を設定されている。", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "① 護岸近傍（護岸より100m以内）における液状化地盤の永久ひずみ（引張り）は1.5％", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "　 とする。", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "② 護岸線より100m以上離れた液状化地盤の永久ひずみ（引張り）は1.2％とする。", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "③ 非液状化の傾斜地盤（地表面勾配が5％以上の盛土）における永久ひずみ（引張り）", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "　 は1.3％とする。", drwFont12, 1.5)
            CurrentY = CurrentY + SizeHeight * 2

            Lprint(imgprt, "条件　1) 流動化の方向：", drwFont12, 2)
            ' Each direction flag equal to 1 prints on its own row, so both directions can be
            ' listed.
            If Zai.R_h = 1 Then
                Lprint(imgprt, "管路に平行", drwFont12, 8)
                CurrentY = CurrentY + SizeHeight * 1.2
            End If
            If Zai.R_v = 1 Then
                Lprint(imgprt, "管路に直角", drwFont12, 8)
                CurrentY = CurrentY + SizeHeight * 1.2
            End If
            Lprint(imgprt, "2) 設置延長　ＬＬ：" & DataFMT(Zai.Rlen, 3, 8, 5) & "m", drwFont12, 3.4)
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "3) 設置位置　　Ｓ：護岸より" & DataFMT(Zai.Riti, 3, 8, 5) & "m", drwFont12, 3.4)
            CurrentY = CurrentY + SizeHeight * 1.2
            ' sngposset is passed to Cprint and then used as the position of the yes/no answer, so
            ' the answer follows the label on the same row.
            Cprint(imgprt, "4) 液状化判定　　：", drwFont12, 3.4, sngposset)
            If Jisin_Renamed(1).liquid_h > 0 Then
                Lprint(imgprt, "する", drwFont12, sngposset)
            Else
                Lprint(imgprt, "しない", drwFont12, sngposset)
            End If
            CurrentY = CurrentY + SizeHeight * 1.2
            Lprint(imgprt, "5) 地表面勾配（盛土）：" & DataFMT(Zai.Rsya, 2, 6, 5) & "％", drwFont12, 3.4)
            CurrentY = CurrentY + SizeHeight * 2

            ' Case choice: liquefied within 100 m of the revetment uses 1.5%, liquefied beyond 100
            ' m uses 1.2%, and non-liquefied with a slope of 5% or more uses 1.3%. Otherwise no
            ' flow occurs. The bounds are inclusive: Riti = 100 takes the 1.5% branch and Rsya = 5
            ' takes the 1.3% branch. For example, Rlen = 20 with Riti = 50 shows 1.5/100×20.
            If Jisin_Renamed(jyusyo).liquid_h > 0 Then
                If Zai.Riti <= 100 Then
                    Lprint(imgprt, "液状化し、護岸より100m以内であるので、", drwFont12, 5)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    Lprint(imgprt, "永久歪み δ＝1.5／100×" & DataFMT(Zai.Rlen, 3, 8, 5), drwFont12, 9)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    ' The result line prints the stored δRyu rather than recomputing it from Rlen
                    ' here, so it shows whatever value was calculated earlier.
                    Lprint(imgprt, "　　　　　 ＝" & DataFMT(Jisin_Renamed(jyusyo).δRyu, 3, 8, 5) & " m", drwFont12, 9)
                Else
                    Lprint(imgprt, "液状化し、護岸より100m以上であるので、", drwFont12, 5)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    Lprint(imgprt, "永久歪み δ＝1.2／100×" & DataFMT(Zai.Rlen, 3, 8, 5), drwFont12, 9)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    Lprint(imgprt, "　　　　　 ＝" & DataFMT(Jisin_Renamed(jyusyo).δRyu, 3, 8, 5) & " m", drwFont12, 9)
                End If
            Else
                If Zai.Rsya >= 5 Then
                    Lprint(imgprt, "非液状化で、地盤面勾配が5％以上の盛土であるので、", drwFont12, 5)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    ' This branch indents its formula at 5.5 instead of 9, so its layout differs
                    ' from the liquefied cases.
                    Lprint(imgprt, "永久歪み δ＝1.3／100×" & DataFMT(Zai.Rlen, 3, 8, 5), drwFont12, 5.5)
                    CurrentY = CurrentY + SizeHeight * 1.2
                    Lprint(imgprt, "　　　　　 ＝" & DataFMT(Jisin_Renamed(jyusyo).δRyu, 3, 8, 5) & " m", drwFont12, 5.5)
                Else
                    Lprint(imgprt, "流動化は生じないと判定できる。", drwFont12, 5)
                End If
            End If
            ' Four blank line heights separate this section from whatever is printed next.
            CurrentY = CurrentY + SizeHeight * 4
        End With
        myPen.Dispose()
    End Sub
End Module
