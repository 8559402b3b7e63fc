' Renders two report blocks for a manhole-to-pipe connection check onto either the printer
' graphics or the file graphics, chosen by the imgprt string. Print_Tori_2 prints the headings, a
' displacement diagram and the symbolic formulas for the rotation angle θ, the displacement
' amplitude Uh(Z) and the periods Ts and TG. Print_Tori_2_1 fills in stored values to print Uo,
' Ul, θ, the angle θa and the count n. Both methods write at the shared cursor CurrentX/CurrentY
' through the Lprint, Cprint, Psisu and LineLen2 helpers, and neither resets it, so each continues
' from wherever earlier output left the cursor. Every vertical step is a multiple of the height of
' one full-width character in drwFont12.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Module Print00

    Public Sub Print_Tori_2(ByRef imgprt As String, ByRef number1 As Short, ByRef number2 As Short)
        '元なし割増用
        Dim WU_Sum(5) As Double
        Dim Wk_Sum(5) As Double
        Dim Msg_Csv(5) As String
        Dim Ysave As Double
        Dim yyy As Double
        Dim Gobj As Object
        Dim img As System.Drawing.Image

        Dim PenBL As New System.Drawing.Pen(System.Drawing.Brushes.Black)

        Dim picsize As New System.Drawing.SizeF

        Dim Msg_W As Double
        Dim Msg_H As Double

        ' Because of Option Compare Text this match ignores case; any other value selects the file
        ' graphics g_f.
        If imgprt = "Printer" Then
            Gobj = g_p
        Else
            Gobj = g_f
        End If

        ' Gobj is declared as Object, so .Graphics and the calls on it are late-bound, which
        ' Option Strict Off permits.
        With Gobj.Graphics
            ' The size of one full-width character is the layout unit, so every CurrentY step
            ' below is a multiple of Msg_H, for example Msg_H * 1.2 to reach the second level of a
            ' two-level formula.
            picsize = .MeasureString("あ", drwFont12)
            Msg_W = picsize.Width
            Msg_H = picsize.Height

            ' The section heading is printed only for the first subsection. Trim(Str(...)) strips
            ' the leading space that Str adds to non-negative numbers.
            If number2 = 1 Then
                Lprint(imgprt, Trim(Str(number1)) & "．構造物との取付部", drwFont12, 1)
                CurrentY = CurrentY + Msg_H * 2
            End If

            Lprint(imgprt, " " & Trim(Str(number1)) & "-" & Trim(Str(number2)) & " " & "特殊人孔との取付部", drwFont12, 1)
            CurrentY = CurrentY + Msg_H * 2

            Lprint(imgprt, "　特殊人孔との取付部との検討次式によって行う。", drwFont12, 1.5)
            CurrentY = CurrentY + Msg_H * 2

            Ysave = CurrentY
            CurrentX = CurrentX + Msg_W * 2
            yyy = CurrentX
            ' The diagram is read from the template\IMG folder under the application directory and
            ' drawn at its own pixel width and height. CurrentY then moves past the image plus one
            ' line before the image is disposed.
            img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\14－2 マンホールとカルバート接続部での変位状況.bmp")
            .DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
            CurrentY = CurrentY + img.Height + Msg_H * 1
            img.Dispose()

            Lprint(imgprt, "マンホールとカルバート接続部での変位状況", drwFont12, 3)
            CurrentY = CurrentY + Msg_H * 2

            ' Superscript pattern: CurrentY is raised 0.2 line for "-1" in the smaller drwFont9
            ' and then lowered again, so the net shift is zero. yyy is passed as both start column
            ' and last argument so that consecutive pieces chain along one line.
            Cprint(imgprt, " θ＝tan", drwFont12, 4, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "-1", drwFont9, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            Cprint(imgprt, "（⊿Ｕ／ｈ）", drwFont12, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 1.2

            CurrentY = CurrentY + Msg_H * 2
            Cprint(imgprt, "Ｕh(Ｚ)＝", drwFont12, 3, yyy)
            ' Fraction pattern: LineLen2 gets a width of 0.8 and yyy advances by that width. The
            ' numerator is printed 0.6 line up, the denominator 1.2 lower, and then CurrentY moves
            ' 0.6 back up, since -0.6 + 1.2 - 0.6 = 0 returns to the baseline.
            LineLen2(imgprt, "Ｕh(Ｚ)＝", drwFont12, yyy, 0.8)
            yyy = yyy + 0.8
            CurrentY = CurrentY - Msg_H * 0.6
            Lprint(imgprt, "2", drwFont12, 5.3)
            CurrentY = CurrentY + Msg_H * 1.2
            Psisu(imgprt, "π^2", drwFont12, 5.1)
            CurrentY = CurrentY - Msg_H * 0.6
            Cprint(imgprt, "･Ｓv･Ｔs･cos", drwFont12, yyy, yyy)
            LineLen2(imgprt, "･Ｓv･Ｔs･cos", drwFont12, yyy, 1.1)
            yyy = yyy + 1.1
            CurrentY = CurrentY - Msg_H * 0.6
            Lprint(imgprt, "πＺ", drwFont12, 8.8)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "2Ｈ", drwFont12, 9)
            CurrentY = CurrentY + Msg_H * 1.2

            CurrentY = CurrentY + Msg_H * 2
            ' ΔU is the amplitude at depth zero minus the amplitude at the manhole depth, which
            ' Print_Tori_2_1 later evaluates as Uo and Ul.
            Lprint(imgprt, "⊿Ｕ＝Ｕh(Ｏ)－Ｕh(ｈ)＝Ｕo－Ｕl", drwFont12, 4)
            CurrentY = CurrentY + Msg_H * 3

            ' "ここに" and the first definition share one baseline because CurrentY is not advanced
            ' between them. Later definitions each step down 1.2 lines.
            Lprint(imgprt, "ここに", drwFont12, 3)
            Lprint(imgprt, "　  θ ；マンホールと本管の回転角（可とう性継手の屈曲角）(rad)", drwFont12, 5)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "Ｕh(Ｚ)；地表面からの深さＺにおける最大変位振幅 (m)", drwFont12, 5)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "　 　h ；マンホールの深さ (m)", drwFont12, 5)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "　  Ｓv；設計応答変位速度 (cm/sec)", drwFont12, 5)
            CurrentY = CurrentY + Msg_H * 2

            ' Subscripts mirror superscripts: CurrentY drops 0.2 line (0.3 line for TG) for the
            ' drwFont9 letter and then returns to the baseline.
            Cprint(imgprt, "Ｔ", drwFont12, 4, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            Cprint(imgprt, "s", drwFont9, yyy, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "＝1.25Ｔ", drwFont12, 4.8, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            Cprint(imgprt, "G", drwFont9, yyy, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "＝" & DataFMT(S_data.Ts, 3, 7, 5) & " sec", drwFont12, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 2

            Cprint(imgprt, "Ｔ", drwFont12, 4, yyy)
            CurrentY = CurrentY + Msg_H * 0.3
            Cprint(imgprt, "G", drwFont9, yyy, yyy)
            CurrentY = CurrentY - Msg_H * 0.3
            Cprint(imgprt, "＝Σ", drwFont12, yyy, yyy)
            ' Ysave keeps the Σ baseline while the limits are printed, with n 0.8 line above and
            ' i=1 1.0 line below (-0.8 + 1.8). CurrentY is then restored exactly instead of by
            ' arithmetic.
            Ysave = CurrentY
            CurrentY = CurrentY - Msg_H * 0.8
            Lprint(imgprt, "n", drwFont9, yyy - 0.4)
            CurrentY = CurrentY + Msg_H * 1.8
            Lprint(imgprt, "i=1", drwFont9, yyy - 0.5)
            CurrentY = Ysave
            ' This fraction bar starts at the fixed column 5.8 instead of yyy, and its numerator
            ' and denominator also sit at fixed columns.
            LineLen2(imgprt, "＝Σ", drwFont12, 5.8, 1.1)
            yyy = yyy + 1.1
            CurrentY = CurrentY - Msg_H * 0.6
            Lprint(imgprt, "4Ηi", drwFont12, 5.9)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "Ｖsi", drwFont12, 6)
            CurrentY = CurrentY - Msg_H * 0.6
            Lprint(imgprt, "＝" & DataFMT(S_data.Tg, 3, 7, 5), drwFont12, yyy)
        End With
        PenBL.Dispose()
    End Sub

    Public Sub Print_Tori_2_1(ByRef imgprt As String)
        '元なし割増用
        Dim WU_Sum(5) As Double
        Dim Wk_Sum(5) As Double
        Dim Msg_Csv(5) As String
        Dim J, k As Short
        Dim yyy As Double
        Dim Gobj As Object
        Dim PenBL As New System.Drawing.Pen(System.Drawing.Brushes.Black)

        Dim picsize As New System.Drawing.SizeF

        Dim Msg_W As Double
        Dim Msg_H As Double

        If imgprt = "Printer" Then
            Gobj = g_p
        Else
            Gobj = g_f
        End If

        With Gobj.Graphics
            picsize = .MeasureString("あ", drwFont12)
            Msg_W = picsize.Width
            Msg_H = picsize.Height

            ' When LevelFlag is 2 the level 1 earthquake caption is printed; otherwise two lines
            ' are skipped instead. The common two-line step that follows applies in both cases.
            If LevelFlag = 2 Then
                '説明１）の場合
                Lprint(imgprt, "  1) レベル１地震動時", drwFont12, 1)
            Else
                '説明２）の場合
                CurrentY = CurrentY + Msg_H * 2
            End If

            ' J = 0 selects the first entry of Sv, Uo, U1, T_m and N_Man. The θa term below
            ' indexes Jisin_Renamed(0) directly, which is the same entry while J stays 0.
            J = 0
            CurrentY = CurrentY + Msg_H * 2
            '設計用応答変位速度
            Lprint(imgprt, "Ｓv＝" & DataFMT(S_data.Sv(J), 3, 7, 5) & "(m/s)", drwFont12, 4)
            CurrentY = CurrentY + Msg_H * 2
            Psisu(imgprt, "Ｕo＝2／π^2", drwFont12, 4)
            ' Each substituted line restarts at column 6.5, to the right of the Psisu prefix
            ' printed at column 4.
            yyy = 6.5
            Lprint(imgprt, "×" & DataFMT(S_data.Sv(J), 3, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "×cos{(π×0.0)／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, yyy)
            CurrentY = CurrentY + Msg_H * 1.2
            ' k is read after each DataF_10 call. When it is nonzero, Data10_Str prints an extra
            ' part at yyy and the column moves 0.3 to the right before the unit or the next term.
            ' k starts at the Short default of 0.
            Cprint(imgprt, "＝" & DataFMT(CDbl(DataF_10(T_data.Uo(J), k)), 3, 6, 5), drwFont12, 4.7, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Lprint(imgprt, " m", drwFont12, yyy)
            CurrentY = CurrentY + Msg_H * 2
            Psisu(imgprt, "Ｕl＝2／π^2", drwFont12, 4)
            yyy = 6.5
            ' Ul repeats the Uo expression with the cosine argument π×Mdepth in place of π×0.0.
            Lprint(imgprt, "×" & DataFMT(S_data.Sv(J), 3, 5, 5) & "×" & DataFMT(S_data.Ts, 3, 6, 5) & "×cos{(π×" & DataFMT(Zai.Mdepth, 3, 7, 5) & ")／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, yyy)
            CurrentY = CurrentY + Msg_H * 1.2
            Cprint(imgprt, "＝" & DataFMT(CDbl(DataF_10(T_data.U1(J), k)), 3, 6, 5), drwFont12, 4.7, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If

            Lprint(imgprt, " m", drwFont12, yyy)

            CurrentY = CurrentY + Msg_H * 2

            ' θ is shown as tan⁻¹ of (Uo − Ul) over Mdepth. Its result is printed from
            ' Jisin_Renamed(J).T_m and is not recomputed here.
            Cprint(imgprt, " θ＝tan", drwFont12, 4, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "-1", drwFont12, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            Cprint(imgprt, "{(" & DataFMT(CDbl(DataF_10(T_data.Uo(J), k)), 3, 6, 5), drwFont12, yyy, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Cprint(imgprt, "－" & DataFMT(CDbl(DataF_10(T_data.U1(J), k)), 3, 6, 5), drwFont12, yyy, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Cprint(imgprt, ")／" & DataFMT(Zai.Mdepth, 3, 6, 5) & "}", drwFont12, yyy, yyy)

            CurrentY = CurrentY + Msg_H * 1.2
            Cprint(imgprt, "＝" & DataFMT(CDbl(DataF_10(Jisin_Renamed(J).T_m, k)), 3, 6, 5), drwFont12, 4.7, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Lprint(imgprt, " rad", drwFont12, yyy)

            CurrentY = CurrentY + Msg_H * 2
            Cprint(imgprt, "θa＝2･sin", drwFont12, 4, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "-1", drwFont12, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            Cprint(imgprt, "（", drwFont12, yyy, yyy)
            LineLen2(imgprt, "（", drwFont12, yyy, 1)
            yyy = yyy + 1

            CurrentY = CurrentY - Msg_H * 0.6
            Lprint(imgprt, "ｕa", drwFont12, 7.5)
            CurrentY = CurrentY + Msg_H * 1.2
            Lprint(imgprt, "2ｈ", drwFont12, 7.5)
            CurrentY = CurrentY - Msg_H * 0.6
            Cprint(imgprt, "）＝2･sin", drwFont12, yyy, yyy)
            CurrentY = CurrentY - Msg_H * 0.2
            Cprint(imgprt, "-1", drwFont12, yyy, yyy)
            CurrentY = CurrentY + Msg_H * 0.2
            ' Zai.Ua(0) is divided by 1000 before display, and the result shown is T_a(1) of the
            ' first Jisin_Renamed entry.
            Cprint(imgprt, "（" & DataFMT(Zai.Ua(0) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）＝" & DataFMT(CDbl(DataF_10(Jisin_Renamed(0).T_a(1), k)), 3, 6, 5), drwFont12, yyy, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Lprint(imgprt, " rad", drwFont12, yyy)
            CurrentY = CurrentY + Msg_H * 2
            Lprint(imgprt, "ｎ＝θ／θa", drwFont12, 4)
            CurrentY = CurrentY + Msg_H * 1.2
            Cprint(imgprt, "　＝" & DataFMT(CDbl(DataF_10(Jisin_Renamed(J).T_m, k)), 3, 5, 5), drwFont12, 4, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            Cprint(imgprt, "／" & DataFMT(CDbl(DataF_10(Jisin_Renamed(J).T_a(1), k)), 3, 5, 5), drwFont12, yyy, yyy)
            If k <> 0 Then
                Data10_Str(imgprt, k, yyy)
                yyy = yyy + 0.3
            End If
            CurrentY = CurrentY + Msg_H * 1.2
            ' The count comes straight from Zai.N_Man(J), and the text states that it is rounded
            ' up. Str leaves a leading space before the number.
            Lprint(imgprt, "　＝" & Str(Zai.N_Man(J)) & " 個　　　　　　小数点以下切上げとする。", drwFont12, 4)
            CurrentY = CurrentY + Msg_H * 2

            Lprint(imgprt, "よって、ｎ＝" & Str(Zai.N_Man(J)) & " 個の配置とする。", drwFont12, 4)
        End With
        PenBL.Dispose()
    End Sub

End Module
