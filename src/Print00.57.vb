' Prints the vertical-direction part of a joint angle check as formula text: symbolic formulas
' first, then the same formulas with stored values substituted, then a comparison of θv1 against
' the allowable θa and a verdict sentence. Output goes to printer or alternate graphics depending
' on the target string. All lines are placed through the shared CurrentY cursor, stepped in
' multiples of one character height h. The horizontal column variable g is passed to Cprint and is
' later offset to place a trailing note.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing

Partial Module Print00

    Public Sub Print_Heni_v1(ByRef imgprt As String)

        Dim w As Object
        Dim h As Object
        Dim gr As Object
        Dim N_in As Short
        Dim pn As New System.Drawing.Pen(System.Drawing.Brushes.Black)
        Dim line_LenPictureBox As System.Drawing.SizeF

        line_LenPictureBox = New System.Drawing.SizeF

        ' Only the exact string "Printer" picks g_p; any other value, including empty, draws
        ' through g_f.
        If imgprt = "Printer" Then
            gr = g_p
        Else
            gr = g_f
        End If

        Dim g As Double

        ' One full-width character is measured so every vertical step scales with the 12-point
        ' font, e.g. CurrentY + h * 2 leaves one blank line.
        line_LenPictureBox = gr.Graphics.MeasureString("あ", drwFont12)

        w = line_LenPictureBox.Width
        h = line_LenPictureBox.Height

        ' With N_in fixed at 0, only the first Jisin_Renamed entry is reported, and its element 1
        ' holds the vertical-direction values.
        N_in = 0

        Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
        CurrentY = CurrentY + h * 2

        ' The level-1 sub-heading appears only when LevelFlag is 2.
        If Define.LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + h * 2
        End If

        Cprint(imgprt, "θv1 ＝θo・Ｃ", drwFont12, 3.0, g)
        ' Subscript: drop half a height, print in 9-point, then rise back so later text stays on
        ' the baseline.
        CurrentY = CurrentY + h * 0.5
        Cprint(imgprt, "R", drwFont9, g, g)
        CurrentY = CurrentY - h * 0.5
        Cprint(imgprt, "V　＜θa", drwFont12, g, g)
        CurrentY = CurrentY + h * 2
        Cprint(imgprt, "Ｃ", drwFont12, 4.0, g)
        CurrentY = CurrentY + h * 0.5
        Cprint(imgprt, "R", drwFont9, 4.5, g)
        CurrentY = CurrentY - h * 0.5
        Cprint(imgprt, "V；継手角変位係数（図9-3-2）は参考資料", drwFont12, 4.7, g)
        CurrentY = CurrentY + h * 2
        Lprint(imgprt, "θo＝Ｖo・２π／Ｌ", drwFont12, 3.5)
        CurrentY = CurrentY + h * 2

        ' Nothing is computed here; the substituted line only formats values already stored in
        ' Jisin_Renamed, T_data and Keisu.
        Cprint(imgprt, "＝" & DataFMT(Jisin_Renamed(N_in).Vo(1), 4, 6, 5) _
                        & "×2×π／" & DataFMTV(T_data.L, 1, 5, 5) _
                        & "＝" & DataFMT(Jisin_Renamed(N_in).T_o(1), 5, 8, 5), _
                        drwFont12, 4.2, g)
        Cprint(imgprt, " rad", drwFont12, g, g)
        CurrentY = CurrentY + h * 2

        Cprint(imgprt, "Ｖo＝α3・Ｕv＝" _
                   & DataFMT(Keisu.α3(Jisin_Renamed(N_in).N_out), 4, 7, 5) _
                   & "×" & DataFMT(T_data.Uv(0), 4, 6, 5) _
                   & "＝" & DataFMT(Jisin_Renamed(N_in).Vo(1), 4, 6, 5), drwFont12, 3.5, g)
        Lprint(imgprt, " m", drwFont12, g)
        CurrentY = CurrentY + h * 2
        Cprint(imgprt, "Ｃ", drwFont12, 3.5, g)
        CurrentY = CurrentY + h * 0.5
        Cprint(imgprt, "R", drwFont9, g, g)
        CurrentY = CurrentY - h * 0.5
        Cprint(imgprt, "V＝" _
                   & DataFMT(Keisu.Crv(Jisin_Renamed(N_in).N_out), 3, 7, 5), _
                   drwFont12, g, g)

        LineLen2(imgprt, "V＝" _
                   & DataFMT(Keisu.Crv(Jisin_Renamed(N_in).N_out), 3, 7, 5), drwFont12, 7, 5)


        ' Moving g right by 5.6 puts the reference note after the printed Crv value on the same
        ' line.
        g = g + 5.6
        Lprint(imgprt, "（9-3-2 (2)）の算定式を参照", drwFont12, g)
        CurrentY = CurrentY + h * 3

        Cprint(imgprt, "θa＝2･sin", drwFont12, 3.5, g)
        ' Superscript: the "-1" is raised 0.2 h and the cursor is restored.
        CurrentY = CurrentY - h * 0.2
        Cprint(imgprt, "-1", drwFont9, g, g)
        CurrentY = CurrentY + h * 0.2

        Cprint(imgprt, "（", drwFont12, g, g)
        LineLen2(imgprt, "（", drwFont12, g, 1)

        ' Stacked fraction: the numerator sits 0.6 h above the baseline and the denominator 0.6 h
        ' below, and the last step returns CurrentY to the baseline.
        CurrentY = CurrentY - h * 0.6
        Lprint(imgprt, "ｕa", drwFont12, 7)
        CurrentY = CurrentY + h * 1.2
        Lprint(imgprt, "2ｈ", drwFont12, 7.05)
        CurrentY = CurrentY - h * 0.6

        Cprint(imgprt, "）＝2･sin", drwFont12, 8, g)
        CurrentY = CurrentY - h * 0.2
        Cprint(imgprt, "-1", drwFont9, g, g)
        CurrentY = CurrentY + h * 0.2
        ' Ua is divided by 1000 before display, matching the scale of Ho in the printed ratio.
        Cprint(imgprt, "（" _
                     & DataFMT(Zai.Ua(0) / 1000, 3, 6, 5) _
                     & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) _
                     & "）＝" & DataFMT(Jisin_Renamed(N_in).T_a(1), 5, 7, 5), _
                         drwFont12, g, g)

        Cprint(imgprt, " rad", drwFont12, g, g)


        CurrentY = CurrentY + h * 2
        Cprint(imgprt, "θv1＝" _
                       & DataFMT(Jisin_Renamed(N_in).T_o(1), 5, 8, 5) _
                       & "×" & DataFMT(Keisu.Crv(Jisin_Renamed(N_in).N_out), 3, 7, 5) _
                       & "＝" & DataFMT(Jisin_Renamed(N_in).T(1), 5, 8, 5) _
                       & " rad", drwFont12, 3.5, g)

        ' The same UT_Out(1) flag chooses both the comparison sign and the closing sentence, so
        ' they always agree: 1 gives "≧" and over-limit, anything else gives "＜" and safe.
        If Jisin_Renamed(N_in).UT_Out(1) = 1 Then
            Cprint(imgprt, " ≧", drwFont12, g, g)
        Else
            Cprint(imgprt, " ＜", drwFont12, g, g)
        End If



        Cprint(imgprt, " θa＝" _
                       & DataFMT(Jisin_Renamed(N_in).T_a(1), 5, 8, 5) _
                       & " rad", drwFont12, g, g)


        CurrentY = CurrentY + h * 2
        If Jisin_Renamed(N_in).UT_Out(1) = 1 Then
            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 3.5)
        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 3.5)
        End If
        ' Releases the pen's graphics resources before returning.
        pn.Dispose()


    End Sub


End Module
