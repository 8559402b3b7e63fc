' Two report routines draw liquefaction settlement sections of a calculation sheet onto the
' printer surface or the picture surface, picked by the imgprt string. Each measures a full-width
' character in the 12-point font to get a line pitch, then moves the shared CurrentY cursor in
' multiples of that pitch between calls to Lprint, Cprint and LineLen2, so the order of calls sets
' the vertical layout. Print_L6P_sub lists per-depth settlement for each seismic level that has a
' liquefied thickness and compares the total with the allowable value. Print_L7P prints the case 2
' culvert count and the allowable settlement derived from the rotation angle. Cprint takes a start
' position and a variable (tgx or Ts) that the next call reuses as its start, chaining fragments
' along one line.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Print00

    'Printer及びPicture用

    'Printer及びPicture印字用


    '-------------------------------------------------------------------------------
    '   データ印字(使用する計算深度だけ印字する）
    '
    '   機能：指定されたPrinterに計算深度データの印字をする
    '       ：但し 使用する計算深度だけ
    '
    '   引数：imgprt    := "Printer"  Printerに印字する
    '       ：            "Picture"   Pictureに印字する
    '-------------------------------------------------------------------------------
    Public Sub Print_L6P_sub(ByRef imgprt As String)
        Dim stw, LineP As Double
        Dim ksize As SizeF
        Dim drwPen As Pen
        Dim img As Object
        Dim i As Short
        Dim Dcm As Short

        drwPen = New Pen(Brushes.Black)
        ksize = New SizeF


        '送り先にてオブジェクトを作成
        If imgprt = "Printer" Then
            img = g_p
        Else
            img = g_f
        End If

        Dim tgx As Double

        '緒元

        ksize = img.Graphics.MeasureString("あ", drwFont12)

        stw = ksize.Width
        ' The height of one full-width character in drwFont12 is the unit for every vertical step
        ' below.
        LineP = ksize.Height


        ' Nothing is drawn and CurrentY is left unchanged unless case 1 is selected in LiquidList
        ' and at least one level has a positive liquefied thickness.
        If LiquidList(0) = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then


            Lprint(imgprt, "   (3) 液状化層厚による沈下量の算定", drwFont12, 1)
            CurrentY = CurrentY + LineP * 2
            Lprint(imgprt, "液状化層厚の 5％が沈下する。（「下水道施設の耐震対策指針と解説」）", drwFont12, 2.5)
            CurrentY = CurrentY + LineP * 2

            If Jisin_Renamed(0).liquid_h > 0 Then

                ' The level sub-heading is only needed when two levels are reported; with one
                ' level the block prints without it.
                If LevelFlag = 2 Then
                    Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
                    CurrentY = CurrentY + LineP * 2
                End If

                i = 0

                ' All 21 C_data entries are scanned, but a depth is listed only when its .FL value
                ' for this level is above 0 and at most 1; for example 0.8 is listed, while 0 and
                ' 1.2 are skipped.
                For Dcm = 0 To 20
                    With C_data(Dcm)
                        If .FL(i) <= 1 And .FL(i) > 0 Then

                            ' The settlement at the end of the line is read from δsmax_s, not
                            ' computed from depth and h here, so the printed product is only as
                            ' right as that stored value.
                            Lprint(imgprt, "計算深度" & Space(1) & DataFMTH(.Depth, 3, 6, 5) & "ｍ" & DataFMTH(.h, 3, 6, 5) & "× 0.05 ＝" & DataFMTH(Jisin_Renamed(i).δsmax_s(0, Dcm), 3, 6, 5), drwFont12, 4)
                            CurrentY = CurrentY + LineP * 1.2

                        End If
                    End With

                Next

                CurrentY = CurrentY + LineP

                ' The rule is drawn under the depth list before the total settlement line.
                LineLen2(imgprt, "あ", drwFont12, 3, 20)

                CurrentY = CurrentY + LineP * 2
                Lprint(imgprt, "沈下量  δ＝" & DataFMTH(Jisin_Renamed(i).δsmax(0), 3, 6, 5) & " m", drwFont12, 9)
                CurrentY = CurrentY + LineP * 2

                Cprint(imgprt, "従って　δ＝" & DataFMTH(Jisin_Renamed(i).δsmax(0), 3, 6, 5) & " m ", drwFont12, 2.5, tgx)

                ' smax_Out(0) = 1 selects "≧" and the exceeded message; any other value prints "＜"
                ' and the safe message.
                If Jisin_Renamed(i).smax_Out(0) = 1 Then
                    Cprint(imgprt, "≧", drwFont12, tgx, tgx)
                Else
                    Cprint(imgprt, "＜", drwFont12, tgx, tgx)
                End If

                Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(i).δsmaxa(0), 3, 6, 5) & " m", drwFont12, tgx, tgx)

                If Jisin_Renamed(i).smax_Out(0) = 1 Then
                    Cprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, tgx, tgx)

                Else
                    Cprint(imgprt, "となり、安全である。", drwFont12, tgx, tgx)

                End If

                CurrentY = CurrentY + LineP * 2

            End If

            ' Unlike the level 1 block, this one also requires LevelFlag = 2, so a positive level
            ' 2 thickness is ignored when only one level is in use.
            If LevelFlag = 2 And Jisin_Renamed(1).liquid_h > 0 Then
                Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)
                CurrentY = CurrentY + LineP * 2
                i = 1

                For Dcm = 0 To 20
                    With C_data(Dcm)

                        If .FL(i) <= 1 And .FL(i) > 0 Then
                            Lprint(imgprt, "計算深度" & Space(1) & DataFMTH(.Depth, 3, 6, 5) & "ｍ" & DataFMTH(.h, 3, 6, 5) & "× 0.05 ＝" & DataFMTH(Jisin_Renamed(i).δsmax_s(0, Dcm), 3, 6, 5), drwFont12, 4)
                            CurrentY = CurrentY + LineP * 1.2

                        End If

                    End With
                Next

                CurrentY = CurrentY + LineP

                LineLen2(imgprt, "あ", drwFont12, 3, 20)

                CurrentY = CurrentY + LineP * 2
                Lprint(imgprt, "沈下量  δ＝" & DataFMTH(Jisin_Renamed(i).δsmax(0), 3, 6, 5) & " m", drwFont12, 9)
                CurrentY = CurrentY + LineP * 2

                Cprint(imgprt, "従って　δ＝" & DataFMTH(Jisin_Renamed(i).δsmax(0), 3, 6, 5) & " m ", drwFont12, 2.5, tgx)

                If Jisin_Renamed(i).smax_Out(0) = 1 Then
                    Cprint(imgprt, "≧", drwFont12, tgx, tgx)
                Else
                    Cprint(imgprt, "＜", drwFont12, tgx, tgx)
                End If

                Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(i).δsmaxa(0), 3, 6, 5) & " m", drwFont12, tgx, tgx)

                If Jisin_Renamed(i).smax_Out(0) = 1 Then
                    Cprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, tgx, tgx)

                Else
                    Cprint(imgprt, "となり、安全である。", drwFont12, tgx, tgx)

                End If

                CurrentY = CurrentY + LineP * 2
            End If

            ' "ここに" and the first legend entry share one line because CurrentY is not advanced
            ' between them.
            Lprint(imgprt, "ここに", drwFont12, 4)

            Lprint(imgprt, "δa；許容沈下量", drwFont12, 6)

            CurrentY = CurrentY + LineP * 1.2
            Lprint(imgprt, " ｎ；可とうボックスカルバートの設置箇所数", drwFont12, 6)
            CurrentY = CurrentY + LineP * 1.2
            Lprint(imgprt, " θ；可とう許容回転角度 (rad)", drwFont12, 6)
            CurrentY = CurrentY + LineP * 1.2
            Lprint(imgprt, "Ｌs；可とうボックスカルバート設定間隔 (m) ", drwFont12, 6)


        End If

        drwPen.Dispose()
        img = Nothing
    End Sub

    '-----------------------------------------------------------------------------
    '   レポート出力　計算書出力 ケース２の結果を印字
    '-----------------------------------------------------------------------------
    Public Sub Print_L7P(ByRef imgprt As String)
        Dim stw, LineP As Double
        Dim ksize As SizeF
        Dim drwPen As Pen
        Dim img As Object
        Dim Ts As Double
        Dim i, j As Short
        Dim dm As Short


        drwPen = New Pen(Brushes.Black)
        ksize = New SizeF


        '送り先にてオブジェクトを作成
        If imgprt = "Printer" Then
            img = g_p
        Else
            img = g_f
        End If

        '緒元

        ksize = img.Graphics.MeasureString("あ", drwFont12)

        stw = ksize.Width
        LineP = ksize.Height


        ' Case 2 is gated by LiquidList(1) with the same liquefied-thickness condition as case 1.
        If LiquidList(1) = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then
            Lprint(imgprt, "＜ケース２＞　落差状に沈下する（地盤変化部：ボーリング間）：Ｌb＝" & DataFMT(Zai.Blen, 2, 6, 5) & "ｍ", drwFont12, 1)
            CurrentY = CurrentY + LineP * 2

            Lprint(imgprt, "   (1) 可とうボックスカルバート個数の算定", drwFont12, 1)
            CurrentY = CurrentY + LineP * 2
            Lprint(imgprt, "ｎ＝Ｌb／Ｌs", drwFont12, 3)
            CurrentY = CurrentY + LineP * 1.2

            Lprint(imgprt, "＝" & DataFMT(Zai.Blen, 2, 6, 5) & "／" & DataFMT(Zai.Tugite, 2, 6, 5), drwFont12, 3.5)

            CurrentY = CurrentY + LineP * 1.2
            ' N_l(1) is printed as stored; the rounding rule in the text is not applied here.
            Lprint(imgprt, "＝" & Trim(VB.Str(Zai.N_l(1))) & "　箇所　[少数点以下を切り上げて１プラスする]", drwFont12, 3.5)
            CurrentY = CurrentY + LineP * 3

            Lprint(imgprt, "   (2) 許容沈下量の算定", drwFont12, 1)
            '--------------------------------------------------------------------------------
            '   計算書出力　液状時計算
            '--------------------------------------------------------------------------------
            For i = 0 To LevelFlag - 1

                If LevelFlag = 2 Then
                    If i = 0 Then
                        CurrentY = CurrentY + LineP * 2

                        Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)

                    Else
                        CurrentY = CurrentY + LineP * 2
                        Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)

                    End If
                End If
                CurrentY = CurrentY + LineP * 2
                ' The inverse sine is drawn as "sin" followed by a "-1" raised 0.2 pitch in the
                ' smaller font, with the cursor restored afterwards.
                Cprint(imgprt, "θ＝2･sin", drwFont12, 3, Ts)
                CurrentY = CurrentY - LineP * 0.2
                Cprint(imgprt, "-1", drwFont9, Ts, Ts)
                CurrentY = CurrentY + LineP * 0.2
                Cprint(imgprt, "（", drwFont12, Ts, Ts)

                ' The fraction ua over 2h is built around a short rule at x = 6: up 0.6 pitch for
                ' the numerator, down 1.2 for the denominator, up 0.6 again, so the net vertical
                ' move is zero.
                LineLen2(imgprt, "（", drwFont12, 6, 0.8)
                CurrentY = CurrentY - LineP * 0.6
                Lprint(imgprt, "ｕa", drwFont12, 6)
                CurrentY = CurrentY + LineP * 1.2

                Lprint(imgprt, "2ｈ", drwFont12, 6.1)
                CurrentY = CurrentY - LineP * 0.6
                ' Ts is moved 0.8 units to skip the width of the fraction before the closing
                ' bracket.
                Ts = Ts + 0.8
                Cprint(imgprt, "）＝2･sin", drwFont12, Ts, Ts)
                CurrentY = CurrentY - LineP * 0.2
                Cprint(imgprt, "-1", drwFont9, Ts, Ts)
                CurrentY = CurrentY + LineP * 0.2

                ' Zai.Ua is scaled by 1/1000 for display, and DataF_10 returns the mantissa of
                ' T_a(1) while dm is then tested for an exponent part.
                Cprint(imgprt, "（" & DataFMT(Zai.Ua(i) / 1000, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）＝" & DataFMT(DataF_10(Jisin_Renamed(i).T_a(1), dm), 3, 6, 5), drwFont12, Ts, Ts)

                ' When dm is nonzero, Data10_Str prints the power-of-ten part and Ts is pushed 0.3
                ' units past it.
                If dm <> 0 Then
                    Data10_Str(imgprt, dm, Ts)
                    Ts = Ts + 0.3

                End If

                Cprint(imgprt, " rad", drwFont12, Ts, Ts)

                CurrentY = CurrentY + LineP * 2
                Lprint(imgprt, "δa＝Ｌs×（tanθ＋tan2θ＋tan3θ＋……）", drwFont12, 3)
                CurrentY = CurrentY + LineP * 1.2
                Cprint(imgprt, "＝" & DataFMT(Zai.Tugite, 2, 6, 5) & "×", drwFont12, 3.7, Ts)

                ' The brace opens only when there will be more than one tan term, because the loop
                ' below prints N_l(1) - 1 terms.
                If Zai.N_l(1) > 2 Then Cprint(imgprt, "｛", drwFont12, Ts, Ts)

                ' For N_l(1) = 4 this prints tan(θ)+tan(2×θ)+tan(3×θ), with θ shown as its numeric
                ' value each time.
                For j = 1 To Zai.N_l(1) - 1

                    If j = 1 Then
                        Cprint(imgprt, "tan(", drwFont12, Ts, Ts)

                    Else
                        Cprint(imgprt, "+tan(", drwFont12, Ts, Ts)

                    End If

                    If j > 1 Then
                        Cprint(imgprt, Trim(VB.Str(j)) & "×", drwFont12, Ts, Ts)

                    End If

                    Cprint(imgprt, DataFMT(Jisin_Renamed(i).T_a(1), 3, 5, 5) & ")", drwFont12, Ts, Ts)

                    ' Once the line passes 16 units and at least one term is on it, the cursor
                    ' drops 3.2 pitches and the next terms continue at the 3.7 indent.
                    If CurrentX > Prt.unit * 16 And j <> 1 Then
                        CurrentY = CurrentY + LineP * 2

                        CurrentY = CurrentY + LineP * 1.2
                        Lprint(imgprt, " ", drwFont12, 3.7)
                    End If

                Next

                ' After the loop j equals N_l(1), or stays 1 if the loop did not run, so j > 2
                ' matches the test that opened the brace.
                If j > 2 Then Cprint(imgprt, "｝", drwFont12, Ts, Ts)

                CurrentY = CurrentY + LineP * 1.2

                ' The allowable settlement is read from δsmaxa(1) rather than summed from the
                ' terms printed above.
                Lprint(imgprt, "＝" & DataFMT(Jisin_Renamed(i).δsmaxa(1), 3, 6, 5) & " m", drwFont12, 3.7)

            Next
        End If

        ' This spacing is added even when the case 2 section was skipped.
        CurrentY = CurrentY + LineP * 3

        drwPen.Dispose()
        img = Nothing
    End Sub

End Module
