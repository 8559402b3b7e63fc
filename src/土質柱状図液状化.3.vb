' Handles keyboard and focus events for the layer-count box and the per-row Txt平均 boxes of the
' 土質柱状図液状化 form. Confirming a count with Enter shows the header labels and shows or hides each of
' the 20 rows of per-layer text boxes. The KeyPress handlers drop every key except backspace and
' digits, and the Txt平均 handler also lets the decimal point through. The row handlers are shared
' by control arrays, and GetIndex maps the sender to its row so that Txt平均(i) and Txt10(i) stay
' paired.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class 土質柱状図液状化
	Inherits System.Windows.Forms.Form

	'UPGRADE_WARNING: イベント txt層数.KeyDown は Microsoft.VisualBasic.Compatibility.VB6.BaseForm に格上げできます。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="72E5E539-9CA4-471D-8854-8577B3E6ABC5"' をクリックしてください。
	Private Sub txt層数_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt層数.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
        Dim a As Short

        ' 13 is Keys.Enter and 108 is Keys.Separator, so either key confirms the count.
        If KeyCode = 13 Or KeyCode = 108 Then
            ' Val reads only the leading digits and gives 0 for empty text, so an empty box passes
            ' and hides every row. The upper limit of 20 matches the 20 rows walked by the loop
            ' below.
            If Val(txt層数.Text) < 0 Or Val(txt層数.Text) > 20 Then
                MsgBox("設定可能な層の数は20層迄です。")
                txt層数.Focus()
            Else
                Label1(4).Visible = True
                Label1(6).Visible = True
                Label1(11).Visible = True
                Label1(7).Visible = True
                Label1(10).Visible = True
                ' Label1(0) follows S_data.hw here, but a nonzero LiquidFlag shows it again
                ' further down whatever hw is.
                If S_data.hw <> 0 Then
                    Label1(0).Visible = True
                Else
                    Label1(0).Visible = False
                End If

                If LiquidFlag <> 0 Then
                    Label1(0).Visible = True
                    Label1(1).Visible = True
                    Label1(3).Visible = True
                    Label1(5).Visible = True
                    Label1(8).Visible = True
                End If

                ' Row a is shown when the count exceeds a. A count of 3 shows rows 0 to 2 and
                ' hides rows 3 to 19, so any earlier longer count is undone.
                For a = 0 To 19
                    If Val(txt層数.Text) > a Then
                        txtNo(a).Visible = True
                        txt層区分(a).Visible = True
                        txt層厚(a).Visible = True
                        txtγ1(a).Visible = True
                        txtN値(a).Visible = True
                        txt記号(a).Visible = True
                        If S_data.hw <> 0 Then
                            txtγ2(a).Visible = True
                        Else
                            txtγ2(a).Visible = False
                        End If
                        txtγ2(a).Visible = True
                        txtγ3(a).Visible = True
                        txt細粒(a).Visible = True
                        Txt平均(a).Visible = True
                        Txt10(a).Visible = True
                    Else
                        txtNo(a).Visible = False
                        txt層区分(a).Visible = False
                        txt層厚(a).Visible = False
                        txtγ1(a).Visible = False
                        txtγ2(a).Visible = False
                        txtγ3(a).Visible = False
                        txt記号(a).Visible = False
                        txtN値(a).Visible = False
                        txt細粒(a).Visible = False
                        Txt平均(a).Visible = False
                        Txt10(a).Visible = False
                    End If
                Next a
                ' Focus moves to the first row's first column so entry can begin at once.
                txt層区分(0).Focus()
            End If
        End If

    End Sub
	
	'UPGRADE_WARNING: イベント txt層数.KeyPress は Microsoft.VisualBasic.Compatibility.VB6.BaseForm に格上げできます。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
	Private Sub txt層数_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt層数.KeyPress
		
        Dim KeyAscii As Integer

        KeyAscii = Asc(eventArgs.KeyChar)
        ' Only backspace (8) and the digits 0 to 9 (48 to 57) are let through. Any other key
        ' becomes character 0 and is marked Handled, so the box never receives it.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	
	
	Private Sub Txt平均_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt平均.Enter
		Dim Index As Short = Txt平均.GetIndex(eventSender)
		
        ' Selecting all the text on entry lets the next keystroke replace the whole value.
        Txt平均(Index).SelectionStart = 0
        Txt平均(Index).SelectionLength = Len(Txt平均(Index).Text)

    End Sub


	'UPGRADE_WARNING: イベント Txt平均.KeyDown は Microsoft.VisualBasic.Compatibility.VB6.BaseForm に格上げできます。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="72E5E539-9CA4-471D-8854-8577B3E6ABC5"' をクリックしてください。
	Private Sub Txt平均_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txt平均.KeyDown
		
        Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = Txt平均.GetIndex(eventSender)

        ' Same Enter and Separator test as the layer-count box.
        If KeyCode = 13 Or KeyCode = 108 Then
            ' IsNumeric rejects text such as "." or "1.2.3", which the KeyPress filter allows,
            ' before CSng could fail on it. In that case nothing is formatted and focus stays put.
            If Val(Txt平均(Index).Text) >= 0 AndAlso IsNumeric(Txt平均(Index).Text) Then
                Txt平均(Index).Text = Format(CSng(Txt平均(Index).Text), "0.000")
                ' Txt10 is derived as one quarter of the average. For example, 2 is shown as
                ' "2.000" and Txt10 becomes "0.500".
                Txt10(Index).Text = Format(CSng(Txt平均(Index).Text) / 4, "0.000")
                Txt10(Index).Focus()
            End If
        End If

    End Sub

 	
	'UPGRADE_WARNING: イベント Txt平均.KeyPress は Microsoft.VisualBasic.Compatibility.VB6.BaseForm に格上げできます。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
	Private Sub Txt平均_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt平均.KeyPress
		
		Dim KeyAscii As Integer
        Dim Index As Short = Txt平均.GetIndex(eventSender)

        KeyAscii = Asc(eventArgs.KeyChar)
        ' Same filter as the layer count, plus 46 for the decimal point.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub


	
	Private Sub Txt平均_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt平均.Leave
		Dim Index As Short = Txt平均.GetIndex(sender)
		
		' Leaving only reformats this box to three decimals. Txt10 is recomputed only when Enter
		' is pressed.
		If IsNumeric(Txt平均(Index).Text) Then
			Txt平均(Index).Text = Format(CDbl(Txt平均(Index).Text), "0.000")
		End If
		
	End Sub
	
End Class
