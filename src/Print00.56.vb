' Prints the level-2 earthquake check of joint angular displacement. It lays out θh2 = θo·CRh
' against the limit θa, using values already held in Jisin_Renamed, Keisu, T_data, Zai and C_Size.
' Text goes through Lprint and Cprint, which share the module-level CurrentY cursor. Option
' Compare Text makes the "Printer" test case-insensitive.
Option Compare Text

Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Partial Module Print00

    Public Sub Print_Heni_h2(ByRef imgprt As String)

        Dim p1 As New Pen(Brushes.Black)

        Dim X As Object
        Dim Y As Object
        Dim obj As Object
        Dim Vo As Double
        Dim i As Short
        ' Only the first Jisin_Renamed entry is printed: i stays 1, and every array indexed (1 -
        ' 1) reads element 0.
        i = 1
        '-- 高さの指定
        Dim str_size As SizeF
        str_size = Nothing '構造体だからいるらしい

        ' Exactly "Printer", in any case, draws on g_p; any other value draws on g_f.
        If imgprt = "Printer" Then
            obj = g_p
        Else
            obj = g_f
        End If
        ' Gx is late-bound through an Object, so Graphics is resolved at run time on whichever
        ' target was chosen.
        Dim Gx = obj.Graphics
        ' One full-width character in drwFont12 sets the line step Y, and every vertical move
        ' below is a multiple of it: 2 for a line gap, 0.5 for a subscript.
        str_size = Gx.MeasureString("あ", drwFont12)
        X = str_size.Width
        Y = str_size.Height

        '2) レベル２地震動時
        CurrentY += Y * 2
        Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)
        CurrentY += Y * 2
        ' Vo starts at 0 and is passed as the last argument of each Cprint, and pieces printed
        ' with Vo as their column follow on from the previous piece.
        Cprint(imgprt, "θh2 ＝θo・Ｃ", drwFont12, 3, Vo)
        ' Moving down half a line for the smaller R and then back up prints R as a subscript, so
        ' the text reads θo·CRh.
        CurrentY += Y * 0.5
        Cprint(imgprt, "R", drwFont9, Vo, Vo)
        CurrentY -= Y * 0.5
        Cprint(imgprt, "h　＜θa", drwFont12, Vo, Vo)

        CurrentY += Y * 2
        Cprint(imgprt, "Ｃ", drwFont12, 4, Vo)
        CurrentY += Y * 0.5
        Cprint(imgprt, "R", drwFont9, 4.5, Vo)
        CurrentY -= Y * 0.5
        Cprint(imgprt, "h；継手角変位係数（図9-3-2）は参考資料", drwFont12, 4.7, Vo)

        CurrentY += Y * 2
        Lprint(imgprt, "θo＝Ｖo・２π／Ｌ", drwFont12, 3.5)
        CurrentY += Y * 2
        ' The values are only formatted here; θo, Vo and the other results are taken as already
        ' computed in Jisin_Renamed.
        Cprint(imgprt, "＝" & DataFMT(Jisin_Renamed(i).Vo(1 - 1), 4, 6, 5), drwFont12, 4.2, Vo)
        Cprint(imgprt, "×2×π／" & DataFMT(T_data.L, 1, 5, 5) & "＝" & DataFMT(Jisin_Renamed(i).T_o(1 - 1), 5, 8, 5), drwFont12, Vo, Vo)

        Cprint(imgprt, " rad", drwFont12, Vo, Vo)

        CurrentY += Y * 2
        Dim str As String
        str = "Ｖo＝α2・Ｕh2＝" & DataFMT(Keisu.α2(Jisin_Renamed(i).N_out), 4, 7, 5) & "×" & DataFMT(T_data.Uh(1), 4, 6, 5) & "＝" & DataFMT(Jisin_Renamed(i).Vo(1 - 1), 4, 6, 5)
        Cprint(imgprt, str, drwFont12, 3.5, Vo)
        Lprint(imgprt, " m", drwFont12, Vo)


        '2) レベル２地震動時
        CurrentY += Y * 2

        Cprint(imgprt, "Ｃ", drwFont12, 3.5, Vo)
        CurrentY += Y * 0.5
        Cprint(imgprt, "R", drwFont9, Vo, Vo)
        CurrentY -= Y * 0.5

        Cprint(imgprt, "h＝" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5), drwFont12, Vo, Vo)

        LineLen2(imgprt, "h＝" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5), drwFont12, 7, 5)
        ' Moving the column 5.6 past the previous piece leaves a gap before the reference note.
        Vo += 5.6
        Lprint(imgprt, "（9-3-2 (1)）の算定式を参照", drwFont12, Vo)

        CurrentY += Y * 3
        Cprint(imgprt, "θa＝2･sin", drwFont12, 3.5, Vo)
        ' Raising by 0.2 of a line and then restoring prints -1 as a superscript, giving sin⁻¹.
        CurrentY -= Y * 0.2
        Cprint(imgprt, "-1", drwFont9, Vo, Vo)
        CurrentY += Y * 0.2
        Cprint(imgprt, "（", drwFont12, Vo, Vo)
        LineLen2(imgprt, "（", drwFont12, Vo, 1)
        ' Moving up 0.6 for ua, down 1.2 for 2b, then up 0.6 again stacks a fraction and returns
        ' CurrentY to the baseline, a net change of 0.
        CurrentY -= Y * 0.6
        Lprint(imgprt, "ｕa", drwFont12, 7)
        CurrentY += Y * 1.2
        Lprint(imgprt, "2ｂ", drwFont12, 7.05)
        CurrentY -= Y * 0.6
        Cprint(imgprt, "）＝2･sin", drwFont12, 8, Vo)
        CurrentY -= Y * 0.2
        Cprint(imgprt, "-1", drwFont9, Vo, Vo)
        CurrentY += Y * 0.2
        ' Zai.Ua(1) is divided by 1000 before display, while θa itself is read already computed
        ' from T_a(0).
        Cprint(imgprt, "（" & DataFMT(Zai.Ua(1) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Bo, 3, 6, 5) & "）＝" & DataFMT(Jisin_Renamed(i).T_a(1 - 1), 5, 7, 5), drwFont12, Vo, Vo)
        Cprint(imgprt, " rad", drwFont12, Vo, Vo)

        CurrentY += Y * 2
        Cprint(imgprt, "θh2＝" & DataFMT(Jisin_Renamed(i).T_o(1 - 1), 5, 8, 5) & "×" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(i).T(1 - 1), 5, 8, 5) & " rad", drwFont12, 3.5, Vo)


        ' UT_Out(0) equal to 1 prints ≧ here and the over-limit verdict below; any other value
        ' prints ＜ and the safe verdict.
        If Jisin_Renamed(i).UT_Out(1 - 1) = 1 Then
            Cprint(imgprt, " ≧", drwFont12, Vo, Vo)
        Else
            Cprint(imgprt, " ＜", drwFont12, Vo, Vo)
        End If
        Cprint(imgprt, " θa＝" & DataFMT(Jisin_Renamed(i).T_a(1 - 1), 5, 8, 5) & " rad", drwFont12, Vo, Vo)

        CurrentY += Y * 2
        If Jisin_Renamed(i).UT_Out(1 - 1) = 1 Then

            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 3.5)

        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 3.5)

        End If

        ' Only the local reference is cleared; the Graphics obtained from g_p or g_f is not
        ' disposed here.
        Gx = Nothing
        p1.Dispose()
    End Sub


End Module
