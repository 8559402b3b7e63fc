' Dialog for the tensioning conditions of a prestressing tendon. It shows the stored selection and
' values from the shared PC_def and Zai records, and keeps the derived fields in step as the user
' edits. Choosing a PC type rebuilds the diameter list. Choosing a diameter reloads PC_def through
' Define.PCData_set and fills the initial stress fields. The span, initial stress and effective
' stress fields are linked, so editing one recomputes the others. cmdOK_Click validates ranges,
' fills per-bar values left at zero, lets J3Replace copy changed inputs into PC_def and Zai, then
' calls Define.SelectMenu and closes.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility
Friend Class Join1Dlg
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs whenever a diameter is chosen, including when cboPCSyu_SelectedIndexChanged or
    ''' Join1Dlg_Load set SelectedIndex. It reloads PC_def for the type and diameter, writes the
    ''' initial stress and per-bar force, and fills the effective stress and per-bar effective force
    ''' when a span is entered.
    ''' </summary>
    Private Sub cboKei_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKei.SelectedIndexChanged

        Dim Cal As Short
        ' Mono raises this event also when the selected item is removed, with nothing selected.
        If cboKei.SelectedIndex < 0 Then Exit Sub
        ' Eta, Spea and AP are read from PC_def right after this call, so it has to come before
        ' the field updates below.
        Call Define.PCData_set((cboPcSyu.Text), CDbl(cboKei.Text))

        ''初期プレストレス力
        Me.txtSpi(0).Text = DataFcvt(PC_def.Eta * PC_def.Spea, 0, 5)

        '１本当たりの初期緊張力

        Me.txtSpi(1).Text = DataFcvt(PC_def.Eta * PC_def.Spea * PC_def.AP / 1000, 0, 5)

        ' λ is indexed by material kind: 0 when the type text contains 丸棒, otherwise 1. The other
        ' handlers use the same rule.
        If InStr(cboPcSyu.Text, "丸棒") = 0 Then Cal = 1 Else Cal = 0  ''ＰＣ厚鋼板
        ' Effective stress = initial stress × exp(−(μ·α + λ·span)) × Eta. For example, initial
        ' 1000, exponent 0.1 and Eta 0.9 give about 1000 × 0.905 × 0.9 ≈ 814. The per-bar force is
        ' that stress × AP / 1000. With a zero span these fields keep their old text.
        If Val(Me.txtLp.Text) <> 0 Then
            ''今回有効引張応力度
            Me.TxtSpe(0).Text = DataFcvt(Me.txtSpi(0).Text * Math.Exp(-(PC_def.μ * α + PC_def.λ(Cal) * Val(Me.txtLp.Text))) * PC_def.Eta, 0, 5)

            ''１本当たり有効張力
            Me.TxtSpe(1).Text = DataFcvt(CDbl(Me.TxtSpe(0).Text) * PC_def.AP / 1000, 2, 5)
        End If

    End Sub


    ''' <summary>
    ''' Enter (13) or key code 108 (Keys.Separator) moves on to the span field. Every KeyDown
    ''' handler in this form tests the same pair of codes.
    ''' </summary>
    Private Sub cboKei_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboKei.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Or KeyCode = 108 Then
            Me.txtLp.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the diameter list for the newly chosen PC type and tries to keep the diameter shown
    ''' before. FindKei holds that diameter before the list is cleared, and the position of a
    ''' matching entry becomes the new selection, falling back to the first entry. Setting
    ''' SelectedIndex fires cboKei_SelectedIndexChanged, which reloads PC_def for the new pair.
    ''' </summary>
    Private Sub cboPCSyu_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPcSyu.SelectedIndexChanged
        Dim U As Short
        Dim J As Short
        Dim ZaiKind As Short

        Dim FindKei As Double
        FindKei = Val(cboKei.Text)


        Dim FindIndex As Short

        FindIndex = 0

        ' Removing index 0 once per original item empties the list. DataSource is released before
        ' the Clear below.
        If cboKei.Items.Count > 0 Then
            For J = 0 To cboKei.Items.Count - 1
                cboKei.Items.RemoveAt(0)
            Next J
        End If

        ' Round-bar types take their diameters from the SYSKei table, so the list position equals
        ' J. When diameters are equal, the last match wins.
        If InStr(cboPcSyu.Text, "丸棒") <> 0 Then
            cboKei.DataSource = Nothing
            cboKei.Items.Clear()
            For J = 0 To SysKei_Cnt - 1
                cboKei.Items.Add(CStr(SYSKei(J)))
                If FindKei = SYSKei(J) Then FindIndex = J
            Next J
            cboKei.SelectedIndex = FindIndex
        Else

            ' Other types list the diameter of every SYS_PC_Renamed entry whose name, full-width
            ' space and Biko equal the selected text. U counts only added entries, so FindIndex is
            ' a list position. An empty type text leaves the list empty and unselected.
            If (cboPcSyu.Text <> "") Then
                U = 0
                cboKei.DataSource = Nothing
                cboKei.Items.Clear()
                For J = 0 To SYSPC_Cnt - 1
                    ' Under Option Compare Text this name comparison ignores case.
                    If (SYS_PC_Renamed(J).PCSYU & "　" & SYS_PC_Renamed(J).Biko = cboPcSyu.Text) Then
                        cboKei.Items.Add(CStr(SYS_PC_Renamed(J).Kei))
                        If FindKei = SYS_PC_Renamed(J).Kei Then FindIndex = U
                        U = U + 1
                    End If
                Next J
                cboKei.SelectedIndex = FindIndex
            End If
        End If

        ' Reruns the effective-stress formula of cboKei_SelectedIndexChanged after the new
        ' selection.
        If Val(txtLp.Text) <> 0 Then

            If InStr(cboPcSyu.Text, "丸棒") <> 0 Then _
                ZaiKind = 0 Else ZaiKind = 1

            Me.TxtSpe(0).Text = DataFcvt(Me.txtSpi(0).Text * Math.Exp(-(PC_def.μ * α + PC_def.λ(ZaiKind) * Val(txtLp.Text))) * PC_def.Eta, 0, 5)
            Me.TxtSpe(1).Text = DataFcvt((Me.TxtSpe(0).Text) * PC_def.AP / 1000, 2, 5)

        End If

    End Sub


    Private Sub cboPcSyu_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPcSyu.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Or KeyCode = 108 Then
            Me.cboKei.Focus()
        End If
    End Sub

    ''' <summary>
    ''' cmb_sck starts the Enter chain, which runs through type, diameter, span, spacing and the
    ''' stress fields to OK.
    ''' </summary>
    Private Sub cmb_sck_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmb_sck.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Or KeyCode = 108 Then
            Me.cboPcSyu.Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks each field against a range, fills per-bar values left at zero, stores the inputs and
    ''' closes. An out-of-range value jumps to MsgBoxDisp, which shows the message and leaves the
    ''' form open with nothing stored.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim MsgWork As String

        ' Allowed ranges are: span above 0 up to 1000, initial stress above 0 up to 10000, and
        ' effective stress above 0 up to 100000. Both per-bar values may be 0 up to 10000, because
        ' a zero is derived below.
        If Val(txtLp.Text) <= 0 Or Val(txtLp.Text) > 1000 Then
            MsgWork = "緊張スパンの値が正しくありません。"
            GoTo MsgBoxDisp
        ElseIf Val(txtSpi(0).Text) <= 0 Or Val(txtSpi(0).Text) > 10000 Then
            MsgWork = "初期緊張力の値が正しくありません。"
            GoTo MsgBoxDisp
        ElseIf Val(txtSpi(1).Text) < 0 Or Val(txtSpi(1).Text) > 10000 Then
            MsgWork = "１本当たり初期緊張力の値が正しくありません。"
            GoTo MsgBoxDisp
        ElseIf Val(TxtSpe(0).Text) <= 0 Or Val(TxtSpe(0).Text) > 100000 Then
            MsgWork = "使用状態の値が正しくありません。"
            GoTo MsgBoxDisp
        ElseIf Val(TxtSpe(1).Text) < 0 Or Val(TxtSpe(1).Text) > 10000 Then
            MsgWork = "１本当たり使用状態の値が正しくありません。"
            GoTo MsgBoxDisp
        End If


        ' PC_def is reloaded for the current selection so that the AP used below matches the
        ' chosen type and diameter.
        Call PCData_set((Me.cboPcSyu.Text), CDbl(Me.cboKei.Text))

        '１本当たりの導入力
        If Val(Me.txtSpi(1).Text) = 0 Then
            ' A per-bar value of 0 is derived as AP / 1000 × stress. For example, AP 100 and
            ' stress 1000 give 100.
            Me.txtSpi(1).Text = DataFcvt(PC_def.AP / 1000 * Val(Me.txtSpi(0).Text), 0, 5)
            Me.txtSpi(1).Refresh()
        End If

        '１本当たり有効張力
        If Val(Me.TxtSpe(1).Text) = 0 Then
            Me.TxtSpe(1).Text = DataFcvt(PC_def.AP / 1000 * Val(Me.TxtSpe(0).Text), 2, 5)
            Me.TxtSpe(1).Refresh()
        End If

        '必要に応じてメイカーからコピー

        PC_def.Ep = SYS_PC_Renamed(0).Ep
        ' Ep comes from the first SYS_PC_Renamed entry whatever type is selected. PCFlag(0) is set
        ' on every OK that passes validation.
        PCFlag(0) = 1


        ' J3Replace writes changed inputs into PC_def and Zai. Calcflag is reset to 0 only when
        ' something changed.
        If J3Replace() = 1 Then
            Calcflag = 0
        End If


        ' SelectMenu runs before Close, once PC_def and Zai hold the new values.
        Call Define.SelectMenu()

        Me.Close()
        Exit Sub

