' Edits the table of PC steel types held in the shared SYS_PC_Renamed array through a ListView.
' TxtS1(0)–(8) edit one row, and TxtS1(9) holds one Young's modulus for every row. Load copies the
' shared arrays and counts into the list and into the Disp working copies. Add, Update and Remove
' change only the ListView, using the row that ListView1_Click stored in irecno. Only OK writes
' back: S1Replace rebuilds the shared arrays from the list, then FILECTL.SYSPCMake runs, while
' Cancel closes without touching SYS_PC_Renamed or the SYS counts.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports System
''' <summary>
''' Rows whose type contains "丸棒" have no diameter or area, so the form hides those two boxes and
''' enables CmdKei for them.
''' </summary>
Friend Class Sys1Dlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-based index of the row last picked in ListView1_Click, or 0 when the click found no
    ''' selected row. Remove and Update read it as irecno - 1, and both buttons are enabled only
    ''' after a click set it.
    ''' </summary>
    Dim irecno As Short
    ''' <summary>
    ''' Copies every ListView row back into SYS_PC_Renamed by position, so the list order after
    ''' sorting becomes the stored order. Returns 1 if the row count, Ep, any Kei/AP pair or the Kei
    ''' count changed, and 0 otherwise. Edits to a row's other values do not set the flag unless the
    ''' count also changed.
    ''' </summary>
    Private Function S1Replace() As Object
        '==============================================
        ' 変更前の値と新しく入力された値を比較して
        ' 違っていればReplaceを実行する
        '==============================================

        Dim i As Short
        Dim ReplaceFlag As Object

        'Replaceしたかを表すフラグ初期化
        ReplaceFlag = 0

        ' Recounted from scratch below, so a row removed or retyped since load is not counted
        ' twice.
        DispMaru_cnt = 0

        '個数違う場合はReplace実行
        If SYSPC_Cnt <> ListView1.Items.Count Then
            SYSPC_Cnt = ListView1.Items.Count
            'Replaceしたかを表すフラグセット
            ReplaceFlag = 1
        End If
        For i = 1 To ListView1.Items.Count
            ListView1.Items(i - 1).Selected = True
            SYS_PC_Renamed(i - 1).PCSYU = ListView1.Items(i - 1).Text
            SYS_PC_Renamed(i - 1).Biko = ListView1.Items(i - 1).SubItems(1).Text
            ' The cells hold the "##,##0" text written by Add, Update or Load, and CDbl reads the
            ' group separators back. "1,080" becomes 1080, so only the rounded whole number shown
            ' in the list is stored, not any fraction the value had before.
            SYS_PC_Renamed(i - 1).Spu = CDbl(ListView1.Items(i - 1).SubItems(2).Text)
            SYS_PC_Renamed(i - 1).Spy = CDbl(ListView1.Items(i - 1).SubItems(3).Text)
            SYS_PC_Renamed(i - 1).Spia = CDbl(ListView1.Items(i - 1).SubItems(4).Text)
            SYS_PC_Renamed(i - 1).Spta = CDbl(ListView1.Items(i - 1).SubItems(5).Text)
            SYS_PC_Renamed(i - 1).Spea = CDbl(ListView1.Items(i - 1).SubItems(6).Text)
            ' Rows whose type contains "丸棒" carry only seven sub-items, so SubItems(7) and (8) are
            ' never read for them. Their Kei and AP are 0, as in the defaults.
            If InStr(SYS_PC_Renamed(i - 1).PCSYU, "丸棒") <> 0 Then
                DispMaru_cnt = DispMaru_cnt + 1
                SYS_PC_Renamed(i - 1).Kei = 0
                SYS_PC_Renamed(i - 1).AP = 0
            Else
                ' Kei comes back at the one decimal place of "##0.0" and AP at the two of
                ' "###0.00", for example 12.35 shown as "12.4" is stored as 12.4.
                SYS_PC_Renamed(i - 1).Kei = CDbl(ListView1.Items(i - 1).SubItems(7).Text)
                SYS_PC_Renamed(i - 1).AP = CDbl(ListView1.Items(i - 1).SubItems(8).Text)
            End If
        Next i

        ' Publishes the fresh count of 丸棒 rows, which Load copies back into DispMaru_cnt the next
        ' time the dialog opens.
        SYSMaru_cnt = DispMaru_cnt

        ' The box holds Young's modulus in units of 10^5 N/mm², matching the "×10⁵" label. An
        ' entry of 2.00 is stored as Ep = 200000. Every row takes the same Ep.
        If CDbl(TxtS1(9).Text) <> SYS_PC_Renamed(0).Ep / 100000 Then
            SYS_PC_Renamed(0).Ep = CDbl(TxtS1(9).Text) * 100000
            'Replaceしたかを表すフラグセット
            ReplaceFlag = 1
        End If
        ' Starts at 1 because row 0 already holds the new value, and runs no passes when there are
        ' zero or one rows.
        For i = 1 To SYSPC_Cnt - 1
            SYS_PC_Renamed(i).Ep = SYS_PC_Renamed(0).Ep
        Next i
        ' DispKei and DispAP start as copies of SYSKei and SysAP made in Load. Only the first
        ' DispKei_Cnt entries are compared, so if the count shrank, the entries past it stay as
        ' they were and only SysKei_Cnt below is lowered.
        For i = 0 To DispKei_Cnt - 1
            If SYSKei(i) <> DispKei(i) Then
                SYSKei(i) = CDbl(DispKei(i))
                'Replaceしたかを表すフラグセット
                ReplaceFlag = 1
            End If
            If SysAP(i) <> DispAP(i) Then
                SysAP(i) = CDbl(DispAP(i))
                'Replaceしたかを表すフラグセット
                ReplaceFlag = 1
            End If
        Next i
        If DispKei_Cnt <> SysKei_Cnt Then
            SysKei_Cnt = DispKei_Cnt
            'Replaceしたかを表すフラグセット
            ReplaceFlag = 1
        End If

        ' The returned flag is 0 or 1, held in an Object.
        Return ReplaceFlag

    End Function
    ''' <summary>
    ''' Checks the boxes in screen order and stops at the first bad one. The two text boxes must be
    ''' non-empty, and each number must pass IsNumeric and be greater than zero.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Dim i As Short
        If TxtS1(0).Text = "" Then
            MsgBox("「ＰＣ鋼棒の種類」を正しく入力して下さい。")
            TxtS1(0).Focus()
            Exit Sub
        End If
        If TxtS1(1).Text = "" Then
            MsgBox("「記号」を正しく入力して下さい。")
            TxtS1(1).Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(2).Text) OrElse CDbl(TxtS1(2).Text) <= 0 Then
            MsgBox("「引張強度」を正しく入力して下さい。")
            TxtS1(2).Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(3).Text) OrElse CDbl(TxtS1(3).Text) <= 0 Then
            MsgBox("「降伏点応力度」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(4).Text) OrElse CDbl(TxtS1(4).Text) <= 0 Then
            MsgBox("「許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ中)」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(5).Text) OrElse CDbl(TxtS1(5).Text) <= 0 Then
            MsgBox("「許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ直後)」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(6).Text) OrElse CDbl(TxtS1(6).Text) <= 0 Then
            MsgBox("「許容引張応力度(使用状態)」を正しく入力して下さい。")
            Exit Sub
        End If
        ' Showing the boxes before checking them means that a typed non-丸棒 type, after a 丸棒 row
        ' hid them, brings them back so the user can fill them when the check fails.
        If InStr(TxtS1(0).Text, "丸棒") = 0 Then
            ShowKeiAP(True)
            If Not IsNumeric(TxtS1(7).Text) OrElse CDbl(TxtS1(7).Text) <= 0 Then
                MsgBox("「径」を正しく入力して下さい。")
                Exit Sub
            End If
            If Not IsNumeric(TxtS1(8).Text) OrElse CDbl(TxtS1(8).Text) <= 0 Then
                MsgBox("「ＡＰ」を正しく入力して下さい。")
                Exit Sub
            End If
        End If
        ' The limit of 20 rows is checked only after the inputs pass, so a full list still
        ' validates the entry first.
        If ListView1.Items.Count = 20 Then
            MsgBox("設定可能なＰＣ鋼材数は20迄です。")
            Exit Sub
        End If
        ' A 丸棒 row ends with seven sub-items and any other row with nine. S1Replace and
        ' ListView1_Click rely on this when they read SubItems(7) and (8).
        ListView1.Items.Add(TxtS1(0).Text)
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(TxtS1(1).Text)
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(2).Text), "##,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(3).Text), "##,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(4).Text), "##,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(5).Text), "##,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(6).Text), "##,##0"))
        If InStr(TxtS1(0).Text, "丸棒") = 0 Then
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(7).Text), "##0.0"))
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(8).Text), "###0.00"))
        End If
        ' Setting a sorter makes the ListView re-sort at once with that comparer. Clearing it
        ' right away keeps later adds from re-sorting on their own.
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.ListViewItemSorter = Nothing
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
        CmdKei.Enabled = False
        ' Box 9 is left alone, because the Young's modulus belongs to the whole table, not to the
        ' row being entered.
        For i = 0 To 8
            TxtS1(i).Text = ""
        Next i
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' CmdKei is enabled only after a 丸棒 row is clicked, and Add, Update and Remove disable it
    ''' again.
    ''' </summary>
    Private Sub CmdKei_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdKei.Click
        Sys_Kei.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the Young's modulus is checked here, because rows were checked when they were added or
    ''' updated. S1Replace must run first so the shared arrays hold the edited list before SYSPCMake
    ''' is called.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If Not IsNumeric(TxtS1(9).Text) OrElse CDbl(TxtS1(9).Text) <= 0 Then
            MsgBox("「ヤング係数」を正しく入力して下さい。")
            Exit Sub
        End If

        'データ更新（Replace）
        Call S1Replace()
        Call FILECTL.SYSPCMake()

        Me.Close()
    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        Dim i As Short
        Dim SYS_Item As New ListViewItem()
        ' irecno is one-based, so row 1 is Items(0). Removing it moves later rows up, which is why
        ' the buttons are disabled until the next click sets irecno again.
        SYS_Item = ListView1.Items(irecno - 1)
        ListView1.Items.Remove(SYS_Item)
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
        cmdAdd.Enabled = True
        CmdKei.Enabled = False
        For i = 0 To 8
            TxtS1(i).Text = ""
        Next i
    End Sub

    ''' <summary>
    ''' Runs the same checks as Add, without moving focus. The old row is removed and the new one
    ''' appended and re-sorted, so the count does not change and no limit check is needed.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdupdate.Click
        Dim i As Short
        Dim SYS_Item As New ListViewItem()

        If TxtS1(0).Text = "" Then
            MsgBox("「ＰＣ鋼棒の種類」を正しく入力して下さい。")
            Exit Sub
        End If
        If TxtS1(1).Text = "" Then
            MsgBox("「記号」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(2).Text) OrElse CDbl(TxtS1(2).Text) <= 0 Then
            MsgBox("「引張強度」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(3).Text) OrElse CDbl(TxtS1(3).Text) <= 0 Then
            MsgBox("「降伏点応力度」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(4).Text) OrElse CDbl(TxtS1(4).Text) <= 0 Then
            MsgBox("「許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ中)」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(5).Text) OrElse CDbl(TxtS1(5).Text) <= 0 Then
            MsgBox("「許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ直後)」を正しく入力して下さい。")
            Exit Sub
        End If
        If Not IsNumeric(TxtS1(6).Text) OrElse CDbl(TxtS1(6).Text) <= 0 Then
            MsgBox("「許容引張応力度(使用状態)」を正しく入力して下さい。")
            Exit Sub
        End If
        If InStr(TxtS1(0).Text, "丸棒") = 0 Then
            ShowKeiAP(True)
            If Not IsNumeric(TxtS1(7).Text) OrElse CDbl(TxtS1(7).Text) <= 0 Then
                MsgBox("「径」を正しく入力して下さい。")
                Exit Sub
            End If
            If Not IsNumeric(TxtS1(8).Text) OrElse CDbl(TxtS1(8).Text) <= 0 Then
                MsgBox("「ＡＰ」を正しく入力して下さい。")
                Exit Sub
            End If
        End If

        SYS_Item = ListView1.Items(irecno - 1)
        ListView1.Items.Remove(SYS_Item)
        ListView1.Items.Add(TxtS1(0).Text)
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(TxtS1(1).Text)
        ' "###,##0" gives the same text as Add's "##,##0", for example 1080 becomes "1,080".
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(2).Text), "###,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(3).Text), "###,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(4).Text), "###,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(5).Text), "###,##0"))
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(6).Text), "###,##0"))
        If InStr(TxtS1(0).Text, "丸棒") = 0 Then
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(7).Text), "##0.0"))
            ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(Format(CDbl(TxtS1(8).Text), "###0.00"))
        End If
        ListView1.ListViewItemSorter = New ListViewItemComparer(0) 'ソートする
        ListView1.ListViewItemSorter = Nothing 'ソートを解除
        cmdAdd.Enabled = True
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
        CmdKei.Enabled = False
        For i = 0 To 8
            TxtS1(i).Text = ""
        Next i
    End Sub

    ''' <summary>
    ''' Sets the colours, builds the nine columns, copies the counts and Kei/AP arrays into the Disp
    ''' copies, then fills the list and SYS_Disp from SYS_PC_Renamed.
    ''' </summary>
    Private Sub Sys1Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        For i = 0 To 13
            LblA(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next i

        With ListView1
            .View = View.Details
            .Columns.Add("ＰＣ鋼棒の種類 ", 135)
            .Columns.Add("記       号", 117)
            .Columns.Add("引張強度", 79)
            .Columns.Add("降伏点応力度", 110)
            .Columns.Add("ﾌﾟﾚｽﾄﾚｽ中", 87)
            .Columns.Add("ﾌﾟﾚｽﾄﾚｽ直後", 100)
            .Columns.Add("使用状態", 80)
            .Columns.Add("径", 47)
            .Columns.Add("断面積", 60)
        End With

        DispKei_Cnt = SysKei_Cnt
        DispMaru_cnt = SYSMaru_cnt
        DispPC_Cnt = SYSPC_Cnt


        DispKei_Cnt = SysKei_Cnt

        For i = 0 To SysKei_Cnt - 1
            DispKei(i) = SYSKei(i)
            DispAP(i) = SysAP(i)
        Next i

        ' SYS_Disp gets Kei and AP only for non-丸棒 rows, in the same way that those rows get the
        ' two extra list cells.
        For i = 0 To SYSPC_Cnt - 1
            ListView1.Items.Add(SYS_PC_Renamed(i).PCSYU)
            ListView1.Items(i).SubItems.Add(SYS_PC_Renamed(i).Biko)
            ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Spu, "##,##0"))
            ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Spy, "##,##0"))
            ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Spia, "##,##0"))
            ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Spta, "##,##0"))
            ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Spea, "##,##0"))
            SYS_Disp(i).PCSYU = SYS_PC_Renamed(i).PCSYU
            SYS_Disp(i).Biko = SYS_PC_Renamed(i).Biko
            SYS_Disp(i).Spu = SYS_PC_Renamed(i).Spu
            SYS_Disp(i).Spy = SYS_PC_Renamed(i).Spy
            SYS_Disp(i).Spia = SYS_PC_Renamed(i).Spia
            SYS_Disp(i).Spta = SYS_PC_Renamed(i).Spta
            SYS_Disp(i).Spea = SYS_PC_Renamed(i).Spea
            If InStr(SYS_PC_Renamed(i).PCSYU, "丸棒") = 0 Then
                ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).Kei, "##0.0"))
                ListView1.Items(i).SubItems.Add(Format(SYS_PC_Renamed(i).AP, "###0.00"))
                SYS_Disp(i).Kei = SYS_PC_Renamed(i).Kei
                SYS_Disp(i).AP = SYS_PC_Renamed(i).AP
            End If

        Next i
        ' Shows Ep in units of 10^5, for example 200000 becomes "2.00", and reads
        ' SYS_PC_Renamed(0) even when the row count is zero.
        TxtS1(9).Text = Format(SYS_PC_Renamed(0).Ep / 100000, "#0.00")
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.ListViewItemSorter = Nothing
        cmdAdd.Enabled = True
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
        CmdKei.Enabled = False

    End Sub 'Sys1Dlg_Load

    'UPGRADE_WARNING: イベント TxtS1.Enter の処理方法が変わりました。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
    Private Sub TxtS1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtS1.Enter
        ' Selects the whole text on entry, so typing replaces the old value instead of adding to
        ' it.
        Dim Index As Short = TxtS1.GetIndex(eventSender)
        TxtS1(Index).SelectionStart = 0
        TxtS1(Index).SelectionLength = Len(TxtS1(Index).Text)
    End Sub

    'UPGRADE_WARNING: イベント TxtS1.KeyDown の処理方法が変わりました。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
    Private Sub TxtS1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtS1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = TxtS1.GetIndex(eventSender)
        ' Key code 13 is Enter and 108 is the Separator key. Either one moves focus to the next
        ' box, or to OK when the next box is hidden or this is box 9. In a 丸棒 row, Enter in box 6
        ' goes straight to OK.
        If KeyCode = 13 Or KeyCode = 108 Then
            If Index <> 9 Then
                If TxtS1(Index + 1).Visible = True Then
                    TxtS1(Index + 1).Focus()
                Else
                    cmdOK.Focus()
                End If
            Else
                cmdOK.Focus()
            End If
        End If
    End Sub

    'UPGRADE_WARNING: イベント TxtS1.KeyPress の処理方法が変わりました。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
    Private Sub TxtS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtS1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim Index As Short = TxtS1.GetIndex(eventSender)
        ' Boxes 0 and 1 take any character. The numeric boxes take only backspace, digits, '.' and
        ' '-'. The buttons still check with IsNumeric and > 0, because text such as "-" or "1.2.3"
        ' gets past this filter.
        If Index > 1 Then
            If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Or KeyAscii = 45 Then 'OK 全角入力不可
                'OK
            Else
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' Setting Handled keeps a character that was changed to 0 out of the box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>Shows or hides the diameter and area boxes with their labels.</summary>
    Private Sub ShowKeiAP(ByVal shown As Boolean)
        TxtS1(7).Visible = shown
        TxtS1(8).Visible = shown
        LblA(2).Visible = shown
        LblA(3).Visible = shown
        LblA(13).Visible = shown
        LblA(4).Visible = shown
    End Sub
    ''' <summary>
    ''' Copies the first selected row into the boxes. "#####0" removes the group separators, so
    ''' "1,080" appears as "1080". For a 丸棒 row, boxes 7 and 8 are hidden and keep their old text.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click

        Dim i As Integer
        irecno = 0
        For i = 1 To ListView1.Items.Count
            If ListView1.Items(i - 1).Selected Then
                TxtS1(0).Text = ListView1.Items(i - 1).Text
                TxtS1(1).Text = ListView1.Items(i - 1).SubItems(1).Text
                TxtS1(2).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(2).Text), "#####0")
                TxtS1(3).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(3).Text), "#####0")
                TxtS1(4).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(4).Text), "#####0")
                TxtS1(5).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(5).Text), "#####0")
                TxtS1(6).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(6).Text), "#####0")
                If InStr(TxtS1(0).Text, "丸棒") <> 0 Then
                    ShowKeiAP(False)
                    CmdKei.Enabled = True
                Else
                    TxtS1(7).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(7).Text), "##0.0")

                    TxtS1(8).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(8).Text), "###0.00")

                    ShowKeiAP(True)
                    CmdKei.Enabled = False
                End If
                irecno = i
                Exit For
            End If
        Next i

        ' A click that leaves no row selected keeps irecno at 0 and leaves the buttons as they
        ' were.
        If irecno = 0 Then
            Exit Sub
        Else
            cmdAdd.Enabled = True
            cmdRemove.Enabled = True
            cmdupdate.Enabled = True
        End If
    End Sub

End Class
