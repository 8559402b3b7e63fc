' Prints the horizontal joint-opening check onto either the printer or the file graphics surface:
' Print_Meji_h1 prints the section heading and the level-1 earthquake case, and Print_Meji_h2
' prints the level-2 case. Both methods advance the shared CurrentY cursor in multiples of the
' height of one full-width character, and the two cases are laid out the same way. Print_Meji_h2
' prints no section heading, so it reads as a continuation of Print_Meji_h1's output. Because of
' Option Compare Text, the "Printer" test matches regardless of case.
Option Compare Text

Partial Module Print00

    Public Sub Print_Meji_h1(ByRef imgprt As String)
        '目地開き量の検討
        Dim sizeF1 As New System.Drawing.SizeF
        Dim pen0 As New Pen(Brushes.Black)
        Dim fW As Object
        Dim fH As Object, dcm As Object
        Dim Fact As Double
        Dim flg As Short
        Dim Str_Renamed As String
        Dim grp As Object

        ' Only "Printer" selects g_p; any other value draws on g_f.
        If imgprt = "Printer" Then
            dcm = g_p
        Else
            dcm = g_f
        End If

        grp = dcm.Graphics
        ' fH, the height of one full-width character in drwFont12, is the line unit, so adding fH
        ' * 2 leaves a blank line.
        sizeF1 = grp.MeasureString("あ", drwFont12)
        fW = sizeF1.Width : fH = sizeF1.Height

        Lprint(imgprt, " 7-3 目地開き量の検討", drwFont12)
        CurrentY = CurrentY + fH * 2
        Lprint(imgprt, "目地開き量の計算は、要領（案）式（解 2.4.16)により計算する。", drwFont12, 1.5)
        CurrentY = CurrentY + fH * 2

        Lprint(imgprt, "   (1) 水平方向", drwFont12)
        CurrentY = CurrentY + fH * 2

        ' The "Level 1" subheading is printed only when LevelFlag = 2.
        If LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12)
            CurrentY = CurrentY + fH * 2
        End If

        ' Fact is passed back in as the start position of each following piece, so the pieces are
        ' chained along one line.
        Cprint(imgprt, "Ｗbh＝", drwFont12, 3, Fact)

        LineLen2(imgprt, "Ｗbh＝", drwFont12, 4.5, 4)
        ' The numerator is raised 0.6 fH and the denominator printed 1.2 fH lower, then the cursor
        ' returns up 0.6 fH so "＜Ｗa" sits level with the fraction bar.
        CurrentY = CurrentY - (fH * 0.6)
        Cprint(imgprt, "Ｔh'･(ｈ", drwFont12, 4.6, Fact)

        ' The subscript h uses the smaller font, is lowered 0.2 fH, and is then restored.
        CurrentY = CurrentY + fH * 0.2
        Cprint(imgprt, "h", drwFont10, Fact, Fact)

        CurrentY = CurrentY - fH * 0.2
        Cprint(imgprt, "－Ｘh)", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 1.2
        Lprint(imgprt, "kp･(ｎc－1)･ｙth", drwFont12, 4.6)

        CurrentY = CurrentY - (fH * 0.6)

        Lprint(imgprt, "＜Ｗa", drwFont12, 8.7)
        CurrentY = CurrentY + fH * 2
        Cprint(imgprt, "＝{", drwFont12, 3.9, Fact)
        ' Substitution line: the numerator uses C_Size.Bo for ｈh and SpS(0).Len_Renamed for Ｘh,
        ' and the denominator uses C_Size.Bo − SpS(0).D(0) − SpS(0).Len_Renamed for ｙth.
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Th_d, 3, 6, 5), drwFont12, Fact, Fact)
        Cprint(imgprt, "×(" & DataFMT(C_Size.Bo, 3, 6, 5) & "－" & DataFMT(SpS(0).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 1.2
        Cprint(imgprt, "／｛", drwFont12, 5, Fact)
        Cprint(imgprt, DataFMT(Gosei.Kp, 1, 6, 5), drwFont12, Fact, Fact)
        Cprint(imgprt, "×(" & Trim(Str(Zai.Nc)) & "－1)×(" & DataFMT(C_Size.Bo - SpS(0).D(0), 3, 8, 5) & "－" & DataFMT(SpS(0).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 2

        ' DataF_10 sets flg; when flg is non-zero, Data10_Str prints extra text and the unit is
        ' shifted 0.3 further right.
        Cprint(imgprt, "＝" & DataFMT(DataF_10(Jisin_Renamed(0).Wbh, flg), 3, 6, 5), drwFont12, 3.9, Fact)
        If flg <> 0 Then
            Call Data10_Str(imgprt, flg, Fact)
            Fact = Fact + 0.3
        End If
        ' Wbh is held in metres, so × 1000 gives millimetres, e.g. 0.012 m prints as 12 mm.
        Lprint(imgprt, " m ＝" & DataFMT(Jisin_Renamed(0).Wbh * 1000, 3, 6, 5) & " mm", drwFont12, Fact)

        CurrentY = CurrentY + fH * 2
        Cprint(imgprt, "Ｗbh＝", drwFont12, 3, Fact)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Wbh * 1000, 3, 6, 5) & " mm", drwFont12, Fact, Fact)
        ' The verdict comes from the stored Wh_Out flag, not from comparing Wbh with Wa here: 1
        ' prints ≧ and "over the allowable value", and any other value prints ＜ and "safe".
        If Jisin_Renamed(0).Wh_Out = 1 Then
            Cprint(imgprt, " ≧", drwFont12, Fact, Fact)
        Else
            Cprint(imgprt, " ＜", drwFont12, Fact, Fact)
        End If
        Cprint(imgprt, " Ｗａ＝" & DataFMTV(Zai.Wa(0), 1, 5, 5) & " mm", drwFont12, Fact, Fact)
        If Jisin_Renamed(0).Wh_Out = 1 Then
            Lprint(imgprt, "  となり、許容値をオーバーしている。", drwFont12, Fact)
        Else
            Lprint(imgprt, "  となり、安全である。", drwFont12, Fact)
        End If

        ' Only the local references are released; g_p and g_f themselves are left open.
        grp = Nothing
        pen0.Dispose()
    End Sub

    Public Sub Print_Meji_h2(ByRef imgprt As String)
        '目地開き量の検討
        Dim sizeF1 As New System.Drawing.SizeF
        Dim pen0 As New Pen(Brushes.Black)
        Dim fW As Object
        Dim fH As Object, dcm As Object
        Dim Fact As Double
        Dim flg As Short
        Dim Str_Renamed As String
        Dim grp As Object

        If imgprt = "Printer" Then
            dcm = g_p
        Else
            dcm = g_f
        End If

        grp = dcm.Graphics
        sizeF1 = grp.MeasureString("あ", drwFont12)
        fW = sizeF1.Width : fH = sizeF1.Height

        ' This gap separates the level-2 case from the last line printed for level 1.
        CurrentY = CurrentY + fH * 2

        Lprint(imgprt, "    2) レベル２地震動時", drwFont12)
        CurrentY = CurrentY + fH * 2

        Cprint(imgprt, "Ｗbh＝", drwFont12, 3, Fact)

        LineLen2(imgprt, "Ｗbh＝", drwFont12, 4.5, 4)
        CurrentY = CurrentY - (fH * 0.6)
        Cprint(imgprt, "Ｔh'･(ｈ", drwFont12, 4.6, Fact)

        CurrentY = CurrentY + fH * 0.2
        Cprint(imgprt, "h", drwFont10, Fact, Fact)

        CurrentY = CurrentY - fH * 0.2
        Cprint(imgprt, "－Ｘh)", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 1.2
        Lprint(imgprt, "kp･(ｎc－1)･ｙth", drwFont12, 4.6)

        CurrentY = CurrentY - (fH * 0.6)

        Lprint(imgprt, "＜Ｗa", drwFont12, 8.7)
        CurrentY = CurrentY + fH * 2
        Cprint(imgprt, "＝{", drwFont12, 3.9, Fact)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Th_d, 3, 6, 5), drwFont12, Fact, Fact)
        Cprint(imgprt, "×(" & DataFMT(C_Size.Bo, 3, 6, 5) & "－" & DataFMT(SpS(0).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 1.2
        Cprint(imgprt, "／｛", drwFont12, 5, Fact)
        Cprint(imgprt, DataFMT(Gosei.Kp, 1, 6, 5), drwFont12, Fact, Fact)
        Cprint(imgprt, "×(" & Trim(Str(Zai.Nc)) & "－1)×(" & DataFMT(C_Size.Bo - SpS(0).D(0), 3, 8, 5) & "－" & DataFMT(SpS(0).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Fact, Fact)
        CurrentY = CurrentY + fH * 2

        ' The result and the verdict use index 1 of Jisin_Renamed.
        Cprint(imgprt, "＝" & DataFMT(DataF_10(Jisin_Renamed(1).Wbh, flg), 3, 6, 5), drwFont12, 3.9, Fact)
        If flg <> 0 Then
            Call Data10_Str(imgprt, flg, Fact)
            Fact = Fact + 0.3
        End If
        Lprint(imgprt, " m ＝" & DataFMT(Jisin_Renamed(1).Wbh * 1000, 3, 6, 5) & " mm", drwFont12, Fact)

        CurrentY = CurrentY + fH * 2
        Cprint(imgprt, "Ｗbh＝", drwFont12, 3, Fact)
        Cprint(imgprt, DataFMT(Jisin_Renamed(1).Wbh * 1000, 3, 6, 5) & " mm", drwFont12, Fact, Fact)
        If Jisin_Renamed(1).Wh_Out = 1 Then
            Cprint(imgprt, " ≧", drwFont12, Fact, Fact)
        Else
            Cprint(imgprt, " ＜", drwFont12, Fact, Fact)
        End If
        ' The level-2 limit is read from Zai.Wa(1).
        Cprint(imgprt, " Ｗａ＝" & DataFMTV(Zai.Wa(1), 1, 5, 5) & " mm", drwFont12, Fact, Fact)
        If Jisin_Renamed(1).Wh_Out = 1 Then
            Lprint(imgprt, "  となり、許容値をオーバーしている。", drwFont12, Fact)
        Else
            Lprint(imgprt, "  となり、安全である。", drwFont12, Fact)
        End If

        grp = Nothing
        pen0.Dispose()
    End Sub
End Module
