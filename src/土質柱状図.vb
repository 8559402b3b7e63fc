' Form for entering a soil boring log of up to 20 layers, each with a layer class, thickness, unit
' weight γ1, symbol and N value. The data lives in C_data and So_cnt, or in H_data and HSo_cnt
' when Tiban_Renamed is not 0. Load copies the selected array into 20 rows of text-box control
' arrays and shows only the first count rows, and txt層数 changes how many rows are shown. The class
' and symbol cells are edited through two shared combo boxes that move over the cell on Enter and
' swap back on Leave; the shared 層No names the row they serve. OK writes changed cells back, sets
' Jflag, clears Calcflag if anything changed, and calls SelectMenu.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class 土質柱状図
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills γ1 and the symbol of row 層No from the SoData entry at the chosen index. Load added the
    ''' combo items in SoData order, so the list index is also the SoData index.
    ''' </summary>
    Private Sub cmb_souno_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_souno.SelectionChangeCommitted
        If cmb_souno.SelectedIndex >= 0 Then
            txtγ1(層No).Text = Format(SoData(cmb_souno.SelectedIndex).rt1, "##0.0")
            txt記号(層No).Text = SoData(cmb_souno.SelectedIndex).SC
        End If
    End Sub

    Private Sub cmb_souno_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb_souno.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter or the keypad Separator key moves to the thickness cell, but only if an item is
        ' selected or text has been typed. Leaving the combo then runs cmb_souno_Leave.
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso (cmb_souno.SelectedIndex >= 0 Or Not (cmb_souno.Text = "")) Then txt層厚(層No).Focus()
    End Sub

    ''' <summary>
    ''' The swap back to the text box happens when the focus really leaves the combo, not on a
    ''' Leave raised while the form's active control is still the combo. cmbkigo does the same.
    ''' </summary>
    Private Sub cmb_souno_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_souno.Leave
        If ActiveControl IsNot cmb_souno Then
            txt層区分(層No).Visible = True
            txt層区分(層No).Text = cmb_souno.Text
            cmb_souno.Visible = False
        End If
    End Sub

    Private Sub cmbkigo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbkigo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Unlike the class combo, typed text is not enough here: a list item must be selected
        ' before focus moves on to γ1.
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso cmbkigo.SelectedIndex >= 0 Then txtγ1(層No).Focus()
    End Sub

    Private Sub cmbkigo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbkigo.Leave
        If ActiveControl IsNot cmbkigo Then
            txt記号(層No).Visible = True
            txt記号(層No).Text = cmbkigo.Text
            cmbkigo.Visible = False
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any failed conversion, such as CShort("") on an empty cell, jumps to Err_. Because Option
    ''' Compare Text is in effect, a cell whose text changed only in letter case is not counted as a
    ''' change.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        'データのピックアップ

        On Error GoTo Err_

        ' Flag becomes 1 once any stored value differs from its cell. It only decides whether
        ' Calcflag is cleared.
        Dim Flag As Short
        Flag = 0

        ' Tiban_Renamed chooses the dataset: 0 uses So_cnt and C_data, any other value uses
        ' HSo_cnt and H_data.
        If Tiban_Renamed = 0 Then
            If So_cnt <> CShort(txt層数.Text) Then
                So_cnt = CShort(txt層数.Text)
                Flag = 1
            End If
        Else
            If HSo_cnt <> CShort(txt層数.Text) Then
                HSo_cnt = CShort(txt層数.Text)
                Flag = 1
            End If
        End If

        Dim i As Short
        ' The bound is read once. With 3 layers only rows 0 to 2 are written, and rows 3 to 19
        ' keep whatever they held.
        For i = 0 To CShort(txt層数.Text) - 1
            If Tiban_Renamed = 0 Then
                If C_data(i).Skbun <> Trim(txt層区分(i).Text) Then
                    ' The empty check applies only to the C_data branch. Rows before this one have
                    ' already been stored, so Calcflag is cleared if anything changed up to this
                    ' point.
                    If txt層区分(i).Text = "" Then
                        MsgBox("層区分を正しく入力して下さい。")
                        If Flag = 1 Then Calcflag = 0
                        Exit Sub
                    Else
                        C_data(i).Skbun = Trim(txt層区分(i).Text)
                        Flag = 1
                    End If
                End If
                If C_data(i).SC <> Trim(txt記号(i).Text) Then
                    If txt記号(i).Text = "" Then
                        MsgBox("層記号を正しく入力して下さい。")
                        If Flag = 1 Then Calcflag = 0
                        Exit Sub
                    Else
                        C_data(i).SC = Trim(txt記号(i).Text)
                        Flag = 1
                    End If
                End If
                ' CDbl of an empty or non-numeric thickness throws and is handled at Err_, as are
                ' the γ1 and N conversions below.
                If C_data(i).h <> CDbl(txt層厚(i).Text) Then
                    C_data(i).h = CDbl(txt層厚(i).Text)
                    Flag = 1
                End If
                If C_data(i).rt1 <> CDbl(txtγ1(i).Text) Then
                    C_data(i).rt1 = CDbl(txtγ1(i).Text)
                    Flag = 1
                End If
                If C_data(i).n <> CShort(txtN値(i).Text) Then
                    C_data(i).n = CShort(txtN値(i).Text)
                    Flag = 1
                End If
            Else
                If H_data(i).Skbun <> Trim(txt層区分(i).Text) Then
                    H_data(i).Skbun = Trim(txt層区分(i).Text)
                    Flag = 1
                End If
                If H_data(i).h <> CDbl(txt層厚(i).Text) Then
                    H_data(i).h = CDbl(txt層厚(i).Text)
                    Flag = 1
                End If
                If H_data(i).SC <> Trim(txt記号(i).Text) Then
                    H_data(i).SC = Trim(txt記号(i).Text)
                    Flag = 1
                End If
                If H_data(i).rt1 <> CDbl(txtγ1(i).Text) Then
                    H_data(i).rt1 = CDbl(txtγ1(i).Text)
                    Flag = 1
                End If
                If H_data(i).n <> CShort(txtN値(i).Text) Then
                    H_data(i).n = CShort(txtN値(i).Text)
                    Flag = 1
                End If
            End If
        Next i

        ' The same Jflag entry is set whether or not anything changed: 1 for C_data, 3 for H_data.
        ' Calcflag is cleared only when data differs.
        If Flag = 1 Then
            If Tiban_Renamed = 0 Then
                Jflag(1) = 1
            Else
                Jflag(3) = 1
            End If
            Calcflag = 0
        Else
            If Tiban_Renamed = 0 Then
                Jflag(1) = 1
            Else
                Jflag(3) = 1
            End If
        End If

        ' SelectMenu runs before this form closes.
        Call SelectMenu()
        Me.Close()

        Exit Sub
        ' エラー時のジャンプ先

