Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Joken2Dlg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmb_sck As System.Windows.Forms.ComboBox
    Public WithEvents _LblJ4_19 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_20 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_21 As System.Windows.Forms.Label
    Public WithEvents _Frmkata_3 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_構造_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_構造_0 As System.Windows.Forms.RadioButton
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents _TxtSize_0 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_2 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_4 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_5 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_6 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_10 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_3 As System.Windows.Forms.TextBox
    Public WithEvents _Opt_ren_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_ren_1 As System.Windows.Forms.RadioButton
    Public WithEvents _TxtSize_1 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_7 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_8 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSize_9 As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_size_1 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_9 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_12 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_4 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_5 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_8 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_10 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_6 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_0 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_20 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_21 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_23 As System.Windows.Forms.Label
    Public WithEvents _Frmkata_0 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents _TxtZai_20 As System.Windows.Forms.TextBox

End Class
