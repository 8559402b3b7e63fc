' Two routines print sections of a calculation report onto a drawing surface chosen by imgprt:
' either the printer object g_p or the file object g_f. Each one measures a full-width character
' in drwFont12 and uses its height as the line step. Before each Lprint call, it moves the shared
' CurrentY (and once CurrentX) forward, so the order of the statements sets the layout. Each
' routine pastes a bitmap from the template\IMG folder and prints fixed text plus values read from
' Define. Print_Ryu_v reports the displacement count for liquefaction at right angles to the
' pipeline, and Print_Tori_1 reports the count at connections to structures.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Module Print00

    ''' <summary>
    ''' Prints the sub-heading as number-(number1+1), so passing 3 and 0 prints "3-1".
    ''' </summary>
    Sub Print_Ryu_v(ByRef imgprt As String, ByRef number As Short, ByRef number1 As Short)
        Dim Yoko, Tate As Double
        Dim img As Object
        Dim PGazou As System.Drawing.Image
        Dim gh_1(5) As String, kh_1(5) As Double, ch_1(5) As Double
        Dim ddd As Short, gh As Double, th As Double
        Dim penDW As New Pen(System.Drawing.Brushes.Black)
        Dim siz As New SizeF
        Dim img_v As Object

        ' Under Option Compare Text this test ignores case, and any other value draws to g_f.
        If imgprt = "Printer" Then
            img_v = g_p
        Else
            img_v = g_f
        End If

        img = img_v.Graphics

        ' The height of one full-width character is the unit for every vertical step below; for
        ' example, Tate * 1.2 is one body line.
        siz = img.MeasureString("あ", drwFont12)

        Yoko = siz.Width
        Tate = siz.Height

        Call Lprint(imgprt, " " & Trim(Str(number)) & "-" & Trim(Str(number1 + 1)) & " 管路に直角に流動化が生じる場合", drwFont12, 1)

        CurrentY = CurrentY + (Tate * 2)
        ' Index 1 is used for both Jisin_Renamed and Zai.Ua; in Print_Tori_1 that index is the one
        ' printed with the level 2 ground motion label.
        ddd = 1

        '図の貼り付け
        gh = FILOPEN.LMARGIN + 3.5 * Define.Prt.unit
        ' th keeps the heading's Y so the text beside the figure starts at this height, while the
        ' bitmap itself is drawn two lines lower.
        th = CurrentY
        CurrentX = gh

        CurrentY = CurrentY + (Tate * 2)

        PGazou = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\15－3 管路に直角に流動化が生じる場合.bmp")
        img.DrawImage(PGazou, CurrentX, CurrentY, PGazou.Width, PGazou.Height)
        ' Disposing right after drawing releases the bitmap loaded from disk before the rest of
        ' the page is printed.
        PGazou.Dispose()


        CurrentY = th
        Call Lprint(imgprt, "図のようにボックスカルバート長手", drwFont12, 11)
        CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "方向に引張変形が生じる場合には総", drwFont12, 11)
        CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "変位量δを吸収出来るよう図により", drwFont12, 11)
        CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "可とうボックスカルバートを設置す", drwFont12, 11)
        CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "る。", drwFont12, 11)




        ' The eight-line jump moves below the figure area before the formula is printed.
        CurrentY = CurrentY + (Tate * 8)
        Call Lprint(imgprt, "ｎ＝δ／ｕａ", drwFont12, 5)
        CurrentY = CurrentY + (Tate * (1.2))
        ' Ua is divided by 1000 before formatting, whereas δRyu is printed as stored.
        Call Lprint(imgprt, "＝" & DataFMT(Define.Jisin_Renamed(ddd).δRyu, 3, 8, 5) & "／" & DataFMT(Define.Zai.Ua(ddd) / 1000, 3, 7, 5), drwFont12, 5.4)
        CurrentY = CurrentY + (Tate * (1.2))
        ' Ryukato(1) is only printed here; the rounding up to an even count that the note
        ' describes is not done in this routine.
        Call Lprint(imgprt, "＝" & Trim(Str(Define.Jisin_Renamed(ddd).Ryukato(1))) & "　箇所　[切り上げて偶数箇所にする。]", drwFont12, 5.4)
        CurrentY = CurrentY + (Tate * 3)

        Call Lprint(imgprt, "よって　Ｌ＝" & DataFMT(Define.Zai.Rlen, 3, 8, 5) & " m に対し、" & Trim(Str(Define.Jisin_Renamed(ddd).Ryukato(1))) & "個の可とうボックスカルバートを配置する。", drwFont12, 3)


        CurrentY = CurrentY + Tate * 2
        Call Lprint(imgprt, "ここで", drwFont12, 3)
        Call Lprint(imgprt, "　ｎ；必要可とうボックスカルバート本数（小数点以下切上げ）", drwFont12, 5.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "　δ；流動化による総変位量", drwFont12, 5.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "ｕａ；可とうボックスカルバートの許容変位量", drwFont12, 5.5)
        penDW.Dispose()
        img = Nothing
    End Sub

    Sub Print_Tori_1(ByRef imgprt As String, ByRef number1 As Short, ByRef number2 As Short)
        Dim LenB As Double
        Dim Tate As Double
        Dim img As Object
        Dim gh_1(5) As String, kh_1(5) As Double, ch_1(5) As Double
        Dim gap As Double
        Dim PGazou As System.Drawing.Image
        Dim gh1 As Double
        Dim penDW As New Pen(System.Drawing.Brushes.Black)
        Dim siz As New SizeF
        Dim img_v As Object

        If imgprt = "Printer" Then
            img_v = g_p
        Else
            img_v = g_f
        End If

        img = img_v.Graphics

        siz = img.MeasureString("あ", drwFont12)

        LenB = siz.Width
        Tate = siz.Height

        ' Prints the chapter heading number1 first, then the sub-heading number1-number2.
        Call Lprint(imgprt, Trim(Str(number1)) & "．構造物との取付部", drwFont12, 1)

        CurrentY = CurrentY + (Tate * 2)
        Call Lprint(imgprt, " " & Trim(Str(number1)) & "-" & Trim(Str(number2)) & " 構造物との取付部", drwFont12, 1)

        CurrentY = CurrentY + (Tate * 2)
        Call Lprint(imgprt, "　「下水道施設の耐震対策指針と解説」によれば「独立管廊では、構造物真近の継手部", drwFont12, 1.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "に被害が集中した」とあり、構造物との取付部が耐震上問題となっている。また、「ガ", drwFont12, 1.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "ス導管耐震設計指針」の中の「一般（中・低圧）ガス導管耐震設計指針」によれば、構", drwFont12, 1.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "造物との取付部における許容変位量は、Ｕo＝ 5cmと規定している。", drwFont12, 1.5)
        CurrentY = CurrentY + (Tate * 1.2)
        Call Lprint(imgprt, "　したがって、構造物との取付部には最低１カ所以上設置するものとする。", drwFont12, 1.5)

        CurrentY = CurrentY + (Tate * 2)
        Call Lprint(imgprt, "  (1) 必要可とうボックスカルバート本数の算出", drwFont12, 1)

        CurrentY = CurrentY + (Tate * 2)
        Call Lprint(imgprt, "　必要可とうボックスカルバートの本数は次式により求める。", drwFont12, 2)

        CurrentY = CurrentY + (Tate * (2))
        gh1 = CurrentY
        CurrentX = CurrentX + (LenB * 2)
        gap = CurrentX


        PGazou = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\14－1 構造物との取付部.bmp")
        img.DrawImage(PGazou, CurrentX, CurrentY, PGazou.Width, PGazou.Height)
        CurrentY = CurrentY + (PGazou.Height) + (Tate * 1)
        PGazou.Dispose()

        ' Resetting CurrentY from gh1 discards the advance made after drawing, so the formula sits
        ' 7.5 Define.Prt.unit below the figure's top whatever the bitmap's height.
        CurrentY = gh1 + (7.5 * Define.Prt.unit)
        Call Lprint(imgprt, "ｎ＝Ｕo／ｕａ" & _
                            "　　　小数点以下切上げとする。", drwFont12, 4)
        CurrentY = CurrentY + (Tate * (1.2))
        ' Uo appears as the literal 50.0; only Ua(0) comes from data, and N_kouzou(0) is printed
        ' as already computed.
        Call Lprint(imgprt, "＝50.0／" & DataFMT(Define.Zai.Ua(0), 1, 4, 5), drwFont12, 4.5)
        CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "＝" & Str(Define.Zai.N_kouzou(0)) & " 個", drwFont12, 4.5)

        ' A second result block appears only when LevelFlag is 2 and the two allowances differ.
        ' The Ua(0) result then gets the level 1 label on its own line height, and the Ua(1)
        ' result gets the level 2 label.
        If Define.LevelFlag = 2 And Define.Zai.Ua(0) <> Define.Zai.Ua(1) Then
            Call Lprint(imgprt, "‥‥レベル１地震動時", drwFont12, 10)
            CurrentY = CurrentY + (Tate * 2)
            Call Lprint(imgprt, "ｎ＝50.0／" & DataFMT(Define.Zai.Ua(1), 1, 4, 5), drwFont12, 4)
            CurrentY = CurrentY + (Tate * (1.2))
            Call Lprint(imgprt, "＝" & Str(Define.Zai.N_kouzou(1)) & " 個", drwFont12, 4.5)
            Call Lprint(imgprt, "‥‥レベル２地震動時", drwFont12, 10)
        Else
            ' This branch advances two lines where the other advanced 3.2, so with a single result
            ' the legend starts 1.2 lines higher.
            CurrentY = CurrentY + (Tate * 2)
        End If

        CurrentY = CurrentY + (Tate * 3)
        Call Lprint(imgprt, "ここに", drwFont12, 4)
        ' Each legend line advances CurrentY after printing, unlike the rest of the routine, which
        ' advances before printing.
        Call Lprint(imgprt, "ｎ ；必要可とうボックスカルバート本数", drwFont12, 6): CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "Ｕo；取付部における許容変位量＝50mm", drwFont12, 6): CurrentY = CurrentY + (Tate * (1.2))
        Call Lprint(imgprt, "ｕa；可とうボックスカルバート１個当りの許容変位量", drwFont12, 6)
        penDW.Dispose()
        img = Nothing
    End Sub

End Module
