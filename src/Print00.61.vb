' Prints the seismic bending moment section of a calculation report to either the printer or an
' image surface, chosen by imgprt. It lays out the Mh and Mv formulas as fractions with exponents,
' substitutes the stored coefficients and section values, and then prints the reduced moments Mh'
' and Mv'. All placement relies on the shared CurrentY cursor, which each step moves in multiples
' of one character height.
Option Compare Text
Imports System.Drawing.Printing

Partial Module Print00

    Public Sub Print_M1(ByRef imgprt As String)
        Dim p_x, p_y As Object
        Dim kei As String
        Dim P_id As Object
        Dim P_10 As Short
        Dim z As Short
        Dim gp_2 As Pen = New Pen(Brushes.Black)
        Dim ffsize As SizeF
        Dim xpos As Double
        ffsize = New SizeF
        ' Only the exact value "Printer" selects g_p and anything else selects g_f; Option Compare
        ' Text makes this comparison ignore case.
        If imgprt = "Printer" Then
            P_id = g_p
        Else
            P_id = g_f
        End If

        ' The height of one full-width character in drwFont12 becomes p_y, the unit for all
        ' vertical moves below; for example, p_y * 2 leaves a gap of two character heights.
        ffsize = P_id.Graphics.MeasureString("あ", drwFont12)
        p_x = ffsize.Width
        p_y = ffsize.Height

        ' z stays 0, so each Jisin_Renamed(z) lookup reads the same first element as the later
        ' Jisin_Renamed(0) lookups.
        z = 0

        Lprint(imgprt, "7.地震時曲げモーメントに対する検討", drwFont12, 1)
        CurrentY = CurrentY + p_y * 2
        Lprint(imgprt, " 7-1 地震時曲げモーメントの計算", drwFont12, 1)
        CurrentY = CurrentY + p_y * 2
        Lprint(imgprt, "　地震時曲げモーメントの計算は、要領（案）式（解 2.4.8）および式（解 2.4.9）", drwFont12, 1.5)
        CurrentY = CurrentY + p_y * 1.2
        Lprint(imgprt, "により算出する。", drwFont12, 1.5)
        CurrentY = CurrentY + p_y * 2
        ' The Level 1 sub-heading appears only when LevelFlag is 2.
        If LevelFlag = 2 Then
            Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + p_y * 2
        End If
        Lprint(imgprt, "Ｍh＝α2･Ｃx2･", drwFont12, 3)
        LineLen2(imgprt, "Ｍh＝α2･Ｃx2･", drwFont12, 6.4, 2.5)
        ' The moves of -0.6, +1.2 and -0.6 line heights cancel out: the numerator is printed 0.6
        ' above the baseline, the denominator 0.6 below it, and "･Ｕh" returns to the baseline.
        CurrentY = CurrentY - p_y * 0.6
        Psisu(imgprt, "4π^2･Ｅ･Ih", drwFont12, 6.5)
        CurrentY = CurrentY + p_y * 1.2
        Psisu(imgprt, "Ｌ^2", drwFont12, 7.4)
        CurrentY = CurrentY - p_y * 0.6
        Lprint(imgprt, "･Ｕh", drwFont12, 8.9)
        CurrentY = CurrentY + p_y * 2
        ' The two branches differ only in the DataFMT arguments used for the Cx2 value.
        If Jisin_Renamed(z).N_out = 0 Then
            kei = "＝" & DataFMT(Keisu.α2(Jisin_Renamed(z).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx2(Jisin_Renamed(z).N_out), 4, 7, 5) & "×(4×π^2×" & DataFMT(DataF_10(Zai.Ec * 1000, P_10), 2, 4, 5)
            Psisu(imgprt, kei, drwFont12, 3.7)
        Else
            kei = "＝" & DataFMT(Keisu.α2(Jisin_Renamed(z).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx2(Jisin_Renamed(z).N_out), 1, 3, 5) & "×(4×π^2×" & DataFMT(DataF_10(Zai.Ec * 1000, P_10), 2, 4, 5)
            Psisu(imgprt, kei, drwFont12, 3.7)
        End If
        ' xpos is the column where the result values start. P_10 begins at zero, so the exponent
        ' block and the extra 0.3 shift happen only when a call above has assigned it.
        xpos = 10.5
        If P_10 <> 0 Then
            Data10_Str2(imgprt, kei, P_10, xpos)
            xpos = xpos + 0.3
        End If
        kei = CStr(P_10)
        Lprint2(imgprt, kei, "×" & DataFMT(Gosei.IH(Jisin_Renamed(z).N_out), 4, 7, 5) & ")／" & DataFMT(T_data.L, 1, 5, 5), drwFont12, drwFont12)
        kei = "×" & DataFMT(Gosei.IH(Jisin_Renamed(z).N_out), 4, 7, 5) & ")／" & DataFMT(T_data.L, 1, 5, 5)
        ' The cursor rises 0.2 line so the "2" exponent prints raised in the smaller drwFont7, and
        ' the next step lowers it back.
        CurrentY = CurrentY - p_y * 0.2
        Lprint2(imgprt, kei, "2", drwFont12, drwFont7)
        CurrentY = CurrentY + p_y * 0.2
        Lprint2(imgprt, "2", "×" & DataFMT(T_data.Uh(0), 4, 6, 5), drwFont7, drwFont12)
        CurrentY = CurrentY + p_y * 1.2
        ' The result line puts "＝" under the expression and the stored Mh value at column xpos.
        Cprint(imgprt, "＝", drwFont12, 3.7, xpos)
        Lprint(imgprt, DataFMT(Jisin_Renamed(z).Mh, 3, 9, 5) & " kN･m", drwFont12, xpos)
        CurrentY = CurrentY + p_y * 2
        ' The same fraction layout is repeated for Mv, using α3, Cx3, IV and Uv.
        Lprint(imgprt, "Ｍv＝α3･Ｃx3･", drwFont12, 3)
        LineLen2(imgprt, "Ｍv＝α3･Ｃx3･", drwFont12, 6.4, 2.5)
        CurrentY = CurrentY - p_y * 0.6
        Psisu(imgprt, "4π^2･Ｅ･Iv", drwFont12, 6.5)
        CurrentY = CurrentY + p_y * 1.2
        Psisu(imgprt, "Ｌ^2", drwFont12, 7.4)
        CurrentY = CurrentY - p_y * 0.6
        Lprint(imgprt, "･Ｕv", drwFont12, 8.9)
        CurrentY = CurrentY + p_y * 2
        If Jisin_Renamed(z).N_out = 0 Then
            kei = "＝" & DataFMT(Keisu.α3(Jisin_Renamed(z).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx3(Jisin_Renamed(z).N_out), 4, 7, 5) & "×(4×π^2×" & DataFMT(DataF_10(Zai.Ec * 1000, P_10), 2, 4, 5)
            Psisu(imgprt, kei, drwFont12, 3.7)
        Else
            kei = "＝" & DataFMT(Keisu.α3(Jisin_Renamed(z).N_out), 4, 7, 5) & "×" & DataFMT(Keisu.Cx3(Jisin_Renamed(z).N_out), 1, 3, 5) & "×(4×π^2×" & DataFMT(DataF_10(Zai.Ec * 1000, P_10), 2, 4, 5)
            Psisu(imgprt, kei, drwFont12, 3.7)
        End If
        xpos = 10.5
        If P_10 <> 0 Then
            Data10_Str2(imgprt, kei, P_10, xpos)
            xpos = xpos + 0.3
        End If
        kei = CStr(P_10)
        Lprint2(imgprt, kei, "×" & DataFMT(Gosei.IV(Jisin_Renamed(0).N_out), 4, 7, 5) & ")／" & DataFMT(T_data.L, 1, 5, 5), drwFont12, drwFont12)
        kei = "×" & DataFMT(Gosei.IV(Jisin_Renamed(0).N_out), 4, 7, 5) & ")／" & DataFMT(T_data.L, 1, 5, 5)
        CurrentY = CurrentY - p_y * 0.2
        Lprint2(imgprt, kei, "2", drwFont12, drwFont7)
        CurrentY = CurrentY + p_y * 0.2
        Lprint2(imgprt, "2", "×" & DataFMT(T_data.Uv(0), 4, 6, 5), drwFont7, drwFont12)
        CurrentY = CurrentY + p_y * 1.2
        Cprint(imgprt, "＝", drwFont12, 3.7, xpos)
        Lprint(imgprt, DataFMT(Jisin_Renamed(0).Mv, 3, 9, 5) & " kN･m", drwFont12, xpos)
        CurrentY = CurrentY + p_y * 2
        ' 0.7071 is 1/√2 rounded. The printed result is the stored Mh_d and is not computed here;
        ' for example, an Mh of 100 would show beside a stored Mh_d of about 70.71.
        Lprint(imgprt, "Ｍh'＝1／√2・Ｍh", drwFont12, 3)
        CurrentY = CurrentY + p_y * 1.2
        Cprint(imgprt, "　  ＝0.7071×", drwFont12, 3, xpos)
        Lprint(imgprt, DataFMT(Jisin_Renamed(0).Mh, 3, 9, 5) & "＝" & DataFMT(Jisin_Renamed(0).Mh_d, 3, 9, 5) & " kN･m", drwFont12, xpos)
        CurrentY = CurrentY + p_y * 2
        Lprint(imgprt, "Ｍv'＝1／√2･Ｍv", drwFont12, 3)
        CurrentY = CurrentY + p_y * 1.2
        Cprint(imgprt, "　  ＝0.7071×", drwFont12, 3, xpos)
        ' The Mv line uses DataFMT arguments 3, 7, 5, while the Mh line above uses 3, 9, 5.
        Lprint(imgprt, DataFMT(Jisin_Renamed(0).Mv, 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(0).Mv_d, 3, 7, 5) & " kN･m", drwFont12, xpos)
        gp_2.Dispose()

    End Sub

End Module
