' Fills the bookmarks of report section 7 with formatted values that earlier code has left in
' module-level data (Jisin_Renamed, Keisu, Gosei, Zai, T_data, C_Size, SpS and PC_def).
' PrintReport07 runs on a BackgroundWorker in three stages, 7-1, 7-2 and 7-3. Each stage is
' announced through SetReportProgress and guarded by a cancellation check, so a cancel skips all
' later stages while bookmarks already written stay filled. Every stage writes the
' Jisin_Renamed(0) case and, only when LevelFlag is 2, a second case from Jisin_Renamed(1) into
' higher-numbered bookmarks. In 7-2 and 7-3 the horizontal check uses C_Size.Bo and SpS(0), and
' the vertical check uses C_Size.Ho and SpS(1).
Option Compare Text
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports 可とう拡販用.basPrintRoutines
Imports System

Imports System.ComponentModel

Partial Module basPrintPC
    ''' <summary>
    ''' Only writes text and stores nothing back, so the Jisin_Renamed fields and their N_out
    ''' indices must be set before this runs. e.Cancel is set at whichever checkpoint first sees
    ''' CancellationPending, and nothing after that point executes.
    ''' </summary>
    Private Sub PrintReport07(ByRef bw As BackgroundWorker, ByVal e As DoWorkEventArgs)
        'ＣＵＬＩＣシートの処理（地震時の検討）-2008/06/30

        'レポートの進捗状況を更新する-2007/11/22
        SetReportProgress(bw, "「7－1 地震時曲げモーメントの計算」")

        'ユーザーが処理をキャンセルした場合
        If bw.CancellationPending = True Then
            ' Cancelling at this first checkpoint means no section 7 bookmark is written at all.
            e.Cancel = True
        Else
            '７．地震時の検討（PC）
            '
            '桁橋の７．に該当
            Call SetTextToBookmark("S0701_Mh01", VB.Format(Keisu.α2(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
            ' The pattern is chosen per value. When N_out is 0 the coefficient keeps four
            ' decimals; otherwise it keeps one, so 12.34 prints as 12.3.
            Call SetTextToBookmark("S0701_Mh02", VB.Format(Keisu.Cx2(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)")))
            ' Ec * 1000 * 0.0000001 scales Ec by 1/10000 for display, so an Ec of 310000 gives
            ' 31.00. The same expression is repeated in every block, so any change of scale must
            ' be made in each copy.
            Call SetTextToBookmark("S0701_Mh03", VB.Format(Zai.Ec * 1000 * 0.0000001, "0.00;(-0.00)"))
            Call SetTextToBookmark("S0701_Mh04", VB.Format(Gosei.IH(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
            Call SetTextToBookmark("S0701_Mh05", VB.Format(T_data.L, "0.0;(-0.0)"))
            Call SetTextToBookmark("S0701_Mh06", VB.Format(T_data.Uh(0), "0.0000;(-0.0000)"))
            ' This is the result of the formula whose inputs fill Mh01–Mh06. It goes through
            ' FormatNumber with a thousands pattern, while the inputs use VB.Format.
            Call SetTextToBookmark("S0701_Mh07", FormatNumber(Jisin_Renamed(0).Mh, "#,##0.000"))

            ' Vertical counterpart of the Mh lines: α3, Cx3, IV and Uv replace α2, Cx2, IH and Uh,
            ' with the same Ec and span L.
            Call SetTextToBookmark("S0701_Mv01", VB.Format(Keisu.α3(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
            Call SetTextToBookmark("S0701_Mv02", VB.Format(Keisu.Cx3(Jisin_Renamed(0).N_out), IIf(Jisin_Renamed(0).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)")))
            Call SetTextToBookmark("S0701_Mv03", VB.Format(Zai.Ec * 1000 * 0.0000001, "0.00;(-0.00)"))
            Call SetTextToBookmark("S0701_Mv04", VB.Format(Gosei.IV(Jisin_Renamed(0).N_out), "0.0000;(-0.0000)"))
            Call SetTextToBookmark("S0701_Mv05", VB.Format(T_data.L, "0.0;(-0.0)"))
            Call SetTextToBookmark("S0701_Mv06", VB.Format(T_data.Uv(0), "0.0000;(-0.0000)"))
            Call SetTextToBookmark("S0701_Mv07", FormatNumber(Jisin_Renamed(0).Mv, "#,##0.000"))

            ' Mh appears again with plain three-decimal formatting as the input of the next
            ' formula, whose result Mh_d follows. The ´ in the key is part of the bookmark name,
            ' so S0701_Mh´01 and S0701_Mh01 are different bookmarks.
            Call SetTextToBookmark("S0701_Mh´01", VB.Format(Jisin_Renamed(0).Mh, "0.000;(-0.000)"))
            Call SetTextToBookmark("S0701_Mh´02", FormatNumber(Jisin_Renamed(0).Mh_d, "#,##0.000"))

            Call SetTextToBookmark("S0701_Mv´01", VB.Format(Jisin_Renamed(0).Mv, "0.000;(-0.000)"))
            Call SetTextToBookmark("S0701_Mv´02", FormatNumber(Jisin_Renamed(0).Mv_d, "#,##0.000"))

            ' When LevelFlag is anything other than 2, this method does not write the second-case
            ' bookmarks (Mh08 onward, Mv08 onward, Mh´03 onward, Mv´03 onward).
            If LevelFlag = 2 Then

                ' Second case: the same formulas, fed from Jisin_Renamed(1) and T_data.Uh(1). Ec
                ' and L do not depend on the case, so they print identically to the first block.
                Call SetTextToBookmark("S0701_Mh08", VB.Format(Keisu.α2(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mh09", VB.Format(Keisu.Cx2(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)")))
                Call SetTextToBookmark("S0701_Mh10", VB.Format(Zai.Ec * 1000 * 0.0000001, "0.00;(-0.00)"))
                Call SetTextToBookmark("S0701_Mh11", VB.Format(Gosei.IH(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mh12", VB.Format(T_data.L, "0.0;(-0.0)"))
                Call SetTextToBookmark("S0701_Mh13", VB.Format(T_data.Uh(1), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mh14", FormatNumber(Jisin_Renamed(1).Mh, "#,##0.000"))

                Call SetTextToBookmark("S0701_Mv08", VB.Format(Keisu.α3(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mv09", VB.Format(Keisu.Cx3(Jisin_Renamed(1).N_out), IIf(Jisin_Renamed(1).N_out = 0, "0.0000;(-0.0000)", "0.0;(-0.0)")))
                Call SetTextToBookmark("S0701_Mv10", VB.Format(Zai.Ec * 1000 * 0.0000001, "0.00;(-0.00)"))
                Call SetTextToBookmark("S0701_Mv11", VB.Format(Gosei.IV(Jisin_Renamed(1).N_out), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mv12", VB.Format(T_data.L, "0.0;(-0.0)"))
                Call SetTextToBookmark("S0701_Mv13", VB.Format(T_data.Uv(1), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0701_Mv14", FormatNumber(Jisin_Renamed(1).Mv, "#,##0.000"))

                Call SetTextToBookmark("S0701_Mh´03", VB.Format(Jisin_Renamed(1).Mh, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0701_Mh´04", FormatNumber(Jisin_Renamed(1).Mh_d, "#,##0.000"))

                Call SetTextToBookmark("S0701_Mv´03", VB.Format(Jisin_Renamed(1).Mv, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0701_Mv´04", FormatNumber(Jisin_Renamed(1).Mv_d, "#,##0.000"))

            End If

            '７－２
            'レポートの進捗状況を更新する-2007/11/22
            SetReportProgress(bw, "「7－2 ＰＣ鋼材応力度の検討」")

            'ユーザーが処理をキャンセルした場合
            If bw.CancellationPending = True Then
                e.Cancel = True
            Else
                '７－２　ＰＣ鋼材応力度の検討（水平）
                Call SetTextToBookmark("S0702_Th´01", VB.Format(Jisin_Renamed(0).Mh_d, "0.000;(-0.000)"))
                ' Builds a bracketed difference with a full-width minus. With Bo 1.200, D(0) 0.100
                ' and Len_Renamed 0.300, the text is (1.100－0.300). Only Bo - D(0) is computed;
                ' the second subtraction is merely shown.
                Call SetTextToBookmark("S0702_Th´02", "(" & VB.Format(C_Size.Bo - SpS(0).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)") & ")")
                ' Ep * 1000 * 0.00000001 scales Ep by 1/100000, a different factor from the Ec
                ' lines, so an Ep of 2000000 prints as 20.0.
                Call SetTextToBookmark("S0702_Th´03", VB.Format(PC_def.Ep * 1000 * 0.00000001, "0.0;(-0.0)"))
                Call SetTextToBookmark("S0702_Th´04", VB.Format(PC_def.AP, "0.0;(-0.0)"))
                ' EIh is printed with no decimals and is indexed by this case's N_out, like IH in
                ' 7-1.
                Call SetTextToBookmark("S0702_Th´05", VB.Format(Gosei.EIh(Jisin_Renamed(0).N_out), "0;(-0)"))
                Call SetTextToBookmark("S0702_Th´06", FormatNumber(Jisin_Renamed(0).Th_d, "#,##0.000"))

                ' Th_d is carried forward as the input to Tbh, together with Pe and the count Np.
                Call SetTextToBookmark("S0702_Tbh01", VB.Format(Jisin_Renamed(0).Th_d, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0702_Tbh02", VB.Format(Jisin_Renamed(0).Pe, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0702_Tbh03", VB.Format(PC_def.Np, "0;(-0)"))
                Call SetTextToBookmark("S0702_Tbh04", FormatNumber(Jisin_Renamed(0).Tbh, "#,##0.000"))

                ' A PCh_Out of 1 gives the ≧ mark and the over-limit text; any other value,
                ' including 0, gives ＜ and the safe text. The mark and the verdict read the same
                ' flag, so the two always agree.
                Call SetTextToBookmark("S0702_MathMark01", VB.IIf(Jisin_Renamed(0).PCh_Out = 1, "≧", "＜"))
                Call SetTextToBookmark("S0702_Pa01", FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000"))
                Call SetTextToBookmark("S0702_Kekka01", VB.IIf(Jisin_Renamed(0).PCh_Out = 1, "許容値をオーバーしている。", "安全である。"))

                ' Second-case bookmarks continue the numbering (Th´07–12, Tbh05–08). MathMark, Pa
                ' and Kekka use 03 because 02 belongs to the vertical check of case 0 below.
                If LevelFlag = 2 Then

                    ' Same horizontal layout as case 0, but Mh_d, EIh, Th_d, Pe, Tbh, Pa and
                    ' PCh_Out come from Jisin_Renamed(1). The geometry, Ep, AP and Np are shared.
                    Call SetTextToBookmark("S0702_Th´07", VB.Format(Jisin_Renamed(1).Mh_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Th´08", "(" & VB.Format(C_Size.Bo - SpS(0).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)") & ")")
                    Call SetTextToBookmark("S0702_Th´09", VB.Format(PC_def.Ep * 1000 * 0.00000001, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0702_Th´10", VB.Format(PC_def.AP, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0702_Th´11", VB.Format(Gosei.EIh(Jisin_Renamed(1).N_out), "0;(-0)"))
                    Call SetTextToBookmark("S0702_Th´12", FormatNumber(Jisin_Renamed(1).Th_d, "#,##0.000"))

                    Call SetTextToBookmark("S0702_Tbh05", VB.Format(Jisin_Renamed(1).Th_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Tbh06", VB.Format(Jisin_Renamed(1).Pe, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Tbh07", VB.Format(PC_def.Np, "0;(-0)"))
                    Call SetTextToBookmark("S0702_Tbh08", FormatNumber(Jisin_Renamed(1).Tbh, "#,##0.000"))

                    Call SetTextToBookmark("S0702_MathMark03", VB.IIf(Jisin_Renamed(1).PCh_Out = 1, "≧", "＜"))
                    Call SetTextToBookmark("S0702_Pa03", FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000"))
                    Call SetTextToBookmark("S0702_Kekka03", VB.IIf(Jisin_Renamed(1).PCh_Out = 1, "許容値をオーバーしている。", "安全である。"))

                End If

                ' Vertical check for case 0, written after the horizontal second case. It mirrors
                ' the horizontal block with Ho, SpS(1), EIv, Tv_d, Tbv and PCv_Out.
                Call SetTextToBookmark("S0702_Tv´01", VB.Format(Jisin_Renamed(0).Mv_d, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0702_Tv´02", "(" & VB.Format(C_Size.Ho - SpS(1).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)") & ")")
                Call SetTextToBookmark("S0702_Tv´03", VB.Format(PC_def.Ep * 1000 * 0.00000001, "0.0;(-0.0)"))
                Call SetTextToBookmark("S0702_Tv´04", VB.Format(PC_def.AP, "0.0;(-0.0)"))
                Call SetTextToBookmark("S0702_Tv´05", VB.Format(Gosei.EIv(Jisin_Renamed(0).N_out), "0;(-0)"))
                Call SetTextToBookmark("S0702_Tv´06", FormatNumber(Jisin_Renamed(0).Tv_d, "#,##0.000"))

                Call SetTextToBookmark("S0702_Tbv01", VB.Format(Jisin_Renamed(0).Tv_d, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0702_Tbv02", VB.Format(Jisin_Renamed(0).Pe, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0702_Tbv03", VB.Format(PC_def.Np, "0;(-0)"))
                Call SetTextToBookmark("S0702_Tbv04", FormatNumber(Jisin_Renamed(0).Tbv, "#,##0.000"))

                Call SetTextToBookmark("S0702_MathMark02", VB.IIf(Jisin_Renamed(0).PCv_Out = 1, "≧", "＜"))
                ' Pa is the same Jisin_Renamed(0).Pa used in the horizontal verdict; only the flag
                ' PCv_Out differs.
                Call SetTextToBookmark("S0702_Pa02", FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000"))
                Call SetTextToBookmark("S0702_Kekka02", VB.IIf(Jisin_Renamed(0).PCv_Out = 1, "許容値をオーバーしている。", "安全である。"))

                If LevelFlag = 2 Then

                    ' Vertical second case: same layout with Jisin_Renamed(1), writing Tv´07–12,
                    ' Tbv05–08 and the 04 mark, Pa and verdict.
                    Call SetTextToBookmark("S0702_Tv´07", VB.Format(Jisin_Renamed(1).Mv_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Tv´08", "(" & VB.Format(C_Size.Ho - SpS(1).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)") & ")")
                    Call SetTextToBookmark("S0702_Tv´09", VB.Format(PC_def.Ep * 1000 * 0.00000001, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0702_Tv´10", VB.Format(PC_def.AP, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0702_Tv´11", VB.Format(Gosei.EIv(Jisin_Renamed(1).N_out), "0;(-0)"))
                    Call SetTextToBookmark("S0702_Tv´12", FormatNumber(Jisin_Renamed(1).Tv_d, "#,##0.000"))

                    Call SetTextToBookmark("S0702_Tbv05", VB.Format(Jisin_Renamed(1).Tv_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Tbv06", VB.Format(Jisin_Renamed(1).Pe, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0702_Tbv07", VB.Format(PC_def.Np, "0;(-0)"))
                    Call SetTextToBookmark("S0702_Tbv08", FormatNumber(Jisin_Renamed(1).Tbv, "#,##0.000"))

                    Call SetTextToBookmark("S0702_MathMark04", VB.IIf(Jisin_Renamed(1).PCv_Out = 1, "≧", "＜"))
                    Call SetTextToBookmark("S0702_Pa04", FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000"))
                    Call SetTextToBookmark("S0702_Kekka04", VB.IIf(Jisin_Renamed(1).PCv_Out = 1, "許容値をオーバーしている。", "安全である。"))

                End If

                'レポートの進捗状況を更新する-2007/11/22
                SetReportProgress(bw, "「7－3 目地開き量の検討」")

                'ユーザーが処理をキャンセルした場合
                If bw.CancellationPending = True Then
                    ' Cancelling at this checkpoint keeps 7-1 and 7-2 written, and no 7-3 bookmark
                    ' is filled.
                    e.Cancel = True
                Else
                    ' Joint opening in the horizontal direction. Th_d from 7-2 is reused as the
                    ' first input, along with Bo, the Len_Renamed of SpS(0), Gosei.Kp and Zai.Nc.
                    Call SetTextToBookmark("S0703_Wbh01", VB.Format(Jisin_Renamed(0).Th_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbh02", VB.Format(C_Size.Bo, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbh03", VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbh04", VB.Format(Gosei.Kp, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0703_Wbh05", VB.Format(Zai.Nc, "0;(-0)"))
                    Call SetTextToBookmark("S0703_Wbh06", "(" & VB.Format(C_Size.Bo - SpS(0).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)") & ")")
                    ' Wbh is printed at two scales, times 10000 and times 1000. With a Wbh of
                    ' 0.00012 these read 1.200 and 0.120. Wbh08 and Wbh09 receive the same text.
                    Call SetTextToBookmark("S0703_Wbh07", FormatNumber(Jisin_Renamed(0).Wbh * 10000, "#,##0.000"))
                    Call SetTextToBookmark("S0703_Wbh08", FormatNumber(Jisin_Renamed(0).Wbh * 1000, "#,##0.000"))
                    Call SetTextToBookmark("S0703_Wbh09", FormatNumber(Jisin_Renamed(0).Wbh * 1000, "#,##0.000"))

                    Call SetTextToBookmark("S0703_MathMark01", VB.IIf(Jisin_Renamed(0).Wh_Out = 1, "≧", "＜"))
                    ' The allowable Wa is indexed by case (Wa(0) here, Wa(1) in the second block)
                    ' and printed with one decimal. The mark and verdict come from Wh_Out, not
                    ' from comparing these printed numbers.
                    Call SetTextToBookmark("S0703_Wa01", FormatNumber(Zai.Wa(0), "#,##0.0"))
                    Call SetTextToBookmark("S0703_Kekka01", VB.IIf(Jisin_Renamed(0).Wh_Out = 1, "許容値をオーバーしている。", "安全である。"))

                    If LevelFlag = 2 Then

                        ' Second case of the horizontal opening, using Jisin_Renamed(1).Th_d, Wbh
                        ' and Wh_Out. Bo, SpS(0), Kp and Nc are the same as in the first case.
                        Call SetTextToBookmark("S0703_Wbh10", VB.Format(Jisin_Renamed(1).Th_d, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbh11", VB.Format(C_Size.Bo, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbh12", VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbh13", VB.Format(Gosei.Kp, "0.0;(-0.0)"))
                        Call SetTextToBookmark("S0703_Wbh14", VB.Format(Zai.Nc, "0;(-0)"))
                        Call SetTextToBookmark("S0703_Wbh15", "(" & VB.Format(C_Size.Bo - SpS(0).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(0).Len_Renamed, "0.000;(-0.000)") & ")")
                        Call SetTextToBookmark("S0703_Wbh16", FormatNumber(Jisin_Renamed(1).Wbh * 10000, "#,##0.000"))
                        Call SetTextToBookmark("S0703_Wbh17", FormatNumber(Jisin_Renamed(1).Wbh * 1000, "#,##0.000"))
                        Call SetTextToBookmark("S0703_Wbh18", FormatNumber(Jisin_Renamed(1).Wbh * 1000, "#,##0.000"))

                        Call SetTextToBookmark("S0703_MathMark03", VB.IIf(Jisin_Renamed(1).Wh_Out = 1, "≧", "＜"))
                        Call SetTextToBookmark("S0703_Wa03", FormatNumber(Zai.Wa(1), "#,##0.0"))
                        Call SetTextToBookmark("S0703_Kekka03", VB.IIf(Jisin_Renamed(1).Wh_Out = 1, "許容値をオーバーしている。", "安全である。"))

                    End If

                    ' The vertical joint opening uses Tv_d, Ho and SpS(1). Kp and Nc are shared
                    ' with the horizontal lines.
                    Call SetTextToBookmark("S0703_Wbv01", VB.Format(Jisin_Renamed(0).Tv_d, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbv02", VB.Format(C_Size.Ho, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbv03", VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0703_Wbv04", VB.Format(Gosei.Kp, "0.0;(-0.0)"))
                    Call SetTextToBookmark("S0703_Wbv05", VB.Format(Zai.Nc, "0;(-0)"))
                    Call SetTextToBookmark("S0703_Wbv06", "(" & VB.Format(C_Size.Ho - SpS(1).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)") & ")")
                    ' Same two scales as the horizontal lines; Wbv08 and Wbv09 again receive
                    ' identical text.
                    Call SetTextToBookmark("S0703_Wbv07", FormatNumber(Jisin_Renamed(0).Wbv * 10000, "#,##0.000"))
                    Call SetTextToBookmark("S0703_Wbv08", FormatNumber(Jisin_Renamed(0).Wbv * 1000, "#,##0.000"))
                    Call SetTextToBookmark("S0703_Wbv09", FormatNumber(Jisin_Renamed(0).Wbv * 1000, "#,##0.000"))

                    Call SetTextToBookmark("S0703_MathMark02", VB.IIf(Jisin_Renamed(0).Wv_Out = 1, "≧", "＜"))
                    ' Same Wa(0) as the horizontal verdict; the two directions differ only in the
                    ' opening and in the flag Wv_Out.
                    Call SetTextToBookmark("S0703_Wa02", FormatNumber(Zai.Wa(0), "#,##0.0"))
                    Call SetTextToBookmark("S0703_Kekka02", VB.IIf(Jisin_Renamed(0).Wv_Out = 1, "許容値をオーバーしている。", "安全である。"))

                    If LevelFlag = 2 Then

                        ' Vertical second case, filling Wbv10–18 and the 04 mark, Wa and verdict
                        ' from Jisin_Renamed(1) and Wa(1).
                        Call SetTextToBookmark("S0703_Wbv10", VB.Format(Jisin_Renamed(1).Tv_d, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbv11", VB.Format(C_Size.Ho, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbv12", VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)"))
                        Call SetTextToBookmark("S0703_Wbv13", VB.Format(Gosei.Kp, "0.0;(-0.0)"))
                        Call SetTextToBookmark("S0703_Wbv14", VB.Format(Zai.Nc, "0;(-0)"))
                        Call SetTextToBookmark("S0703_Wbv15", "(" & VB.Format(C_Size.Ho - SpS(1).D(0), "0.000;(-0.000)") & "－" & VB.Format(SpS(1).Len_Renamed, "0.000;(-0.000)") & ")")
                        Call SetTextToBookmark("S0703_Wbv16", FormatNumber(Jisin_Renamed(1).Wbv * 10000, "#,##0.000"))
                        Call SetTextToBookmark("S0703_Wbv17", FormatNumber(Jisin_Renamed(1).Wbv * 1000, "#,##0.000"))
                        Call SetTextToBookmark("S0703_Wbv18", FormatNumber(Jisin_Renamed(1).Wbv * 1000, "#,##0.000"))

                        Call SetTextToBookmark("S0703_MathMark04", VB.IIf(Jisin_Renamed(1).Wv_Out = 1, "≧", "＜"))
                        Call SetTextToBookmark("S0703_Wa04", FormatNumber(Zai.Wa(1), "#,##0.0"))
                        Call SetTextToBookmark("S0703_Kekka04", VB.IIf(Jisin_Renamed(1).Wv_Out = 1, "許容値をオーバーしている。", "安全である。"))

                    End If

                End If

            End If

        End If

    End Sub

End Module
