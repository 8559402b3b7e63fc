' Prints a section-property table for the case chosen by flag. It counts the qualifying strands,
' draws a grid sized to that count, writes the header, then writes one row per part from
' SpS(flag).t_Array. Text goes through Lprint and Psisu at fixed horizontal positions while the
' shared CurrentY moves down row by row, and grid lines are drawn directly on the chosen Graphics.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Module Print00
	
	Public Sub Print_4H(ByRef imgprt As String, ByRef flag As Short)
		Dim kai As Double
		Dim MH As Double
		Dim XX As Double
		Dim NN As Short
		Dim KK As Short
		Dim pos As Short
        Dim ST As String
        Dim gg As Object
        Dim whitePen As System.Drawing.Pen
		Dim KETA As Object
        Dim ms As System.Drawing.SizeF
		Dim Pc As Short
		Dim p_kai As Short
		Dim i As Short
		Dim X1, Y1, X2, Y2 As Integer

		whitePen = New System.Drawing.Pen(Brushes.Black)

		ST = ""

        ms = Nothing

        ' Flags 0 and 3 read strand depths and the strand count from SpS(0), and every other flag
        ' reads them from SpS(1). The depth limit Kai and the printed values always come from
        ' SpS(flag).
        If flag = 0 Or flag = 3 Then
            p_kai = 0
        Else
            p_kai = 1
        End If
		
		'最大杭数を求める
        i = 0
		For Pc = 0 To SpS(p_kai).Pc_Cnt - 1
            ' Strands are counted only when deeper than Kai, measured from the top, from the
            ' bottom (Ho − D) when flag is 1, or from the other side (Bo − D) when flag is 3. The
            ' count i sets the rows: concrete, i steel rows, totals.
            If (flag <> 1 And flag <> 3 And SpS(p_kai).D(Pc) > SpS(flag).Kai) Or (flag = 1 And (C_Size.Ho - SpS(p_kai).D(Pc)) > SpS(flag).Kai) Or (flag = 3 And (C_Size.Bo - SpS(p_kai).D(Pc)) > SpS(flag).Kai) Then
                i = i + 1
            End If
        Next Pc

        If imgprt = "Printer" Then
            gg = g_p
        Else
            gg = g_f
        End If
		
        KETA = gg.Graphics
        ' The measured size of one full-width character sets the row unit. Each row advances
        ' 1.2·MH, with 0.1·MH before the text and 1.1·MH after it.
        ms = KETA.MeasureString("あ", drwFont12)

        kai = ms.Width ''TextWidth("あ")
        MH = ms.Height
        XX = CurrentY + MH * 0.2
	
        X1 = LMARGIN + 2.5 * Prt.unit
        Y1 = XX
        X2 = Prt.unit * 2.4 * 6
        ' The height covers the header plus i+2 rows. For example, i = 3 gives 5·1.2·MH + 1.5·MH =
        ' 7.5·MH.
        Y2 = (i + 2) * MH * 1.2 + MH * 1.5
        KETA.DrawRectangle(whitePen, X1, Y1, X2, Y2)

	    ' Six columns 2.4 units wide start 2.5 units from LMARGIN, so the inner borders sit at
	    ' 4.9, 7.3, 9.7, 12.1 and 14.5 units. The XX positions below fall inside these bands.
	    For NN = 1 To 5
            X1 = LMARGIN + 2.5 * Prt.unit + 2.4 * NN * Prt.unit
            Y1 = XX
            X2 = X1
            Y2 = Y1 + (i + 2) * MH * 1.2 + MH * 1.5

            KETA.Drawline(whitePen, X1, Y1, X2, Y2)
        Next NN
		
        CurrentY = XX
        CurrentY = CurrentY + MH * 0.1
        Lprint(imgprt, "Ａc", drwFont12, 5.7)
        Lprint(imgprt, "ｙc", drwFont12, 8.2)
        Lprint(imgprt, "Ａc・ｙc", drwFont12, 9.8)
        Psisu(imgprt, "Ａc・ｙc^2", drwFont12, 12.2)
        Lprint(imgprt, "Ｉ’", drwFont12, 15.2)

        CurrentY = CurrentY + MH * 1.1

        X1 = LMARGIN + 2.5 * Prt.unit
        Y1 = CurrentY
        X2 = X1 + 2.4 * Prt.unit * 6
        Y2 = Y1
        KETA.Drawline(whitePen, X1, Y1, X2, Y2)

        ' Row pos 0 is concrete, rows 1 to i are strands and row i+1 holds the totals, which
        ' matches the first index of t_Array.
        For pos = 0 To i + 1
            CurrentY = CurrentY + MH * 0.1
	
            For KK = 0 To 5
                Select Case KK
                    Case 0
                        If pos = 0 Then
                            ST = " ｺﾝｸﾘｰﾄ"
                        ElseIf pos = Int((i + 1) / 2) Then
                            ST = "ＰＣ鋼材"
                        ElseIf pos = (i + 1) Then
                            ST = " 合 計"
                        Else
                            ST = ""
                        End If
                        XX = 2.5

                    Case 1
                        ST = DataFMT(SpS(flag).t_Array(pos, KK - 1), 5, 7, 5)
                        XX = 5.2

                    Case 2
                        ' The yc cell stays blank on the totals row. The concrete row uses
                        ' different DataFMT arguments than the strand rows.
                        If pos <> (i + 1) Then
                            If pos = 0 Then
                                ST = DataFMT(SpS(flag).t_Array(pos, KK - 1), 5, 7, 5)
                            Else
                                ST = DataFMT(SpS(flag).t_Array(pos, KK - 1), 3, 7, 5)
                            End If

                        Else
                            ST = ""
                        End If
                        XX = 7.6

                    Case 3
                        ST = DataFMT(SpS(flag).t_Array(pos, KK - 1), 5, 7, 5)
                        XX = 9.9

                    Case 4
                        ST = DataFMT(SpS(flag).t_Array(pos, KK - 1), 5, 7, 5)
                        XX = 12.3

                    Case 5
                        ' I’ appears only on the concrete and totals rows, and both cells read
                        ' t_Array(0, 4).
                        If pos = 0 Or pos = (i + 1) Then
                            ST = DataFMT(SpS(flag).t_Array(0, KK - 1), 5, 7, 5)
                        Else
                            ST = ""
                        End If
                        XX = 14.8
                End Select

                Lprint(imgprt, ST, drwFont12, XX)
            Next KK

            CurrentY = CurrentY + MH * 1.1
            ' Full-width rules close the concrete row and the last strand row. Between strand rows
            ' the rule starts at 4.9 units, which leaves the label column open.
            If pos = 0 Or pos = i Then
                X1 = LMARGIN + 2.5 * Prt.unit
                Y1 = CurrentY
                X2 = X1 + 2.4 * Prt.unit * 6
                Y2 = Y1
                KETA.Drawline(whitePen, X1, Y1, X2, Y2)
            ElseIf pos <> (i + 1) Then
                X1 = LMARGIN + 4.9 * Prt.unit
                Y1 = CurrentY
                X2 = X1 + 2.4 * Prt.unit * 5
                Y2 = Y1
                KETA.Drawline(whitePen, X1, Y1, X2, Y2)
            End If
	
        Next pos
        KETA = Nothing
        whitePen.Dispose()

    End Sub
End Module
