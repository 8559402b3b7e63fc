' Draws a row of dimension lines with numeric labels onto either the printer graphics (g_p) or the
' file graphics (g_f). Dmline_W centres each Buf label between consecutive Xpos entries and draws
' a horizontal line at one of the two Ypos rows, with arrowheads at both ends. It then draws
' vertical extension lines at every Xpos. It overwrites the module-level CurrentX and CurrentY as
' it goes. The flag value selects the line row, the direction of the extension overshoot, and
' whether labels go above, below, or both.
Option Compare Text

Partial Module Print00

    '=========================================================================================
    '機能 :数字の上にライン書く
    '戻り値: 無し
    '=========================================================================================
    Public Sub Dmline_W( _
                    ByVal imgPrt As String, _
                    ByRef num As Short, _
                    ByRef Buf() As String, _
                    ByRef Xpos() As Double, _
                    ByRef Ypos() As Double, _
                    ByRef flag As Short _
                    )

        Dim i As Short
        Dim pntS As Object
        Dim OldDrawWidth As Short
        Dim placeX, placeY As Double
        Dim sgn As Short
        Dim k As Integer

        Dim l_Obj As Object
        Dim wStr As String
        Dim Ans_wStr As SizeF = (New SizeF)
        Dim obgMoji As Pen
        Dim acx1, acy1, acx2, acy2 As Integer
        Dim SortLine As Short

        obgMoji = New Pen(Brushes.Black)
        'プリンタ設定の場合
        If imgPrt = "Printer" Then
            ' Option Compare Text makes the "Printer" match ignore case; any other value selects
            ' g_f. pntS is late-bound, so both targets must expose a Graphics member.
            pntS = g_p
        Else
            pntS = g_f
        End If

        ' Flags 0 to 2 use row Ypos(1) with sgn 1; flags 3 to 5 use Ypos(0) with sgn -1. sgn sets
        ' which way the extension lines overshoot by 0.1 unit.
        If flag > 2 Then
            sgn = -1
        Else
            sgn = 1
        End If

        If flag <= 2 Then
            SortLine = 1
        Else
            SortLine = 0
        End If

        'PrintNecessary.Dmlin時と同じピッチで罫線を作る
        l_Obj = pntS.Graphics
        ' Xpos(i + 1) is read, so Xpos needs num + 1 entries. When num is 0 this loop is skipped,
        ' but the extension loop still draws at Xpos(0).
        For i = 0 To num - 1    '9/7
            Ans_wStr = l_Obj.MeasureString(Buf(i), drwFont9)
            ' The label is centred on the gap. For example, Xpos 100 and 300 with width 40 gives
            ' 100 + 100 - 20 = 180, so the text is centred at 200.
            CurrentX = Xpos(i) + (Math.Abs(Xpos(i + 1) - Xpos(i)) / 2) - (Ans_wStr.Width / 2)
            ' Flags 0 and 3 put text above only, 1 and 4 below only, and 2 and 5 both. In the last
            ' case the lower text is Buf(num + i), so Buf needs 2 * num entries.
            If flag = 0 Or flag = 3 Or flag = 2 Or flag = 5 Then
                ' Offsetting by 1.1 times the text height leaves a gap of 0.1 height between the
                ' text bottom and the line.
                CurrentY = Ypos(SortLine) - (Ans_wStr.Height * 1.1)
                l_Obj.DrawString(Buf(i), drwFont9, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            If flag = 1 Or flag = 4 Or flag = 2 Or flag = 5 Then
                CurrentY = Ypos(SortLine) + (Ans_wStr.Height * 0.1)
                If flag = 1 Or flag = 4 Then
                    l_Obj.DrawString(Buf(i), drwFont9, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    Ans_wStr = l_Obj.MeasureString(Buf(num + i), drwFont9)
                    CurrentX = Xpos(i) + (Math.Abs(Xpos(i + 1) - Xpos(i)) / 2) - (Ans_wStr.Width / 2)
                    l_Obj.DrawString(Buf(num + i), drwFont9, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            Ans_wStr = l_Obj.MeasureString(Buf(i), drwFont9)
            'もし文字間隔がしょぼいならスキップ。
            If Math.Abs(Xpos(i) - Xpos(i + 1)) > Ans_wStr.Width Then
                ' Wide gap: the line spans the gap, and arrowheads 0.2 unit long and 0.1 unit
                ' half-height have their tips at each Xpos, pointing outward.
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = Xpos(i + 1)
                acy2 = Ypos(SortLine)
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '始点上
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = acx1 + 0.2 * Prt.unit
                acy2 = acy1 - 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '始点下
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = acx1 + 0.2 * Prt.unit
                acy2 = acy1 + 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '終点上
                acx1 = Xpos(i + 1)
                acy1 = Ypos(SortLine)
                acx2 = acx1 - 0.2 * Prt.unit
                acy2 = acy1 - 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '終点下
                acx1 = Xpos(i + 1)
                acy1 = Ypos(SortLine)
                acx2 = acx1 - 0.2 * Prt.unit
                acy2 = acy1 + 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
            Else
                ' Narrow gap: two 0.5 unit stubs are drawn outside the gap instead, and the
                ' arrowheads sit outside pointing inward at each Xpos.
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = Xpos(i) - Prt.unit * 0.5
                acy2 = Ypos(SortLine)
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                acx1 = Xpos(i + 1)
                acy1 = Ypos(SortLine)
                acx2 = Xpos(i + 1) + Prt.unit * 0.5
                acy2 = Ypos(SortLine)
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)

                '始点上
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = acx1 - 0.2 * Prt.unit
                acy2 = acy1 - 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '始点下
                acx1 = Xpos(i)
                acy1 = Ypos(SortLine)
                acx2 = acx1 - 0.2 * Prt.unit
                acy2 = acy1 + 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '終点上
                acx1 = Xpos(i + 1)
                acy1 = Ypos(SortLine)
                acx2 = acx1 + 0.2 * Prt.unit
                acy2 = acy1 - 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
                '終点下
                acx1 = Xpos(i + 1)
                acy1 = Ypos(SortLine)
                acx2 = acx1 + 0.2 * Prt.unit
                acy2 = acy1 + 0.1 * Prt.unit    '下書き参考
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
            End If
        Next i


        If flag <= 2 Then
            ' Draws one extension line per position, num + 1 in all, running from the other row to
            ' 0.1 unit past the dimension row.
            For i = 0 To num
                acx1 = Xpos(i)
                acy1 = Ypos(1) + (sgn * Prt.unit * 0.1)
                acx2 = Xpos(i)
                acy2 = Ypos(0)
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
            Next
        Else
            For i = 0 To num
                acx1 = Xpos(i)
                acy1 = Ypos(0) + (sgn * Prt.unit * 0.1)
                acx2 = Xpos(i)
                acy2 = Ypos(1)
                l_Obj.DrawLine(obgMoji, acx1, acy1, acx2, acy2)
            Next
        End If
        l_Obj = Nothing
        ' Only the pen created here is disposed; the Graphics object is left to g_p or g_f.
        obgMoji.Dispose()
    End Sub
End Module
