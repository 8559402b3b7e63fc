' Draws the report lines for the surface ground's natural period, shear wave velocity, shear
' modulus and, when P_Size.Kozo is not 2, its stiffness coefficients, and decides whether printing
' may start. Print_3P does not calculate anything: it formats values already stored in S_data and
' T_data and moves the shared CurrentY cursor by multiples of a measured character height or of
' Prt.unit. PrintMain1 checks the stored results, asks for confirmation when limits are exceeded,
' and sets Prt.unit to 36 only on the confirmed path. The spacing of Print_3P's stiffness block
' therefore depends on PrintMain1 having run first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.drawing.Imaging

Partial Module Print00

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''
    ''　機能      : 地盤に現れる地表面地震動による地震時せん断力の計算　表層地盤の固有値の算定
    ''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Sub Print_3P(ByRef imgprt As String)

        Dim mojix As Double
        Dim mojiy As Double
        Dim prts As Object

        Dim sz As New SizeF
        '用紙
        If imgprt = "Printer" Then
            ' Option Compare Text makes this test case-insensitive, so "printer" also selects g_p.
            ' Any other value draws to g_f. prts is late-bound, so Graphics is resolved at run
            ' time.
            prts = g_p
        Else
            prts = g_f
        End If

        ' The header routine runs first, and every line below is placed relative to the CurrentY
        ' it leaves.
        Call Print_1H(imgprt)

        Dim mozix2 As Double
        Dim mozix4 As Double


        ' All vertical offsets below are multiples of this 12-point glyph height. A subscript is
        ' drawn by lowering CurrentY 0.2 heights and then raising it back.
        sz = prts.Graphics.MeasureString("あ", drwFont12)
        mojix = sz.Width
        mojiy = sz.Height
        Dim wid As Double = prts.Graphics.VisibleClipBounds.Width

        '表層地盤の固有周期Ts
        CurrentY = CurrentY + mojiy * 1
        Call Lprint(imgprt, "   (4) 表層地盤の固有周期Ｔsの算定", drwFont12, 1)
        CurrentY = CurrentY + mojiy * 1.3
        Call Lprint(imgprt, "要領（案）2.2.3.より", drwFont12, 3.5)

        CurrentY = CurrentY + mojiy * 1.3

        ' Each formula begins at a literal column, and mozix2 is then passed as the column
        ' argument of the pieces that follow on the same line.
        Call Cprint(imgprt, "Ｔ", drwFont12, 4, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "s", drwFont9, mozix2, mozix2)

        CurrentY = CurrentY - mojiy * 0.2
        Call Cprint(imgprt, "＝Ｔ", drwFont12, 5, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "a", drwFont9, mozix2, mozix2)

        CurrentY = CurrentY - mojiy * 0.2
        Call Cprint(imgprt, "×Ｔ", drwFont12, mozix2, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "G", drwFont9, mozix2, mozix2)

        CurrentY = CurrentY + mojiy * 1
        ' Ta, Tg and Ts are printed as stored values. Ts is not recomputed from the product shown.
        Call Lprint(imgprt, "＝" & DataFMT(S_data.Ta, 2, 4, 5) & _
                        "×" & DataFMT(S_data.Tg, 3, 6, 5), drwFont12, 5.1)

        CurrentY = CurrentY + mojiy * 1.2
        Call Lprint(imgprt, "＝" & DataFMT(S_data.Ts, 3, 6, 5) & _
                        " sec", drwFont12, 5.1)


        '表層地盤のせん断弾性波速度Vds
        CurrentY = CurrentY + mojiy * 2
        Call Cprint(imgprt, "   (5) 表層地盤のせん断弾性波速度Ｖ", drwFont12, 1, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "DS", drwFont9, mozix2, mozix2)
        CurrentY = CurrentY - mojiy * 0.2
        Call Cprint(imgprt, "の算定", drwFont12, mozix2, mozix2)

        CurrentY = CurrentY + mojiy * 2.5
        Call Cprint(imgprt, "Ｖ", drwFont12, 4, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "DS", drwFont9, mozix2, mozix2)
        CurrentY = CurrentY - mojiy * 0.2
        Call Cprint(imgprt, "＝", drwFont12, mozix2, mozix2)

        ' The fraction is stacked around this baseline. The numerator is raised 0.6 heights, and
        ' the denominator sits at −0.6 + 1.2 = 0.6 heights below it.
        LineLen2(imgprt, "＝", drwFont12, mozix2, 1.5)

        CurrentY = CurrentY - mojiy * 0.6
        Call Lprint(imgprt, "4ΣΗi", drwFont12, mozix2)

        CurrentY = CurrentY + mojiy * 1.2

        Call Lprint(imgprt, " Ｔs", drwFont12, mozix2)

        CurrentY = CurrentY + mojiy * 1.3
        ' S_data.h is printed as the ΣHi term of the numerator.
        Call Lprint(imgprt, "＝(4×" & DataFMT(S_data.h, 2, 6, 5) & _
                        ")／" & DataFMT(S_data.Ts, 3, 6, 5), drwFont12, 5.1)
        CurrentY = CurrentY + mojiy * 1.2
        Call Lprint(imgprt, "＝" & DataFMTV(S_data.Vds, 0, 4, 5) & _
                        " m/s", drwFont12, 5.1)

        CurrentY = CurrentY + mojiy * 2
        Call Lprint(imgprt, "   (6) 表層地盤のせん断変形係数Ｇsの算定", drwFont12, 1)

        CurrentY = CurrentY + mojiy * 2
        Call Cprint(imgprt, "Ｇs＝", drwFont12, 4, mozix2)
        LineLen2(imgprt, "Ｇs＝", drwFont12, mozix2, 1.5)


        ' The Gs formula uses a three-level layout: γteq at −0.8, its subscript at −0.4, then ｇ at
        ' +0.4, which is 0.8 below the numerator. The −0.4 step restores the baseline for Vds.
        CurrentY = CurrentY - mojiy * 0.8
        Call Cprint(imgprt, "γ", drwFont12, 5.2, mozix4)
        CurrentY = CurrentY + mojiy * 0.4
        Call Cprint(imgprt, "teq", drwFont9, mozix4, mozix4)

        CurrentY = CurrentY + mojiy * 0.8
        Call Lprint(imgprt, " ｇ", drwFont12, 5.2)


        CurrentY = CurrentY - mojiy * 0.4
        Call Cprint(imgprt, "Ｖ", drwFont12, mozix2 + 1.5, mozix2)
        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "DS", drwFont9, mozix2, mozix2)
        CurrentY = CurrentY - mojiy * 0.2
        ' The exponent uses the smaller drwFont7 at Vds's baseline after the subscript offset is
        ' undone.
        Call Cprint(imgprt, "2", drwFont7, mozix2, mozix2)

        CurrentY = CurrentY + mojiy * 1.5
        Call Cprint(imgprt, "ここに γ", drwFont12, 6, mozix2)
        CurrentY = CurrentY + mojiy * 0.4
        Call Cprint(imgprt, "teq", drwFont9, mozix2, mozix2)
        CurrentY = CurrentY - mojiy * 0.4

        Call Cprint(imgprt, "；表層地盤の土の平均単位体積重量", drwFont12, mozix2, mozix2)

        Call Psisu(imgprt, "(kN/m^3)", drwFont12, mozix2)
        CurrentY = CurrentY + 1.2 * mojiy

        Call Psisu(imgprt, "　　　   ｇ ；重力加速度 (＝9.8 m/s^2)", drwFont12, 6)

        CurrentY = CurrentY + 1.2 * mojiy

        Call Cprint(imgprt, "　　　 Ｖ", drwFont12, 6, mozix2)

        CurrentY = CurrentY + mojiy * 0.2
        Call Cprint(imgprt, "DS", drwFont9, mozix2, mozix2)
        CurrentY = CurrentY - mojiy * 0.2
        Call Cprint(imgprt, " ；表層地盤のせん断弾性波速度 (m/s)", drwFont12, mozix2, mozix2)

        CurrentY = CurrentY + mojiy * 1.5

        ' The gravity value is the literal 9.8, which matches the legend line above. The result
        ' shown is the stored S_data.Gs.
        Call Psisu(imgprt, "＝" & DataFMT(S_data.T_Syu, 2, 5, 5) & "／" & DataFMT(9.8, 1, 4, 5) & "×" & DataFMTV(S_data.Vds, 0, 4, 5) & "^2", drwFont12, 4.7)

        CurrentY = CurrentY + mojiy * 1.2

        Call Psisu(imgprt, "＝" & DataFMTV(S_data.Gs, 0, 6, 5) & " kN/m^2", drwFont12, 4.7)

        ' The stiffness block is skipped entirely for structure type 2.
        If P_Size.Kozo <> 2 Then

            CurrentY = CurrentY + mojiy * 2

            Call Lprint(imgprt, "   (7) 地盤の剛性係数Ｋの算定", drwFont12, 1)

            ' This block spaces lines by Prt.unit instead of the glyph height. With Prt.unit at
            ' 36, 0.6 gives 21.6 and 0.8 gives 28.8 in CurrentY's units.
            CurrentY = CurrentY + Prt.unit * 0.6

            Call Lprint(imgprt, "    1)軸方向および軸直角水平方向", drwFont12, 1)

            CurrentY = CurrentY + Prt.unit * 0.6

            ' Each K value is printed next to its coefficient but comes from stored S_data, not
            ' from multiplying here.
            Call Psisu(imgprt, "Ｋ1＝" & DataFMTV(T_data.C1, 2, 4, 5) & "×Ｇs＝" & DataFMTV(S_data.K1, 0, 7, 5) & " kN/m^2", drwFont12, 4)

            CurrentY = CurrentY + Prt.unit * 0.8

            Call Psisu(imgprt, "Ｋ2＝" & DataFMTV(T_data.C2, 2, 4, 5) & "×Ｇs＝" & DataFMTV(S_data.K2, 0, 7, 5) & " kN/m^2", drwFont12, 4)

            CurrentY = CurrentY + Prt.unit * 0.8

            Call Lprint(imgprt, "    2)軸直角鉛直方向", drwFont12, 1)

            CurrentY = CurrentY + Prt.unit * 0.6

            Call Psisu(imgprt, "Ｋ3＝" & DataFMTV(T_data.C3, 2, 4, 5) & "×Ｇs＝" & DataFMTV(S_data.K3, 0, 8, 5) & " kN/m^2", drwFont12, 4)

            CurrentY = CurrentY + Prt.unit * 0.8

            Call Lprint(imgprt, "但し、Ｃ1＝" & DataFMTV(T_data.C1, 2, 4, 5) & _
                            "，Ｃ2＝" & DataFMTV(T_data.C2, 2, 4, 5) & _
                            "，Ｃ3＝" & DataFMTV(T_data.C3, 2, 4, 5), drwFont12, 6)

        End If

    End Sub


    ''' <summary>
    ''' Returns True only if the user accepts every warning and the final OK prompt. Every refusal,
    ''' and any runtime error, leaves the False set at the start.
    ''' </summary>
    Function PrintMain1() As Boolean
        On Error GoTo L0

        Dim i As Short

        PrintMain1 = False

        i = 0
        ' Index 0 holds the level 1 check. Structure type 2 compares the Inro displacements and
        ' rotations against their allowable values, and any single exceedance triggers the prompt.
        ' Other types rely on Jisin_Renamed flags that equal 1 when exceeded.
        If P_Size.Kozo = 2 Then

            If Inro.δh(i) > Inro.δa(i) Or Inro.δv(i) > Inro.δa(i) _
            Or Inro.θh_rad(i) > Inro.θha_rad(i) Or Inro.θv_rad(i) > Inro.θva_rad(i) Then
                ' Answering No to "the allowable value is exceeded; print anyway?" aborts with
                ' False.
                If MsgBoxResult.No = MsgBox("許容値をオーバーしていますが、印刷しますか？", vbYesNo) Then
                    Exit Function
                End If

            End If

        Else

            If Jisin_Renamed(i).PC_Out = 1 Or Jisin_Renamed(i).W_Out = 1 Or _
               Jisin_Renamed(i).PCh_Out = 1 Or Jisin_Renamed(i).PCv_Out = 1 Or Jisin_Renamed(i).Wh_Out = 1 Or Jisin_Renamed(i).Wv_Out = 1 Or Jisin_Renamed(i).U_Out = 1 Or _
               Jisin_Renamed(i).UT_Out(0) = 1 Or Jisin_Renamed(i).UT_Out(1) = 1 Then
                If MsgBoxResult.No = MsgBox("許容値をオーバーしていますが、印刷しますか？", vbYesNo) Then
                    Exit Function
                End If

            End If

        End If


        ' The same checks are repeated on index 1 only when LevelFlag is 2, with a level 2 wording
        ' in the prompt.
        If LevelFlag = 2 Then
            If P_Size.Kozo = 2 Then
                i = 1

                If Inro.δh(i) > Inro.δa(i) Or Inro.δv(i) > Inro.δa(i) _
                Or Inro.θh_rad(i) > Inro.θha_rad(i) Or Inro.θv_rad(i) > Inro.θva_rad(i) Then
                    If MsgBoxResult.No = MsgBox("レベル２の照査で、許容値をオーバーしていますが、印刷しますか？", vbYesNo) Then
                        Exit Function
                    End If

                End If

            Else
                i = 1
                If Jisin_Renamed(i).PC_Out = 1 Or Jisin_Renamed(i).W_Out = 1 Or _
                   Jisin_Renamed(i).PCh_Out = 1 Or Jisin_Renamed(i).PCv_Out = 1 Or Jisin_Renamed(i).Wh_Out = 1 Or Jisin_Renamed(i).Wv_Out = 1 Or Jisin_Renamed(i).U_Out = 1 Or _
                   Jisin_Renamed(i).UT_Out(0) = 1 Or Jisin_Renamed(i).UT_Out(1) = 1 Then
                    If MsgBoxResult.No = MsgBox("レベル２の照査で、許容値をオーバーしていますが、印刷しますか？", vbYesNo) Then
                        Exit Function
                    End If

                End If

            End If

        End If

        ' This final prompt is always asked, even when no limit is exceeded.
        If MsgBoxResult.Cancel = MsgBox("印刷してよろしいですか？", vbOKCancel) Then
            Exit Function
        End If

        PrintMain1 = True

        ' Print_3P's stiffness spacing uses this unit, and it is assigned only after confirmation.
        Prt.unit = 36

        Exit Function
L0:
        MsgBox("印刷エラー")

    End Function

End Module
