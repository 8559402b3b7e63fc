' Lets the user edit the table of PC steel placement coordinates for the box section in P_Size,
' and commit it to the shared PCXY_data and Ydata_Cnt. Each row holds one height (Y) and up to ten
' X positions. On load, the committed rows are copied into the working arrays PCXY_disp and
' Ydisp_Cnt and shown in ListViewXY; Haikin generates them first when none exist. Add, Update and
' Remove change PCXY_disp, rebuild and sort the list, then read the sorted rows back so that list
' row i and PCXY_disp(i) describe the same row. OK copies the working table to the committed one
' only when J4Replace reports a difference.
Option Strict Off
Option Explicit On
Friend Class Join2Dlg
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Distance last used to generate rows. It starts at the committed distance and is updated by
	''' Txt_xy_Leave, so leaving the distance box with an unchanged value keeps hand-edited rows.
	''' </summary>
	Private Calc_dist As Double
	Private listViewItemSorter As ListViewItemComparer
	
	'=========================================================================
	'　機能：比琴による座標を計算
	'　引数：なし
	'　戻値：なし
	'　備考：
	'=========================================================================
	Sub Haikin(ByRef dist As Double, ByRef PCXY() As PC_XY, ByRef Y_Cnt As Short)
		
		Dim i, j, kasen_cnt As Short
		Dim haikin_xy(,) As Double
		
		' Haikin fills the rows and count it is given: the saved ones at load, the shown ones
		' from Calc and the distance box.
		Call haiti(haikin_xy, dist)
		
		' Generated tables have two Y rows. The caller's count is overwritten, so rows beyond
		' index 1 fall outside the count.
		Y_Cnt = 2
		' Kata 1, which Xy_InputCheck pairs with the Bi/T3 width rule, gets two X positions per
		' row; any other Kata gets three.
		If P_Size.Kata = 1 Then
			kasen_cnt = 2
		Else
			kasen_cnt = 3
		End If
		
		For i = 0 To Y_Cnt - 1
			' Column 0 of haikin_xy is the Y value and columns 1 to kasen_cnt are the X values,
			' each passed through DataFcvt with 3 and 5, as J4GetData does when committing.
			PCXY(i).D(0) = DataFcvt(haikin_xy(i, 0), 3, 5)
			PCXY(i).X_Cnt = kasen_cnt
			For j = 1 To kasen_cnt
				PCXY(i).D(j) = DataFcvt(haikin_xy(i, j), 3, 5)
			Next 
		Next 
	End Sub
	'=========================================================================
	'　機能：ＰＣ鋼材の配置座標をグローバル変数にセット（Ｊ型モードの場合）
	'　引数：なし
	'　戻値：なし
	'　備考：
	'=========================================================================
	Sub J4GetData()
		
		Dim i, j As Short
		
		' The committed count comes from the list rows and the values from the PCXY_disp slot at
		' the same index, so this relies on both being in the same order.
		Ydata_Cnt = CShort(ListViewXY.Items.Count)
		For i = 0 To Ydata_Cnt - 1
			PCXY_data(i).X_Cnt = PCXY_disp(i).X_Cnt
			For j = 0 To PCXY_data(i).X_Cnt
				PCXY_data(i).D(j) = DataFcvt(PCXY_disp(i).D(j), 3, 5)
			Next 
		Next 
		P_Size.C_dist = CDbl(Txt_xy(11).Text)
	End Sub
	
	'=========================================================================
	'　機能：入力値のチェック（未定義箇所、文字列等）
	'　引数：なし
	'　戻値：エラー場合：-1
	'　備考：
	'=========================================================================
	Function Xy_InputCheck() As Short
		Dim i, j As Short
		
		' False and True are 0 and -1 as Short, which is why callers compare the result with -1.
		' The check stops at the first problem found, after showing its message.
		Xy_InputCheck = False
		' Val gives 0 for blank text, so an empty Y box fails here. Y must lie strictly between 0
		' and (Hi+T1+T2)/1000; for example, Hi=2000 and T1=T2=300 give a limit of 2.6, and 2.6
		' itself is rejected.
		If Val(Txt_xy(0).Text) <= 0 Or ((P_Size.Hi + P_Size.T1 + P_Size.T2) / 1000) <= Val(Txt_xy(0).Text) Then
			MsgBox("「Ｙ座標」を正しく入力して下さい。")
			Xy_InputCheck = True
			Exit Function
		End If
		' A zero X box means unused. X1 may not be zero, and no nonzero X may follow a zero box,
		' so the X values form one unbroken run from X1. For i = 1 the box before is the Y box,
		' already known to be nonzero.
		For i = 1 To 10
			If Val(Txt_xy(i).Text) = 0 Then
				If i = 1 Then
					MsgBox("「Ｘ座標」を正しく入力して下さい。")
					Xy_InputCheck = True
					Exit Function
				End If
			Else
				If Val(Txt_xy(i - 1).Text) = 0 Then
					MsgBox("「Ｘ座標」は右詰めで入力して下さい。")
					Xy_InputCheck = True
					Exit Function
				End If
				If P_Size.Kata = 1 Then
					' The X limit is (Bi + 2*T3)/1000 for Kata 1 (Bi=3000, T3=250 gives 3.5) and
					' (Bi1+Bi2+T3+T4+T5)/1000 otherwise.
					If Val(Txt_xy(i).Text) <= 0 Or ((P_Size.Bi + P_Size.T3 * 2) / 1000) <= Val(Txt_xy(i).Text) Then
						MsgBox("「Ｘ座標」を正しく入力して下さい。")
						Xy_InputCheck = True
						Exit Function
					End If
				Else
					If Val(Txt_xy(i).Text) <= 0 Or ((P_Size.Bi1 + P_Size.Bi2 + P_Size.T3 + P_Size.T4 + P_Size.T5) / 1000) <= Val(Txt_xy(i).Text) Then
						MsgBox("「Ｘ座標」を正しく入力して下さい。")
						Xy_InputCheck = True
						Exit Function
					End If
				End If
				For j = 1 To i - 1
					If Val(Txt_xy(j).Text) = Val(Txt_xy(i).Text) Then
						MsgBox("同一Ｘ座標が存在します。")
						Xy_InputCheck = True
						Exit Function
					End If
				Next 
			End If
		Next 
	End Function
	
	'========================================================================
	'　機能：ＪケーブルＰＣ座標の更新チェック
	'　引数：なし
	'　戻値：更新あり：１、更新なし：０
	'　備考：
	'========================================================================
	Private Function J4Replace() As Short
		
		Dim i, j As Short
		
		J4Replace = 0
		' A different row count alone means a change, so the element loop only runs when both
		' tables have Ydata_Cnt rows.
		If ListViewXY.Items.Count <> Ydata_Cnt Then
			J4Replace = 1
			Exit Function
		End If
		For i = 0 To Ydata_Cnt - 1
			If PCXY_data(i).X_Cnt <> PCXY_disp(i).X_Cnt Then
				J4Replace = 1
				Exit Function
			Else
				For j = 0 To PCXY_disp(i).X_Cnt
					If PCXY_data(i).D(j) <> PCXY_disp(i).D(j) Then
						J4Replace = 1
						Exit Function
					End If
				Next 
			End If
		Next 
		' A distance that differs from the committed one also counts as a change, even when every
		' row matches.
		If CDbl(Txt_xy(11).Text) <> P_Size.C_dist Then
			J4Replace = 1
		End If
	End Function
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		Dim si As Short
		Dim i, j As Short
		Dim lsvItem As System.Windows.Forms.ListViewItem
		
		si = Xy_InputCheck
		If si = -1 Then Exit Sub
		' The 36-row cap is checked before anything is written to the slot at Items.Count.
		If ListViewXY.Items.Count >= 36 Then
			MsgBox("設定できるＰＣ配置データは３６個所が最大です。")
			Exit Sub
		End If
		' Comparing with PCXY_disp works because its first Items.Count slots mirror the list rows.
		For i = 0 To ListViewXY.Items.Count - 1
			If Val(Txt_xy(0).Text) = PCXY_disp(i).D(0) Then
				MsgBox("同一Ｙ座標が存在します。")
				Exit Sub
			End If
		Next 
		Dim index As Short
		index = ListViewXY.Items.Count + 1
		' The list is emptied by repeatedly removing its first item, then rebuilt from PCXY_disp
		' including the new slot index - 1.
		If ListViewXY.Items.Count > 0 Then
			For i = 1 To ListViewXY.Items.Count
				lsvItem = New System.Windows.Forms.ListViewItem
				lsvItem = ListViewXY.Items(0)
				ListViewXY.Items.Remove(lsvItem)
			Next 
		End If
		PCXY_disp(index - 1).X_Cnt = 0
		' Each nonzero box is stored at its own position (Y in D(0), Xn in D(n)) and counted.
		' Because the X values are contiguous, subtracting one for Y gives X_Cnt; for example, Y,
		' X1 and X2 filled give 3 - 1 = 2.
		For i = 0 To 10
			If Val(Txt_xy(i).Text) <> 0 Then
				PCXY_disp(index - 1).D(i) = CDbl(Val(Txt_xy(i).Text))
				PCXY_disp(index - 1).X_Cnt = CShort(PCXY_disp(index - 1).X_Cnt + 1)
			End If
		Next 
		PCXY_disp(index - 1).X_Cnt = CShort(PCXY_disp(index - 1).X_Cnt - 1)
		
		For i = 0 To index - 1
			ListViewXY.Items.Add(Format(PCXY_disp(i).D(0), "##0.000"))
			For j = 1 To PCXY_disp(i).X_Cnt
				ListViewXY.Items(i).SubItems.Add(Format(PCXY_disp(i).D(j), "##0.000"))
			Next 
		Next 
		' Setting ListViewItemSorter makes the ListView sort at once. Clearing it straight after
		' stops later Items.Add calls from being re-sorted.
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		
		' Sorting moved only the list items, so each PCXY_disp slot is reloaded from the list row
		' at the same position; without this, clicking a row would load another row's data. A zero
		' cell ends the row early.
		For i = 0 To index - 1
			PCXY_disp(i).D(0) = CDbl(Val(ListViewXY.Items(i).Text))
			For j = 1 To ListViewXY.Items(i).SubItems.Count - 1
				If CDbl(Val(ListViewXY.Items(i).SubItems(j).Text)) = 0 Then
					PCXY_disp(i).X_Cnt = CShort(j - 1)
					Exit For
				End If
				PCXY_disp(i).D(j) = CDbl(Val(ListViewXY.Items(i).SubItems(j).Text))
			Next 
			' When the loop ends without a zero, j equals the subitem count, one more than the X cells.
			PCXY_disp(i).X_Cnt = CShort(j - 1)
		Next 
		
		Ydisp_Cnt = CShort(Ydisp_Cnt + 1)
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		Txt_xy(0).Focus()
		
		' Closing and reshowing frmSantei makes it draw again from the updated PCXY_disp.
		frmSantei.Close()
		frmSantei.Show()
		
	End Sub
	
	Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
		' A non-numeric distance makes CDbl throw, which lands in the handler and shows the
		' distance prompt.
		On Error GoTo Err_Renamed
		
		Dim i, j As Short
		Dim lsvItem As System.Windows.Forms.ListViewItem
		
		If ListViewXY.Items.Count > 0 Then
			For i = 0 To ListViewXY.Items.Count - 1
				lsvItem = New System.Windows.Forms.ListViewItem
				lsvItem = ListViewXY.Items(0)
				ListViewXY.Items.Remove(lsvItem)
			Next 
		End If
		
		' Generated rows replace the working table and Ydisp_Cnt; the committed data is untouched
		' until OK.
		Haikin(CDbl(Txt_xy(11).Text), PCXY_disp, Ydisp_Cnt)
		For i = 0 To Ydisp_Cnt - 1
			ListViewXY.Items.Add(Format(PCXY_disp(i).D(0), "##0.000"))
			For j = 1 To PCXY_disp(i).X_Cnt
				ListViewXY.Items(i).SubItems.Add(Format(PCXY_disp(i).D(j), "##0.000"))
			Next 
		Next 
		
		'ListViewのソート処理
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		
		frmSantei.Close()
		frmSantei.Show()
		
		Exit Sub
		