' Reached only through GoTo from the validation above; the success path exits before it.
MsgBoxDisp:
        MsgBox(MsgWork, MsgBoxStyle.OkOnly, "Message")
    End Sub

    ''' <summary>
    ''' Fills the steel list from SySCon and the PC type list from SYS_PC_Renamed, selects the
    ''' stored entries, then shows the stored values. The combo selections fire their change
    ''' handlers, which overwrite the stress fields. The stored nonzero values are written after
    ''' them and therefore take precedence.
    ''' </summary>
    Private Sub Join1Dlg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim j As Short
        Dim Work As String
        Dim UpPcsyu As String
        Dim WKnext As Short

        ''背景色
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(RGB(215, 235, 255)))
        ' Labels LblJ4(0) to LblJ4(19) get the same background as the form.
        For j = 0 To 19
            LblJ4(j).BackColor = System.Drawing.ColorTranslator.FromOle(CInt(RGB(215, 235, 255)))
        Next j

        ''鋼材統一品名

        Me.cmb_sck.DataSource = Nothing

        Me.cmb_sck.Items.Clear()

        For j = 0 To SYSCON_CNT - 1
            Me.cmb_sck.Items.Add(CStr(SySCon(j).SCK))
        Next j

        ' Zai.Index is used directly as the list position, so the SySCon order must match the
        ' stored index.
        Me.cmb_sck.SelectedIndex = Zai.Index

        Work = ""
        WKnext = 0
        Me.cboPcSyu.DataSource = Nothing
        Me.cboPcSyu.Items.Clear()
        ' Entries with the same name and Biko are listed once only when they are adjacent in
        ' SYS_PC_Renamed. WKnext counts listed names, so the stored PC_def type is selected by its
        ' list position.
        For j = 0 To SYSPC_Cnt - 1
            If Work <> SYS_PC_Renamed(j).PCSYU & "　" & SYS_PC_Renamed(j).Biko Then
                ''メーカー

                Me.cboPcSyu.Items.Add(SYS_PC_Renamed(j).PCSYU & "　" & SYS_PC_Renamed(j).Biko)
                Work = SYS_PC_Renamed(j).PCSYU & "　" & SYS_PC_Renamed(j).Biko


                If Work = PC_def.PCSYU & "　" & PC_def.Biko Then
                    Me.cboPcSyu.SelectedIndex = WKnext
                End If
                WKnext = WKnext + 1
            End If
        Next j
        ' Steps through the diameters until one equals PC_def.Kei, and each assignment fires
        ' cboKei_SelectedIndexChanged. Without a match, the last diameter stays selected.
        For j = 0 To cboKei.Items.Count - 1
            Me.cboKei.SelectedIndex = j
            If CDbl(Me.cboKei.Text) = PC_def.Kei Then
                Exit For
            End If
        Next j

        ''ＰＣ棒PC_defにセット
        UpPcsyu = PC_def.PCSYU & "　" & PC_def.Biko
        ' The combo handlers may have called PCData_set with other values, so PC_def is set again
        ' for the stored type and diameter.
        Call Define.PCData_set(UpPcsyu, PC_def.Kei)

        ''緊張材定着具支圧の間隔

        If Zai.B_s = 0 Then
            ' The spacing is shown multiplied by 1000. A stored 0 shows the default SysB_s
            ' instead.
            Me.TxtB_s.Text = Format(SysB_s * 1000, "####")
        Else
            Me.TxtB_s.Text = Format(Zai.B_s * 1000, "####")
        End If

        ''緊張スパン
        If PC_def.Lp > 0 Then
            ' Each stored value is shown only when nonzero. Otherwise the field keeps what the
            ' diameter handler filled in.
            Me.txtLp.Text = Format(PC_def.Lp, "#0.00")
        End If
        ''初期プレストレス力
        If PC_def.Spi <> 0 Then
            Me.txtSpi(0).Text = Format(PC_def.Spi, "####0")
        End If

        ''１本当たりの初期緊張力
        If PC_def.Spi_d <> 0 Then
            Me.txtSpi(1).Text = Format(PC_def.Spi_d, "##0.00")
        End If

        ''有効引張応力度

        If PC_def.Spe <> 0 Then
            Me.TxtSpe(0).Text = Format(PC_def.Spe, "####0")
        End If

        ''有効引張応力度／本　

        If PC_def.Spe_d <> 0 Then
            Me.TxtSpe(1).Text = Format(PC_def.Spe_d, "##0.00")
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''縦締条件画面 Join1Dlも鋼材選択に対応。

    Private Function J3Replace() As Short
        ' Compares each input with its stored value and copies any difference into Zai or PC_def.
        ' Returns 1 if anything was copied, else 0.
        Dim RecalcFlag As Short

        RecalcFlag = 0

        If (Me.cmb_sck.SelectedIndex <> Zai.Index) Then
            Zai.Index = Me.cmb_sck.SelectedIndex
            RecalcFlag = 1                 '再計算の必要がある
        End If
        ' A change of type or diameter reloads PC_def and takes the name fields from the
        ' SYS_PC_Renamed entry at PC_def.Index.
        If (PC_def.PCSYU & "　" & PC_def.Biko <> Me.cboPcSyu.Text) Or _
            (Val(Me.cboKei.Text) <> PC_def.Kei) Then
            Call PCData_set((Me.cboPcSyu.Text), CDbl(Me.cboKei.Text))
            PC_def.PCSYU = SYS_PC_Renamed(PC_def.Index).PCSYU                   ''電算型名情報
            PC_def.Biko = SYS_PC_Renamed(PC_def.Index).Biko


            PC_def.Kei = Val(Me.cboKei.Text)

            RecalcFlag = 1                 '再計算の必要がある

        End If

        ''緊張材定着具支圧の間隔
        If Val(Me.TxtB_s.Text) <> Zai.B_s * 1000 Then
            Zai.B_s = Val(Me.TxtB_s.Text) / 1000
            RecalcFlag = 1

        End If


        ''緊張スパン
        If Val(Me.txtLp.Text) <> PC_def.Lp Then
            PC_def.Lp = Val(Me.txtLp.Text)
            RecalcFlag = 1
        End If

        ''初期プレストレス力
        If Val(Me.txtSpi(0).Text) <> PC_def.Spi Then

            PC_def.Spi = Val(Me.txtSpi(0).Text)

            RecalcFlag = 1

        End If


        ''１本当たりの初期緊張力

        If Val(Me.txtSpi(1).Text) <> PC_def.Spi_d Then

            PC_def.Spi_d = Val(Me.txtSpi(1).Text)

            RecalcFlag = 1

        End If

        ''有効引張応力度
        If Val(Me.TxtSpe(0).Text) <> PC_def.Spe Then

            PC_def.Spe = Val(Me.TxtSpe(0).Text)
            RecalcFlag = 1

        End If

        ''有効引張応力度／本　

        If Val(Me.TxtSpe(1).Text) <> PC_def.Spe_d Then

            PC_def.Spe_d = Val(Me.TxtSpe(1).Text)
            RecalcFlag = 1

        End If

        J3Replace = RecalcFlag
    End Function

    ''' <summary>
    ''' Selecting all text on entry lets typing replace the old value. The other Enter handlers do
    ''' the same.
    ''' </summary>
    Private Sub TxtB_s_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtB_s.Enter
        With Me.TxtB_s
            .SelectionStart = 0

            .SelectionLength = Len(.Text)

        End With
    End Sub

    Private Sub TxtB_s_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtB_s.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Or KeyCode = 108 Then
            Me.txtSpi(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only backspace (8), digits (48–57) and the period (46) pass. Any other character becomes
    ''' Chr(0) and is marked handled, so it is dropped. The span and stress fields use the same
    ''' filter.
    ''' </summary>
    Private Sub TxtB_s_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtB_s.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Fires on every change of the span and recomputes the effective stress and per-bar force with
    ''' the formula from cboKei_SelectedIndexChanged.
    ''' </summary>
    Private Sub txtLp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLp.TextChanged
        Dim ZaiKind As Short


        If InStr(cboPcSyu.Text, "丸棒") <> 0 Then _
            ZaiKind = 0 Else ZaiKind = 1
        ' No effective stress is derived while the span or the initial stress is zero.
        If Val(txtLp.Text) <> 0 And Val(txtSpi(0).Text) <> 0 Then
            TxtSpe(0).Text = DataFcvt(txtSpi(0).Text * Math.Exp(-(PC_def.μ * α + PC_def.λ(ZaiKind) * Val(txtLp.Text))) * PC_def.Eta, 0, 5)
            TxtSpe(1).Text = DataFcvt((TxtSpe(0).Text) * PC_def.AP / 1000, 2, 5)
        End If
    End Sub

    Private Sub txtLp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLp.Enter
        With Me.txtLp

            .SelectionStart = 0

            .SelectionLength = Len(.Text)

        End With
    End Sub

    Private Sub txtLp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLp.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 13 Or KeyCode = 108 Then
            ' The text-changed handler is called directly so the derived fields are recomputed
            ' when Enter confirms the span.
            txtLp_TextChanged(txtLp, EventArgs.Empty)
            Me.TxtB_s.Focus()

        End If

    End Sub

    Private Sub txtLp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLp.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtSpe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtSpe.Enter
        Dim Index As Short = TxtSpe.GetIndex(eventSender)

        With Me.TxtSpe(Index)

            .SelectionStart = 0

            .SelectionLength = Len(.Text)

        End With
    End Sub

    ''' <summary>
    ''' Index picks the control within the TxtSpe array. Enter in the stress field goes to the
    ''' per-bar field, and from there to OK.
    ''' </summary>
    Private Sub TxtSpe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtSpe.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = TxtSpe.GetIndex(eventSender)
        If KeyCode = 13 Or KeyCode = 108 Then
            If Index = 0 Then

                Me.TxtSpe(1).Focus()
            ElseIf Index = 1 Then
                Me.cmdOk.Focus()

            End If
        End If
    End Sub

    Private Sub TxtSpe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtSpe.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim Index As Short = TxtSpe.GetIndex(eventSender)

        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Keeps the two effective fields consistent on leaving. From the stress, a per-bar value is
    ''' filled only while it is still 0. A nonzero per-bar value recomputes and overwrites the
    ''' stress as per-bar / AP × 1000, for example 100 / 100 × 1000 = 1000.
    ''' </summary>
    Private Sub TxtSpe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtSpe.Leave
        Dim Index As Short = TxtSpe.GetIndex(eventSender)

        If Index = 0 And Val(TxtSpe(1).Text) = 0 And Val(TxtSpe(0).Text) <> 0 Then
            Me.TxtSpe(1).Text = DataFcvt(PC_def.AP / 1000 * CDbl(Me.TxtSpe(0).Text), 2, 5)

            Me.TxtSpe(1).Refresh()
        ElseIf Index = 1 Then
            If Val(TxtSpe(1).Text) <> 0 Then
                Me.TxtSpe(0).Text = DataFcvt(CDbl(Me.TxtSpe(1).Text) / PC_def.AP * 1000, 0, 5)
                Me.TxtSpe(0).Refresh()
            End If
        End If

    End Sub

    Private Sub txtSpi_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpi.Enter
        Dim Index As Short = txtSpi.GetIndex(eventSender)

        With Me.txtSpi(Index)

            .SelectionStart = 0

            .SelectionLength = Len(.Text)

        End With
    End Sub

    Private Sub txtSpi_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSpi.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtSpi.GetIndex(eventSender)

        If KeyCode = 13 Or KeyCode = 108 Then
            If Index = 0 Then

                Me.txtSpi(1).Focus()
            ElseIf Index = 1 Then
                Me.TxtSpe(0).Focus()

            End If
        End If
    End Sub

    Private Sub txtSpi_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSpi.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtSpi.GetIndex(eventSender)

        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 46 Then
        Else
            KeyAscii = 0
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Pairs the initial fields the same way TxtSpe_Leave pairs the effective ones. A nonzero
    ''' per-bar value also recomputes the initial stress, then the effective stress.
    ''' </summary>
    Private Sub txtSpi_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpi.Leave
        Dim Index As Short = txtSpi.GetIndex(eventSender)
        Dim ZaiKind As Short


        If Index = 0 And Val(txtSpi(1).Text) = 0 And Val(txtSpi(0).Text) <> 0 Then
            Me.txtSpi(1).Text = DataFcvt(PC_def.AP / 1000 * Val(Me.txtSpi(0).Text), 2, 5)

            Me.txtSpi(1).Refresh()
        ElseIf Index = 1 Then
            If Val(txtSpi(1).Text) <> 0 Then
                Me.txtSpi(0).Text = DataFcvt(Val(Me.txtSpi(1).Text) / PC_def.AP * 1000, 0, 5)
                Me.txtSpi(0).Refresh()
                ' With a zero span ZaiKind stays 0, which has no effect because λ is multiplied by
                ' the span.
                If Val(txtLp.Text) <> 0 Then

                    If InStr(cboPcSyu.Text, "丸棒") <> 0 Then _
                        ZaiKind = 0 Else ZaiKind = 1

                End If
                If Val(Me.txtSpi(0).Text) <> 0 Then
                    TxtSpe(0).Text = DataFcvt(Me.txtSpi(0).Text * Math.Exp(-(PC_def.μ * α + PC_def.λ(ZaiKind) * Val(txtLp.Text))) * PC_def.Eta, 0, 5)
                    Me.TxtSpe(1).Text = DataFcvt(CDbl(Me.TxtSpe(0).Text) * PC_def.AP / 1000, 2, 5)
                End If
            End If
        End If

    End Sub

End Class
