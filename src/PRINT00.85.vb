' Prints the settlement-from-liquefied-layer-thickness section of a report, to either the printer
' or a form surface. Print_L7P_sub reads precomputed results from the shared Jisin_Renamed and
' C_data arrays. It moves the shared CurrentY cursor down after each printed line, one full-width
' character height at a time. For each earthquake level that has a liquefied layer, it prints a
' line per qualifying layer, the total settlement, and a comparison against the allowable value.
' Print_LH and Print_LH_2 each call Print_Z9_1 and then Print_Z9_2 with the same flag, 0 or 1.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
    '印刷用汎用ルーチン

    Public Sub Print_L7P_sub(ByRef imgprt As String)
        Dim pn As New Pen(Brushes.Black)
        Dim sz As New System.Drawing.SizeF
        Dim strWidth As Double, strHeight As Double
        ' Declared as Object so that g_p and g_f can share one variable, with the .Graphics member
        ' bound late, which Option Strict Off allows.
        Dim gr As Object
        Dim i As Short, j As Short
        '文字列を書く幅を算出
        If imgprt = "Printer" Then
            ' Only the exact text "Printer" selects g_p; because Option Compare Text applies, case
            ' differences still match, and any other value draws to g_f.
            gr = g_p
        Else
            gr = g_f
        End If
        ' The height of one full-width character is the unit for every CurrentY step below, for
        ' example 2 units between blocks and 1.2 units between layer rows.
        sz = gr.Graphics.MeasureString("あ", drwFont12)
        strWidth = sz.Width
        strHeight = sz.Height
        '液状化層厚が0の時は対象外
        If Liquidlist(1) = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then


            '** 印刷 ***********************************************
            Lprint(imgprt, "   (3) 液状化層厚による沈下量の算定", drwFont12, 1)
            CurrentY = CurrentY + strHeight * 2
            Lprint(imgprt, "液状化層厚の 5％が沈下する。（「下水道施設の耐震対策指針と解説」）", drwFont12, 2.5)
            CurrentY = CurrentY + strHeight * 2

            ' The level-1 block needs only a nonzero thickness; its heading appears only when
            ' LevelFlag = 2, that is, when a level-2 block may follow.
            If Jisin_Renamed(0).liquid_h > 0 Then
                If LevelFlag = 2 Then
                    Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)
                    CurrentY = CurrentY + strHeight * 2
                End If
                ' j selects the earthquake case, both in C_data(i).FL(j) and in Jisin_Renamed(j).
                j = 0
                For i = 0 To So_cnt - 1
                    ' Only layers with 0 < FL <= 1 are listed. Each row shows depth and thickness
                    ' h times 0.05, next to the stored per-layer value δsmax_s(1, i); nothing is
                    ' computed here.
                    If C_data(i).FL(j) <= 1 And C_data(i).FL(j) > 0 Then
                        Lprint(imgprt, "計算深度" & Space(1) & DataFMTH(C_data(i).Depth, 3, 6, 5) & "ｍ" & DataFMTH(C_data(i).h, 3, 6, 5) & "× 0.05 ＝" & DataFMTH(Jisin_Renamed(j).δsmax_s(1, i), 3, 6, 5), drwFont12, 4)
                        CurrentY = CurrentY + strHeight * 1.2
                    End If
                Next i
                CurrentY = CurrentY + strHeight
                LineLen2(imgprt, "あ", drwFont12, 3, 20)
                CurrentY = CurrentY + strHeight * 2
                Lprint(imgprt, "沈下量  δ＝" & DataFMTH(Jisin_Renamed(j).δsmax(1), 3, 6, 5) & " m", drwFont12, 9)

                CurrentY = CurrentY + strHeight * 2
                ' The later Cprint calls pass 0 offsets and append operator, allowable value and
                ' verdict to build one sentence.
                Cprint(imgprt, "従って　δ＝" & DataFMTH(Jisin_Renamed(j).δsmax(1), 3, 6, 5) & " m ", drwFont12, 2.5, 0)
                ' A smax_Out(1) of 1 prints "≧" and the over-allowance wording; any other value
                ' prints "＜" and the safe wording.
                If Jisin_Renamed(j).smax_Out(1) = 1 Then
                    Cprint(imgprt, "≧", drwFont12, 0, 0)
                Else
                    Cprint(imgprt, "＜", drwFont12, 0, 0)
                End If
                Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(j).δsmaxa(1), 3, 6, 5) & " m ", drwFont12, 0, 0)
                If Jisin_Renamed(j).smax_Out(1) = 1 Then
                    Cprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 0, 0)
                Else
                    Cprint(imgprt, "となり、安全である。", drwFont12, 0, 0)
                End If
                CurrentY = CurrentY + strHeight * 2
            End If

            ' Level 2 also requires LevelFlag = 2. This block mirrors the level-1 block with j =
            ' 1.
            If LevelFlag = 2 And Jisin_Renamed(1).liquid_h > 0 Then
                Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)
                CurrentY = CurrentY + strHeight * 2
                j = 1

                j = 1
                For i = 0 To So_cnt - 1
                    If C_data(i).FL(j) <= 1 And C_data(i).FL(j) > 0 Then
                        Lprint(imgprt, "計算深度" & Space(1) & DataFMTH(C_data(i).Depth, 3, 6, 5) & "ｍ" & DataFMTH(C_data(i).h, 3, 6, 5) & "× 0.05 ＝" & DataFMTH(Jisin_Renamed(j).δsmax_s(1, i), 3, 6, 5), drwFont12, 4)
                        CurrentY = CurrentY + strHeight * 1.2
                    End If
                Next i
                CurrentY = CurrentY + strHeight
                LineLen2(imgprt, "あ", drwFont12, 3, 20)
                CurrentY = CurrentY + strHeight * 2
                Lprint(imgprt, "沈下量  δ＝" & DataFMTH(Jisin_Renamed(j).δsmax(1), 3, 6, 5) & " m", drwFont12, 9)

                CurrentY = CurrentY + strHeight * 2
                Cprint(imgprt, "従って　δ＝" & DataFMTH(Jisin_Renamed(j).δsmax(1), 3, 6, 5) & " m ", drwFont12, 2.5, 0)
                If Jisin_Renamed(j).smax_Out(1) = 1 Then
                    Cprint(imgprt, "≧", drwFont12, 0, 0)
                Else
                    Cprint(imgprt, "＜", drwFont12, 0, 0)
                End If
                Cprint(imgprt, "δa＝" & DataFMT(Jisin_Renamed(j).δsmaxa(1), 3, 6, 5) & " m ", drwFont12, 0, 0)
                If Jisin_Renamed(j).smax_Out(1) = 1 Then
                    Cprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 0, 0)
                Else
                    Cprint(imgprt, "となり、安全である。", drwFont12, 0, 0)
                End If

                CurrentY = CurrentY + strHeight * 2
            End If


            ' The legend for δa, n, θ and Ls is printed unless Liquidlist(0) = 1 and the level-1
            ' thickness is positive, which is why the Then branch is empty.
            If Liquidlist(0) = 1 And Jisin_Renamed(0).liquid_h > 0 Then
            Else
                Lprint(imgprt, "ここに", drwFont12, 4)
                Lprint(imgprt, "δa；許容沈下量", drwFont12, 6)
                CurrentY = CurrentY + strHeight * 1.2
                Lprint(imgprt, " ｎ；可とうボックスカルバートの設置箇所数", drwFont12, 6)
                CurrentY = CurrentY + strHeight * 1.2
                Lprint(imgprt, " θ；可とう許容回転角度 (rad)", drwFont12, 6)
                CurrentY = CurrentY + strHeight * 1.2
                Lprint(imgprt, "Ｌs；可とうボックスカルバート設定間隔 (m) ", drwFont12, 6)
                '******************************************************
            End If
        End If
        pn.Dispose()
    End Sub
    ''' <summary>
    ''' Same sequence as Print_LH, but with flag 1 passed to both routines.
    ''' </summary>
    Public Sub Print_LH_2(ByRef imgprt As String)
        Call Print_Z9_1(imgprt, 1)
        Call Print_Z9_2(imgprt, 1)
    End Sub
    Public Sub Print_LH(ByRef imgprt As String)
        Call Print_Z9_1(imgprt, 0)
        Call Print_Z9_2(imgprt, 0)
    End Sub
End Module
