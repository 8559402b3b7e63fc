Friend Class Sys_Kei
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 1-based position of the row picked in ListView1_Click. It is 0 when the click hit no row.
    ''' </summary>
    Dim irecno As Short

    ''' <summary>
    ''' Checks both boxes for 追加 and 変更. Val reads empty or non-numeric text as 0, so it fails
    ''' like any value of zero or less.
    ''' </summary>
    Private Function KeiCheck() As Boolean
        If Val(TxtKei(0).Text) <= 0 Then
            MsgBox("「径」を正しく入力して下さい。")
            TxtKei(0).Focus()
            Return False
        End If
        If Val(TxtKei(1).Text) <= 0 Then
            MsgBox("「断面積」を正しく入力して下さい。")
            TxtKei(1).Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        If Not KeiCheck() Then Exit Sub
        ' DispKei and DispAP hold 21 entries, but the table is kept to 20 rows.
        If ListView1.Items.Count = 20 Then
            MsgBox("設定可能な丸棒径数は20迄です。")
            Exit Sub
        End If
        ListView1.Items.Add(Format(Val(TxtKei(0).Text), "##0.0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(Val(TxtKei(1).Text), "###0.00"))
        Call KeiClear()
    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        ListView1.Items.RemoveAt(irecno - 1)
        Call KeiClear()
    End Sub

    Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdupdate.Click
        If Not KeiCheck() Then Exit Sub
        ' The row is changed in place, so the table keeps its order.
        ListView1.Items(irecno - 1).Text = Format(Val(TxtKei(0).Text), "##0.0")
        ListView1.Items(irecno - 1).SubItems(1).Text = Format(Val(TxtKei(1).Text), "###0.00")
        Call KeiClear()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim i As Short
        ' Join1Dlg selects the first diameter of the round-bar list, so the table may not be empty.
        If ListView1.Items.Count = 0 Then
            MsgBox("「径」を正しく入力して下さい。")
            TxtKei(0).Focus()
            Exit Sub
        End If
        ' Only Sys1Dlg's working copies are written. Sys1Dlg's own 設定 copies them into SYSKei and
        ' SysAP and saves jtsn_sysPC.fil.
        DispKei_Cnt = ListView1.Items.Count
        For i = 0 To DispKei_Cnt - 1
            DispKei(i) = CDbl(ListView1.Items(i).Text)
            DispAP(i) = CDbl(ListView1.Items(i).SubItems(1).Text)
        Next i
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties both boxes and leaves 削除 and 変更 off until a row is picked again.
    ''' </summary>
    Private Sub KeiClear()
        TxtKei(0).Text = ""
        TxtKei(1).Text = ""
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
    End Sub

    Private Sub Sys_Kei_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        ' Load runs on every ShowDialog, so the list is rebuilt from the working copies each time
        ' and a table left with 閉じる shows nothing of its edits.
        ListView1.Items.Clear()
        For i = 0 To DispKei_Cnt - 1
            ListView1.Items.Add(Format(DispKei(i), "##0.0"))
            ListView1.Items(i).SubItems.Add(Format(DispAP(i), "###0.00"))
        Next i
        Call KeiClear()
    End Sub

    Private Sub TxtKei_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtKei.Enter
        ' The whole value is selected on entry, so typing replaces it.
        Dim Index As Short = TxtKei.GetIndex(eventSender)
        TxtKei(Index).SelectionStart = 0
        TxtKei(Index).SelectionLength = Len(TxtKei(Index).Text)
    End Sub

    Private Sub TxtKei_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtKei.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Index As Short = TxtKei.GetIndex(eventSender)
        ' 13 is Keys.Enter and 108 is Keys.Separator. Enter in the area box goes on to 追加, the
        ' next control, so a typed row is not left behind by a hasty 設定.
        If KeyCode = 13 Or KeyCode = 108 Then
            If Index = 0 Then
                TxtKei(1).Focus()
            Else
                cmdAdd.Focus()
            End If
        End If
    End Sub

    Private Sub TxtKei_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtKei.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        ' Both boxes are numeric and accept only backspace, digits, '.' and '-', as in Sys1Dlg.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Or KeyAscii = 45 Then 'OK 全角入力不可
            'OK
        Else
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A rejected key is turned into Chr(0) and marked handled, so nothing reaches the box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' A click on empty space selects no row, so the boxes and buttons stay as they were.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        irecno = ListView1.SelectedItems(0).Index + 1
        TxtKei(0).Text = ListView1.SelectedItems(0).Text
        TxtKei(1).Text = ListView1.SelectedItems(0).SubItems(1).Text
        cmdRemove.Enabled = True
        cmdupdate.Enabled = True
    End Sub

End Class
