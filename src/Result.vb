' Shows the check results for one level in one of two layouts chosen by P_Size.Kozo. Kozo = 2
' shows gap amounts and gap angles beside their allowables; any other value shows friction, joint
' and displacement results, plus a pull-out check when LiquidFlag is 1. Result_Load paints the
' form, shows the two level buttons only when LevelFlag is not 1, calls Resultdisp(0), and then
' sizes the form and switches its frames. Cmd_mnue buttons 1 and 2 redraw the same controls for
' level index 0 or 1, and button 0 closes the form and calls SelectMenu. A value drawn in
' QBColor(12) is flagged and one in QBColor(0) is not.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Result
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
	Public WithEvents LblPe As System.Windows.Forms.Label
	Public WithEvents Cmd_mnue As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Frame1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Lbl_Check As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents TxInro As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtPa As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtWa As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region

    ''' <summary>
    ''' Fills the controls from the shared result arrays (Inro, Jisin_Renamed, Zai) at index level,
    ''' which is 0 or 1 as passed by Result_Load and Cmd_mnue_Click. It only writes text, colours
    ''' and visibility, so calling it again for another level overwrites everything it set before.
    ''' </summary>
    Sub Resultdisp(ByRef level As Short)
        ' In the long-lining layout the pull-out controls are hidden here, and Result_Load also
        ' hides Frame4 afterwards for the same layout.
        If P_Size.Kozo = 2 Then '長尺ライニングの場合の出力
            Frame4.Visible = False
            Label1(41).Visible = False
            Label1(42).Visible = False
            Label1(43).Visible = False
            Label1(45).Visible = False
            Txtsmax.Visible = False
            Txtsmaxa.Visible = False
            Lbl_Check(10).Visible = False

            ''間隙量
            Me.TxInro(0).Text = Format(Inro.δh(level), "0.00")
            Me.TxInro(1).Text = Format(Inro.δa_s(level), "0.00")
            ' Here red means the computed value is greater than the allowable δa_s. An equal value
            ' stays black, so the check is strictly greater than.
            If Inro.δh(level) > Inro.δa_s(level) Then
                Me.TxInro(0).ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxInro(0).ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            Me.TxInro(2).Text = Format(Inro.δv(level), "0.00")
            Me.TxInro(3).Text = Format(Inro.δa_s(level), "0.00")
            If Inro.δv(level) > Inro.δa_s(level) Then
                Me.TxInro(2).ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxInro(2).ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            ''間隙角
            Me.txth_rad.Text = Format(Inro.θh_rad(level) * 180.0# / 3.14159265358979, "#0.00000")
            Me.txtha_rad.Text = Format(Inro.θha_rad(level) * 180.0# / 3.14159265358979, "#0.00000")
            If Inro.θh_rad(level) > Inro.θha_rad(level) Then
                Me.txth_rad.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.txth_rad.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            Me.txtv_rad.Text = Format(Inro.θv_rad(level) * 180.0# / 3.14159265358979, "#0.00000")
            Me.txtva_rad.Text = Format(Inro.θva_rad(level) * 180.0# / 3.14159265358979, "#0.00000")
            If Inro.θv_rad(level) > Inro.θva_rad(level) Then
                Me.txtv_rad.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.txtv_rad.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
        Else    '短尺ライニング
            ''クラッチの摩擦力 P_d[i]の出力

            Me.TxtP_d.Text = Format(Jisin_Renamed(level).P_d(0), "##0.000")
            Me.txtPe.Text = Format(Jisin_Renamed(level).Pe, "##0.000")

            ' This flag is shown the other way round from the others. N_out = 1 gives "≧" with
            ' black text saying the joint separates, and any other value gives "＜" with red text
            ' saying it does not.
            If Jisin_Renamed(level).N_out = 1 Then

                Me.Lbl_Check(0).Text = "≧"
                Me.LblPe.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
                Me.LblPe.Text = "よって､目地は離間すると見なす"

            Else
                Me.Lbl_Check(0).Text = "＜"
                Me.LblPe.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
                Me.LblPe.Text = "よって､目地は離間しないと見なす"
            End If


            Me.TxtTn.Text = Format(Jisin_Renamed(level).Tn, "##0.000")
            ' The same Pa value is written to all three txtPa boxes, so each comparison row shows
            ' one common allowable.
            Me.txtPa(0).Text = Format(Jisin_Renamed(level).Pa, "##0.000")
            Me.txtPa(1).Text = Format(Jisin_Renamed(level).Pa, "##0.000")
            Me.txtPa(2).Text = Format(Jisin_Renamed(level).Pa, "##0.000")

            ' Unlike the gap checks, the colour here comes from the precomputed PC_Out flag rather
            ' than from comparing Tn with Pa on the form.
            If Jisin_Renamed(level).PC_Out = 1 Then
                Me.TxtTn.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtTn.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If

            ' W is scaled by 1000 for display, while Wa is shown unscaled. For example, W = 0.0025
            ' shows as "2.500" beside a Wa of, say, "3.0". Wbh and Wbv below use the same ×1000
            ' scaling.
            Me.TxtW.Text = Format(Jisin_Renamed(level).W * 1000, "##0.000")
            Me.txtWa(0).Text = Format(Zai.Wa(level), "##0.0")
            Me.txtWa(1).Text = Format(Zai.Wa(level), "##0.0")
            Me.txtWa(2).Text = Format(Zai.Wa(level), "##0.0")

            If Jisin_Renamed(level).W_Out = 1 Then
                Me.TxtW.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtW.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If

            Me.TxtTbh.Text = Format(Jisin_Renamed(level).Tbh, "##0.000")
            If Jisin_Renamed(level).PCh_Out = 1 Then
                Me.TxtTbh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtTbh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            Me.TxtTbv.Text = Format(Jisin_Renamed(level).Tbv, "##0.000")
            If Jisin_Renamed(level).PCv_Out = 1 Then
                Me.TxtTbv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtTbv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If

            Me.TxtWbh.Text = Format(Jisin_Renamed(level).Wbh * 1000, "##0.000")
            If Jisin_Renamed(level).Wh_Out = 1 Then
                Me.TxtWbh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtWbh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            Me.TxtWbv.Text = Format(Jisin_Renamed(level).Wbv * 1000, "##0.000")
            If Jisin_Renamed(level).Wv_Out = 1 Then
                Me.TxtWbv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtWbv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If


            ' The "#####0" format rounds to a whole number. For example, U = 0.0123 becomes 12.3,
            ' which shows as "12".
            Me.TxtU.Text = Format(Jisin_Renamed(level).U * 1000, "#####0")
            Me.txtUa.Text = Format(Zai.Ua(level), "#####0")
            If Jisin_Renamed(level).U_Out = 1 Then
                Me.TxtU.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtU.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If

            ' Index 0 of T, T_a and UT_Out is used for the TxtTh row and index 1 for the TxtTv
            ' row.
            Me.TxtTh.Text = Format(Jisin_Renamed(level).T(0), "0.00000")
            Me.txtTha.Text = Format(Jisin_Renamed(level).T_a(0), "0.00000")
            If Jisin_Renamed(level).UT_Out(0) = 1 Then
                Me.TxtTh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtTh.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If
            Me.TxtTv.Text = Format(Jisin_Renamed(level).T(1), "0.00000")
            Me.txtTva.Text = Format(Jisin_Renamed(level).T_a(1), "0.00000")
            If Jisin_Renamed(level).UT_Out(1) = 1 Then
                Me.TxtTv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
            Else
                Me.TxtTv.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
            End If

            '液状化の検討　液状化の可能性があると入力された場合
            If LiquidFlag = 1 Then
                ' This branch runs only when liquefaction was entered as possible. If liquid_h is
                ' 0, Label1(41) is reused to show a plain "no liquefaction" message and the
                ' pull-out value controls stay hidden.
                If Jisin_Renamed(level).liquid_h = 0 Then
                    '液状化の可能性がない場合
                    Label1(41).Visible = True
                    Label1(41).Text = "液状化しない"
                    Me.Frame4.Enabled = True
                    Label1(42).Visible = False
                    Label1(43).Visible = False
                    Label1(45).Visible = False
                    Txtsmax.Visible = False
                    Txtsmaxa.Visible = False
                    Lbl_Check(10).Visible = False

                Else
                    '液状化の可能性がある場合
                    If Liquidlist(0) = 1 Then
                        Txtsmax.Text = Format(Jisin_Renamed(level).δsmax(0), "##0.000")
                        Txtsmaxa.Text = Format(Jisin_Renamed(level).δsmaxa(0), "##0.000")
                        If Jisin_Renamed(level).smax_Out(0) = 1 Then
                            Me.Txtsmax.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
                        Else
                            Me.Txtsmax.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
                        End If
                    Else
                        Txtsmax.Text = Format(Jisin_Renamed(level).δsmax(1), "##0.000")
                        Txtsmaxa.Text = Format(Jisin_Renamed(level).δsmaxa(1), "##0.000")
                        If Jisin_Renamed(level).smax_Out(1) = 1 Then
                            Me.Txtsmax.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
                        Else
                            Me.Txtsmax.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
                        End If
                    End If

                    ' Label1(41) is the same label used for the "no liquefaction" message above,
                    ' so its text is reset here every time the pull-out values are shown.
                    Label1(41).Visible = True
                    Label1(41).Text = "抜出し量"
                    Label1(42).Visible = True
                    Label1(43).Visible = True
                    Me.Frame4.Enabled = True
                    Label1(45).Visible = True
                    Txtsmax.Visible = True
                    Txtsmaxa.Visible = True
                    Lbl_Check(10).Visible = True

                End If

            Else
                '液状化を考慮しない場合
                Me.Frame4.Enabled = False
                ' With LiquidFlag not 1, Frame4 is disabled and its result controls hidden.
                ' Result_Load still leaves Frame4 visible in this layout, so the frame shows up
                ' empty.
                Label1(41).Visible = False
                Label1(42).Visible = False
                Label1(43).Visible = False
                Label1(45).Visible = False
                Txtsmax.Visible = False
                Txtsmaxa.Visible = False
                Lbl_Check(10).Visible = False
            End If

        End If

    End Sub

    Private Sub Cmd_mnue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_mnue.Click
        ' GetIndex turns the clicked button into its index within the Cmd_mnue control array, so
        ' one handler serves all three buttons.
        Dim Index As Short = Cmd_mnue.GetIndex(eventSender)
        Dim fc As Short
        Select Case Index
            Case 0
                ' The form is closed before SelectMenu is called, so the menu routine runs after
                ' this form has begun closing.
                Me.Close()
                Call SelectMenu()

            Case 1
                Me.Text = "レベル１での検討結果"
                ' The button index minus 1 gives the level index: button 1 passes 0 and button 2
                ' passes 1. The form caption is set to match before the redraw.
                fc = Index - 1
                Call Resultdisp(fc)
            Case 2
                Me.Text = "レベル２での検討結果"
                fc = Index - 1
                Call Resultdisp(fc)

        End Select

    End Sub


    Private Sub Result_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim fc As Short
        Me.Text = "レベル１での検討結果"
        ' Every container and label gets the same RGB(215, 235, 255) background.
        ' ColorTranslator.FromOle converts the OLE colour value from RGB into a .NET Color.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        For i = 0 To 1
            Me.Frame1(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next i
        Me.Frame2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Me.Frame3.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Me.Frame4.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        ' These loops address Label1 indices 0 to 70 and Lbl_Check indices 0 to 14 directly, so
        ' each of those indices is expected to exist in the control arrays.
        For i = 0 To 70
            Me.Label1(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next i
        For i = 0 To 14
            Me.Lbl_Check(i).BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Next i

        Me.LblPe.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))

        ' With LevelFlag = 1 only one level exists, so the buttons that switch between levels are
        ' hidden and the form stays on level index 0.
        If LevelFlag = 1 Then
            '検討レベルが１の場合
            Me.Cmd_mnue(1).Visible = False
            Me.Cmd_mnue(2).Visible = False
        Else
            '検討レベルが２の場合
            Me.Cmd_mnue(1).Visible = True
            Me.Cmd_mnue(2).Visible = True
        End If
        ' The first display always shows level index 0, matching the caption set at the top of
        ' this handler.
        fc = 0
        Call Resultdisp(fc)

        ' The size and frame layout are set after Resultdisp has filled the controls. Kozo = 2
        ' shrinks the form, shows only Frame1(1) and moves it up to 555 twips. For example, at 15
        ' twips per pixel, 7155 twips becomes 477 pixels wide.
        If P_Size.Kozo = 2 Then

            Me.Width = VB6.TwipsToPixelsX(7155)
            Me.Height = VB6.TwipsToPixelsY(5500)
            Me.Frame1(0).Visible = False
            Me.Frame1(1).Visible = True
            Me.Frame1(1).Top = VB6.TwipsToPixelsY(555)
            Me.Frame2.Visible = False
            Me.Frame3.Visible = False
            Me.Frame4.Visible = False
        Else
            Me.Width = VB6.TwipsToPixelsX(11700)
            Me.Height = VB6.TwipsToPixelsY(7200)
            Me.Frame1(0).Visible = True
            Me.Frame1(1).Visible = False
            Me.Frame2.Visible = True
            Me.Frame3.Visible = True
            Me.Frame4.Visible = True


        End If

        ' Sets the mouse cursor back to the default once the form has been filled and laid out.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
