Option Compare Text

Partial Module basPrintPC

    '---------------------------------------------------------------------
    ' 　機能：　1．設計条件
    '---------------------------------------------------------------------
    Private Sub PrintReport01(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim Posit(4) As points          '外形の座標
        Dim sngUnit As Single           '描画倍率

        SetReportProgress(bw, "「1－1 構造物の種類」")
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        SetTextToBookmark("S0101_ShapeType", "1層" & IIf(P_Size.Kata = 1, "1連", "2連"))

        SetReportProgress(bw, "「1－2 形状寸法」")
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        With objDoc.PageSetup
            .Application.ActiveWindow.View.ShowFieldCodes = False
            ' The outline is centred on the page, its top at 150, at the largest scale that keeps
            ' it within 200 wide and 150 high: Bo 3.0 and Ho 2.0 give 66.7 points per metre.
            If C_Size.Bo > 0 And C_Size.Ho > 0 Then sngUnit = System.Math.Min(200 / C_Size.Bo, 150 / C_Size.Ho)
            Posit(0).X = .PageWidth / 2 - C_Size.Bo / 2 * sngUnit
            Posit(0).Y = 150
            Posit(1).X = Posit(0).X + C_Size.Bo * sngUnit
            Posit(1).Y = Posit(0).Y
            Posit(2).X = Posit(1).X
            Posit(2).Y = Posit(1).Y + C_Size.Ho * sngUnit
            Posit(3).X = Posit(0).X
            Posit(3).Y = Posit(2).Y
            Posit(4) = Posit(0)
            DrawBoxculvert("S0102_Image", Posit, sngUnit)
            .Application.ActiveWindow.View.ShowFieldCodes = True
        End With
        SetTextToBookmark("S0102_Bo", FormatNumber(C_Size.Bo, "#,##0.000"))
        SetTextToBookmark("S0102_Ho", FormatNumber(C_Size.Ho, "#,##0.000"))
        SetTextToBookmark("S0102_Hi", FormatNumber(C_Size.Hi, "#,##0.000"))
        SetTextToBookmark("S0102_T1", FormatNumber(C_Size.T1, "#,##0.000"))
        SetTextToBookmark("S0102_T2", FormatNumber(C_Size.T2, "#,##0.000"))
        SetTextToBookmark("S0102_T3", FormatNumber(C_Size.T3, "#,##0.000"))
        SetTextToBookmark("S0102_C", FormatNumber(C_Size.C, "#,##0.000"))
        SetTextToBookmark("S0102_H1", FormatNumber(C_Size.H1, "#,##0.000"))
        ' Two openings are Bi1 and Bi2 wide with the middle wall T4 between them, and T5 is the
        ' right wall.
        If P_Size.Kata = 1 Then
            SetTextToBookmark("S0102_Bi", FormatNumber(C_Size.Bi, "#,##0.000"))
        Else
            SetTextToBookmark("S0102_Bi1", FormatNumber(C_Size.Bi1, "#,##0.000"))
            SetTextToBookmark("S0102_Bi2", FormatNumber(C_Size.Bi2, "#,##0.000"))
            SetTextToBookmark("S0102_T4", FormatNumber(C_Size.T4, "#,##0.000"))
            SetTextToBookmark("S0102_T5", FormatNumber(C_Size.T5, "#,##0.000"))
        End If

        SetReportProgress(bw, "「1－3 地域・地盤」")
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' cZ is written back into the shared data, as the printed report does, because section
        ' 11 reads it. A Tiki outside 0 to 2 leaves cZ as it was and the class empty.
        Select Case S_data.Tiki
            Case 0
                S_data.cZ = 1.0
            Case 1
                S_data.cZ = 0.85
            Case 2
                S_data.cZ = 0.7
        End Select
        SetTextToBookmark("S0103_AreaType", Choose(S_data.Tiki + 1, "Ａ", "Ｂ", "Ｃ"))
        SetTextToBookmark("S0103_AreaConst", FormatNumber(S_data.cZ, "#,##0.00"))
        ' A boundary value goes to the softer class: Tg 0.2 is Ⅱ and Tg 0.6 is Ⅲ.
        If S_data.Tg < 0.2 Then
            SetTextToBookmark("S0103_JibanType", "Ⅰ")
            SetTextToBookmark("S0103_JibanConst", "0.8")
        ElseIf S_data.Tg < 0.6 Then
            SetTextToBookmark("S0103_JibanType", "Ⅱ")
            SetTextToBookmark("S0103_JibanConst", "1.0")
        Else
            SetTextToBookmark("S0103_JibanType", "Ⅲ")
            SetTextToBookmark("S0103_JibanConst", "1.2")
        End If
        ' A groundwater depth hw of zero or less is not printed, and its line is emptied.
        If S_data.hw > 0 Then
            SetTextToBookmark("S0103_Hw", FormatNumber(S_data.hw, "#,##0.000"))
        Else
            SetTextToBookmark("S0103_Groundwater", "")
        End If

        SetReportProgress(bw, "「1－5 可とう性継手スパン」")
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        SetTextToBookmark("S0105_Ls", FormatNumber(Zai.Tugite, "#,##0.0"))

    End Sub

End Module
