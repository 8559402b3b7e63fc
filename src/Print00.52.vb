' Prints the design response velocity Sv section to either the printer or the preview surface,
' chosen by imgprt. Each routine takes its heading number H and table number N from P_Size.Kozo,
' writes lines through Lprint and moves the shared CurrentY cursor down by fractions of Prt.unit
' before calling other print routines. Print_4P_2 and Print_4P_3 together print what Print_4P_1
' prints in one call.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Print00

	'----------------------------------------------------
	'　印刷形式設定（拡販画面計算用）
	'----------------------------------------------------
	
	'--------------------------------------
	'  フォント設定
	'--------------------------------------
	
	'座標変換用
	
	'----<< 印字位置 >>-------------------------------
	
	Public Sub Print_4P_1(ByRef imgprt As String)
		'１－１　本体構造
		
		Dim H, N As String
		
		Dim GR As System.Object
		Dim wgr As Double
		
		' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
		' g_p.
		If imgprt = "Printer" Then
			GR = g_p
		Else
			GR = g_f
		End If
		
		' Kozo 2 gives heading "(7)" and table "4-2"; any other value gives "(8)" and table "2-2".
		' Option Strict Off turns these numbers into strings.
		If P_Size.Kozo = 2 Then
			H = 7
			N = 4
		Else
			H = 8
			N = 2
		End If
		
		Dim Grp As System.Object = GR.Graphics
		wgr = Grp.VisibleClipBounds.Width
		
		'□ 設計応答速度
		If S_data.SvChack = 0 Then
			
			'１行挿入
			Lprint(imgprt, "   (" & H & ") 設計応答速度 Ｓv", drwFont12, 1)
			
			CurrentY += Prt.unit * 0.8
			
			'１行挿入
			Lprint(imgprt, "　表層地盤の固有周期Ｔsとの関係から要領（案）図－解 2.2.2.より求める。", drwFont12, 3)
			
			CurrentY += Prt.unit * 0.8
			
			Print_Z6(imgprt)
			
			'１行挿入
			Lprint(imgprt, "以上の結果をまとめて表 " & N & "-2 に示す。", drwFont12, 3)
			
			'空白行
			CurrentY += Prt.unit * 0.8
			
			If P_Size.Kozo = 2 Then
				Print_2H_Inro(imgprt)
			Else
				Print_2H(imgprt)
			End If
			
		End If
		
		Grp = Nothing
	End Sub
	
	Public Sub Print_4P_2(ByRef imgprt As String)
		'１－１　本体構造
		
		Dim H, N As String
		
		Dim GR As System.Object
		Dim wgr As Double
		
		If imgprt = "Printer" Then
			GR = g_p
		Else
			GR = g_f
		End If
		
		If P_Size.Kozo = 2 Then
			H = 7
			N = 4
		Else
			H = 8
			N = 2
		End If
		
		Dim Grp As System.Object = GR.Graphics
		wgr = Grp.VisibleClipBounds.Width
		
		'１行挿入
		Lprint(imgprt, "   (" & H & ") 設計応答速度 Ｓv", drwFont12, 1)
		
		CurrentY += Prt.unit * 0.8
		
		'１行挿入
		Lprint(imgprt, "　表層地盤の固有周期Ｔsとの関係からレベル１地震動の場合は、要領（案）図－", drwFont12, 3)
		
		' The 0.6 step keeps the three wrapped lines of one sentence close, and the later 1.2 step
		' adds a wider gap before the next block.
		CurrentY += Prt.unit * 0.6
		
		Lprint(imgprt, "解 2.2.2.より求め、レベル２地震動の場合は、下水道施設の耐震対策指針と解説", drwFont12, 3)
		
		CurrentY += Prt.unit * 0.6
		
		Lprint(imgprt, "図2-11 より求める。", drwFont12, 3)
		
		CurrentY += Prt.unit * 1.2
		
		Print_Z6(imgprt)
		
		'空白行
		CurrentY += Prt.unit * 0.6
		
		Print_Z7(imgprt)
		
		Grp = Nothing
	End Sub
	
	Public Sub Print_4P_3(ByRef imgprt As String)
		Dim N As String
		
		Dim GR As System.Object
		
		If P_Size.Kozo = 2 Then
			N = 4
		Else
			N = 2
		End If
		
		If imgprt = "Printer" Then
			GR = g_p
		Else
			GR = g_f
		End If
		
		Dim Grp As System.Object = GR.Graphics
		
		'１行挿入
		Lprint(imgprt, "以上の結果をまとめて表 " & N & "-2 に示す。", drwFont12, 1)
		
		'空白行
		CurrentY += Prt.unit * 0.8
		
		' Kozo 2 uses the Inro form of the table.
		If P_Size.Kozo = 2 Then
			Print_2H_2_Inro(imgprt)
		Else
			Print_2H_2(imgprt)
		End If
		
		'空白行
		CurrentY += Prt.unit * 0.8
		
		Print_4P(imgprt)
		
		Grp = Nothing
	End Sub
	
End Module
