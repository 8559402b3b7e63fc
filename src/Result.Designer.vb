Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Result
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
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
    Public WithEvents txtva_rad As System.Windows.Forms.TextBox
    Public WithEvents txtha_rad As System.Windows.Forms.TextBox
    Public WithEvents txtv_rad As System.Windows.Forms.TextBox
    Public WithEvents txth_rad As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_0 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_1 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_4 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_7 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_10 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_13 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_2 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_3 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_5 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_11 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_6 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_8 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_14 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_9 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_15 As System.Windows.Forms.TextBox
    Public WithEvents _TxInro_12 As System.Windows.Forms.TextBox
    Public WithEvents _Label1_70 As System.Windows.Forms.Label
    Public WithEvents _Label1_69 As System.Windows.Forms.Label
    Public WithEvents _Label1_68 As System.Windows.Forms.Label
    Public WithEvents _Label1_67 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_15 As System.Windows.Forms.Label
    Public WithEvents _Label1_30 As System.Windows.Forms.Label
    Public WithEvents _Label1_40 As System.Windows.Forms.Label
    Public WithEvents _Label1_44 As System.Windows.Forms.Label
    Public WithEvents _Label1_46 As System.Windows.Forms.Label
    Friend WithEvents _Label1_8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_9 As System.Windows.Forms.Label
    Friend WithEvents _Label1_10 As System.Windows.Forms.Label
    Friend WithEvents _Label1_11 As System.Windows.Forms.Label
    Friend WithEvents _Label1_12 As System.Windows.Forms.Label
    Friend WithEvents _Label1_13 As System.Windows.Forms.Label
    Friend WithEvents _Label1_14 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_Check_0 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_Check_1 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_Check_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
End Class
