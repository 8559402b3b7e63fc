' Fills the bookmarks of report chapter 8, the axial displacement check (8-1) and the bending
' displacement check (8-2), with formatted values read from the shared result structures
' Jisin_Renamed, Keisu, T_data, Zai, Gosei, S_data and C_Size. PrintReport08 runs inside a
' BackgroundWorker: before each section it posts a progress caption through SetReportProgress,
' then stops with e.Cancel set if cancellation is pending. The first result set, Jisin_Renamed(0),
' is always written; the second, Jisin_Renamed(1), only when LevelFlag is 2. Apart from simple
' unit scaling it computes nothing, so the values it reads must already be filled.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module basPrintPC
    '********************************************************************************
    '　印刷処理プロシージャ
    '--------------------------------------------------------------------------------
    '　機能：印刷を行なう
    '　引数：bw    : バックグラウンド処理
    '　　　　e     : 処理イベント引数
    '　戻値：なし
    '********************************************************************************
    Private Sub PrintReport08(ByRef bw As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)

        ' The caption is posted before the cancel test, so it is shown even when the run stops
        ' here; a cancel at this point leaves every chapter 8 bookmark unfilled.
        SetReportProgress(bw, "「8－1 軸方向変位に対する検討」")
        ' Cancellation is only polled at section boundaries, so a request made while a section's
        ' bookmarks are being written takes effect at the next boundary, or not at all after 8-2
        ' starts.
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' Formula operands use two-section Format patterns: the second section is for negatives,
        ' so -0.5 prints as "(-0.5000)" rather than "-0.5000". The result of each formula goes
        ' through FormatNumber instead.
        SetTextToBookmark("S0801_Uo01", Format(Keisu.α11(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0801_Uo02", Format(Jisin_Renamed(0).Ua, "0.000;(-0.000)"))
        SetTextToBookmark("S0801_Uo03", FormatNumber(Jisin_Renamed(0).Uo, "#,##0.000"))
        SetTextToBookmark("S0801_Ua01", Format(T_data.Uh(0), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0801_Ua02", FormatNumber(Jisin_Renamed(0).Ua, "#,##0.000"))
        ' Each Keisu array is indexed by N_out of the result set, so the same N_out selects α11,
        ' β1, Ca and the section 8-2 coefficients for one case.
        SetTextToBookmark("S0801_α101", Format(Keisu.γ1, "0.000;(-0.000)"))
        SetTextToBookmark("S0801_α102", Format(Keisu.β1(Jisin_Renamed(0).N_out), "0.000;(-0.000)"))
        SetTextToBookmark("S0801_α103", FormatNumber(Keisu.α11(Jisin_Renamed(0).N_out), "#,##0.0000"))
        SetTextToBookmark("S0801_β101", Format(S_data.K1, "0;(-0)"))
        ' The two factors together scale Ec by 10^-4, so an Ec of 2000000 prints as "200.00".
        SetTextToBookmark("S0801_β102", Format(Zai.Ec * 1000 * 10 ^ -7, "0.00;(-0.00)"))
        SetTextToBookmark("S0801_β103", Format(Gosei.A(Jisin_Renamed(0).N_out), "0.000000;(-0.000000)"))
        SetTextToBookmark("S0801_β104", Format(Zai.Tugite, "0.00;(-0.00)"))
        SetTextToBookmark("S0801_β105", FormatNumber(Keisu.β1(Jisin_Renamed(0).N_out), "#,##0.000"))
        SetTextToBookmark("S0801_γ101", Format(Zai.Tugite, "0.00;(-0.00)"))
        SetTextToBookmark("S0801_γ102", Format(T_data.L_dash, "0.0;(-0.0)"))
        SetTextToBookmark("S0801_γ103", FormatNumber(Keisu.γ1, "#,##0.000"))
        SetTextToBookmark("S0801_CA01", FormatNumber(Keisu.Ca(Jisin_Renamed(0).N_out), "#,##0.000"))
        SetTextToBookmark("S0801_U101", Format(Jisin_Renamed(0).Uo, "0.000;(-0.000)"))
        SetTextToBookmark("S0801_U102", Format(Keisu.Ca(Jisin_Renamed(0).N_out), "0.000;(-0.000)"))
        SetTextToBookmark("S0801_U103", Format(Jisin_Renamed(0).U, "0.0000;(-0.00000)"))
        ' U is shown scaled by 1000 next to the allowable value Zai.Ua(0), so a U of 0.0123 prints
        ' as 12.3.
        SetTextToBookmark("S0801_U104", FormatNumber(Jisin_Renamed(0).U * 1000, "#,##0.0"))
        ' U_Out = 1 selects ≧ and the exceeds-allowable sentence below; any other value, including
        ' 0, selects ＜ and the within-allowance sentence.
        SetTextToBookmark("S0801_MathMark01", IIf(Jisin_Renamed(0).U_Out = 1, "≧", "＜"))
        SetTextToBookmark("S0801_Ua03", FormatNumber(Zai.Ua(0), "#,##0"))
        ' The symbol and the verdict text share one condition, so the sentence always agrees with
        ' the symbol.
        SetTextToBookmark("S0801_Kekka01", IIf(Jisin_Renamed(0).U_Out = 1, "許容値をオーバーしている。", "安全である。"))

        ' The second result set mirrors the block above line for line, using index 1 for
        ' Jisin_Renamed, T_data.Uh and Zai.Ua and bookmarks numbered from 04 or 02.
        If LevelFlag = 2 Then
            ' Bookmarks that exist only for the second set stay unfilled when LevelFlag is not 2.
            SetTextToBookmark("S0801_Uo04", Format(Keisu.α11(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0801_Uo05", Format(Jisin_Renamed(1).Ua, "0.000;(-0.000)"))
            SetTextToBookmark("S0801_Uo06", FormatNumber(Jisin_Renamed(1).Uo, "#,##0.000"))
            SetTextToBookmark("S0801_Ua04", Format(T_data.Uh(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0801_Ua05", FormatNumber(Jisin_Renamed(1).Ua, "#,##0.000"))
            SetTextToBookmark("S0801_α104", Format(Keisu.γ1, "0.000;(-0.000)"))
            SetTextToBookmark("S0801_α105", Format(Keisu.β1(Jisin_Renamed(1).N_out), "0.000;(-0.000)"))
            SetTextToBookmark("S0801_α106", FormatNumber(Keisu.α11(Jisin_Renamed(1).N_out), "#,##0.0000"))
            SetTextToBookmark("S0801_β106", Format(S_data.K1, "0;(-0)"))
            SetTextToBookmark("S0801_β107", Format(Zai.Ec * 1000 * 10 ^ -7, "0.00;(-0.00)"))
            SetTextToBookmark("S0801_β108", Format(Gosei.A(Jisin_Renamed(1).N_out), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0801_β109", Format(Zai.Tugite, "0.00;(-0.00)"))
            SetTextToBookmark("S0801_β110", FormatNumber(Keisu.β1(Jisin_Renamed(1).N_out), "#,##0.000"))
            SetTextToBookmark("S0801_γ104", Format(Zai.Tugite, "0.00;(-0.00)"))
            SetTextToBookmark("S0801_γ105", Format(T_data.L_dash, "0.0;(-0.0)"))
            SetTextToBookmark("S0801_γ106", FormatNumber(Keisu.γ1, "#,##0.000"))
            SetTextToBookmark("S0801_CA02", FormatNumber(Keisu.Ca(Jisin_Renamed(1).N_out), "#,##0.000"))
            SetTextToBookmark("S0801_U201", Format(Jisin_Renamed(1).Uo, "0.000;(-0.000)"))
            SetTextToBookmark("S0801_U202", Format(Keisu.Ca(Jisin_Renamed(1).N_out), "0.000;(-0.000)"))
            SetTextToBookmark("S0801_U203", Format(Jisin_Renamed(1).U, "0.0000;(-0.00000)"))
            SetTextToBookmark("S0801_U204", FormatNumber(Jisin_Renamed(1).U * 1000, "#,##0.0"))
            SetTextToBookmark("S0801_MathMark02", IIf(Jisin_Renamed(1).U_Out = 1, "≧", "＜"))
            SetTextToBookmark("S0801_Ua06", FormatNumber(Zai.Ua(1), "#,##0"))
            SetTextToBookmark("S0801_Kekka02", IIf(Jisin_Renamed(1).U_Out = 1, "許容値をオーバーしている。", "安全である。"))
        End If
        ' Same cancel pattern as section 8-1; a cancel here keeps the 8-1 values already written
        ' and leaves 8-2 empty.
        SetReportProgress(bw, "「8－2 曲げ変位に対する検討」")
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        ' Index 0 of Vo, T_o, T_a, T and UT_Out holds the horizontal check, paired with α2, Uh(0),
        ' Crh and width Bo; index 1 further down holds the vertical check.
        SetTextToBookmark("S0802_θo01", Format(Jisin_Renamed(0).Vo(0), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_θo02", Format(T_data.L, "0.0;(-0.0)"))
        SetTextToBookmark("S0802_θo03", FormatNumber(Jisin_Renamed(0).T_o(0), "#,##0.00000"))
        SetTextToBookmark("S0802_Vo01", Format(Keisu.α2(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_Vo02", Format(T_data.Uh(0), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_Vo03", FormatNumber(Jisin_Renamed(0).Vo(0), "#,##0.0000"))
        SetTextToBookmark("S0802_Crh01", FormatNumber(Keisu.Crh(Jisin_Renamed(0).N_out), "#,##0.000"))
        ' Zai.Ua is scaled by 0.001 here, unlike in section 8-1 where it is printed as is, so a Ua
        ' of 50 prints as 0.050.
        SetTextToBookmark("S0802_θa01", Format(Zai.Ua(0) * 0.001, "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θa02", Format(C_Size.Bo, "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θa03", FormatNumber(Jisin_Renamed(0).T_a(0), "#,##0.00000"))
        SetTextToBookmark("S0802_θ01", Format(Jisin_Renamed(0).T_o(0), "0.00000;(-0.00000)"))
        SetTextToBookmark("S0802_θ02", Format(Keisu.Crh(Jisin_Renamed(0).N_out), "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θ03", FormatNumber(Jisin_Renamed(0).T(0), "#,##0.00000"))
        ' UT_Out(0) drives the symbol and the verdict separately for each direction, so the
        ' horizontal and vertical checks can disagree.
        SetTextToBookmark("S0802_MathMark01", IIf(Jisin_Renamed(0).UT_Out(0) = 1, "≧", "＜"))
        SetTextToBookmark("S0802_θa04", FormatNumber(Jisin_Renamed(0).T_a(0), "#,##0.00000"))
        SetTextToBookmark("S0802_Kekka01", IIf(Jisin_Renamed(0).UT_Out(0) = 1, "許容値をオーバーしている。", "安全である。"))
        ' Second-set horizontal check; its bookmarks continue at θo07, θa09 and MathMark03 because
        ' the first set's vertical check uses θo04 to θo06, θa05 to θa08 and MathMark02.
        If LevelFlag = 2 Then
            SetTextToBookmark("S0802_θo07", Format(Jisin_Renamed(1).Vo(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_θo08", Format(T_data.L, "0.0;(-0.0)"))
            SetTextToBookmark("S0802_θo09", FormatNumber(Jisin_Renamed(1).T_o(0), "#,##0.00000"))
            SetTextToBookmark("S0802_Vo07", Format(Keisu.α2(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_Vo08", Format(T_data.Uh(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_Vo09", FormatNumber(Jisin_Renamed(1).Vo(0), "#,##0.0000"))
            SetTextToBookmark("S0802_Crh02", FormatNumber(Keisu.Crh(Jisin_Renamed(1).N_out), "#,##0.000"))
            SetTextToBookmark("S0802_θa09", Format(Zai.Ua(1) * 0.001, "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θa10", Format(C_Size.Bo, "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θa11", FormatNumber(Jisin_Renamed(1).T_a(0), "#,##0.00000"))
            SetTextToBookmark("S0802_θ07", Format(Jisin_Renamed(1).T_o(0), "0.00000;(-0.00000)"))
            SetTextToBookmark("S0802_θ08", Format(Keisu.Crh(Jisin_Renamed(1).N_out), "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θ09", FormatNumber(Jisin_Renamed(1).T(0), "#,##0.00000"))
            SetTextToBookmark("S0802_MathMark03", IIf(Jisin_Renamed(1).UT_Out(0) = 1, "≧", "＜"))
            SetTextToBookmark("S0802_θa12", FormatNumber(Jisin_Renamed(1).T_a(0), "#,##0.00000"))
            SetTextToBookmark("S0802_Kekka03", IIf(Jisin_Renamed(1).UT_Out(0) = 1, "許容値をオーバーしている。", "安全である。"))
        End If
        ' Vertical check for the first set: index 1 of each array, paired with α3, T_data.Uv(0),
        ' Crv and height Ho in place of α2, Uh, Crh and Bo.
        SetTextToBookmark("S0802_θo04", Format(Jisin_Renamed(0).Vo(1), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_θo05", Format(T_data.L, "0.0;(-0.0)"))
        SetTextToBookmark("S0802_θo06", FormatNumber(Jisin_Renamed(0).T_o(1), "#,##0.00000"))
        ' Uv is indexed by the result set (0 here, 1 in the block below) while α3 is indexed by
        ' that set's N_out, the same split as Uh and α2 above.
        SetTextToBookmark("S0802_Vo04", Format(Keisu.α3(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_Vo05", Format(T_data.Uv(0), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0802_Vo06", FormatNumber(Jisin_Renamed(0).Vo(1), "#,##0.0000"))
        SetTextToBookmark("S0802_Crv01", FormatNumber(Keisu.Crv(Jisin_Renamed(0).N_out), "#,##0.000"))
        SetTextToBookmark("S0802_θa05", Format(Zai.Ua(0) * 0.001, "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θa06", Format(C_Size.Ho, "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θa07", FormatNumber(Jisin_Renamed(0).T_a(1), "#,##0.00000"))
        SetTextToBookmark("S0802_θ04", Format(Jisin_Renamed(0).T_o(1), "0.00000;(-0.00000)"))
        SetTextToBookmark("S0802_θ05", Format(Keisu.Crv(Jisin_Renamed(0).N_out), "0.000;(-0.000)"))
        SetTextToBookmark("S0802_θ06", FormatNumber(Jisin_Renamed(0).T(1), "#,##0.00000"))
        SetTextToBookmark("S0802_MathMark02", IIf(Jisin_Renamed(0).UT_Out(1) = 1, "≧", "＜"))
        SetTextToBookmark("S0802_θa08", FormatNumber(Jisin_Renamed(0).T_a(1), "#,##0.00000"))
        SetTextToBookmark("S0802_Kekka02", IIf(Jisin_Renamed(0).UT_Out(1) = 1, "許容値をオーバーしている。", "安全である。"))
        ' Second-set vertical check; it is written last, so its bookmarks are numbered after every
        ' other 8-2 bookmark.
        If LevelFlag = 2 Then
            SetTextToBookmark("S0802_θo10", Format(Jisin_Renamed(1).Vo(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_θo11", Format(T_data.L, "0.0;(-0.0)"))
            SetTextToBookmark("S0802_θo12", FormatNumber(Jisin_Renamed(1).T_o(1), "#,##0.00000"))
            SetTextToBookmark("S0802_Vo10", Format(Keisu.α3(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_Vo11", Format(T_data.Uv(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0802_Vo12", FormatNumber(Jisin_Renamed(1).Vo(1), "#,##0.0000"))
            SetTextToBookmark("S0802_Crv02", FormatNumber(Keisu.Crv(Jisin_Renamed(1).N_out), "#,##0.000"))
            SetTextToBookmark("S0802_θa13", Format(Zai.Ua(1) * 0.001, "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θa14", Format(C_Size.Ho, "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θa15", FormatNumber(Jisin_Renamed(1).T_a(1), "#,##0.00000"))
            SetTextToBookmark("S0802_θ10", Format(Jisin_Renamed(1).T_o(1), "0.00000;(-0.00000)"))
            SetTextToBookmark("S0802_θ11", Format(Keisu.Crv(Jisin_Renamed(1).N_out), "0.000;(-0.000)"))
            SetTextToBookmark("S0802_θ12", FormatNumber(Jisin_Renamed(1).T(1), "#,##0.00000"))
            SetTextToBookmark("S0802_MathMark04", IIf(Jisin_Renamed(1).UT_Out(1) = 1, "≧", "＜"))
            SetTextToBookmark("S0802_θa16", FormatNumber(Jisin_Renamed(1).T_a(1), "#,##0.00000"))
            ' Kekka04 ends the chapter; no cancel check follows, so the caller sees cancellation
            ' only at the two section boundaries.
            SetTextToBookmark("S0802_Kekka04", IIf(Jisin_Renamed(1).UT_Out(1) = 1, "許容値をオーバーしている。", "安全である。"))
        End If

    End Sub

End Module
