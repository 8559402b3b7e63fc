' Prints one page section of a pipe calculation report: the joint-dimension drawing, the region
' and ground conditions, the seismic method and, for concrete pipe, the flexible joint span.
' Output goes to either the printer or the file graphics surface, chosen by imgPrt. Each line is
' placed through the shared CurrentX/CurrentY position, which is advanced after every Lprint or
' DrawString, so the order of the steps is the order on the page. The routine also writes the
' region coefficient cZ back into Define.S_data as a side effect. Option Compare Text makes the
' imgPrt = "Printer" test case-insensitive.
Option Compare Text
Imports System.Drawing.Printing

Partial Module Print00


#Region "集計表の印刷"
    '----------------------------------------------------------------------------------------
    '   イメージの表示
    '----------------------------------------------------------------------------------------
    Sub Print_0_2P_Inro(ByVal imgPrt As String)

        Dim worg As String
        Dim STR1 As String
        Dim STR2 As String
        Dim STR3 As String

        ' Declared as Object, so the .Graphics calls below are resolved at run time against
        ' whichever of g_p or g_f is chosen.
        Dim prtPort As Object
        Dim PrtWidth As Double
        Dim OpCode() As String = New String(21) {}
        Dim ss() As Double = New Double(2) {}
        Dim mrk() As Double = New Double(21) {}
        Dim fname As String
        Dim imgx As Image
        Dim SF As SizeF

        fname = ""
        '-------------------------------------------------------------------------------------------------
        ' 共通仕様（サイズ用下地シート）
        '-------------------------------------------------------------------------------------------------
        If imgPrt = "Printer" Then
            prtPort = g_p
        Else
            prtPort = g_f
        End If

        With prtPort.Graphics

            PrtWidth = .VisibleClipBounds.Width
            ' Only concrete pipe restarts the vertical position at the top margin; ductile iron
            ' pipe (Kozo = 2) continues from wherever CurrentY already stands.
            If Define.P_Size.Kozo <> 2 Then     'ヒューム管・鉄筋コンクリート管
                CurrentY = FILOPEN.TMARGIN + Define.Prt.unit * 1.5
            End If
            ' STR3 is the chapter number for the headings: PC and RC pipe give "1-4", "1-5" and so
            ' on, while ductile iron gives "3-4".
            If Define.P_Size.Kozo = 0 Then
                worg = "ＰＣ"
                STR3 = "1"
            ElseIf Define.P_Size.Kozo = 1 Then
                worg = "ＲＣ"
                STR3 = "1"
            Else
                worg = ""       'ダクタイル鋳鉄管
                STR3 = "3"
            End If

            Lprint(imgPrt, " " & STR3 & "-4 継手寸法", drwFont12, 1)
            CurrentY += Define.Prt.unit * 0.6

            ' TugiteType 0 to 2 selects the joint bitmap; any other value leaves fname empty, so
            ' the path ends at the IMG folder.
            Select Case Define.TugiteType
                Case 0
                    fname = "Tugite60-40.bmp"
                Case 1
                    fname = "Tugite60-60.bmp"
                Case 2
                    fname = "Tugite125-125.bmp"
            End Select

            imgx = ImageFromFile(My.Application.Info.DirectoryPath & "\template" & "\IMG\" & fname)
            ' The image is drawn at x = 80, and its pixel height moves CurrentY down. It is
            ' disposed right after drawing so the file is released.
            .DrawImage(imgx, 80, CurrentY)
            CurrentY += imgx.Height
            imgx.Dispose()

            CurrentY += Define.Prt.unit * 0.8

            Lprint(imgPrt, " " & STR3 & "-5 地域・地盤", drwFont12, 1)
            CurrentY += Define.Prt.unit * 0.8

            'TiKi
            Select Case Define.S_data.Tiki
                Case 0
                    worg = "Ａ"
                Case 1
                    worg = "Ｂ"
                Case 2
                    worg = "Ｃ"
            End Select

            ' This both chooses the printed coefficient and stores it: region A gives 1.0, B gives
            ' 0.85 and C gives 0.70.
            Select Case Define.S_data.Tiki

                Case 0
                    Define.S_data.cZ = 1.0
                Case 1
                    Define.S_data.cZ = 0.85
                Case 2

                    Define.S_data.cZ = 0.7
            End Select

            Lprint(imgPrt, "   (1) " & worg & "地域とし、地域補正係数 Ｃｚ＝" & DataFMTV(Define.S_data.cZ, 2, 4, 5) & "　とする。", drwFont12, 1)
            CurrentY += Define.Prt.unit * 0.8

            '地盤の種類
            If Define.S_data.Tg < 0.2 Then
                STR1 = "Ⅰ種地盤"
                STR2 = "0.8"
            ElseIf Define.S_data.Tg < 0.6 Then
                STR1 = "Ⅱ種地盤"
                STR2 = "1.0"
            Else
                STR1 = "Ⅲ種地盤"
                STR2 = "1.2"
            End If

            Lprint(imgPrt, "   (2) " & STR1 & "地域とし、地盤補正係数 Ｃ", drwFont12, 1)
            'X軸の現在位置を取得
            SF = .MeasureString("   (2) " & STR1 & "地域とし、地盤補正係数 Ｃ", drwFont12)

            'Ｇの表示位置をセット

            worg = "G"
            CurrentX += SF.Width
            ' G is drawn in a smaller font 0.1 unit lower to look like a subscript. Y is then
            ' restored and X moved half a unit on, so the "＝" text continues on the baseline.
            CurrentY += Define.Prt.unit * 0.1
            .DrawString(worg, drwFont9, Brushes.Black, CurrentX, CurrentY)
            CurrentX += Define.Prt.unit * 0.5
            CurrentY -= Define.Prt.unit * 0.1

            .DrawString("＝" & STR2 & "　とする。", drwFont12, Brushes.Black, CurrentX, CurrentY)

            CurrentY += Define.Prt.unit * 0.8

            ' The groundwater item (3) is printed only for a positive depth; zero or a negative
            ' value omits it.
            If Define.S_data.hw > 0.0 Then
                Lprint(imgPrt, "   (3) 地下水は、地表面から" & DataFMTV(Define.S_data.hw, 3, 6, 5) & "ｍ下とする。", drwFont12, 1)
                CurrentY += Define.Prt.unit * 0.8
            End If

            Lprint(imgPrt, " " & STR3 & "-6 地震力の設定方法", drwFont12, 1)
            CurrentY += Define.Prt.unit * 0.8

            Lprint(imgPrt, "   (1) レベル１地震動：応答変位法", drwFont12, 1)
            CurrentY += Define.Prt.unit * 0.8

            ' The level-2 item is printed only when LevelFlag is 2; other values list level 1
            ' alone.
            If Define.LevelFlag = 2 Then
                Lprint(imgPrt, "   (2) レベル２地震動：応答変位法", drwFont12, 1)
                CurrentY += Define.Prt.unit * 0.8
            End If

            ' Concrete pipe only, so the fixed "1-7" matches STR3.
            If Define.P_Size.Kozo <> 2 Then
                Lprint(imgPrt, " 1-7 可とう性継手スパン", drwFont12, 1)
                CurrentY += Define.Prt.unit * 0.8
                Lprint(imgPrt, "   ・可とうボックスカルバートスパン：Ｌs＝ " & DataFMTV(Define.Zai.Tugite, 1, 5, 5) & "ｍ　と仮定して計算を行う。", drwFont12, 1)
            End If

        End With

    End Sub
#End Region

End Module
