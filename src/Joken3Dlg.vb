' Dialog for editing values held in the shared Zai record, arranged as three frames that are shown
' only when LiquidFlag, ManFlag or RyudoFlag is 1. Load copies Zai into the text boxes and check
' boxes and hides what its flags exclude. OK checks only the visible inputs, then J3Replace writes
' any differing values back and reports whether anything changed. Key handlers limit typing to
' digits, period and backspace, and move focus on Enter through the visible controls.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class Joken3Dlg
    Inherits System.Windows.Forms.Form
    Dim Fl_ryudo As Boolean

    Private Sub chk_hv_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chk_hv.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 moves the modifier bits down to 1 (Shift), 2 (Control) and 4
        ' (Alt), so Ctrl+Enter gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim index As Short = chk_hv.GetIndex(eventSender)
        ' Keys.Enter and Keys.Return share the same value, so either test catches the key; from
        ' either direction box, focus goes to Txtliquid(3).
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Return Then
            Txtliquid(3).Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim msg As String

        ' Val reads only the leading number, so text like "abc" becomes 0 and is rejected here;
        ' only boxes switched on by Liquidlist are checked.
        If LiquidFlag = 1 Then
            If Liquidlist(0) = 1 AndAlso Val(Txtliquid(0).Text) <= 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
            If Liquidlist(1) = 1 AndAlso Val(Txtliquid(1).Text) <= 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
        End If

        If ManFlag = 1 Then
            If Val(Txtliquid(2).Text) <= 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
        End If

        ' At least one direction box must be ticked; boxes 3 and 4 must be positive, while box 5
        ' may be zero.
        If RyudoFlag = 1 Then
            If chk_hv(0).CheckState = System.Windows.Forms.CheckState.Unchecked And chk_hv(1).CheckState = System.Windows.Forms.CheckState.Unchecked Then
                msg = "流動化の方向を選択して下さい。"
                GoTo Err_Msg
            End If
            If Val(Txtliquid(3).Text) <= 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
            If Val(Txtliquid(4).Text) <= 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
            If Val(Txtliquid(5).Text) < 0 Then
                msg = "正しいデータを入力してください。"
                GoTo Err_Msg
            End If
        End If

        Dim Tmp As Short
        ' Jflag(4) is set on every accepted OK, even when J3Replace finds nothing to change.
        Jflag(4) = 1

        Tmp = J3Replace()
        ' Calcflag is cleared only when some value actually changed, so an OK with no edits leaves
        ' it as it was.
        If Tmp <> 0 Then Calcflag = 0
        SelectMenu()
        Me.Close()
        Exit Sub
