' Loads the program's shared analysis flags into paired option buttons and check boxes, shows or
' hides the frame groups (frmSyosa, frmLVL2) to match, and on OK writes the choices back and calls
' Define.SelectMenu before closing. Load copies LevelFlag and LiquidFlag into the two Saved
' fields, which lets Cancel put them back after the CheckedChanged handlers have changed them. The
' layout depends on P_Size.Kozo. A value of 2 gives a wider window with only frmSyosa(9), holding
' the joint options and the cboL2/TxtUa inputs; any other value shows frames 0–5 plus the frames
' that depend on liquefaction and level. The KeyDown handlers move focus forward on Enter or
' Separator, landing on whichever option of the next pair is checked.
Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Dialog that reads and writes the shared check flags (LevelFlag, LiquidFlag, KyokuFlag, KozoFlag,
''' ManFlag, RyudoFlag, TibanFlag, TugiteType and others). Several CheckedChanged handlers write
''' LevelFlag and LiquidFlag as soon as an option changes. Cancel restores them, but closing the
''' window by other means does not.
''' </summary>
Friend Class joken0DLg
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' LevelFlag as it stood at the end of the level setup in Load; cmdCancel writes it back.
	''' </summary>
	Private SavedLevelFlag As Short
	''' <summary>
	''' LiquidFlag as read in Load (forced to 0 there when Ekijo is 0); Cancel restores it, and
	''' cmdOK tests it to detect liquefaction being newly switched on.
	''' </summary>
	Private SavedLiquidFlag As Short
	
	
	Private Sub cboL2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboL2.SelectedIndexChanged
        ' Choosing one of the two fixed entries fills TxtUa with its paired default, e.g. "95"
        ' gives "50"; any other text leaves TxtUa as typed.
        If cboL2.Text = "75" Then
            TxtUa.Text = "30"
        ElseIf cboL2.Text = "95" Then
            TxtUa.Text = "50"
        End If
    End Sub
	
	Private Sub chkList_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chkList.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' GetIndex identifies which element of the control array raised the event; the KeyDown
		' handlers below use the same pattern.
		Dim Index As Short = chkList.GetIndex(eventSender)
		' From the first check box focus goes to the second; from the second it goes to the
		' checked Opt_Kyoku option, continuing the Enter-key sequence.
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			If Index = 0 Then
				chkList(1).Focus()
			Else
                If Opt_Kyoku(0).Checked Then
                    Opt_Kyoku(0).Focus()
                Else
                    Opt_Kyoku(1).Focus()
                End If
            End If
        End If
    End Sub
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Only these two flags are restored, because the level and liquefaction CheckedChanged
		' handlers write them while the user clicks; RyudoFlag and the flags cleared in Load are
		' not restored here.
		LevelFlag = SavedLevelFlag
		LiquidFlag = SavedLiquidFlag
		Me.Close()
	End Sub
	
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim PP As String
		
		' Opt_lvl(0) gives LevelFlag 1, otherwise 2.
		If Opt_lvl(0).Checked = True Then
			LevelFlag = 1
		Else
			' Opt_lvl_CheckedChanged normally has already set LevelFlag to 2 once Opt_lvl(1) is
			' checked, so this test usually holds whenever level 2 is chosen, clearing Calcflag
			' and Jflag(2) on each such OK.
			If LevelFlag = 2 Then
				Calcflag = 0
				Jflag(2) = 0
			End If
			LevelFlag = 2
		End If
		
		If Opt_kata(0).Checked = True Then
			P_Size.Kozo = 1 '可とう
			' With liquefaction on, a level-2 run must have a liquefaction type and at least one
			' chkList case ticked; otherwise a message is shown and the handler returns without
			' closing, with LevelFlag and P_Size.Kozo already written.
			If Opt_eki(0).Checked = True Then
				If LevelFlag = 2 Then
					If Opt_ekitype(0).Checked = True Then
						LiquidType = 0
					ElseIf Opt_ekitype(1).Checked = True Then 
						LiquidType = 1
					Else
						PP = "液状化タイプを選択して下さい。"
						MsgBox(PP, MsgBoxStyle.OkOnly, "Message")
                        Exit Sub
                    End If
				End If
				If chkList(0).CheckState = System.Windows.Forms.CheckState.Unchecked And chkList(1).CheckState = System.Windows.Forms.CheckState.Unchecked Then
					PP = "液状化後の沈下に対する検討ケースを選択して下さい。"
					MsgBox(PP, MsgBoxStyle.OkOnly, "Message")
                    Exit Sub
                End If
				' Liquefaction that was off when the dialog opened and is now on invalidates
				' Calcflag, Jflag(1) and Jflag(2).
				If SavedLiquidFlag = 0 Then
					Calcflag = 0
					Jflag(1) = 0
					Jflag(2) = 0
				End If
				
				LiquidFlag = 1
				' A case that goes from unticked to ticked clears its own result flag: case 0
				' clears Calcflag, case 1 clears Jflag(1); unticking only stores 0.
				If chkList(0).CheckState = System.Windows.Forms.CheckState.Checked Then
					If Liquidlist(0) = 0 Then
						Calcflag = 0
					End If
					Liquidlist(0) = 1
				Else
					Liquidlist(0) = 0
				End If
				If chkList(1).CheckState = System.Windows.Forms.CheckState.Checked Then
					If Liquidlist(1) = 0 Then
						Jflag(1) = 0
					End If
					Liquidlist(1) = 1
				Else
					Liquidlist(1) = 0
				End If
			Else
				' RyudoFlag is tied to liquefaction, so it is forced to 0 when liquefaction is
				' off.
				LiquidFlag = 0
				RyudoFlag = 0
			End If
			
			If Opt_Kyoku(0).Checked = True Then
				KyokuFlag = 1
			Else
				KyokuFlag = 0
			End If
			If Opt_kozo(0).Checked = True Then
				KozoFlag = 1
			Else
				KozoFlag = 0
			End If
			
			' Man, Ryudo and Tiban follow one pattern: a flag going from 0 to 1 clears Calcflag,
			' and for Man and Tiban also Jflag(4) and Jflag(3).
			If Opt_man(0).Checked = True Then
				If ManFlag = 0 Then
					Calcflag = 0
					Jflag(4) = 0
				End If
				ManFlag = 1
			Else
				ManFlag = 0
			End If
			
			' RyudoFlag can be 1 only when liquefaction is on and the level is 2, the same
			' condition that shows frmSyosa(1); e.g. LiquidFlag 1 with LevelFlag 1 gives 0 even if
			' Opt_ryu(0) is checked.
			If LiquidFlag = 1 And LevelFlag = 2 And Opt_ryu(0).Checked = True Then
				If RyudoFlag = 0 Then
					Calcflag = 0
				End If
				RyudoFlag = 1
			Else
				RyudoFlag = 0
			End If
			
			If Opt_ban(0).Checked = True Then
				If TibanFlag = 0 Then
					Calcflag = 0
					Jflag(3) = 0
				End If
				TibanFlag = 1
			Else
				TibanFlag = 0
			End If
			
			' Calcflag is cleared unconditionally here, so every OK in this branch resets it; only
			' the Jflag resets depend on the change tests above.
			Calcflag = 0
		Else
			P_Size.Kozo = 2
			' Each joint option sets TugiteType and both elements of Inro.δa_s and Inro.δa: 0
			' gives 5 and 5, 1 gives 10 and 15, 2 gives 50 and 50. With none checked, the earlier
			' values stay.
			If OptTugite(0).Checked = True Then
				TugiteType = 0
                Inro.δa_s(0) = 5
                Inro.δa_s(1) = 5
                Inro.δa(0) = 5
                Inro.δa(1) = 5
            ElseIf OptTugite(1).Checked = True Then
                TugiteType = 1
                Inro.δa_s(0) = 10
                Inro.δa_s(1) = 10
                Inro.δa(0) = 15
                Inro.δa(1) = 15
            ElseIf OptTugite(2).Checked = True Then
                TugiteType = 2
                Inro.δa_s(0) = 50
                Inro.δa_s(1) = 50
                Inro.δa(0) = 50
                Inro.δa(1) = 50
            End If
        End If

        ' Runs after the flags are stored on both branches, and is skipped when validation returns
        ' early.
        Call Define.SelectMenu()

        Me.Close()
    End Sub
	
	
	Private Sub joken0DLg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		
		
		' Every control gets the same background colour; the loop bounds assume control arrays of
		' these sizes (Label1 0–10, Label2 0–19, frmSyosa 0–9, pairs 0–1, OptTugite 0–2).
		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For I = 0 To 10
			Me.Label1(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next I
		For I = 0 To 19
			Me.Label2(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next I
		Me.Frame1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Me.Frame2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Me.Frame3.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Me.frmLVL2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For I = 0 To 9
			Me.frmSyosa(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next I
		Me.Lbl_size(0).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Me.Lbl_size(14).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		For I = 0 To 1
			Me.chkList(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_ban(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_eki(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_ekitype(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_kata(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_kozo(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_Kyoku(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_lvl(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_man(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
			Me.Opt_ryu(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next I
		For I = 0 To 2
			Me.OptTugite(I).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		Next I
		Me.Picture1(0).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		
		' "IB" locks the layout to Kozo 2 before the code below reads P_Size.Kozo.
		If kata_hantei = "IB" Then
			Opt_kata(0).Enabled = False
			Opt_kata(1).Checked = True
			P_Size.Kozo = 2
		End If
		
		' Any value other than 2 shows level 1. Setting Checked can raise Opt_lvl_CheckedChanged,
		' which writes LevelFlag as 1 or 2 before the snapshot below is taken.
		If LevelFlag = 2 Then
			Opt_lvl(0).Checked = False
			Opt_lvl(1).Checked = True
		Else
			Opt_lvl(0).Checked = True
			Opt_lvl(1).Checked = False
		End If
		SavedLevelFlag = LevelFlag
		SavedLiquidFlag = LiquidFlag
		
		' Setting these options raises Opt_kata_CheckedChanged, which lays out the form itself;
		' the block below then applies the layout for the current Kozo again.
		If P_Size.Kozo = 2 Then
			Opt_kata(0).Checked = False
			Opt_kata(1).Checked = True
		Else
			Opt_kata(0).Checked = True
			Opt_kata(1).Checked = False
		End If
		
		
		' The Count check fills cboL2 once, so loading the same instance again adds no duplicate
		' entries.
		If P_Size.Kozo = 2 Then
			Me.Width = 727
			Me.Height = 750
			frmSyosa(9).Visible = True
			frmSyosa(9).Left = 8
			cmdOK.Top = 680
			cmdOK.Left = 271
			cmdCancel.Top = 680
			cmdCancel.Left = 377
			
			For I = 0 To 6
				frmSyosa(I).Visible = False
			Next I
			frmSyosa(8).Visible = False
			frmSyosa(8).Top = 133
			If cboL2.Items.Count = 0 Then
				cboL2.Items.Add("75")
				cboL2.Items.Add("95")
			End If
			
			' Format "###0" writes a whole number with no grouping, e.g. 95 becomes "95". Zero
			' values leave the controls untouched.
			If P_Size.L2 <> 0 Then
                cboL2.Text = Format(P_Size.L2, "###0")
            End If
            ' TxtUa is filled after cboL2.Text because a matching text selects the item and raises
            ' cboL2_SelectedIndexChanged, whose default would otherwise replace the stored
            ' Zai.Ua(0).
            If Zai.Ua(0) <> 0 Then
                TxtUa.Text = Format(Zai.Ua(0), "###0")
            End If
            If TugiteType = 0 Then
                OptTugite(0).Checked = True
            ElseIf TugiteType = 1 Then
                OptTugite(1).Checked = True
            ElseIf TugiteType = 2 Then
                OptTugite(2).Checked = True
            End If
        Else
			Me.Width = 515
			Me.Height = 720
			cmdOK.Top = 648
			cmdOK.Left = 168
			cmdCancel.Top = 648
			cmdCancel.Left = 264
			
			For I = 0 To 5
				frmSyosa(I).Visible = True
			Next I
			frmSyosa(9).Visible = False
			
			' frmSyosa(6) follows LiquidFlag, and frmSyosa(1) needs both LiquidFlag 1 and
			' LevelFlag 2.
			If LiquidFlag = 1 Then
				frmSyosa(6).Visible = True
				If LevelFlag = 2 Then
					frmSyosa(1).Visible = True
					
				Else
					frmSyosa(1).Visible = False
				End If
			Else
				frmSyosa(6).Visible = False
				RyudoFlag = 0
			End If
			
			frmSyosa(8).Visible = False
			
			' With Ekijo 0, the first option of each pair and both check boxes are disabled and
			' the flags, including SavedLiquidFlag, are zeroed. The handler then returns before
			' the options are restored, so OK sees liquefaction as off.
			If Ekijo = 0 Then 
				Opt_eki(0).Enabled = False
				Opt_Kyoku(0).Enabled = False
				Opt_kozo(0).Enabled = False
				Opt_man(0).Enabled = False
				Opt_ryu(0).Enabled = False
				Opt_ban(0).Enabled = False
				chkList(0).Enabled = False
				chkList(1).Enabled = False
				
				LiquidFlag = 0
				KyokuFlag = 0
				KozoFlag = 0
				RyudoFlag = 0
				TibanFlag = 0
				ManFlag = 0
				SavedLiquidFlag = 0
				
				Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			Else 
				Opt_eki(0).Enabled = True
			End If
			If LevelFlag = 2 Then
				frmLVL2.Visible = True
			Else
				frmLVL2.Visible = False
			End If
			
			Opt_Kyoku(0).Enabled = True
			Opt_kozo(0).Enabled = True
			Opt_man(0).Enabled = True
			Opt_ryu(0).Enabled = True
			Opt_ban(0).Enabled = True
			chkList(0).Enabled = True
			chkList(1).Enabled = True
			
			' The option and check states are rebuilt from LiquidFlag, LiquidType and Liquidlist;
			' with liquefaction off both cases are shown unticked.
			If LiquidFlag = 1 Then
				Opt_eki(0).Checked = True
				Opt_eki(1).Checked = False
				frmSyosa(6).Visible = True
				
				If LevelFlag = 2 Then
					If LiquidType = 0 Then
						Opt_ekitype(0).Checked = True
					Else
						Opt_ekitype(1).Checked = True
					End If
					
				End If
				
				If Liquidlist(0) = 1 Then
					chkList(0).CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkList(0).CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				If Liquidlist(1) = 1 Then
					chkList(1).CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkList(1).CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				
			Else
				frmSyosa(6).Visible = False
				Opt_eki(0).Checked = False
				Opt_eki(1).Checked = True
				chkList(0).CheckState = System.Windows.Forms.CheckState.Unchecked
				chkList(1).CheckState = System.Windows.Forms.CheckState.Unchecked
				
			End If
			
			If KyokuFlag = 1 Then
				Opt_Kyoku(0).Checked = True
				Opt_Kyoku(1).Checked = False
			Else
				Opt_Kyoku(0).Checked = False
				Opt_Kyoku(1).Checked = True
			End If
			
			If KozoFlag = 1 Then
				Opt_kozo(0).Checked = True
				Opt_kozo(1).Checked = False
			Else
				Opt_kozo(0).Checked = False
				Opt_kozo(1).Checked = True
			End If
			
			
			If ManFlag = 1 Then
				Opt_man(0).Checked = True
				Opt_man(1).Checked = False
			Else
				Opt_man(0).Checked = False
				Opt_man(1).Checked = True
			End If
			
			If RyudoFlag = 1 Then
				Opt_ryu(0).Checked = True
				Opt_ryu(1).Checked = False
			Else
				Opt_ryu(0).Checked = False
				Opt_ryu(1).Checked = True
			End If
			
			If TibanFlag = 1 Then
				Opt_ban(0).Checked = True
				Opt_ban(1).Checked = False
			Else
				Opt_ban(0).Checked = False
				Opt_ban(1).Checked = True
			End If
			
			
			' This repeats the frmSyosa(1) rule and clears RyudoFlag after Opt_ryu was already set
			' from it; cmdOK recomputes RyudoFlag from the option under the same condition.
			If LiquidFlag = 1 And LevelFlag = 2 Then
				frmSyosa(1).Visible = True
			Else
				frmSyosa(1).Visible = False
				RyudoFlag = 0
			End If
		End If
		' Both exits from Load reset the cursor.
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	
	''' <summary>
	''' The ground option is the last in the Enter-key sequence before OK.
	''' </summary>
	Private Sub Opt_ban_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_ban.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_ban.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			cmdOK.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Both options of a pair raise this event, so only the one becoming checked acts. LiquidFlag
	''' is written immediately, which is why Cancel restores it.
	''' </summary>
	Private Sub Opt_eki_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_eki.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = Opt_eki.GetIndex(eventSender)
			If Index = 0 Then 
				frmSyosa(6).Visible = True
				LiquidFlag = 1
				
				If Opt_lvl(1).Checked = True Then
					frmSyosa(1).Visible = True
					frmLVL2.Visible = True
				Else
					frmSyosa(1).Visible = False
					frmLVL2.Visible = False
				End If
				
				If Opt_eki(0).Checked = False Then 
					chkList(0).CheckState = System.Windows.Forms.CheckState.Unchecked
					chkList(1).CheckState = System.Windows.Forms.CheckState.Unchecked
					frmLVL2.Visible = False
				End If
				
			Else 
				frmSyosa(1).Visible = False
				frmSyosa(6).Visible = False
				LiquidFlag = 0 
				chkList(0).CheckState = System.Windows.Forms.CheckState.Unchecked
				chkList(1).CheckState = System.Windows.Forms.CheckState.Unchecked
				frmLVL2.Visible = False
			End If 
		End If 
	End Sub
	
	
	
	Private Sub Opt_eki_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_eki.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_eki.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			' Option 1 (liquefaction off) skips to Opt_Kyoku. Option 0 goes to the liquefaction
			' type when frmLVL2 is visible, otherwise to the first case.
			If Index = 1 Then 
				If Opt_Kyoku(1).Checked Then
					Opt_Kyoku(1).Focus()
				Else
					Opt_Kyoku(0).Focus()
				End If
			Else 
				If frmLVL2.Visible = True Then
					If Opt_ekitype(1).Checked Then
						Opt_ekitype(1).Focus()
					Else
						Opt_ekitype(0).Focus()
					End If
				Else
					chkList(0).Focus()
				End If
			End If
		End If
	End Sub
	
	
	Private Sub Opt_ekitype_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_ekitype.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_ekitype.GetIndex(eventSender)
		'液状化タイプ選択
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			chkList(0).Focus()
		End If
	End Sub
	
	
	''' <summary>
	''' Only the option becoming checked acts. It repeats the two Load layouts but restores no
	''' values and ignores Ekijo and frmLVL2; it clears RyudoFlag when liquefaction is off.
	''' </summary>
	Private Sub Opt_kata_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_kata.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = Opt_kata.GetIndex(eventSender)
            If Index = 1 Then
                Me.Width = 727
                Me.Height = 750
				frmSyosa(9).Visible = True
				frmSyosa(9).Left = 8
				cmdOK.Top = 680
				cmdOK.Left = 271
				cmdCancel.Top = 680
				cmdCancel.Left = 377
				
				Dim II As Short
				For II = 0 To 6
					frmSyosa(II).Visible = False
				Next II
				frmSyosa(8).Visible = False
				frmSyosa(8).Top = 133
				If cboL2.Items.Count = 0 Then
					cboL2.Items.Add("75")
					cboL2.Items.Add("95")
				End If
				
				frmSyosa(9).Visible = True
				frmSyosa(9).Left = 8
			Else
                Me.Width = 515
                Me.Height = 720
				cmdOK.Top = 648
				cmdOK.Left = 168
				cmdCancel.Top = 648
				cmdCancel.Left = 264
				Dim I As Short
				For I = 0 To 5
					frmSyosa(I).Visible = True
				Next I
				If LiquidFlag = 1 Then
					frmSyosa(6).Visible = True
					If LevelFlag = 2 Then
						frmSyosa(1).Visible = True
					Else
						frmSyosa(1).Visible = False
					End If
				Else
					frmSyosa(6).Visible = False
					RyudoFlag = 0
				End If
				frmSyosa(8).Visible = False
				frmSyosa(9).Visible = False
			End If
		End If 
	End Sub
	
	
	
	Private Sub Opt_kozo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_kozo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_kozo.GetIndex(eventSender)
		' Enter moves through Kyoku, kozo, man and then ryu or ban, ending on OK.
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			If Opt_man(0).Checked Then
				Opt_man(0).Focus()
			Else
                Opt_man(1).Focus()
            End If
        End If
    End Sub
	
	
	Private Sub Opt_Kyoku_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_Kyoku.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_Kyoku.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			If Opt_kozo(0).Checked Then
				Opt_kozo(0).Focus()
			Else
                Opt_kozo(1).Focus()
            End If
        End If
    End Sub
	
	''' <summary>
	''' LevelFlag is written immediately. frmSyosa(1) and frmLVL2 appear only for level 2 with
	''' Opt_eki(0) checked.
	''' </summary>
	Private Sub Opt_lvl_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_lvl.CheckedChanged
		If eventSender.Checked Then 
			Dim Index As Short = Opt_lvl.GetIndex(eventSender)
			If Index = 1 Then 
				If Opt_eki(0).Checked = True Then
					frmSyosa(1).Visible = True
					frmLVL2.Visible = True
				Else
					frmSyosa(1).Visible = False
					frmLVL2.Visible = False
				End If
				LevelFlag = 2
			Else 
				frmSyosa(1).Visible = False
				frmLVL2.Visible = False
				LevelFlag = 1
			End If 
		End If 
	End Sub
	
	Private Sub Opt_lvl_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_lvl.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_lvl.GetIndex(eventSender)
		'レベル
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			If Opt_kata(0).Checked Then
				Opt_kata(0).Focus()
			Else
                Opt_kata(1).Focus()
            End If
        End If
    End Sub
	
	
	Private Sub Opt_kata_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_kata.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_kata.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			' Option 0 continues into the liquefaction options; option 1 has no further options on
			' this form, so focus jumps to OK.
			If Index = 0 Then
				If Opt_eki(0).Checked Then
					Opt_eki(0).Focus()
				Else
                    Opt_eki(1).Focus()
                End If
            Else
                cmdOK.Focus()
            End If
        End If
    End Sub
	
	
	Private Sub Opt_man_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_man.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_man.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			' The flow options are skipped when frmSyosa(1) is hidden, because hidden controls
			' cannot take focus.
			If frmSyosa(1).Visible = True Then
				If Opt_ryu(0).Checked Then
					Opt_ryu(0).Focus()
				Else
                    Opt_ryu(1).Focus()
                End If
            Else
                If Opt_ban(0).Checked Then
                    Opt_ban(0).Focus()
                Else
                    Opt_ban(1).Focus()
                End If
            End If
        End If
    End Sub
	
	Private Sub Opt_ryu_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Opt_ryu.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Index As Short = Opt_ryu.GetIndex(eventSender)
		If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = System.Windows.Forms.Keys.Separator Then
			If Opt_ban(0).Checked Then
				Opt_ban(0).Focus()
			Else
                Opt_ban(1).Focus()
            End If
        End If
    End Sub
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
End Class
