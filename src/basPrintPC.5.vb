' Fills the bookmarks of the report document for section 5, the table of set design values, using
' figures already computed and held in the shared structures PC_def, Zai, C_Size, P_Size, SpS and
' Gosei. PrintReport05 runs under a BackgroundWorker: it reports progress and checks for
' cancellation before the 5-1 equivalent axial stiffness part and again before the 5-2 equivalent
' bending stiffness part, and it returns with e.Cancel set if a cancel was requested. Each value
' is formatted and sent out through SetTextToBookmark or SetFieldToBookmark. For the layout
' branches not taken, the code calls DelRange or TebleDelRange on their bookmarks. Option Compare
' Text makes string comparisons in this module ignore case.
Option Compare Text

Partial Module basPrintPC
#Region "５．設定諸元表の作成"
    ''==========================================================================================
    '''' <summary>
    '''' ５．設定諸元表の作成
    '''' </summary>
    '''' <param name="bw">BackgroundWorkerオブジェクト</param>
    Private Sub PrintReport05(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' knt is the one counter shared by every loop below. Each loop sets it again before it
        ' starts, because a For loop leaves it one step past its last value, for example Pc_Cnt
        ' after "For knt = 1 To Pc_Cnt - 1".
        Dim knt As Short
        ' asc(0) is scratch space. It collects each multi-line Ｉ_s expression, built term by term,
        ' before that expression is written to its bookmark.
        Dim asc() As String = New String(0 To 0) {}

        ' cnt(0) is scratch space. It holds how many bar depths D lie strictly beyond Kai for the
        ' table being filled, and that count decides how many table rows get values.
        Dim cnt() As Single = New Single(0 To 0) {}

        '「5－1 等価軸剛性」転記処理
        SetReportProgress(bw, "「5－1 等価軸剛性」")

        ' This is checked before any bookmark is touched, so a cancel at this point leaves section
        ' 5 unwritten. The second check at 5-2 leaves the 5-1 part already filled.
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If

        '出力用文字列
        SetTextToBookmark("S0501_Ep01", FormatNumber(PC_def.Ep * 1000 * (10 ^ -8), "#,##0.0"))
        ' The FormatNumber patterns used here and below give comma-grouped display values. The
        ' matching Format calls give the same quantities in plain form for the worked-formula
        ' bookmarks.
        SetTextToBookmark("S0501_Ap01", FormatNumber(PC_def.AP, "#,##0.0"))
        SetTextToBookmark("S0501_Bl01", FormatNumber(C_Size.L, "#,##0.00"))
        SetTextToBookmark("S0501_Bs01", FormatNumber(Zai.B_s, "#,##0.00"))
        SetTextToBookmark("S0501_Nc01", Trim(Zai.Nc))
        SetTextToBookmark("S0501_Np01", FormatNumber(PC_def.Np, "#,##0"))
        ' When Zai.Kata is 0, the width is shown as plain Ｂ. For any other value, a Word EQ field
        ' with \f is written instead, so Ｂ appears as a fraction over 2. The same choice is
        ' repeated for each formula that contains Ｂ or L.
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_Kp01", "Ｂ")
        Else
            SetFieldToBookmark("S0501_Kp01", "eq \f(Ｂ,2)")
        End If

        ' The "0.0;(-0.0)" style has a positive section and a negative section. With a negative
        ' section given, no minus sign is added automatically, so -1.24 shows as "(-1.2)". Ep is
        ' scaled by 1000 × 10^-8: for example Ep = 200000 becomes 2.0.
        SetTextToBookmark("S0501_Kp02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
        SetTextToBookmark("S0501_Kp03", Format(PC_def.AP, "0.0;(-0.0)"))
        SetTextToBookmark("S0501_Kp08", Format(C_Size.L, "0.00;(-0.00)"))
        ' Zai.Nc is written trimmed as text in the comma-grouped bookmark above. Here it is passed
        ' through the "0;(-0)" numeric pattern for the formula.
        SetTextToBookmark("S0501_Kp04", Format(Zai.Nc, "0;(-0)"))
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_Kp05", Format(C_Size.L, "0.00;(-0.00)"))
        Else
            ' For example, with C_Size.L = 2.00 the field text becomes "eq \f(2.00,2)", which
            ' shows 2.00 over 2.
            SetFieldToBookmark("S0501_Kp05", "eq \f(" & Format(C_Size.L, "0.00;(-0.00)") & ",2)")
        End If
        SetTextToBookmark("S0501_Kp06", Format(Zai.B_s, "0.00;(-0.00)"))
        ' Gosei.Kp is shown as already computed. This method only displays it and does no
        ' arithmetic on it.
        SetTextToBookmark("S0501_Kp07", FormatNumber(Gosei.Kp, "#,##0.0"))

        '1-2Ｅ_A eqの作成
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_EAeq01", "Ｂ")
        Else
            SetFieldToBookmark("S0501_EAeq01", "eq \f(Ｂ,2)")
        End If

        ' The Np, Kp, L, Nc and B_s values below repeat the ones written under the S0501_Kp
        ' bookmarks, so the E_A formula shows the same inputs as the Kp step.
        SetTextToBookmark("S0501_EAeq02", Format(PC_def.Np, "0;(-0)"))
        SetTextToBookmark("S0501_EAeq03", Format(Gosei.Kp, "0.0;(-0.0)"))
        SetTextToBookmark("S0501_EAeq04", Format(C_Size.L, "0.00;(-0.00)"))
        SetTextToBookmark("S0501_EAeq05", Format(Zai.Nc, "0;(-0)"))

        ' The L/2 fraction is used only when Zai.Kata is not 0, which matches the Ｂ/2 choice made
        ' for S0501_EAeq01 just above.
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_EAeq06", Format(C_Size.L, "0.00;(-0.00)"))
        Else
            SetFieldToBookmark("S0501_EAeq06", "eq \f(" & Format(C_Size.L, "0.00;(-0.00)") & ",2)")
        End If
        SetTextToBookmark("S0501_EAeq07", Format(Zai.B_s, "0.00;(-0.00)"))
        ' Ec is scaled by 1000 × 10^-7. For example Ec = 28000 becomes 2.80. This same scaling is
        ' used for every Ec bookmark in the method.
        SetTextToBookmark("S0501_EAeq08", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        SetTextToBookmark("S0501_EAeq09", Format(Zai.AC, "0.0000;(-0.0000)"))
        ' Index 0 of Gosei.EA and Gosei.A is the first stiffness set, and index 1 is the second
        ' set filled below. The final loop of this method shows both indices again in the summary
        ' rows 01 and 02.
        SetTextToBookmark("S0501_EAeq10", FormatNumber(Gosei.EA(0), "#,##0"))

        ' S0501_A01 to A03 show EA(0) and the scaled Ec that it is divided by, with A(0) as the
        ' result to six decimals.
        SetTextToBookmark("S0501_A01", Format(Gosei.EA(0), "0;(-0)"))
        SetTextToBookmark("S0501_A02", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        SetTextToBookmark("S0501_A03", FormatNumber(Gosei.A(0), "#,##0.000000"))

        '2	Ｅ_I´の計算式の作成
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_EAeq11", "Ｂ")
        Else
            SetFieldToBookmark("S0501_EAeq11", "eq \f(Ｂ,2)")
        End If

        ' This second formula repeats the same inputs as the first one, but its result is
        ' Gosei.EA(1) and Gosei.A(1) instead of index 0.
        SetTextToBookmark("S0501_EAeq12", Format(PC_def.Np, "0;(-0)"))
        SetTextToBookmark("S0501_EAeq13", Format(Gosei.Kp, "0.0;(-0.0)"))
        SetTextToBookmark("S0501_EAeq14", Format(C_Size.L, "0.00;(-0.00)"))
        SetTextToBookmark("S0501_EAeq15", Format(Zai.Nc, "0;(-0)"))
        If Zai.Kata = 0 Then
            SetTextToBookmark("S0501_EAeq16", Format(C_Size.L, "0.00;(-0.00)"))
        Else
            SetFieldToBookmark("S0501_EAeq16", "eq \f(" & Format(C_Size.L, "0.00;(-0.00)") & ",2)")
        End If
        SetTextToBookmark("S0501_EAeq17", Format(Zai.B_s, "0.00;(-0.00)"))
        SetTextToBookmark("S0501_EAeq18", FormatNumber(Gosei.EA(1), "#,##0"))

        SetTextToBookmark("S0501_A04", Format(Gosei.EA(1), "0;(-0)"))
        SetTextToBookmark("S0501_A05", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        SetTextToBookmark("S0501_A06", FormatNumber(Gosei.A(1), "#,##0.000000"))

        ''==========================================================================================
        '「5－2 等価曲げ剛性」転記処理"
        SetReportProgress(bw, "「5－2 等価曲げ剛性」")

        ' Everything from here down belongs to 5-2. A cancel at this point keeps all the 5-1
        ' bookmarks written above.
        If bw.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If


        ' Only the value 1 selects the side-wall layout. Every other P_Size.Kata value, not just
        ' 2, takes the Else branch, which fills the slab layout and then the upper right-wall
        ' layout.
        If P_Size.Kata = 1 Then

            ''==========================================================================================
            'Ｅ_I´の算出（左右側壁左上段の場合）
            SetTextToBookmark("S0502_01Zu_02", "")

            '高さ
            SetTextToBookmark("S0502_Xh01", Format(C_Size.Ho, "0.000;(-0.000)"))

            'E'=E
            SetTextToBookmark("S0502_Xh02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
            ' Ep and Ec are written with the same scalings as in 5-1. The E'=E step therefore
            ' shows the same numbers as the earlier section.
            SetTextToBookmark("S0502_Xh03", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
            '追加配筋を考慮しないときが条件


            '亀裂までの全断面のコンクリートの断面二次モーメント"
            asc(0) = IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(0).D(0) >= SpS(0).Kai, Format(SpS(0).D(0), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(0).D(0), "0.000;(-0.000)")) & ")" & vbCrLf & New String(vbTab, 6)
            ' The expression built here has one term per bar row, in the form [n×]AP×10^-6×(D－Ｘ)
            ' or (Ｘ－D), whichever keeps the side of Kai that D is on. The n× prefix comes from the
            ' last row's count and appears only when that count is above 1. For example, with n =
            ' 2, AP = 198.7, D(0) = 0.150 and Kai = 0.200, the term is "2×0.0001987×(Ｘ－0.150)".
            ' IIf evaluates both of its branches before choosing one.
            For knt = 1 To (SpS(0).Pc_Cnt - 1)
                ' Each later term is prefixed with " + ". Every term except the last is followed
                ' by CRLF and six tabs, so the terms line up under each other in the document. All
                ' terms use the count n from the last row, not n(knt).
                asc(0) = asc(0) & " + " & IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(0).D(knt) >= SpS(0).Kai, Format(SpS(0).D(knt), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(0).D(knt), "0.000;(-0.000)")) & ")" & IIf(knt < (SpS(0).Pc_Cnt - 1), vbCrLf & New String(vbTab, 6), "")
            Next
            SetTextToBookmark("S0502_Xh04", asc(0))


            ' A(0), A(1) and A(2) are written with 3, 4 and 4 decimals respectively.
            SetTextToBookmark("S0502_Xh05", Format(SpS(0).A(0), "0.000;(-0.000)"))
            SetTextToBookmark("S0502_Xh06", Format(SpS(0).A(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0502_Xh07", Format(SpS(0).A(2), "0.0000;(-0.0000)"))
            '「色々」
            SetTextToBookmark("S0502_Xh08", FormatNumber(SpS(0).Kai, "#,##0.0000"))
            ' This counts the rows whose depth D is strictly greater than Kai. For example, D =
            ' 0.10, 0.30, 0.50 with Kai = 0.20 gives cnt(0) = 2. A depth equal to Kai is not
            ' counted, although the term text above treats D = Kai as the "D－Ｘ" form.
            knt = 0
            cnt(0) = 0
            While SpS(0).Pc_Cnt > knt
                If SpS(0).D(knt) > SpS(0).Kai Then
                    cnt(0) = cnt(0) + 1
                End If
                knt = knt + 1
            End While

            '【積分計算用】Ｉ´の算出
            SetTextToBookmark("S0502_R_I´01", FormatNumber(Math.Abs(SpS(0).t_Array(0, 4)), "#,##0.00000"))
            knt = 0
            ' knt runs from 0 to 10, so at most 11 table rows (01 to 11) can be filled. Column 0
            ' of t_Array is A(i), column 1 is Y(i), column 2 is A(i)Y(i) and column 3 is
            ' A(i)Y(i)^2.
            Do Until knt > 10
                ' Only rows 0 to cnt(0) of t_Array are written, which is cnt(0)+1 rows. With
                ' cnt(0) = 2, bookmarks 01, 02 and 03 are filled, and the higher-numbered ones are
                ' left untouched.
                If knt <= cnt(0) Then
                    'Ａ(i)
                    SetTextToBookmark("S0502_R_Ac" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 0)), "#,##0.00000"))
                    'Ｙ（I)
                    SetTextToBookmark("S0502_R_Yc" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 1)), IIf(knt = 0, "#,##0.00000", "#,##0.000")))
                    'Ａ(i)Ｙ（i)
                    SetTextToBookmark("S0502_R_AcYc" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 2)), "#,##0.00000"))
                    'Ａ(i)Ｙ（i)^2
                    SetTextToBookmark("S0502_R_AcYc2" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 3)), "#,##0.00000"))
                End If

                knt = knt + 1
            Loop

            '１０回目の判定
            If cnt(0) < 10 Then
                ' cnt(0)+2 is the first table row number without a value. With cnt(0) = 2 the call
                ' gets 4 and 11. Row 12 is then filled from t_Array row cnt(0)+1, here row 3, so
                ' t_Array must hold at least cnt(0)+2 rows.
                TebleDelRange("S0502_R_Ac12", cnt(0) + 2, 11, 1)
            End If
            'Ａ(i)
            SetTextToBookmark("S0502_R_Ac12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 0)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)
            SetTextToBookmark("S0502_R_AcYc12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 2)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)^2
            SetTextToBookmark("S0502_R_AcYc212", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 3)), "#,##0.00000"))
            'Ｉ'
            SetTextToBookmark("S0502_R_I´12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 4)), "#,##0.00000"))

            'ピッチの長さＹｃ（Ｌp）
            SetTextToBookmark("S0502_Yc01", FormatNumber(SpS(SpS(0).flag).Len_Renamed, "#,##0.00000"))
            'Ｉ_e（Ｉ_e+Ｉ_s) ―③
            SetTextToBookmark("S0502_Ie01", FormatNumber(SpS(SpS(0).flag).Ie, "#,##0.00000"))

        Else 'P_Size.kata＝２
            ''==========================================================================================
            'Ｅ_I´の算出（頂版か底版の場合）
            SetTextToBookmark("S0502_01Zu_01", "")
            'ｈ（頁）
            SetTextToBookmark("S0502_Xhl01", Format(C_Size.Ho, "0.000;(-0.000)"))

            '「Ｅ’＝Ｅ」
            SetTextToBookmark("S0502_Xhl02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
            ' The slab layout starts with the same h, E' and E values as the side-wall layout, but
            ' writes them to the "l" bookmarks.
            SetTextToBookmark("S0502_Xhl03", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
            '「Ｉ_s=」
            '「（０回目）と（１回目）」

            asc(0) = IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(0).D(0) >= SpS(0).Kai, Format(SpS(0).D(0), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(0).D(0), "0.000;(-0.000)")) & ")" & vbCrLf & New String(vbTab, 6)
            ' This builds the same term list as the side-wall branch, from SpS(0), with depths D
            ' measured as stored and listed from row 0 upward.
            For knt = 1 To (SpS(0).Pc_Cnt - 1)
                asc(0) = asc(0) & " + " & IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(0).D(knt) >= SpS(0).Kai, Format(SpS(0).D(knt), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(0).D(knt), "0.000;(-0.000)")) & ")" & IIf(knt < (SpS(0).Pc_Cnt - 1), vbCrLf & New String(vbTab, 6), "")
            Next

            ' S0502_Xhl05 to Xhl08 take the A coefficients and Kai from SpS(0), the same source as
            ' the expression above.
            SetTextToBookmark("S0502_Xhl04", asc(0))
            SetTextToBookmark("S0502_Xhl05", Format(SpS(0).A(0), "0.000;(-0.000)"))
            SetTextToBookmark("S0502_Xhl06", Format(SpS(0).A(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0502_Xhl07", Format(SpS(0).A(2), "0.0000;(-0.0000)"))
            '「色々
            '亀裂までの全断面のコンクリートの断面二次モーメント"
            SetTextToBookmark("S0502_Xhl08", FormatNumber(SpS(0).Kai, "#,##0.0000"))
            ' This is the same strict D > Kai count as in the side-wall branch. The "l" table rows
            ' follow the same fill rule.
            knt = 0
            cnt(0) = 0
            While SpS(0).Pc_Cnt > knt
                If SpS(0).D(knt) > SpS(0).Kai Then
                    cnt(0) = cnt(0) + 1
                End If
                knt = knt + 1
            End While
            '「Ｉ´の算出」
            SetTextToBookmark("S0502_R_I´l01", FormatNumber(SpS(0).t_Array(0, 4), "#,##0.00000"))
            knt = 0
            Do Until knt > 10
                If knt <= cnt(0) Then
                    'Ａ(i)
                    SetTextToBookmark("S0502_R_Acl" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 0)), "#,##0.00000"))
                    'Ｙ（I)
                    SetTextToBookmark("S0502_R_Ycl" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 1)), IIf(knt = 0, "#,##0.00000", "#,##0.000")))
                    'Ａ(i)Ｙ（i)
                    SetTextToBookmark("S0502_R_AcYcl" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 2)), "#,##0.00000"))
                    'Ａ(i)Ｙ（i)^2
                    SetTextToBookmark("S0502_R_AcYc2l" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(0).t_Array(knt, 3)), "#,##0.00000"))
                End If

                knt = knt + 1
            Loop
            '１０回目の判定
            If cnt(0) < 10 Then
                ' This follows the same rule as the side-wall table: rows cnt(0)+2 to 11 are
                ' passed to TebleDelRange, and row 12 takes t_Array row cnt(0)+1.
                TebleDelRange("S0502_R_Acl12", cnt(0) + 2, 11, 1)
            End If
            'Ａ(i)
            SetTextToBookmark("S0502_R_Acl12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 0)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)
            SetTextToBookmark("S0502_R_AcYcl12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 2)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)^2
            SetTextToBookmark("S0502_R_AcYc2l12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 3)), "#,##0.00000"))
            'Ｉ'
            SetTextToBookmark("S0502_R_I´l12", FormatNumber(Math.Abs(SpS(0).t_Array(cnt(0) + 1, 4)), "#,##0.00000"))
            '「Ｙｃ（Ｌp）」
            SetTextToBookmark("S0502_Ycl01", FormatNumber(SpS(SpS(0).flag).Len_Renamed, "#,##0.00000"))
            ''Ｉ_e（Ｉ_e+Ｉ_s) ―③
            SetTextToBookmark("S0502_Iel01", FormatNumber(SpS(SpS(0).flag).Ie, "#,##0.00000"))

            ''==========================================================================================
            'Ｅ_I´の算出（左右側壁上段の場合）
            '「ｈ－ｙｃ」
            SetTextToBookmark("S0502_Xhr01", Format(C_Size.Ho, "0.000;(-0.000)"))
            'Ｅ=Ｅ’
            SetTextToBookmark("S0502_Xhr02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
            ' The upper right-wall part reuses the SpS(0) bar list, but measures each depth from
            ' the opposite face as C_Size.Bo − D. For example, Bo = 1.000 and D = 0.850 give
            ' 0.150.
            SetTextToBookmark("S0502_Xhr03", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
            ' The first term uses the last row (Pc_Cnt−1), so the list starts from the bar nearest
            ' the opposite face.
            asc(0) = IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf((C_Size.Bo - SpS(0).D(SpS(0).Pc_Cnt - 1)) >= SpS(0).Kai, Format((C_Size.Bo - SpS(0).D(SpS(0).Pc_Cnt - 1)), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format((C_Size.Bo - SpS(0).D(SpS(0).Pc_Cnt - 1)), "0.000;(-0.000)")) & ")" & vbCrLf & New String(vbTab, 6)
            ' This steps down from Pc_Cnt−2 to 0. When Pc_Cnt is 1, the loop body never runs and
            ' the expression keeps a single term.
            For knt = (SpS(0).Pc_Cnt - 2) To 0 Step -1
                ' The line break is left off only at knt = 0, which is the last term in this
                ' reversed order.
                asc(0) = asc(0) & " + " & IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf((C_Size.Bo - SpS(0).D(knt)) >= SpS(0).Kai, Format((C_Size.Bo - SpS(0).D(knt)), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format((C_Size.Bo - SpS(0).D(knt)), "0.000;(-0.000)")) & ")" & IIf(knt > 0, vbCrLf & New String(vbTab, 6), "")
            Next
            SetTextToBookmark("S0502_Xhr04", asc(0))
            ' The coefficients, Kai, t_Array, Len_Renamed and Ie for this part come from SpS(3),
            ' while the depths still come from SpS(0).
            SetTextToBookmark("S0502_Xhr05", Format(SpS(3).A(0), "0.000;(-0.000)"))
            SetTextToBookmark("S0502_Xhr06", Format(SpS(3).A(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0502_Xhr07", Format(SpS(3).A(2), "0.0000;(-0.0000)"))
            '「色々」
            SetTextToBookmark("S0502_Xhr08", FormatNumber(SpS(3).Kai, "#,##0.0000"))
            knt = 0
            cnt(0) = 0
            While SpS(0).Pc_Cnt > knt
                ' The count compares Bo − D from SpS(0) against SpS(3).Kai, which matches the
                ' reversed depths shown in the expression.
                If C_Size.Bo - SpS(0).D(knt) > SpS(3).Kai Then
                    cnt(0) = cnt(0) + 1
                End If
                knt = knt + 1
            End While
            '「Ｉ´の算出」
            SetTextToBookmark("S0502_R_I´r01", FormatNumber(SpS(3).t_Array(0, 4), "#,##0.00000"))
            knt = 0
            Do Until knt > 10
                ' This fills the "r" table rows 01 to cnt(0)+1 from SpS(3).t_Array, in the same
                ' way as the other tables.
                If knt <= cnt(0) Then
                    'Ａ(i)
                    SetTextToBookmark("S0502_R_Acr" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(3).t_Array(knt, 0)), "#,##0.00000"))
                    'Ｙ（I)
                    SetTextToBookmark("S0502_R_Ycr" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(3).t_Array(knt, 1)), IIf(knt = 0, "#,##0.00000", "#,##0.000")))
                    'Ａ(i)Ｙ（i)
                    SetTextToBookmark("S0502_R_AcYcr" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(3).t_Array(knt, 2)), "#,##0.00000"))
                    'Ａ(i)Ｙ（i)^2
                    SetTextToBookmark("S0502_R_AcYc2r" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(3).t_Array(knt, 3)), "#,##0.00000"))
                End If

                knt = knt + 1
            Loop

            '１０回目の判定
            If cnt(0) < 10 Then
                ' Row 12 of the "r" table takes SpS(3).t_Array row cnt(0)+1 after rows cnt(0)+2 to
                ' 11 are passed to TebleDelRange.
                TebleDelRange("S0502_R_Acr12", cnt(0) + 2, 11, 1)
            End If
            'Ａ(i)
            SetTextToBookmark("S0502_R_Acr12", FormatNumber(Math.Abs(SpS(3).t_Array(cnt(0) + 1, 0)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)
            SetTextToBookmark("S0502_R_AcYcr12", FormatNumber(Math.Abs(SpS(3).t_Array(cnt(0) + 1, 2)), "#,##0.00000"))
            'Ａ(i)Ｙ（i)^2
            SetTextToBookmark("S0502_R_AcYc2r12", FormatNumber(Math.Abs(SpS(3).t_Array(cnt(0) + 1, 3)), "#,##0.00000"))
            'Ｉ'
            SetTextToBookmark("S0502_R_I´r12", FormatNumber(Math.Abs(SpS(3).t_Array(cnt(0) + 1, 4)), "#,##0.00000"))
            'ピッチの長さＹｃ（Ｌp）
            SetTextToBookmark("S0502_Ycr01", FormatNumber(SpS(3).Len_Renamed, "#,##0.00000"))
            'Ｉ_e（Ｉ_e+Ｉ_s) ―③
            SetTextToBookmark("S0502_Ier01", FormatNumber(SpS(3).Ie, "#,##0.00000"))

            '== ④ 鉄筋位置における圧縮ひずみの算定 ==
            SetTextToBookmark("S0502_LR01", IIf(SpS(0).flag = 0, "①左側壁", "②右側壁"))
            'ピッチの長さＹｃ（Ｌp）
            SetTextToBookmark("S0502_Yc02", FormatNumber(SpS(SpS(0).flag).Len_Renamed, "#,##0.00000"))
            'Ｉ_e（Ｉ_e+Ｉ_s) ―③
            SetTextToBookmark("S0502_Ie02", FormatNumber(SpS(SpS(0).flag).Ie, "#,##0.00000"))

        End If '-- P_Size.Kata

        '== ⑥ コンクリートの圧縮縁ひずみの算定
        '「10.0」
        SetTextToBookmark("S0502_εt01", "10.0")
        '「Ｅ_c Ｉ_e」
        SetTextToBookmark("S0502_εt02", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        ' The compression-edge strain block always uses SpS(0), whichever P_Size.Kata branch ran
        ' above. The depth shown is the last row's D.
        SetTextToBookmark("S0502_εt03", Format(SpS(0).Ie, "0.00000;(-0.00000)"))
        SetTextToBookmark("S0502_εt04", Format(SpS(0).D(SpS(0).Pc_Cnt - 1), "0.000;(-0.000)"))
        SetTextToBookmark("S0502_εt05", Format(SpS(0).Kai, "0.00000;(-0.00000)"))
        ' Et is multiplied by 10^6 for display. For example, Et = 0.000123456 shows as 123.456.
        SetTextToBookmark("S0502_εt06", FormatNumber(SpS(0).Et * 10 ^ 6, "#,##0.000"))


        SetTextToBookmark("S0502_T01", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
        SetTextToBookmark("S0502_T02", Format(SpS(0).Et * (10 ^ 6), "0.000;(-0.000)"))
        ' The bar count prefix here follows the same rule as the Ｉ_s terms: the last row's n,
        ' shown only when it is above 1.
        SetTextToBookmark("S0502_T03", IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP, "0.0;(-0.0)"))
        'Ｔ１（，j）
        SetTextToBookmark("S0502_T04", FormatNumber(SpS(0).T, "#,##0.000"))

        '２）ひびわれ幅の算定Ｗk
        'ｋｐｊ_p = 鉄筋径No/17.5
        SetTextToBookmark("S0502_δ01", IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "･", "") & "ｋp")
        'ｔ^(*)=ｋｐｊ_p/{2.5(Ｔｊ（pi)-2)}
        'ｋｐｊ_p = ｋｐｊ
        ' 「kpjｴﾝﾄﾞﾛﾝ（被り）から被りを指定する」

        SetTextToBookmark("S0502_δ02", Format(SpS(0).T, "0.000;(-0.000)"))
        'ｋｐｊ_p = ｋｐｊ
        ' 「kpjｴﾝﾄﾞﾛﾝ（被り）から被りを指定する」
        SetTextToBookmark("S0502_δ03", IIf(SpS(0).n(SpS(0).Pc_Cnt - 1) > 1, CStr(SpS(0).n(SpS(0).Pc_Cnt - 1)) & "×", "") & Format(Gosei.Kp, "0.0;(-0.0)"))

        '「δ=1000t^(*)」(mm)(10-5)十乗から(mm)
        SetTextToBookmark("S0502_δ04", FormatNumber(SpS(0).Derta * 1000, "#,##0.000"))
        'δ´＝t^(*) ｋｐｊ（{ｃ+（ϕ_p)／2}/(Ｔｊ（pi)-Ｘ_ｊ-ｋｐｊ_p)) (×10-5)
        SetTextToBookmark("S0502_δ´01", Format(SpS(0).Derta * 1000, "0.000;(-0.000)"))
        ', m = ｎｊ
        SetTextToBookmark("S0502_δ´02", Format(Zai.Nc, "0;(-0)"))

        'δ´=δ´＝t^(*) ｋｐｊ（{ｃ+（ϕ_p)／2}/(Ｔｊ（pi)-Ｘ_ｊ-ｋｐｊ_p)) (×10-5)
        SetTextToBookmark("S0502_δ´03", FormatNumber(SpS(0).Derta_d * 100000, "#,##0.000"))

        '3) 等価曲率の算定
        'θ’＝δ＝t^(*) ｋｐｊ（{ｃ+（ϕ_p)／2}/(Ｔｊ（pi)-Ｘ_ｊ-ｋｐｊ_p)) (×10-5)
        SetTextToBookmark("S0502_θ01", Format(SpS(0).Derta_d * 100000, "0.000;(-0.000)"))
        ' The depth and Kai here repeat the values in S0502_εt04 and εt05, so the curvature
        ' formula shows the same inputs as the strain formula.
        SetTextToBookmark("S0502_θ02", Format(SpS(0).D(SpS(0).Pc_Cnt - 1), "0.000;(-0.000)"))
        SetTextToBookmark("S0502_θ03", Format(SpS(0).Kai, "0.00000;(-0.00000)"))
        'θ＝{θ’＝δ＝t^(*) ｋｐｊ｛ｃ+(ϕ_p)／2}}/(Ｔｊ（pi)-Ｘｊ-ｋｐｊ_p)}*10-5"
        SetTextToBookmark("S0502_θ04", FormatNumber(SpS(0).Seita * 100000, "#,##0.000"))

        ''==========================================================================================
        '＜（2）ｋθの算定について＞
        '「10.0」(mm)
        SetTextToBookmark("S0502_kθ01", "10.0")
        'ｋθ＝θ_，pj÷10-5
        SetTextToBookmark("S0502_kθ02", Format(SpS(0).Seita * 100000, "0.000;(-0.000)"))

        'ｋｓ
        SetTextToBookmark("S0502_kθ03", FormatNumber(SpS(0).KS * 0.00001, "#,##0.000"))


        ''==========================================================================================
        'Ａ_I´の算出

        SetTextToBookmark("S0502_Xvu01", Format(C_Size.Bo, "0.000;(-0.000)"))
        ' The "vu" part uses SpS(1) and measures depths from the other face as C_Size.Ho − D, in
        ' the same way the right wall used Bo − D.
        SetTextToBookmark("S0502_Xvu02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
        SetTextToBookmark("S0502_Xvu03", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))

        ' For example, Ho = 0.800 and a last-row D of 0.700 give a first term ending in
        ' "(0.100－Ｘ)" when 0.100 is at least Kai.
        asc(0) = IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf((C_Size.Ho - SpS(1).D(SpS(1).Pc_Cnt - 1)) >= SpS(1).Kai, Format((C_Size.Ho - SpS(1).D(SpS(1).Pc_Cnt - 1)), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format((C_Size.Ho - SpS(1).D(SpS(1).Pc_Cnt - 1)), "0.000;(-0.000)")) & ")" & vbCrLf & New String(vbTab, 6)
        For knt = (SpS(1).Pc_Cnt - 2) To 0 Step -1
            ' "IIf(knt <= 0, ...)" leaves the break off only after the row-0 term, which is the
            ' last one in this downward loop.
            asc(0) = asc(0) & " + " & IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf((C_Size.Ho - SpS(1).D(knt)) >= SpS(1).Kai, Format((C_Size.Ho - SpS(1).D(knt)), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format((C_Size.Ho - SpS(1).D(knt)), "0.000;(-0.000)")) & ")" & IIf(knt <= 0, "", vbCrLf & New String(vbTab, 6))
        Next
        SetTextToBookmark("S0502_Xvu04", asc(0))
        SetTextToBookmark("S0502_Xvu05", Format(SpS(1).A(0), "0.000;(-0.000)"))
        SetTextToBookmark("S0502_Xvu06", Format(SpS(1).A(1), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0502_Xvu07", Format(SpS(1).A(2), "0.0000;(-0.0000)"))
        '「色々
        '亀裂までの全断面のコンクリートの断面二次モーメント"
        SetTextToBookmark("S0502_Xvu08", FormatNumber(SpS(1).Kai, "#,##0.0000"))
        knt = 0
        cnt(0) = 0
        While SpS(1).Pc_Cnt > knt
            ' This counts the rows whose Ho − D is strictly above SpS(1).Kai. That count sets how
            ' many "u" rows are filled.
            If (C_Size.Ho - SpS(1).D(knt)) > SpS(1).Kai Then
                cnt(0) = cnt(0) + 1
            End If
            knt = knt + 1
        End While
        '「Ｉ´の算出」
        SetTextToBookmark("S0502_R_I´u01", FormatNumber(SpS(1).t_Array(0, 4), "#,##0.00000"))
        knt = 0
        Do Until knt > 10
            ' Rows 01 to cnt(0)+1 of the "u" table take SpS(1).t_Array. The first Y(i) uses five
            ' decimals and the rest use three.
            If knt <= cnt(0) Then
                'Ａ(i)
                SetTextToBookmark("S0502_R_Acu" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(1).t_Array(knt, 0)), "#,##0.00000"))
                'Ｙ（I)
                SetTextToBookmark("S0502_R_Ycu" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(1).t_Array(knt, 1)), IIf(knt = 0, "#,##0.00000", "#,##0.000")))
                'Ａ(i)Ｙ（i)
                SetTextToBookmark("S0502_R_AcYcu" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(1).t_Array(knt, 2)), "#,##0.00000"))
                'Ａ(i)Ｙ（i)^2
                SetTextToBookmark("S0502_R_AcYc2u" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(1).t_Array(knt, 3)), "#,##0.00000"))
            End If

            knt = knt + 1
        Loop

        '１０回目の判定
        If cnt(0) < 10 Then
            ' Row 12 of the "u" table takes SpS(1).t_Array row cnt(0)+1.
            TebleDelRange("S0502_R_Acu12", cnt(0) + 2, 11, 1)
        End If
        'Ａ(i)
        SetTextToBookmark("S0502_R_Acu12", FormatNumber(Math.Abs(SpS(1).t_Array(cnt(0) + 1, 0)), "#,##0.00000"))
        'Ａ(i)Ｙ（i)
        SetTextToBookmark("S0502_R_AcYcu12", FormatNumber(Math.Abs(SpS(1).t_Array(cnt(0) + 1, 2)), "#,##0.00000"))
        'Ａ(i)Ｙ（i)^2
        SetTextToBookmark("S0502_R_AcYc2u12", FormatNumber(Math.Abs(SpS(1).t_Array(cnt(0) + 1, 3)), "#,##0.00000"))
        'Ｉ'
        SetTextToBookmark("S0502_R_I´u12", FormatNumber(Math.Abs(SpS(1).t_Array(cnt(0) + 1, 4)), "#,##0.00000"))

        'ピッチの長さＹｃ（Ｌp）
        SetTextToBookmark("S0502_Ycu01", FormatNumber(SpS(1).Len_Renamed, "#,##0.00000"))
        'Ｉ_e（Ｉ_e+Ｉ_s) ―③
        SetTextToBookmark("S0502_Ieu01", FormatNumber(SpS(1).Ie, "#,##0.00000"))

        ''==========================================================================================
        'Ｅ_I´の算出（底版の場合）
        '「Ｂ_o」
        SetTextToBookmark("S0502_Xvb01", Format(C_Size.Bo, "0.000;(-0.000)"))
        '「Ｅ’＝Ｅ」
        SetTextToBookmark("S0502_Xvb02", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
        ' The bottom-slab part builds its expression from the SpS(1) depths as stored, in upward
        ' order. Its A coefficients, Kai, t_Array, Len_Renamed and Ie come from SpS(2).
        SetTextToBookmark("S0502_Xvb03", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        '「Ｉ_s=」
        '「（０回目）と（１回目）」
        asc(0) = IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(1).D(0) >= SpS(1).Kai, Format(SpS(1).D(0), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(1).D(0), "0.000;(-0.000)")) & ")" & vbCrLf & New String(vbTab, 6)
        For knt = 1 To SpS(1).Pc_Cnt - 1
            ' The break is left off when knt reaches Pc_Cnt−1, which is the last term of this
            ' upward loop.
            asc(0) = asc(0) & " + " & IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP * (10 ^ -6), "0.0000000;(-0.0000000)") & "×(" & IIf(SpS(1).D(knt) >= SpS(1).Kai, Format(SpS(1).D(knt), "0.000;(-0.000)") & "－Ｘ", "Ｘ－" & Format(SpS(1).D(knt), "0.000;(-0.000)")) & ")" & IIf(knt >= (SpS(1).Pc_Cnt - 1), "", vbCrLf & New String(vbTab, 6))
        Next
        SetTextToBookmark("S0502_Xvb04", asc(0))
        SetTextToBookmark("S0502_Xvb05", Format(SpS(2).A(0), "0.000;(-0.000)"))
        SetTextToBookmark("S0502_Xvb06", Format(SpS(2).A(1), "0.0000;(-0.0000)"))
        SetTextToBookmark("S0502_Xvb07", Format(SpS(2).A(2), "0.0000;(-0.0000)"))
        '「色々」
        SetTextToBookmark("S0502_Xvb08", FormatNumber(SpS(2).Kai, "#,##0.0000"))
        knt = 0
        cnt(0) = 0
        While SpS(1).Pc_Cnt > knt
            ' This counts SpS(1) depths that are strictly greater than SpS(2).Kai, because the
            ' depth list and Kai here come from different SpS entries.
            If SpS(1).D(knt) > SpS(2).Kai Then
                cnt(0) = cnt(0) + 1
            End If
            knt = knt + 1
        End While
        '「Ｉ´の算出」
        SetTextToBookmark("S0502_R_I´b01", FormatNumber(SpS(2).t_Array(0, 4), "#,##0.00000"))
        knt = 0
        Do Until knt > 10
            ' This fills the "b" table rows 01 to cnt(0)+1 from SpS(2).t_Array.
            If knt <= cnt(0) Then
                'Ａ(i)
                SetTextToBookmark("S0502_R_Acb" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(2).t_Array(knt, 0)), "#,##0.00000"))
                'Ｙ（I)
                SetTextToBookmark("S0502_R_Ycb" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(2).t_Array(knt, 1)), IIf(knt = 0, "#,##0.00000", "#,##0.000")))
                'Ａ(i)Ｙ（i)
                SetTextToBookmark("S0502_R_AcYcb" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(2).t_Array(knt, 2)), "#,##0.00000"))
                'Ａ(i)Ｙ（i)^2
                SetTextToBookmark("S0502_R_AcYc2b" & Format(knt + 1, "00"), FormatNumber(Math.Abs(SpS(2).t_Array(knt, 3)), "#,##0.00000"))
            End If
            knt = knt + 1
        Loop

        '１０回目の判定
        If cnt(0) < 10 Then
            ' Row 12 of the "b" table takes SpS(2).t_Array row cnt(0)+1.
            TebleDelRange("S0502_R_Acb12", cnt(0) + 2, 11, 1)
        End If
        'Ａ(i)
        SetTextToBookmark("S0502_R_Acb12", FormatNumber(Math.Abs(SpS(2).t_Array(cnt(0) + 1, 0)), "#,##0.00000"))
        'Ａ(i)Ｙ（i)
        SetTextToBookmark("S0502_R_AcYcb12", FormatNumber(Math.Abs(SpS(2).t_Array(cnt(0) + 1, 2)), "#,##0.00000"))
        'Ａ(i)Ｙ（i)^2
        SetTextToBookmark("S0502_R_AcYc2b12", FormatNumber(Math.Abs(SpS(2).t_Array(cnt(0) + 1, 3)), "#,##0.00000"))
        'Ｉ'
        SetTextToBookmark("S0502_R_I´b12", FormatNumber(Math.Abs(SpS(2).t_Array(cnt(0) + 1, 4)), "#,##0.00000"))

        'ピッチの長さＹｃ（Ｌp）
        SetTextToBookmark("S0502_Ycb01", FormatNumber(SpS(2).Len_Renamed, "#,##0.00000"))
        'Ｉ_e（Ｉ_e+Ｉ_s) ―③
        SetTextToBookmark("S0502_Ieb01", FormatNumber(SpS(2).Ie, "#,##0.00000"))

        ''==========================================================================================
        'Ｅ_I´の算定（頂版か底版の場合）
        SetTextToBookmark("S0502_LR02", IIf(SpS(1).flag = 1, "①頂版", "②底版"))
        'ピッチの長さＹｃ（Ｌp）
        SetTextToBookmark("S0502_Yc03", FormatNumber(SpS(SpS(1).flag).Len_Renamed, "#,##0.00000"))
        'Ｉ_e（Ｉ_e+Ｉ_s) ―③
        SetTextToBookmark("S0502_Ie03", FormatNumber(SpS(SpS(1).flag).Ie, "#,##0.00000"))


        '== ⑥ コンクリートの圧縮縁ひずみの算定
        '「10.0」(mm)
        SetTextToBookmark("S0502_εt07", "10.0")
        '「10^5Ｅ_c Ｉ_e」
        SetTextToBookmark("S0502_εt08", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        ' The line after this one uses IIf, which evaluates both of its branches. Both SpS(1).d(0)
        ' and SpS(1).d(Pc_Cnt−1) are therefore read, whichever flag is set. When flag is 1 the
        ' value shown is Ho − d(0); otherwise it is d(Pc_Cnt−1).
        SetTextToBookmark("S0502_εt09", Format(SpS(1).Ie, "0.00000;(-0.00000)"))
        '「Ｘ_u」（中立軸位置）（mm)
        SetTextToBookmark("S0502_εt10", Format(IIf(SpS(1).flag = 1, C_Size.Ho - SpS(1).d(0), SpS(1).d(SpS(1).Pc_Cnt - 1)), "0.000;(-0.000)"))
        SetTextToBookmark("S0502_εt11", Format(SpS(1).Kai, "0.00000;(-0.00000)"))
        'Ｅ_t =　(10^6)Ｅ_t
        SetTextToBookmark("S0502_εt12", FormatNumber(SpS(1).Et * 10 ^ 6, "#,##0.000"))

        '１）曲げひび割れ以前の状態の算定T
        'Ｇ_c 　{Ｃ)10}/(10^5Ｅ_c)(10^5）
        SetTextToBookmark("S0502_T05", Format(PC_def.Ep * 1000 * (10 ^ -8), "0.0;(-0.0)"))
        '「Q_u」 Ｕ (10(e_t+1))/(10^6Ｅ_t)(10^6) 
        SetTextToBookmark("S0502_T06", Format(SpS(1).Et * (10 ^ 6), "0.000;(-0.000)"))
        '求める配筋
        If SpS(1).flag = 1 Then
            ' SpS(1).flag picks which bar row supplies the count prefix. Flag 1 uses n(0), flag 2
            ' uses n(Pc_Cnt−1), and any other value shows AP with no prefix.
            SetTextToBookmark("S0502_T07", IIf(SpS(1).n(0) > 1, CStr(SpS(1).n(0)) & "×", "") & Format(PC_def.AP, "0.0;(-0.0)"))
        ElseIf SpS(1).flag = 2 Then
            SetTextToBookmark("S0502_T07", IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(PC_def.AP, "0.0;(-0.0)"))
        Else
            SetTextToBookmark("S0502_T07", Format(PC_def.AP, "0.0;(-0.0)"))
        End If
        SetTextToBookmark("S0502_T08", FormatNumber(SpS(1).T, "#,##0.000"))

        '２）ひびわれ幅の算定
        '「ｋｐ」1	Ｔ_(p)	Ｋ_p 求める配筋・制御位置
        '「ｋｐ」
        If SpS(1).flag = 1 Then
            ' This uses the same three-way flag choice as S0502_T07, but joins the count to "ｋp"
            ' with "･" instead of "×".
            SetTextToBookmark("S0502_δ05", IIf(SpS(1).n(0) > 1, CStr(SpS(1).n(0)) & "･", "") & "ｋp")
        ElseIf SpS(1).flag = 2 Then
            SetTextToBookmark("S0502_δ05", IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "･", "") & "ｋp")
        Else
            SetTextToBookmark("S0502_δ05", "ｋp")
        End If
        'T^(*) 「T^(*)=ｋｐｊ_p/{2.5(Ｔｊ（pi)-2c)}」
        SetTextToBookmark("S0502_δ06", Format(SpS(1).T, "0.000;(-0.000)"))
        'ｋ_(pj) 求める配筋・制御位置
        If SpS(1).flag = 1 Then
            ' This is again the three-way flag choice, here prefixing Gosei.Kp.
            SetTextToBookmark("S0502_δ07", IIf(SpS(1).n(0) > 1, CStr(SpS(1).n(0)) & "×", "") & Format(Gosei.Kp, "0.0;(-0.0)"))
        ElseIf SpS(1).flag = 2 Then
            SetTextToBookmark("S0502_δ07", IIf(SpS(1).n(SpS(1).Pc_Cnt - 1) > 1, CStr(SpS(1).n(SpS(1).Pc_Cnt - 1)) & "×", "") & Format(Gosei.Kp, "0.0;(-0.0)"))
        Else
            SetTextToBookmark("S0502_δ07", Format(Gosei.Kp, "0.0;(-0.0)"))
        End If
        'δ:ひびわれ幅（mm) 「δ=1000t^(*)」
        SetTextToBookmark("S0502_δ08", FormatNumber(SpS(1).Derta * 1000, "#,##0.000"))
        '「δ´^(*)=t^(*) ｋｐｊ（{ｃ+(ϕp)／2}/(Ｔｊ（pi)-Ｘｊ-ｋｐｊ_p)) (×10-5)」
        SetTextToBookmark("S0502_δ´04", Format(SpS(1).Derta * 1000, "0.000;(-0.000)"))
        ' The same Zai.Nc value is shown here as in the S0502_δ´02 bookmark of the first strain
        ' block.
        SetTextToBookmark("S0502_δ´05", Format(Zai.Nc, "0;(-0)"))
        'δ´＝δ´^(*) 
        SetTextToBookmark("S0502_δ´06", FormatNumber(SpS(1).Derta_d * 100000, "#,##0.000"))
        '３）等価曲率の算定
        'θ^(*)＝{θ’^(*)=δ´^(*) ｋｐｊ｛ｃ+(ϕ_p)／2}}/(Ｔｊ（pi)-Ｘｊ-ｋｐｊ_p)}*10-5"
        'θ^(*)＝{θ’^(*)=δ´^(*)={t^(*) ｋｐｊ｛ｃ+(ϕp)／2}}/(Ｔｊ（pi)-Ｘｊ-ｋｐｊ_p)}*10-5"
        SetTextToBookmark("S0502_θ05", Format(SpS(1).Derta_d * 100000, "0.000;(-0.000)"))
        'Ｘｊ
        If SpS(1).flag = 1 Then
            ' This matches S0502_εt10: flag 1 gives Ho − d(0), flag 2 gives the last row's d, and
            ' any other flag leaves the bookmark empty.
            SetTextToBookmark("S0502_θ06", Format(C_Size.Ho - SpS(1).d(0), "0.000;(-0.000)"))
        ElseIf SpS(1).flag = 2 Then
            SetTextToBookmark("S0502_θ06", Format(SpS(1).d(SpS(1).Pc_Cnt - 1), "0.000;(-0.000)"))
        Else
            SetTextToBookmark("S0502_θ06", "")
        End If
        SetTextToBookmark("S0502_θ07", Format(SpS(1).Kai, "0.00000;(-0.00000)"))
        'θ 「θ^(*)={θ’^(*)=δ´^(*) ｋｐｊ｛ｃ+(ϕ_p)／2}}/(Ｔｊ（pi)-Ｘｊ-ｋｐｊ_p)}*10-5"
        SetTextToBookmark("S0502_θ08", FormatNumber(SpS(1).Seita * 100000, "#,##0.000"))
        '＜（2）ｋθの算定について＞
        SetTextToBookmark("S0502_kθ04", "10.0")
        ' Seita and KS are scaled by 10^5 and 10^-5 in the same way as in the SpS(0) block above.
        SetTextToBookmark("S0502_kθ05", Format(SpS(1).Seita * 100000, "0.000;(-0.000)"))
        'ｋθ（数値)).T^3(*) ｋｓ　(×10-5)
        SetTextToBookmark("S0502_kθ06", FormatNumber(SpS(1).KS * 0.00001, "#,##0.000"))

        ''==========================================================================================
        '水平方向
        If Zai.Kata = 0 Then
            ' The / operator divides as floating point, and Mod keeps the fraction. Only an exact
            ' odd quotient gives 1. For example, Tugite = 6 and L = 2 give 3, and 3 Mod 2 = 1, so
            ' block 0201 is kept. A quotient of 3.5 gives 1.5 and falls to the Else branch.
            If (Zai.Tugite / C_Size.L) Mod 2 = 1 Then
                ' Of the four horizontal blocks 0201 to 0204, DelRange is called on the three not
                ' chosen here. Exactly one of the four branches runs.
                DelRange("S0502_0202")
                DelRange("S0502_0203")
                DelRange("S0502_0204")
                SetTextToBookmark("S0502_δc01", FormatNumber(Gosei.Derut_c(0), "#,##0.000000"))
                ' Int(Tugite / (2L)) Mod 2 decides whether S0502_δsp01 is blanked. With Tugite = 6
                ' and L = 2, Int(1.5) = 1, so it is left as it is.
                If Int(Zai.Tugite / (2 * C_Size.L)) Mod 2 <> 1 Then
                    SetTextToBookmark("S0502_δsp01", "")
                End If
                ' Derut_sp is scaled by 0.001 before display, while Derut_c is shown as stored.
                SetTextToBookmark("S0502_δsp02", FormatNumber(Gosei.Derut_sp(0) * 0.001, "#,##0.000000"))
                SetTextToBookmark("S0502_δa01", Format(Gosei.Derut_c(0), "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa02", Format(Gosei.Derut_sp(0) * 0.001, "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa03", FormatNumber(Gosei.HeniH, "#,##0.000000"))
            Else
                ' For example, Tugite = 4 and L = 2 give 2, an even quotient, so block 0202 is
                ' kept. Int(4/4) = 1, so S0502_δsp03 is not blanked.
                DelRange("S0502_0201")
                DelRange("S0502_0203")
                DelRange("S0502_0204")
                SetTextToBookmark("S0502_δc02", FormatNumber(Gosei.Derut_c(0), "#,##0.000000"))
                If Int(Zai.Tugite / (2 * C_Size.L)) Mod 2 <> 1 Then
                    SetTextToBookmark("S0502_δsp03", "")
                End If
                SetTextToBookmark("S0502_δsp04", FormatNumber(Gosei.Derut_sp(0) * 0.001, "#,##0.000000"))
                SetTextToBookmark("S0502_δa04", Format(Gosei.Derut_c(0), "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa05", Format(Gosei.Derut_sp(0) * 0.001, "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa06", FormatNumber(Gosei.HeniH, "#,##0.000000"))
            End If
        ElseIf ((Zai.Tugite / C_Size.L) + 1) Mod 2 = 1 Then
            ' When Zai.Kata is not 0, the test shifts to (Tugite/L)+1. An exact even quotient
            ' selects block 0203: for example, 4/2 + 1 = 3 and 3 Mod 2 = 1.
            DelRange("S0502_0201")
            DelRange("S0502_0202")
            DelRange("S0502_0204")
            SetTextToBookmark("S0502_δc03", FormatNumber(Gosei.Derut_c(0), "#,##0.000000"))
            ' With Tugite = 4 and L = 2, Int(3/2) = 1, so S0502_δsp05 keeps its text.
            If Int(((Zai.Tugite / C_Size.L) + 1) / 2) Mod 2 <> 1 Then
                SetTextToBookmark("S0502_δsp05", "")
            End If
            SetTextToBookmark("S0502_δsp06", FormatNumber(Gosei.Derut_sp(0) * 0.001, "#,##0.000000"))
            SetTextToBookmark("S0502_δa07", Format(Gosei.Derut_c(0), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa08", Format(Gosei.Derut_sp(0) * 0.001, "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa09", FormatNumber(Gosei.HeniH, "#,##0.000000"))
        Else
            ' Every other quotient lands in block 0204. For example, 6/2 + 1 = 4, and Int(4/2) = 2
            ' is even, so S0502_δsp07 is blanked.
            DelRange("S0502_0201")
            DelRange("S0502_0202")
            DelRange("S0502_0203")
            SetTextToBookmark("S0502_δc04", FormatNumber(Gosei.Derut_c(0), "#,##0.000000"))
            If Int(((Zai.Tugite / C_Size.L) + 1) / 2) Mod 2 <> 1 Then
                SetTextToBookmark("S0502_δsp07", "")
            End If
            SetTextToBookmark("S0502_δsp08", FormatNumber(Gosei.Derut_sp(0) * 0.001, "#,##0.000000"))
            SetTextToBookmark("S0502_δa10", Format(Gosei.Derut_c(0), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa11", Format(Gosei.Derut_sp(0) * 0.001, "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa12", FormatNumber(Gosei.HeniH, "#,##0.000000"))
        End If

        '鉛直方向
        If Zai.Kata = 0 Then
            ' The vertical direction repeats the horizontal selection with the same Tugite/L
            ' tests. It works on blocks 0205 to 0208 and uses index 1 of Derut_c and Derut_sp
            ' together with HeniV.
            If (Zai.Tugite / C_Size.L) Mod 2 = 1 Then
                DelRange("S0502_0206")
                DelRange("S0502_0207")
                DelRange("S0502_0208")
                SetTextToBookmark("S0502_δc05", FormatNumber(Gosei.Derut_c(1), "#,##0.000000"))
                If Int(Zai.Tugite / (2 * C_Size.L)) Mod 2 <> 1 Then
                    SetTextToBookmark("S0502_δsp09", "")
                End If
                SetTextToBookmark("S0502_δsp10", FormatNumber(Gosei.Derut_sp(1) * 0.001, "#,##0.000000"))
                SetTextToBookmark("S0502_δa13", Format(Gosei.Derut_c(1), "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa14", Format(Gosei.Derut_sp(1) * 0.001, "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa15", FormatNumber(Gosei.HeniV, "#,##0.000000"))
            Else
                ' With an even quotient and Zai.Kata 0, block 0206 is kept.
                DelRange("S0502_0205")
                DelRange("S0502_0207")
                DelRange("S0502_0208")
                SetTextToBookmark("S0502_δc06", FormatNumber(Gosei.Derut_c(1), "#,##0.000000"))
                If Int(Zai.Tugite / (2 * C_Size.L)) Mod 2 <> 1 Then
                    SetTextToBookmark("S0502_δsp11", "")
                End If
                SetTextToBookmark("S0502_δsp12", FormatNumber(Gosei.Derut_sp(1) * 0.001, "#,##0.000000"))
                SetTextToBookmark("S0502_δa16", Format(Gosei.Derut_c(1), "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa17", Format(Gosei.Derut_sp(1) * 0.001, "0.000000;(-0.000000)"))
                SetTextToBookmark("S0502_δa18", FormatNumber(Gosei.HeniV, "#,##0.000000"))
            End If
        ElseIf ((Zai.Tugite / C_Size.L) + 1) Mod 2 = 1 Then
            ' Block 0207 is the Zai.Kata ≠ 0 case with (Tugite/L)+1 odd.
            DelRange("S0502_0205")
            DelRange("S0502_0206")
            DelRange("S0502_0208")
            SetTextToBookmark("S0502_δc07", FormatNumber(Gosei.Derut_c(1), "#,##0.000000"))
            If Int(((Zai.Tugite / C_Size.L) + 1) / 2) Mod 2 <> 1 Then
                SetTextToBookmark("S0502_δsp13", "")
            End If
            SetTextToBookmark("S0502_δsp14", FormatNumber(Gosei.Derut_sp(1) * 0.001, "#,##0.000000"))
            SetTextToBookmark("S0502_δa19", Format(Gosei.Derut_c(1), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa20", Format(Gosei.Derut_sp(1) * 0.001, "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa21", FormatNumber(Gosei.HeniV, "#,##0.000000"))
        Else
            ' Block 0208 is the remaining case, and DelRange is called on blocks 0205 to 0207.
            DelRange("S0502_0205")
            DelRange("S0502_0206")
            DelRange("S0502_0207")
            SetTextToBookmark("S0502_δc08", FormatNumber(Gosei.Derut_c(1), "#,##0.000000"))
            If Int(((Zai.Tugite / C_Size.L) + 1) / 2) Mod 2 <> 1 Then
                SetTextToBookmark("S0502_δsp15", "")
            End If
            SetTextToBookmark("S0502_δsp16", FormatNumber(Gosei.Derut_sp(1) * 0.001, "#,##0.000000"))
            SetTextToBookmark("S0502_δa22", Format(Gosei.Derut_c(1), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa23", Format(Gosei.Derut_sp(1) * 0.001, "0.000000;(-0.000000)"))
            SetTextToBookmark("S0502_δa24", FormatNumber(Gosei.HeniV, "#,##0.000000"))
        End If

        ''==========================================================================================
        SetTextToBookmark("S0502_03δ01", Format(Gosei.HeniH * 1000, "0.000;(-0.000)"))
        ' HeniH and HeniV are multiplied by 1000 here, while the δa bookmarks above show them
        ' without scaling.
        SetTextToBookmark("S0502_03δ02", Format(Gosei.HeniV * 1000, "0.000;(-0.000)"))
        SetTextToBookmark("S0502_03X01", Format(Gosei.X_data, "0.0;(-0.0)"))

        ' The expression simplifies to 30·X·(Tugite − X), because the X³ terms cancel. For
        ' example, Tugite = 4 and X_data = 1 give 16 × (3.28125 + 2.34375) = 90. The result is
        ' rounded to a whole number by "0;(-0)".
        SetTextToBookmark("S0502_03Ih01", Format(Zai.Tugite ^ 2 * (10 * (2 * Gosei.X_data / Zai.Tugite - 3 * Gosei.X_data ^ 2 / Zai.Tugite ^ 2 + Gosei.X_data ^ 3 / Zai.Tugite ^ 3) + 10 * (Gosei.X_data / Zai.Tugite - Gosei.X_data ^ 3 / Zai.Tugite ^ 3)), "0;(-0)"))
        SetTextToBookmark("S0502_03Ih02", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        SetTextToBookmark("S0502_03Ih03", Format(Gosei.HeniH * 1000, "0.000;(-0.000)"))
        ' Only index 1 of Gosei.IH is shown after the Ih formula. Index 0 appears in the summary
        ' rows below.
        SetTextToBookmark("S0502_03Ih04", FormatNumber(Gosei.IH(1), "#,##0.0000"))

        ' This is the same expression as the horizontal one, so S0502_03Iv01 always matches
        ' S0502_03Ih01.
        SetTextToBookmark("S0502_03Iv01", Format(Zai.Tugite ^ 2 * (10 * (2 * Gosei.X_data / Zai.Tugite - 3 * Gosei.X_data ^ 2 / Zai.Tugite ^ 2 + Gosei.X_data ^ 3 / Zai.Tugite ^ 3) + 10 * (Gosei.X_data / Zai.Tugite - Gosei.X_data ^ 3 / Zai.Tugite ^ 3)), "0;(-0)"))
        SetTextToBookmark("S0502_03Iv02", Format(Zai.Ec * 1000 * (10 ^ -7), "0.00;(-0.00)"))
        SetTextToBookmark("S0502_03Iv03", Format(Gosei.HeniV * 1000, "0.000;(-0.000)"))
        SetTextToBookmark("S0502_03Iv04", FormatNumber(Gosei.IV(1), "#,##0.0000"))

        ' The Do ... Loop While body runs for knt = 0 and 1. It fills summary rows 01 and 02 from
        ' index 0 and 1 of Gosei.A, IH, IV, EA, EIh and EIv.
        knt = 0
        Do
            SetTextToBookmark("S0502_03R_Ac" & Format(knt + 1, "00"), FormatNumber(Gosei.A(knt), "#,##0.000000"))
            SetTextToBookmark("S0502_03R_Ih" & Format(knt + 1, "00"), FormatNumber(Gosei.IH(knt), "#,##0.0000"))
            SetTextToBookmark("S0502_03R_Iv" & Format(knt + 1, "00"), FormatNumber(Gosei.IV(knt), "#,##0.0000"))
            SetTextToBookmark("S0502_03R_EAeq" & Format(knt + 1, "00"), FormatNumber(Gosei.EA(knt), "#,##0"))
            SetTextToBookmark("S0502_03R_EIheq" & Format(knt + 1, "00"), FormatNumber(Gosei.EIh(knt), "#,##0"))
            SetTextToBookmark("S0502_03R_EIveq" & Format(knt + 1, "00"), FormatNumber(Gosei.EIv(knt), "#,##0"))
            knt = knt + 1
        Loop While knt <= 1

    End Sub
#End Region

End Module
