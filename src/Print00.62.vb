' Prints the level-2 earthquake section of the criteria report by drawing two moment formulas, Mh
' and Mv, each as a stacked fraction, then a row with the values substituted in, then the result
' in kN･m. After that it prints Mh' and Mv', each paired with its stored reduced value. Output
' goes to either the printer or the file graphics target chosen by imgprt. Layout is driven by the
' shared CurrentY cursor, which each step moves by multiples of one line height, together with the
' horizontal positions passed to the Lprint, Psisu and Cprint helpers.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Module Print00

    '----- ( 2) 容量-保有性能設計法・レベル２地震動時【クライテリア】 -----
    Public Sub Print_M2(ByRef imgprt As String)

        Dim x1 As Object
        Dim y1 As Object
        Dim Wsp As String
        Dim ff As Object
        Dim flg As Short
        Dim cnt As Short

        Dim p1 = New Pen(Brushes.Black)
        Dim msize As New SizeF

        ' Only the exact text "Printer" selects g_p; any other value, including an empty string,
        ' draws on g_f.
        If imgprt = "Printer" Then
            ff = g_p
        Else
            ff = g_f
        End If
        Dim R As Double
        ' y1 is the height of one full-width character in drwFont12, so a move of y1 * 1.2 means
        ' 1.2 lines.
        msize = ff.Graphics.MeasureString("あ", drwFont12)
        x1 = msize.Width
        y1 = msize.Height

        ' cnt stays 1, so every value comes from the first Jisin_Renamed entry and its N_out
        ' index.
        cnt = 1
        '計算式2の１
        CurrentY = CurrentY + y1 * 3
        Call Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
        '---------------------------------
        CurrentY = CurrentY + y1 * 2
        Call Lprint(imgprt, "Ｍh＝α2･Ｃx2･", drwFont12, 3)
        Call LineLen2(imgprt, "Ｍh＝α2･Ｃx2･", drwFont12, 6.4, 2.5)
        '----------------------------------
        CurrentY = CurrentY - y1 * 0.6
        Call Psisu(imgprt, "4π^2･Ｅ･Ih", drwFont12, 6.5)
        '----------------------------------
        CurrentY = CurrentY + y1 * 1.2
        Call Psisu(imgprt, "Ｌ^2", drwFont12, 7.4)
        CurrentY = CurrentY - y1 * 0.6
        Call Lprint(imgprt, "･Ｕh", drwFont12, 8.9)
        '----------------------------------
        CurrentY = CurrentY + y1 * 2
        ' Both branches build the same text and differ only in the DataFMT width arguments used
        ' for Cx2.
        If Jisin_Renamed(cnt).N_out = 0 Then
            Wsp = "＝" & DataFMT(Keisu.α2(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx2(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×(4×π^2×" _
                & DataFMT(DataF_10(Zai.Ec * 1000, flg), 2, 4, 5)
            Call Psisu(imgprt, Wsp, drwFont12, 3.7)
        Else
            Wsp = "＝" & DataFMT(Keisu.α2(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx2(Jisin_Renamed(cnt).N_out), 1, 3, 5) & "×(4×π^2×" _
                & DataFMT(DataF_10(Zai.Ec * 1000, flg), 2, 4, 5)
            Call Psisu(imgprt, Wsp, drwFont12, 3.7)
        End If
        ' R is the column where the result starts; it begins at 10.5 and becomes 10.8 when flg is
        ' nonzero, making room for the extra text that Data10_Str2 draws.
        R = 10.5
        If flg <> 0 Then
            Call Data10_Str2(imgprt, Wsp, flg, R)
            R = R + 0.3
        End If

        ' flg, a Short set during the DataF_10 call, is implicitly converted to text here and
        ' printed just before the Ih term.
        Wsp = flg
        Call Lprint2(imgprt, Wsp, "×" & DataFMT(Gosei.IH(Jisin_Renamed(cnt).N_out), 4, 7, 5) & ")／" _
                & DataFMT(T_data.L, 1, 5, 5), drwFont12, drwFont12)
        Wsp = "×" & DataFMT(Gosei.IH(Jisin_Renamed(cnt).N_out), 4, 7, 5) & ")／" _
                & DataFMT(T_data.L, 1, 5, 5)
        '----------------------------------
        CurrentY = CurrentY - y1 * 0.2
        Call Lprint2(imgprt, Wsp, "2", drwFont12, drwFont7)
        CurrentY = CurrentY + y1 * 0.2
        Call Lprint2(imgprt, "2", "×" & DataFMT(T_data.Uh(1), 4, 6, 5), drwFont7, drwFont12)
        '----------------------------------
        CurrentY = CurrentY + y1 * 1.2
        ' The "＝" and the stored Mh use the column R chosen above.
        Call Cprint(imgprt, "＝", drwFont12, 3.7, R)
        Call Lprint(imgprt, DataFMT(Jisin_Renamed(cnt).Mh, 3, 9, 5) & " kN･m", drwFont12, R)
        '計算式2の２
        CurrentY = CurrentY + y1 * 2
        Call Lprint(imgprt, "Ｍv＝α3･Ｃx3･", drwFont12, 3)
        Call LineLen2(imgprt, "Ｍv＝α3･Ｃx3･", drwFont12, 6.4, 2.5)
        '----------------------------------
        CurrentY = CurrentY - y1 * 0.6
        Call Psisu(imgprt, "4π^2･Ｅ･Iv", drwFont12, 6.5)
        '----------------------------------
        CurrentY = CurrentY + y1 * 1.2
        Call Psisu(imgprt, "Ｌ^2", drwFont12, 7.4)
        CurrentY = CurrentY - y1 * 0.6
        Call Lprint(imgprt, "･Ｕv", drwFont12, 8.9)
        '----------------------------------
        CurrentY = CurrentY + y1 * 2
        If Jisin_Renamed(cnt).N_out = 0 Then
            Wsp = "＝" & DataFMT(Keisu.α3(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx3(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×(4×π^2×" _
                & DataFMT(DataF_10(Zai.Ec * 1000, flg), 2, 4, 5)
            Call Psisu(imgprt, Wsp, drwFont12, 3.7)
        Else
            Wsp = "＝" & DataFMT(Keisu.α3(Jisin_Renamed(cnt).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx3(Jisin_Renamed(cnt).N_out), 1, 3, 5) & "×(4×π^2×" _
                & DataFMT(DataF_10(Zai.Ec * 1000, flg), 2, 4, 5)
            Call Psisu(imgprt, Wsp, drwFont12, 3.7)
        End If
        ' R is reset so the Mv rows do not inherit the shift made for Mh.
        R = 10.5
        If flg <> 0 Then
            Call Data10_Str2(imgprt, Wsp, flg, R)
            R = R + 0.3
        End If

        Wsp = flg
        Call Lprint2(imgprt, Wsp, "×" & DataFMT(Gosei.IV(Jisin_Renamed(cnt).N_out), 4, 7, 5) & ")／" _
                & DataFMT(T_data.L, 1, 5, 5), drwFont12, drwFont12)
        Wsp = "×" & DataFMT(Gosei.IV(Jisin_Renamed(cnt).N_out), 4, 7, 5) & ")／" _
                & DataFMT(T_data.L, 1, 5, 5)
        '----------------------------------
        CurrentY = CurrentY - y1 * 0.2
        Call Lprint2(imgprt, Wsp, "2", drwFont12, drwFont7)
        CurrentY = CurrentY + y1 * 0.2
        Call Lprint2(imgprt, "2", "×" & DataFMT(T_data.Uv(1), 4, 6, 5), drwFont7, drwFont12)
        '----------------------------------
        CurrentY = CurrentY + y1 * 1.2
        Call Cprint(imgprt, "＝", drwFont12, 3.7, R)
        Call Lprint(imgprt, DataFMT(Jisin_Renamed(1).Mv, 3, 9, 5) & " kN･m", drwFont12, R)

        '計算式2の3
        CurrentY = CurrentY + y1 * 2
        Call Lprint(imgprt, "Ｍh'＝1／√2・Ｍh", drwFont12, 3)
        CurrentY = CurrentY + y1 * 1.2
        ' This row and the Mv' row reuse the R left by the Mv block; the 0.7071 is fixed text, and
        ' Mh_d is printed as stored rather than computed here.
        Call Cprint(imgprt, "　  ＝0.7071×", drwFont12, 3, R)
        Call Lprint(imgprt, DataFMT(Jisin_Renamed(1).Mh, 3, 9, 5) & "＝" & DataFMT(Jisin_Renamed(1).Mh_d, 3, 9, 5) & " kN･m", drwFont12, R)

        '計算式2の4
        CurrentY = CurrentY + y1 * 2
        Call Lprint(imgprt, "Ｍv'＝1／√2･Ｍv", drwFont12, 3)
        CurrentY = CurrentY + y1 * 1.2
        Call Cprint(imgprt, "　  ＝0.7071×", drwFont12, 3, R)
        ' Mv and Mv_d use width 7 here, while Mv above used width 9.
        Call Lprint(imgprt, DataFMT(Jisin_Renamed(1).Mv, 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(1).Mv_d, 3, 7, 5) & " kN･m", drwFont12, R)
        p1.Dispose()

    End Sub

End Module
