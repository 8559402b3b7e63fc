<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Joken3Dlg
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
    Public WithEvents _chk_hv_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chk_hv_0 As System.Windows.Forms.CheckBox
    Public WithEvents _Txtliquid_5 As System.Windows.Forms.TextBox
    Public WithEvents _Txtliquid_4 As System.Windows.Forms.TextBox
    Public WithEvents _Txtliquid_3 As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_size_5 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_4 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_3 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_2 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_0 As System.Windows.Forms.Label
    Public WithEvents _Frmkata_2 As System.Windows.Forms.GroupBox
    Public WithEvents _Txtliquid_2 As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_size_1 As System.Windows.Forms.Label
    Public WithEvents _Frmkata_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _Txtliquid_1 As System.Windows.Forms.TextBox
    Public WithEvents _Txtliquid_0 As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_size_7 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_6 As System.Windows.Forms.Label
    Public WithEvents _Frmkata_0 As System.Windows.Forms.GroupBox
    Public WithEvents Frmkata As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Lbl_size As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Txtliquid As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents chk_hv As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._Frmkata_2 = New System.Windows.Forms.GroupBox()
		Me._chk_hv_1 = New System.Windows.Forms.CheckBox()
		Me._chk_hv_0 = New System.Windows.Forms.CheckBox()
		Me._Txtliquid_5 = New System.Windows.Forms.TextBox()
		Me._Txtliquid_4 = New System.Windows.Forms.TextBox()
		Me._Txtliquid_3 = New System.Windows.Forms.TextBox()
		Me._Lbl_size_5 = New System.Windows.Forms.Label()
		Me._Lbl_size_4 = New System.Windows.Forms.Label()
		Me._Lbl_size_3 = New System.Windows.Forms.Label()
		Me._Lbl_size_2 = New System.Windows.Forms.Label()
		Me._Lbl_size_0 = New System.Windows.Forms.Label()
		Me._Frmkata_1 = New System.Windows.Forms.GroupBox()
		Me._Txtliquid_2 = New System.Windows.Forms.TextBox()
		Me._Lbl_size_1 = New System.Windows.Forms.Label()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me._Frmkata_0 = New System.Windows.Forms.GroupBox()
		Me._Txtliquid_1 = New System.Windows.Forms.TextBox()
		Me._Txtliquid_0 = New System.Windows.Forms.TextBox()
		Me._Lbl_size_7 = New System.Windows.Forms.Label()
		Me._Lbl_size_6 = New System.Windows.Forms.Label()
		Me.Frmkata = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(components)
		Me.Lbl_size = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Txtliquid = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.chk_hv = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me._Frmkata_2.SuspendLayout()
		Me._Frmkata_1.SuspendLayout()
		Me._Frmkata_0.SuspendLayout()
		CType(Me.Frmkata, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Txtliquid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_hv, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_Frmkata_2
		'
		Me._Frmkata_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_2.Controls.Add(Me._chk_hv_1)
		Me._Frmkata_2.Controls.Add(Me._chk_hv_0)
		Me._Frmkata_2.Controls.Add(Me._Txtliquid_5)
		Me._Frmkata_2.Controls.Add(Me._Txtliquid_4)
		Me._Frmkata_2.Controls.Add(Me._Txtliquid_3)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_5)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_4)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_3)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_2)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_0)
		Me._Frmkata_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_2, CType(2, Short))
		Me._Frmkata_2.Location = New System.Drawing.Point(5, 185)
		Me._Frmkata_2.Name = "_Frmkata_2"
		Me._Frmkata_2.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_2.Size = New System.Drawing.Size(421, 136)
		Me._Frmkata_2.TabIndex = 15
		Me._Frmkata_2.TabStop = False
		Me._Frmkata_2.Text = "＜流動化情報＞  単位：m"
		'
		'_chk_hv_1
		'
		Me._chk_hv_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chk_hv_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_hv_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_hv.SetIndex(Me._chk_hv_1, CType(1, Short))
		Me._chk_hv_1.Location = New System.Drawing.Point(250, 20)
		Me._chk_hv_1.Name = "_chk_hv_1"
		Me._chk_hv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_hv_1.Size = New System.Drawing.Size(61, 25)
		Me._chk_hv_1.TabIndex = 4
		Me._chk_hv_1.Text = "直角"
		Me._chk_hv_1.UseVisualStyleBackColor = False
		'
		'_chk_hv_0
		'
		Me._chk_hv_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chk_hv_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_hv_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_hv.SetIndex(Me._chk_hv_0, CType(0, Short))
		Me._chk_hv_0.Location = New System.Drawing.Point(160, 20)
		Me._chk_hv_0.Name = "_chk_hv_0"
		Me._chk_hv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_hv_0.Size = New System.Drawing.Size(61, 25)
		Me._chk_hv_0.TabIndex = 3
		Me._chk_hv_0.Text = "平行"
		Me._chk_hv_0.UseVisualStyleBackColor = False
		'
		'_Txtliquid_5
		'
		Me._Txtliquid_5.AcceptsReturn = True
		Me._Txtliquid_5.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_5, CType(5, Short))
		Me._Txtliquid_5.Location = New System.Drawing.Point(168, 105)
		Me._Txtliquid_5.MaxLength = 6
		Me._Txtliquid_5.Name = "_Txtliquid_5"
		Me._Txtliquid_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_5.Size = New System.Drawing.Size(57, 22)
		Me._Txtliquid_5.TabIndex = 7
		'
		'_Txtliquid_4
		'
		Me._Txtliquid_4.AcceptsReturn = True
		Me._Txtliquid_4.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_4, CType(4, Short))
		Me._Txtliquid_4.Location = New System.Drawing.Point(168, 80)
		Me._Txtliquid_4.MaxLength = 7
		Me._Txtliquid_4.Name = "_Txtliquid_4"
		Me._Txtliquid_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_4.Size = New System.Drawing.Size(62, 22)
		Me._Txtliquid_4.TabIndex = 6
		'
		'_Txtliquid_3
		'
		Me._Txtliquid_3.AcceptsReturn = True
		Me._Txtliquid_3.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_3, CType(3, Short))
		Me._Txtliquid_3.Location = New System.Drawing.Point(168, 55)
		Me._Txtliquid_3.MaxLength = 7
		Me._Txtliquid_3.Name = "_Txtliquid_3"
		Me._Txtliquid_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_3.Size = New System.Drawing.Size(62, 22)
		Me._Txtliquid_3.TabIndex = 5
		'
		'_Lbl_size_5
		'
		Me._Lbl_size_5.AutoSize = True
		Me._Lbl_size_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_5, CType(5, Short))
		Me._Lbl_size_5.Location = New System.Drawing.Point(20, 30)
		Me._Lbl_size_5.Name = "_Lbl_size_5"
		Me._Lbl_size_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_5.Size = New System.Drawing.Size(103, 15)
		Me._Lbl_size_5.TabIndex = 20
		Me._Lbl_size_5.Text = "流動化の方向"
		'
		'_Lbl_size_4
		'
		Me._Lbl_size_4.AutoSize = True
		Me._Lbl_size_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_4, CType(4, Short))
		Me._Lbl_size_4.Location = New System.Drawing.Point(228, 110)
		Me._Lbl_size_4.Name = "_Lbl_size_4"
		Me._Lbl_size_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_4.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_4.TabIndex = 19
		Me._Lbl_size_4.Text = "％"
		'
		'_Lbl_size_3
		'
		Me._Lbl_size_3.AutoSize = True
		Me._Lbl_size_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_3, CType(3, Short))
		Me._Lbl_size_3.Location = New System.Drawing.Point(20, 110)
		Me._Lbl_size_3.Name = "_Lbl_size_3"
		Me._Lbl_size_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_3.Size = New System.Drawing.Size(151, 15)
		Me._Lbl_size_3.TabIndex = 18
		Me._Lbl_size_3.Text = "地表面勾配（盛土）"
		'
		'_Lbl_size_2
		'
		Me._Lbl_size_2.AutoSize = True
		Me._Lbl_size_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_2, CType(2, Short))
		Me._Lbl_size_2.Location = New System.Drawing.Point(20, 85)
		Me._Lbl_size_2.Name = "_Lbl_size_2"
		Me._Lbl_size_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_2.Size = New System.Drawing.Size(151, 15)
		Me._Lbl_size_2.TabIndex = 17
		Me._Lbl_size_2.Text = "設置位置　護岸より"
		'
		'_Lbl_size_0
		'
		Me._Lbl_size_0.AutoSize = True
		Me._Lbl_size_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_0, CType(0, Short))
		Me._Lbl_size_0.Location = New System.Drawing.Point(20, 60)
		Me._Lbl_size_0.Name = "_Lbl_size_0"
		Me._Lbl_size_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_0.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_0.TabIndex = 16
		Me._Lbl_size_0.Text = "設置延長"
		'
		'_Frmkata_1
		'
		Me._Frmkata_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_1.Controls.Add(Me._Txtliquid_2)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_1)
		Me._Frmkata_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_1, CType(1, Short))
		Me._Frmkata_1.Location = New System.Drawing.Point(5, 115)
		Me._Frmkata_1.Name = "_Frmkata_1"
		Me._Frmkata_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_1.Size = New System.Drawing.Size(421, 61)
		Me._Frmkata_1.TabIndex = 13
		Me._Frmkata_1.TabStop = False
		Me._Frmkata_1.Text = "＜特殊人孔との取り付け部情報＞  単位：m"
		'
		'_Txtliquid_2
		'
		Me._Txtliquid_2.AcceptsReturn = True
		Me._Txtliquid_2.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_2, CType(2, Short))
		Me._Txtliquid_2.Location = New System.Drawing.Point(160, 25)
		Me._Txtliquid_2.MaxLength = 6
		Me._Txtliquid_2.Name = "_Txtliquid_2"
		Me._Txtliquid_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_2.Size = New System.Drawing.Size(57, 22)
		Me._Txtliquid_2.TabIndex = 2
		'
		'_Lbl_size_1
		'
		Me._Lbl_size_1.AutoSize = True
		Me._Lbl_size_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_1, CType(1, Short))
		Me._Lbl_size_1.Location = New System.Drawing.Point(20, 30)
		Me._Lbl_size_1.Name = "_Lbl_size_1"
		Me._Lbl_size_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_1.Size = New System.Drawing.Size(135, 15)
		Me._Lbl_size_1.TabIndex = 14
		Me._Lbl_size_1.Text = "マンホールの深さ"
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(240, 335)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(81, 23)
		Me.cmdOK.TabIndex = 8
		Me.cmdOK.Text = "設定"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(340, 335)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
		Me.cmdCancel.TabIndex = 9
		Me.cmdCancel.Text = "閉じる"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'_Frmkata_0
		'
		Me._Frmkata_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_0.Controls.Add(Me._Txtliquid_1)
		Me._Frmkata_0.Controls.Add(Me._Txtliquid_0)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_7)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_6)
		Me._Frmkata_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_0, CType(0, Short))
		Me._Frmkata_0.Location = New System.Drawing.Point(5, 5)
		Me._Frmkata_0.Name = "_Frmkata_0"
		Me._Frmkata_0.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_0.Size = New System.Drawing.Size(421, 101)
		Me._Frmkata_0.TabIndex = 10
		Me._Frmkata_0.TabStop = False
		Me._Frmkata_0.Text = "＜液状化後の沈下に対する検討＞  単位：m"
		'
		'_Txtliquid_1
		'
		Me._Txtliquid_1.AcceptsReturn = True
		Me._Txtliquid_1.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_1, CType(1, Short))
		Me._Txtliquid_1.Location = New System.Drawing.Point(342, 65)
		Me._Txtliquid_1.MaxLength = 7
		Me._Txtliquid_1.Name = "_Txtliquid_1"
		Me._Txtliquid_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_1.Size = New System.Drawing.Size(62, 22)
		Me._Txtliquid_1.TabIndex = 1
		'
		'_Txtliquid_0
		'
		Me._Txtliquid_0.AcceptsReturn = True
		Me._Txtliquid_0.BackColor = System.Drawing.SystemColors.Window
		Me._Txtliquid_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txtliquid_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtliquid.SetIndex(Me._Txtliquid_0, CType(0, Short))
		Me._Txtliquid_0.Location = New System.Drawing.Point(342, 33)
		Me._Txtliquid_0.MaxLength = 7
		Me._Txtliquid_0.Name = "_Txtliquid_0"
		Me._Txtliquid_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txtliquid_0.Size = New System.Drawing.Size(62, 22)
		Me._Txtliquid_0.TabIndex = 0
		'
		'_Lbl_size_7
		'
		Me._Lbl_size_7.AutoSize = True
		Me._Lbl_size_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_7, CType(7, Short))
		Me._Lbl_size_7.Location = New System.Drawing.Point(20, 68)
		Me._Lbl_size_7.Name = "_Lbl_size_7"
		Me._Lbl_size_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_7.Size = New System.Drawing.Size(279, 15)
		Me._Lbl_size_7.TabIndex = 12
		Me._Lbl_size_7.Text = "＜ケース２＞落差状に沈下するスパン"
		'
		'_Lbl_size_6
		'
		Me._Lbl_size_6.AutoSize = True
		Me._Lbl_size_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_6, CType(6, Short))
		Me._Lbl_size_6.Location = New System.Drawing.Point(20, 38)
		Me._Lbl_size_6.Name = "_Lbl_size_6"
		Me._Lbl_size_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_6.Size = New System.Drawing.Size(295, 15)
		Me._Lbl_size_6.TabIndex = 11
		Me._Lbl_size_6.Text = "＜ケース１＞放物線状に沈下するスパン"
		'
		'Joken3Dlg
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(437, 369)
		Me.ControlBox = False
		Me.Controls.Add(Me._Frmkata_2)
		Me.Controls.Add(Me._Frmkata_1)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me._Frmkata_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(4, 99)
		Me.Name = "Joken3Dlg"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "特殊条件"
		Me._Frmkata_2.ResumeLayout(False)
		Me._Frmkata_2.PerformLayout()
		Me._Frmkata_1.ResumeLayout(False)
		Me._Frmkata_1.PerformLayout()
		Me._Frmkata_0.ResumeLayout(False)
		Me._Frmkata_0.PerformLayout()
		CType(Me.Frmkata, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Txtliquid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_hv, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
