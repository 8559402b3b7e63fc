<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class 土質柱状図
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _txtNo_19 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_18 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_17 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_16 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_15 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_14 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_13 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_12 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_11 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_10 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_9 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_8 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_7 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNo_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_5 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_7 As System.Windows.Forms.TextBox
	Public WithEvents _txtN値_8 As System.Windows.Forms.TextBox
#End Region
	Private 層No As Short
End Class
