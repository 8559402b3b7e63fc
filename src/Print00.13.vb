' Draws one fixed template bitmap onto either the printer surface or the alternate surface, at the
' shared CurrentX/CurrentY position, then moves CurrentY down past it so later drawing continues
' below.
Option Compare Text
Option Explicit On
Imports System.Drawing.Printing

Partial Module Print00

    '**********************************************************
    '
    '   機能        : 印刷データを設定する
    '
    '**********************************************************
    Public Sub Print_Z6(ByRef imgprt As String)
        Dim img As System.Drawing.Image
        Dim g
        ' Option Compare Text makes this match case-insensitive; any other value, including an
        ' empty string, selects g_f.
        If imgprt = "Printer" Then
            g = g_p.Graphics
        Else
            g = g_f.Graphics
        End If
        img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\" & "IMG\" & "2-2-2" & ".bmp")
        ' The image is drawn at its own width and height, unscaled; g is untyped, so DrawImage is
        ' bound at run time.
        g.DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
        'y座標を移動する
        CurrentY += img.Height + Define.Prt.unit * 0.8
        img.Dispose()
        g = Nothing
    End Sub


    '**********************************************************
    '
    '   機能        : 印刷データを設定する
    '
    '**********************************************************
    Public Sub Print_Z7(ByRef imgprt As String)
        Dim img As System.Drawing.Image
        Dim g
        If imgprt = "Printer" Then
            g = g_p.Graphics
        Else
            g = g_f.Graphics
        End If
        ' Same steps as Print_Z6; only the bitmap file differs.
        img = ImageFromFile(My.Application.Info.DirectoryPath & "\template\" & "IMG\" & "2-11" & ".bmp")
        g.DrawImage(img, CurrentX, CurrentY, img.Width, img.Height)
        'y座標を移動する
        CurrentY += img.Height + Define.Prt.unit * 0.8
        img.Dispose()
        g = Nothing
    End Sub
End Module
