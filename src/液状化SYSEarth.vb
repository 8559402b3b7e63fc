' Lets the user edit the soil-layer table held in Define.SoData, which has Define.SysSo_Cnt rows.
' On load the rows are copied into ListView1. The text boxes Txt_sou(0..4) and cmbkigo act as an
' edit area, both for adding a row and for replacing the row picked by a click, whose 1-based
' position is kept in irecno. Nothing reaches Define until OK: there SYSEReplace copies the list
' back, and FILECTL.SysMake runs only when some value differed. Cancel closes the form and drops
' every edit.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class 液状化SYSEarth
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' 1-based position of the row chosen in ListView1_Click; 0 means no row.
	''' </summary>
	Dim irecno As Short
	
    ''' <summary>
    ''' Writes every ListView1 row back into Define.SoData by position, field by field, and returns
    ''' 1 if the count or any field differed, else 0.
    ''' </summary>
    Private Function SYSEReplace() As Short
        Dim LCOUNT As Short
        Dim ret As Short
        ret = 0
        ' A changed count alone is enough to return 1. When rows were removed, array entries past
        ' the new count stay as they were but fall outside SysSo_Cnt.
        If Define.SysSo_Cnt <> ListView1.Items.Count Then
            Define.SysSo_Cnt = CShort(ListView1.Items.Count)
            ret = 1
        End If
        For LCOUNT = 1 To ListView1.Items.Count
            ' Every row is left selected as a side effect; cmdOK closes the form right after.
            ListView1.Items.Item(LCOUNT - 1).Selected = True
            ' The comparison runs before Trim and under Option Compare Text, so an edit that only
            ' changes letter case is neither counted nor copied.
            If ListView1.Items.Item(LCOUNT - 1).Text <> Define.SoData(LCOUNT - 1).Skbun Then
                Define.SoData(LCOUNT - 1).Skbun = Trim(ListView1.Items.Item(LCOUNT - 1).Text)
                ret = 1
            End If
            If ListView1.Items.Item(LCOUNT - 1).SubItems(1).Text <> Define.SoData(LCOUNT - 1).SC Then
                Define.SoData(LCOUNT - 1).SC = Trim(ListView1.Items.Item(LCOUNT - 1).SubItems(1).Text)
                ret = 1
            End If
            ' Numeric columns are parsed back from their formatted text, e.g. " 5.0" gives 5.
            If CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(2).Text) <> Define.SoData(LCOUNT - 1).rt1 Then
                Define.SoData(LCOUNT - 1).rt1 = CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(2).Text)
                ret = 1
            End If
            If CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(3).Text) <> Define.SoData(LCOUNT - 1).rt2 Then
                Define.SoData(LCOUNT - 1).rt2 = CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(3).Text)
                ret = 1
            End If
            If CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(4).Text) <> Define.SoData(LCOUNT - 1).FC Then
                Define.SoData(LCOUNT - 1).FC = CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(4).Text)
                ret = 1
            End If
            If CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(5).Text) <> Define.SoData(LCOUNT - 1).D_50 Then
                Define.SoData(LCOUNT - 1).D_50 = CDbl(ListView1.Items.Item(LCOUNT - 1).SubItems(5).Text)
                ret = 1
            End If
        Next LCOUNT
        SYSEReplace = ret
    End Function
	
	Private Sub cmbkigo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmbkigo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Or KeyCode = 108 Then
			'入力後Enterキーが押されたか、テンキーのEnterキーが押された時は、
            '次の項目にフォーカスをセット
			Txt_sou(1).Focus()
		End If
	End Sub
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		
		' The first failing check shows its message and nothing is added. Val reads only the
		' leading numeric part, so an empty or non-numeric entry becomes 0 and fails the > 0
		' checks.
		If Txt_sou(0).Text = "" Then
			MsgBox("「層区分」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(1).Text) <= 0 Then 
			MsgBox("「地下水位面より浅い位置での土の単位体積重量」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(2).Text) <= 0 Then 
			MsgBox("「地下水位面より深い位置での土の単位体積重量」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(3).Text) < 0 Or Val(Txt_sou(3).Text) >= 100 Then 
			MsgBox("細粒分含有率が相応しくありません。")
		ElseIf Val(Txt_sou(4).Text) <= 0 Then 
			MsgBox("平均粒径が正しくありません。")
		ElseIf ListView1.Items.Count = 20 Then 
			MsgBox("設定可能な土質の数は20迄です。")
		Else
			ListView1.Items.Add(Txt_sou(0).Text)
			
			' Index 1 gives "C"; any other index, including -1 when nothing is chosen, gives "S".
			If cmbkigo.SelectedIndex = 1 Then
				ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("C")
			Else
				ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("S")
			End If
			
			ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(1).Text), "#0.00"))
			ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(2).Text), "#0.00"))
			' FC is right-aligned to four characters: 5 formats as "5.0" and gets one leading
			' space, while 12.5 gives "12.5" with no padding.
			ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Space(4 - Len(Format(Val(Txt_sou(3).Text), "#0.0"))) & Format(Val(Txt_sou(3).Text), "#0.0"))
			ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(4).Text), "#0.000"))
			
			' Assigning a sorter sorts the list at once. Clearing it leaves that order in place,
			' so later Adds append at the end until the next assignment.
			ListView1.ListViewItemSorter = New ListViewItemComparer(2)
			ListView1.ListViewItemSorter = Nothing
			
			' The sort can move rows, so irecno no longer points at a known row; Remove and Update
			' wait for a new click.
			cmdRemove.Enabled = False
			cmdupdate.Enabled = False
			
			For i As Short = 0 To 4
				Txt_sou(i).Text = ""
			Next 
		End If
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        '土質の設定が変化している時のみFILECTL.SysMake( )を実行
        If SYSEReplace() <> 0 Then FILECTL.SysMake()
        Me.Close()
    End Sub
	
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		Dim i As Short
		Dim itmX As New System.Windows.Forms.ListViewItem
		
		' irecno comes from ListView1_Click and is 1-based, hence the - 1.
		itmX = ListView1.Items.Item(irecno - 1)
		ListView1.Items.Remove(itmX)
		
		cmdRemove.Enabled = False
		cmdupdate.Enabled = False
		cmdAdd.Enabled = True
		
		For i = 0 To 4
			Txt_sou(i).Text = ""
		Next 
	End Sub
	
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdupdate.Click
		Dim Lcount As Short
		Dim itmX As New System.Windows.Forms.ListViewItem
		
		If Txt_sou(0).Text = "" Then
			MsgBox("「層区分」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(1).Text) <= 0 Then 
			MsgBox("「地下水位面より浅い位置での土の単位体積重量」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(2).Text) <= 0 Then 
			MsgBox("「地下水位面より深い位置での土の単位体積重量」を正しく入力して下さい。")
		ElseIf Val(Txt_sou(3).Text) < 0 Or Val(Txt_sou(3).Text) >= 100 Then 
			MsgBox("細粒分含有率が相応しくありません。")
		ElseIf Val(Txt_sou(4).Text) <= 0 Then 
			MsgBox("平均粒径が正しくありません。")
		Else
			' The row is replaced by removing it and appending a new one; the sort below then
			' moves it back into order.
			itmX = ListView1.Items.Item(irecno - 1)
			ListView1.Items.Remove(itmX)
			ListView1.Items.Add(Txt_sou(0).Text)
			
			If cmbkigo.SelectedIndex = 1 Then
				ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("C")
			Else
				ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add("S")
			End If
			
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(1).Text), "##0.00"))
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(2).Text), "##0.00"))
			ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Space(4 - Len(Format(Val(Txt_sou(3).Text), "#0.0"))) & Format(Val(Txt_sou(3).Text), "#0.0"))
            ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Format(Val(Txt_sou(4).Text), "#0.000"))
			
			ListView1.ListViewItemSorter = New ListViewItemComparer(2)
			ListView1.ListViewItemSorter = Nothing
			
			cmdAdd.Enabled = True
			cmdRemove.Enabled = False
			cmdupdate.Enabled = False
			
			For Lcount = 0 To 4
				Txt_sou(Lcount).Text = ""
			Next 
		End If
	End Sub
	
	Private Sub 液状化SYSEarth_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		
        ListView1.View = System.Windows.Forms.View.Details
        ListView1.Columns.Add("層区分", 148)
        ListView1.Columns.Add("記号", 50)
        ListView1.Columns.Add("γt1", 60)
        ListView1.Columns.Add("γt2", 60)
        ListView1.Columns.Add("FC", 60)
        ListView1.Columns.Add("D50", 60)

		'コンボボックスを記号分に対応
        cmbkigo.Items.Insert(0, "S")
        ' The insert order matters: index 0 is "S" and index 1 is "C", the same mapping cmdAdd,
        ' cmdUpdate and ListView1_Click use.
        cmbkigo.Items.Insert(1, "C")
		
		' With SysSo_Cnt at 0 the list starts empty.
		For i = 0 To Define.SysSo_Cnt - 1
			ListView1.Items.Add(Define.SoData(i).Skbun)
			
			ListView1.Items.Item(i).SubItems.Add(Define.SoData(i).SC)
			
			
			ListView1.Items.Item(i).SubItems.Add(Format(Define.SoData(i).rt1, "##0.00"))
			ListView1.Items.Item(i).SubItems.Add(Format(Define.SoData(i).rt2, "##0.00"))
			ListView1.Items.Item(i).SubItems.Add(Space(4 - Len(Format(Define.SoData(i).FC, "#0.0"))) & Format(Define.SoData(i).FC, "#0.0"))
			ListView1.Items.Item(i).SubItems.Add(Format(Define.SoData(i).D_50, "0.000"))
		Next 
		
		ListView1.ListViewItemSorter = New ListViewItemComparer(2)
		ListView1.ListViewItemSorter = Nothing
		
		cmdAdd.Enabled = True
		cmdRemove.Enabled = False
		cmdupdate.Enabled = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
	
	Private Sub Txt_sou_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_sou.Enter
        Dim index As Short = Txt_sou.GetIndex(eventSender)
		

		' Selecting the whole text means typing replaces the old value.
		Txt_sou(index).SelectionStart = 0
		Txt_sou(index).SelectionLength = Len(Txt_sou(index).Text)
	End Sub
	
	Private Sub Txt_sou_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txt_sou.KeyDown
        Dim index As Short = Txt_sou.GetIndex(eventSender)
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Or KeyCode = 108 Then
            '入力後Enterキーが押されたか、テンキーのEnterキーが押された時は、次の項目にフォーカスをセット
			
			If index = 0 Then
				cmbkigo.Focus()
				
			ElseIf index < 4 Then 
				Txt_sou(index + 1).Focus()
			ElseIf index = 4 Then 
				cmdAdd.Focus()
			End If
		End If
	End Sub
	
	Private Sub Txt_sou_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt_sou.KeyPress
        Dim index As Short = Txt_sou.GetIndex(eventSender)
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		' Only the numeric fields are filtered; the layer name at index 0 takes any key.
		If index > 0 Then
			' Only backspace, the digits 0 to 9 and the period pass, so a minus sign cannot be
			' typed.
			If KeyAscii <> 8 And (Not (KeyAscii >= 48 And KeyAscii <= 57)) And KeyAscii <> 46 Then
				KeyAscii = 0
			End If
		End If
		' A rejected key becomes Chr(0) and is marked Handled, so nothing is inserted.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
		Dim icnt As Short
		' Set back to 0 first, so it stays 0 when the click finds no selected row.
		irecno = 0
		For icnt = 1 To CShort(ListView1.Items.Count)
			If ListView1.Items.Item(icnt - 1).Selected = True Then
				Txt_sou(0).Text = ListView1.Items.Item(icnt - 1).Text
				If ListView1.Items.Item(icnt - 1).SubItems(1).Text = "S" Then
					cmbkigo.SelectedIndex = 0
				Else
					cmbkigo.SelectedIndex = 1
				End If
				' The fields are filled from the displayed column text, so a row whose values are
				' left unchanged passes the cmdUpdate checks again.
				Txt_sou(1).Text = Format(CDbl(ListView1.Items.Item(icnt - 1).SubItems(2).Text), "#0.00")
				Txt_sou(2).Text = Format(CDbl(ListView1.Items.Item(icnt - 1).SubItems(3).Text), "#0.00")
				Txt_sou(3).Text = Format(CDbl(ListView1.Items.Item(icnt - 1).SubItems(4).Text), "#0.0")
				Txt_sou(4).Text = Format(CDbl(ListView1.Items.Item(icnt - 1).SubItems(5).Text), "#0.000")
				
				irecno = icnt
				Exit For
			End If
		Next 
		
		ListView1.ListViewItemSorter = New ListViewItemComparer(2)
		ListView1.ListViewItemSorter = Nothing
		
		' With no row found, the button states are left as they were.
		If irecno = 0 Then Exit Sub
		
        cmdAdd.Enabled = True
        cmdRemove.Enabled = True
        cmdupdate.Enabled = True
    End Sub
End Class
