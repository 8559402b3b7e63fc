' Builds section 4 of a Word report in three steps, run in order inside one BackgroundWorker call.
' The first draws a fixed-layout longitudinal sketch of the flexible joint. The second draws a
' scaled cross-section of the box culvert showing where the longitudinal PC steel sits. The third
' writes formatted PC steel properties into template bookmarks. Before each step the routine
' reports its title as progress and, if cancellation is pending, sets e.Cancel and leaves, so no
' later step runs. Values come from module-level records (C_Size, Zai, S_data, SpS, PCXY_data,
' PC_def) that must already be filled; Option Compare Text makes the InStr checks use text
' comparison.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft
Imports VB = Microsoft.VisualBasic

Partial Module basPrintPC

#Region "継手計算書作成（PC-n継手構造）"
    '----------------------------------------------------------------------
    ' 機能      : 計算書作成処理
    '----------------------------------------------------------------------
    Private Sub PrintReport04(ByRef bw As System.ComponentModel.BackgroundWorker, _
                             ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' Holds the five corners of the step-two culvert outline: 0 top-left, 1 top-right, 2
        ' bottom-right, 3 bottom-left, and 4 back at 0 to close it. The later tick and label code
        ' works from corners 2 and 3.
        Dim DWGxy() As points
        ReDim DWGxy(4)
        Dim gObj() As Object
        ' Every shape drawn in a step is added here, then copied into gObj when that step ends.
        Dim gCol As New Collection
        ' Step-two drawing scale in points per metre. It starts at 0 and is set only by the fit
        ' search.
        Dim New_Page As Single
        ' stf is the frame of the step-one sketch. st is reused for the position and size of every
        ' text box and marker that follows.
        Dim stf As p_TextBox2
        Dim st As p_TextBox
        Dim Title As String

        ' Scratch values. In step one they are the first piece-boundary x and the boundary
        ' spacing. In step two they are the left, right and bottom extents of the drawing, tested
        ' against the page margins.
        Dim LPoint(2) As Single
        Dim xy() As points
        Dim v(0) As String
        Dim i As Short
        Dim j As Short
        ' GN counts the lines of the coordinate text block being built. SN keeps the line count of
        ' the blocks above it.
        Dim GN As Integer
        Dim SN As Integer

        '------------------------------------
        ' ４　　たて断面図の記入
        '------------------------------------
        Title = "「4－1 可とう性継手」"
        ' The same progress report and cancellation check opens each of the three steps. Leaving
        ' here means nothing has been drawn yet.
        Call SetReportProgress(bw, Title)
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If

        '表示設定
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False

        ' The frame is 440 points wide and centred on the page, running from y 135 to 380, so its
        ' mid-height is 135 + 245/2 = 257.5. Every step-one coordinate is an offset from Left, Top
        ' or that mid-height (called mid below).
        With stf
            ' 用紙の縦断面一杯の表示に拡大
            .Left = (objDoc.PageSetup.PageWidth / 2) - 220
            .right = (objDoc.PageSetup.PageWidth / 2) + 220
            .Top = 135
            .bottom = 380

            ' 外枠
            ReDim xy(1)
            ' The top frame line carries a surface mark placed 30 points in from the left edge.
            xy(0).X = .Left
            xy(0).Y = .Top
            xy(1).X = .right
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = .Left + (30 * 1)
            xy(0).Y = (.Top)
            Call gCol.Add(DrawSurfaceMark("S0401_Image", xy(0)))

            '上の子線（寸法線）    
            xy(0).X = .Left
            ' Five horizontals are drawn about mid. The solid lines at mid±40 reach Left+352, the
            ' dashed lines at mid±30 reach Left+308, and the alternate-dash line on mid reaches
            ' Left+396. The different lengths leave room for the dimension columns at Left+347 and
            ' Left+391 and for their labels at Left+352 and Left+396.
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X + (352)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = .Left
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 30
            xy(1).X = xy(0).X + (308)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))
            '下の子線（寸法線）
            xy(0).X = .Left
            xy(0).Y = .Top + (.bottom - .Top) / 2
            xy(1).X = xy(0).X + (396)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.ALT_SHORT_DASH_LINE))
            xy(0).X = .Left
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 30
            xy(1).X = xy(0).X + (308)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))
            xy(0).X = .Left
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 40
            xy(1).X = xy(0).X + (352)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))

            '下線(GL)
            xy(0).X = .Left
            ' The bottom frame line also gets a surface mark. The 耐震計算上の基盤面 label is later placed
            ' just above it.
            xy(0).Y = .bottom
            xy(1).X = .right
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = .Left + (30 * 1)
            xy(0).Y = (.bottom)
            Call gCol.Add(DrawSurfaceMark("S0401_Image", xy(0)))

            '外枠・寸法線・可とう性継手高さ
            xy(0).X = .Left + 5
            ' Four dashed verticals span mid-40 to mid+40, a pair near each end of the 308-wide
            ' body: Left+5 and +15, and Left+293 and +303.
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 + 40
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))
            xy(0).X = .Left + 15
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 + 40
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))
            xy(0).X = .Left + 308 - 15
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 + 40
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))

            xy(0).X = .Left + 308 - 5
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 + 40
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SHORT_DASH_LINE))

            '４．５　たて断面図

            ReDim xy(4)
            ' Draws four closed 8 × 4 rectangles, each as a five-point polyline that returns to
            ' its start. The left pair starts at Left+20 and the right pair at Left+280
            ' (308-20-8). Each sits 3 points inside the solid line at mid-40 or mid+40. Their
            ' inner edges, Left+28 and Left+280, mark where the Lp dimension starts and ends.
            xy(0).X = .Left + 20
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40 + 3
            xy(1).X = xy(0).X + (8)
            xy(1).Y = xy(0).Y
            xy(2).X = xy(1).X
            xy(2).Y = xy(1).Y + 4
            xy(3).X = xy(2).X - (8)
            xy(3).Y = xy(2).Y
            xy(4).X = xy(0).X
            xy(4).Y = xy(0).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))
            xy(0).X = .Left + 20
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 40 - 3 - 4
            xy(1).X = xy(0).X + (8)
            xy(1).Y = xy(0).Y
            xy(2).X = xy(1).X
            xy(2).Y = xy(1).Y + 4
            xy(3).X = xy(2).X - (8)
            xy(3).Y = xy(2).Y
            xy(4).X = xy(0).X
            xy(4).Y = xy(0).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))

            xy(0).X = .Left + 308 - 20 - 8
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40 + 3
            xy(1).X = xy(0).X + (8)
            xy(1).Y = xy(0).Y
            xy(2).X = xy(1).X
            xy(2).Y = xy(1).Y + 4
            xy(3).X = xy(2).X - (8)
            xy(3).Y = xy(2).Y
            xy(4).X = xy(0).X
            xy(4).Y = xy(0).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))
            xy(0).X = .Left + 308 - 20 - 8
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 40 - 3 - 4
            xy(1).X = xy(0).X + (8)
            xy(1).Y = xy(0).Y
            xy(2).X = xy(1).X
            xy(2).Y = xy(1).Y + 4
            xy(3).X = xy(2).X - (8)
            xy(3).Y = xy(2).Y
            xy(4).X = xy(0).X
            xy(4).Y = xy(0).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))

            ReDim xy(1)
            '２５０・ピース長区切り（縦）
            LPoint(0) = .Left + IIf(Zai.Kata = 1, 33, 10)
            LPoint(1) = (308 - IIf(Zai.Kata = 1, 20, 66)) / 6
            For i = 0 To 6
                xy(0).X = LPoint(0) + LPoint(1) * i
                xy(0).Y = (.Top + (.bottom - .Top) / 2 - 40)
                xy(1).X = xy(0).X
                xy(1).Y = (.Top + (.bottom - .Top) / 2 + 40)
                Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            Next

            ' Extension lines at Left+28 and Left+280 run from Top+35 down to mid-45. They bound
            ' the Lp dimension drawn at Top+40 after this block.
            xy(0).X = .Left + 20 + 8
            xy(0).Y = .Top + 35
            xy(1).X = xy(0).X
            xy(1).Y = (.Top + (.bottom - .Top) / 2 - 40 - 5)
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = .Left + 280
            xy(0).Y = .Top + 35
            xy(1).X = xy(0).X
            xy(1).Y = (.Top + (.bottom - .Top) / 2 - 40 - 5)
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))

            '引出線：縦断面図
            ReDim xy(2)
            ' Two leaders. The first runs from (Left+10, mid-5) up 50 and right 30, then 70 along,
            ' and carries the 可とう性継手 label. The second runs from (Left+90, mid) up 55 and right
            ' 30, then 140 along, and carries the centroid-line label. Each label is set 18 points
            ' above its leader's horizontal run, at mid-73.
            xy(0).X = .Left + 10
            xy(0).Y = (.Top + (.bottom - .Top) / 2 - 5)
            xy(1).X = xy(0).X + (30)
            xy(1).Y = xy(0).Y - (50)
            xy(2).X = xy(1).X + (70)
            xy(2).Y = xy(1).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))
            xy(0).X = .Left + 10 + 30 + 50
            xy(0).Y = .Top + (.bottom - .Top) / 2
            xy(1).X = xy(0).X + (30)
            xy(1).Y = xy(0).Y - (55)
            xy(2).X = xy(1).X + (140)
            xy(2).Y = xy(1).Y
            Call gCol.Add(SetDrawLine("S0401_Image", xy))

            ReDim xy(1)
            ' Extension lines at Left+10 and Left+298 run from mid+45 to mid+105. They bound the
            ' joint-spacing dimension drawn at mid+100.
            xy(0).X = .Left + 10
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 40 + 5
            xy(1).X = xy(0).X
            xy(1).Y = xy(0).Y + (60)
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = .Left + 298
            xy(0).Y = .Top + (.bottom - .Top) / 2 + 40 + 5
            xy(1).X = xy(0).X
            xy(1).Y = xy(0).Y + (60)
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))

            '寸法・高さ
            '２５０・ピース長区切り（縦）
            LPoint(0) = .Left + IIf(Zai.Kata = 1, 33, 10)
            LPoint(1) = (308 - IIf(Zai.Kata = 1, 20, 66)) / 6
            ' Short extension lines at boundaries 1 and 2 run from mid+45 to mid+70. They bound
            ' the single piece-length dimension drawn at mid+65.
            xy(0).X = LPoint(0) + LPoint(1) * 1
            xy(0).Y = (.Top + (.bottom - .Top) / 2 + 40 + 5)
            xy(1).X = xy(0).X
            xy(1).Y = xy(0).Y + 25
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))
            xy(0).X = LPoint(0) + LPoint(1) * 2
            xy(0).Y = (.Top + (.bottom - .Top) / 2 + 40 + 5)
            xy(1).X = xy(0).X
            xy(1).Y = xy(0).Y + 25
            Call gCol.Add(SetDrawLine2("S0401_Image", xy, eLineStyle.SOLID_LINE))

            ' Right-hand dimension columns. Left+347 runs from Top to mid-40 (cover H1) and from
            ' mid-40 to mid+40 (total height Ho). Left+391 runs from Top to mid (centroid Z).
            ' right-5 spans the whole frame (depth h). Each label is placed at a matching x in the
            ' text-box block.
            xy(0).X = .Left + 352 - 5
            xy(0).Y = .Top
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 - 40
            Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
            xy(0).X = .Left + 352 - 5
            xy(0).Y = .Top + (.bottom - .Top) / 2 - 40
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2 + 40
            Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
            xy(0).X = .Left + 396 - 5
            xy(0).Y = .Top
            xy(1).X = xy(0).X
            xy(1).Y = .Top + (.bottom - .Top) / 2
            Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
            xy(0).X = .right - 5
            xy(0).Y = .Top
            xy(1).X = xy(0).X
            xy(1).Y = .bottom
            Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
        End With

        ' 寸法線等
        xy(0).X = stf.Left + 20 + 8
        xy(0).Y = stf.Top + 40
        xy(1).X = stf.Left + 280
        xy(1).Y = xy(0).Y
        Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
        '２５０・ピース長区切り（縦）
        LPoint(0) = stf.Left + IIf(Zai.Kata = 1, 33, 10)
        LPoint(1) = (308 - IIf(Zai.Kata = 1, 20, 66)) / 6
        xy(0).X = LPoint(0) + LPoint(1) * 1
        ' y here is mid + 65, the level where the piece-boundary extension lines end less 5.
        xy(0).Y = (stf.Top + (stf.bottom - stf.Top) / 2 + 40 + 5 + 25 - 5)
        xy(1).X = xy(0).X + LPoint(1)
        xy(1).Y = xy(0).Y
        Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))
        xy(0).X = stf.Left + 10
        ' y here is mid + 100, 5 points above the bottom of the joint-spacing extension lines.
        xy(0).Y = stf.Top + (stf.bottom - stf.Top) / 2 + 40 + 60
        xy(1).X = stf.Left + 298
        xy(1).Y = xy(0).Y
        Call gCol.Add(SetDrawLine3("S0401_Image", xy, 0))

        'テキストボックス
        With st
            ' st keeps its previous values between calls, so Left, Top, Width and Height are all
            ' reset before each text box.
            .Left = stf.Left + 40
            .Top = stf.Top - (30 - 12)
            .Width = 60
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "ＧＬ", "Left"))

            .Left = stf.right - 40 - 40
            .Top = stf.Top - (30 - 12)
            .Width = 60
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "地表面", "Right"))

            .Left = stf.Left + (352)
            ' Centres the 36-high cover label in the gap between Top and mid-40: (122.5 - 40 -
            ' 36)/2 = 23.25 points below Top.
            .Top = stf.Top + ((stf.bottom - stf.Top) / 2 - 40 - 36) / 2
            .Width = 60
            .Height = 36
            Call gCol.Add(SetTextBox("S0401_Image", st, "土被り" & vbCrLf & FormatNumber(C_Size.H1, "#,##0.000") & " m", "Left"))

            .Left = stf.Left + (352)
            .Top = stf.Top + (stf.bottom - stf.Top) / 2 + 2
            .Width = 60
            .Height = 36
            Call gCol.Add(SetTextBox("S0401_Image", st, "躯体全高" & vbCrLf & FormatNumber(C_Size.Ho, "#,##0.000") & " m", "Left"))

            .Left = stf.Left + (396)
            ' Centres the centroid label between Top and mid: (122.5 - 36)/2 = 43.25 points below
            ' Top.
            .Top = stf.Top + ((stf.bottom - stf.Top) / 2 - 36) / 2
            .Width = 60
            .Height = 36
            Call gCol.Add(SetTextBox("S0401_Image", st, "躯体重心" & vbCrLf & FormatNumber(S_data.Z, "#,##0.000") & " m", "Left"))
            '2006-02-17
            .Left = stf.right - 10 - 120
            ' Places the depth label three quarters of the way down the frame (Top + 183.75),
            ' right-aligned and ending 10 points inside the right edge.
            .Top = stf.Top + (stf.bottom - stf.Top) * 3 / 4
            .Width = 120
            .Height = 36
            Call gCol.Add(SetTextBox("S0401_Image", st, "基盤面までの深さ" & vbCrLf & FormatNumber(S_data.h, "#,##0.00") & " m", "Right"))

            ' The box starts 60 left of the page centre and is 140 wide, so its centre is 10 right
            ' of the page centre. Its bottom rests on the frame's bottom line.
            .Left = (objDoc.PageSetup.PageWidth / 2) - 60
            .Top = stf.bottom - 18
            .Width = 140
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "耐震計算上の基盤面", "Center"))

            'ＰＣ鋼材の緊張長さ
            v(0) = IIf(Zai.Kata = 1, "Ｂ･(ｎc－2)＋(\f(Ｂ,2)－ｂ)", "Ｂ･(ｎc－2)＋(Ｂ－ｂ)") & " = " & FormatNumber(PC_def.LLp, "#,##0.00") & " m"
            .Left = stf.Left + 20 + 8 + (-24)
            .Top = (stf.Top + 40) - (((IIf(Zai.Kata = 1, 2, 1)) * 18))
            .Width = 300
            .Height = ((IIf(Zai.Kata = 1, 2, 1)) * 18)
            Call gCol.Add(SetFieldToTextBox("S0401_Image", st, "eq ＰＣ鋼材の緊張長さ Ｌp = " & v(0), "Left"))

            'ピース長（選択中）の可とう性継手
            '可とう性継手
            .Left = stf.Left + 10 + 30
            .Top = (stf.Top + (stf.bottom - stf.Top) / 2 - 5 - 50 - 18)
            .Width = 80
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "可とう性継手", "Left"))
            'ボックスカルバートの重心線
            .Left = stf.Left + 10 + 30 + (50) + 30
            .Top = (stf.Top + (stf.bottom - stf.Top) / 2 - 55 - 18)
            .Width = 150
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "ボックスカルバートの重心線", "Left"))
            '２５０・ピース長区切り（縦）
            LPoint(0) = stf.Left + IIf(Zai.Kata = 1, 33, 10)
            LPoint(1) = (308 - IIf(Zai.Kata = 1, 20, 66)) / 6
            ' Centres the 60-wide box over the span between boundaries 1 and 2. With Kata = 1 the
            ' spacing is 48, so (48-60)/2 = -6 and the box overhangs 6 points on each side. The
            ' box top is at mid+47.
            .Left = LPoint(0) + LPoint(1) + ((LPoint(1) - 60) / 2)
            .Top = stf.Top + (stf.bottom - stf.Top) / 2 + 40 + 5 + 25 - 5 - 18
            .Width = 60
            .Height = 36
            Call gCol.Add(SetTextBox("S0401_Image", st, "ピース長" & vbCrLf & FormatNumber(C_Size.L, "#,##0.00") & " m", "Center"))

            '継手間隔 Ｌs = 3.0 m　ｎc = 11 個
            v(0) = "継手間隔 Ｌs = " & FormatNumber(Zai.Tugite, "#,##0.00") & " m　ｎｃ = " & (IIf(Zai.Kata = 1, FormatNumber(Zai.Nc - 2, "#,##0") & " + 2 = ", "")) & FormatNumber(Zai.Nc, "#,##0") & " 個"
            .Left = stf.Left + 34
            .Top = stf.Top + (stf.bottom - stf.Top) / 2 + 40 + 60 - 18
            .Width = 260
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, v(0), "Center"))

            .Left = stf.Left + 170
            .Top = stf.bottom + 5
            .Width = 100
            .Height = 18
            Call gCol.Add(SetTextBox("S0401_Image", st, "図4－1 縦断図", "Center"))
        End With

        'グループ化
        ReDim gObj(gCol.Count - 1)
        For i = 0 To UBound(gObj)
            gObj(i) = gCol.Item(i + 1)
        Next
        ' Field codes are shown again once the sketch is complete; step two hides them first.
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True

        '------------------------------------
        ' ５　　縦締めＰＣ鋼材の記入
        '------------------------------------
        Title = "「4－2 縦締めＰＣ鋼材」"
        Call SetReportProgress(bw, Title)
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        '表示設定
        With objDoc.PageSetup
            .Application.ActiveWindow.View.ShowFieldCodes = False
            '図面集合の初期化
            gCol = New Collection

            ' The fit search runs only when both Bo and Ho are positive. Otherwise New_Page stays
            ' 0, and the outline collapses to a point at (page centre, 200).
            If C_Size.Bo > 0 And C_Size.Ho > 0 Then
                '縦断面図の高さを取得
                Do While Not (LPoint(0) <= .LeftMargin _
                          Or LPoint(1) >= .PageWidth - .RightMargin _
                          Or LPoint(2) >= .PageHeight - .BottomMargin)
                    ' Coarse pass: the scale grows by 10 until any extent reaches a margin. The
                    ' left extent allows 100 for the origin leader and label. The right extent
                    ' adds 5, then 20 per Y tick, then 20 more. The bottom extent adds 5, then 20
                    ' per X tick, then 64 for the text below.
                    New_Page = New_Page + 10
                    LPoint(0) = (objDoc.PageSetup.PageWidth / 2) - ((C_Size.Bo / 2) * New_Page) - 100
                    LPoint(1) = (objDoc.PageSetup.PageWidth / 2) + ((C_Size.Bo / 2) * New_Page) + 5 + (SpS(1).Pc_Cnt * 20) + 20
                    LPoint(2) = 200 + C_Size.Ho * New_Page + 5 + SpS(0).Pc_Cnt * 20 + 54 + 10
                Loop
                ' Steps back to the last coarse scale that fitted; for example, if 30 fits and 40
                ' does not, this gives 30.
                New_Page = New_Page - 10
                ' Extents are recomputed at the backed-off scale so the fine loop starts from a
                ' fitting state. The loop then steps by 1 and backs off 1: if 34 is the first
                ' scale that fails, the result is 33.
                LPoint(0) = (objDoc.PageSetup.PageWidth / 2) - ((C_Size.Bo / 2) * New_Page) - 100
                LPoint(1) = (objDoc.PageSetup.PageWidth / 2) + ((C_Size.Bo / 2) * New_Page) + 5 + (SpS(1).Pc_Cnt * 20) + 20
                LPoint(2) = 200 + C_Size.Ho * New_Page + 5 + SpS(0).Pc_Cnt * 20 + 54 + 10

                '0.1mまで戻して確認
                Do While Not (LPoint(0) <= .LeftMargin _
                          Or LPoint(1) >= .PageWidth - .RightMargin _
                          Or LPoint(2) >= .PageHeight - .BottomMargin)
                    New_Page = New_Page + 1
                    LPoint(0) = (objDoc.PageSetup.PageWidth / 2) - ((C_Size.Bo / 2) * New_Page) - 100
                    LPoint(1) = (objDoc.PageSetup.PageWidth / 2) + ((C_Size.Bo / 2) * New_Page) + 5 + (SpS(1).Pc_Cnt * 20) + 20
                    LPoint(2) = 200 + C_Size.Ho * New_Page + 5 + SpS(0).Pc_Cnt * 20 + 54 + 10
                Loop
                New_Page = New_Page - 1
            End If

            '---- 縦断面
            ReDim xy(1)

            '外枠
            DWGxy(0).X = (objDoc.PageSetup.PageWidth / 2) - ((C_Size.Bo / 2) * New_Page)
            ' The outline top is fixed at y 200 and centred horizontally, sized Bo × Ho metres at
            ' the found scale. DrawBoxculvert also receives the scale.
            DWGxy(0).Y = 200
            DWGxy(1).X = DWGxy(0).X + (C_Size.Bo * New_Page)
            DWGxy(1).Y = DWGxy(0).Y
            DWGxy(2).X = DWGxy(1).X
            DWGxy(2).Y = DWGxy(1).Y + (C_Size.Ho * New_Page)
            DWGxy(3).X = DWGxy(2).X - (C_Size.Bo * New_Page)
            DWGxy(3).Y = DWGxy(2).Y
            DWGxy(4).X = DWGxy(0).X
            DWGxy(4).Y = DWGxy(0).Y
            Call gCol.Add(DrawBoxculvert("S0402_Image", DWGxy, New_Page))

            '--縦筋・帯筋
            '縦筋
            xy(0).X = DWGxy(2).X + 5
            xy(0).Y = DWGxy(2).Y
            xy(1).X = xy(0).X + (SpS(1).Pc_Cnt * 20)
            xy(1).Y = xy(0).Y
            Call gCol.Add(SetDrawLine2("S0402_Image", xy, eLineStyle.SOLID_LINE))
            For i = 0 To SpS(1).Pc_Cnt - 1
                xy(0).X = DWGxy(2).X + 5
                xy(0).Y = DWGxy(2).Y - SpS(1).D(i) * New_Page
                xy(1).X = xy(0).X + ((i + 1) * 20)
                xy(1).Y = xy(0).Y
                Call gCol.Add(SetDrawLine2("S0402_Image", xy, eLineStyle.SOLID_LINE))
            Next

            '帯筋
            xy(0).X = DWGxy(3).X
            xy(0).Y = DWGxy(3).Y + 5
            xy(1).X = xy(0).X
            xy(1).Y = xy(0).Y + (SpS(0).Pc_Cnt * 20)
            Call gCol.Add(SetDrawLine2("S0402_Image", xy, eLineStyle.SOLID_LINE))
            For i = 0 To SpS(0).Pc_Cnt - 1
                xy(0).X = DWGxy(3).X + (SpS(0).D(i) * New_Page)
                xy(0).Y = DWGxy(3).Y + 5
                xy(1).X = xy(0).X
                xy(1).Y = xy(0).Y + ((i + 1) * 20)
                Call gCol.Add(SetDrawLine2("S0402_Image", xy, eLineStyle.SOLID_LINE))
            Next

            '--寸法
            '引出線
            ReDim xy(2)
            ' The leader starts at the origin (bottom-left corner), goes 20 left and 30 up, then
            ' runs 80 further left. The 原点 label sits just above its end.
            xy(0).X = DWGxy(3).X
            xy(0).Y = (DWGxy(3).Y)
            xy(1).X = xy(0).X - (20)
            xy(1).Y = xy(0).Y - (30)
            xy(2).X = xy(1).X - (80)
            xy(2).Y = xy(1).Y
            Call gCol.Add(SetDrawLine("S0402_Image", xy))

            '寸法線
            ReDim xy(1)
            ' Each Y dimension runs up from the bottom edge by D(i)*scale, in the same column as
            ' the end of its tick. Each X dimension below runs right from the left edge on the
            ' level of its tick's end. Every dimension is therefore measured from the bottom-left
            ' origin.
            For i = 0 To SpS(1).Pc_Cnt - 1
                xy(0).X = DWGxy(2).X + 10 + (i * 20)
                xy(0).Y = (DWGxy(2).Y)
                xy(1).X = xy(0).X
                xy(1).Y = (xy(0).Y) - (SpS(1).D(i) * New_Page)
                Call gCol.Add(SetDrawLine3("S0402_Image", xy, 0))
            Next

            For i = 0 To SpS(0).Pc_Cnt - 1
                xy(0).X = DWGxy(3).X
                xy(0).Y = DWGxy(3).Y + ((i + 1) * 20)
                xy(1).X = xy(0).X + (SpS(0).D(i) * New_Page)
                xy(1).Y = xy(0).Y
                Call gCol.Add(SetDrawLine3("S0402_Image", xy, 0))
            Next

            '2005-04-08 追加
            'PC鋼棒配筋ダミー
            For i = 0 To Ydata_Cnt - 1
                ' Draws a 3 × 3 marker for each steel bar. PCXY_data(i).D(0) is the row's height
                ' above the bottom, and D(1) to D(X_Cnt) are positions along that row, all in
                ' metres from the origin. The -1.5 offsets centre the marker on the point.
                For j = 1 To PCXY_data(i).X_Cnt
                    st.Left = DWGxy(3).X + (PCXY_data(i).D(j) * New_Page) - 1.5
                    st.Top = DWGxy(3).Y - (PCXY_data(i).D(0) * New_Page) - 1.5
                    st.Width = 3

                    st.Height = 3
                    Call gCol.Add(SetDrawShape("S0402_Image", st))
                Next
            Next

            'XY座標
            For i = 0 To SpS(1).Pc_Cnt - 1
                ' Centres each 18-high Y label on the midpoint of its dimension line: top = bottom
                ' - D*scale/2 - 9. Each label starts 5 points right of its line.
                st.Left = DWGxy(2).X + 15 + (i * 20)
                st.Top = (DWGxy(2).Y - (SpS(1).D(i) * New_Page - 18) / 2 - 18)
                st.Width = 40
                st.Height = 18
                Call gCol.Add(SetTextBox("S0402_Image", st, "Y" & (i + 1), "Left"))
            Next
            For i = 0 To SpS(0).Pc_Cnt - 1
                ' Each X label sits 18 points above its dimension line, with its 40-wide box
                ' starting 10 points left of the line's midpoint.
                st.Left = DWGxy(3).X + ((SpS(0).D(i) * New_Page - 20) / 2)
                st.Top = (DWGxy(3).Y + ((i + 1) * 20) - 18)
                st.Width = 40
                st.Height = 18
                Call gCol.Add(SetTextBox("S0402_Image", st, "X" & (i + 1), "Center"))
            Next

            '位置単位
            st.Left = (DWGxy(0).X - (80))
            st.Top = (DWGxy(0).Y)
            st.Width = 80
            st.Height = 18
            Call gCol.Add(SetTextBox("S0402_Image", st, "位置単位：m", "Center"))

            '原点指示
            st.Left = (DWGxy(3).X - (100))
            st.Top = (DWGxy(3).Y - (30) - (18))
            st.Width = 80
            st.Height = 18
            Call gCol.Add(SetTextBox("S0402_Image", st, "原点 X=0,Y=0", "Center"))

            'テキスト欄
            GN = 1
            SN = 1

            ' Values are joined with full-width spaces, and a new line starts before each entry
            ' whose index is a multiple of 5. For example, Pc_Cnt = 12 breaks before X6 and X11,
            ' so GN ends at 3 and the box is 54 high.
            v(0) = "X1=" & FormatNumber(SpS(0).D(0), "#,##0.000") & "m"
            For i = 1 To SpS(0).Pc_Cnt - 1
                If i = (5 * GN) Then
                    v(0) = v(0) & vbCrLf & "X" & i + 1 & "=" & FormatNumber(SpS(0).D(i), "#,##0.000") & "m"
                    GN = GN + 1
                Else
                    v(0) = v(0) & "　X" & i + 1 & "=" & FormatNumber(SpS(0).D(i), "#,##0.000") & "m"
                End If
            Next

            st.Left = (objDoc.PageSetup.PageWidth - 325) / 2
            ' The block starts 10 points below the end of the longest X tick: bottom + 10 +
            ' Pc_Cnt*20.
            st.Top = DWGxy(3).Y + 10 + (SpS(0).Pc_Cnt * 20)
            st.Width = 390
            st.Height = 18 * GN
            Call gCol.Add(SetTextBox("S0402_Image", st, v(0), "Left"))

            '-- Y -- 
            SN = GN
            GN = 1
            v(0) = "Y1=" & FormatNumber(SpS(1).D(0), "#,##0.000") & "m"
            For i = 1 To SpS(1).Pc_Cnt - 1
                If i = (5 * GN) Then
                    v(0) = v(0) & vbCrLf & "Y" & i + 1 & "=" & FormatNumber(SpS(1).D(i), "#,##0.000") & "m"
                    GN = GN + 1
                Else
                    v(0) = v(0) & "　Y" & i + 1 & "=" & FormatNumber(SpS(1).D(i), "#,##0.000") & "m"
                End If
            Next

            st.Left = st.Left
            st.Top = DWGxy(3).Y + 10 + (SpS(0).Pc_Cnt * 20) + (18 * SN)
            st.Width = 390
            st.Height = 18 * GN
            Call gCol.Add(SetTextBox("S0402_Image", st, v(0), "Left"))
            ' After adding the Y lines, SN holds the total line count, so the caption lands below
            ' both blocks.
            SN = SN + GN
            st.Left = (objDoc.PageSetup.PageWidth - 150) / 2
            st.Top = DWGxy(3).Y + 15 + (SpS(0).Pc_Cnt * 20) + (SN * 18)
            st.Width = 150
            st.Height = 18
            Call gCol.Add(SetTextBox("S0402_Image", st, "図4－2 縦締めＰＣ鋼材配置", "Center"))

            ' As in step one, the shapes are copied into a zero-based array before field codes are
            ' shown again.
            ReDim gObj(gCol.Count - 1)
            For i = 0 To UBound(gObj)
                gObj(i) = gCol.Item(i + 1)
            Next
            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True
        End With

        '------------------------------------
        ' ６　　ＰＣ鋼材諸元
        '------------------------------------
        Title = "「4－3 ＰＣ鋼材諸元」"
        Call SetReportProgress(bw, Title)
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If

        '3.PC定着工法(表A-2より)   

        Call SetTextToBookmark("S0403_PC01", PC_def.PCSYU & Space(1) & PC_def.Biko & " φ" & FormatNumber(PC_def.Kei, "#,##0.0") & "mm")
        Call SetTextToBookmark("S0403_σpu01", FormatNumber(PC_def.Spu, "#,##0"))
        Call SetTextToBookmark("S0403_σpy01", FormatNumber(PC_def.Spy, "#,##0"))
        Call SetTextToBookmark("S0403_σpia01", FormatNumber(PC_def.Spia, "#,##0"))
        Call SetTextToBookmark("S0403_σpta01", FormatNumber(PC_def.Spta, "#,##0"))
        Call SetTextToBookmark("S0403_σpea01", FormatNumber(PC_def.Spea, "#,##0"))

        Call SetTextToBookmark("S0403_Ap01", FormatNumber(PC_def.AP, "#,##0.00"))
        '6.PC鋼材の緊張力   
        Call SetTextToBookmark("S0403_σpi01", FormatNumber(PC_def.Spi, "#,##0"))
        Call SetTextToBookmark("S0403_Pi01", FormatNumber(PC_def.Spi_d, "#,##0.00"))
        '7.PC鋼材引張応力度
        Call SetTextToBookmark("S0403_σpt01", FormatNumber(PC_def.Spt, "#,##0"))

        '8.PC鋼材緊張端のリラクゼーション  
        Call SetTextToBookmark("S0403_σpe01", FormatNumber(PC_def.Spe, "#,##0"))
        Call SetTextToBookmark("S0403_Pe01", FormatNumber(PC_def.Spe_d, "#,##0.00"))

        '　①緊張材を定着してから、緊張材を2段に分けて緊張作業を行う場合  
        'ＰＣ鋼材の緊張力   
        Call SetTextToBookmark("S0403_Pi02", FormatNumber(PC_def.Spi_d, "#,##0.00"))
        Call SetTextToBookmark("S0403_σpi02", FormatNumber(PC_def.Spi, "#,##0"))
        '　②緊張材の伸びから求める  
        Call SetTextToBookmark("S0403_L01", FormatNumber(PC_def.Lp, "#,##0.00"))
        ' λ index 0 is used when the steel type name contains 丸棒, otherwise index 1. The same
        ' choice is repeated for the two later λ bookmarks.
        Call SetTextToBookmark("S0403_λ01", FormatNumber(PC_def.λ(IIf(InStr(PC_def.PCSYU, "丸棒") <> 0, 0, 1)), "#,##0.000"))
        Call SetTextToBookmark("S0403_L02", FormatNumber(PC_def.Lp, "#,##0.00"))
        'ＰＣ鋼材引張応力度の計算 
        Call SetTextToBookmark("S0403_σpt02", Format(PC_def.Spi, "0;(-0)"))
        Call SetTextToBookmark("S0403_σpt03", Format(PC_def.λ(IIf(InStr(PC_def.PCSYU, "丸棒") <> 0, 0, 1)), "0.000;(-0.000)"))
        Call SetTextToBookmark("S0403_σpt04", Format(PC_def.Lp, "0.00;(-0.00)"))
        Call SetTextToBookmark("S0403_σpt05", FormatNumber(PC_def.Spt, "#,##0"))

        '　リラクゼーション率
        Call SetTextToBookmark("S0403_η01", FormatNumber(PC_def.Eta, "#,##0.000"))
        'ＰＣ鋼材緊張端のリラクゼーション 
        Call SetTextToBookmark("S0403_σpe02", Format(PC_def.Spt, "0;(-0)"))
        Call SetTextToBookmark("S0403_σpe03", Format(PC_def.Eta, "0.000;(-0.000)"))
        Call SetTextToBookmark("S0403_σpe04", Format(PC_def.Spe, "0;(-0)"))
        ' Kan is trimmed of leading and trailing spaces before it is inserted.
        Call SetTextToBookmark("S0403_Piece01", Trim(PC_def.Kan))
        Call SetTextToBookmark("S0403_Piece02", Trim(PC_def.Kan))
        Call SetTextToBookmark("S0403_L03", FormatNumber(PC_def.Lp, "#,##0.00"))
        'ＰＣ鋼材諸元検討表  
        Call SetTextToBookmark("S0403_R_φ", FormatNumber(PC_def.Kei, "#,##0.0"))
        Call SetTextToBookmark("S0403_R_Np", FormatNumber(PC_def.Np, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpu", FormatNumber(PC_def.Spu, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpy", FormatNumber(PC_def.Spy, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpia", FormatNumber(PC_def.Spia, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpta", FormatNumber(PC_def.Spta, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpea", FormatNumber(PC_def.Spea, "#,##0"))
        Call SetTextToBookmark("S0403_R_Ap", FormatNumber(PC_def.AP, "#,##0.00"))
        Call SetTextToBookmark("S0403_R_Pi", FormatNumber(PC_def.Spi_d, "#,##0.00"))
        Call SetTextToBookmark("S0403_R_σpi", FormatNumber(PC_def.Spi, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpt", FormatNumber(PC_def.Spt, "#,##0"))
        Call SetTextToBookmark("S0403_R_σpe´", FormatNumber(PC_def.Spe_d, "#,##0.00"))
        Call SetTextToBookmark("S0403_R_σpe", FormatNumber(PC_def.Spe, "#,##0"))
        Call SetTextToBookmark("S0403_R_Lp", FormatNumber(PC_def.Lp, "#,##0"))
        Call SetTextToBookmark("S0403_R_λ", FormatNumber(PC_def.λ(IIf(InStr(PC_def.PCSYU, "丸棒") <> 0, 0, 1)), "#,##0.000"))
        Call SetTextToBookmark("S0403_R_η", FormatNumber(PC_def.Eta, "#,##0.000"))

    End Sub
#End Region

End Module
