' Prints the level-2 earthquake joint-angle check to either the printer graphics or the file
' graphics, one formula line at a time. It only formats values already stored in Jisin_Renamed,
' Keisu, T_data, Zai and C_Size, and it reports the pass or fail result from a stored flag.
' Vertical layout relies on the shared CurrentY, which every step moves in multiples of one
' character height. Sub- and superscripts are drawn by shifting CurrentY and then restoring it.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00

    Sub Print_Heni_v2(ByRef imgprt As String)

        Dim wx, wy, p As Object
        Dim m As Short
        Dim p1 As New Pen(Brushes.Black)
        Dim cha2 As SizeF = New SizeF

        ' Any value other than "Printer" selects g_f, so every non-printer target draws through
        ' the same surface.
        If imgprt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If
        Dim sx As Double

        With p.Graphics
            ' The full-width character's measured size sets the units: wy is one text line, and
            ' later steps such as wy * 2 or wy * 0.5 are fractions or multiples of it.
            cha2 = .MeasureString("あ", drwFont12)
            wx = cha2.Width
            wy = cha2.Height
            ' Fixed at 1, so every value below comes from the first Jisin_Renamed entry and index
            ' 1 of its arrays.
            m = 1


            CurrentY = CurrentY + wy * 2
            Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)

            CurrentY = CurrentY + wy * 2


            ' sx is passed last and then reused as the start column of the next Cprint, so
            ' consecutive pieces join into one printed line.
            Cprint(imgprt, "θv2 ＝θo・Ｃ", drwFont12, 3, sx)
            ' Drops half a line for the small subscript R, and the following line lifts it back,
            ' so the rest of the formula stays on the original baseline.
            CurrentY = CurrentY + wy * 0.5
            Cprint(imgprt, "R", drwFont9, sx, sx)
            CurrentY = CurrentY - wy * 0.5
            Cprint(imgprt, "V　＜θa", drwFont12, sx, sx)

            CurrentY = CurrentY + wy * 2


            Cprint(imgprt, "Ｃ", drwFont12, 4, sx)

            CurrentY = CurrentY + wy * 0.5
            Cprint(imgprt, "R", drwFont9, 4.5, sx)

            CurrentY = CurrentY - wy * 0.5
            Cprint(imgprt, "V；継手角変位係数（図9-3-2）は参考資料", drwFont12, 4.7, sx)

            CurrentY = CurrentY + wy * 2


            Lprint(imgprt, "θo＝Ｖo・２π／Ｌ", drwFont12, 3.5)
            CurrentY = CurrentY + wy * 2
            Cprint(imgprt, "＝" & DataFMT(Jisin_Renamed(m).Vo(1), 4, 6, 5) & "×2×π／" & DataFMTV(T_data.L, 1, 5, 5) & "＝" & DataFMT(Jisin_Renamed(m).T_o(1), 5, 8, 5), drwFont12, 4.2, sx)
            Cprint(imgprt, " rad", drwFont12, sx, sx)

            CurrentY = CurrentY + wy * 2
            Cprint(imgprt, "Ｖo＝α3・Ｕv2＝" & DataFMT(Keisu.α3(Jisin_Renamed(m).N_out), 4, 7, 5) & "×" & DataFMT(T_data.Uv(1), 4, 6, 5) & "＝" & DataFMT(Jisin_Renamed(m).Vo(1), 4, 6, 5), drwFont12, 3.5, sx)

            Lprint(imgprt, " m", drwFont12, sx)

            CurrentY = CurrentY + wy * 2


            Cprint(imgprt, "Ｃ", drwFont12, 3.5, sx)
            CurrentY = CurrentY + wy * 0.5
            Cprint(imgprt, "R", drwFont9, sx, sx)
            CurrentY = CurrentY - wy * 0.5
            Cprint(imgprt, "V＝" & DataFMT(Keisu.Crv(Jisin_Renamed(m).N_out), 3, 7, 5), drwFont12, sx, sx)

            LineLen2(imgprt, "V＝" & DataFMT(Keisu.Crv(Jisin_Renamed(m).N_out), 3, 7, 5), drwFont12, 7, 5)
            ' The reference note begins 5.6 units to the right of the sx left by the Cprint above.
            sx = sx + 5.6
            Lprint(imgprt, "（9-3-2 (2)）の算定式を参照", drwFont12, sx)
            CurrentY = CurrentY + wy * 3

            Cprint(imgprt, "θa＝2･sin", drwFont12, 3.5, sx)

            ' Raises the smaller "-1" by 0.2 of a line to form a superscript, and it is lowered
            ' again afterwards.
            CurrentY = CurrentY - wy * 0.2
            Cprint(imgprt, "-1", drwFont9, sx, sx)

            CurrentY = CurrentY + wy * 0.2
            Cprint(imgprt, "（", drwFont12, sx, sx)
            LineLen2(imgprt, "（", drwFont12, sx, 1)
            ' Builds a stacked fraction: ua goes 0.6 line above the baseline and 2h goes 0.6 line
            ' below it, then CurrentY returns to the baseline.
            CurrentY = CurrentY - wy * 0.6
            Lprint(imgprt, "ｕa", drwFont12, 7)
            CurrentY = CurrentY + wy * 1.2
            Lprint(imgprt, "2ｈ", drwFont12, 7.05)
            CurrentY = CurrentY - wy * 0.6

            Cprint(imgprt, "）＝2･sin", drwFont12, 8, sx)

            CurrentY = CurrentY - wy * 0.2
            Cprint(imgprt, "-1", drwFont9, sx, sx)
            CurrentY = CurrentY + wy * 0.2
            ' Ua is divided by 1000 before printing, so it appears in the same unit as Ho within
            ' ua／2／h.
            Cprint(imgprt, "（" & DataFMT(Zai.Ua(1) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）＝" & DataFMT(Jisin_Renamed(m).T_a(1), 5, 7, 5), drwFont12, sx, sx)

            Cprint(imgprt, " rad", drwFont12, sx, sx)

            CurrentY = CurrentY + wy * 2
            Cprint(imgprt, "θv2＝" & DataFMT(Jisin_Renamed(m).T_o(1), 5, 8, 5) & "×" & DataFMT(Keisu.Crv(Jisin_Renamed(m).N_out), 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(m).T(1), 5, 8, 5) & " rad", drwFont12, 3.5, sx)
            ' A value of 1 prints ≧ here and the over-limit sentence below, and any other value
            ' prints ＜ and the safe sentence, so the sign and the conclusion always agree.
            If Jisin_Renamed(m).UT_Out(1) = 1 Then
                Cprint(imgprt, " ≧", drwFont12, sx, sx)
            Else
                Cprint(imgprt, " ＜", drwFont12, sx, sx)
            End If


            Cprint(imgprt, " θa＝" & DataFMT(Jisin_Renamed(m).T_a(1), 5, 8, 5) & " rad", drwFont12, sx, sx)

            CurrentY = CurrentY + wy * 2
            If Jisin_Renamed(m).UT_Out(1) = 1 Then
                Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 3.5)
            Else
                Lprint(imgprt, "となり、安全である。", drwFont12, 3.5)
            End If

        End With
        p1.Dispose()
    End Sub
End Module
