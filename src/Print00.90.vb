' Prints section 8 of the report, the bend angles caused by seismic motion, either to the printer
' or to the preview surface. Print_10P_Inro lays each formula out by moving the shared CurrentY up
' and down around calls to Lprint, LineLen2 and Psisu. It then prints the formula with values
' filled in, followed by the stored result. The level-1 block always prints with dataMode 0, and
' the level-2 block, with dataMode 1, follows only when LevelFlag is 2. Inputs are read from
' S_data, T_data and C_Size and results from Inro, so those must already hold computed values when
' this is called.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Print00

    '-------------------------------------------------------------------------------
    '　１０ページ印刷（インロ−計算）
    '
    '   引き数:   imgprt = "Printer"    プリンターへ印刷
    '                    それ以外       提示画面へ印刷
    '   戻り値:   なし
    '
    '-------------------------------------------------------------------------------

    Public Sub Print_10P_Inro(ByRef imgprt As String)

        ' dataMode indexes the per-level arrays T_data.Uh/Uv and Inro.θh_rad/θv_rad: 0 for level 1
        ' and 1 for level 2.
        Dim dataMode As Short
        Dim G As Object
        Dim Gr As Object

        ' Under Option Compare Text this comparison ignores case, so "printer" also selects g_p,
        ' and any other string sends output to g_f.
        If imgprt = "Printer" Then
            G = g_p
        Else
            G = g_f
        End If
        ' G is late-bound under Option Strict Off, so the Graphics member is resolved only at run
        ' time.
        Gr = G.Graphics

        Lprint(imgprt, "8.地震動による屈曲角の算定", drwFont13, 1)

        ' Every vertical step on the page is a multiple of Prt.unit, so spacing scales with the
        ' unit held in the print setup.
        CurrentY = CurrentY + Prt.unit * 0.6

        Lprint(imgprt, "  8-1 レベル１地震動", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 0.6

        dataMode = 0

        '   (1) 水平方向 
        Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 1.2

        ' The formula is drawn as θh = (2π/Ts)^2 · Uh(Z)/(VDS^2) · B, with each fraction built
        ' from a raised numerator and a lowered denominator.
        Lprint(imgprt, "θh ＝（", drwFont12, 4)
        LineLen2(imgprt, "θh ＝（", drwFont12, 6, 1)
        ' Offsets from the baseline b are as follows: the numerator sits at b-0.3 and the
        ' denominator at b+0.3, then the line returns to b. The net change is zero, so the closing
        ' parenthesis lines up with "θh ＝（".
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "2・π", drwFont12, 6)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "Ｔs", drwFont12, 6.1)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "）", drwFont12, 7.2)
        ' The exponent 2 is raised 0.2 in a smaller font and then lowered again, so "・" stays on
        ' the baseline.
        CurrentY = CurrentY - Prt.unit * 0.2
        Lprint(imgprt, "2", drwFont9, 7.6)
        CurrentY = CurrentY + Prt.unit * 0.2
        Lprint(imgprt, "・", drwFont12, 7.8)
        LineLen2(imgprt, "・", drwFont12, 8.2, 1.5)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "Ｕh(Ｚ)", drwFont12, 8.2)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "Ｖ", drwFont12, 8.4)
        ' DS sits 0.1 below the denominator line as a subscript. The 2 that follows returns to the
        ' denominator line in the smallest font, and the later -0.3 restores b for "・Ｂ".
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint(imgprt, "DS", drwFont9, 8.8)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint(imgprt, "2", drwFont7, 9.2)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "・Ｂ", drwFont12, 9.8)
        ' Moves 0.8 below the formula for the line with the values filled in.
        CurrentY = CurrentY + Prt.unit * 0.8
        ' Each input is formatted by DataFMT with its own digit settings, and the joined text,
        ' including the ^2 markers, is passed to Psisu.
        Psisu(imgprt, "　  ＝ (2・π／" & DataFMT(S_data.Ts, 3, 5, 5) & ")^2×" & DataFMT(T_data.Uh(dataMode), 4, 6, 5) & "／" & DataFMT(S_data.Vds, 0, 7, 5) & "^2×" & DataFMT(C_Size.L, 3, 6, 5), drwFont12, 4)


        CurrentY = CurrentY + Prt.unit * 0.8
        ' The stored radian result is printed to five decimals and converted to degrees by ×180/π.
        ' For example, 0.00100 rad prints as 0.05730(°).
        Lprint(imgprt, "　  ＝ " & Format(Inro.θh_rad(dataMode), "#0.00000") & "(rad)" & " ＝ " & Format(Inro.θh_rad(dataMode) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 4)

        CurrentY = CurrentY + Prt.unit * 1.2

        '   (2) 鉛直方向 
        Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 1.2

        ' Uses the same offsets as the horizontal formula, with Uv in place of Uh.
        Lprint(imgprt, "θv ＝（ ", drwFont12, 4)
        LineLen2(imgprt, "θv ＝（", drwFont12, 6, 1)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "2・π", drwFont12, 6)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "Ｔs", drwFont12, 6.1)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "）", drwFont12, 7.2)
        CurrentY = CurrentY - Prt.unit * 0.2
        Lprint(imgprt, "2", drwFont9, 7.6)
        CurrentY = CurrentY + Prt.unit * 0.2
        Lprint(imgprt, "・", drwFont12, 7.8)
        LineLen2(imgprt, "・", drwFont12, 8.2, 1.5)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "Ｕv(Ｚ)", drwFont12, 8.2)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "Ｖ", drwFont12, 8.4)
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint(imgprt, "DS", drwFont9, 8.8)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint(imgprt, "2", drwFont7, 9.2)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "・Ｂ", drwFont12, 9.8)
        CurrentY = CurrentY + Prt.unit * 0.8
        Psisu(imgprt, "　  ＝ (2・π／" & DataFMT(S_data.Ts, 3, 5, 5) & ")^2×" & DataFMT(T_data.Uv(dataMode), 4, 6, 5) & "／" & DataFMT(S_data.Vds, 0, 7, 5) & "^2×" & DataFMT(C_Size.L, 3, 6, 5), drwFont12, 4)


        CurrentY = CurrentY + Prt.unit * 0.8
        Lprint(imgprt, "　  ＝ " & Format(Inro.θv_rad(dataMode), "#0.00000") & "(rad)" & " ＝ " & Format(Inro.θv_rad(dataMode) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 4)


        ' Any LevelFlag other than 2 ends the section after level 1.
        If LevelFlag = 2 Then
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "  8-2 レベル２地震動", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 0.6

            ' Switches all of the array lookups below to the level-2 entries.
            dataMode = 1

            '   (1) 水平方向 
            Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.2

            Lprint(imgprt, "θh2＝（", drwFont12, 4)
            LineLen2(imgprt, "θh2 ＝（", drwFont12, 6, 1)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "2・π", drwFont12, 6)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "Ｔs", drwFont12, 6.1)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "）", drwFont12, 7.2)
            CurrentY = CurrentY - Prt.unit * 0.2
            Lprint(imgprt, "2", drwFont9, 7.6)
            CurrentY = CurrentY + Prt.unit * 0.2
            Lprint(imgprt, "・", drwFont12, 7.8)
            LineLen2(imgprt, "・", drwFont12, 8.2, 1.5)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "Ｕh2(Ｚ)", drwFont12, 8.2)
            CurrentY = CurrentY + Prt.unit * 0.6
            ' Level-2 labels carry a 2 suffix, so "・Ｂ" moves to 10.1 and, in this horizontal
            ' formula, the Ｖ DS 2 group shifts 0.1 to the right.
            Lprint(imgprt, "Ｖ", drwFont12, 8.5)
            CurrentY = CurrentY + Prt.unit * 0.1
            Lprint(imgprt, "DS", drwFont9, 8.9)
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint(imgprt, "2", drwFont7, 9.3)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "・Ｂ", drwFont12, 10.1)
            CurrentY = CurrentY + Prt.unit * 0.8
            Psisu(imgprt, "　  ＝ (2・π／" & DataFMT(S_data.Ts, 3, 5, 5) & ")^2×" & DataFMT(T_data.Uh(dataMode), 4, 6, 5) & "／" & DataFMT(S_data.Vds, 0, 7, 5) & "^2×" & DataFMT(C_Size.L, 3, 6, 5), drwFont12, 4)


            CurrentY = CurrentY + Prt.unit * 0.8
            Lprint(imgprt, "　  ＝ " & Format(Inro.θh_rad(dataMode), "#0.00000") & "(rad)" & " ＝ " & Format(Inro.θh_rad(dataMode) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 4)

            CurrentY = CurrentY + Prt.unit * 1.2

            '   (2) 鉛直方向 
            Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.2

            Lprint(imgprt, "θv2＝（ ", drwFont12, 4)
            LineLen2(imgprt, "θv2 ＝（", drwFont12, 6, 1)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "2・π", drwFont12, 6)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "Ｔs", drwFont12, 6.1)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "）", drwFont12, 7.2)
            CurrentY = CurrentY - Prt.unit * 0.2
            Lprint(imgprt, "2", drwFont9, 7.6)
            CurrentY = CurrentY + Prt.unit * 0.2
            Lprint(imgprt, "・", drwFont12, 7.8)
            LineLen2(imgprt, "・", drwFont12, 8.2, 1.5)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "Ｕv2(Ｚ)", drwFont12, 8.2)
            CurrentY = CurrentY + Prt.unit * 0.6
            ' In the vertical level-2 formula Ｖ DS 2 keeps the level-1 positions, while "・Ｂ" still
            ' moves to 10.1.
            Lprint(imgprt, "Ｖ", drwFont12, 8.4)
            CurrentY = CurrentY + Prt.unit * 0.1
            Lprint(imgprt, "DS", drwFont9, 8.8)
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint(imgprt, "2", drwFont7, 9.2)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "・Ｂ", drwFont12, 10.1)
            CurrentY = CurrentY + Prt.unit * 0.8
            Psisu(imgprt, "　  ＝ (2・π／" & DataFMT(S_data.Ts, 3, 5, 5) & ")^2×" & DataFMT(T_data.Uv(dataMode), 4, 6, 5) & "／" & DataFMT(S_data.Vds, 0, 7, 5) & "^2×" & DataFMT(C_Size.L, 3, 6, 5), drwFont12, 4)

            CurrentY = CurrentY + Prt.unit * 0.8
            ' Reads the level-2 entry of θv_rad, since dataMode is now 1.
            Lprint(imgprt, "　  ＝ " & Format(Inro.θv_rad(dataMode), "#0.00000") & "(rad)" & " ＝ " & Format(Inro.θv_rad(dataMode) * 180 / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 4)


        End If

        ' Releases the reference taken from G.Graphics at the start.
        Gr = Nothing

    End Sub

End Module
