' Edits three shared Define values (Kouji, KoujiNo, Syaname) through the text boxes at indexes 0
' to 2. Load copies the values in, and OK writes them back and closes the form. Enter and Return
' make keyboard entry move through the boxes and on to OK.
Option Compare Text
Option Strict Off
Option Explicit On

Friend Class koujiDlg
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Only this handler writes back, so values in Define change only when OK is clicked.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Define.Kouji = Txtkouji(0).Text
		Define.KoujiNo = Txtkouji(1).Text
		Define.Syaname = Txtkouji(2).Text
		Me.Close()
	End Sub
	
	Private Sub koujiDlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        Dim i As Short
		For i = 0 To 2
			' The labels get the form's colour so they blend into the background.
			Lbl_size(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next i
		
		If Define.Kouji <> "" Then
			If Trim(Define.Kouji) Is DBNull.Value.ToString Then
				Define.Kouji = ""
			End If
			Txtkouji(0).Text = Define.Kouji
		Else
			Txtkouji(0).Text = ""
		End If
		
		If Define.KoujiNo <> "" Then 
			If Trim(Define.KoujiNo) Is DBNull.Value.ToString Then
				Define.KoujiNo = ""
			End If
			Txtkouji(1).Text = Define.KoujiNo
		Else
			Txtkouji(1).Text = ""
		End If
		
		If Define.Syaname <> "" Then 
			If Trim(Define.Syaname) Is DBNull.Value.ToString Then
				Define.Syaname = ""
			End If 
            Txtkouji(2).Text = Define.Syaname
        Else
            Txtkouji(2).Text = ""
        End If

    End Sub
	
	Private Sub VScroll1_Change()
		
	End Sub
	
	Private Sub Txtkouji_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txtkouji.Enter
        Dim Index As Short
        ' GetIndex turns the sender into its control-array position, so one handler serves all
        ' three boxes.
        Index = Txtkouji.GetIndex(eventSender)
        Txtkouji(Index).SelectionStart = 0
        ' Selecting the whole text lets typing replace the old value.
        Txtkouji(Index).SelectionLength = Len(Txtkouji(Index).Text)

    End Sub

	Private Sub Txtkouji_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txtkouji.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = Txtkouji.GetIndex(eventSender)
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return, &H6CS
                ' Boxes 0 and 1 pass focus to the next box, and box 2 passes it to OK, so Return
                ' never confirms the dialog by itself.
                If Index < 2 Then
                    Txtkouji(Index + 1).Focus()
                Else
                    cmdOK.Focus()
                End If

        End Select

    End Sub
End Class
