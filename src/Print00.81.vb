' Lays out one report section of seismic design formulas, with their explanatory notes and
' computed values, on either the printer page or a second drawing surface. The layout is driven
' entirely by the shared CurrentY cursor and by one line-height unit measured from the 12-point
' font. LevelFlag decides which sections appear and how they are numbered. S_data supplies the
' numbers (Tg, cZ, Khc and T_type), and LiquidType picks which set of level-2 coefficient texts is
' printed. The Cprint, Lprint, LineLen2 and Psisu helpers do the drawing, and this routine only
' positions the cursor between their calls.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Module Print00

    ''' <summary>
    ''' imgprt selects the target: only the exact text "Printer" (compared case-insensitively under
    ''' Option Compare Text) uses g_p, and any other value falls through to g_f.
    ''' </summary>
    Public Sub Print_L2P(ByRef imgprt As String)
        ' M0 starts at 0 and is passed to each chained Cprint as both its column and its last
        ' argument. The following pieces are placed at M0, so they only line up if Cprint leaves
        ' in M0 the position just after its text.
        Dim M0 As Double
        Dim Ptr As Object
        Dim myPen As Pen = New Pen(Drawing.Brushes.Black)
        Dim sizefontx As SizeF = Nothing
        Dim sizex As Double
        Dim sizey As Double
        Dim v_temp As Object

        If imgprt = "Printer" Then
            v_temp = g_p
        Else
            v_temp = g_f
        End If

        ' Late-bound access works because Option Strict is Off. g_p and g_f only need to expose a
        ' Graphics member, which is used for text measurement.
        Ptr = v_temp.Graphics

        ' The size of one full-width character in drwFont12 becomes the spacing unit, so every
        ' vertical offset below scales with the font rather than with fixed units.
        sizefontx = Ptr.MeasureString("あ", drwFont12)
        sizex = sizefontx.Width
        sizey = sizefontx.Height

        If LevelFlag = 2 Then
            Cprint(imgprt, " 1-2 表層地盤の特性値Ｔ", drwFont12, 1, M0)
            ' Subscript pattern: drop 0.3 line, print in the 9-point font, then rise 0.3 line. The
            ' net change to CurrentY is zero, so the next piece stays on the baseline.
            CurrentY = CurrentY + sizey * 0.3
            Cprint(imgprt, "Ｇ", drwFont9, M0, M0)
            CurrentY = CurrentY - sizey * 0.3
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "　要領（案）2.2.2.より次式で求める。", drwFont12, 2)
            CurrentY = CurrentY + sizey * 3
            Cprint(imgprt, "Ｔ", drwFont12, 3, M0)
            CurrentY = CurrentY + sizey * 0.3
            Cprint(imgprt, "Ｇ", drwFont9, M0, M0)

            CurrentY = CurrentY - sizey * 0.3
            Cprint(imgprt, "＝Σ", drwFont12, M0, M0)
            ' Builds the summation limits around the Σ. From baseline Y0 the cursor rises to
            ' Y0-0.8 for "n", then drops 1.8 to Y0+1.0 for "i=1", then returns to Y0 before the
            ' fraction is drawn.
            CurrentY = CurrentY - sizey * 0.8

            Lprint(imgprt, "n", drwFont9, M0 - 0.4)
            CurrentY = CurrentY + sizey * 1.8
            Lprint(imgprt, "i=1", drwFont9, M0 - 0.6)
            CurrentY = CurrentY - sizey * 1
            LineLen2(imgprt, "＝Σ", drwFont12, M0, 1.2)
            CurrentX = M0
            ' Fraction layout: the numerator sits at Y0-0.6, the denominator at Y0+0.6 after the
            ' +1.2 step, and the -0.6 step restores Y0 so the result lines up with the bar drawn
            ' by LineLen2.
            CurrentY = CurrentY - sizey * 0.6
            Lprint(imgprt, "4Ηi", drwFont12, 5)
            CurrentY = CurrentY + sizey * 1.2
            Lprint(imgprt, "Ｖsi", drwFont12, 5)
            CurrentY = CurrentY - sizey * 0.6
            ' Tg is formatted through DataFMT with arguments 3, 6 and 5, and the result is placed
            ' at column 6.5 to the right of the fraction.
            Lprint(imgprt, "＝" & DataFMT(S_data.Tg, 3, 6, 5), drwFont12, 6.5)
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "ここに Ηi ；ｉ番目の地層の厚さ (m)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 1.2
            Lprint(imgprt, "　　　 Ｖsi；ｉ番目の地層の平均せん断弾性波速度 (m/s)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "Ｖsiの値は次式による。", drwFont12, 4)
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "粘性土層の場合", drwFont12, 5)
            CurrentY = CurrentY + sizey * 2
            Cprint(imgprt, "Ｖsi＝100･Ｎi", drwFont12, 6, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "1/3", drwFont9, M0, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "　（1≦Ｎi≦25）", drwFont12, M0, M0)
            CurrentY = CurrentY + 1.5 * sizey
            Lprint(imgprt, "砂質土層の場合", drwFont12, 5)
            CurrentY = CurrentY + sizey * 2
            Cprint(imgprt, "Ｖsi＝80･Ｎi", drwFont12, 6, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "1/3", drwFont9, M0, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "　（1≦Ｎi≦50）", drwFont12, M0, M0)
            CurrentY = CurrentY + 1.5 * sizey
            Lprint(imgprt, "　　　 Ｎi ；標準貫入試験によるｉ番目の地層の平均Ｎ値", drwFont12, 6)
            CurrentY = CurrentY + sizey * 3
            ' Ground type classification follows directly from the Tg section, and both exist only
            ' at level 2.
            Lprint(imgprt, " 1-3 地盤種別の判定", drwFont12, 1)
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "耐震設計上の地盤種別", drwFont12, 2)
            CurrentY = CurrentY + sizey * 2
            Cprint(imgprt, "Ⅰ種：   　Ｔ", drwFont12, 3.5, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "Ｇ", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "＜0.2", drwFont12, M0, M0)
            CurrentY = CurrentY + 1.2 * sizey
            Cprint(imgprt, "Ⅱ種：0.2≦Ｔ", drwFont12, 3.5, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "Ｇ", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "＜ 0.6", drwFont12, M0, M0)
            CurrentY = CurrentY + 1.2 * sizey
            Cprint(imgprt, "Ⅲ種：0.6≦Ｔ", drwFont12, 3.5, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "Ｇ", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey

        End If
        ' This spacing runs for both levels and separates the preceding block from the seismic
        ' coefficient section.
        CurrentY = CurrentY + sizey * 3
        ' Section numbers shift with the level: level 2 inserts 1-2 and 1-3 before this heading,
        ' so it becomes 1-4, while otherwise it is 1-2.
        If LevelFlag = 2 Then
            Lprint(imgprt, " 1-4 設計水平震度の算定", drwFont12, 1)
        Else
            Lprint(imgprt, " 1-2 設計水平震度の算定", drwFont12, 1)
        End If
        CurrentY = CurrentY + sizey * 2
        If LevelFlag = 2 Then
            Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + sizey * 2
        End If
        ' A T_type outside 1 to 3 prints no formula line here, but the substitution and result
        ' lines below are still printed.
        Select Case S_data.T_type
            Case 1
                Lprint(imgprt, "Ⅰ種地盤：Ｋhc＝ 0.15・Ｃz", drwFont12, 3.5)
            Case 2
                Lprint(imgprt, "Ⅱ種地盤：Ｋhc＝ 0.15・Ｃz", drwFont12, 3.5)
            Case 3
                Lprint(imgprt, "Ⅲ種地盤：Ｋhc＝ 0.15・Ｃz", drwFont12, 3.5)
        End Select

        CurrentY = CurrentY + sizey * 1.2
        ' The 0.15 is printed as fixed text; the value actually shown as the result comes from
        ' Khc(0), not from multiplying here.
        Lprint(imgprt, "　　　　　  　＝ 0.15×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
        CurrentY = CurrentY + sizey * 1.2
        Lprint(imgprt, "　　　　　  　＝ " & DataFMT(S_data.Khc(0), 3, 5, 5), drwFont12, 3.5)
        ' No CurrentY step precedes this, so the note shares the result line at column 10.
        Lprint(imgprt, "ここに　Cz；地域別補正係数", drwFont12, 10)

        CurrentY = CurrentY + sizey * 2

        If LevelFlag = 2 Then
            Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
            CurrentY = CurrentY + sizey * 2

            ' LiquidType chooses between two sets of printed coefficients, 0.30/0.35/0.40 when it
            ' is 0 and 0.8/0.7/0.6 otherwise, each indexed by T_type. The formula line and the
            ' substitution line must use the same branch so that the text stays consistent.
            If LiquidType = 0 Then
                Select Case S_data.T_type
                    Case 1
                        Lprint(imgprt, "Ⅰ種地盤：Ｋhc＝ 0.30・Ｃz", drwFont12, 3.5)
                    Case 2
                        Lprint(imgprt, "Ⅱ種地盤：Ｋhc＝ 0.35・Ｃz", drwFont12, 3.5)
                    Case 3
                        Lprint(imgprt, "Ⅲ種地盤：Ｋhc＝ 0.40・Ｃz", drwFont12, 3.5)
                End Select
            Else
                Select Case S_data.T_type
                    Case 1
                        Lprint(imgprt, "Ⅰ種地盤：Ｋhc＝ 0.8・Ｃz", drwFont12, 3.5)
                    Case 2
                        Lprint(imgprt, "Ⅱ種地盤：Ｋhc＝ 0.7・Ｃz", drwFont12, 3.5)
                    Case 3
                        Lprint(imgprt, "Ⅲ種地盤：Ｋhc＝ 0.6・Ｃz", drwFont12, 3.5)
                End Select
            End If

            CurrentY = CurrentY + sizey * 1.2
            If LiquidType = 0 Then
                Select Case S_data.T_type
                    Case 1
                        Lprint(imgprt, "　　　　　  　＝ 0.30×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                    Case 2
                        Lprint(imgprt, "　　　　　  　＝ 0.35×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                    Case 3
                        Lprint(imgprt, "　　　　　  　＝ 0.40×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                End Select
            Else
                Select Case S_data.T_type
                    Case 1
                        Lprint(imgprt, "　　　　　  　＝ 0.8×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                    Case 2
                        Lprint(imgprt, "　　　　　  　＝ 0.7×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                    Case 3
                        Lprint(imgprt, "　　　　　  　＝ 0.6×" & DataFMT(S_data.cZ, 2, 4, 5), drwFont12, 3.5)
                End Select
            End If

            CurrentY = CurrentY + sizey * 1.2
            ' The level-2 result is read from Khc(1), and as in the level-1 block the note is
            ' drawn on the same line at column 10.
            Lprint(imgprt, "　　　　　  　＝ " & DataFMT(S_data.Khc(1), 3, 5, 5), drwFont12, 3.5)
            Lprint(imgprt, "ここに　Cz；地域別補正係数", drwFont12, 10)
            CurrentY = CurrentY + sizey * 3
        Else
            ' Combined with the step at the end of the level-1 block, this leaves a 4-line gap
            ' before the overburden section, which appears only when LevelFlag is not 2.
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, " 1-3 上載圧、有効上載圧の算定", drwFont12, 1)
            CurrentY = CurrentY + sizey * 2
            ' The total and effective overburden formulas differ only in the second unit weight (γ
            ' versus γ'). Each formula uses the same subscript pattern twice, so the cursor
            ' returns to its baseline before every step down.
            Cprint(imgprt, "συ＝γ", drwFont12, 3, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i1", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "ｈw＋γ", drwFont12, M0, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i2", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "（Ｘ－ｈw）", drwFont12, M0, M0)
            CurrentY = CurrentY + sizey * 2
            Cprint(imgprt, "συ'＝γ", drwFont12, 3, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i1", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "ｈw＋γ'", drwFont12, M0, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i2", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Cprint(imgprt, "（Ｘ－ｈw）", drwFont12, M0, M0)
            CurrentY = CurrentY + sizey * 2
            Lprint(imgprt, "ここに συ", drwFont12, 3)
            Psisu(imgprt, "；全上載圧　 (N/mm^2)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 1.2
            Lprint(imgprt, "　　　 συ'", drwFont12, 3)
            Psisu(imgprt, "；有効上載圧 (N/mm^2)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 1.2
            Lprint(imgprt, "　　　  Ｘ", drwFont12, 3)
            Lprint(imgprt, "；地表面からの深さ (m)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 1.2
            Lprint(imgprt, "　　　 ｈw", drwFont12, 3)
            Lprint(imgprt, "；地下水位の深さ (m)", drwFont12, 6)
            CurrentY = CurrentY + sizey * 1.2
            ' The unit-weight symbol is drawn with Cprint so that its subscript and the
            ' description after it continue from M0 on the same line.
            Cprint(imgprt, "　　　 γ", drwFont12, 3, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i1", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Psisu(imgprt, "；地下水位面より浅い位置での土の単位体積重量(kN/m^3)", drwFont12, 6)

            CurrentY = CurrentY + sizey * 1.2
            Cprint(imgprt, "　　　 γ", drwFont12, 3, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i2", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Psisu(imgprt, "；地下水位面より深い位置での土の単位体積重量(kN/m^3)", drwFont12, 6)

            CurrentY = CurrentY + 1.2 * sizey
            Cprint(imgprt, "　　　γ'", drwFont12, 3, M0)
            CurrentY = CurrentY + 0.3 * sizey
            Cprint(imgprt, "i2", drwFont9, M0, M0)
            CurrentY = CurrentY - 0.3 * sizey
            Psisu(imgprt, "；地下水位面より深い位置での土の有効単位体積重量(kN/m^3)", drwFont12, 6)

        End If
        myPen.Dispose()
        Ptr = Nothing

    End Sub

End Module
