' Lets the user edit the shared left and top margin values LMARGIN and TMARGIN. On load, both
' values go into text boxes as whole numbers. The user can type digits, or step a value by one
' between 0 and 99 with the spin handlers (index 0 is the top margin, index 1 the left). Pressing
' Return moves focus from the top box to the left box and then to OK. OK writes the values back
' and calls SysMake, but only when a value has changed.
Option Strict Off
Option Explicit On
Friend Class Margin_Renamed
	Inherits System.Windows.Forms.Form
	'**************************************************************
	'        NAME : Margin.FRM
	'     CONTENT : 余白の設定
	'    MODIFIED :
	'**************************************************************

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Each box is compared through Val with the stored margin, so SysMake runs only on a real
	''' change. For example, LMARGIN 10 with txtLM "12" stores 12 and rebuilds. Matching values just
	''' close the form.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		If LMARGIN <> Val(txtLM.Text) Or TMARGIN <> Val(txtTM.Text) Then
			LMARGIN = CShort(Val(txtLM.Text))
			TMARGIN = CShort(Val(txtTM.Text))
			SysMake()
		End If
		Me.Close()
	End Sub

	Private Sub Margin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short

		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For i = 0 To 3
			Label1(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next i
		' The "#0" format shows the margin as a whole number with at least one digit, so a zero
		' margin displays as "0".
		txtLM.Text = Format(LMARGIN, "#0")
		txtTM.Text = Format(TMARGIN, "#0")
	End Sub

	'UPGRADE_WARNING: イベント SpinButton1.SpinDown の宣言をアップグレードする必要があります。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
	Private Sub SpinButton1_SpinDown(ByRef index As Short)
		'//-- 検索用定数の減少 --//
		Select Case index
			Case 0
				' A decrement happens only when the value is not exactly 0, which keeps stepping
				' from going below zero.
				If Val(txtTM.Text) <> 0 Then
					txtTM.Text = Format(Val(txtTM.Text) - 1, "#0")
				End If
			Case 1
				If Val(txtLM.Text) <> 0 Then
					txtLM.Text = Format(Val(txtLM.Text) - 1, "#0")
				End If
		End Select
	End Sub

	'UPGRADE_WARNING: イベント SpinButton1.SpinUp の宣言をアップグレードする必要があります。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
	Private Sub SpinButton1_SpinUp(ByRef index As Short)
		'//-- 検索用定数の増加 --//
		Select Case index
			Case 0
				' The increment stops at exactly 99, the upper end of the stepped range.
				If Val(txtTM.Text) <> 99 Then
					txtTM.Text = Format(Val(txtTM.Text) + 1, "#0")
				End If
			Case 1
				If Val(txtLM.Text) <> 99 Then
					txtLM.Text = Format(Val(txtLM.Text) + 1, "#0")
				End If
		End Select
	End Sub

	'UPGRADE_WARNING: イベント SpinButton1.Click の宣言をアップグレードする必要があります。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
	Private Sub SpinButton1_Click(ByRef index As Short)
		Exit Sub
	End Sub

	Private Sub txtLM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLM.Enter
		'指定されたフィールドで全選択
		txtLM.SelectionLength = Len(txtLM.Text)
	End Sub

	''' <summary>
	''' Key codes 13 (Return) and 108 (Keys.Separator) move focus to OK. This makes the left box the
	''' last stop before confirming.
	''' </summary>
	Private Sub txtLM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLM.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'入力された値の判定
		If KeyCode = 13 Or KeyCode = 108 Then
			cmdOK.Focus()
		End If
	End Sub

	''' <summary>
	''' Only the characters '0' to '9' and backspace (8) get through. Any other key is turned into
	''' Chr(0) and marked Handled, so the box never receives it.
	''' </summary>
	Private Sub txtLM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLM.KeyPress
		Dim KeyChar As Integer = Asc(eventArgs.KeyChar)
		'入力判別
		If KeyChar < Asc(CStr(0)) Or KeyChar > Asc(CStr(9)) Then
			If KeyChar <> 8 Then
				KeyChar = 0
			End If
        End If

        eventArgs.KeyChar = Chr(KeyChar)
		If KeyChar = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	Private Sub txtTM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTM.Enter
		'指定されたフィールドで全選択
		txtTM.SelectionLength = Len(txtTM.Text)
	End Sub

	''' <summary>
	''' Return in the top box moves focus on to the left box.
	''' </summary>
	Private Sub txtTM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTM.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'入力された値の判定
		If KeyCode = 13 Or KeyCode = 108 Then
			txtLM.Focus()
		End If
	End Sub

	Private Sub txtTM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTM.KeyPress
		Dim KeyChar As Integer = Asc(eventArgs.KeyChar)
		'入力判別
		If KeyChar < Asc(CStr(0)) Or KeyChar > Asc(CStr(9)) Then
			If KeyChar <> 8 Then
				KeyChar = 0
			End If
        End If

        eventArgs.KeyChar = Chr(KeyChar)
		If KeyChar = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