Err_:
        ' Values written before the failing cell stay in the arrays, so a change already made
        ' still clears Calcflag.
        If Flag = 1 Then Calcflag = 0
        MsgBox("入力データが不正です。", MsgBoxStyle.Critical)

    End Sub

    Private Sub 土質柱状図_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' RGB returns an OLE color value, which FromOle turns into a Color for BackColor.
        BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        If Tiban_Renamed = 1 Then
            Text = "地盤急変部土質柱状図データ入力画面"
            ' The count box is filled only when a count is stored. A 0 count leaves the designer
            ' text in place.
            If HSo_cnt <> 0 Then txt層数.Text = CStr(HSo_cnt)
        Else
            Text = "土質柱状図データ入力画面"
            If So_cnt <> 0 Then txt層数.Text = CStr(So_cnt)
        End If

        Dim i As Short
        ' Items are added only while the list is empty, so loading the same form again does not
        ' duplicate them. Setting SelectedIndex to 0 needs SysSo_Cnt to be at least 1.
        If cmb_souno.Items.Count = 0 Then
            For i = 0 To SysSo_Cnt - 1
                cmb_souno.Items.Add(SoData(i).Skbun)
            Next i
        End If
        cmb_souno.SelectedIndex = 0

        If cmbkigo.Items.Count = 0 Then
            ' The symbol list always holds exactly "S" and "C", at indexes 0 and 1.
            cmbkigo.Items.Insert(0, "S")
            cmbkigo.Items.Insert(1, "C")
        End If
        cmbkigo.SelectedIndex = 0


        Label1(4).Visible = False
        Label1(6).Visible = False
        Label1(11).Visible = False
        Label1(7).Visible = False
        Label1(10).Visible = False

        ' And binds tighter than Or, so this reads (HSo_cnt > 0 And Tiban_Renamed = 1) Or
        ' (Tiban_Renamed = 0 And So_cnt > 0). The column header labels show only when the active
        ' dataset has at least one layer.
        If HSo_cnt > 0 And Tiban_Renamed = 1 Or Tiban_Renamed = 0 And So_cnt > 0 Then
            Label1(4).Visible = True
            Label1(6).Visible = True
            Label1(11).Visible = True
            Label1(7).Visible = True
            Label1(10).Visible = True
        End If

        ' All 20 rows are filled even when hidden, so C_data and H_data need at least 20 elements.
        ' Raising the count later through txt層数 reveals the stored values.
        For i = 0 To 19
            ' Same grouping as above. Example: with Tiban_Renamed = 0 and So_cnt = 3, rows 0 to 2
            ' are visible and rows 3 to 19 are hidden.
            If HSo_cnt > i And Tiban_Renamed = 1 Or Tiban_Renamed = 0 And So_cnt > i Then
                txtNo(i).Visible = True
                txt層区分(i).Visible = True
                txt層厚(i).Visible = True
                txtγ1(i).Visible = True
                txt記号(i).Visible = True
                txtN値(i).Visible = True
            Else
                txtNo(i).Visible = False
                txt層区分(i).Visible = False
                txt層厚(i).Visible = False
                txtγ1(i).Visible = False
                txt記号(i).Visible = False
                txtN値(i).Visible = False
            End If
            If Tiban_Renamed = 0 Then
                txt層区分(i).Text = C_data(i).Skbun
                txt記号(i).Text = C_data(i).SC
                ' Thickness shows two decimals and γ1 one, so 2.5 becomes "2.50" and 18 becomes
                ' "18.0".
                txt層厚(i).Text = Format(C_data(i).h, "#0.00")
                txtγ1(i).Text = Format(C_data(i).rt1, "##0.0")
                txtN値(i).Text = Format(C_data(i).n, "#0")
            Else
                txt層区分(i).Text = H_data(i).Skbun
                txt記号(i).Text = H_data(i).SC
                txt層厚(i).Text = Format(H_data(i).h, "#0.00")
                txtγ1(i).Text = Format(H_data(i).rt1, "##0.0")
                txtN値(i).Text = Format(H_data(i).n, "#0")
            End If
        Next i

        'MOUSEPOINTER ﾃﾞﾌｫﾙﾄの場合に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub txtN値_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtN値.Enter
        ' GetIndex maps the sending control back to its index in the control array. The Enter
        ' handlers use it to select the whole text, so typing replaces the old value.
        Dim Index As Short = txtN値.GetIndex(eventSender)
        txtN値(Index).SelectionStart = 0
        txtN値(Index).SelectionLength = Len(txtN値(Index).Text)
    End Sub

    Private Sub txtN値_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtN値.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim Index As Short = txtN値.GetIndex(eventSender)
        ' A 0 N value does not advance. Example with 3 layers: index 1 moves to row 2's class
        ' cell, and index 2 moves to the OK button.
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso Val(txtN値(Index).Text) > 0 Then
            If Index < Val(txt層数.Text) - 1 Then
                txt層区分(Index + 1).Focus()
            Else
                cmdOK.Focus()
            End If
        End If
    End Sub

    Private Sub txtN値_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtN値.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        Dim Index As Short = txtN値.GetIndex(eventSender)
        ' Only Backspace (8) and the digits 0 to 9 (48 to 57) pass. Any other key becomes Chr(0)
        ' and is marked Handled, so it never reaches the box.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
            '整数
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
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
        ' Enter advances only for a positive number. The text is first normalized, so "18" becomes
        ' "18.0".
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso IsNumeric(txtγ1(Index).Text) AndAlso Val(txtγ1(Index).Text) > 0 Then
            txtγ1(Index).Text = Format(CSng(txtγ1(Index).Text), "##0.0")
            txtN値(Index).Focus()
        End If
    End Sub

    Private Sub txtγ1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtγ1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        Dim Index As Short = txtγ1.GetIndex(eventSender)
        ' Besides Backspace and digits, the period (46) is allowed, so decimal values can be
        ' typed.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtγ1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtγ1.Leave
        Dim Index As Short = txtγ1.GetIndex(sender)
        ' Non-numeric text is left as typed and is rejected later by CDbl in cmdOK_Click.
        If IsNumeric(txtγ1(Index).Text) Then
            txtγ1(Index).Text = Format(CDbl(txtγ1(Index).Text), "##0.0")
        End If
    End Sub

    Private Sub txt記号_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt記号.Enter
        Dim Index As Short = txt記号.GetIndex(eventSender)
        ' Only X and Y are set, so the combo keeps its own size while it is placed over this cell.
        cmbkigo.SetBounds(txt記号(Index).Left, txt記号(Index).Top, 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
        If txt記号(Index).Text <> "" Then
            Dim i As Short
            For i = 0 To cmbkigo.Items.Count - 1
                ' Under Option Compare Text this match ignores case, so a stored "s" selects the
                ' "S" item. If nothing matches, the previous selection stays.
                If VB6.GetItemString(cmbkigo, i) = txt記号(Index).Text Then
                    cmbkigo.SelectedIndex = i
                    Exit For
                End If
            Next i
        End If
        cmbkigo.Visible = True
        txt記号(Index).Visible = False
        層No = Index
        ' 層No is set before focus moves, so the combo's KeyDown and Leave handlers write to this
        ' row.
        cmbkigo.Focus()
    End Sub

    Private Sub txt記号_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt記号.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim Index As Short = txt記号.GetIndex(eventSender)
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso txt記号(Index).Text <> "" Then
            txtγ1(Index).Focus()
        End If
    End Sub

    Private Sub txt層区分_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt層区分.Enter
        Dim Index As Short = txt層区分.GetIndex(eventSender)
        層No = Index
        cmb_souno.SetBounds(txt層区分(Index).Left, txt層区分(Index).Top, 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
        ' The cell text is copied into the combo, so a class not in the SoData list is kept as
        ' typed.
        cmb_souno.Text = txt層区分(Index).Text
        txt層区分(Index).Visible = False
        cmb_souno.Visible = True
        cmb_souno.Focus()
    End Sub

    Private Sub txt層区分_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt層区分.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim Index As Short = txt層区分.GetIndex(eventSender)
        ' The class cell is normally hidden behind the combo once it gets focus. This handler only
        ' moves on to the thickness cell.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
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
        ' With a positive thickness, focus goes to the symbol cell if it is empty, which opens the
        ' symbol combo. Otherwise it skips to γ1.
        If (KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator) AndAlso Val(txt層厚(Index).Text) > 0 Then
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
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txt層厚_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt層厚.Leave
        Dim Index As Short = txt層厚.GetIndex(sender)
        If IsNumeric(txt層厚(Index).Text) Then
            ' Example: "3" becomes "3.00". Text that is not numeric is left unchanged.
            txt層厚(Index).Text = Format(CDbl(txt層厚(Index).Text), "#0.00")
        End If
    End Sub

    Private Sub txt層数_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt層数.Enter
        txt層数.SelectionStart = 0
        txt層数.SelectionLength = Len(txt層数.Text)
    End Sub

    Private Sub txt層数_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt層数.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
            ' Val("") is 0, so an empty box passes and hides every row. Example: 25 shows the
            ' message and keeps focus here.
            If Val(txt層数.Text) < 0 Or Val(txt層数.Text) > 20 Then
                MsgBox("設定可能な層の数は20層迄です。")
                txt層数.Focus()
            Else
                Label1(4).Visible = True
                Label1(6).Visible = True
                Label1(11).Visible = True
                Label1(7).Visible = True
                Label1(10).Visible = True

                Dim i As Short
                ' Rows below the new count show the values Load already placed in them. Rows above
                ' it are only hidden, and cmdOK_Click ignores them.
                For i = 0 To 19
                    If Val(txt層数.Text) > i Then
                        txtNo(i).Visible = True
                        txt層区分(i).Visible = True
                        txt層厚(i).Visible = True
                        txtγ1(i).Visible = True
                        txtN値(i).Visible = True
                        txt記号(i).Visible = True
                    Else
                        txtNo(i).Visible = False
                        txt層区分(i).Visible = False
                        txt層厚(i).Visible = False
                        txtγ1(i).Visible = False
                        txt記号(i).Visible = False
                        txtN値(i).Visible = False
                    End If
                Next i

                txt層区分(0).Focus()
            End If
        End If
    End Sub

    Private Sub txt層数_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txt層数.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        ' Only Backspace and digits are accepted, so a negative count cannot be typed.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
            '整数
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

End Class
