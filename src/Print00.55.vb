' Prints the horizontal part of the bending-displacement check for a joint onto either the printer
' or the file graphics target. It prints a heading, then the formula θh1 = θo·CRh < θa, then each
' term with its stored values filled in, and ends with a verdict line. Every piece of text is
' placed at the shared CurrentY, which the code moves in steps of one measured line height.
' Subscripts and fractions are drawn by shifting CurrentY briefly and then restoring it. All
' values come from the first Jisin_Renamed entry.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module Print00

    Sub Print_Heni_h1(ByRef imgprt As String)
        Dim g As Object
        Dim penH As Pen = New Pen(Brushes.Black)
        Dim i As Short
        Dim Moji As Object, LineHi As Object
        Dim WorkFont As New System.Drawing.SizeF
        Dim PosX As Double

        ' Any imgprt value other than "Printer" sends output to g_f.
        If imgprt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If

        '文字列の大きさを求める
        WorkFont = g.Graphics.MeasureString("あ", drwFont12)
        Moji = WorkFont.Width
        LineHi = WorkFont.Height


        ' Only element 0 is read; i is never changed.
        i = 0
        '        時刻歴応答解析より求まる継手の角変位
        Lprint(imgprt, " 8-2 曲げ変位に対する検討", drwFont12, 1)
        CurrentY = CurrentY + LineHi * 2

        Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
        CurrentY = CurrentY + LineHi * 2
        ' The level-1 heading appears only when LevelFlag is 2. In that case the first formula
        ' sits 6 line heights below the start, otherwise 4.
        If LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + LineHi * 2

        End If
        ' PosX is passed both as the start column and as the last argument, so the following
        ' pieces continue along the same line.
        Cprint(imgprt, "θh1 ＝θo・Ｃ", drwFont12, 3, PosX)
        ' The smaller R is lowered half a line as a subscript, and the next line undoes the shift
        ' so the text after it returns to the baseline.
        CurrentY = CurrentY + LineHi * 0.5
        Cprint(imgprt, "R", drwFont9, PosX, PosX)
        CurrentY = CurrentY - LineHi * 0.5
        Cprint(imgprt, "h　＜θa", drwFont12, PosX, PosX)
        CurrentY = CurrentY + LineHi * 2
        Cprint(imgprt, "Ｃ", drwFont12, 4, PosX)
        CurrentY = CurrentY + LineHi * 0.5
        Cprint(imgprt, "R", drwFont9, 4.5, PosX)
        CurrentY = CurrentY - LineHi * 0.5
        Cprint(imgprt, "h；継手角変位係数（図9-3-2）は参考資料", drwFont12, 4.7, PosX)
        CurrentY = CurrentY + LineHi * 2
        Lprint(imgprt, "θo＝Ｖo・２π／Ｌ", drwFont12, 3.5)
        CurrentY = CurrentY + LineHi * 2
        Cprint(imgprt, "＝" & DataFMT(Jisin_Renamed(i).Vo(0), 4, 6, 5), drwFont12, 4.2, PosX)
        Cprint(imgprt, "×2×π／" & DataFMT(T_data.L, 1, 5, 5) & "＝" & DataFMT(Jisin_Renamed(i).T_o(0), 5, 8, 5), drwFont12, PosX, PosX)
        Cprint(imgprt, " rad", drwFont12, PosX, PosX)
        CurrentY = CurrentY + LineHi * 2
        Cprint(imgprt, "Ｖo＝α2・Ｕh＝" & DataFMT(Keisu.α2(Jisin_Renamed(i).N_out), 4, 7, 5) & "×" & DataFMT(T_data.Uh(0), 4, 6, 5) & "＝" & DataFMT(Jisin_Renamed(i).Vo(0), 4, 6, 5), drwFont12, 3.5, PosX)
        Lprint(imgprt, " m", drwFont12, PosX)

        CurrentY = CurrentY + LineHi * 2
        Cprint(imgprt, "Ｃ", drwFont12, 3.5, PosX)
        CurrentY = CurrentY + LineHi * 0.5
        Cprint(imgprt, "R", drwFont9, PosX, PosX)
        CurrentY = CurrentY - LineHi * 0.5
        Cprint(imgprt, "h＝" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5), drwFont12, PosX, PosX)
        LineLen2(imgprt, "h＝" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5), drwFont12, 7, 5)
        ' This skips a fixed width past the CRh value before the reference note is printed.
        PosX = PosX + 5.6
        Lprint(imgprt, "（9-3-2 (1)）の算定式を参照", drwFont12, PosX)

        CurrentY = CurrentY + LineHi * 3
        Cprint(imgprt, "θa＝2･sin", drwFont12, 3.5, PosX)
        ' The -1 exponent of the inverse sine is raised 0.2 line height and then put back.
        CurrentY = CurrentY - LineHi * 0.2
        Cprint(imgprt, "-1", drwFont9, PosX, PosX)
        CurrentY = CurrentY + LineHi * 0.2
        Cprint(imgprt, "（", drwFont12, PosX, PosX)

        LineLen2(imgprt, "（", drwFont12, PosX, 1)
        ' Draws ua over 2b as a stacked fraction: up 0.6, down 1.2, up 0.6. The net shift is zero,
        ' so the closing parenthesis sits on the baseline.
        CurrentY = CurrentY - LineHi * 0.6
        Lprint(imgprt, "ｕa", drwFont12, 7.05)
        CurrentY = CurrentY + LineHi * 1.2
        Lprint(imgprt, "2ｂ", drwFont12, 7.05)
        CurrentY = CurrentY - LineHi * 0.6

        Cprint(imgprt, "）＝2･sin", drwFont12, 8, PosX)
        CurrentY = CurrentY - LineHi * 0.2
        Cprint(imgprt, "-1", drwFont9, PosX, PosX)
        CurrentY = CurrentY + LineHi * 0.2
        ' Ua is divided by 1000 before printing, so the numerator shown is on a different scale
        ' from the stored value.
        Cprint(imgprt, "（" & DataFMT(Zai.Ua(0) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Bo, 3, 6, 5) & "）＝" & DataFMT(Jisin_Renamed(i).T_a(0), 5, 7, 5), drwFont12, PosX, PosX)
        Cprint(imgprt, " rad", drwFont12, PosX, PosX)
        CurrentY = CurrentY + LineHi * 2
        Cprint(imgprt, "θh1＝" & DataFMT(Jisin_Renamed(i).T_o(0), 5, 8, 5) & "×" & DataFMT(Keisu.Crh(Jisin_Renamed(i).N_out), 3, 7, 5) & "＝" & DataFMT(Jisin_Renamed(i).T(0), 5, 8, 5) & " rad", drwFont12, 3.5, PosX)
        ' UT_Out(0) = 1 selects both the ≧ sign here and the over-limit wording below. Any other
        ' value prints ＜ and the within-limit wording.
        If Jisin_Renamed(i).UT_Out(0) = 1 Then
            Cprint(imgprt, " ≧", drwFont12, PosX, PosX)
        Else
            Cprint(imgprt, " ＜", drwFont12, PosX, PosX)
        End If
        Cprint(imgprt, " θa＝" & DataFMT(Jisin_Renamed(i).T_a(0), 5, 8, 5) & " rad", drwFont12, PosX, PosX)
        CurrentY = CurrentY + LineHi * 2
        If Jisin_Renamed(i).UT_Out(0) = 1 Then
            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 3.5)
        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 3.5)
        End If
        penH.Dispose()

    End Sub

End Module
