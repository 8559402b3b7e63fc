' Prints the opening pages of a box-culvert seismic calculation report, either to the printer or
' to an on-screen graphic. Each routine picks its drawing surface from the imgPrt string and
' writes the fixed text and the design-condition sections with Lprint. It advances the shared
' CurrentY cursor by multiples of Define.Prt.unit between lines, and draws a scaled cross-section
' schematic through EarthLine and Print_Z1. Print_Z1 returns the Y position where text resumes.
' All sizes and options are read from the Define globals, and Print_0P also writes
' Define.S_data.cZ.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports BASDLL
Imports System.Drawing.Printing

Partial Module Print00

#Region "印刷（表紙）"
    ''' <summary>
    ''' Prints the report title, the design conditions, the scaled section sketch, the region and
    ''' ground factors, the seismic method and the joint span, top to bottom. Each line depends on
    ''' CurrentY as left by the step before it.
    ''' </summary>
    Public Sub Print_0P(ByVal imgPrt As String)
        ' ------------------------------------------------------------------
        '   印刷-表紙
        '       imgPrt = "Printer"
        '       imgPrt = "Graphic"
        ' ------------------------------------------------------------------
        Dim sTitle As String
        Dim sKouki As String
        Dim sKozaiType As String
        Dim sKouzouSyubetu As String
        Dim dOneColmRealWidth As Double     '１列の実幅
        Dim fWidth As Double
        Dim cPrtN As Object
        Dim GageH As Double                 '深さのスケール
        Dim YB As Double
        Dim ixd, iyd, ixe, iye As Integer
        Dim pn As System.Drawing.Pen = New System.Drawing.Pen(Brushes.Black)
        Dim sh As SizeF
        sh = New SizeF()

        ' Under Option Compare Text this test ignores case, so any other value, not only
        ' "Graphic", selects g_f.
        If imgPrt = "Printer" Then
            cPrtN = g_p
        Else
            cPrtN = g_f
        End If
        Dim g As Object
        ' Option Strict Off lets Graphics and the later DrawLine/DrawString calls bind late on the
        ' Object.
        g = cPrtN.Graphics
        fWidth = g.VisibleClipBounds.Width

        ' When Kozo is 2 the title and its gap are skipped, and the section numbering below starts
        ' at 3 instead of 1.
        If Define.P_Size.Kozo <> 2 Then
            Lprint(imgPrt, "可とうボックスカルバートの耐震計算書", drwFont18, 3.5)
        End If

        If Define.P_Size.Kozo <> 2 Then
            CurrentY = CurrentY + Define.Prt.unit * 1.2
        End If

        ' Kozo 0 gives PC, 1 gives RC, and any other value gives an empty type name with section
        ' prefix "3".
        If Define.P_Size.Kozo = 0 Then
            sKouzouSyubetu = "ＰＣ"
            sKozaiType = "1"
        ElseIf Define.P_Size.Kozo = 1 Then
            sKouzouSyubetu = "ＲＣ"
            sKozaiType = "1"
        Else
            sKouzouSyubetu = ""
            sKozaiType = "3"
        End If
        Lprint(imgPrt, Space(1) & sKouzouSyubetu & "ボックスカルバートの縦方向の耐震計算は、（社）日本下水道協会発行の「下水", drwFont12, 1.5)
        CurrentY = CurrentY + Define.Prt.unit * 0.6
        Lprint(imgPrt, "道施設の耐震計算例－管路施設編－」に準拠して行う。", drwFont12, 1.5)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, sKozaiType & ".設計条件", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, " " & sKozaiType & "-1 構造物の種類", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        If Define.P_Size.Kata = 1 Then
            sKouki = "１層１連"
        Else
            sKouki = "１層２連"
        End If
        Lprint(imgPrt, sKouki & sKouzouSyubetu & "ボックスカルバート", drwFont12, 3.3)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, " " & sKozaiType & "-2 形状寸法", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8

        '形状寸法の模式図

        '拡大比を求める
        If Define.C_Size.Ho > Define.C_Size.H1 Then
            ' Scale is drawing units per metre: the box height plus cover fits in 10 units, or Ho
            ' alone in 6 units. The width check then caps it so Bo fits in 10 units. Example:
            ' Ho=2, H1=1 gives 10U/3, but Bo=4 would take 13.3U, so the scale becomes 2.5U.
            dOneColmRealWidth = Define.Prt.unit * 10 / (Define.C_Size.Ho + Define.C_Size.H1)
        Else
            dOneColmRealWidth = Define.Prt.unit * 6 / (Define.C_Size.Ho)
        End If
        If Define.C_Size.Bo * dOneColmRealWidth > Define.Prt.unit * 10 Then
            dOneColmRealWidth = Define.Prt.unit * 10 / Define.C_Size.Bo     '幅で拡大比を決定
        End If

        '地表面線
        ixd = LMARGIN + Define.Prt.unit * 2
        iyd = CurrentY
        ixe = ixd + Define.Prt.unit * 15
        iye = iyd
        pn.Width = 1.0F
        g.DrawLine(pn, ixd, iyd, ixe, iye)
        GageH = CurrentY
        '土被り＆深さのスケール
        '土界ライン
        EarthLine(imgPrt, pn, LMARGIN + Define.Prt.unit * 5, GageH, 5)
        ' If the scaled cover plus height is over 10 units, the box top is placed a fixed 4 units
        ' below ground. Otherwise it sits H1 scaled below ground (2.5U in the example above).
        ' Print_Z1 gets the box mid-height and hands back the Y at which printing continues.
        If Define.Prt.unit * 10 < (Define.C_Size.Ho + Define.C_Size.H1) * dOneColmRealWidth Then
            YB = GageH + Define.Prt.unit * 4
        Else
            YB = GageH + (Define.C_Size.H1) * dOneColmRealWidth
        End If
        CurrentY = Print_Z1(imgPrt, pn, LMARGIN + 10 * Define.Prt.unit, YB + (Define.C_Size.Ho / 2 * dOneColmRealWidth), GageH, dOneColmRealWidth, 0)

        Lprint(imgPrt, " " & sKozaiType & "-3 地域・地盤", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        ' For a Tiki outside 0–2, sTitle stays Nothing and prints as nothing, and cZ keeps
        ' whatever value it already had.
        Select Case Define.S_data.Tiki    ' 0:A, 1:B, 2:C
            Case 0
                sTitle = "Ａ"
            Case 1
                sTitle = "Ｂ"
            Case 2
                sTitle = "Ｃ"
        End Select
        ' Stores the region factor into shared data, so later calculations and printouts see the
        ' value chosen here.
        Select Case Define.S_data.Tiki    ' 0:A, 1:B, 2:C
            Case 0
                Define.S_data.cZ = 1.0
            Case 1
                Define.S_data.cZ = 0.85
            Case 2
                Define.S_data.cZ = 0.7
        End Select
        Lprint(imgPrt, "   (1) " & sTitle & "地域とし、地域補正係数 Ｃｚ＝" &
                DataFMTV(Define.S_data.cZ, 2, 4, 5) & "　とする。", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        ' Tg below 0.2 is class I (0.8), from 0.2 up to but not including 0.6 is class II (1.0),
        ' and 0.6 or more is class III (1.2).
        If Define.S_data.Tg < 0.2 Then
            sTitle = "Ⅰ種地盤"
            sKouki = "0.8"
        ElseIf Define.S_data.Tg < 0.6 Then
            sTitle = "Ⅱ種地盤"
            sKouki = "1.0"
        Else
            sTitle = "Ⅲ種地盤"
            sKouki = "1.2"
        End If
        Lprint(imgPrt, "   (2) " & sTitle & "地域とし、地盤補正係数 Ｃ", drwFont12, 1)
        ' The line is redrawn with a subscript G through Lprint2 at a slightly lowered Y. Y is
        ' then restored and X moved on half a unit, so "＝value" follows on the original baseline
        ' at the CurrentX left by Lprint2.
        CurrentY = CurrentY + Define.Prt.unit * 0.1
        Lprint2(imgPrt, "   (2) " & sTitle & "地域とし、地盤補正係数 Ｃ", "G", drwFont12, drwFont9)
        CurrentX = CurrentX + Define.Prt.unit * 0.5
        CurrentY = CurrentY - Define.Prt.unit * 0.1
        g.DrawString("＝" & sKouki & "　とする。", drwFont12, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY + Define.Prt.unit * 0.8

        ' The groundwater depth line appears only for a positive hw.
        If Define.S_data.hw > 0.0# Then
            Lprint(imgPrt, "   (3) 地下水は、地表面から" & DataFMTV(Define.S_data.hw, 3, 6, 5) & "ｍ下とする。", drwFont12, 1)
            CurrentY = CurrentY + Define.Prt.unit * 0.8
        End If

        Lprint(imgPrt, " " & sKozaiType & "-4 地震力の設定方法", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8

        Lprint(imgPrt, "   (1) レベル１地震動：応答変位法", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        ' The level-2 line is added only when LevelFlag is 2.
        If Define.LevelFlag = 2 Then
            Lprint(imgPrt, "   (2) レベル２地震動：応答変位法", drwFont12, 1)
            CurrentY = CurrentY + Define.Prt.unit * 0.8
        End If

        ' The "1-5" prefix is fixed, which matches sKozaiType because this block only runs when
        ' that prefix is "1".
        If Define.P_Size.Kozo <> 2 Then
            Lprint(imgPrt, " 1-5 可とう性継手スパン", drwFont12, 1)
            CurrentY = CurrentY + Define.Prt.unit * 0.8
            Lprint(imgPrt, "   ・可とうボックスカルバートスパン：Ｌs＝ " & DataFMTV(Define.Zai.Tugite, 1, 5, 5) & "ｍ　と仮定して計算を行う。", drwFont12, 1)
        End If
        ' Only the pen is disposed here. The Graphics belongs to g_p or g_f, so just the local
        ' reference is dropped.
        pn.Dispose()
        g = Nothing
    End Sub
    ''' <summary>
    ''' A variant for the IB product type: it skips the report title, inserts a structural-form
    ''' section with the IB 10 or IB 50 label, and moves the type and dimensions to sub-sections 2
    ''' and 3. It ends after the section sketch, without the region, ground or seismic sections.
    ''' </summary>
    Public Sub Print_0_1P_Inro(ByVal imgPrt As String)
        '印刷-表紙
        '    imgPrt = "Printer"
        '    imgPrt = "Graphic"
        Dim sKouki As String
        Dim sKozaiType As String
        Dim sKouzouSyubetu As String
        Dim dOneColmRealWidth As Double     '１列の実幅
        Dim fWidth As Double
        Dim cPrtN As Object
        Dim GageH As Double                 '深さのスケール
        Dim YB As Double
        Dim ixd, iyd, ixe, iye As Integer
        Dim pn As System.Drawing.Pen = New System.Drawing.Pen(Brushes.Black)

        If imgPrt = "Printer" Then
            cPrtN = g_p
        Else
            cPrtN = g_f
        End If
        Dim g As Object
        g = cPrtN.Graphics
        fWidth = g.VisibleClipBounds.Width


        If Define.P_Size.Kozo = 0 Then
            sKouzouSyubetu = "ＰＣ"
            sKozaiType = "1"
        ElseIf Define.P_Size.Kozo = 1 Then
            sKouzouSyubetu = "ＲＣ"
            sKozaiType = "1"
        Else
            sKouzouSyubetu = ""
            sKozaiType = "3"
        End If
        Lprint(imgPrt, Space(1) & sKouzouSyubetu & "ボックスカルバートの縦方向の耐震計算は、（社）日本下水道協会発行の「下水", drwFont12, 1.5)
        CurrentY = CurrentY + Define.Prt.unit * 0.6
        Lprint(imgPrt, "道施設の耐震計算例－管路施設編－」に準拠して行う。", drwFont12, 1.5)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, sKozaiType & ".設計条件", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, " " & sKozaiType & "-1 構造形式", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        Lprint(imgPrt, "ＩＢボックスカルバート", drwFont12, 3.3)
        ' Any TugiteType other than 2 is labelled type 10.
        If Define.TugiteType <> 2 Then
            sKouki = "１０"
        Else
            sKouki = "５０"
        End If
        CurrentY = CurrentY + Define.Prt.unit * 0.6
        Lprint(imgPrt, "ＩＢ" & sKouki & "タイプ", drwFont12, 3.3)
        ' Gaps of 1.5 units around the structure lines leave room for the two-line labels.
        CurrentY = CurrentY + Define.Prt.unit * 1.5
        Lprint(imgPrt, " " & sKozaiType & "-2 構造物の種類", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8
        If Define.P_Size.Kata = 1 Then
            sKouki = "１層１連"
        Else
            sKouki = "１層２連"
        End If
        Lprint(imgPrt, sKouki & sKouzouSyubetu & "ボックスカルバート", drwFont12, 3.3)
        CurrentY = CurrentY + Define.Prt.unit * 1.5
        Lprint(imgPrt, " " & sKozaiType & "-3 形状寸法", drwFont12, 1)
        CurrentY = CurrentY + Define.Prt.unit * 0.8

        '形状寸法の模式図

        '拡大比を求める
        If Define.C_Size.Ho > Define.C_Size.H1 Then
            dOneColmRealWidth = Define.Prt.unit * 10 / (Define.C_Size.Ho + Define.C_Size.H1)
        Else
            dOneColmRealWidth = Define.Prt.unit * 6 / (Define.C_Size.Ho)
        End If
        If Define.C_Size.Bo * dOneColmRealWidth > Define.Prt.unit * 10 Then
            dOneColmRealWidth = Define.Prt.unit * 10 / Define.C_Size.Bo     '幅で拡大比を決定
        End If

        '地表面線
        ixd = LMARGIN + Define.Prt.unit * 2
        iyd = CurrentY
        ixe = ixd + Define.Prt.unit * 15
        iye = iyd + 0
        pn.Width = 1.0F
        g.DrawLine(pn, ixd, iyd, ixe, iye)
        GageH = CurrentY
        '土被り＆深さのスケール
        '土界ライン
        EarthLine(imgPrt, pn, LMARGIN + Define.Prt.unit * 5, GageH, 5)
        If Define.Prt.unit * 10 < (Define.C_Size.Ho + Define.C_Size.H1) * dOneColmRealWidth Then
            YB = GageH + Define.Prt.unit * 4
        Else
            YB = GageH + (Define.C_Size.H1) * dOneColmRealWidth
        End If
        ' Print_Z1's return value becomes CurrentY, so any caller continuing on this page starts
        ' below the sketch.
        CurrentY = Print_Z1(imgPrt, pn, LMARGIN + 10 * Define.Prt.unit, YB + (Define.C_Size.Ho / 2 * dOneColmRealWidth), GageH, dOneColmRealWidth, 0)

        pn.Dispose()
        g = Nothing
    End Sub
#End Region
End Module
