<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class joken1DLg
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームが Dispose をオーバーライドしてコンポーネントのリストをクリーンアップします。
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

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。

	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _TxtEarth_5 As System.Windows.Forms.TextBox
	Public WithEvents _TxtEarth_6 As System.Windows.Forms.TextBox
	Public WithEvents _Label1_10 As System.Windows.Forms.Label
	Public WithEvents _Label1_11 As System.Windows.Forms.Label
	Public WithEvents _Label1_12 As System.Windows.Forms.Label
	Public WithEvents _Label1_13 As System.Windows.Forms.Label
	Public WithEvents frmSv_1 As System.Windows.Forms.GroupBox
	Public WithEvents _Opt_Sv_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Opt_Sv_1 As System.Windows.Forms.RadioButton
	Public WithEvents _frmSv_0 As System.Windows.Forms.GroupBox
	Public WithEvents _TxtEarth_4 As System.Windows.Forms.TextBox
	Public WithEvents _TxtEarth_3 As System.Windows.Forms.TextBox
	Public WithEvents _TxtEarth_2 As System.Windows.Forms.TextBox
	Public WithEvents _optW_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optW_1 As System.Windows.Forms.RadioButton
	Public WithEvents pic_W As System.Windows.Forms.Panel
	Public WithEvents _TxtEarth_1 As System.Windows.Forms.TextBox
	Public WithEvents cbotiki As System.Windows.Forms.ComboBox
	Public WithEvents _TxtEarth_0 As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Opt_Sv As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents TxtEarth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents frmSv As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents optW As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Friend WithEvents cboTs As System.Windows.Forms.ComboBox
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._frmSv_0 = New System.Windows.Forms.GroupBox
        Me.frmSv_1 = New System.Windows.Forms.GroupBox
        Me._TxtEarth_5 = New System.Windows.Forms.TextBox
        Me._TxtEarth_6 = New System.Windows.Forms.TextBox
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Label1_11 = New System.Windows.Forms.Label
        Me._Label1_12 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me._Opt_Sv_0 = New System.Windows.Forms.RadioButton
        Me._Opt_Sv_1 = New System.Windows.Forms.RadioButton
        Me._TxtEarth_4 = New System.Windows.Forms.TextBox
        Me._TxtEarth_3 = New System.Windows.Forms.TextBox
        Me._TxtEarth_2 = New System.Windows.Forms.TextBox
        Me.pic_W = New System.Windows.Forms.Panel
        Me._optW_0 = New System.Windows.Forms.RadioButton
        Me._optW_1 = New System.Windows.Forms.RadioButton
        Me._TxtEarth_1 = New System.Windows.Forms.TextBox
        Me.cbotiki = New System.Windows.Forms.ComboBox
        Me._TxtEarth_0 = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Opt_Sv = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.TxtEarth = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.frmSv = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.optW = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.cboTs = New System.Windows.Forms.ComboBox
        Me._frmSv_0.SuspendLayout()
        Me.frmSv_1.SuspendLayout()
        Me.pic_W.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_Sv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEarth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmSv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_frmSv_0
        '
        Me._frmSv_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSv_0.Controls.Add(Me.frmSv_1)
        Me._frmSv_0.Controls.Add(Me._Opt_Sv_0)
        Me._frmSv_0.Controls.Add(Me._Opt_Sv_1)
        Me._frmSv_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._frmSv_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSv.SetIndex(Me._frmSv_0, CType(0, Short))
        Me._frmSv_0.Location = New System.Drawing.Point(8, 136)
        Me._frmSv_0.Name = "_frmSv_0"
        Me._frmSv_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSv_0.Size = New System.Drawing.Size(424, 140)
        Me._frmSv_0.TabIndex = 21
        Me._frmSv_0.TabStop = False
        Me._frmSv_0.Text = "設計応答速度Sv"
        '
        'frmSv_1
        '
        Me.frmSv_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frmSv_1.Controls.Add(Me._TxtEarth_5)
        Me.frmSv_1.Controls.Add(Me._TxtEarth_6)
        Me.frmSv_1.Controls.Add(Me._Label1_10)
        Me.frmSv_1.Controls.Add(Me._Label1_11)
        Me.frmSv_1.Controls.Add(Me._Label1_12)
        Me.frmSv_1.Controls.Add(Me._Label1_13)
        Me.frmSv_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSv_1.Location = New System.Drawing.Point(10, 48)
        Me.frmSv_1.Name = "frmSv_1"
        Me.frmSv_1.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSv_1.Size = New System.Drawing.Size(401, 81)
        Me.frmSv_1.TabIndex = 24
        Me.frmSv_1.TabStop = False
        '
        '_TxtEarth_5
        '
        Me._TxtEarth_5.AcceptsReturn = True
        Me._TxtEarth_5.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_5, CType(5, Short))
        Me._TxtEarth_5.Location = New System.Drawing.Point(272, 16)
        Me._TxtEarth_5.MaxLength = 5
        Me._TxtEarth_5.Name = "_TxtEarth_5"
        Me._TxtEarth_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_5.Size = New System.Drawing.Size(48, 22)
        Me._TxtEarth_5.TabIndex = 11
        '
        '_TxtEarth_6
        '
        Me._TxtEarth_6.AcceptsReturn = True
        Me._TxtEarth_6.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_6, CType(6, Short))
        Me._TxtEarth_6.Location = New System.Drawing.Point(272, 49)
        Me._TxtEarth_6.MaxLength = 5
        Me._TxtEarth_6.Name = "_TxtEarth_6"
        Me._TxtEarth_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_6.Size = New System.Drawing.Size(48, 22)
        Me._TxtEarth_6.TabIndex = 12
        '
        '_Label1_10
        '
        Me._Label1_10.AutoSize = True
        Me._Label1_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(8, 17)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(255, 15)
        Me._Label1_10.TabIndex = 30
        Me._Label1_10.Text = "設計応答速度Sv(レベル1地震動時)"
        '
        '_Label1_11
        '
        Me._Label1_11.AutoSize = True
        Me._Label1_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_11, CType(11, Short))
        Me._Label1_11.Location = New System.Drawing.Point(328, 25)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(31, 15)
        Me._Label1_11.TabIndex = 29
        Me._Label1_11.Text = "m/s"
        '
        '_Label1_12
        '
        Me._Label1_12.AutoSize = True
        Me._Label1_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(8, 49)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(255, 15)
        Me._Label1_12.TabIndex = 28
        Me._Label1_12.Text = "設計応答速度Sv(レベル2地震動時)"
        '
        '_Label1_13
        '
        Me._Label1_13.AutoSize = True
        Me._Label1_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_13, CType(13, Short))
        Me._Label1_13.Location = New System.Drawing.Point(328, 58)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(31, 15)
        Me._Label1_13.TabIndex = 27
        Me._Label1_13.Text = "m/s"
        '
        '_Opt_Sv_0
        '
        Me._Opt_Sv_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_Sv_0.Checked = True
        Me._Opt_Sv_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_Sv_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_Sv_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_Sv.SetIndex(Me._Opt_Sv_0, CType(0, Short))
        Me._Opt_Sv_0.Location = New System.Drawing.Point(40, 24)
        Me._Opt_Sv_0.Name = "_Opt_Sv_0"
        Me._Opt_Sv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_Sv_0.Size = New System.Drawing.Size(193, 21)
        Me._Opt_Sv_0.TabIndex = 9
        Me._Opt_Sv_0.TabStop = True
        Me._Opt_Sv_0.Text = "グラフより算出"
        Me._Opt_Sv_0.UseVisualStyleBackColor = False
        '
        '_Opt_Sv_1
        '
        Me._Opt_Sv_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_Sv_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_Sv_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_Sv_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_Sv.SetIndex(Me._Opt_Sv_1, CType(1, Short))
        Me._Opt_Sv_1.Location = New System.Drawing.Point(248, 24)
        Me._Opt_Sv_1.Name = "_Opt_Sv_1"
        Me._Opt_Sv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_Sv_1.Size = New System.Drawing.Size(113, 21)
        Me._Opt_Sv_1.TabIndex = 10
        Me._Opt_Sv_1.TabStop = True
        Me._Opt_Sv_1.Text = "任意入力"
        Me._Opt_Sv_1.UseVisualStyleBackColor = False
        '
        '_TxtEarth_4
        '
        Me._TxtEarth_4.AcceptsReturn = True
        Me._TxtEarth_4.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_4, CType(4, Short))
        Me._TxtEarth_4.Location = New System.Drawing.Point(296, 103)
        Me._TxtEarth_4.MaxLength = 4
        Me._TxtEarth_4.Name = "_TxtEarth_4"
        Me._TxtEarth_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_4.Size = New System.Drawing.Size(48, 22)
        Me._TxtEarth_4.TabIndex = 8
        '
        '_TxtEarth_3
        '
        Me._TxtEarth_3.AcceptsReturn = True
        Me._TxtEarth_3.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_3, CType(3, Short))
        Me._TxtEarth_3.Location = New System.Drawing.Point(80, 97)
        Me._TxtEarth_3.MaxLength = 3
        Me._TxtEarth_3.Name = "_TxtEarth_3"
        Me._TxtEarth_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_3.Size = New System.Drawing.Size(32, 22)
        Me._TxtEarth_3.TabIndex = 7
        '
        '_TxtEarth_2
        '
        Me._TxtEarth_2.AcceptsReturn = True
        Me._TxtEarth_2.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_2, CType(2, Short))
        Me._TxtEarth_2.Location = New System.Drawing.Point(352, 66)
        Me._TxtEarth_2.MaxLength = 4
        Me._TxtEarth_2.Name = "_TxtEarth_2"
        Me._TxtEarth_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_2.Size = New System.Drawing.Size(42, 22)
        Me._TxtEarth_2.TabIndex = 6
        '
        'pic_W
        '
        Me.pic_W.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic_W.Controls.Add(Me._optW_0)
        Me.pic_W.Controls.Add(Me._optW_1)
        Me.pic_W.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_W.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pic_W.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic_W.Location = New System.Drawing.Point(80, 32)
        Me.pic_W.Name = "pic_W"
        Me.pic_W.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_W.Size = New System.Drawing.Size(121, 31)
        Me.pic_W.TabIndex = 1
        Me.pic_W.TabStop = True
        '
        '_optW_0
        '
        Me._optW_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._optW_0.Checked = True
        Me._optW_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optW_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._optW_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optW.SetIndex(Me._optW_0, CType(0, Short))
        Me._optW_0.Location = New System.Drawing.Point(5, 5)
        Me._optW_0.Name = "_optW_0"
        Me._optW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optW_0.Size = New System.Drawing.Size(41, 25)
        Me._optW_0.TabIndex = 2
        Me._optW_0.TabStop = True
        Me._optW_0.Text = "無"
        Me._optW_0.UseVisualStyleBackColor = False
        '
        '_optW_1
        '
        Me._optW_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._optW_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optW_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._optW_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optW.SetIndex(Me._optW_1, CType(1, Short))
        Me._optW_1.Location = New System.Drawing.Point(70, 5)
        Me._optW_1.Name = "_optW_1"
        Me._optW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optW_1.Size = New System.Drawing.Size(41, 25)
        Me._optW_1.TabIndex = 3
        Me._optW_1.TabStop = True
        Me._optW_1.Text = "有"
        Me._optW_1.UseVisualStyleBackColor = False
        '
        '_TxtEarth_1
        '
        Me._TxtEarth_1.AcceptsReturn = True
        Me._TxtEarth_1.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_1, CType(1, Short))
        Me._TxtEarth_1.Location = New System.Drawing.Point(335, 32)
        Me._TxtEarth_1.MaxLength = 5
        Me._TxtEarth_1.Name = "_TxtEarth_1"
        Me._TxtEarth_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_1.Size = New System.Drawing.Size(51, 22)
        Me._TxtEarth_1.TabIndex = 4
        '
        'cbotiki
        '
        Me.cbotiki.BackColor = System.Drawing.SystemColors.Window
        Me.cbotiki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbotiki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotiki.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbotiki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbotiki.Location = New System.Drawing.Point(80, 64)
        Me.cbotiki.Name = "cbotiki"
        Me.cbotiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbotiki.Size = New System.Drawing.Size(56, 23)
        Me.cbotiki.TabIndex = 5
        '
        '_TxtEarth_0
        '
        Me._TxtEarth_0.AcceptsReturn = True
        Me._TxtEarth_0.BackColor = System.Drawing.SystemColors.Window
        Me._TxtEarth_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtEarth_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtEarth_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEarth.SetIndex(Me._TxtEarth_0, CType(0, Short))
        Me._TxtEarth_0.Location = New System.Drawing.Point(81, 4)
        Me._TxtEarth_0.MaxLength = 5
        Me._TxtEarth_0.Name = "_TxtEarth_0"
        Me._TxtEarth_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtEarth_0.Size = New System.Drawing.Size(52, 22)
        Me._TxtEarth_0.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(139, 288)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(79, 23)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(229, 289)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        '_Label1_7
        '
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(144, 104)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(151, 15)
        Me._Label1_7.TabIndex = 19
        Me._Label1_7.Text = "固有周期Ts算出係数"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(10, 103)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(71, 15)
        Me._Label1_4.TabIndex = 18
        Me._Label1_4.Text = "塑性指数"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(172, 71)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(183, 15)
        Me._Label1_0.TabIndex = 16
        Me._Label1_0.Text = "基盤のせん断弾性波速度"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(402, 71)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(31, 15)
        Me._Label1_3.TabIndex = 15
        Me._Label1_3.Text = "m/s"
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(10, 41)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(55, 15)
        Me._Label1_8.TabIndex = 14
        Me._Label1_8.Text = "地下水"
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(215, 41)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(127, 15)
        Me._Label1_5.TabIndex = 13
        Me._Label1_5.Text = "地下水位 ＧＬ－"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(10, 71)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(71, 15)
        Me._Label1_2.TabIndex = 12
        Me._Label1_2.Text = "地域区分"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(135, 9)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(15, 15)
        Me._Label1_1.TabIndex = 11
        Me._Label1_1.Text = "m"
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(10, 7)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(55, 15)
        Me._Label1_9.TabIndex = 10
        Me._Label1_9.Text = "土被り"
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(395, 36)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(15, 15)
        Me._Label1_6.TabIndex = 9
        Me._Label1_6.Text = "m"
        '
        'cboTs
        '
        Me.cboTs.FormattingEnabled = True
        Me.cboTs.Location = New System.Drawing.Point(349, 103)
        Me.cboTs.Name = "cboTs"
        Me.cboTs.Size = New System.Drawing.Size(58, 20)
        Me.cboTs.TabIndex = 22
        '
        'joken1DLg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(441, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboTs)
        Me.Controls.Add(Me._frmSv_0)
        Me.Controls.Add(Me._TxtEarth_4)
        Me.Controls.Add(Me._TxtEarth_3)
        Me.Controls.Add(Me._TxtEarth_2)
        Me.Controls.Add(Me.pic_W)
        Me.Controls.Add(Me._TxtEarth_1)
        Me.Controls.Add(Me.cbotiki)
        Me.Controls.Add(Me._TxtEarth_0)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_8)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_9)
        Me.Controls.Add(Me._Label1_6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(5, 236)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "joken1DLg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設計条件"
        Me._frmSv_0.ResumeLayout(False)
        Me.frmSv_1.ResumeLayout(False)
        Me.frmSv_1.PerformLayout()
        Me.pic_W.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_Sv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEarth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmSv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
