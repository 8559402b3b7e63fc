' Renders the prestressing-steel stress check of the report, for the horizontal direction and then
' the vertical one, onto either the printer page or a preview surface. Each routine picks g_p or
' g_f from imgprt and takes a row height from one measured full-width character. It then lays out
' the formula, the substituted values and the verdict by moving the shared CurrentY down in
' multiples of that height. All numbers come from shared data that is already filled in
' (Jisin_Renamed(0), PC_def, C_Size, SpS, Gosei); only layout is worked out here.
Option Compare Text
Imports System.Math
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Imports VBMath = Microsoft.VisualBasic.VBMath
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6


Partial Module Print00
    ''' <summary>
    ''' Prints the section heading and item (1), the horizontal direction: the Tbh formula, then Th'
    ''' with Mh_d, width Bo less SpS(0).D(0), SpS(0).Len_Renamed, Ep and Ap substituted, then Tbh
    ''' against Pa.
    ''' </summary>
    Sub Print_PCh1(ByRef imgprt As String)
        Dim ColWidth, RowHeight, PrtObj As Object
        Dim X As Short
        Dim Pen1 As New Pen(Brushes.Black)
        Dim CSize As New SizeF

        ' Option Compare Text makes this test ignore case, so "printer" also selects g_p; any
        ' other string selects g_f.
        If imgprt = "Printer" Then
            PrtObj = g_p
        Else
            PrtObj = g_f
        End If
        Dim S As Double
        Dim drwGraphics As Object = PrtObj.Graphics

        ' Every vertical step below is a multiple of this height, so changing drwFont12 rescales
        ' the whole layout.
        CSize = drwGraphics.MeasureString("あ", drwFont12)
        ColWidth = CSize.Width
        RowHeight = CSize.Height

        Lprint(imgprt, " 7-2 ＰＣ鋼材応力度の検討", drwFont12, 1)
        CurrentY = CurrentY + RowHeight * 2
        Lprint(imgprt, "　ＰＣ鋼材１本あたりに作用する引張力の計算は、要領（案）式（解 2.4.15)および", drwFont12, 1.5)
        CurrentY = CurrentY + RowHeight * 1.2
        Lprint(imgprt, "式(解 2.4.16)により計算する。", drwFont12, 1.5)

        CurrentY = CurrentY + RowHeight * 2
        Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
        CurrentY = CurrentY + RowHeight * 2
        ' With LevelFlag 2, a Level 1 earthquake sub-heading is added, and it pushes the rest of
        ' the block down two rows.
        If LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + RowHeight * 2
        End If
        Lprint(imgprt, "Ｔbh＝Ｔh'＋", drwFont12, 3)
        LineLen2(imgprt, "Ｔbh＝Ｔh'＋", drwFont12, 6, 0.8)
        ' The fraction Pe/np goes up 0.6 row for the numerator, down 1.2 for the denominator, then
        ' up 0.6 again. The net change, -0.6 + 1.2 - 0.6 = 0, returns CurrentY to the baseline, so
        ' "＜Pa" sits level with "Tbh＝".
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "Ｐe", drwFont12, 6)
        CurrentY = CurrentY + RowHeight * 1.2
        Lprint(imgprt, "ｎp", drwFont12, 6)
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "＜Ｐa", drwFont12, 6.9)

        CurrentY = CurrentY + RowHeight * 3

        Lprint(imgprt, "Ｔh'＝", drwFont12, 3)
        LineLen2(imgprt, "Ｔh'＝", drwFont12, 4.5, 4)
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "Ｍh'･ｙth･Ｅp･Ａp", drwFont12, 4.6)
        CurrentY = CurrentY + RowHeight * 1.2
        Lprint(imgprt, "(ＥIh)eq", drwFont12, 5.5)

        CurrentY = CurrentY + RowHeight * 2
        ' From here Cprint receives S last, and each following call starts at S, so the
        ' substituted terms chain along one line from column 3.
        Cprint(imgprt, "　  ＝{", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Mh_d, 3, 8, 5), drwFont12, S, S)
        Cprint(imgprt, "×(" + DataFMT(C_Size.Bo - SpS(0).D(0), 3, 8, 5) + "－" + DataFMT(SpS(0).Len_Renamed, 3, 6, 5) + ")×", drwFont12, S, S)
        ' DataF_10 gives the figure printed for Ep×1000 and sets X. When X is nonzero it is
        ' written as a power-of-ten exponent, and S moves 0.3 further so the next term clears it.
        Cprint(imgprt, DataFMT(DataF_10(PC_def.Ep * 1000, X), 1, 4, 5), drwFont12, S, S)
        If X <> 0 Then
            Data10_Str(imgprt, X, S)
            S = S + 0.3
        End If
        Cprint(imgprt, "×" + DataFMT(PC_def.AP, 1, 6, 5), drwFont12, S, S)
        ' Ap is always followed by a fixed exponent of -6.
        Data10_Str(imgprt, -6, S)
        Cprint(imgprt, "}", drwFont12, S + 0.3, S)
        CurrentY = CurrentY + RowHeight * 1.2
        ' The denominator sits one row below the numerator at column 10, taken from Gosei.EIh at
        ' index N_out with thousands separators.
        Cprint(imgprt, "／", drwFont12, 10, S)
        Cprint(imgprt, VB.Format(Gosei.EIh(Jisin_Renamed(0).N_out), "###,###,###,###"), drwFont12, S, S)
        CurrentY = CurrentY + RowHeight * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Th_d, 3, 6, 5) & " kN", drwFont12, S, S)
        CurrentY = CurrentY + RowHeight * 2
        Cprint(imgprt, "Ｔbh＝", drwFont12, 3, S)
        ' The sum is shown as Th_d plus Pe over Np, but the result printed next is read from Tbh
        ' rather than recomputed.
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Th_d, 3, 6, 5) & "＋" & DataFMT(Jisin_Renamed(0).Pe, 3, 11, 5), drwFont12, S, S)
        Cprint(imgprt, "／" & DataFMT(PC_def.Np, 0, 2, 5), drwFont12, S, S)
        CurrentY = CurrentY + RowHeight * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Tbh, 3, 7, 5) & " kN", drwFont12, S, S)


        ' PCh_Out equal to 1 prints the at-or-above sign, and any other value prints less-than.
        ' The verdict below tests the same flag, so the two must stay in step.
        If Jisin_Renamed(0).PCh_Out = 1 Then
            Cprint(imgprt, " ≧", drwFont12, S, S)
        Else
            Cprint(imgprt, " ＜", drwFont12, S, S)
        End If

        Cprint(imgprt, " Ｐa＝", drwFont12, S, S)
        Lprint(imgprt, DataFMT(Jisin_Renamed(0).Pa, 3, 7, 5) & " kN", drwFont12, S)
        CurrentY = CurrentY + RowHeight * 2

        If Jisin_Renamed(0).PCh_Out = 1 Then
            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
        End If

        Pen1.Dispose()

        drwGraphics = Nothing
    End Sub
    ''' <summary>
    ''' Mirrors Print_PCh1 for item (2), the vertical direction. It uses Mv_d, Tv_d, Tbv, PCv_Out,
    ''' height Ho less SpS(1).D(0), SpS(1).Len_Renamed and Gosei.EIv, with the same Pe, Pa and
    ''' PC_def values.
    ''' </summary>
    Sub Print_PCv1(ByRef imgprt As String)
        Dim ColWidth, RowHeight, PrtObj As Object
        Dim X As Short
        Dim Pen1 As New Pen(Brushes.Black)
        Dim CSize As New SizeF

        If imgprt = "Printer" Then
            PrtObj = g_p
        Else
            PrtObj = g_f
        End If
        Dim S As Double
        Dim drwGraphics As Object = PrtObj.Graphics

        CSize = drwGraphics.MeasureString("あ", drwFont12)
        ColWidth = CSize.Width
        RowHeight = CSize.Height

        Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
        CurrentY = CurrentY + RowHeight * 2
        If LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
            CurrentY = CurrentY + RowHeight * 2
        End If
        Lprint(imgprt, "Ｔbv＝Ｔv'＋", drwFont12, 3)
        LineLen2(imgprt, "Ｔbv＝Ｔv'＋", drwFont12, 6, 0.8)
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "Ｐe", drwFont12, 6)
        CurrentY = CurrentY + RowHeight * 1.2
        Lprint(imgprt, "ｎp", drwFont12, 6)
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "＜Ｐa", drwFont12, 6.9)
        CurrentY = CurrentY + RowHeight * 3

        Lprint(imgprt, "Ｔv'＝", drwFont12, 3)
        LineLen2(imgprt, "Ｔv'＝", drwFont12, 4.5, 4)
        CurrentY = CurrentY - RowHeight * 0.6
        Lprint(imgprt, "Ｍv'･ｙtv･Ｅp･Ａp", drwFont12, 4.6)
        CurrentY = CurrentY + RowHeight * 1.2

        Lprint(imgprt, "(ＥIv)eq", drwFont12, 5.5)
        CurrentY = CurrentY + RowHeight * 2
        Cprint(imgprt, "　  ＝{", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Mv_d, 3, 8, 5), drwFont12, S, S)
        Cprint(imgprt, "×(" + DataFMT(C_Size.Ho - SpS(1).D(0), 3, 8, 5) + "－" + DataFMT(SpS(1).Len_Renamed, 3, 6, 5) + ")×", drwFont12, S, S)
        Cprint(imgprt, DataFMT(DataF_10(PC_def.Ep * 1000, X), 1, 4, 5), drwFont12, S, S)
        If X <> 0 Then
            Data10_Str(imgprt, X, S)
            S = S + 0.3
        End If
        Cprint(imgprt, "×" + DataFMT(PC_def.AP, 1, 6, 5), drwFont12, S, S)
        Data10_Str(imgprt, -6, S)
        ' Here S is advanced before the closing brace, which goes out through Lprint at S, and the
        ' denominator is placed by Lprint at column 10.
        S = S + 0.3
        Lprint(imgprt, "}", drwFont12, S)
        CurrentY = CurrentY + RowHeight * 1.2
        Lprint(imgprt, "／" & VB.Format(Gosei.EIv(Jisin_Renamed(0).N_out), "###,###,###,###"), drwFont12, 10)
        CurrentY = CurrentY + RowHeight * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, S)

        Lprint(imgprt, DataFMT(Jisin_Renamed(0).Tv_d, 3, 6, 5) & " kN", drwFont12, S)


        ' Three rows, not two, separate the Tv' result from the Tbv line.
        CurrentY = CurrentY + RowHeight * 3

        Cprint(imgprt, "Ｔbv＝", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Tv_d, 3, 6, 5) & "＋" & DataFMT(Jisin_Renamed(0).Pe, 3, 11, 5), drwFont12, S, S)
        Cprint(imgprt, "／" & DataFMT(PC_def.Np, 0, 3, 5), drwFont12, S, S)
        CurrentY = CurrentY + RowHeight * 1.2
        Cprint(imgprt, "　  ＝", drwFont12, 3, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Tbv, 3, 7, 5) & " kN", drwFont12, S, S)
        ' PCv_Out decides both this sign and the verdict text below; only the value 1 counts as
        ' exceeding Pa.
        If Jisin_Renamed(0).PCv_Out = 1 Then
            Cprint(imgprt, " ≧", drwFont12, S, S)
        Else
            Cprint(imgprt, " ＜", drwFont12, S, S)
        End If

        Cprint(imgprt, " Ｐa＝", drwFont12, S, S)
        Cprint(imgprt, DataFMT(Jisin_Renamed(0).Pa, 3, 7, 5) & " kN", drwFont12, S, S)

        CurrentY = CurrentY + RowHeight * 2

        If Jisin_Renamed(0).PCv_Out = 1 Then
            Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
        Else
            Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
        End If

        Pen1.Dispose()
        drwGraphics = Nothing
    End Sub
End Module
