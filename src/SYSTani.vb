' Lets the user pick a page format with the Page option buttons and keeps it in the shared Pagefmt
' value. Load paints the form, frames, labels and options in one background colour and checks the
' option that matches the current Pagefmt. OK writes the choice back, while Cancel closes without
' writing.
Option Strict Off
Option Explicit On
Friend Class SYSTani
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		
		' If neither option is checked, Pagefmt keeps its earlier value.
		If Page(0).Checked = True Then
			Pagefmt = 0
		End If
		If Page(1).Checked = True Then
			Pagefmt = 1
		End If
		
		Me.Close()
	End Sub
	
	'UPGRADE_WARNING: イベント SYSTani.Load はデリゲートに変換されました。 詳細については、次を参照してください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub SYSTani_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        For I = 1 To 2
            Frmkou(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next

        For I = 0 To 2
            lblPrint(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next

        For I = 0 To 3
            Page(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next

        ' A Pagefmt other than 0 or 1 leaves both options as the designer set them.
        If Pagefmt = 0 Then
            Page(0).Checked = True
            Page(1).Checked = False
        ElseIf Pagefmt = 1 Then
            Page(0).Checked = False
            Page(1).Checked = True
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
	
	Private Sub Page_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Page.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Page.GetIndex(eventSender)
		
		' 13 and 108 are the Return and Separator key codes. While Frmkou(2) is visible, focus
		' moves to Page(2) if it is checked, otherwise to Page(3); while it is hidden, focus moves
		' to OK.
		If KeyCode = 13 Or KeyCode = 108 Then
			If Frmkou(2).Visible = True Then
				If Page(2).Checked = True Then
					Page(2).Focus()
				Else
					Page(3).Focus()
				End If
			Else
				cmdOK.Focus()
			End If
		End If
	End Sub
End Class
