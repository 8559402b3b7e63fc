' Modal input form that loads shared records (S_data, P_Size, LevelFlag, LiquidFlag) into arrays
' of text boxes, option buttons and two combos, validates them on OK, and writes back only the
' values that differ. Load must run first, because it fills the combos, picks the visible boxes
' and sets defaults from the stored values. Key handlers then chain focus on Enter, filter
' keystrokes to numeric characters, and warn at once about non-numeric text. cmdOK_Click is the
' only path that changes shared state: it validates, calls J1Replace, then calls SelectMenu.
' Cancel closes without writing anything.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' The indexed control arrays (TxtEarth, Label1, optW, Opt_Sv) use GetIndex to recover the position
''' of the sender, so one handler serves every element of an array.
''' </summary>
Friend Class joken1DLg
    Inherits System.Windows.Forms.Form

    Private Sub cbotiki_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbotiki.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter on the main keyboard and the keypad Separator key are treated alike here and in
        ' every other KeyDown handler of this form.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
            TxtEarth(2).Focus()
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The checks run in order, and only the first failure is reported, with the dialog left open.
    ''' Val reads the leading number, so "abc" gives 0 and fails any check that requires a value
    ''' above 0. For example, a shear-wave speed box reading "0" fails the third check.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim i As Double = 0.0#
        Dim str As String

        If Val(TxtEarth(0).Text) < 0.0# Then
            str = "土被りが正しくありません。"
        ElseIf optW(1).Checked = True AndAlso Val(TxtEarth(1).Text) <= 0.0# Then
            str = "地下水位が正しくありません。"
        ElseIf Val(TxtEarth(2).Text) <= 0.0# Then
            str = "基盤のせん断弾性波速度が正しくありません。"
        ElseIf Val(TxtEarth(3).Text) < 0.0# Then
            str = "塑性指数が正しくありません。"
        ElseIf Val(cboTs.Text) <= 0.0# Then
            str = "固有周期Ts算出係数が正しくありません。"
        ElseIf Val(TxtEarth(5).Text) < 0.0# Then
            str = "設計応答速度Sv(レベル1地震動時)が正しくありません。"
        ElseIf LevelFlag = 2 AndAlso Val(TxtEarth(6).Text) < 0.0# Then
            str = "設計応答速度Sv(レベル2地震動時)が正しくありません。"
        Else
            ' J1Replace must run before SelectMenu and Close, so that the shared records already
            ' hold the new values. Calcflag is reset only when at least one value actually
            ' changed.
            Jflag(0) = 1
            If 0 <> J1Replace() Then Calcflag = 0
            SelectMenu()
            Me.Close()
            Exit Sub
        End If
        MsgBox(str, MsgBoxStyle.OkOnly, "Message")

    End Sub
    ''' <summary>
    ''' Returns 1 if any stored value differed from the form and was overwritten, and 0 if none did.
    ''' Each comparison uses Val, so "15" and "15.0" count as equal.
    ''' </summary>
    Private Function J1Replace() As Short
        ' 変更ありの場合の処理（１）

        J1Replace = 0
        If Val(TxtEarth(0).Text) <> P_Size.H1 Then
            P_Size.H1 = Val(TxtEarth(0).Text)
            J1Replace = 1
        End If
        ' Switching to optW(0) also forces S_data.hw to 0. Switching to optW(1) leaves hw for the
        ' block below to fill.
        If S_data.Type_W = 1 And optW(0).Checked = True Then
            S_data.Type_W = 0
            S_data.hw = 0.0#
            J1Replace = 1
        ElseIf S_data.Type_W = 0 And optW(1).Checked = True Then
            S_data.Type_W = 1
            J1Replace = 1
        End If
        ' hw is read from the second box only in mode 1. In mode 0 any text left in that hidden
        ' box is ignored.
        If S_data.Type_W = 1 Then
            If Val(TxtEarth(1).Text) <> S_data.hw Then
                S_data.hw = Val(TxtEarth(1).Text)
                J1Replace = 1
            End If
        End If

        If Val(TxtEarth(2).Text) <> S_data.Vbs Then
            S_data.Vbs = Val(TxtEarth(2).Text)
            J1Replace = 1
        End If
        If Val(TxtEarth(3).Text) <> S_data.Ip Then
            S_data.Ip = Val(TxtEarth(3).Text)
            J1Replace = 1
        End If
        If Val(cboTs.Text) <> S_data.Ta Then
            S_data.Ta = Val(cboTs.Text)
            J1Replace = 1
        End If
        If S_data.SvChack = 0 And Opt_Sv(1).Checked = True Then
            S_data.SvChack = 1
            J1Replace = 1
        ElseIf S_data.SvChack = 1 And Opt_Sv(0).Checked = True Then
            S_data.SvChack = 0
            J1Replace = 1
        End If
        If Val(TxtEarth(5).Text) <> S_data.Sv(0) Then
            S_data.Sv(0) = Val(TxtEarth(5).Text)
            J1Replace = 1
        End If
        If LevelFlag = 2 Then
            If Val(TxtEarth(6).Text) <> S_data.Sv(1) Then
                S_data.Sv(1) = Val(TxtEarth(6).Text)
                J1Replace = 1
            End If
        End If
        ' SelectedIndex is 0 to 2 for A to C, and -1 if nothing is selected. That index is stored
        ' directly as Tiki.
        If cbotiki.SelectedIndex <> S_data.Tiki Then
            S_data.Tiki = cbotiki.SelectedIndex
            J1Replace = 1
        End If


        ' Whenever hw ends at 0, for example right after switching to optW(0), LiquidFlag is
        ' cleared. On the next Load this hides the third box.
        If S_data.hw = 0.0# Then
            LiquidFlag = 0
        End If

    End Function
    ''' <summary>
    ''' Setting Text on the boxes here raises their TextChanged handlers. All values written are
    ''' formatted numbers, so no warning appears.
    ''' </summary>
    Private Sub joken1DLg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        ' フォームの初期化プロセス
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        'ラジオボタンを１つにする対応
        frmSv(0).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        frmSv_1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        pic_W.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        For i = 0 To 13

            Label1(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        Next i

        For i = 0 To 1
            Opt_Sv(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
            optW(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next i

        'コンボボックスの設定等の処理
        cbotiki.DataSource = Nothing
        cbotiki.Items.Clear()
        cbotiki.Items.Add("Ａ")
        cbotiki.Items.Add("Ｂ")
        cbotiki.Items.Add("Ｃ")
        ' S_data.Tiki must be 0, 1 or 2, or -1 for no selection, since only three items exist.
        cbotiki.SelectedIndex = S_data.Tiki

        ' A stored H1 of 0 leaves the first box blank rather than showing "0.000".
        If P_Size.H1 <> 0.0# Then TxtEarth(0).Text = Format(P_Size.H1, "#0.000")

        ' S_data.Type_W indexes the two option buttons directly, so it must be 0 or 1.
        optW(S_data.Type_W).Checked = True
        If S_data.Type_W = 0 Then
            Label1(5).Visible = False
            Label1(6).Visible = False
            TxtEarth(1).Visible = False
        Else
            Label1(5).Visible = True
            Label1(6).Visible = True
            TxtEarth(1).Text = Format(S_data.hw, "#0.00")
            TxtEarth(1).Visible = True
        End If

        If S_data.Vbs <> 0.0# Then
            ' The "#00" format gives at least two digits and no decimals. For example, 5 shows as
            ' "05" and 300.4 shows as "300".
            TxtEarth(2).Text = Format(S_data.Vbs, "#00")
        Else
            ' When no value is stored, 300 is offered as the default.
            TxtEarth(2).Text = "300" '290→250→300
        End If

        ' A nonzero LiquidFlag shows the third box and puts the Ts row at x=296. Otherwise the
        ' third box is hidden and the row moves left to x=162, into the gap.
        If LiquidFlag <> 0 Then
            TxtEarth(3).Visible = True
            Label1(4).Visible = True
            If S_data.Ip <> 0.0# Then
                ' If Ip is 0, the box gets the default 15 instead.
                TxtEarth(3).Text = Format(S_data.Ip, "##0")
            Else
                TxtEarth(3).Text = "15"
            End If

            TxtEarth(4).Left = 296

            cboTs.Left = 296
            Label1(7).Left = 144
        Else
            TxtEarth(3).Visible = False
            Label1(4).Visible = False

            TxtEarth(4).Left = 162  'Ip算出ではないとき162へ移動

            cboTs.Left = 162  'Ip算出ではないとき162へ移動

            Label1(7).Left = Label1(4).Left
        End If

        cboTs.DataSource = Nothing
        cboTs.Items.Clear()
        ' The value 1.25 is always listed, and 2.00 is added only at level 2.
        cboTs.Items.Add("1.25")
        If LevelFlag = 2 Then
            cboTs.Items.Add("2.00")
        End If

        ' The fourth box stays hidden, and cboTs takes its place for the Ts coefficient. This is
        ' why Enter from the third box lands on cboTs.
        TxtEarth(4).Visible = False
        If S_data.Ta <> 0.0# Then
            cboTs.Text = Format(S_data.Ta, "##0.00")
        Else
            ' When Ta is 0, the default depends on level: 1.25 at level 1, and 2.00 at any other
            ' level.
            If LevelFlag = 1 Then
                cboTs.Text = "1.25"
            Else
                cboTs.Text = "2.00"
            End If
        End If

        ' With SvChack 1, the manual entry area is enabled and filled. Otherwise it is disabled.
        ' In both cases the level-2 row is hidden when LevelFlag is 1.
        If S_data.SvChack = 1 Then
            Opt_Sv(1).Checked = True
            frmSv_1.Enabled = True
            TxtEarth(5).Text = Format(S_data.Sv(0), "##0.000")
            If LevelFlag = 2 Then
                TxtEarth(6).Text = Format(S_data.Sv(1), "##0.000")
            Else
                Label1(12).Visible = False
                Label1(13).Visible = False
                TxtEarth(6).Visible = False
            End If
        Else
            Opt_Sv(0).Checked = True
            frmSv_1.Enabled = False
            Label1(10).Enabled = False
            Label1(11).Enabled = False
            TxtEarth(5).Enabled = False
            Label1(12).Enabled = False
            Label1(13).Enabled = False
            TxtEarth(6).Enabled = False

            If LevelFlag = 1 Then
                Label1(12).Visible = False
                Label1(13).Visible = False
                TxtEarth(6).Visible = False
            End If
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub optW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optW.CheckedChanged
        ' Option Strict Off allows the late-bound Checked read. The test skips the event raised by
        ' the button being unchecked, so each change acts once.
        If eventSender.Checked Then
            Dim Index As Short = optW.GetIndex(eventSender)
            Select Case Index
                Case 0
                    Label1(5).Visible = False '地下水位
                    Label1(6).Visible = False '"m"
                    TxtEarth(1).Visible = False
                Case Else
                    Label1(5).Visible = True '地下水位
                    Label1(6).Visible = True
                    TxtEarth(1).Visible = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next input for the chosen mode: the region combo for option 0, or
    ''' the second box for option 1.
    ''' </summary>
    Private Sub optW_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles optW.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = optW.GetIndex(eventSender)
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
            Select Case Index
                Case 0
                    cbotiki.Focus()
                Case 1
                    TxtEarth(1).Focus()
            End Select
        End If
    End Sub
    Private Sub TxtEarth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtEarth.TextChanged
        Dim Index As Short = TxtEarth.GetIndex(eventSender)
        Dim str As String = ""

        ' An emptied box is not numeric, so deleting all text also shows the message. Negative
        ' values can only arrive by pasting, since KeyPress blocks "-".
        If Not IsNumeric(TxtEarth(Index).Text) Or Val(TxtEarth(Index).Text) < 0.0# Then
            Select Case Index
                Case 0
                    str = "土被りの入力が相応しくありません。"
                Case 1
                    str = "地下水位の入力が相応しくありません。"
                Case 2
                    str = "基盤のせん断弾性波速度の入力が相応しくありません。"
                Case 3
                    str = "塑性指数の入力が相応しくありません。"
                Case 4
                    str = "固有周期Ts算出係数の入力が相応しくありません。"
                Case 5
                    str = "設計応答速度Sv(レベル1地震動時)の入力が相応しくありません。"
                Case 6
                    str = "設計応答速度Sv(レベル2地震動時)の入力が相応しくありません。"
            End Select
            MsgBox(str, MsgBoxStyle.OkOnly, "Message")
        Else
            Exit Sub
        End If

    End Sub
    Private Sub TxtEarth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtEarth.Enter
        Dim Index As Short = TxtEarth.GetIndex(eventSender)
        ' Selecting the whole text on entry lets typing replace the old value.
        TxtEarth(Index).SelectionStart = 0
        TxtEarth(Index).SelectionLength = Len(TxtEarth(Index).Text)
    End Sub
    Private Sub TxtEarth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtEarth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = TxtEarth.GetIndex(eventSender)

        ' Enter moves focus along the input order. When the next box is hidden, focus goes to
        ' the Ts combo.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
            ' The order is: box 0, then the checked optW, then box 1, then cbotiki, then box 2,
            ' then box 3 or cboTs, then box 4, then Opt_Sv, then box 5, then box 6 or OK. From box
            ' 3, focus always ends on cboTs, because Load hides box 4.
            If Index = 0 Then
                If optW(0).Checked = True Then
                    optW(0).Focus()
                Else
                    optW(1).Focus()
                End If
            ElseIf Index = 1 Then
                cbotiki.Focus()
            ElseIf Index = 4 Then
                If Opt_Sv(0).Checked = True Then
                    Opt_Sv(0).Focus()
                Else
                    Opt_Sv(1).Focus()
                End If
            ElseIf Index = 5 Then
                If TxtEarth(Index + 1).Visible = True Then
                    TxtEarth(Index + 1).Focus()
                Else
                    cmdOK.Focus()
                End If
            ElseIf Index = 6 Then
                cmdOK.Focus()
            Else
                If TxtEarth(Index + 1).Visible = True Then
                    TxtEarth(Index + 1).Focus()
                Else
                    cboTs.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub TxtEarth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtEarth.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim Index As Short = TxtEarth.GetIndex(eventSender)
        ' Only backspace (8), digits 0–9 (48–57) and the period (46) pass. For example, "-" (45)
        ' becomes character 0 and is marked Handled, so it never reaches the box.
        If KeyAscii = 8 Or (48 <= KeyAscii And 57 >= KeyAscii) Or 46 = KeyAscii Then
        Else
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' With option 0 selected, nothing is left to type, so Enter goes straight to OK. Option 1
    ''' leads to the first manual box.
    ''' </summary>
    Private Sub Opt_Sv_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_Sv.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = Opt_Sv.GetIndex(eventSender)
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.Separator Then
            If Index = 0 Then
                cmdOK.Focus()
            ElseIf Index = 1 Then
                TxtEarth(5).Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Option 0 disables the manual boxes, and any other index enables them. The values already
    ''' typed stay in the boxes, and J1Replace still compares them.
    ''' </summary>
    Private Sub Opt_Sv_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Sv.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = Opt_Sv.GetIndex(eventSender)
            Select Case Index
                Case 0 'グラフより算出
                    frmSv_1.Enabled = False
                    Label1(10).Enabled = False
                    Label1(11).Enabled = False
                    TxtEarth(5).Enabled = False
                    Label1(12).Enabled = False
                    Label1(13).Enabled = False
                    TxtEarth(6).Enabled = False
                Case Else '任意入力（設計応答速度Svの入力）
                    frmSv_1.Enabled = True
                    Label1(10).Enabled = True
                    Label1(11).Enabled = True
                    TxtEarth(5).Enabled = True
                    Label1(12).Enabled = True
                    Label1(13).Enabled = True
                    TxtEarth(6).Enabled = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Uses the same character filter as the text boxes, so the combo accepts only digits, the
    ''' period and backspace.
    ''' </summary>
    Private Sub cboTs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTs.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)

        If KeyAscii = 8 Or (48 <= KeyAscii And 57 >= KeyAscii) Or 46 = KeyAscii Then
        Else
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cboTs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTs.TextChanged
        Dim str As String = ""

        ' The check is the same as for the text boxes, with the Ts message. Picking a list item
        ' ("1.25" or "2.00") always passes it.
        If Not IsNumeric(cboTs.Text) Or Val(cboTs.Text) < 0.0# Then
            str = "固有周期Ts算出係数の入力が相応しくありません。"
        Else
            Exit Sub
        End If
        MsgBox(str, MsgBoxStyle.OkOnly, "Message")

    End Sub
End Class
