' Prints the cover heading of the report. Up to five lines of text are drawn: the project name, a
' fixed title, the culvert size, the project number and the vehicle name. Each line is centred
' between the left margin and the right edge of the visible area, and each is underlined. Each
' line sits at a fixed multiple of Define.Prt.unit below the top margin, so skipping an empty
' field leaves its row blank rather than shifting the later lines up. The module-level CurrentX
' and CurrentY are overwritten along the way, so callers see them left at the last line drawn.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Module Print00

    '-------------------------------------------------------------------------------
    ' 機能      :  Print_Head = プリントヘッド部
    '
    ' 返り値    :  なし
    '
    ' 機能説明  :  印刷XY座標の設定
    '-------------------------------------------------------------------------------
    Public Sub Print_Head(ByVal imgPrt As String)

        Dim Sqcap As Double = 72
        Dim drwBrush As HatchBrush
        Dim prtStr As String
        Dim drwObj As Object
        Dim area As Double
        Dim drwPen As Pen
        Dim drwLen As SizeF = Nothing
        Dim drwCurrentX As Double
        Dim drwLeft As Integer
        Dim drwRight As Integer
        Dim drwTop As Integer
        Dim drwBottom As Integer

        drwPen = New Pen(Color.Black, 1)
        drwBrush = New HatchBrush(HatchStyle.Cross, Color.Cyan, Color.White)

        ' Any value other than "Printer" selects g_f. drwObj is late-bound under Option Strict
        ' Off, so only its Graphics member is relied on.
        If imgPrt = "Printer" Then
            drwObj = g_p
        Else
            drwObj = g_f
        End If

        With drwObj.Graphics

            ' The centring width is measured from x = 0, so the free space is this width minus
            ' LMARGIN. For example, with a width of 800, LMARGIN 50 and a 300-wide string, X = 50
            ' + (800 - 50 - 300) / 2 = 275.
            area = .VisibleClipBounds.Width

            .DrawString("　　　　", drwFont12, Brushes.Black, CurrentX, CurrentY)

            '工事名
            If Define.Kouji <> "" Then
                prtStr = Define.Kouji & "殿"

                'マージン計算
                drwLen = .MeasureString(prtStr, drwFont30B)
                '中央配置
                CurrentX = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                ' Rows fall at 5, 10, 13, 18 and 23 units below TMARGIN.
                CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 5
                .DrawString(prtStr, drwFont30B, Brushes.Black, CurrentX, CurrentY)

                ' The underline recomputes the same X as the text but stores it in an Integer. VB
                ' rounds it to the nearest whole number, so the line can sit up to half a unit off
                ' the text. It is drawn at the text's bottom edge (drwBottom = drwTop, so the line
                ' is horizontal).
                drwLeft = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                drwTop = CurrentY + drwLen.Height
                drwRight = drwLeft + drwLen.Width
                drwBottom = drwTop + 0
                .DrawLine(drwPen, drwLeft, drwTop, drwRight, drwBottom)

            End If

            'タイトルの印刷
            prtStr = "可とうボックスカルバート縦方向耐震計算書"

            'マージン計算
            drwLen = .MeasureString(prtStr, drwFont20B)
            '中央配置
            CurrentX = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
            CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 10
            .DrawString(prtStr, drwFont20B, Brushes.Black, CurrentX, CurrentY)

            drwLeft = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
            drwTop = CurrentY + drwLen.Height
            drwRight = drwLeft + drwLen.Width
            drwBottom = drwTop + 0
            .DrawLine(drwPen, drwLeft, drwTop, drwRight, drwBottom)

            '躯体の大きさ
            If Define.P_Size.Kata = 1 Then
                ' When Kata is 1, a single width is printed. Any other value prints two widths as
                ' (Bi1+Bi2). Format "####0" rounds to a whole number with at least one digit, so
                ' 2000.4 prints as "2000" and 0.3 prints as "0".
                prtStr = "・－" _
                        & Format(Define.P_Size.Bi, "####0") _
                        & "×" _
                        & Format(Define.P_Size.Hi, "####0") _
                        & "×" _
                        & Format(Define.P_Size.L, "####0")
            Else
                prtStr = "・－(" _
                        & Format(Define.P_Size.Bi1, "####0") _
                        & "＋" _
                        & Format(Define.P_Size.Bi2, "####0") _
                        & ")×" _
                        & Format(Define.P_Size.Hi, "####0") _
                        & "×" _
                        & Format(Define.P_Size.L, "####0")
            End If

            'マージン計算
            drwLen = .MeasureString(prtStr, drwFont20B)

            '中央配置
            CurrentX = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
            ' The start X of the size string is kept so that the "□" mark can be drawn over its
            ' first character.
            drwCurrentX = CurrentX

            CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 13
            .DrawString(prtStr, drwFont20B, Brushes.Black, CurrentX, CurrentY)

            '盛換マーク
            CurrentX = drwCurrentX
            CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 13
            .DrawString("□", drwFont20B, Brushes.Black, CurrentX, CurrentY)

            ' The measurement is repeated on the size string, not on "□", so the underline spans
            ' the full size text.
            drwLen = .MeasureString(prtStr, drwFont20B)
            drwLeft = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
            drwTop = CurrentY + drwLen.Height
            drwRight = drwLeft + drwLen.Width
            drwBottom = drwTop + 0
            .DrawLine(drwPen, drwLeft, drwTop, drwRight, drwBottom)

            '工事No
            If Define.KoujiNo <> "" Then
                ' Only drawn when a project number is set. Its row at unit 18 otherwise stays
                ' empty.
                prtStr = "No．" & Define.KoujiNo

                'マージン計算
                drwLen = .MeasureString(prtStr, drwFont20B)
                '中央配置
                CurrentX = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 18
                .DrawString(prtStr, drwFont20B, Brushes.Black, CurrentX, CurrentY)

                drwLeft = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                drwTop = CurrentY + drwLen.Height
                drwRight = drwLeft + drwLen.Width
                drwBottom = drwTop + 0
                .DrawLine(drwPen, drwLeft, drwTop, drwRight, drwBottom)

            End If

            ' 車名
            If Define.Syaname <> "" Then

                'マージン計算
                drwLen = .MeasureString(Define.Syaname, drwFont30B)
                '中央配置
                CurrentX = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                ' The vehicle name is printed as stored, in the same 30-point bold font as the
                ' project name.
                CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 23
                .DrawString(Define.Syaname, drwFont30B, Brushes.Black, CurrentX, CurrentY)

                drwLeft = FILOPEN.LMARGIN + (area - FILOPEN.LMARGIN - drwLen.Width) / 2
                drwTop = CurrentY + drwLen.Height
                drwRight = drwLeft + drwLen.Width
                drwBottom = drwTop + 0
                .DrawLine(drwPen, drwLeft, drwTop, drwRight, drwBottom)

            End If

        End With

        ' The pen and brush are created on every call, so they are released here. The Graphics
        ' object is not disposed, because it belongs to drwObj.
        drwPen.Dispose()
        drwBrush.Dispose()

    End Sub

End Module
