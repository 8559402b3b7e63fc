' Draws table 1-7, the soil constant reduction factor DE table, onto either the printer or a
' second graphics target, picked by imgprt. It first measures a full-width character to set the
' row pitch. It then draws the frame and the rules of a 9-row grid, and writes the header and
' value text row by row by moving CurrentY before each group of Lprint calls. Every coordinate is
' taken from FILOPEN.LMARGIN, Define.Prt.unit and the measured height Sy, so the grid and the text
' stay aligned.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Module Print00
    '帳票印刷用
    '帳票を作成するときに必要

    Public Sub Print_9H(ByRef imgprt As String)
        'PrintImage.Print_9Hより呼び出される印刷用


        Dim Sx, Sy As Double
        Dim penBlue As New Drawing.Pen(Brushes.Black)
        Dim Ss As New SizeF()
        ' Ch is late-bound. It is g_p only when imgprt equals "Printer", and that test ignores
        ' case under Option Compare Text; any other value uses g_f.
        Dim Ch As Object
        Dim I As Short
        Dim Ltmp, Ttmp, Rtmp, Btmp As Integer
        Dim Temp As Double

        '文字の高さと巾を算出
        If imgprt = "Printer" Then
            Ch = g_p
        Else
            Ch = g_f
        End If
        With Ch.Graphics
            ' Sy, the height of one full-width character, sets the vertical scale: each table row
            ' is Sy*1.2 high.
            Ss = .MeasureString("あ", drwFont12)
            Sx = Ss.Width
            Sy = Ss.Height

            Lprint(imgprt, "表 1-7 土質定数の低減係数 ＤE", drwFont12, 4)
            '罫線の表示
            '関数に渡す場所は、センチメートル×単位の実数が入り、
            'センチメートルのままでは、表示されないので、
            Temp = CurrentY + Sy * 1.2
            ' Temp holds the table's top edge. The coordinate variables are Integer, so fractional
            ' positions are rounded when assigned.
            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 1.3
            Ttmp = Temp
            ' DrawRectangle takes a width and a height, so these two values are sizes: 15.7 units
            ' wide and 9 rows tall. The right edge therefore lies at LMARGIN+17.0 units, which is
            ' where every horizontal rule below ends.
            Rtmp = 15.7 * Define.Prt.unit
            Btmp = Sy * 9 * 1.2
            .DrawRectangle(penBlue, Ltmp, Ttmp, Rtmp, Btmp)          '外枠

            ' The rules at 4.4 and 8.2 units run the full height. The rule at 12.6 starts one row
            ' down and those at 10.4 and 14.8 start two rows down, which leaves merged header
            ' cells above them.
            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 4.4
            Ttmp = Temp
            Rtmp = Ltmp
            Btmp = Ttmp + Sy * 9 * 1.2
            .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)

            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 8.2
            Ttmp = Temp
            Rtmp = Ltmp
            Btmp = Ttmp + Sy * 9 * 1.2
            .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)

            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 10.4
            Ttmp = Temp + Sy * 2 * 1.2
            Rtmp = Ltmp
            Btmp = Ttmp + Sy * 7 * 1.2
            .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)

            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 12.6
            Ttmp = Temp + Sy * 1 * 1.2
            Rtmp = Ltmp
            Btmp = Ttmp + Sy * 8 * 1.2
            .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)

            Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 14.8
            Ttmp = Temp + Sy * 2 * 1.2
            Rtmp = Ltmp
            Btmp = Ttmp + Sy * 7 * 1.2
            .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)

            ' Rows 1 and 2 divide only the strength-ratio heading, from 8.2 units to the right
            ' edge.
            For I = 0 To 1
                Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 8.2
                Ttmp = Temp + Sy * (1 + I) * 1.2
                Rtmp = Ltmp + 8.8 * Define.Prt.unit
                Btmp = Ttmp
                .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)
            Next

            For I = 2 To 7
                If 0 <> I Mod 2 Then
                    Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 4.4
                    Ttmp = Temp + Sy * (1 + I) * 1.2
                    Rtmp = Ltmp + 12.6 * Define.Prt.unit
                    Btmp = Ttmp
                    .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)
                Else
                    Ltmp = FILOPEN.LMARGIN + Define.Prt.unit * 1.3
                    Ttmp = Temp + Sy * (1 + I) * 1.2
                    Rtmp = Ltmp + 15.7 * Define.Prt.unit
                    Btmp = Ttmp
                    .Drawline(penBlue, Ltmp, Ttmp, Rtmp, Btmp)
                End If
            Next

            '表の項目名
            CurrentY = Temp + Sy * 0.1
            Lprint(imgprt, "現地盤面", drwFont12, 5)
            Lprint(imgprt, "動的せん断強度比", drwFont12, 11)
            CurrentY = CurrentY + Sy * 1.2
            Lprint(imgprt, "ＦLの範囲", drwFont12, 1.8)
            Lprint(imgprt, "からの深度", drwFont12, 4.8)
            ' The smaller font is used for the two level headings, each spanning two 2.2-unit
            ' columns.
            Lprint(imgprt, "レベル１地振動の場合", drwFont11, 8.3)
            Lprint(imgprt, "レベル２地振動の場合", drwFont11, 12.7)

            CurrentY = CurrentY + Sy * 1.2
            Lprint(imgprt, "Ｘ(m)", drwFont12, 5.5)
            Lprint(imgprt, "Ｒ≦0.3", drwFont12, 8.5)
            Lprint(imgprt, "0.3＜Ｒ", drwFont12, 10.7)
            Lprint(imgprt, "Ｒ≦0.3", drwFont12, 13.1)
            Lprint(imgprt, "0.3＜Ｒ", drwFont12, 15.1)

            ' Worked trace: the third header row is at Temp+2.5Sy, so +1.7 gives 4.2Sy. That lies
            ' between the rules at 3.6Sy and 6.0Sy, placing the FL label near the middle of its
            ' group. Then -0.5 returns to 3.7Sy, just under the 3.6Sy rule, for the first depth
            ' row, and +1.2 gives 4.9Sy, under the 4.8Sy rule.
            CurrentY = CurrentY + Sy * 1.7
            Lprint(imgprt, "ＦL≦1/3", drwFont12, 1.8)
            CurrentY = CurrentY - Sy * 0.5
            Lprint(imgprt, " 0≦Ｘ≦10", drwFont12, 4.9)
            Lprint(imgprt, "1/6", drwFont12, 9.0)
            Lprint(imgprt, "1/3", drwFont12, 11.1)
            Lprint(imgprt, " 0", drwFont12, 13.3)
            Lprint(imgprt, "1/6", drwFont12, 15.5)

            CurrentY = CurrentY + Sy * 1.2
            Lprint(imgprt, "10＜Ｘ≦20", drwFont12, 4.8)
            Lprint(imgprt, "2/3", drwFont12, 9.0)
            Lprint(imgprt, "2/3", drwFont12, 11.0)
            Lprint(imgprt, "1/3", drwFont12, 13.3)
            Lprint(imgprt, "1/3", drwFont12, 15.5)

            ' The same offsets repeat here: the label is at 6.6Sy, and the depth rows are at 6.1Sy
            ' and 7.3Sy, each just under its rule.
            CurrentY = CurrentY + Sy * 1.7
            Lprint(imgprt, "1/3＜ＦL≦2/3", drwFont12, 1.3)
            CurrentY = CurrentY - Sy * 0.5
            Lprint(imgprt, " 0≦Ｘ≦10", drwFont12, 4.9)
            Lprint(imgprt, "2/3", drwFont12, 9.0)
            Lprint(imgprt, " 1", drwFont12, 11.0)
            Lprint(imgprt, "1/3", drwFont12, 13.3)
            Lprint(imgprt, "2/3", drwFont12, 15.5)

            CurrentY = CurrentY + Sy * 1.2
            Lprint(imgprt, "10＜Ｘ≦20", drwFont12, 4.8)
            Lprint(imgprt, " 1", drwFont12, 9.0)
            Lprint(imgprt, " 1", drwFont12, 11.0)
            Lprint(imgprt, "2/3", drwFont12, 13.3)
            Lprint(imgprt, "2/3", drwFont12, 15.5)

            CurrentY = CurrentY + Sy * 1.7
            Lprint(imgprt, "2/3＜ＦL≦ 1", drwFont12, 1.4)
            CurrentY = CurrentY - Sy * 0.5
            Lprint(imgprt, " 0≦Ｘ≦10", drwFont12, 4.9)
            Lprint(imgprt, " 1", drwFont12, 9.0)
            Lprint(imgprt, " 1", drwFont12, 11.0)
            Lprint(imgprt, "2/3", drwFont12, 13.3)
            Lprint(imgprt, " 1", drwFont12, 15.5)

            CurrentY = CurrentY + Sy * 1.2
            Lprint(imgprt, "10＜Ｘ≦20", drwFont12, 4.8)
            Lprint(imgprt, " 1", drwFont12, 9.0)
            Lprint(imgprt, " 1", drwFont12, 11.0)
            Lprint(imgprt, " 1", drwFont12, 13.3)
            Lprint(imgprt, " 1", drwFont12, 15.5)
        End With
        ' Only the pen is released here; the graphics object taken from Ch is left open.
        penBlue.Dispose()
    End Sub
End Module