Err_Renamed: 
		Err.Clear()
		MsgBox("ハンチからの距離を入力してください。")
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
		
		Dim i As Short
		
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		' After clearing, the edit buttons stay disabled until text is typed or a row is clicked.
		Txt_xy(0).TabIndex = 0
		cmdAdd.Enabled = False
		cmdRemove.Enabled = False
		cmdUpdate.Enabled = False
		cmdClear.Enabled = False
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim strMsg As String
		
		' These checks stop OK before anything is flagged or copied. The IsNumeric check also
		' keeps the CDbl calls in J4Replace and J4GetData from throwing.
		If ListViewXY.Items.Count < 1 Then
			strMsg = "正しいデータを入力してください。"
			MsgBox(strMsg)
			Exit Sub
		End If
		If Not IsNumeric(Txt_xy(11).Text) Then
			MsgBox("ハンチからの距離を入力してください。")
			Exit Sub
		End If
		PCFlag(1) = 1
		' PCFlag(1) is set in every case, but the working table is copied and Calcflag reset to 0
		' only when something differs.
		If J4Replace Then
			J4GetData()
			Calcflag = 0
		End If
		Call SelectMenu()
		If frmSantei.Visible Then
			frmSantei.Close()
		End If
		Me.Close()
	End Sub
	
	Private Sub cmdPic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPic.Click
		frmSantei.Show()
	End Sub
	
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		Dim i, index, j As Short
		Dim lsvItem As System.Windows.Forms.ListViewItem
		
		' index ends as the one-based position of the last selected row, or 0 when none is
		' selected.
		index = 0
		For i = 1 To ListViewXY.Items.Count
			If ListViewXY.Items(i - 1).Selected Then
				index = i
			End If
		Next 
		If index = 0 Then Exit Sub
		' Each slot after the removed row moves down one, copying D up to its X_Cnt and zeroing
		' the rest up to D(11). For example, with three rows and the second selected, slot 2 moves
		' to 1, then slot 3 moves to 2.
		For i = index To ListViewXY.Items.Count
			PCXY_disp(i - 1).X_Cnt = PCXY_disp(i).X_Cnt
			For j = 0 To 11
				If PCXY_disp(i - 1).X_Cnt >= j Then
					PCXY_disp(i - 1).D(j) = PCXY_disp(i).D(j)
				Else
					PCXY_disp(i - 1).D(j) = 0
				End If
			Next 
		Next 
		PCXY_disp(ListViewXY.Items.Count).X_Cnt = 0
		For j = 0 To 11
			PCXY_disp(ListViewXY.Items.Count).D(j) = 0
		Next 
		' index now holds the old row count, so the rebuild below stops at index - 2, one row
		' fewer.
		index = CShort(ListViewXY.Items.Count)
		If index > 0 Then
			For i = 0 To index - 1
				lsvItem = New System.Windows.Forms.ListViewItem
				lsvItem = ListViewXY.Items(0)
				ListViewXY.Items.Remove(lsvItem)
			Next 
		End If
		
		For i = 0 To index - 2
			ListViewXY.Items.Add(Format(PCXY_disp(i).D(0), "##0.000"))
			For j = 1 To PCXY_disp(i).X_Cnt
				ListViewXY.Items(i).SubItems.Add(Format(PCXY_disp(i).D(j), "##0.000"))
			Next 
		Next 
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		For i = 0 To index - 2
			PCXY_disp(i).D(0) = CDbl(Val(ListViewXY.Items(i).Text))
			For j = 1 To ListViewXY.Items(i).SubItems.Count - 1
				If CDbl(Val(ListViewXY.Items(i).SubItems(j).Text)) = 0 Then
					PCXY_disp(i).X_Cnt = CShort(j - 1)
					Exit For
				End If
				PCXY_disp(i).D(j) = CDbl(Val(ListViewXY.Items(i).SubItems(j).Text))
			Next 
			PCXY_disp(i).X_Cnt = CShort(j - 1)
		Next 
		
		Ydisp_Cnt = CShort(Ydisp_Cnt - 1)
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		Txt_xy(0).TabIndex = 0
		cmdRemove.Enabled = False
		cmdUpdate.Enabled = False
		cmdClear.Enabled = False
		
		frmSantei.Close()
		frmSantei.Show()
	End Sub
	
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		Dim ret As Short
		Dim i, index, j As Short
		Dim lsvItem As System.Windows.Forms.ListViewItem
		
		ret = Xy_InputCheck
		If ret = -1 Then Exit Sub
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		
		For i = 1 To ListViewXY.Items.Count
			If ListViewXY.Items(i - 1).Selected Then
				index = i
			End If
		Next 
		' index is never assigned when nothing is selected, and a Short starts at 0, so the
		' handler exits without changes.
		If index = 0 Then Exit Sub
		Dim count As Short
		count = CShort(ListViewXY.Items.Count)
		If ListViewXY.Items.Count > 0 Then
			For i = 0 To ListViewXY.Items.Count - 1
				lsvItem = New System.Windows.Forms.ListViewItem
				lsvItem = ListViewXY.Items(0)
				ListViewXY.Items.Remove(lsvItem)
			Next 
		End If
		' The selected row is overwritten in place, filled the same way cmdAdd fills a new row,
		' then the list is rebuilt, sorted and read back.
		PCXY_disp(index - 1).X_Cnt = 0
		For i = 0 To 10
			If Val(Txt_xy(i).Text) <> 0 Then
				PCXY_disp(index - 1).D(i) = CDbl(Val(Txt_xy(i).Text))
				PCXY_disp(index - 1).X_Cnt = CShort(PCXY_disp(index - 1).X_Cnt + 1)
			End If
		Next 
		PCXY_disp(index - 1).X_Cnt = CShort(PCXY_disp(index - 1).X_Cnt - 1)
		
		For i = 0 To count - 1
			ListViewXY.Items.Add(Format(PCXY_disp(i).D(0), "##0.000"))
			For j = 1 To PCXY_disp(i).X_Cnt
				ListViewXY.Items(i).SubItems.Add(Format(PCXY_disp(i).D(j), "##0.000"))
			Next 
		Next 
		
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		
		For i = 0 To count - 1
			PCXY_disp(i).D(0) = CDbl(Val(ListViewXY.Items(i).Text))
			For j = 1 To ListViewXY.Items(i).SubItems.Count - 1
				If CDbl(Val(ListViewXY.Items(i).SubItems(j).Text)) = 0 Then
					PCXY_disp(i).X_Cnt = CShort(j - 1)
					Exit For
				End If
				PCXY_disp(i).D(j) = CDbl(Val(ListViewXY.Items(i).SubItems(j).Text))
			Next 
			PCXY_disp(i).X_Cnt = CShort(j - 1)
		Next 
		
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		Txt_xy(0).TabIndex = 0
		cmdRemove.Enabled = False
		cmdUpdate.Enabled = False
		cmdClear.Enabled = False
		
		frmSantei.Close()
		frmSantei.Show()
	End Sub
	
	Private Sub Join2Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i, j As Short
		Dim lbl_form As String
		
		BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		FrmSize.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For i = 0 To 2
			Lbl_Size(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next 
		lbl_form = vbLf & vbCr
		' Kata 1 fits its sizes on one line. Other types need a taller frame and a second line for
		' the extra widths and walls. All sizes are shown divided by 1000.
		If P_Size.Kata = 1 Then
			FrmSize.Height = 67
			Lbl_Size(0).Text = "内幅：" & Format((P_Size.Bi / 1000), "#0.000 ") & "内高：" & Format((P_Size.Hi / 1000), "#0.000 ") & "頂版：" & Format((P_Size.T1 / 1000), "#0.000 ") & "底版：" & Format((P_Size.T2 / 1000), "#0.000 ") & "側壁：" & Format((P_Size.T3 / 1000), "#0.000 ") & "ﾊﾝﾁ厚：" & Format((P_Size.C / 1000), "#0.000 ")
		Else
			FrmSize.Height = 87
			Lbl_Size(0).Text = "左内幅：" & Format((P_Size.Bi1 / 1000), "#0.000 ") & "右内幅：" & Format((P_Size.Bi2 / 1000), "#0.000 ") & "　内高：" & Format((P_Size.Hi / 1000), "#0.000 ") & "　頂版：" & Format((P_Size.T1 / 1000), "#0.000 ") & "　底版：" & Format((P_Size.T2 / 1000), "#0.000 ") & lbl_form & lbl_form & "左側壁：" & Format((P_Size.T3 / 1000), "#0.000 ") & "　中壁：" & Format((P_Size.T4 / 1000), "#0.000 ") & "右側壁：" & Format((P_Size.T5 / 1000), "#0.000 ") & " ﾊﾝﾁ厚：" & Format((P_Size.C / 1000), "#0.000 ")
		End If
		
		' The distance box and Calc_dist both start from the committed distance, so leaving the
		' box unchanged regenerates nothing.
		Txt_xy(11).Text = Format(P_Size.C_dist, "####0")
		Calc_dist = P_Size.C_dist
		
		' listView に必要なカラムを追加
		ListViewXY.Width = 627
		ListViewXY.Height = 173
		
		ListViewXY.View = System.Windows.Forms.View.Details
		ListViewXY.Columns.Add("高さ（Ｙ座標）", 115, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ１", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ２", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ３", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ４", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ５", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ６", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ７", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ８", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ９", 50, System.Windows.Forms.HorizontalAlignment.Left)
		ListViewXY.Columns.Add("Ｘ１０", 60, System.Windows.Forms.HorizontalAlignment.Left)
		
		' With no committed rows, Haikin writes straight into PCXY_data and Ydata_Cnt, so the
		' generated rows count as committed from the start.
		If Ydata_Cnt = 0 Then
			Haikin(P_Size.C_dist, PCXY_data, Ydata_Cnt)
		End If
		For i = 0 To Ydata_Cnt - 1
			ListViewXY.Items.Add(Format(PCXY_data(i).D(0), "##0.000"))
			For j = 1 To PCXY_data(i).X_Cnt
				ListViewXY.Items(i).SubItems.Add(Format(PCXY_data(i).D(j), "##0.000"))
			Next 
			' PCXY_disp gets a copy of each committed row, so edits stay in the working arrays
			' until OK.
			PCXY_disp(i).X_Cnt = PCXY_data(i).X_Cnt
			For j = 0 To PCXY_data(i).X_Cnt
				PCXY_disp(i).D(j) = PCXY_data(i).D(j)
			Next 
		Next 
		Ydisp_Cnt = Ydata_Cnt
		
		'ListViewのソート処理
		ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
		ListViewXY.ListViewItemSorter = Nothing
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub ListViewXY_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim i, j, index As Short
		
		index = 0
		For i = 1 To ListViewXY.Items.Count
			If ListViewXY.Items(i).Selected Then
				index = i
				Exit For
			End If
		Next 
		
		If index = 0 Then Exit Sub
		cmdRemove.Enabled = True
		cmdUpdate.Enabled = True
		cmdClear.Enabled = True
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		For i = 0 To PCXY_disp(index - 1).X_Cnt
			Txt_xy(i).Text = Format(PCXY_disp(index - 1).D(i), "##0.000")
		Next 
	End Sub
	
	Private Sub Txt_xy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_xy.TextChanged
		' Typing in any Y or X box enables Add; the distance box does not.
		Dim Index As Short = Txt_xy.GetIndex(eventSender)
		If Index <> 11 Then cmdAdd.Enabled = True
	End Sub
	
	Private Sub Txt_xy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_xy.Enter
		Dim Index As Short = Txt_xy.GetIndex(eventSender)
		With Txt_xy(Index)
			.SelectionStart = 0
			.SelectionLength = Len(Txt_xy(Index).Text)
		End With
	End Sub
	
	Private Sub Txt_xy_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Txt_xy.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim index As Short = Txt_xy.GetIndex(eventSender)
		
		' Enter (key code 13) or key code 108 moves focus. From the distance box it goes to the Y
		' box, but only when the distance is positive. From boxes 0 to 9 it goes to the next box,
		' and from X10 to Add when enabled, otherwise to OK.
		If KeyCode = 13 Or KeyCode = 108 Then
			If index = 11 Then
				If Val(Txt_xy(11).Text) > 0 Then
					Txt_xy(0).Focus()
					Exit Sub
				Else
					Exit Sub
				End If
			End If
			If index < 10 Then
				Txt_xy(index + 1).Focus()
			ElseIf index = 10 Then 
				If cmdAdd.Enabled = True Then
					cmdAdd.Focus()
				Else
					cmdOK.Focus()
				End If
			End If
		End If
	End Sub
	
	Private Sub Txt_xy_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txt_xy.KeyPress
		Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
		Dim index As Short = Txt_xy.GetIndex(eventSender)
		
		' Only backspace, digits and the period get through. Any other character becomes Chr(0)
		' and is marked handled, so signs and letters cannot be typed.
		If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
			'何もしない
		Else
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Txt_xy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_xy.Leave
		Dim index As Short = Txt_xy.GetIndex(eventSender)
		Dim i, j As Short
		Dim lsvItem As System.Windows.Forms.ListViewItem
		
		On Error GoTo Err_Renamed
		
		' AndAlso keeps CDbl from running for the other boxes, whose text may be empty. Only a
		' changed distance regenerates the table, discarding edited rows, and Calc_dist then
		' records that distance.
		If index = 11 AndAlso CDbl(Txt_xy(11).Text) <> Calc_dist Then
			If ListViewXY.Items.Count > 0 Then
				For i = 0 To ListViewXY.Items.Count - 1
					lsvItem = New System.Windows.Forms.ListViewItem
					lsvItem = ListViewXY.Items(0)
					ListViewXY.Items.Remove(lsvItem)
				Next 
			End If
			Haikin(CDbl(Txt_xy(11).Text), PCXY_disp, Ydisp_Cnt)
			For i = 0 To Ydisp_Cnt - 1
				ListViewXY.Items.Add(Format(PCXY_disp(i).D(0), "##0.000"))
				For j = 1 To PCXY_disp(i).X_Cnt
					ListViewXY.Items(i).SubItems.Add(Format(PCXY_disp(i).D(j), "##0.000"))
				Next 
			Next 
			Calc_dist = CDbl(Txt_xy(11).Text)
			
			'ListViewのソート処理
			ListViewXY.ListViewItemSorter = New ListViewItemComparer(0)
			ListViewXY.ListViewItemSorter = Nothing
			
		End If
		Exit Sub
Err_Renamed: 
		Err.Clear()
		MsgBox("ハンチからの距離を入力してください。")
	End Sub
	
	Private Sub ListViewXY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewXY.Click
		
		Dim i, j, index As Short
		index = 0
		' The first selected row's one-based position picks the PCXY_disp slot that fills the
		' boxes. This relies on the read-back after each sort keeping the two in the same order.
		For i = 1 To ListViewXY.Items.Count
			If ListViewXY.Items(i - 1).Selected Then
				index = i
				Exit For
			End If
		Next 
		
		If index = 0 Then Exit Sub
		cmdRemove.Enabled = True
		cmdUpdate.Enabled = True
		cmdClear.Enabled = True
		For i = 0 To 10
			Txt_xy(i).Text = ""
		Next 
		For i = 0 To PCXY_disp(index - 1).X_Cnt
			Txt_xy(i).Text = Format(PCXY_disp(index - 1).D(i), "##0.000")
		Next 
	End Sub
End Class
