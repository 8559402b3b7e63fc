' Prints section (3), the ground natural period difference, on the printer or file drawing surface
' chosen by imgprt. After Print_Z1_2 runs, each line is drawn at the shared CurrentY, advanced by
' multiples of one character's height. T_data.HenTs is compared with 0.3 sec to print the case 1
' or case 2 text.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
	



    Sub Print_Tiban_2(ByRef imgprt As String)

        Dim x, y As Double
        Dim obj As Object

        Dim Pen As Pen = New Pen(Brushes.Black)

        Dim w As SizeF
        w = New SizeF

        ' Any other value, compared case-insensitively under Option Compare Text, selects g_f.
        If imgprt = "Printer" Then
            obj = g_p
        Else
            obj = g_f
        End If
        Dim gr As Object = obj.Graphics
        ' One full-width character's height y sets spacing, e.g. y*2 skips two lines.
        w = gr.MeasureString("あ", drwFont12) '文字の大きさを取得
        x = w.Width
        y = w.Height
        Call Print_Z1_2(imgprt)

        Call Lprint(imgprt, "  (3) 地盤の固有周期差", drwFont12, 1)
        CurrentY += y * 2


        Call Lprint(imgprt, "⊿Ｔ＝│Ｔs1－Ｔs2│", drwFont12, 2.5)
        CurrentY += y * 1.2

        Call Lprint(imgprt, "　　＝│" & DataFMT(S_data.Ts, 3, 6, 5) & "－" & DataFMT(HS_data.Ts, 3, 6, 5) & "│", drwFont12, 2.5)
        CurrentY += y * 1.2

        ' CurrentY is not advanced here, so the following Cprint lands on this same line.
        Call Cprint(imgprt, "　　＝" & DataFMT(T_data.HenTs, 3, 6, 5) & "sec", drwFont12, 2.5, 0)
        ' HenTs of exactly 0.3 still gives case 1, since the test is <=.
        If T_data.HenTs <= 0.3 Then
            Call Cprint(imgprt, "≦ 0.3　　ケース１", drwFont12, 0, 0)
            CurrentY += y * 2
            Call Lprint(imgprt, "＜ケース１＞", drwFont12, 2)
            CurrentY += y * 2
            Call Lprint(imgprt, "　⊿Ｔ≦ 0.3 sec であるので、地盤の急変部とは見なさない。", drwFont12, 2)
        Else
            Call Cprint(imgprt, "＞ 0.3　　ケース２", drwFont12, 0, 0)
            CurrentY += y * 2
            Call Lprint(imgprt, "＜ケース２＞", drwFont12, 2)
            CurrentY += y * 2
            Call Lprint(imgprt, "　⊿Ｔ＞ 0.3 sec であるので、地盤の急変部と見なし、地盤の急変部の長さ２Lの", drwFont12, 2)
            CurrentY += y * 1.2
            Call Lprint(imgprt, "範囲内に斜面の中央から両側に30m間隔で、可とうボックスカルバートを設けること", drwFont12, 2)
            CurrentY += y * 1.2
            Call Lprint(imgprt, "となる。", drwFont12, 2)
        End If


        gr = Nothing
        Pen.Dispose()

    End Sub

End Module
