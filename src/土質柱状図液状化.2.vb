' Edits the per-layer soil column table held in C_data through up to twenty rows of parallel
' text-box arrays, with So_cnt as the row count. Load copies C_data and So_cnt into the boxes and
' hides rows past So_cnt. Each box then filters keystrokes and reformats itself on exit, and Enter
' moves focus along the row and then to the next row. Two shared combo boxes are laid over the
' classification and symbol cells when those cells are entered. 層No records which row the combos
' serve, so it must be set before their handlers run. OK parses the rows back into C_data, clears
' Calcflag when anything differs, and calls SelectMenu before closing.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class 土質柱状図液状化
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Copies the defaults of the picked SoData entry into row 層No, which txt層区分_Enter set before
	''' showing this combo. The selection index maps straight to SoData because Load adds the items
	''' in SoData order. γ3 is derived as rt2 minus 9, the same offset txtγ2_KeyDown uses, so an
	''' entry with rt2 19.0 shows 10.0. The γ2 and γ3 cells of that row are filled only when
	''' visible.
	''' </summary>
	Private Sub cmb_souno_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_souno.SelectionChangeCommitted
		
		If cmb_souno.SelectedIndex >= 0 Then
			txtγ1(層No).Text = Format(SoData(cmb_souno.SelectedIndex).rt1, "##0.0")
			txt記号(層No).Text = SoData(cmb_souno.SelectedIndex).SC
			If txtγ2(層No).Visible = True Then
				txtγ2(層No).Text = Format(SoData(cmb_souno.SelectedIndex).rt2, "##0.0")
			End If
			If txtγ3(層No).Visible = True Then
				txtγ3(層No).Text = Format(SoData(cmb_souno.SelectedIndex).rt2 - 9, "##0.0")
				txt細粒(層No).Text = Format(SoData(cmb_souno.SelectedIndex).FC, "##0")
				Txt平均(層No).Text = Format(SoData(cmb_souno.SelectedIndex).D_50, "0.000")
			End If
		End If
	End Sub
	
	Private Sub cmb_souno_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb_souno.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Enter advances to the thickness cell once the combo holds a selection or any typed text,
		' so a classification not in the list is accepted too.
		If (KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = &H6CS) And (cmb_souno.SelectedIndex >= 0 Or cmb_souno.Text <> "") Then
			txt層厚(層No).Focus()
		End If
	End Sub
	
	Private Sub cmb_souno_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_souno.Leave
		
		' The swap back happens only once ActiveControl is some other control. It copies the
		' combo's text, whether selected or typed, into the row's cell and shows that cell again.
		If ActiveControl IsNot cmb_souno Then
			txt層区分(層No).Visible = True
			txt層区分(層No).Text = cmb_souno.Text
			cmb_souno.Visible = False
		End If
		
	End Sub
	
	Private Sub cmbkigo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbkigo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Unlike cmb_souno, a selection is required here, so free text typed into cmbkigo does not
		' advance focus.
		If (KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = &H6CS) And cmbkigo.SelectedIndex >= 0 Then
			txtγ1(層No).Focus()
		End If
	End Sub
	
	Private Sub cmbkigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbkigo.Leave
		' Same swap-back as cmb_souno_Leave: the symbol cell of row 層No gets the combo's text and
		' becomes visible again.
		If ActiveControl IsNot cmbkigo Then
			txt記号(層No).Visible = True
			txt記号(層No).Text = cmbkigo.Text
			cmbkigo.Visible = False
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Closes without writing C_data or the flags. Changes already made by this form's
		' handlers, such as So_cnt raised from 0 to 1 in Load, still persist.
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Any CShort or CDbl failure on empty or non-numeric text lands in ErrHD, and the form
		' stays open. Fields assigned before the failing one keep their new values, and Calcflag
		' is cleared if any of them changed.
		On Error GoTo ErrHD
		
		Dim i As Short
		Dim Dataflag As Short
		
		Dataflag = 0
		' Dataflag records whether any stored value differs from the parsed box text. Leave has
		' already rounded a box's text by the time OK is clicked, so a thickness typed as 2.567 is
		' compared and stored as 2.57.
		If So_cnt <> CShort(txt層数.Text) Then
			So_cnt = CShort(txt層数.Text)
			Dataflag = 1
		End If
		
		' Rows run from 0 to the parsed count minus 1. Under Option Compare Text, changing only
		' letter case, such as s to S in the symbol, is not seen as a change.
		For i = 0 To CShort(txt層数.Text) - 1
			If C_data(i).Skbun <> Trim(txt層区分(i).Text) Then
				C_data(i).Skbun = Trim(txt層区分(i).Text)
				Dataflag = 1
			End If
			If C_data(i).h <> CDbl(txt層厚(i).Text) Then
				C_data(i).h = CDbl(txt層厚(i).Text)
				Dataflag = 1
			End If
			If C_data(i).SC <> Trim(txt記号(i).Text) Then
				C_data(i).SC = Trim(txt記号(i).Text)
				Dataflag = 1
			End If
			If C_data(i).rt1 <> CDbl(txtγ1(i).Text) Then
				C_data(i).rt1 = CDbl(txtγ1(i).Text)
				Dataflag = 1
			End If
			' N値 is parsed with CShort, so only whole numbers fit; its KeyPress filter enforces
			' this for typed keys by refusing the decimal point.
			If C_data(i).n <> CShort(txtN値(i).Text) Then
				C_data(i).n = CShort(txtN値(i).Text)
				Dataflag = 1
			End If
			If txtγ2(層No).Visible = True Then
				If C_data(i).rt2 <> CDbl(txtγ2(i).Text) Then
					C_data(i).rt2 = CDbl(txtγ2(i).Text)
					Dataflag = 1
				End If
			End If
			' The second group, covering γ3, fines content and both grain sizes, is read only when
			' LiquidFlag is set. Otherwise those fields keep their stored values even if their
			' boxes were edited.
			If LiquidFlag Then
				If txtγ2(層No).Visible = True Then
					If C_data(i).rt2 <> CDbl(txtγ2(i).Text) Then
						C_data(i).rt2 = CDbl(txtγ2(i).Text)
						Dataflag = 1
					End If
				End If
				If C_data(i).rt2_d <> CDbl(txtγ3(i).Text) Then
					C_data(i).rt2_d = CDbl(txtγ3(i).Text)
					Dataflag = 1
				End If
				If C_data(i).FC <> CDbl(txt細粒(i).Text) Then
					C_data(i).FC = CDbl(txt細粒(i).Text)
					Dataflag = 1
				End If
				If C_data(i).D_50 <> CDbl(Txt平均(i).Text) Then
					C_data(i).D_50 = CDbl(Txt平均(i).Text)
					Dataflag = 1
				End If
				If C_data(i).D_10 <> CDbl(Txt10(i).Text) Then
					C_data(i).D_10 = CDbl(Txt10(i).Text)
					Dataflag = 1
				End If
			End If
		Next i
		
		' Jflag(1) is set on every successful OK, whether or not anything changed, while Calcflag
		' is cleared only when Dataflag shows a difference. SelectMenu is called with both flags
		' already updated.
		Jflag(1) = 1
		If Dataflag = 1 Then Calcflag = 0
		SelectMenu()
		Me.Close()
		Exit Sub
ErrHD: 
		If Dataflag = 1 Then Calcflag = 0
		MsgBox("入力データが不正です。", MsgBoxStyle.Critical)
	End Sub
	
	Private Sub 土質柱状図液状化_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		
		' FromOle turns the VB RGB value into a Color. Label1(9) keeps its designer colour.
		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For i = 0 To 12
			If i <> 9 Then Label1(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next 
		Me.Text = "土質柱状図データ入力画面"
		' A count of 0 is raised to 1 so that at least one row shows. This changes So_cnt itself
		' before OK is ever pressed.
		If So_cnt = 0 Then So_cnt = 1
		txt層数.Text = CStr(So_cnt)
		
		' The lists are filled only while empty, so a reused form does not duplicate entries.
		' Index 0 is then preselected, which needs SysSo_Cnt to be at least 1.
		If cmb_souno.Items.Count = 0 Then
			For i = 0 To SysSo_Cnt - 1
				cmb_souno.Items.Add(SoData(i).Skbun)
			Next 
		End If
		cmb_souno.SelectedIndex = 0
		
		If cmbkigo.Items.Count = 0 Then
			cmbkigo.Items.Insert(0, "S")
			cmbkigo.Items.Insert(1, "C")
		End If
		cmbkigo.SelectedIndex = 0
		
		' Header labels are hidden first and shown again when So_cnt is positive. Label1(0) ends
		' visible whatever S_data.hw is, because the unconditional assignment follows the hw test.
		Label1(4).Visible = False
		Label1(6).Visible = False
		Label1(11).Visible = False
		Label1(7).Visible = False
		Label1(10).Visible = False
		Label1(0).Visible = False
		Label1(1).Visible = False
		Label1(3).Visible = False
		Label1(5).Visible = False
		Label1(8).Visible = False
		
		If So_cnt > 0 Then
			Label1(4).Visible = True
			Label1(6).Visible = True
			Label1(11).Visible = True
			Label1(7).Visible = True
			Label1(10).Visible = True
			If S_data.hw <> 0# Then
				Label1(0).Visible = True
			Else
				Label1(0).Visible = False
			End If
			Label1(0).Visible = True
			Label1(1).Visible = True
			Label1(3).Visible = True
			Label1(5).Visible = True
			Label1(8).Visible = True
		End If
		
		' Twenty rows are laid out, and row i is shown and loaded when i < So_cnt: So_cnt 3 shows
		' rows 0 to 2 and hides 3 to 19.
		For i = 0 To 19
			If So_cnt > i Then
				txtNo(i).Visible = True
				txt層区分(i).Visible = True
				txt層厚(i).Visible = True
				txtγ1(i).Visible = True
				txt記号(i).Visible = True
				txtN値(i).Visible = True
				' γ2 visibility follows S_data.hw here but is set True again below, and its text
				' comes from rt2 in both hw branches. Every shown row therefore ends with γ2
				' visible and filled.
				If S_data.hw <> 0# Then
					txtγ2(i).Visible = True
				Else
					txtγ2(i).Visible = False
				End If
				txt層区分(i).Text = C_data(i).Skbun
				txt記号(i).Text = C_data(i).SC
				' Formats match the Leave handlers. A stored value with more decimals, such as a
				' thickness of 2.567, shows as 2.57, and OK then stores the rounded value and
				' flags a change.
				txt層厚(i).Text = Format(C_data(i).h, "#0.00")
				txtγ1(i).Text = Format(C_data(i).rt1, "##0.0")
				txtN値(i).Text = Format(C_data(i).n, "#0")
				If S_data.hw <> 0# Then
					txtγ2(i).Text = Format(C_data(i).rt2, "##0.0")
				End If
				txtγ2(i).Visible = True
				txtγ3(i).Visible = True
				txt細粒(i).Visible = True
				Txt平均(i).Visible = True
				Txt10(i).Visible = True
				If S_data.hw = 0# Then
					txtγ2(i).Text = Format(C_data(i).rt2, "##0.0")
				End If
				txtγ3(i).Text = Format(C_data(i).rt2_d, "##0.0")
				txt細粒(i).Text = Format(C_data(i).FC, "##0")
				Txt平均(i).Text = Format(C_data(i).D_50, "0.000")
				Txt10(i).Text = Format(C_data(i).D_10, "0.000")
			Else
				txtNo(i).Visible = False
				txt層区分(i).Visible = False
				txt層厚(i).Visible = False
				txtγ1(i).Visible = False
				txtγ2(i).Visible = False
				txtγ3(i).Visible = False
				txt記号(i).Visible = False
				txtN値(i).Visible = False
				txt細粒(i).Visible = False
				Txt平均(i).Visible = False
				Txt10(i).Visible = False
			End If
		Next i
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub Txt10_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt10.Enter
		' Selecting the whole text on entry lets a typed value replace the old one. The other
		' Enter handlers do the same for their columns.
		Dim Index As Short = Txt10.GetIndex(eventSender)
		Txt10(Index).SelectionStart = 0
		Txt10(Index).SelectionLength = Len(Txt10(Index).Text)
	End Sub
	
	Private Sub Txt10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txt10.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Txt10.GetIndex(eventSender)
		' Val of empty text is 0, so an empty D_10 cell still advances. With 3 layers, rows 0 and
		' 1 go to the next row's classification cell and row 2, the count minus 1, goes to OK.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(Txt10(Index).Text) >= 0 Then
			If Index < Val(txt層数.Text) - 1 Then
				txt層区分(Index + 1).Focus()
			Else
				cmdOK.Focus()
			End If
		End If
	End Sub
	
	Private Sub Txt10_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt10.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = Txt10.GetIndex(eventSender)
		' Only backspace, digits and the decimal point pass. Any other key becomes Chr(0) and is
		' marked handled so it never reaches the box. The check is per key, so several points can
		' still be typed; IsNumeric on Leave and CDbl in OK catch such text.
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Txt10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt10.Leave
		Dim Index As Short = Txt10.GetIndex(sender)
		' Reformats on every exit with a numeric value, so the display form is what cmdOK_Click
		' later compares with the stored value.
		If IsNumeric(Txt10(Index).Text) Then
			Txt10(Index).Text = Format(CDbl(Txt10(Index).Text), "0.000")
		End If
	End Sub
	
	Private Sub txtN値_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtN値.Enter
		Dim Index As Short = txtN値.GetIndex(eventSender)
		txtN値(Index).SelectionStart = 0
		txtN値(Index).SelectionLength = Len(txtN値(Index).Text)
	End Sub
	
	Private Sub txtN値_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtN値.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txtN値.GetIndex(eventSender)
		' A zero or empty N値 does not advance. Focus goes to the fines cell when that column is
		' shown, otherwise straight to the next row or to OK.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txtN値(Index).Text) > 0 Then
			If txt細粒(Index).Visible Then
				txt細粒(Index).Focus()
			ElseIf Index < Val(txt層数.Text) - 1 Then 
				txt層区分(Index + 1).Focus()
			Else
				cmdOK.Focus()
			End If
		End If
	End Sub
	
	Private Sub txtN値_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtN値.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtN値.GetIndex(eventSender)
		' Digits and backspace only, with no decimal point, since OK reads this column with
		' CShort.
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtγ1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtγ1.Enter
		Dim Index As Short = txtγ1.GetIndex(eventSender)
		txtγ1(Index).SelectionStart = 0
		txtγ1(Index).SelectionLength = Len(txtγ1(Index).Text)
	End Sub
	
	Private Sub txtγ1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtγ1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txtγ1.GetIndex(eventSender)
		' Enter requires a positive number. It normalises γ1 and then overwrites γ2 with γ1 plus
		' 2, so typing 18 gives γ1 18.0 and γ2 20.0, replacing any earlier γ2 entry.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txtγ1(Index).Text) > 0 And IsNumeric(txtγ1(Index).Text) Then
			txtγ1(Index).Text = Format(CSng(txtγ1(Index).Text), "##0.0")
			txtγ2(Index).Text = Format(CSng(txtγ1(Index).Text) + 2, "##0.0")
			If txtγ2(Index).Visible Then
				txtγ2(Index).Focus()
			Else
				txtN値(Index).Focus()
			End If
		End If
	End Sub
	
	Private Sub txtγ1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtγ1.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtγ1.GetIndex(eventSender)
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtγ1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtγ1.Leave
		Dim Index As Short = txtγ1.GetIndex(sender)
		If IsNumeric(txtγ1(Index).Text) Then
			' Uses the same one-decimal format that Load and the Enter handler use.
			txtγ1(Index).Text = Format(CDbl(txtγ1(Index).Text), "##0.0")
		End If
	End Sub
	
	Private Sub txtγ2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtγ2.Enter
		Dim Index As Short = txtγ2.GetIndex(eventSender)
		txtγ2(Index).SelectionStart = 0
		txtγ2(Index).SelectionLength = Len(txtγ2(Index).Text)
	End Sub
	
	Private Sub txtγ2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtγ2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txtγ2.GetIndex(eventSender)
		' Writes γ3 as γ2 minus 9, the offset the classification combo also applies, so γ2 20.0
		' gives γ3 11.0. Focus skips to N値 if γ3 is hidden.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txtγ2(Index).Text) > 0 And IsNumeric(txtγ2(Index).Text) Then
			txtγ2(Index).Text = Format(CSng(txtγ2(Index).Text), "##0.0")
			txtγ3(Index).Text = Format(CSng(txtγ2(Index).Text) - 9, "##0.0")
			If txtγ3(Index).Visible Then
				txtγ3(Index).Focus()
			Else
				txtN値(Index).Focus()
			End If
		End If
	End Sub
	
	Private Sub txtγ2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtγ2.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtγ2.GetIndex(eventSender)
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtγ2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtγ2.Leave
		Dim Index As Short = txtγ2.GetIndex(sender)
		If IsNumeric(txtγ2(Index).Text) Then
			txtγ2(Index).Text = Format(CDbl(txtγ2(Index).Text), "##0.0")
		End If
	End Sub
	
	Private Sub txtγ3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtγ3.Enter
		Dim Index As Short = txtγ3.GetIndex(eventSender)
		txtγ3(Index).SelectionStart = 0
		txtγ3(Index).SelectionLength = Len(txtγ3(Index).Text)
	End Sub
	
	Private Sub txtγ3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtγ3.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txtγ3.GetIndex(eventSender)
		' γ3 must be positive to advance. A γ2 of 9 or less yields 0.0 or a negative γ3, which has
		' to be corrected before Enter moves on.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txtγ3(Index).Text) > 0 And IsNumeric(txtγ3(Index).Text) Then
			txtγ3(Index).Text = Format(CSng(txtγ3(Index).Text), "##0.0")
			txtN値(Index).Focus()
		End If
	End Sub
	
	Private Sub txtγ3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtγ3.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtγ3.GetIndex(eventSender)
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtγ3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtγ3.Leave
		Dim Index As Short = txtγ3.GetIndex(sender)
		If IsNumeric(txtγ3(Index).Text) Then
			txtγ3(Index).Text = Format(CDbl(txtγ3(Index).Text), "##0.0")
		End If
	End Sub
	
	Private Sub txt記号_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt記号.Enter
		Dim Index As Short = txt記号.GetIndex(eventSender)
		Dim i As Short
		
		' Only X and Y are applied, so the zero width and height leave the combo's size alone. The
		' matching item, compared case-insensitively, is selected; text with no match leaves the
		' previous selection in place.
		cmbkigo.SetBounds(txt記号(Index).Left, txt記号(Index).Top, 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
		If txt記号(Index).Text <> "" Then
			For i = 0 To cmbkigo.Items.Count - 1
				If VB6.GetItemString(cmbkigo, i) = txt記号(Index).Text Then
					cmbkigo.SelectedIndex = i
					Exit For
				End If
			Next 
		End If
		cmbkigo.Visible = True
		txt記号(Index).Visible = False
		
		層No = Index
		' Focus moves to the combo after 層No is set, so cmbkigo_Leave writes back to this row.
		cmbkigo.Focus()
	End Sub
	
	Private Sub txt記号_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt記号.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txt記号.GetIndex(eventSender)
		' Enter on a filled symbol cell moves on to γ1.
		If (KeyCode = 13 Or KeyCode = &H6CS) And txt記号(Index).Text <> "" Then
			txtγ1(Index).Focus()
		End If
	End Sub
	
	Private Sub txt細粒_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt細粒.Enter
		Dim Index As Short = txt細粒.GetIndex(eventSender)
		txt細粒(Index).SelectionStart = 0
		txt細粒(Index).SelectionLength = Len(txt細粒(Index).Text)
	End Sub
	
	Private Sub txt細粒_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt細粒.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txt細粒.GetIndex(eventSender)
		' Fines content accepts zero, unlike the unit weights, and is rounded to a whole number:
		' 12.6 becomes 13.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txt細粒(Index).Text) >= 0 And IsNumeric(txt細粒(Index).Text) Then
			txt細粒(Index).Text = Format(CSng(txt細粒(Index).Text), "##0")
			Txt平均(Index).Focus()
		End If
	End Sub
	
	Private Sub txt細粒_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt細粒.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txt細粒.GetIndex(eventSender)
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt層区分_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt層区分.Enter
		Dim Index As Short = txt層区分.GetIndex(eventSender)
		層No = Index
		' The classification combo takes the cell's place at the same position and starts with the
		' cell's current text. The cell stays hidden until cmb_souno_Leave restores it.
		cmb_souno.SetBounds(txt層区分(Index).Left, txt層区分(Index).Top, 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
		cmb_souno.Text = txt層区分(Index).Text
		txt層区分(Index).Visible = False
		cmb_souno.Visible = True
		cmb_souno.Focus()
	End Sub
	
	Private Sub txt層区分_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt層区分.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txt層区分.GetIndex(eventSender)
		' Enter moves to the thickness cell with no check on the classification text.
		If KeyCode = 13 Or KeyCode = &H6CS Then
			txt層厚(Index).Focus()
		End If
	End Sub
	
	Private Sub txt層厚_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt層厚.Enter
		Dim Index As Short = txt層厚.GetIndex(eventSender)
		txt層厚(Index).SelectionStart = 0
		txt層厚(Index).SelectionLength = Len(txt層厚(Index).Text)
	End Sub
	
	Private Sub txt層厚_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt層厚.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = txt層厚.GetIndex(eventSender)
		' Thickness must be positive to advance. A row whose symbol is already set skips the
		' symbol cell and goes to γ1.
		If (KeyCode = 13 Or KeyCode = &H6CS) And Val(txt層厚(Index).Text) > 0 Then
			If txt記号(Index).Text = "" Then
				txt記号(Index).Focus()
			Else
				txtγ1(Index).Focus()
			End If
		End If
	End Sub
	
	Private Sub txt層厚_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt層厚.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = txt層厚.GetIndex(eventSender)
		If (KeyAscii = 8) Or (48 <= KeyAscii And 57 >= KeyAscii) Or (KeyAscii = 46) Then
		Else 
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txt層厚_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt層厚.Leave
		Dim Index As Short = txt層厚.GetIndex(sender)
		If IsNumeric(txt層厚(Index).Text) Then
			' Two decimals, as in Load, so 3 becomes 3.00.
			txt層厚(Index).Text = Format(CDbl(txt層厚(Index).Text), "#0.00")
		End If
	End Sub
	
	Private Sub txt層数_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt層数.Enter
		' The whole count is selected on entry so that a new number replaces it. OK reads this box
		' both for So_cnt and for the row loop.
		txt層数.SelectionStart = 0
		txt層数.SelectionLength = Len(txt層数.Text)
	End Sub
End Class
