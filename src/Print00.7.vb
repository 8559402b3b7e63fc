' Lays out the printed page for the abrupt ground change section: a numbered heading, explanatory
' text, the ΔT formula, a template bitmap, then the Ts1 and Ts2 period results. Output goes to g_p
' or g_f depending on imgprt, and all drawing uses that object's Graphics. The shared CurrentY
' cursor advances after every line, so the calls must keep this order.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic

Partial Module Print00

    '文字検証用（Zoom設定）

    '=========================================================================
    '	機能	:	地盤の関変部のページを作成する
    '	返り値  :	なし
    '	機能説明:
    '	備考	:
    '=========================================================================
    Public Sub Print_Tiban(ByRef imgprt As String, ByRef number As Short)
        'パラメータ
        '   prtimg      :     出力先(プリンタ・ファイル)
        '   number      :     項目番号
        Dim tw As Double    'テキスト幅
        Dim th As Double    'テキスト高さ
        Dim obj As Object
        Dim bpict As Image
        Dim ln As Short

        '鉛筆の設定
        Dim rpen1 As New Pen(Brushes.Black)

        Dim SA As SizeF
        SA = New SizeF

        '印刷先がプリンタかファイルか判定
        If imgprt = "Printer" Then
            '   g_pへPrintPageEventArgsを格納している
            obj = g_p
        Else
            '   g_fへPaintEventArgsを格納している
            obj = g_f
        End If

        Dim wrk As Double

        ' obj is declared Object, so .Graphics is resolved at run time, which Option Strict Off
        ' permits.
        With obj.Graphics
            ' th, the height of one full-width character, is the unit for all vertical spacing:
            ' with th = 20, a paragraph gap (th*2) is 40 and a line gap (th*1.2) is 24.
            SA = .MeasureString("あ", drwFont12)

            tw = SA.Width
            th = SA.Height

            ln = 1
            '   印刷編集
            Call Lprint(imgprt, Trim(Str(number)) + ".地盤の急変部", drwFont12, 1)
            CurrentY = CurrentY + th * 2

            Call Lprint(imgprt, "　地盤の急変部では地震時における応答振幅の違いからボックスカルバートに軸力や", drwFont12, 1.5)
            CurrentY = CurrentY + th * 1.2

            Call Lprint(imgprt, "曲げ、せん断力が集中し易い状態となる。", drwFont12, 1.5)
            CurrentY = CurrentY + th * 1.2

            Call Lprint(imgprt, "　したがって、「共同溝耐震設計要領（案）により図に示す地盤の急変部の長さ２L", drwFont12, 1.5)
            CurrentY = CurrentY + th * 1.2

            Call Lprint(imgprt, "の範囲内に原則として斜面の中央付近から両側に３０ｍ間隔で設けるものとする。", drwFont12, 1.5)
            CurrentY = CurrentY + th * 1.2

            Call Lprint(imgprt, "　なお、地盤の固有周期差⊿Ｔが0.3秒以下の場合には地盤の急変部とはみなさない。", drwFont12, 1.5)
            CurrentY = CurrentY + th * 2

            Call Lprint(imgprt, "⊿Ｔ＝Ｔs1－Ｔs2", drwFont12, 2.5)
            CurrentY = CurrentY + th * 2

            CurrentX = FILOPEN.LMARGIN + 3 * Prt.unit

            ' The bitmap comes from the template folder beside the executable and is drawn at its
            ' own size; the cursor then moves past its height plus one line.
            bpict = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\5．地盤の急変部.bmp")
            .DrawImage(bpict, CurrentX, CurrentY, bpict.Width, bpict.Height)
            CurrentY = CurrentY + bpict.Height + th * 1
            bpict.Dispose()

            Call Lprint(imgprt, "（急変部には、可とうボックスカルバートを設置する。）", drwFont12, 2.5)
            CurrentY = CurrentY + th * 3

            Call Lprint(imgprt, Trim(Str(number)) + "-1 表層地盤の固有周期Ｔsの算定", drwFont12, 1)
            CurrentY = CurrentY + th * 2

            Call Lprint(imgprt, "  (1) 固有周期Ｔs1の算定", drwFont12, 1)
            CurrentY = CurrentY + th * 2

            ' Ts1 is built from pieces: the wrk value from one Cprint call is the position for the
            ' next, and CurrentY drops 0.2 line for the drwFont9 subscript, then is restored.
            Call Cprint(imgprt, "Ｔ", drwFont12, 4, wrk)
            CurrentY = CurrentY + th * 0.2
            Call Cprint(imgprt, "s1", drwFont9, wrk, wrk)
            CurrentY = CurrentY - th * 0.2
            Call Lprint(imgprt, "＝" & DataFMT(S_data.Ts, 3, 6, 5) & " sec", drwFont12, 5)
            CurrentY = CurrentY + th * 3

            Call Lprint(imgprt, "  (2) 固有周期Ｔs2の算定", drwFont12, 1)
            CurrentY = CurrentY + th * 2

            ' Print_1H_2 shares CurrentY, so the next lines start wherever it leaves the cursor.
            Call Print_1H_2(imgprt)
            CurrentY = CurrentY + th * 2

            Call Cprint(imgprt, "Ｔ", drwFont12, 4, wrk)
            CurrentY = CurrentY + th * 0.2
            Call Cprint(imgprt, "s2", drwFont9, wrk, wrk)
            CurrentY = CurrentY - th * 0.2
            Call Cprint(imgprt, "＝Ｔ", drwFont12, 5, wrk)
            CurrentY = CurrentY + th * 0.2
            Call Cprint(imgprt, "a", drwFont9, wrk, wrk)
            CurrentY = CurrentY - th * 0.2
            ' ×Ｔ starts at the fixed position 6.1 instead of chaining from wrk.
            Call Cprint(imgprt, "×Ｔ", drwFont12, 6.1, wrk)
            CurrentY = CurrentY + th * 0.2
            Call Cprint(imgprt, "G", drwFont9, wrk, wrk)
            CurrentY = CurrentY - th * 0.2
            ' The subscript moves cancel out, so this is a plain 1.2-line advance.
            CurrentY = CurrentY + th * 1.2
            Call Lprint(imgprt, "＝" & DataFMT(S_data.Ta, 2, 4, 5) & "×" & _
                                DataFMT(S_data.Tg, 3, 6, 5), drwFont12, 5)
            CurrentY = CurrentY + th * 1.2
            ' The Ts2 result is read from HS_data.Ts, not computed from Ta and Tg here.
            Call Lprint(imgprt, "＝" & DataFMT(HS_data.Ts, 3, 6, 5) & " sec", drwFont12, 5)
        End With
        rpen1.Dispose()

    End Sub

End Module
