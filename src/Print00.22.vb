' Prints the report section that checks the gap at flexible joints against axial displacement,
' drawing onto either the printer graphics or the file graphics. Lines are placed by moving the
' shared CurrentY by multiples of the height of one full-width character in drwFont12, while
' horizontal positions are column values passed to the print helpers. Every value shown is read
' from globals for the first earthquake case, so those results must already be computed. The final
' sentence and the comparison sign are chosen from U_Out.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Module Print00

    Public Sub Print_18P(ByRef imgprt As String)
        Dim c1 As New Pen(Brushes.Black)
        Dim pContext As Object
        Dim L, H As Double
        Dim Drwsize As SizeF
        Drwsize = New SizeF()
        Dim YY As Double
        Dim i, str As Short

        ' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
        ' g_p, and any other string selects g_f. pContext is an Object, so the Graphics calls on
        ' it are late bound.
        If imgprt = "Printer" Then
            pContext = g_p
        Else
            pContext = g_f
        End If

        Dim Xp As Double
        Dim pt() As Point
        Dim px(), py() As Double
        With pContext.Graphics
            ' H and L come from one full-width glyph, so all spacing below scales with the font
            ' rather than fixed pixels.
            Drwsize = .MeasureString("あ", drwFont12)
            L = Drwsize.Width
            H = Drwsize.Height

            ' i stays 0, so every indexed read in this routine uses the first case.
            i = 0
            Lprint(imgprt, "8.可とう性継手部の遊間に対する検討", drwFont12, 1)

            CurrentY = CurrentY + H * 2

            Lprint(imgprt, "　可とう性継手部の遊間に対する検討は、継手部に生じる軸方向変位および曲げ変位", drwFont12, 2)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "について、継手ばね定数を０として、トンネル耐震継手技術基準（案）式（1-16）", drwFont12, 2)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "式（1-17）により検討する。", drwFont12, 2)
            CurrentY = CurrentY + H * 2

            Lprint(imgprt, " 8-1 軸方向変位に対する検討", drwFont12, 1)
            CurrentY = CurrentY + H * 2
            ' The subheading prints only when LevelFlag is 2, but the two-line gap after it is
            ' added in every case.
            If LevelFlag = 2 Then
                Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
            End If
            CurrentY = CurrentY + Drwsize.Height * 2
            Lprint(imgprt, "ｕ1＝ｕo･ＣA＜ｕa", drwFont12, 3)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "ｕ1；継手に生じる地震時軸方向変位 (m)", drwFont12, 5)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "ｕo；無限連続梁としての軸方向変位 (m)", drwFont12, 5)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "ＣA；継手変位係数（図9-3-1）は参考資料", drwFont12, 5)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "ｕa；継手の性能から決まる許容伸縮変位量", drwFont12, 5)

            CurrentY = CurrentY + H * 2
            Lprint(imgprt, "ｕo＝α1･Ｕa", drwFont12, 3.5)
            CurrentY = CurrentY + H * 2
            Lprint(imgprt, "＝" & DataFMT(Keisu.α11(Jisin_Renamed(i).N_out), 4, 7, 5) & "×" & DataFMT(Jisin_Renamed(i).Ua, 3, 6, 5) & "＝" & DataFMT(Jisin_Renamed(i).Uo, 3, 6, 5) & " m", drwFont12, 4.2)
            CurrentY = CurrentY + H * 2
            Lprint(imgprt, "Ｕa＝１／√２･Ｕh＝" & DataFMT(1 / Math.Sqrt(2), 4, 6, 5) & "×" & DataFMT(T_data.Uh(0), 4, 6, 5) & "＝" & DataFMT(Jisin_Renamed(i).Ua, 3, 6, 5) & " m", drwFont12, 3.5)
            CurrentY = CurrentY + H * 2
            ' YY holds the row of a stacked fraction. The numerator goes 0.6 line heights above it
            ' and the denominator 1.2 below that, then CurrentY returns to YY to print the
            ' evaluated value on the same row.
            YY = CurrentY
            Lprint(imgprt, "α1＝", drwFont12, 3.5)
            LineLen2(imgprt, "α1＝", drwFont12, 4.7, 3)
            CurrentY = CurrentY - H * 0.6
            Lprint(imgprt, "1", drwFont12, 6)
            CurrentY = CurrentY + H * 1.2
            Psisu(imgprt, "1+(γ1/β1)^2", drwFont12, 4.8)
            CurrentY = YY
            Psisu(imgprt, "＝1／{1＋(" & DataFMT(Keisu.γ1, 3, 6, 5) & "／" & DataFMT(Keisu.β1(Jisin_Renamed(i).N_out), 3, 6, 5) & ")^2", drwFont12, 8)
            Lprint(imgprt, "}＝" & DataFMT(Keisu.α11(Jisin_Renamed(i).N_out), 4, 7, 5), drwFont12, 13.5)
            CurrentY = CurrentY + H * 2
            Cprint(imgprt, "β1＝", drwFont12, 3.5, Xp)

            '２重矢線のプロット
            YY = CurrentY
            ' These points trace a small tick, a short down stroke, a tall up stroke and a bar 5.9
            ' character widths long, forming a radical over the text printed next. With CurrentX =
            ' 100, YY = 0, L = 10 and H = 20 the points are (120,10), (121,8), (123,16), (126,-4)
            ' and (185,-4). Index 0 of px and py is unused.
            ReDim px(5), py(5)
            px(1) = CurrentX + 2 * L
            py(1) = YY + H * 0.5
            px(2) = px(1) + 0.1 * L
            py(2) = py(1) + -0.1 * H
            px(3) = px(2) + 0.2 * L
            py(3) = py(2) + 0.4 * H
            px(4) = px(3) + 0.3 * L
            py(4) = py(3) + -1 * H
            px(5) = px(4) + 5.9 * L
            py(5) = py(4)
            ReDim pt(4)

            ' Point takes Integer coordinates, and Option Strict Off lets the Double values
            ' convert implicitly.
            pt(0) = New Point(px(1), py(1))
            pt(1) = New Point(px(2), py(2))
            pt(2) = New Point(px(3), py(3))
            pt(3) = New Point(px(4), py(4))
            pt(4) = New Point(px(5), py(5))

            .DrawLines(c1, pt)

            ' Moving back to YY places the radicand under the bar drawn above.
            CurrentY = YY
            Lprint(imgprt, "Ｋ1/(Ｅc･Ａ)･Ｌs", drwFont12, 5)
            CurrentY = CurrentY + H * 2
            Cprint(imgprt, "＝{", drwFont12, 4.2, Xp)
            Cprint(imgprt, DataFMTV(S_data.K1, 0, 6, 5) & "／(" & DataFMT(DataF_10(Zai.Ec * 1000, str), 2, 4, 5), drwFont12, Xp, Xp)
            ' str is tested after DataF_10. When it is nonzero, Data10_Str prints it and Xp moves
            ' 0.3 right so the next piece does not overlap.
            If str <> 0 Then
                Data10_Str(imgprt, str, Xp)
                Xp = Xp + 0.3
            End If
            Cprint(imgprt, "×" & DataFMT(Gosei.A(Jisin_Renamed(i).N_out), 6, 9, 5) & ")}", drwFont12, Xp, Xp)
            ' "1/2" is raised 0.2 line heights in the smaller font to sit as an exponent on the
            ' closing brace, then the baseline is restored.
            CurrentY = CurrentY - H * 0.2
            Cprint(imgprt, "1/2", drwFont9, Xp, Xp)
            CurrentY = CurrentY + H * 0.2
            Cprint(imgprt, "×" & DataFMT(Zai.Tugite, 2, 6, 5) & "＝" & DataFMT(Keisu.β1(Jisin_Renamed(i).N_out), 3, 6, 5), drwFont12, Xp, Xp)
            CurrentY = CurrentY + H * 2
            Lprint(imgprt, "γ1＝2･π･Ｌs／Ｌ'＝2×π×" & DataFMT(Zai.Tugite, 2, 6, 5) & "／" & DataFMT(T_data.L_dash, 1, 5, 5) & "＝" & DataFMT(Keisu.γ1, 3, 6, 5), drwFont12, 3.5)
            CurrentY = CurrentY + H * 2
            CurrentY = CurrentY + H * 0.5
            YY = CurrentY
            Lprint(imgprt, "ＣA＝", drwFont12, 3.5)
            LineLen2(imgprt, "ＣA＝", drwFont12, 4.7, 5.8)
            CurrentY = CurrentY - H * 0.6
            Lprint(imgprt, "2･γ1･|coshβ1－cosγ1|", drwFont12, 4.8)
            CurrentY = CurrentY + H * 1.2
            Lprint(imgprt, "β1･sinhβ1", drwFont12, 6)
            CurrentY = CurrentY + H * 1.5
            Lprint(imgprt, "　 ＝" & DataFMT(Keisu.Ca(Jisin_Renamed(i).N_out), 3, 6, 5), drwFont12, 3.5)
            CurrentY = CurrentY + H * 2

            Lprint(imgprt, "ｕ1＝" & DataFMT(Jisin_Renamed(i).Uo, 3, 6, 5) & "×" & DataFMT(Keisu.Ca(Jisin_Renamed(i).N_out), 3, 6, 5) & "＝" & DataFMT(Jisin_Renamed(i).U, 4, 6, 5) & " m", drwFont12, 3)
            CurrentY = CurrentY + H * 2
            ' U is held in metres and scaled by 1000 here, while Zai.Ua(i) is printed without
            ' scaling as millimetres.
            Cprint(imgprt, "ｕ1＝" & DataFMT(Jisin_Renamed(i).U * 1000, 1, 5, 5) & " mm", drwFont12, 3, Xp)
            ' U_Out = 1 selects both ≧ and the exceeded sentence, and any other value selects ＜
            ' and the safe sentence. The two tests must stay in step.
            If Jisin_Renamed(i).U_Out = 1 Then
                Cprint(imgprt, " ≧", drwFont12, Xp, Xp)
            Else
                Cprint(imgprt, " ＜", drwFont12, Xp, Xp)
            End If

            Cprint(imgprt, " ｕa＝" & DataFMT(Zai.Ua(i), 0, 3, 5) & " mm", drwFont12, Xp, Xp)
            If Jisin_Renamed(i).U_Out = 1 Then
                Lprint(imgprt, " となり、許容値をオーバーしている。", drwFont12, Xp)
            Else
                Lprint(imgprt, " となり、安全である。", drwFont12, Xp)
            End If
        End With
        c1.Dispose()

    End Sub

End Module
