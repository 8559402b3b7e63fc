' Draws the material-properties section of a flexible box culvert report onto either the printer
' surface g_p or the alternative surface g_f, as chosen by imgprt. Layout works by moving the
' shared CurrentY cursor, in steps of Prt.unit or of the measured character height, between calls
' to Lprint, Psisu, Cprint, LineLen2 and Data10_Str, so each line's position depends on the cursor
' left by the one before. P_Size.Kozo = 2 selects the joint variant (pull-out amounts and bend
' angles) and any other value selects the PC steel variant. LevelFlag = 1 prints one set of
' allowable values; other values print level 1 and level 2 seismic values. Option Compare Text
' makes the imgprt test ignore case, and Option Strict Off lets the Object IMG resolve Graphics
' late.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
	''' <summary>
	''' imgprt is both the surface selector here and the first argument of every drawing helper, so
	''' a caller must pass the same string the helpers expect.
	''' </summary>
	Public Sub Print_4P(ByRef imgprt As String)

        Dim code As String
        ' Holds the power-of-ten exponent for the modulus lines. It starts at 0, so Data10_Str
        ' runs only if DataF_10 leaves it nonzero. It is reused for all four modulus values.
        Dim No10_1 As Short

        Dim i As Short
        ' Declared as Object so that either surface can be held, with its Graphics member resolved
        ' at run time.
        Dim IMG As Object

        Dim SPACE12 As Double
        Dim CharH As Double
        ' Never initialised here. Each Cprint call receives PosX both as its start column and as
        ' its last argument, which chains the pieces of a formula along one line.
        Dim PosX As Double

        Dim size As System.Drawing.SizeF
        size = New System.Drawing.SizeF

        ' Any imgprt other than "Printer" (case ignored) draws on g_f.
        If imgprt = "Printer" Then
            IMG = g_p
        Else
            IMG = g_f
        End If

        ' code is a String, so the number is converted implicitly: Kozo = 2 gives a heading that
        ' starts " 4-3", and any other Kozo gives " 2-3".
        If P_Size.Kozo = 2 Then
            code = 4
        Else
            code = 2
        End If
        '文字列幅

        size = IMG.Graphics.MeasureString("あ", drwFont12)
        ' The size of one full-width character in drwFont12 gives CharH, which scales the vertical
        ' offsets of the bend-angle formulas.
        SPACE12 = size.Width
        CharH = size.Height

        '========================
        '材料諸元
        Lprint(imgprt, " " & code & "-3 可とうボックスカルバートの材料諸元", drwFont12, 1)
        ' The cursor advances 0.6 Prt.unit between lines of a group and 1.2 between groups; the
        ' heading uses 0.8.
        CurrentY = CurrentY + Prt.unit * 0.8
        Lprint(imgprt, "   (1) コンクリート", drwFont12, 1)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "設計基準強度", drwFont12, 3)
        Psisu(imgprt, "；σck　＝ " & DataFMT(Zai.SCK, 1, 5, 5) & " N/mm^2", drwFont12, 7)
        CurrentY = CurrentY + Prt.unit * 0.6
        Lprint(imgprt, "弾性係数", drwFont12, 3)
        ' The modulus is printed as a mantissa with an optional "×10^n" part drawn at column 10.5,
        ' and the unit then follows at column 11.8.
        Lprint(imgprt, "；Ｅc 　＝ " & DataFMT(DataF_10(Zai.Ec, No10_1), 2, 4, 5), drwFont12, 7)
        If No10_1 <> 0 Then
            Data10_Str(imgprt, No10_1, 10.5)
        End If
        Psisu(imgprt, " N/mm^2", drwFont12, 11.8)
        CurrentY = CurrentY + Prt.unit * 0.6
        ' Multiplying by 1000 converts N/mm^2 to kN/m^2. For example, Ec = 25000 is shown again as
        ' 25000000, with its own exponent from a second DataF_10 call.
        Lprint(imgprt, "　　  （＝ " & DataFMT(DataF_10(Zai.Ec * 1000.0#, No10_1), 2, 4, 5), drwFont12, 7)
        If No10_1 <> 0 Then
            Data10_Str(imgprt, No10_1, 10.5)
        End If
        Psisu(imgprt, " kN/m^2 ）", drwFont12, 11.8)

        CurrentY = CurrentY + Prt.unit * 1.2
        ' The joint variant. Its values come from Inro and C_Size, not from Zai.
        If P_Size.Kozo = 2 Then
            Lprint(imgprt, "   (2) 継手部", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "保証抜け出し量", drwFont12, 3)
            ' Index 0 of each two-element array is the level 1 value and index 1 is the level 2
            ' value; this holds throughout the method.
            If LevelFlag = 1 Then
                Psisu(imgprt, "；ｕａ ＝" & DataFMTH(Inro.δa_s(0), 1, 5, 5) & " mm", drwFont12, 7)
            Else
                Lprint(imgprt, "；（レベル１地震動時） ｕａ ＝" & DataFMTH(Inro.δa_s(0), 1, 5, 5) & " mm", drwFont12, 7)
                CurrentY = CurrentY + Prt.unit * 0.6
                Lprint(imgprt, "；（レベル２地震動時） ｕａ ＝" & DataFMTH(Inro.δa_s(1), 1, 5, 5) & " mm", drwFont12, 7)
            End If
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "       保証屈曲角", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "       　屈曲角とは、地震動時の許容抜け出し量を角度として表したものである。", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.2

            If LevelFlag = 1 Then
                Lprint(imgprt, "屈曲角に対する抜け出し量；ｕａ' ＝" & DataFMTH(Inro.δa(0), 1, 5, 5) & " mm", drwFont12, 3)
            Else
                Lprint(imgprt, "屈曲角に対する抜け出し量；（レベル１地震動時） ｕａ' ＝" & DataFMTH(Inro.δa(0), 1, 5, 5) & " mm", drwFont12, 3)
                CurrentY = CurrentY + Prt.unit * 0.6
                Lprint(imgprt, "　　　　　　　　　　　　；（レベル２地震動時） ｕａ' ＝" & DataFMTH(Inro.δa(1), 1, 5, 5) & " mm", drwFont12, 3)
            End If
            CurrentY = CurrentY + Prt.unit * 1.2

            ' A derivation block is drawn only when the stored angle agrees with
            ' 2·asin(ua/1000/(2·b)) within 0.0005817764173314426 rad. Otherwise only the summary
            ' lines below are printed.
            If LevelFlag = 1 Then
                ' θha(0..2, level) holds degrees, minutes and seconds. For example, with δa(0) =
                ' 10 mm and Bo = 2: 2·asin(0.0025) ≈ 0.0050000 rad. A stored (0, 17, 11) gives
                ' 0.286389° ≈ 0.0049985 rad, which is within the tolerance, so the block is drawn.
                If 2.0# * Calc_NMU.Arcsin(Inro.δa(0) / 1000.0# / (2.0# * C_Size.Bo)) - 0.0005817764173314426 <= ((Inro.θha(0, 0) + Inro.θha(1, 0) / 60.0# + Inro.θha(2, 0) / 3600.0#) * 3.14159265358979 / 180.0#) And 2.0# * Calc_NMU.Arcsin(Inro.δa(0) / 1000.0# / (2.0# * C_Size.Bo)) + 0.0005817764173314426 >= ((Inro.θha(0, 0) + Inro.θha(1, 0) / 60.0# + Inro.θha(2, 0) / 3600.0#) * 3.14159265358979 / 180.0#) Then
                    Cprint(imgprt, "（水平方向）θｈａ ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(", drwFont12, PosX, PosX)
                    ' The fraction is stacked around the baseline Y0. The numerator ua is drawn at
                    ' Y0 − 0.6·CharH and the denominator at Y0 + 0.6·CharH. The cursor then
                    ' returns to Y0 for the closing bracket at PosX + 0.9.
                    LineLen2(imgprt, "(", drwFont12, PosX, 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, "ｕａ", drwFont12, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    Lprint(imgprt, "2ｂh", drwFont12, PosX)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, ")", drwFont12, PosX + 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    CurrentY = CurrentY + CharH * 0.2
                    ' These three steps leave the cursor 1.6·CharH below the line where the
                    ' symbolic formula started, which makes room for the stacked fraction before
                    ' the numeric line.
                    CurrentY = CurrentY + CharH * 2.0#
                    Cprint(imgprt, "　　　　　　 　　　  ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(" & DataFMT(Inro.δa(0) / 1000.0#, 3, 6, 5) & "／2／" & DataFMT(C_Size.Bo, 3, 6, 5) & "）", drwFont12, PosX, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    i = 0
                    ' θha_rad is printed as stored, then converted to degrees with 180/π. Both
                    ' parts use five decimal places.
                    Lprint(imgprt, "　　　　　　 　　　  ＝ " & VB.Format(Inro.θha_rad(i), "#0.00000") & "(rad) ＝ " & VB.Format(Inro.θha_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
                    CurrentY = CurrentY + CharH * 2.0#
                End If
                ' The vertical check is the same as the horizontal one, but uses the height Ho and
                ' the angle θva in place of Bo and θha.
                If 2.0# * Calc_NMU.Arcsin(Inro.δa(0) / 1000.0# / (2.0# * C_Size.Ho)) - 0.0005817764173314426 <= ((Inro.θva(0, 0) + Inro.θva(1, 0) / 60.0# + Inro.θva(2, 0) / 3600.0#) * 3.14159265358979 / 180.0#) And 2.0# * Calc_NMU.Arcsin(Inro.δa(0) / 1000.0# / (2.0# * C_Size.Ho)) + 0.0005817764173314426 >= ((Inro.θva(0, 0) + Inro.θva(1, 0) / 60.0# + Inro.θva(2, 0) / 3600.0#) * 3.14159265358979 / 180.0#) Then
                    Cprint(imgprt, "（鉛直方向）θｖａ ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(", drwFont12, PosX, PosX)
                    LineLen2(imgprt, "(", drwFont12, PosX, 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, "ｕａ", drwFont12, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    Lprint(imgprt, "2ｂv", drwFont12, PosX)
                    CurrentY = CurrentY - CharH * 0.6

                    Lprint(imgprt, ")", drwFont12, PosX + 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    CurrentY = CurrentY + CharH * 0.2
                    CurrentY = CurrentY + CharH * 2.0#
                    Cprint(imgprt, "　　　　　　 　　　  ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(" & DataFMT(Inro.δa(0) / 1000.0#, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）", drwFont12, PosX, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    i = 0
                    Lprint(imgprt, "　　　　　　 　　　  ＝ " & VB.Format(Inro.θva_rad(i), "#0.00000") & "(rad) ＝ " & VB.Format(Inro.θva_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
                    CurrentY = CurrentY + CharH * 2.0#
                End If
            Else

                ' When LevelFlag is not 1, only the level 2 derivations (index 1, labelled θha2
                ' and θva2) are shown; level 1 appears only in the summary.
                If 2.0# * Calc_NMU.Arcsin(Inro.δa(1) / 1000.0# / (2.0# * C_Size.Bo)) - 0.0005817764173314426 <= ((Inro.θha(0, 1) + Inro.θha(1, 1) / 60.0# + Inro.θha(2, 1) / 3600.0#) * 3.14159265358979 / 180.0#) And 2.0# * Calc_NMU.Arcsin(Inro.δa(1) / 1000.0# / (2.0# * C_Size.Bo)) + 0.0005817764173314426 >= ((Inro.θha(0, 1) + Inro.θha(1, 1) / 60.0# + Inro.θha(2, 1) / 3600.0#) * 3.14159265358979 / 180.0#) Then
                    Cprint(imgprt, "（水平方向）θｈａ2 ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(", drwFont12, PosX, PosX)
                    LineLen2(imgprt, "(", drwFont12, PosX, 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, "ｕａ", drwFont12, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    Lprint(imgprt, "2ｂh", drwFont12, PosX)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, ")", drwFont12, PosX + 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    CurrentY = CurrentY + CharH * 0.2
                    CurrentY = CurrentY + CharH * 2.0#
                    Cprint(imgprt, "　　　　　　 　　　  ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(" & DataFMT(Inro.δa(1) / 1000.0#, 3, 6, 5) & "／2／" & DataFMT(C_Size.Bo, 3, 6, 5) & "）", drwFont12, PosX, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    i = 1
                    Lprint(imgprt, "　　　　　　 　　　  ＝ " & VB.Format(Inro.θha_rad(i), "#0.00000") & "(rad) ＝ " & VB.Format(Inro.θha_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
                    CurrentY = CurrentY + CharH * 2.0#
                End If
                If 2.0# * Calc_NMU.Arcsin(Inro.δa(1) / 1000.0# / (2.0# * C_Size.Ho)) - 0.0005817764173314426 <= ((Inro.θva(0, 1) + Inro.θva(1, 1) / 60.0# + Inro.θva(2, 1) / 3600.0#) * 3.14159265358979 / 180.0#) And 2.0# * Calc_NMU.Arcsin(Inro.δa(1) / 1000.0# / (2.0# * C_Size.Ho)) + 0.0005817764173314426 >= ((Inro.θva(0, 1) + Inro.θva(1, 1) / 60.0# + Inro.θva(2, 1) / 3600.0#) * 3.14159265358979 / 180.0#) Then
                    Cprint(imgprt, "（鉛直方向）θｖａ2 ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(", drwFont12, PosX, PosX)
                    LineLen2(imgprt, "(", drwFont12, PosX, 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, "ｕａ", drwFont12, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    Lprint(imgprt, "2ｂv", drwFont12, PosX)
                    CurrentY = CurrentY - CharH * 0.6
                    Lprint(imgprt, ")", drwFont12, PosX + 0.9)
                    CurrentY = CurrentY - CharH * 0.6
                    CurrentY = CurrentY + CharH * 0.2
                    CurrentY = CurrentY + CharH * 2.0#
                    Cprint(imgprt, "　　　　　　 　　　  ＝ 2・sin", drwFont12, 3, PosX)
                    CurrentY = CurrentY + CharH * 0.2
                    Cprint(imgprt, "-1", drwFont9, PosX, PosX)
                    CurrentY = CurrentY - CharH * 0.2
                    Cprint(imgprt, "(" & DataFMT(Inro.δa(1) / 1000.0#, 3, 6, 5) & "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & "）", drwFont12, PosX, PosX)
                    CurrentY = CurrentY + CharH * 1.2
                    i = 1
                    Lprint(imgprt, "　　　　　　 　　　  ＝ " & VB.Format(Inro.θva_rad(i), "#0.00000") & "(rad) ＝ " & VB.Format(Inro.θva_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
                    CurrentY = CurrentY + CharH * 2.0#
                End If

            End If
            ' Only LevelFlag = 2 prints the column header and the second column at 11. Other
            ' values besides 1 and 2 enter the two-level branches above but get a single-column
            ' summary.
            If LevelFlag = 2 Then
                Lprint(imgprt, "　　　　　　　（レベル１地震動時）　　　　　（レベル２地震動時）", drwFont12, 3)
            End If
            CurrentY = CurrentY + Prt.unit * 0.6
            i = 0
            ' The summary always prints θha_rad and θva_rad in degrees, whether or not a
            ' derivation block matched above.
            Lprint(imgprt, "（水平方向） θｈａ ＝ " & VB.Format(Inro.θha_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
            If LevelFlag = 2 Then
                i = 1
                Lprint(imgprt, "　　θｈａ2 ＝ " & VB.Format(Inro.θha_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 11)
            End If
            CurrentY = CurrentY + CharH * 1.2
            i = 0
            Lprint(imgprt, "（鉛直方向） θｖａ ＝ " & VB.Format(Inro.θva_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 3)
            If LevelFlag = 2 Then
                i = 1
                Lprint(imgprt, "　　θｖａ2 ＝ " & VB.Format(Inro.θva_rad(i) * 180.0# / 3.14159265358979, "#0.00000") & "(°)", drwFont12, 11)
            End If
            CurrentY = CurrentY + Prt.unit * 1.2
        Else
            ' The PC steel variant prints the steel type and diameter on the same cursor line as
            ' the "(2)" heading, at column 7.
            Lprint(imgprt, "   (2) ＰＣ鋼材", drwFont12, 1)
            Lprint(imgprt, "；" & PC_def.PCSYU & "　　φ " & DataFMT(PC_def.Kei, 1, 4, 5) & " mm", drwFont12, 7)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "許容引張応力度", drwFont12, 3)
            Psisu(imgprt, "；σpia ＝ " & DataFMTV(PC_def.Spia, 1, 6, 5) & " N/mm^2", drwFont12, 7)
            CurrentY = CurrentY + Prt.unit * 0.6

            Lprint(imgprt, "弾性係数", drwFont12, 3)
            ' The same mantissa and exponent pattern as Ec, with one decimal place in place of
            ' two.
            Lprint(imgprt, "；Ｅp 　＝  " & DataFMT(DataF_10(PC_def.Ep, No10_1), 1, 4, 5), drwFont12, 7)
            If No10_1 <> 0 Then
                Data10_Str(imgprt, No10_1, 10.5)
            End If
            Psisu(imgprt, " N/mm^2", drwFont12, 11.8)
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "　　  （＝ " & DataFMT(DataF_10(PC_def.Ep * 1000.0#, No10_1), 1, 4, 5), drwFont12, 7)
            If No10_1 <> 0 Then
                Data10_Str(imgprt, No10_1, 10.5)
            End If
            Psisu(imgprt, " kN/m^2 ）", drwFont12, 11.8)
            CurrentY = CurrentY + Prt.unit * 1.2
            Lprint(imgprt, "   (3) 可とう性継手", drwFont12, 1)
            If LevelFlag = 1 Then
                ' Ua is printed with zero decimals, while Wa below uses one.
                Lprint(imgprt, "；許容伸縮変位量 ｕａ ＝" & DataFMTH(Zai.Ua(0), 0, 3, 5) & " mm", drwFont12, 7)
                CurrentY = CurrentY + Prt.unit * 0.6
                ' The type label is taken from the yobi field of the SysZai_Renamed entry indexed
                ' by Zai.Gomu.
                Lprint(imgprt, "（タイプ" & SysZai_Renamed(Zai.Gomu).yobi & "）", drwFont12, 2.5)
            Else
                Lprint(imgprt, "；許容伸縮変位量（レベル１地震動時） ｕａ ＝" & DataFMTH(Zai.Ua(0), 0, 3, 5) & " mm", drwFont12, 7)
                CurrentY = CurrentY + Prt.unit * 0.6
                Lprint(imgprt, "（タイプ" & SysZai_Renamed(Zai.Gomu).yobi & "）", drwFont12, 2.5)
                ' No cursor advance comes before this line, so the level 2 value shares its line
                ' with the type label at column 2.5.
                Lprint(imgprt, "；　　　　　　　（レベル２地震動時） ｕａ ＝" & DataFMTH(Zai.Ua(1), 0, 3, 5) & " mm", drwFont12, 7)
            End If
            CurrentY = CurrentY + Prt.unit * 1.2
            Lprint(imgprt, "   (4) 目地", drwFont12, 1)
            ' The final group leaves the cursor on its last printed line, with no trailing
            ' advance, so the next section's caller must add its own spacing.
            If LevelFlag = 1 Then
                Lprint(imgprt, "；許容目地開き量 Ｗａ ＝" & DataFMTH(Zai.Wa(0), 1, 5, 5) & " mm", drwFont12, 7)
            Else
                Lprint(imgprt, "；許容目地開き量（レベル１地震動時） Ｗａ ＝" & DataFMTH(Zai.Wa(0), 1, 5, 5) & " mm", drwFont12, 7)

                CurrentY = CurrentY + Prt.unit * 0.6
                Lprint(imgprt, "；　　　　　　　（レベル２地震動時） Ｗａ ＝" & DataFMTH(Zai.Wa(1), 1, 5, 5) & " mm", drwFont12, 7)
            End If
        End If

        '========================

    End Sub

End Module
