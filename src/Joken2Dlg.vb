' Edits size and material conditions held in the shared globals P_Size, Zai and Inro through a
' dialog. On load the form copies those globals into text boxes, option buttons and combo boxes.
' It shows one group of controls when P_Size.Kozo is 2 and another otherwise, and a second column
' of material inputs only when LevelFlag is 2. OK validates the inputs, then J2Replace writes them
' back and reports how much changed: 0 for nothing, 1 for material, angle or combo values only, 2
' for any size or shape value. On a 2 the stored point and span data are cleared, on any change
' Calcflag is reset, and an accepted OK ends by calling SelectMenu and closing, while Cancel
' closes without writing anything.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Joken2Dlg
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region 

    ''' <summary>
    ''' Picking a catalog entry copies its Ua into TxtZai(1), rounded to a whole number by the
    ''' "#####" pattern. At LevelFlag 2 the second box gets 1.5 times that, so an Ua of 200 gives
    ''' 300. Load sets SelectedIndex too, so this also runs while the dialog opens.
    ''' </summary>
    Private Sub cbogomu_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbogomu.SelectedIndexChanged
        TxtZai(1).Text = Format$(SysZai_Renamed(cbogomu.SelectedIndex).Ua, "#####")
        If LevelFlag = 2 Then
            TxtZai(3).Text = Format$(SysZai_Renamed(cbogomu.SelectedIndex).Ua * 1.5, "#####")
        End If
    End Sub

    Private Sub cbogomu_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbogomu.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter, or key code 108 from the numeric pad, moves the focus on to the first Ua box.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = 108 Then 'NumEnter
            TxtZai(1).Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every failed check jumps to Chk_Return1 with the same message, which shows a box and leaves
    ''' the dialog open with nothing written. Values reach the globals only when all checks pass.
    ''' Val reads the leading number of the text, so "12abc" counts as 12 and text with no number as
    ''' 0, which the &gt; 0 tests reject.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim i, j As Short
        Dim num As Integer
        Dim Mes As String

        '**** 入力チェック ****
        If Val(TxtSize(0).Text) < 0 Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        ' Width, height and length must be above 0 and at most 10000, so 0.5 passes and 10001 does
        ' not.
        num = 10000
        If Val(TxtSize(0).Text) <= 0 Or num < Val(TxtSize(0).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        If Val(TxtSize(2).Text) <= 0 Or num < Val(TxtSize(2).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        If Val(TxtSize(3).Text) <= 0 Or num < Val(TxtSize(3).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        ' T1 and T2 may not exceed the height in TxtSize(2): with a height of 500, a T1 of 600 is
        ' refused.
        If Val(TxtSize(4).Text) <= 0 Or Val(TxtSize(2).Text) < Val(TxtSize(4).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        If Val(TxtSize(5).Text) <= 0 Or Val(TxtSize(2).Text) < Val(TxtSize(5).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        ' Only the boxes of the chosen shape are checked. For Opt_ren(0) that is T3 against the
        ' width. Otherwise T3 and T4 are checked against the first width and T5 against the second
        ' width in TxtSize(1).
        If Opt_ren(0).Checked Then
            If Val(TxtSize(6).Text) <= 0 Or Val(TxtSize(0).Text) < Val(TxtSize(6).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
        Else
            If Val(TxtSize(7).Text) <= 0 Or Val(TxtSize(0).Text) < Val(TxtSize(7).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Val(TxtSize(8).Text) <= 0 Or Val(TxtSize(0).Text) < Val(TxtSize(8).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Val(TxtSize(9).Text) <= 0 Or Val(TxtSize(1).Text) < Val(TxtSize(9).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
        End If
        ' C alone may be zero, but it may not exceed the height.
        If 0 > Val(TxtSize(10).Text) Or Val(TxtSize(2).Text) < Val(TxtSize(10).Text) Then
            Mes = "正しいデータを入力してください。"
            GoTo Chk_Return1
        End If

        If P_Size.Kozo = 2 Then
            If Val(TxtZai(19).Text) <= 0 Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Val(TxtZai(5).Text) <= 0 Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            ' The angle boxes only need to hold numbers, since zero or negative degrees are
            ' accepted. IsNumeric is used because Val would turn any text into a 0 that would then
            ' pass.
            If Not IsNumeric(TxtZai(21).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Not IsNumeric(TxtZai(22).Text) Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If LevelFlag = 2 Then
                If Val(TxtZai(20).Text) <= 0 Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
                If Val(TxtZai(12).Text) <= 0 Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
                If Not IsNumeric(TxtZai(23).Text) Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
                If Not IsNumeric(TxtZai(24).Text) Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
            End If
        Else
            If Val(TxtZai(0).Text) <= 0 Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Val(TxtZai(1).Text) <= 0 Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            If Val(TxtZai(2).Text) <= 0 Then
                Mes = "正しいデータを入力してください。"
                GoTo Chk_Return1
            End If
            cbogomu.Visible = True
            If LevelFlag = 2 Then
                If Val(TxtZai(3).Text) <= 0 Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
                If Val(TxtZai(4).Text) <= 0 Then
                    Mes = "正しいデータを入力してください。"
                    GoTo Chk_Return1
                End If
            End If
        End If

        ' Jflag(2) is set on every accepted OK, whether or not any value changed.
        Jflag(2) = 1

        ' By the time its result is tested here, J2Replace has already written the inputs to the
        ' globals.
        j = J2Replace()
        If j <> 0 Then
            ' A size or shape change empties the point data. That covers Ydata_Cnt, all 36
            ' PCXY_data rows with 12 D values each, both SpS entries with 11 D and n values each,
            ' and PCFlag(1).
            If j = 2 Then
                Ydata_Cnt = 0
                For j = 0 To 35
                    PCXY_data(j).X_Cnt = 0
                    For i = 0 To 11
                        PCXY_data(j).D(i) = 0
                    Next
                Next j
                For j = 0 To 1
                    SpS(j).Pc_Cnt = 0
                    For i = 0 To 10
                        SpS(j).D(i) = 0
                        SpS(j).n(i) = 0
                    Next
                Next j
                PCFlag(1) = 0
            End If
            ' Any change, 1 or 2, clears Calcflag. A result of 0 leaves it and all stored data as
            ' they were.
            Calcflag = 0
        End If

        ' SelectMenu runs before Close on every accepted OK.
        SelectMenu()
        Me.Close()
        Exit Sub

Chk_Return1:
        MsgBox(Mes, MsgBoxStyle.OkOnly, "Message")
    End Sub

    Private Sub Joken2Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim j, i As Short

        ' The same light blue, RGB(215, 235, 255) converted through an OLE color value, is given
        ' to the form, frames, labels, option buttons and picture box.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        For i = 0 To 3
            Frmkata(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next
        For i = 0 To 48
            Lbl_size(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next
        For i = 19 To 21
            LblJ4(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next
        For i = 0 To 1
            Opt_ren(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
            Opt_type(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
            Opt_構造(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next
        Picture1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        ' Kata 1 uses one width and one T3. Otherwise two widths and T3 to T5 fill separate boxes,
        ' so TxtSize(0) shows Bi or Bi1 and T3 lands in box 6 or box 7 depending on the shape.
        If P_Size.Kata = 1 Then
            Opt_ren(0).Checked = True
            TxtSize(0).Text = Format$(P_Size.Bi, "#####")
            TxtSize(6).Text = Format$(P_Size.T3, "#####")
        Else
            Opt_ren(1).Checked = True
            TxtSize(0).Text = Format$(P_Size.Bi1, "#####")
            TxtSize(1).Text = Format$(P_Size.Bi2, "#####")
            TxtSize(7).Text = Format$(P_Size.T3, "#####")
            TxtSize(8).Text = Format$(P_Size.T4, "#####")
            TxtSize(9).Text = Format$(P_Size.T5, "#####")
        End If
        TxtSize(2).Text = Format$(P_Size.Hi, "#####")
        TxtSize(3).Text = Format$(P_Size.L, "#####")
        TxtSize(4).Text = Format$(P_Size.T1, "#####")
        TxtSize(5).Text = Format$(P_Size.T2, "#####")
        ' When Bi is nonzero the pattern ends in 0, so a C of zero is still printed as "0".
        If P_Size.Bi = 0 Then
            TxtSize(10).Text = Format$(P_Size.C, "#####")
        Else
            TxtSize(10).Text = Format$(P_Size.C, "####0")
        End If

        If P_Size.Kozo = 2 Then
            Frmkata(1).Visible = False
            Frmkata(2).Visible = True
            Frmkata(3).Visible = True
            ' DataSource is cleared first because WinForms does not allow Items to be changed
            ' while a data source is bound. Each SySCon SCK value becomes one entry, and Zai.Index
            ' picks the current one, the same index J2Replace stores back.
            cmb_sck.DataSource = Nothing
            cmb_sck.Items.Clear()
            For i = 0 To SYSCON_CNT - 1
                cmb_sck.Items.Add(CStr(SySCon(i).SCK))
            Next
            cmb_sck.SelectedIndex = Zai.Index

            ' Only a positive δa(0) is shown. The call runs TxtZai's own Leave handler on box 5,
            ' as if the user had just left it.
            If Inro.δa(0) > 0 Then
                TxtZai(19).Text = Format(Inro.δa_s(0), "#0.0")
                TxtZai(5).Text = Format(Inro.δa(0), "#0.0")
                TxtZai_Leave(TxtZai(5), New System.EventArgs())
            End If
            Lbl_size(1).Visible = False
            Picture1.Visible = False
        Else
            Frmkata(1).Visible = True
            Frmkata(2).Visible = False
            Frmkata(3).Visible = False

            ' Kozo and Zai.Kata are used here as option indexes, so they are expected to be 0 or 1
            ' in this branch.
            Opt_構造(P_Size.Kozo).Checked = True
            Opt_type(Zai.Kata).Checked = True
            For i = 0 To SysGomu_cnt - 1
                cbogomu.Items.Add(SysZai_Renamed(i).yobi)
            Next
            ' Setting SelectedIndex raises cbogomu_SelectedIndexChanged, which fills TxtZai(1),
            ' and TxtZai(3) at level 2, from the catalog. The stored Zai.Ua values are written
            ' afterwards, so a positive stored value replaces the catalog one.
            cbogomu.SelectedIndex = Zai.Gomu
            ' A zero Tugite uses a pattern with no forced digit. Any other value shows two
            ' decimals, e.g. 1.5 as "1.50".
            If Zai.Tugite = 0 Then
                TxtZai(0).Text = Format$(Zai.Tugite, "######")
            Else
                TxtZai(0).Text = Format$(Zai.Tugite, "##0.00")
            End If
            If Zai.Ua(0) > 0 Then TxtZai(1).Text = Format$(Zai.Ua(0), "####0")
            If Zai.Wa(0) > 0 Then TxtZai(2).Text = Format$(Zai.Wa(0), "##0.0")
        End If

        ' The second set of inputs is shown only at LevelFlag 2 and hidden otherwise, in both
        ' layouts. cmdOK and J2Replace read those boxes under the same LevelFlag test, so hidden
        ' boxes are never validated or stored.
        If LevelFlag = 2 Then
            If P_Size.Kozo = 2 Then
                For i = 12 To 15
                    Lbl_size(i).Visible = True
                Next i
                Lbl_size(13).Visible = False
                If Inro.δa(1) > 0 Then
                    TxtZai(20).Text = Format(Inro.δa_s(1), "#0.0")
                    TxtZai(12).Text = Format(Inro.δa(1), "#0.0")
                    TxtZai_Leave(TxtZai(12), New System.EventArgs())
                End If
            Else
                TxtZai(3).Visible = True
                TxtZai(4).Visible = True
                Lbl_size(28).Visible = True
                Lbl_size(29).Visible = True
                Lbl_size(30).Visible = True
                Lbl_size(32).Visible = True
                If Zai.Ua(1) > 0 Then TxtZai(3).Text = Format$(Zai.Ua(1), "#####")
                If Zai.Wa(1) > 0 Then TxtZai(4).Text = Format$(Zai.Wa(1), "##0.0")
            End If
        Else
            If P_Size.Kozo = 2 Then
                For i = 12 To 18
                    TxtZai(i).Visible = False
                Next i
                TxtZai(20).Visible = False
                TxtZai(23).Visible = False
                TxtZai(24).Visible = False
                For i = 34 To 41
                    Lbl_size(i).Visible = False
                Next i
                Lbl_size(48).Visible = False
                Lbl_size(44).Visible = False
                Lbl_size(45).Visible = False
            Else
                TxtZai(3).Visible = False
                TxtZai(4).Visible = False
                Lbl_size(28).Visible = False
                Lbl_size(29).Visible = False
                Lbl_size(30).Visible = False
                Lbl_size(32).Visible = False
            End If
        End If
        ' The cursor is put back to the default once the form is filled.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Copies every input into P_Size, Zai and Inro and returns the largest change level seen. Size
    ''' changes assign 2 outright, while other changes only raise 0 to 1, so a later 1 never lowers
    ''' an earlier 2. Zai.Kata is copied without affecting the result.
    ''' </summary>
    Private Function J2Replace() As Short
        Dim j, i As Short
        Dim temp As Short

        temp = 0

        ' Switching between the two shapes counts as a size change even if every number stays the
        ' same.
        If Opt_ren(0).Checked = True Then
            If P_Size.Kata = 2 Then temp = 2
            P_Size.Kata = 1
        ElseIf Opt_ren(1).Checked = True Then
            If P_Size.Kata = 1 Then temp = 2
            P_Size.Kata = 2
        End If
        ' If neither structure option is checked, Kozo keeps its previous value, which is how a
        ' Kozo of 2 reaches the branch below.
        If Opt_構造(0).Checked Then
            P_Size.Kozo = 0
        ElseIf Opt_構造(1).Checked Then
            P_Size.Kozo = 1
        End If

        If Opt_type(0).Checked = True Then
            Zai.Kata = 0
        Else
            Zai.Kata = 1
        End If

        If Opt_ren(0).Checked = True Then
            If P_Size.Bi <> Val(TxtSize(0).Text) Then
                P_Size.Bi = Val(TxtSize(0).Text)
                temp = 2
            End If
            If P_Size.T3 <> Val(TxtSize(6).Text) Then
                P_Size.T3 = Val(TxtSize(6).Text)
                temp = 2
            End If
        Else
            If P_Size.Bi1 <> Val(TxtSize(0).Text) Then
                P_Size.Bi1 = Val(TxtSize(0).Text)
                temp = 2
            End If
            If P_Size.Bi2 <> Val(TxtSize(1).Text) Then
                P_Size.Bi2 = Val(TxtSize(1).Text)
                temp = 2
            End If
            If P_Size.T3 <> Val(TxtSize(7).Text) Then
                P_Size.T3 = Val(TxtSize(7).Text)
                temp = 2
            End If
            If P_Size.T4 <> Val(TxtSize(8).Text) Then
                P_Size.T4 = Val(TxtSize(8).Text)
                temp = 2
            End If
            If P_Size.T5 <> Val(TxtSize(9).Text) Then
                P_Size.T5 = Val(TxtSize(9).Text)
                temp = 2
            End If
        End If
        If P_Size.Hi <> Val(TxtSize(2).Text) Then
            P_Size.Hi = Val(TxtSize(2).Text)
            temp = 2
        End If
        If P_Size.L <> Val(TxtSize(3).Text) Then
            P_Size.L = Val(TxtSize(3).Text)
            temp = 2
        End If
        If P_Size.T1 <> Val(TxtSize(4).Text) Then
            P_Size.T1 = Val(TxtSize(4).Text)
            temp = 2
        End If
        If P_Size.T2 <> Val(TxtSize(5).Text) Then
            P_Size.T2 = Val(TxtSize(5).Text)
            temp = 2
        End If
        If P_Size.C <> Val(TxtSize(10).Text) Then
            P_Size.C = Val(TxtSize(10).Text)
            temp = 2
        End If
        If P_Size.Kozo = 2 Then
            If Inro.δa_s(0) <> Val(TxtZai(19).Text) Then
                Inro.δa_s(0) = Val(TxtZai(19).Text) : If temp = 0 Then temp = 1
            End If
            If Inro.δa(0) <> Val(TxtZai(5).Text) Then
                Inro.δa(0) = Val(TxtZai(5).Text) : If temp = 0 Then temp = 1
            End If
            ' The three θha and θva entries of column 0 are cleared on every call, whether or not
            ' the angle changed. They are then passed to Change_rad together with the radian
            ' value.
            For i = 0 To 2
                Inro.θha(i, 0) = 0
                Inro.θva(i, 0) = 0
            Next
            ' Degrees are converted to radians with π/180, so 30 becomes about 0.5236. The stored
            ' radian value is compared with the new one to detect a change.
            If Inro.θha_rad(0) <> Val(TxtZai(21).Text) * 3.14159265358979 / 180 Then
                Inro.θha_rad(0) = Val(TxtZai(21).Text) * 3.14159265358979 / 180
                If temp = 0 Then temp = 1
            End If
            Change_rad(Inro.θha_rad(0), Inro.θha(0, 0), Inro.θha(1, 0), Inro.θha(2, 0))
            If Inro.θva_rad(0) <> Val(TxtZai(22).Text) * 3.14159265358979 / 180 Then
                Inro.θva_rad(0) = Val(TxtZai(22).Text) * 3.14159265358979 / 180
                If temp = 0 Then temp = 1
            End If
            Change_rad(Inro.θva_rad(0), Inro.θva(0, 0), Inro.θva(1, 0), Inro.θva(2, 0))
            If LevelFlag = 2 Then
                If Inro.δa_s(1) <> Val(TxtZai(20).Text) Then
                    Inro.δa_s(1) = Val(TxtZai(20).Text) : If temp = 0 Then temp = 1
                End If
                If Inro.δa(1) <> Val(TxtZai(12).Text) Then
                    Inro.δa(1) = Val(TxtZai(12).Text) : If temp = 0 Then temp = 1
                End If
                ' Column 1 of θha and θva is handled the same way as column 0, from the second
                ' pair of angle boxes.
                For i = 0 To 2
                    Inro.θha(i, 1) = 0
                    Inro.θva(i, 1) = 0
                Next
                If Inro.θha_rad(1) <> Val(TxtZai(23).Text) * 3.14159265358979 / 180 Then
                    Inro.θha_rad(1) = Val(TxtZai(23).Text) * 3.14159265358979 / 180
                    If temp = 0 Then temp = 1
                End If
                Change_rad(Inro.θha_rad(1), Inro.θha(0, 1), Inro.θha(1, 1), Inro.θha(2, 1))
                If Inro.θva_rad(1) <> Val(TxtZai(24).Text) * 3.14159265358979 / 180 Then
                    Inro.θva_rad(1) = Val(TxtZai(24).Text) * 3.14159265358979 / 180
                    If temp = 0 Then temp = 1
                End If
                Change_rad(Inro.θva_rad(1), Inro.θva(0, 1), Inro.θva(1, 1), Inro.θva(2, 1))
            End If
            If cmb_sck.SelectedIndex <> Zai.Index Then
                Zai.Index = cmb_sck.SelectedIndex : If temp = 0 Then temp = 1
            End If
        Else
            If Zai.Tugite <> Val(TxtZai(0).Text) Then
                Zai.Tugite = Val(TxtZai(0).Text) : If temp = 0 Then temp = 1
            End If
            If Zai.Ua(0) <> Val(TxtZai(1).Text) Then
                Zai.Ua(0) = Val(TxtZai(1).Text) : If temp = 0 Then temp = 1
            End If
            If Zai.Wa(0) <> Val(TxtZai(2).Text) Then
                Zai.Wa(0) = Val(TxtZai(2).Text) : If temp = 0 Then temp = 1
            End If
            ' The rubber choice is stored as its combo index in Zai.Gomu, which Load uses to
            ' reselect it.
            If cbogomu.SelectedIndex <> Zai.Gomu Then
                Zai.Gomu = cbogomu.SelectedIndex : If temp = 0 Then temp = 1
            End If

            ' The second Ua and Wa are read only at LevelFlag 2. Otherwise Zai.Ua(1) and Zai.Wa(1)
            ' keep whatever they held.
            If LevelFlag = 2 Then
                If Zai.Ua(1) <> Val(TxtZai(3).Text) Then
                    Zai.Ua(1) = Val(TxtZai(3).Text) : If temp = 0 Then temp = 1
                End If
                If Zai.Wa(1) <> Val(TxtZai(4).Text) Then
                    Zai.Wa(1) = Val(TxtZai(4).Text) : If temp = 0 Then temp = 1
                End If
            End If
        End If

        J2Replace = temp
    End Function


End Class
