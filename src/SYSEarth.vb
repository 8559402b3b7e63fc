' A dialog for editing soil layers. On load it fills a three-column list (layer class, S/C symbol,
' unit weight γt1) from the shared SoData array and its count SysSo_Cnt. Add, update and remove
' edit the rows through two text boxes and a symbol combo. Clicking a row copies it into those
' inputs and records its 1-based position in irecno, which update and remove then use. OK copies
' the list back into SoData through SYSEReplace and calls SysMake only when something differed;
' Cancel closes without copying anything back.
Option Compare Text
Option Strict Off
Option Explicit On

Friend Class SYSEarth
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' 1-based position of the row picked by ListView1_Click, or 0 when the click found no selected
	''' row; update and remove read the row at irecno - 1.
	''' </summary>
	Dim irecno As Short

    '-----------------------------------------------------------------------------------------------
    '   機能    : 地層条件が画面と違っていれば更新する
    '   引数    : なし
    '   戻り値  : 0 ･･･ 更新されていない
    '             1 ･･･ 更新された
    '   備考    : 
    '-----------------------------------------------------------------------------------------------

    Private Function SYSEReplace() As Short
        Dim i As Short
        SYSEReplace = 0

        ' A different row count means rows were added or removed, so the result is 1 even when no
        ' surviving row's values change.
        If SysSo_Cnt <> ListView1.Items.Count Then
            '地層数の変わり目なので
            SysSo_Cnt = ListView1.Items.Count
            SYSEReplace = 1     '土質データファイル書き込み
        End If

        ' Rows are copied back by position, so SoData(i - 1) follows the list's current order, and
        ' SoData must have a slot for every row (cmdAdd caps the list at 20).
        For i = 1 To ListView1.Items.Count
            ListView1.Items(i - 1).Selected = True
            ' Under Option Compare Text this comparison ignores case, so changing only the case of
            ' a layer name is not counted as a change.
            If ListView1.Items(i - 1).Text <> SoData(i - 1).Skbun Then
                SoData(i - 1).Skbun = Trim(ListView1.Items(i - 1).Text)
                SYSEReplace = 1     '土質データファイル書き込み
            End If
            If ListView1.Items(i - 1).SubItems(1).Text <> SoData(i - 1).SC Then
                SoData(i - 1).SC = Trim(ListView1.Items(i - 1).SubItems(1).Text)
                SYSEReplace = 1     '土質データファイル書き込み
            End If
            ' The cell holds two-decimal text, so a stored weight with more decimals compares
            ' unequal and is replaced by its rounded value, counting as a change.
            If CDbl(ListView1.Items(i - 1).SubItems(2).Text) <> SoData(i - 1).rt1 Then
                SoData(i - 1).rt1 = CDbl(ListView1.Items(i - 1).SubItems(2).Text)
                SYSEReplace = 1     '土質データファイル書き込み
            End If
            ' rt2, D50 and FC are not shown; each row carries them in its Tag (none for an added row).
            Dim so As SysSo = ListView1.Items(i - 1).Tag
            ' Or evaluates all three comparisons, and a difference in any one field copies all
            ' three hidden fields together.
            If so.rt2 <> SoData(i - 1).rt2 Or so.D_50 <> SoData(i - 1).D_50 Or so.FC <> SoData(i - 1).FC Then
                SoData(i - 1).rt2 = so.rt2
                SoData(i - 1).D_50 = so.D_50
                SoData(i - 1).FC = so.FC
                SYSEReplace = 1     '土質データファイル書き込み
            End If

        Next i
        Exit Function

    End Function

    Private Sub cmbkigo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbkigo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter or the keypad Separator moves on to the weight box, keeping the keyboard flow of
        ' name, symbol, weight, Add.
        If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then

            Txt_sou(1).Focus()
        End If

    End Sub

    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click

        If Txt_sou(0).Text = "" Then
            MsgBox("層区分を正しく入力して下さい。")
            Exit Sub
        End If

        ' Val reads the leading number, so an empty box, "0" or "abc" gives 0 and is rejected.
        If Val(Txt_sou(1).Text) <= 0 Then
            MsgBox("土の単位体積重量を正しく入力して下さい。")
            Exit Sub
        End If

        If ListView1.Items.Count = 20 Then
            MsgBox("設定可能な土質の数は20迄です。")
            Exit Sub
        End If

        ListView1.Items.Add(Txt_sou(0).Text)

        ' Index 1 is "C" as inserted at load; any other index, including -1 with nothing chosen,
        ' stores "S".
        If cmbkigo.SelectedIndex = 1 Then
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("C")
        Else
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("S")
        End If

        ' Format gives two decimals; for example, typing 18.5 shows as "18.50".
        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(1).Text), "#0.00"))

        ' Setting ListViewItemSorter re-sorts the items at once with that comparer; clearing it
        ' right away stops later adds from being sorted automatically, so new rows go to the end
        ' until the next re-sort.
        ListView1.ListViewItemSorter = New ListViewItemComparer(2)
        ListView1.ListViewItemSorter = Nothing

        ' The row at irecno may have moved in the re-sort, so update and remove stay disabled
        ' until a row is clicked again.
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False

        For i As Short = 0 To 2 - 1
            Txt_sou(i).Text = ""
        Next i
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'フォームをアンロードする
        Me.Close()
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        '更新されていれば
        If SYSEReplace() <> 0 Then
            'ファイルを作成する
            '入力された地層条件は、5項目以降に展開する
            SysMake()
        End If

        'フォームをアンロードする
        Me.Close()

    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click

        Dim li As New ListViewItem

        ' Only reachable after ListView1_Click set irecno to 1 or more, since only that click
        ' enables this button.
        li = ListView1.Items(irecno - 1)   '該当データを見つける
        ListView1.Items.Remove(li) 'データを削除する

        cmdRemove.Enabled = False
        cmdupdate.Enabled = False
        cmdAdd.Enabled = True

        'テキストボックスを空にする
        For i As Short = 0 To 2 - 1
            Txt_sou(i).Text = ""
        Next i

    End Sub

    Private Sub cmdupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdupdate.Click

        Dim li As New ListViewItem

        If Txt_sou(0).Text = "" Then
            MsgBox("層区分を正しく入力して下さい。")
            Exit Sub
        End If

        If Val(Txt_sou(1).Text) <= 0 Then
            MsgBox("土の単位体積重量を正しく入力して下さい。")
            Exit Sub
        End If

        ' Update works by removing the row and adding a new one at the end, then re-sorting.
        li = ListView1.Items(irecno - 1)   '該当データを見つける
        ListView1.Items.Remove(li) 'データを消す

        ListView1.Items.Add(Txt_sou(0).Text)
        If cmbkigo.SelectedIndex = 1 Then
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("C")
        Else
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("S")
        End If
        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(1).Text), "##0.00"))
        ' Carries the old row's Tag over so the hidden rt2, D_50 and FC values survive the edit.
        ListView1.Items.Item(ListView1.Items.Count - 1).Tag = li.Tag

        ListView1.ListViewItemSorter = New ListViewItemComparer(2)
        ListView1.ListViewItemSorter = Nothing


        cmdAdd.Enabled = True
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False

        'テキストボックスを空にする
        For i As Short = 0 To 2 - 1
            Txt_sou(i).Text = ""
        Next i

    End Sub
    Private Sub SYSEarth_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Short

        'アクティブフォームの色を設定
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255)) 'BGの色

        ' The columns are created here, so SubItems indexes 1 and 2 used elsewhere mean symbol and
        ' γt1.
        ListView1.View = System.Windows.Forms.View.Details
        ListView1.Columns.Add("層区分", 165)
        ListView1.Columns.Add("記号", 50)
        ListView1.Columns.Add("γt1", 60)

        'コンボボックスの操作=============================================
        cmbkigo.Items.Insert(0, "S")
        ' The combo order S = 0, C = 1 is what the add, update and click handlers test.
        cmbkigo.Items.Insert(1, "C")
        '=================================================================

        '既存データがあれば、リストと表示する
        For i = 0 To SysSo_Cnt - 1
            ' Indexing Items(i) assumes the list starts empty, so the row added last is at
            ' position i.
            ListView1.Items.Add(SoData(i).Skbun)
            ListView1.Items(i).SubItems.Add(SoData(i).SC)
            ListView1.Items(i).SubItems.Add(Format(SoData(i).rt1, "##0.00"))
            ' Loaded rows keep their SysSo in Tag so SYSEReplace can compare the unseen fields
            ' later.
            ListView1.Items(i).Tag = SoData(i)

        Next i

        ListView1.ListViewItemSorter = New ListViewItemComparer(2)
        ListView1.ListViewItemSorter = Nothing


        cmdAdd.Enabled = True
        cmdRemove.Enabled = False
        cmdupdate.Enabled = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub Txt_sou_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_sou.Enter
        Dim Index As Short = Txt_sou.GetIndex(eventSender)

        ' Selecting all the text on entry lets the next typing replace the whole value.
        Txt_sou(Index).SelectionStart = 0
        Txt_sou(Index).SelectionLength = Len(Txt_sou(Index).Text)
    End Sub
    Private Sub Txt_sou_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txt_sou.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = Txt_sou.GetIndex(eventSender)

        '[Enter]を押した時の処理
        If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then

            If Index = 0 Then
                cmbkigo.Focus()
            ElseIf Index < 1 Then
                Txt_sou(Index + 1).Focus()

            ElseIf Index = 1 Then
                cmdAdd.Focus()
            End If
        End If

    End Sub


    Private Sub Txt_sou_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt_sou.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim Index As Short = Txt_sou.GetIndex(eventSender)

        ' Only box 1, the weight, is filtered: backspace (8), digits 48 to 57 and '.' (46) pass;
        ' for example 'a' becomes 0 and is swallowed, while box 0 accepts anything.
        If Index > 0 Then
            '数値以外を入力させない
            If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
            Else
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click

        Dim i As Short

        ' Reset first so a click that lands on no selected row leaves irecno at 0.
        irecno = 0

        For i = 1 To ListView1.Items.Count
            If ListView1.Items(i - 1).Selected = True Then
                Txt_sou(0).Text = ListView1.Items(i - 1).Text
                ' Any symbol other than "S" selects C in the combo.
                If ListView1.Items(i - 1).SubItems(1).Text = "S" Then
                    cmbkigo.SelectedIndex = 0
                Else
                    cmbkigo.SelectedIndex = 1
                End If

                Txt_sou(1).Text = Format(CDbl(ListView1.Items(i - 1).SubItems(2).Text), "#0.00")

                irecno = i

                Exit For
            End If

        Next i

        ListView1.ListViewItemSorter = New ListViewItemComparer(2)
        ListView1.ListViewItemSorter = Nothing

        ' With no row selected, the button states are left unchanged.
        If irecno = 0 Then
            Exit Sub
        End If

        'ブロックを解除
        cmdAdd.Enabled = True
        cmdRemove.Enabled = True
        cmdupdate.Enabled = True

    End Sub
End Class
