' Prints the joint-opening check for seismic loading as Japanese report text, one block per
' seismic level. Each routine draws on g_p when imgprt is "Printer" and on g_f otherwise, and
' moves down the page by changing the shared CurrentY in multiples of one measured character
' height. Each block lays out W = P'/(kp·np·(nc−1)) as a fraction, then prints the substituted
' values, the result in m and mm, a comparison with the allowable Wa, and a verdict. Print_Wa1
' reads index 0 of Jisin_Renamed and Zai.Wa, and Print_Wa2 reads index 1.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Module Print00
	
	
	''' <summary>
	''' The "(1)" heading is printed only when LevelFlag is 2, so in any other case the level 1
	''' block appears without a number.
	''' </summary>
	Public Sub Print_Wa1(ByRef imgprt As String)
		
		Dim Kosuu, i As Short
		Dim wk_Str As String
		Dim WK_Pen As New System.Drawing.Pen(Drawing.Brushes.Black)
		Dim z As Double
		Dim WK_Size As New SizeF ''20100512
		Dim WK_WIDTH, WK_Height As Object ''20100512
		Dim PrnFlg As Object
		
		If imgprt = "Printer" Then
			PrnFlg = g_p
		Else
			PrnFlg = g_f
		End If
		
		With PrnFlg.Graphics
			
			' Line spacing comes from the height of one full-width character in drwFont12, so
			' every CurrentY step scales with the font.
			WK_Size = .MeasureString("あ", drwFont12) ''20100512
			WK_WIDTH = WK_Size.Width
			WK_Height = WK_Size.Height
			CurrentY = CurrentY + WK_Height * 2
			
			Call Lprint(imgprt, " 6-4 目地開き量の検討", drwFont12, 1)
			
			CurrentY = CurrentY + WK_Height * 2
			
			Call Lprint(imgprt, "　目地開き量の計算は、要領（案）式（解 2.4.14)より、", drwFont12, 2)
			
			CurrentY = CurrentY + WK_Height * 2
			
			If LevelFlag = 2 Then
				
				Call Lprint(imgprt, "   (1) レベル１地震動時", drwFont12, 1)
				
				CurrentY = CurrentY + WK_Height * 2
			End If
			
			Call Lprint(imgprt, "Ｗ ＝", drwFont12, 3)
			
			Call LineLen2(imgprt, "Ｗ ＝", drwFont12, 4.3, 4)
			
			' Moving up 0.6 line and then down 1.2 puts the numerator P' above the W row and the
			' denominator 0.6 line below it.
			CurrentY = CurrentY - WK_Height * 0.6
			
			Call Lprint(imgprt, "Ｐ'", drwFont12, 6)
			
			CurrentY = CurrentY + WK_Height * 1.2
			
			Call Lprint(imgprt, "ｋp･ｎp･(ｎc－1)", drwFont12, 4.3)
			
			CurrentY = CurrentY + WK_Height * 2
			
			Call Cprint(imgprt, "　 ＝", drwFont12, 3, z)
			
			' z starts at 0 and is handed from one Cprint call to the next as the column, and
			' CurrentY is unchanged between these calls, so the fragments continue on one line.
			Call Cprint(imgprt, DataFMT(Jisin_Renamed(0).P_d(1), 3, 11, 5) & "／{(" & DataFMT(Gosei.Kp, 1, 6, 5), drwFont12, z, z)
			
			Call Cprint(imgprt, "×" & DataFMT(PC_def.Np, 0, 2, 5) & ")×(" & Trim(Str(Zai.Nc)) & "－1)}", drwFont12, z, z)
			
			CurrentY = CurrentY + WK_Height * 2
			Call Cprint(imgprt, "　 ＝" & DataFMT(DataF_10(Jisin_Renamed(0).W, Kosuu), 3, 6, 5), drwFont12, 3, z)
			' The power-of-ten suffix is printed only when DataF_10 leaves Kosuu nonzero.
			If Kosuu <> 0 Then Call Data10_Str(imgprt, Kosuu, z)
			
			' The metre value is multiplied by 1000 for display, so W = 0.0025 prints as 2.5 mm.
			Call Cprint(imgprt, " m ＝" & DataFMT(Jisin_Renamed(0).W * 1000, 3, 6, 5) & " mm", drwFont12, z + 0.3, z)
			
			' A W_Out of 1 selects both ≧ here and the over-limit verdict below, and any other
			' value selects ＜ and the safe verdict.
			If Jisin_Renamed(0).W_Out = 1 Then
				Call Cprint(imgprt, " ≧", drwFont12, z, z)
			Else
				Call Cprint(imgprt, " ＜", drwFont12, z, z)
			End If
			
			Call Lprint(imgprt, " Ｗａ＝" & DataFMT(Zai.Wa(0), 1, 5, 5) & " mm", drwFont12, z)
			
			CurrentY = CurrentY + WK_Height * 2
			If Jisin_Renamed(0).W_Out = 1 Then
				Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
			Else
				Call Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
			End If
			
		End With
		WK_Pen.Dispose()
	End Sub
	
	Public Sub Print_Wa2(ByRef imgprt As String)
		
		Dim Kosuu, i As Short
		Dim wk_Str As String
		Dim WK_Pen As New System.Drawing.Pen(Drawing.Brushes.Black)
		Dim z As Double
		Dim WK_Size As New SizeF ''20100512
		Dim WK_WIDTH, WK_Height As Object ''20100512
		Dim PrnFlg As Object
		
		If imgprt = "Printer" Then
			PrnFlg = g_p
		Else
			PrnFlg = g_f
		End If
		
		With PrnFlg.Graphics
			
			WK_Size = .MeasureString("あ", drwFont12) ''20100512
			WK_WIDTH = WK_Size.Width
			WK_Height = WK_Size.Height
			
			CurrentY = CurrentY + WK_Height * 2
			
			Call Lprint(imgprt, "   (2) レベル２地震動時", drwFont12, 1)
			
			CurrentY = CurrentY + WK_Height * 2
			
			Call Lprint(imgprt, "Ｗ ＝", drwFont12, 3)
			
			Call LineLen2(imgprt, "Ｗ ＝", drwFont12, 4.3, 4)
			
			CurrentY = CurrentY - WK_Height * 0.6
			
			Call Lprint(imgprt, "Ｐ'", drwFont12, 6)
			
			CurrentY = CurrentY + WK_Height * 1.2
			
			Call Lprint(imgprt, "ｋp･ｎp･(ｎc－1)", drwFont12, 4.3)
			
			CurrentY = CurrentY + WK_Height * 2
			
			Call Cprint(imgprt, "　 ＝", drwFont12, 3, z)
			
			Call Cprint(imgprt, DataFMT(Jisin_Renamed(1).P_d(1), 3, 11, 5) & "／{(" & DataFMT(Gosei.Kp, 1, 6, 5), drwFont12, z, z)
			
			Call Cprint(imgprt, "×" & DataFMT(PC_def.Np, 0, 2, 5) & ")×(" & Trim(Str(Zai.Nc)) & "－1)}", drwFont12, z, z)
			
			CurrentY = CurrentY + WK_Height * 2
			' The level 2 values use width 8 in DataFMT, where the level 1 values use 6.
			Call Cprint(imgprt, "　 ＝" & DataFMT(DataF_10(Jisin_Renamed(1).W, Kosuu), 3, 8, 5), drwFont12, 3, z)
			If Kosuu <> 0 Then Call Data10_Str(imgprt, Kosuu, z)
			
			Call Cprint(imgprt, " m ＝" & DataFMT(Jisin_Renamed(1).W * 1000, 3, 8, 5) & " mm", drwFont12, z + 0.3, z)
			
			If Jisin_Renamed(1).W_Out = 1 Then
				Call Cprint(imgprt, " ≧", drwFont12, z, z)
			Else
				Call Cprint(imgprt, " ＜", drwFont12, z, z)
			End If
			
			Call Lprint(imgprt, " Ｗａ＝" & DataFMT(Zai.Wa(1), 1, 5, 5) & " mm", drwFont12, z)
			
			CurrentY = CurrentY + WK_Height * 2
			If Jisin_Renamed(1).W_Out = 1 Then
				Call Lprint(imgprt, "となり、許容値をオーバーしている。", drwFont12, 2.5)
			Else
				Call Lprint(imgprt, "となり、安全である。", drwFont12, 2.5)
			End If
		End With
		WK_Pen.Dispose()
	End Sub
End Module