' On a failed check the message is shown and the dialog stays open with Zai untouched, because the
' jump skips J3Replace.
Err_Msg:
        MsgBox(msg, MsgBoxStyle.OkOnly, "Message")

    End Sub
    '2003/07/23



    Private Function J3Replace() As Short
        ' Returns 1 if any written Zai field differed from the dialog, else 0; sections whose flag
        ' is not 1 are neither compared nor written.
        J3Replace = 0
        If LiquidFlag = 1 Then
            If Liquidlist(1) = 1 AndAlso Zai.Blen <> Val(Txtliquid(1).Text) Then
                Zai.Blen = Val(Txtliquid(1).Text)
                J3Replace = 1
            End If
            If Liquidlist(0) = 1 AndAlso Zai.Mlen <> Val(Txtliquid(0).Text) Then
                Zai.Mlen = Val(Txtliquid(0).Text)
                J3Replace = 1
            End If
        End If
        If ManFlag = 1 Then
            If Zai.Mdepth <> Val(Txtliquid(2).Text) Then
                Zai.Mdepth = Val(Txtliquid(2).Text)
                J3Replace = 1
            End If
        End If
        If RyudoFlag = 1 Then
            ' Tick states are stored as 1 or 0, and any flip between ticked and unticked counts as
            ' a change.
            If chk_hv(0).CheckState = System.Windows.Forms.CheckState.Checked Then
                If Zai.R_h = 0 Then J3Replace = 1
                Zai.R_h = 1
            Else
                If Zai.R_h <> 0 Then J3Replace = 1
                Zai.R_h = 0
            End If
            If chk_hv(1).CheckState = System.Windows.Forms.CheckState.Checked Then
                If Zai.R_v = 0 Then J3Replace = 1
                Zai.R_v = 1
            Else
                If Zai.R_v <> 0 Then J3Replace = 1
                Zai.R_v = 0
            End If
            ' Comparison uses the rounded text, so if Zai.Rlen held 1.234, load shows "1.23" and
            ' OK writes 1.23 back and reports a change even with no edit.
            If Zai.Rlen <> Val(Txtliquid(3).Text) Then
                Zai.Rlen = Val(Txtliquid(3).Text)
                J3Replace = 1
            End If
            If Zai.Riti <> Val(Txtliquid(4).Text) Then
                Zai.Riti = Val(Txtliquid(4).Text)
                J3Replace = 1
            End If
            If Zai.Rsya <> Val(Txtliquid(5).Text) Then
                Zai.Rsya = Val(Txtliquid(5).Text)
                J3Replace = 1
            End If
        End If
    End Function

    Private Sub Joken3Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' VB.RGB returns an OLE colour, so ColorTranslator.FromOle is needed to get a Color; the
        ' same light blue is applied to the frames, labels and check boxes.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(215, 235, 255))

        For i = 0 To 2
            Frmkata(i).BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(215, 235, 255))
        Next i

        For i = 0 To 7
            Lbl_size(i).BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(215, 235, 255))
        Next i

        For i = 0 To 1
            chk_hv(i).BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(215, 235, 255))
        Next i

        ' Within frame 0, Liquidlist switches box 0 with label 6 and box 1 with label 7 one by
        ' one; cmdOK follows the same Liquidlist entries.
        If LiquidFlag = 1 Then
            If Liquidlist(0) = 1 Then
                Txtliquid(0).Text = Format(Zai.Mlen, "##0.000")
                Txtliquid(0).Visible = True
                Lbl_size(6).Visible = True
            Else
                Txtliquid(0).Visible = False
                Lbl_size(6).Visible = False
            End If
            If Liquidlist(1) = 1 Then
                Txtliquid(1).Text = Format(Zai.Blen, "##0.000")
                Txtliquid(1).Visible = True
                Lbl_size(7).Visible = True
            Else
                Txtliquid(1).Visible = False
                Lbl_size(7).Visible = False
            End If
            Frmkata(0).Visible = True
        Else
            Frmkata(0).Visible = False
        End If

        If ManFlag = 1 Then
            ' Box 2 is filled with three decimals and boxes 3 to 5 with two, which sets how far
            ' values are rounded when OK writes them back.
            Txtliquid(2).Text = Format(Zai.Mdepth, "#0.000")
            Frmkata(1).Visible = True
        Else
            Frmkata(1).Visible = False
        End If

        If RyudoFlag = 1 Then
            If Zai.R_h = 1 Then
                chk_hv(0).CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chk_hv(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            If Zai.R_v = 1 Then
                chk_hv(1).CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chk_hv(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            Txtliquid(3).Text = Format(Zai.Rlen, "###0.00")     '2003/07/22
            Txtliquid(4).Text = Format(Zai.Riti, "###0.00")     '2003/07/22
            Txtliquid(5).Text = Format(Zai.Rsya, "##0.00")      '2003/07/22
            Frmkata(2).Visible = True
        Else
            Frmkata(2).Visible = False
        End If
    End Sub

    Private Sub Txtliquid_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txtliquid.TextChanged
        Dim index As Short = Txtliquid.GetIndex(eventSender)
        Dim msg As String
        msg = ""
        ' Runs on every text change, including the text set during load; emptying a box with
        ' backspace makes the text non-numeric, so the warning for that index appears at once.
        If Not IsNumeric(Txtliquid(index).Text) Or Val(Txtliquid(index).Text) < 0 Then
            Select Case index
                Case 0
                    msg = "ボーリングスパンの入力が相応しくありません。"
                Case 1
                    msg = "特殊人孔スパンの入力が相応しくありません。"
                Case 2
                    msg = "マンホールの深さの入力が相応しくありません。"
                Case 3
                    msg = "設置延長の入力が相応しくありません。"
                Case 4
                    msg = "設置位置の入力が相応しくありません。"
                Case 5
                    msg = "地表面勾配（盛土）の入力が相応しくありません。"
            End Select
        Else
            Exit Sub
        End If
        MsgBox(msg, MsgBoxStyle.OkOnly, "Message")
    End Sub

    Private Sub Txtliquid_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txtliquid.Enter
        Dim index As Short = Txtliquid.GetIndex(eventSender)
        ' Selecting the whole text on entry lets typing replace the value instead of appending to
        ' it.
        Txtliquid(index).SelectionStart = 0
        Txtliquid(index).SelectionLength = Len(Txtliquid(index).Text)
    End Sub

    Private Sub Txtliquid_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txtliquid.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim index As Short = Txtliquid.GetIndex(eventSender)
        ' Enter from box 5 goes to OK; box 1 goes to box 2, else the first direction box, else OK,
        ' depending on which frames are visible; box 2 goes to the direction box or OK; boxes 0, 3
        ' and 4 step forward to the next visible box.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Return Then
            If index = 5 Then
                cmdOK.Focus()
            ElseIf index = 1 Then
                If Frmkata(1).Visible = True Then
                    Txtliquid(index + 1).Focus()
                Else
                    If Frmkata(2).Visible = False Then
                        cmdOK.Focus()
                    Else
                        chk_hv(0).Focus()
                    End If
                End If
            ElseIf index = 2 Then
                If Frmkata(2).Visible = False Then
                    cmdOK.Focus()
                Else
                    chk_hv(0).Focus()
                End If
            Else
                ' If no later box is visible the loop ends and focus stays where it is; for box 3
                ' the next box is 4.
                Do While index < 5
                    index = index + 1
                    If Txtliquid(index).Visible = True Then Txtliquid(index).Focus() : Exit Do
                Loop
            End If
        End If
    End Sub

    Private Sub Txtliquid_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txtliquid.KeyPress
        Dim index As Short = Txtliquid.GetIndex(eventSender)
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        ' Only backspace (8), digits (48 to 57) and the period (46) pass; anything else is turned
        ' into character 0 and marked handled so it is not inserted. Repeated periods still pass,
        ' and Val reads "1.2.3" as 1.2.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
