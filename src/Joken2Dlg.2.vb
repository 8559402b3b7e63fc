' Event handlers for a dialog that collects box cross-section dimensions in the TxtSize array and
' joint values in the TxtZai array. They switch the layout between one cell and two cells, filter
' keystrokes, and check each edit with a message box. Enter moves focus along a fixed order, and
' leaving some joint fields fills in derived values. The visibility that Opt_ren sets lets the
' Enter handlers skip hidden boxes, and LevelFlag = 1 shortens the joint field order. The Opt_ren
' choice also decides how the outer width is summed when bend angles are computed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Joken2Dlg
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Option 0 shows one inner width (TxtSize(0)) and one side wall thickness (TxtSize(6)). Any
	''' other option shows a second inner width (TxtSize(1)) and three wall thicknesses (TxtSize(7)
	''' to (9)), with their labels. CheckedChanged also fires for the option that loses its check,
	''' so the Checked test stops that option from setting the layout.
	''' </summary>
	Private Sub Opt_ren_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ren.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = Opt_ren.GetIndex(eventSender)
			If Index = 0 Then
				Lbl_size(4).Text = "内幅(B)"
				TxtSize(1).Visible = False
				Lbl_size(0).Visible = False
				Lbl_size(10).Visible = True
				Lbl_size(20).Visible = False
				Lbl_size(21).Visible = False
				Lbl_size(23).Visible = False
				TxtSize(6).Visible = True
				TxtSize(7).Visible = False
				TxtSize(8).Visible = False
				TxtSize(9).Visible = False
			Else
				TxtSize(1).Visible = True
				Lbl_size(4).Text = "左内幅(B1)"
				Lbl_size(0).Text = "右内幅(B2)"
				Lbl_size(0).Visible = True
				Lbl_size(10).Visible = False
				Lbl_size(20).Visible = True
				Lbl_size(21).Visible = True
				Lbl_size(23).Visible = True
				TxtSize(6).Visible = False
				TxtSize(7).Visible = True
				TxtSize(8).Visible = True
				TxtSize(9).Visible = True
			End If
		End If
	End Sub
	
	Private Sub Opt_ren_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_ren.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short
		Index = Opt_ren.GetIndex(eventSender)
		' Key code 13 is Keys.Return and 108 is Keys.Separator, and both count as Enter in every
		' KeyDown handler here.
		If KeyCode = 13 Or KeyCode = 108 Then
			TxtSize(0).Focus()
		End If
	End Sub
	
	Private Sub Opt_type_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_type.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short
		Index = Opt_type.GetIndex(eventSender)
		' Any key, not only Enter, moves focus to the OK button.
		cmdOK.Focus()
	End Sub
	
	Private Sub Opt_構造_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_構造.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short
		Index = Opt_構造.GetIndex(eventSender)
		' Any key moves focus to the first joint field.
		TxtZai(0).Focus()
	End Sub
	
	Private Sub TxtSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtSize.TextChanged
		Dim Index As Short = TxtSize.GetIndex(eventSender)
		Dim MSG As String
		Dim sg As String
		sg = ""
		' This runs on every change, so emptying a box before typing also raises the message,
		' because empty text is not numeric. Index 10 may be zero, and all other dimensions must
		' be positive.
		If Not IsNumeric(TxtSize(Index).Text) Or (Index <> 10 And Val(TxtSize(Index).Text) <= 0) Then
			Select Case Index
				Case 0
					' When P_Size.Kata is 2, field 0 is named as the left inner width, matching
					' the two-cell label.
					If P_Size.Kata = 2 Then
						sg = "左内幅の入力が相応しくありません。"
					Else
						sg = "内幅の入力が相応しくありません。"
					End If
				Case 1
					sg = "右内幅の入力が相応しくありません。"
				Case 2
					sg = "内高の入力が相応しくありません。"
				Case 3
					sg = "長さの入力が相応しくありません。"
				Case 4
					sg = "頂版厚の入力が相応しくありません。"
				Case 5
					sg = "底版厚の入力が相応しくありません。"
				Case 6
					sg = "側壁厚の入力が相応しくありません。"
				Case 7
					sg = "側壁厚（左）の入力が相応しくありません。"
				Case 8
					sg = "側壁厚（中）の入力が相応しくありません。"
				Case 9
					sg = "側壁厚（右）の入力が相応しくありません。"
				Case 10
					sg = "ハンチ厚の入力が相応しくありません。"
			End Select
		Else
			Exit Sub
		End If
		MSG = MsgBox(sg, MsgBoxStyle.OkOnly, "Message")
	End Sub
	
	Private Sub TxtSize_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtSize.Enter
		Dim Index As Short = TxtSize.GetIndex(eventSender)
		' Selecting the whole text on entry lets typed digits replace the old value.
		TxtSize(Index).SelectionStart = 0
		TxtSize(Index).SelectionLength = Len(TxtSize(Index).Text)
	End Sub
	
	Private Sub TxtSize_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtSize.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short
		Index = TxtSize.GetIndex(eventSender)
		If KeyCode = 13 Or KeyCode = 108 Then
			' From field 10, the last dimension, focus goes to whichever Opt_構造 option is checked,
			' or to TxtZai(19) if neither is checked.
			If Index = 10 Then
				If Opt_構造(0).Checked Then
					Opt_構造(0).Focus()
				ElseIf Opt_構造(1).Checked Then 
					Opt_構造(1).Focus()
				Else
					TxtZai(19).Focus()
				End If
			Else
				' The loop walks forward past hidden boxes. For example, in the one-cell layout
				' Enter on field 0 skips hidden 1 and lands on 2, and Enter on 6 skips 7 to 9 and
				' lands on 10.
				Do While Index < 10
					Index = Index + 1
					If TxtSize(Index).Visible Then
						TxtSize(Index).Focus()
						Exit Do
					End If
				Loop 
			End If
		End If
	End Sub
	
	
	Private Sub TxtSize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtSize.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short
		Index = TxtSize.GetIndex(eventSender)
		' Only backspace and the digits 0 to 9 pass, so a decimal point or minus sign cannot be
		' typed into a dimension.
		If KeyAscii = 8 Or (48 <= KeyAscii And 57 >= KeyAscii) Then
		Else
			KeyAscii = 0
		End If
		' A rejected key becomes Chr(0) and is marked handled, so it never reaches the box.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub TxtZai_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtZai.TextChanged
		Dim Index As Short = TxtZai.GetIndex(eventSender)
		Dim MSG As String
		Dim sg As String
		sg = ""
		' Joint values may be zero, and only negative or non-numeric text is reported.
		If Not IsNumeric(TxtZai(Index).Text) Or Val(TxtZai(Index).Text) < 0 Then
			Select Case Index
				Case 0
					sg = "可とう性継手間隔の入力が相応しくありません。"
				Case 1
					sg = "許容伸縮変位量の入力が相応しくありません。"
				Case 2
					sg = "許容目地開き量の入力が相応しくありません。"
				Case 3
					sg = "許容伸縮変位量（レベル２）の入力が相応しくありません。"
				Case 4
					sg = "許容目地開き量（レベル２）の入力が相応しくありません。"
				Case 5
					sg = "屈曲角に対する抜け出し量（レベル1）の入力が相応しくありません。"
				Case 12
					sg = "屈曲角に対する抜け出し量（レベル2）の入力が相応しくありません。"
				Case 19
					sg = "保証抜け出し量（レベル1）の入力が相応しくありません。"
				Case 20
					sg = "保証抜け出し量（レベル2）の入力が相応しくありません。"
				Case 21
					sg = "許容屈曲角（水平方向）（レベル1）の入力が相応しくありません。"
				Case 22
					sg = "許容屈曲角（鉛直方向）（レベル1）の入力が相応しくありません。"
				Case 23
					sg = "許容屈曲角（水平方向）（レベル2）の入力が相応しくありません。"
				Case 24
					sg = "許容屈曲角（鉛直方向）（レベル2）の入力が相応しくありません。"
			End Select
		Else
			Exit Sub
		End If
		MSG = MsgBox(sg, MsgBoxStyle.OkOnly, "Message")
	End Sub
	
	
	
	Private Sub TxtZai_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtZai.Enter
		Dim Index As Short = TxtZai.GetIndex(eventSender)
		TxtZai(Index).SelectionStart = 0
		TxtZai(Index).SelectionLength = Len(TxtZai(Index).Text)
	End Sub
	
	Private Sub TxtZai_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtZai.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short
		Index = TxtZai.GetIndex(eventSender)
		If KeyCode = 13 Or KeyCode = 108 Then
			If Index = 0 Then
				cbogomu.Focus()
			ElseIf Index = 4 Or (Index = 2 And LevelFlag = 1) Then 
				If Opt_type(0).Checked Then
					Opt_type(0).Focus()
				Else
					Opt_type(1).Focus()
				End If
			ElseIf Index < 4 Then 
				Do While Index < 4
					Index = Index + 1
					If TxtZai(Index).Visible Then
						TxtZai(Index).Focus()
						Exit Do
					End If
				Loop 
			ElseIf Index = 19 Then 
				TxtZai(5).Focus()
			ElseIf Index = 20 Then 
				TxtZai(12).Focus()
			ElseIf Index = 18 Or (Index = 11 And LevelFlag = 1) Then 
				cmb_sck.Focus()
			ElseIf Index = 5 Then 
				If TxtZai(20).Visible Then
					TxtZai(20).Focus()
				Else
					cmb_sck.Focus()
				End If
			ElseIf Index = 12 Then 
				cmb_sck.Focus()
			ElseIf Index = 11 Then 
				TxtZai(20).Focus()
			Else
				
				' Other indices advance to the next visible field up to 18. For 21 and above the
				' loop does not run, so focus stays put.
				Do While Index < 18
					Index = Index + 1
					If TxtZai(Index).Visible Then
						TxtZai(Index).Focus()
						Exit Do
					End If
				Loop 
			End If
		End If
		
	End Sub
	
	
	Private Sub TxtZai_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtZai.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short
		Index = TxtZai.GetIndex(eventSender)
		' Unlike TxtSize, a period (46) is allowed, so joint values can have decimals.
		If KeyAscii = 8 Or (48 <= KeyAscii And 57 >= KeyAscii) Or KeyAscii = 46 Then
		Else
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub TxtZai_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtZai.Leave
		Dim Index As Short = TxtZai.GetIndex(eventSender)
		Dim B(2), H(2) As Short
		Dim B1, H1 As Integer
		Dim Ua, Ub As Double
		If Index = 1 Then
			If IsNumeric(TxtZai(Index).Text) Then
				' Leaving field 1 overwrites field 3 with 1.5 times its value, so 10 gives 15. Any
				' value already typed into 3 is lost.
				TxtZai(Index + 2).Text = CStr(CSng(TxtZai(Index).Text) * 1.5)
			End If
		ElseIf Index = 2 Then 
			If IsNumeric(TxtZai(Index).Text) Then
				' Leaving field 2 overwrites field 4 with double its value, so 10 gives 20.
				TxtZai(Index + 2).Text = CStr(CSng(TxtZai(Index).Text) * 2)
			End If
		ElseIf Index = 5 Or Index = 12 Then 
			
			If Opt_ren(0).Checked Then
				' B1 is the outer width: for one cell it is the inner width plus two walls, so
				' 2000 + 300 * 2 = 2600. For two cells it is both widths plus three walls. Val
				' turns blank text into 0.
				B1 = CInt(Val(TxtSize(0).Text) + Val(TxtSize(6).Text) * 2)
			Else
				B1 = CInt(Val(TxtSize(0).Text) + Val(TxtSize(1).Text) + Val(TxtSize(7).Text) + Val(TxtSize(8).Text) + Val(TxtSize(9).Text))
			End If
			' H1 adds inner height, top slab and bottom slab, so 1500 + 250 + 250 = 2000.
			H1 = CInt(Val(TxtSize(2).Text) + Val(TxtSize(4).Text) + Val(TxtSize(5).Text))
			' The calculation is skipped while the pull-out value, B1 or H1 is zero. Results from
			' field 5 go to 21 and 22, and results from field 12 go to 23 and 24, each with five
			' decimals.
			If Index = 5 And Val(TxtZai(5).Text) <> 0 And B1 <> 0 And H1 <> 0 Then
				Call Calc_Ua(B1, H1, Val(TxtZai(5).Text), Ua, Ub)
				TxtZai(21).Text = Format(Ua, "#0.00000")
				TxtZai(22).Text = Format(Ub, "#0.00000")
			ElseIf Index = 12 And Val(TxtZai(12).Text) <> 0 And B1 <> 0 And H1 <> 0 Then 
				Call Calc_Ua(B1, H1, Val(TxtZai(12).Text), Ua, Ub)
				TxtZai(23).Text = Format(Ua, "#0.00000")
				TxtZai(24).Text = Format(Ub, "#0.00000")
			End If
		End If
	End Sub
	
	Private Sub cmb_sck_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb_sck.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Enter on the combo box ends the order at the OK button.
		If KeyCode = 13 Or KeyCode = 108 Then
			cmdOK.Focus()
		End If
	End Sub
	
End Class
