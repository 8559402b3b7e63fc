' Fills a report's ground-vibration wavelength section and then its displacement-amplitude
' section. It formats values from S_data and T_data and passes each one, under a bookmark name, to
' SetTextToBookmark. Before each section it reports progress through SetReportProgress and checks
' the BackgroundWorker for cancellation; once cancellation is seen it sets e.Cancel and writes
' nothing more. Index 0 of Sv, Uh and Uv holds the first level, and index 1 is written only when
' LevelFlag is 2.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks

Partial Module basPrintPC
    ' ***************************************************************************************
    '　機能：地盤振動の波長・変位振幅に対する報告書の印刷処理
    '
    '　返り：なし
    '
    '　備考：なし
    ' ***************************************************************************************
    Private Sub PrintReport03(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' A cancel seen at this check leaves every bookmark of this report unwritten.
        Call SetReportProgress(bw, "「3－1 地盤振動の波長の計算」")
        If bw.CancellationPending Then
            e.Cancel = True
        Else
            ' Patterns such as "0;(-0)" use a second section for negatives that wraps a literal
            ' minus in parentheses, so -12 prints as "(-12)" and 12 prints as "12".
            Call SetTextToBookmark("S0301_L101", VB.Format(S_data.Vds, "0;(-0)"))
            Call SetTextToBookmark("S0301_L102", VB.Format(S_data.Ts, "0.000;(-0.000)"))
            Call SetTextToBookmark("S0301_L103", FormatNumber(T_data.L1, "#,##0.0"))

            Call SetTextToBookmark("S0301_L201", VB.Format(S_data.Vbs, "0;(-0)"))
            Call SetTextToBookmark("S0301_L202", VB.Format(S_data.Ts, "0.000;(-0.000)"))
            Call SetTextToBookmark("S0301_L203", FormatNumber(T_data.L2, "#,##0.0"))

            ' The same two wavelengths fill two pairs of bookmarks, so L1 and L2 each appear twice
            ' in the text.
            Call SetTextToBookmark("S0301_L01", VB.Format(T_data.L1, "0.0;(-0.0)"))
            Call SetTextToBookmark("S0301_L02", VB.Format(T_data.L2, "0.0;(-0.0)"))
            Call SetTextToBookmark("S0301_L03", VB.Format(T_data.L1, "0.0;(-0.0)"))
            Call SetTextToBookmark("S0301_L04", VB.Format(T_data.L2, "0.0;(-0.0)"))

            Call SetTextToBookmark("S0301_L05", FormatNumber(T_data.L, "#,##0.0"))

            Call SetReportProgress(bw, "「3－2 地盤振動の変位振幅の計算」")
            ' A cancel seen at this check keeps the wavelength section already written but skips
            ' all displacement values.
            If bw.CancellationPending Then
                e.Cancel = True
            Else
                ' Ts is rounded to three decimals, so 0.4567 becomes "0.457", while h gets only
                ' two decimals.
                Call SetTextToBookmark("S0301_Uhz01", VB.Format(S_data.Sv(0), "0.000;(-0.000)"))
                Call SetTextToBookmark("S0301_Uhz02", VB.Format(S_data.Ts, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0301_Uhz03", VB.Format(S_data.Z, "0.000;(-0.000)"))
                Call SetTextToBookmark("S0301_Uhz04", VB.Format(S_data.h, "0.00;(-0.00)"))
                Call SetTextToBookmark("S0301_Uhz05", FormatNumber(T_data.Uh(0), "#,##0.0000"))

                ' The horizontal amplitude Uh(0) is printed again here as the input to the
                ' vertical amplitude Uv(0).
                Call SetTextToBookmark("S0301_Uvz01", VB.Format(T_data.Uh(0), "0.0000;(-0.0000)"))
                Call SetTextToBookmark("S0301_Uvz02", FormatNumber(T_data.Uv(0), "#,##0.0000"))

                ' Second-level bookmarks are written only when LevelFlag is 2; for any other value
                ' this method leaves them unwritten.
                If LevelFlag = 2 Then
                    Call SetTextToBookmark("S0301_Uh2z01", VB.Format(S_data.Sv(1), "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0301_Uh2z02", VB.Format(S_data.Ts, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0301_Uh2z03", VB.Format(S_data.Z, "0.000;(-0.000)"))
                    Call SetTextToBookmark("S0301_Uh2z04", VB.Format(S_data.h, "0.00;(-0.00)"))
                    Call SetTextToBookmark("S0301_Uh2z05", FormatNumber(T_data.Uh(1), "#,##0.0000"))
                End If

                If LevelFlag = 2 Then
                    Call SetTextToBookmark("S0301_Uv2z01", VB.Format(T_data.Uh(1), "0.0000;(-0.0000)"))
                    Call SetTextToBookmark("S0301_Uv2z02", FormatNumber(T_data.Uv(1), "#,##0.0000"))
                End If

                ' The R_ bookmarks repeat earlier results as a summary and add L_dash, which is
                ' not written anywhere else in this method.
                Call SetTextToBookmark("S0301_R_L1", FormatNumber(T_data.L1, "#,##0.0"))
                Call SetTextToBookmark("S0301_R_Vbs", FormatNumber(S_data.Vbs, "#,##0"))
                Call SetTextToBookmark("S0301_R_L2", FormatNumber(T_data.L2, "#,##0.0"))
                Call SetTextToBookmark("S0301_R_L", FormatNumber(T_data.L, "#,##0.0"))
                Call SetTextToBookmark("S0301_R_L´", FormatNumber(T_data.L_dash, "#,##0.0"))

                Call SetTextToBookmark("S0301_R_Uhz", FormatNumber(T_data.Uh(0), "#,##0.0000"))
                Call SetTextToBookmark("S0301_R_Uvz", FormatNumber(T_data.Uv(0), "#,##0.0000"))

                ' The summary's second-level amplitudes follow the same LevelFlag rule as the
                ' detail bookmarks above.
                If LevelFlag = 2 Then
                    Call SetTextToBookmark("S0301_R_Uh2z", FormatNumber(T_data.Uh(1), "#,##0.0000"))
                    Call SetTextToBookmark("S0301_R_Uv2z", FormatNumber(T_data.Uv(1), "#,##0.0000"))
                End If

            End If
        End If

    End Sub

End Module
