' Edits the design strength and Young's modulus of five concrete grades held in SySCon through ten
' text boxes, where box 2i holds grade i's strength and box 2i+1 its modulus. Load fills the boxes
' and shows Ec divided by 10000. OK rechecks every pair, then S2Replace writes the values back and
' multiplies the modulus by 10000 again. OK calls FILECTL.SysMake before closing only when
' S2Replace reports a change. Key handlers limit typing to digits, period and backspace, and let
' Enter step through the boxes in index order.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports TMath = System.Math
Friend Class SYS2Dlg
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim msg As String
		
		Dim i As Short

        For i = 0 To 4
            ' Even boxes hold strength and odd boxes hold Ec for the same grade. Val reads
            ' non-numeric text as 0, so it fails both the strength check and the Ec check.
            If Val(TxtS2(i * 2).Text) <= 0.0# Then
                msg = "コンクリートの設計基準強度の入力が相応しくありません。"
                GoTo Err_Renamed
            ElseIf Val(TxtS2(1 + i * 2).Text) = 0.0# Then
                msg = "コンクリートのヤング係数の入力が相応しくありません。"
                GoTo Err_Renamed
            End If
        Next i

        If S2Replace() <> 0 Then
            Call FILECTL.SysMake()
        End If
		
		Me.Close()
		Exit Sub
		
Err_Renamed: 
		
		MsgBox(msg, MsgBoxStyle.Exclamation)
		
	End Sub
	
	Private Sub SYS2Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		
		Dim i As Short
        For i = 0 To 4
            ' "###0" shows strength with no decimals and "#0.00" shows the scaled modulus with
            ' two, so an Ec of 2100000 appears as 210.00.
            TxtS2((i * 2)).Text = Format(SySCon(i).SCK, "###0")
            TxtS2((1 + i * 2)).Text = Format(SySCon(i).Ec / 10000.0#, "#0.00")
        Next i

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
    ''' <summary>
    ''' Compares each stored value with its box text and overwrites only those that differ. Returns
    ''' 1 if any value was replaced and 0 otherwise. For example, a box text of 2.05 becomes an Ec
    ''' of 20500.
    ''' </summary>
    Private Function S2Replace() As Short
        Dim i As Short
        Dim irc As Short = 0
        For i = 0 To SYSCON_CNT - 1
            If SySCon(i).SCK <> Val(TxtS2(i * 2).Text) Then
                SySCon(i).SCK = Val(TxtS2(i * 2).Text)
                irc = 1
            End If
            If SySCon(i).Ec <> Val(TxtS2(1 + i * 2).Text) * 10000.0# Then
                SySCon(i).Ec = Val(TxtS2(1 + i * 2).Text) * 10000.0#
                irc = 1
            End If
        Next i
        Return (irc)
    End Function
	
	Private Sub TxtS2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtS2.TextChanged
		Dim index As Short = TxtS2.GetIndex(eventSender)
		
		Dim msg As String = ""
		
        ' Runs on every edit, so a box left empty while retyping also shows the warning; the typed
        ' text is left unchanged.
        If Not IsNumeric(TxtS2(index).Text) Or Val(TxtS2(index).Text) < 0# Then
            Select Case (index Mod 2)
                Case 0
                    msg = "設計基準強度の入力が相応しくありません。"
                Case 1
                    msg = "ヤング係数の入力が相応しくありません。"
            End Select
        Else
            Exit Sub
        End If
		
		MsgBox(msg, MsgBoxStyle.Exclamation)
		Exit Sub
	End Sub
	
	Private Sub TxtS2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtS2.Enter
		Dim index As Short = TxtS2.GetIndex(eventSender)
		
		TxtS2(index).SelectionStart = 0
		TxtS2(index).SelectionLength = Len(TxtS2(index).Text)
	End Sub
	
	Private Sub TxtS2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtS2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = TxtS2.GetIndex(eventSender)
		If (KeyCode = System.Windows.Forms.Keys.Enter) Or (KeyCode = System.Windows.Forms.Keys.Separator) Then
			' Box 9 is the last modulus, so Enter there moves focus to OK instead.
			If Index < 9 Then
				TxtS2(Index + 1).Focus()
			Else
				cmdOK.Focus()
			End If
		End If
	End Sub
	
	Private Sub TxtS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtS2.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim Index As Short = TxtS2.GetIndex(eventSender)
		
		' Codes 8, 46 and 48–57 are backspace, period and the digits. Any other key is zeroed and
		' marked handled so it never reaches the box, which means a minus sign cannot be typed.
		If KeyAscii = 8 Or KeyAscii = 46 Or (48 <= KeyAscii And 57 >= KeyAscii) Then
		Else
			KeyAscii = 0
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
