' Prints the vertical-direction part of a calculation sheet that compares Wbv with the allowable
' Wa, first for level-1 and then for level-2 seismic motion. Output goes either to the printer
' surface g_p or to the other surface g_f. Both routines position text by moving the shared
' CurrentY cursor in multiples of one character height. Horizontal positions are chained through
' Len2, which each Cprint call updates for the next piece. Print_Meji_v1 prints the section
' heading, so it runs before Print_Meji_v2, which reads index 1 of Jisin_Renamed and Zai.Wa
' instead of index 0.
Option Compare Text


Partial Module Print00

#Region "部材の場合の面と面のすりあわせの計算書 (無視)"
    '================================================================================
    '   機能      :部材の場合の面と面のすりあわせの計算書 (無視)
    '   返り値    :None
    '   機能説明  :
    '   備考      :
    '================================================================================
    Public Sub Print_Meji_v1(ByRef imgprt As String)
        Dim hPic As Object              '現在の描画先
        Dim KeisanFlg As Short          '計算式フラグ
        Dim PenP As New System.Drawing.Pen(System.Drawing.Brushes.Black)     '黒ペン作成
        Dim Size As New System.Drawing.SizeF


        '描画先を決定
        If imgprt = "Printer" Then
            hPic = g_p
        Else
            hPic = g_f
        End If

        'タイトル
        Dim Len2 As Double
        Dim Gr As Object = hPic.Graphics
        ' The height of one full-width character in drwFont12 is the unit for every vertical step
        ' below.
        Size = Gr.MeasureString("あ", drwFont12)
        Dim x As Object = Size.Width
        Dim y As Object = Size.Height

        Call Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)


        CurrentY += y * 2
        '================================================================================
        'レベル１ｗｂｖ＝２ｍｍ－Ｔｖ'･(ｈｖ－Ｘｖ)　（Ｗbv の計算）
        '================================================================================
        '計算式
        If Define.LevelFlag = 2 Then
            Call Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
            CurrentY += y * 2
        End If

        Call Cprint(imgprt, "Ｗbv＝", drwFont12, 3, Len2)
        Call LineLen2(imgprt, "Ｗbv＝", drwFont12, 4.5, 4)
        ' Fraction layout: the numerator sits 0.6 line above the bar drawn by LineLen2, and the
        ' denominator 1.2 below that. The cursor then goes back 0.6, so "＜Ｗa" at column 8.7 lines
        ' up with the bar, i.e. Y0-0.6y, Y0+0.6y, then Y0.
        CurrentY -= y * 0.6
        Call Cprint(imgprt, "Ｔv'･(ｈv－Ｘv)", drwFont12, 4.6, Len2)

        CurrentY += y * 1.2
        Call Lprint(imgprt, "kp･(ｎc－1)･ｙtv", drwFont12, 4.6)
        CurrentY -= y * 0.6
        Call Lprint(imgprt, "＜Ｗa", drwFont12, 8.7)
        CurrentY += y * 2
        ' The substituted-values row repeats the same +1.2 offset so that each number sits under
        ' its symbol.
        Call Cprint(imgprt, "＝{", drwFont12, 3.9, Len2)
        Call Cprint(imgprt, DataFMT(Define.Jisin_Renamed(0).Tv_d, 3, 6, 5), drwFont12, Len2, Len2)
        Call Cprint(imgprt, "×(" & DataFMT(Define.C_Size.Ho, 3, 6, 5) & "－" & DataFMT(Define.SpS(1).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Len2, Len2)
        CurrentY += y * 1.2
        Call Cprint(imgprt, "／｛", drwFont12, 5, Len2)
        Call Cprint(imgprt, DataFMT(Define.Gosei.Kp, 1, 6, 5), drwFont12, Len2, Len2)
        ' ytv is shown as Ho minus SpS(1).D(0), then minus Len_Renamed, matching the symbolic
        ' denominator above.
        Call Cprint(imgprt, "×(" & Trim(Str(Define.Zai.Nc)) & "－1)×(" & DataFMT(Define.C_Size.Ho - Define.SpS(1).D(0), 3, 8, 5) & "－" & DataFMT(Define.SpS(1).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Len2, Len2)
        CurrentY += y * 2

        ' KeisanFlg starts at 0. When DataF_10 leaves it nonzero, Data10_Str prints extra notation
        ' at Len2, and the unit text is pushed 0.6 further right.
        Call Cprint(imgprt, "　  ＝" & DataFMT(CDbl(DataF_10(Define.Jisin_Renamed(0).Wbv, KeisanFlg)), 3, 6, 5), drwFont12, 3, Len2)
        If KeisanFlg <> 0 Then
            Call Data10_Str(imgprt, KeisanFlg, Len2)
            Len2 = Len2 + 0.6
        End If
        ' Wbv is held in metres, so multiplying by 1000 gives mm; for example, 0.0035 becomes 3.5
        ' before formatting.
        Call Lprint(imgprt, " m ＝" & DataFMT(Define.Jisin_Renamed(0).Wbv * 1000, 3, 6, 5) & " mm", drwFont12, Len2)

        CurrentY += y * 2

        Call Cprint(imgprt, "Ｗbv＝", drwFont12, 3, Len2)
        Call Cprint(imgprt, DataFMT(Define.Jisin_Renamed(0).Wbv * 1000, 3, 6, 5) & " mm", drwFont12, Len2, Len2)

        ' Wv_Out = 1 selects "≧" and the over-limit sentence; any other value gives "＜" and the
        ' safe sentence. Both branches test the same flag, so the symbol and the verdict always
        ' agree.
        If Define.Jisin_Renamed(0).Wv_Out = 1 Then
            Call Cprint(imgprt, " ≧", drwFont12, Len2, Len2)
        Else
            Call Cprint(imgprt, " ＜", drwFont12, Len2, Len2)
        End If
        ' Wa(0) is the allowable value paired with the level-1 result Jisin_Renamed(0).
        Call Cprint(imgprt, " Ｗａ＝" & DataFMTV(Define.Zai.Wa(0), 1, 5, 5) & " mm  ", drwFont12, Len2, Len2)
        If Define.Jisin_Renamed(0).Wv_Out = 1 Then
            Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, Len2)
        Else
            Call Lprint(imgprt, "となり、安全である。", drwFont12, Len2)
        End If

        ' The pen is the only disposable object this routine creates.
        PenP.Dispose()
        Gr = Nothing
    End Sub
#End Region

#Region "部材の場合の面と面のすりあわせの計算書 (無視)"
    '================================================================================
    '   機能      :部材の場合の面と面のすりあわせの計算書 (無視)
    '   返り値    :None
    '   機能説明  :
    '   備考      :
    '================================================================================
    Public Sub Print_Meji_v2(ByRef imgprt As String)
        Dim hPic As Object              '現在の描画先
        Dim KeisanFlg As Short          '計算式フラグ
        Dim PenP As New System.Drawing.Pen(System.Drawing.Brushes.Black)     '黒ペン作成
        Dim Size As New System.Drawing.SizeF


        '描画先を決定
        If imgprt = "Printer" Then
            hPic = g_p
        Else
            hPic = g_f
        End If

        Dim Len2 As Double
        Dim Gr As Object = hPic.Graphics
        Size = Gr.MeasureString("あ", drwFont12)
        Dim x As Object = Size.Width
        Dim y As Object = Size.Height

        ' This starts two lines below wherever the level-1 output left CurrentY. The level-2
        ' subheading is printed without checking LevelFlag.
        CurrentY += y * 2
        Call Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)

        CurrentY += y * 2

        '================================================================================
        'レベル2ｗｂｖ＝２ｍｍ－Ｔｖ'･(ｈｖ－Ｘｖ)　（Ｗbv の計算）
        '================================================================================
        '計算式
        Call Cprint(imgprt, "Ｗbv＝", drwFont12, 3, Len2)
        Call LineLen2(imgprt, "Ｗbv＝", drwFont12, 4.5, 4)

        CurrentY -= y * 0.6
        Call Cprint(imgprt, "Ｔv'･(ｈv－Ｘv)", drwFont12, 4.6, Len2)

        CurrentY += y * 1.2
        Call Lprint(imgprt, "kp･(ｎc－1)･ｙtv", drwFont12, 4.6)
        CurrentY -= y * 0.6
        Call Lprint(imgprt, "＜Ｗa", drwFont12, 8.7)
        CurrentY += y * 2
        ' Unlike the level-1 routine, this "＝{" starts at column 3 with leading spaces.
        Call Cprint(imgprt, "　  ＝{", drwFont12, 3, Len2)
        Call Cprint(imgprt, DataFMT(Define.Jisin_Renamed(1).Tv_d, 3, 6, 5), drwFont12, Len2, Len2)
        Call Cprint(imgprt, "×(" & DataFMT(Define.C_Size.Ho, 3, 6, 5) & "－" & DataFMT(Define.SpS(1).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Len2, Len2)
        CurrentY += y * 1.2
        Call Cprint(imgprt, "／｛", drwFont12, 5, Len2)
        Call Cprint(imgprt, DataFMT(Define.Gosei.Kp, 1, 6, 5), drwFont12, Len2, Len2)
        ' This denominator uses the same geometry as level 1, so only Tv_d, Wbv and Wa differ
        ' between the two levels.
        Call Cprint(imgprt, "×(" & Trim(Str(Define.Zai.Nc)) & "－1)×(" & DataFMT(Define.C_Size.Ho - Define.SpS(1).D(0), 3, 8, 5) & "－" & DataFMT(Define.SpS(1).Len_Renamed, 3, 6, 5) & ")}", drwFont12, Len2, Len2)


        CurrentY += y * 2
        ' Index 1 holds the level-2 results; the KeisanFlg handling matches the level-1 routine.
        Call Cprint(imgprt, "　  ＝" & DataFMT(CDbl(DataF_10(Define.Jisin_Renamed(1).Wbv, KeisanFlg)), 3, 6, 5), drwFont12, 3, Len2)
        If KeisanFlg <> 0 Then
            Call Data10_Str(imgprt, KeisanFlg, Len2)
            Len2 = Len2 + 0.6
        End If
        Call Lprint(imgprt, " m ＝" & DataFMT(Define.Jisin_Renamed(1).Wbv * 1000, 3, 6, 5) & " mm", drwFont12, Len2)

        CurrentY += y * 2
        Call Cprint(imgprt, "Ｗbv＝", drwFont12, 3, Len2)
        Call Cprint(imgprt, DataFMT(Define.Jisin_Renamed(1).Wbv * 1000, 3, 6, 5) & " mm", drwFont12, Len2, Len2)
        ' As in level 1, Wv_Out = 1 alone decides both the comparison symbol and the closing
        ' sentence.
        If Define.Jisin_Renamed(1).Wv_Out = 1 Then
            Call Cprint(imgprt, " ≧", drwFont12, Len2, Len2)
        Else
            Call Cprint(imgprt, " ＜", drwFont12, Len2, Len2)
        End If
        ' Wa(1) is the allowable value for level 2.
        Call Cprint(imgprt, " Ｗａ＝" & DataFMTV(Define.Zai.Wa(1), 1, 5, 5) & " mm  ", drwFont12, Len2, Len2)
        If Define.Jisin_Renamed(1).Wv_Out = 1 Then
            Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, Len2)
        Else
            Call Lprint(imgprt, "となり、安全である。", drwFont12, Len2)
        End If

        PenP.Dispose()
        Gr = Nothing
    End Sub
#End Region

End Module
