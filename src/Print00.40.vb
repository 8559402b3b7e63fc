' Draws a horizontal run of short diagonal strokes on either the printer or the form graphics, and
' provides three helpers that cut a value to Y decimal places by truncating or rounding.
Option Compare Text

Imports System.Drawing.Printing

Partial Module Print00
    ''PaintEventArgsオブジェクトを格納する変数
    ''PrintPageEventArgsオブジェクトを格納する変数
#Region "線を描く"
    ''' <summary>
    ''' Draws Count+1 stroke groups spaced 0.4 units apart, starting at Xpos. Each group has three
    ''' strokes running down-left from Ypos, and every group except the last adds three shorter
    ''' down-right strokes.
    ''' </summary>
    Public Sub EarthLine(ByVal imgPrt As String, ByRef pic_pen As System.Drawing.Pen, ByRef Xpos As Double, ByRef Ypos As Double, ByRef Count As Short)

        Dim CrtImg As Object
        Dim Size_sgl As New System.Drawing.SizeF
        Dim i As Short
        Dim S_X, E_X, S_Y, E_Y As Integer

        ' Any value other than "Printer" selects g_f, and under Option Compare Text the match
        ' ignores case.
        If imgPrt = "Printer" Then
            CrtImg = g_p
        Else
            CrtImg = g_f
        End If

        ' =========================================
        ' 実線を設定
        ' =========================================
        pic_pen.DashStyle = Drawing2D.DashStyle.Solid

        ' Count is inclusive, so a Count of 0 draws one group of three strokes.
        For i = 0 To Count

            ' ***** 上の線
            S_X = CInt((Xpos) - (Define.Prt.unit * (0.2 - (i * 0.4))))
            S_Y = CInt(Ypos)
            E_X = S_X - (Define.Prt.unit * 0.2)
            E_Y = S_Y + (Define.Prt.unit * 0.2)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

            ' ***** 上の左の線
            S_X = CInt((Xpos) - (Define.Prt.unit * (0.1 - (i * 0.4))))
            S_Y = CInt(Ypos)
            E_X = S_X - (Define.Prt.unit * 0.2)
            E_Y = S_Y + (Define.Prt.unit * 0.2)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

            ' ***** 上の右の線
            S_X = CInt((Xpos) + (Define.Prt.unit * i * 0.4))
            S_Y = CInt(Ypos)
            E_X = S_X - (Define.Prt.unit * 0.2)
            E_Y = S_Y + (Define.Prt.unit * 0.2)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

            ' ***** 最後のループのときは
            If (i = Count) Then Exit Sub

            ' ***** 左下の線
            S_X = CInt((Xpos) + (Define.Prt.unit * i * 0.4))
            S_Y = CInt(Ypos)
            E_X = S_X + (Define.Prt.unit * 0.1)
            E_Y = S_Y + (Define.Prt.unit * 0.1)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

            ' ***** 中央下の線
            S_X = CInt((Xpos) - (Define.Prt.unit * (0.05 - (i * 0.4))))
            S_Y = CInt(Ypos + (Define.Prt.unit * 0.05))
            E_X = S_X + (Define.Prt.unit * 0.1)
            E_Y = S_Y + (Define.Prt.unit * 0.1)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

            ' ***** 右下の線
            S_X = CInt((Xpos) - (Define.Prt.unit * (0.1 - (i * 0.4))))
            S_Y = CInt(Ypos + (Define.Prt.unit * 0.1))
            E_X = S_X + (Define.Prt.unit * 0.1)
            E_Y = S_Y + (Define.Prt.unit * 0.1)
            CrtImg.Graphics.DrawLine(pic_pen, S_X, S_Y, E_X, E_Y)

        Next i

    End Sub
#End Region

    Private Function Fix0(ByRef X As Double, ByRef Y As Short) As Double
        ' Fix truncates toward zero, so Fix0(-1.27, 1) gives -1.2.
        Fix0 = Fix(X * (10 ^ Y)) / (10 ^ Y)
    End Function
    Private Function Fix5(ByRef X As Double, ByRef Y As Short) As Double

        ' Adds one step when the dropped fraction is at least half, away from zero. Fix5(1.26, 1)
        ' gives (12 + Fix(1.2)) / 10 = 1.3.
        Fix5 = (Fix(X * (10 ^ Y)) + Fix((X * (10 ^ Y) - Fix(X * (10 ^ Y))) * 2)) / (10 ^ Y)

    End Function
    Private Function Fix9(ByRef X As Double, ByRef Y As Short) As Double

        ' Adds one step for any nonzero remainder, away from zero, so Fix9(1.21, 1) gives 1.3.
        Fix9 = (Fix(X * (10 ^ Y)) + Math.Sign(X * (10 ^ Y) - Fix(X * (10 ^ Y)))) / (10 ^ Y)

    End Function

End Module
