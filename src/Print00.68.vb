' Lays out the report pages on ground-vibration wavelength and displacement amplitude, flexible
' joints and longitudinal PC steel, drawing on the printer surface or the file surface as imgprt
' selects. Each routine writes text through Lprint, Lprint2, Psisu and Cprint, and moves the
' shared CurrentY cursor down after each line. Formulas are stacked by nudging CurrentY up or down
' around a fraction bar or subscript, then restoring it. Values come from S_data (inputs) and
' T_data (results), so those results must be filled in before a page is drawn.
Option Compare Text

Imports System.Drawing
Imports System.Drawing.Printing

Partial Module Print00

#Region " 5ペーシ"
    Public Sub Print_5P(ByRef imgprt As String)
        '出力形式
        Dim Kozo As String
        Dim gr As Object
        ' Under Option Compare Text this test ignores case, so "printer" also picks g_p; any other
        ' value draws to g_f.
        If imgprt = "Printer" Then
            gr = g_p
        Else
            gr = g_f
        End If
        '海岸側か背面か
        If Define.P_Size.Kozo = 2 Then
            Kozo = "5"
        Else
            Kozo = "3"
        End If

        Dim LP As Double
        ' gCur is fetched only to be released at the end; spacing on this page uses Prt.unit, not
        ' a measured font height.
        Dim gCur = gr.Graphics
        Lprint(imgprt, Kozo & ".地盤振動の波長・変位振幅の計算", drwFont13, 1)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, " " & Kozo & "-1 地盤振動の波長の計算", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 0.6

        If Define.P_Size.Kozo = 2 Then
            Lprint(imgprt, "地盤振動の波長は、要領（案）式（解 2.2.4）より、調和平均の考え方を採用する。", drwFont12, 2.5)
        Else
            Lprint(imgprt, "地盤振動の波長は、要領（案）式（解 2.2.4）より", drwFont12, 3)
        End If
        CurrentY = CurrentY + Prt.unit * 1.0

        ' The fraction is built by printing the label, drawing a bar beside it, raising the cursor
        ' 0.2 units for the numerator and dropping it 0.5 for the denominator.
        Lprint(imgprt, "Ｌ＝", drwFont12, 4)
        LineLen2(imgprt, "Ｌ＝", drwFont12, 5, 2)
        CurrentY = CurrentY - Prt.unit * 0.2
        LP = CurrentX
        Lprint(imgprt, "2Ｌ1×Ｌ2", drwFont12, 5)
        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "Ｌ1＋Ｌ2", drwFont12, 5)
        CurrentY = CurrentY + Prt.unit * 1.0

        Lprint(imgprt, "Ｌ1＝Ｖ", drwFont12, 4)
        ' The 0.1 drop sets the DS subscript slightly lower, and the next step undoes it, so the
        ' rest of the line stays on the baseline.
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint2(imgprt, "Ｌ1＝Ｖ", "DS", drwFont12, drwFont9)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint2(imgprt, "DS", "･Ｔs ＝" & DataFMTV(S_data.Vds, 0, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "＝" & DataFMTH(T_data.L1, 1, 5, 5) & " m", drwFont9, drwFont12)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "Ｌ2＝Ｖ", drwFont12, 4)
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint2(imgprt, "Ｌ2＝Ｖ", "BS", drwFont12, drwFont9)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint2(imgprt, "BS", "･Ｔs ＝" & DataFMTV(S_data.Vbs, 0, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "＝" & DataFMTH(T_data.L2, 1, 5, 5) & " m", drwFont9, drwFont12)
        CurrentY = CurrentY + Prt.unit * 1.0

        Lprint(imgprt, "ここに、", drwFont12, 4)
        Lprint(imgprt, "Ｖ", drwFont12, 8)
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint(imgprt, "DS", drwFont9, 8.5)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint(imgprt, "；表層地盤のせん断弾性波速度 (m/s)", drwFont12, 10)

        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "Ｖ", drwFont12, 8)
        CurrentY = CurrentY + Prt.unit * 0.1
        Lprint(imgprt, "BS", drwFont9, 8.5)
        CurrentY = CurrentY - Prt.unit * 0.1
        Lprint(imgprt, "；基盤のせん断弾性波速度 (m/s)", drwFont12, 10)

        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "Ｔs", drwFont12, 8)
        Lprint(imgprt, "；表層地盤の固有周期 (s)", drwFont12, 10)
        CurrentY = CurrentY + Prt.unit * 1.0

        ' Harmonic mean of the two wavelengths, for example L1 = 20 and L2 = 100 gives
        ' 2×20×100/120 = 33.3 m. The printed result is T_data.L as already computed, not
        ' recalculated here.
        Lprint(imgprt, "∴　Ｌ＝(2×" & DataFMTV(T_data.L1, 1, 5, 5) & "×" _
               & DataFMTV(T_data.L2, 1, 5, 5) & ")／(" _
               & DataFMTV(T_data.L1, 1, 5, 5) & "＋" _
               & DataFMTV(T_data.L2, 1, 5, 5) & ")＝" & DataFMTV(T_data.L, 1, 5, 5) & " m", drwFont12, 3)
        CurrentY = CurrentY + Prt.unit * 1.2

        Lprint(imgprt, " " & Kozo & "-2 地盤振動の変位振幅の計算", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 1.0

        ' When LevelFlag is 2, a "(1) level 1" heading goes first and a level 2 block follows.
        ' Otherwise only the unlabelled level 1 formula is shown.
        If LevelFlag = 2 Then
            Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.0
        End If

        ' Horizontal amplitude Uh(Z) = 2/π²·Sv·Ts·cos(πZ/2H), using index 0 of Sv and Uh for level
        ' 1.
        Lprint(imgprt, "Ｕh(Ｚ)＝", drwFont12, 4)
        LineLen2(imgprt, "Ｕh(Ｚ)＝", drwFont12, 6.2, 0.8)
        CurrentY = CurrentY - Prt.unit * 0.2
        Lprint(imgprt, "2", drwFont12, 6.4)
        CurrentY = CurrentY + Prt.unit * 0.5
        Psisu(imgprt, "π^2", drwFont12, 6.2)
        CurrentY = CurrentY - Prt.unit * 0.3
        Lprint(imgprt, "･Ｓv･Ｔs･cos", drwFont12, 7.2)
        LineLen2(imgprt, "･Ｓv･Ｔs･cos", drwFont12, 10.2, 1.2)
        CurrentY = CurrentY - Prt.unit * 0.2
        Lprint(imgprt, "πＺ", drwFont12, 10.2)
        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "2Ｈ", drwFont12, 10.3)
        CurrentY = CurrentY + Prt.unit * 0.5
        ' The substituted line starts at 5.6 with "=2/π²" and continues at 7.5 with the factors,
        ' then the result goes on the next line.
        Psisu(imgprt, "＝2／π^2", drwFont12, 5.6)

        Lprint(imgprt, "×" & DataFMT(S_data.Sv(0), 3, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "×cos{(π×" _
               & DataFMT(S_data.Z, 3, 7, 5) & ")／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, 7.5)
        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "＝" & DataFMT(T_data.Uh(0), 4, 6, 5) & " m", drwFont12, 5.6)
        CurrentY = CurrentY + Prt.unit * 1.0

        Lprint(imgprt, "Ｕv(Ｚ)＝", drwFont12, 4)
        ' LP keeps the cursor X as it stood after the Uv(Z) label. The level 2 block uses that
        ' position to align its fraction, bar and cosine term.
        LP = CurrentX
        LineLen2(imgprt, "Ｕv(Ｚ)＝", drwFont12, 6.2, 0.5)
        CurrentY = CurrentY - Prt.unit * 0.2
        Lprint(imgprt, "1", drwFont12, 6.3)
        CurrentY = CurrentY + Prt.unit * 0.5
        Lprint(imgprt, "2", drwFont12, 6.3)
        CurrentY = CurrentY - Prt.unit * 0.3
        ' Vertical amplitude is printed as one half of Uh(Z), but the value shown is T_data.Uv(0),
        ' taken as already computed.
        Lprint(imgprt, "Ｕh(Ｚ)＝" & DataFMT(T_data.Uv(0), 4, 6, 5) & " m", drwFont12, 6.8)
        CurrentY = CurrentY + Prt.unit * 1.0

        If LevelFlag = 2 Then
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.0
            ' The level 2 block repeats the level 1 layout with Sv(1), Uh(1) and Uv(1), positioned
            ' from LP instead of fixed columns.
            Cprint(imgprt, "Ｕh2(Ｚ)＝", drwFont12, 4, LP)
            LineLen2(imgprt, "Ｕh2(Ｚ)＝", drwFont12, LP, 0.8)
            CurrentY = CurrentY - Prt.unit * 0.2
            Lprint(imgprt, "2", drwFont12, LP + 0.1)
            CurrentY = CurrentY + Prt.unit * 0.5
            Psisu(imgprt, "π^2", drwFont12, LP)
            CurrentY = CurrentY - Prt.unit * 0.3
            Cprint(imgprt, "･Ｓv2･Ｔs･cos", drwFont12, LP + 0.8, LP)
            LineLen2(imgprt, "･Ｓv2･Ｔs･cos", drwFont12, LP, 0.8)
            CurrentY = CurrentY - Prt.unit * 0.2
            Lprint(imgprt, "πＺ", drwFont12, LP)
            CurrentY = CurrentY + Prt.unit * 0.5
            Lprint(imgprt, "2Ｈ", drwFont12, LP)
            CurrentY = CurrentY + Prt.unit * 0.6
            Psisu(imgprt, "＝2／π^2", drwFont12, 5.8)

            Lprint(imgprt, "×" & DataFMT(S_data.Sv(1), 3, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "×cos{(π×" _
                   & DataFMT(S_data.Z, 3, 7, 5) & ")／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, 7.8)
            CurrentY = CurrentY + Prt.unit * 0.5
            ' The leading full-width and normal spaces push the "=" result under the formula,
            ' because this line starts at column 4.
            Lprint(imgprt, "　　    ＝" & DataFMT(T_data.Uh(1), 4, 6, 5) & " m", drwFont12, 4)
            CurrentY = CurrentY + Prt.unit * 1.0

            Lprint(imgprt, "Ｕv2(Ｚ)＝", drwFont12, 4)
            LP = CurrentX
            LineLen2(imgprt, "Ｕv2(Ｚ)＝", drwFont12, 6.5, 0.5)
            CurrentY = CurrentY - Prt.unit * 0.2
            Lprint(imgprt, "1", drwFont12, 6.6)
            CurrentY = CurrentY + Prt.unit * 0.5
            Lprint(imgprt, "2", drwFont12, 6.6)
            CurrentY = CurrentY - Prt.unit * 0.3
            Lprint(imgprt, "Ｕh2(Ｚ)＝" & DataFMT(T_data.Uv(1), 4, 6, 5) & " m", drwFont12, 7.2)
            CurrentY = CurrentY + Prt.unit * 1.0
        End If

        gCur = Nothing
    End Sub
#End Region

#Region " 6ページ"
    Public Sub Print_6P(ByRef imgprt As String)
        '出力形式
        Dim gr As Object, sz As SizeF
        If imgprt = "Printer" Then
            gr = g_p
        Else
            gr = g_f
        End If
        Dim gCur = gr.Graphics
        ' The height of one full-width character at drwFont12 is the line-spacing unit on this
        ' page, so the gaps scale with the font.
        sz = gCur.MeasureString("あ", drwFont12)

        Lprint(imgprt, "4.連結構造", drwFont13, 1)
        CurrentY = CurrentY + sz.Height * 1.6


        Lprint(imgprt, " 4-1 可とう性継手", drwFont12, 1)
        CurrentY = CurrentY + sz.Height * 1.6
        Lprint(imgprt, "　可とう性継手は、軟弱地盤上、上載荷重が変化する場合等に配置されるが、ここで", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.2
        Lprint(imgprt, "は構造変化に伴い、図 4-1 に示す位置に設置するものとする。", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.6

        ' The longitudinal section figure is drawn between the paragraph and its caption, so the
        ' caption lands below wherever Print_Z2 leaves the cursor.
        Print_Z2(imgprt)

        Lprint(imgprt, "図 4-1 縦断図", drwFont12, 8)
        CurrentY = CurrentY + sz.Height * 2.2

        gCur = Nothing
    End Sub
    ''' <summary>
    ''' Second part of section 4, intended to run after Print_6P on the same cursor. It writes the
    ''' PC steel layout text and then the figure through Print_Z3.
    ''' </summary>
    Public Sub Print_6P_2(ByRef imgprt As String)
        '出力形式
        Dim gr As Object, sz As SizeF
        If imgprt = "Printer" Then
            gr = g_p
        Else
            gr = g_f
        End If
        Dim gCur = gr.Graphics
        sz = gCur.MeasureString("あ", drwFont12)

        Lprint(imgprt, " 4-2 縦締めＰＣ鋼材", drwFont12, 1)
        CurrentY = CurrentY + sz.Height * 1.6
        Lprint(imgprt, "　ＰＣ鋼材の配置間隔は、水平、鉛直方向に対して偶数本配置を原則とし、図 4-2 の", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.2
        Lprint(imgprt, "とおりとする。", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.2
        Lprint(imgprt, "　ただし、計算の経過において初期条件（可とう性継手間隔・PC鋼材の本数）が満足さ", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.2
        Lprint(imgprt, "れない場合は、PC鋼材の本数を増加し、それでも満足しない場合は可とう性継手間隔を", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.2
        Lprint(imgprt, "短くして成立する諸元を決定するものとする。", drwFont12, 2)
        CurrentY = CurrentY + sz.Height * 1.6

        Print_Z3(imgprt)
        ' No spacing is added after this caption, so whatever is printed next starts right below
        ' it.
        Lprint(imgprt, "図 4-2 縦締めＰＣ鋼材配置", drwFont12, 7)

        gCur = Nothing
    End Sub
#End Region

End Module
