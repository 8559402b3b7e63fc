Partial Friend Class Joken2Dlg
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._Frmkata_3 = New System.Windows.Forms.GroupBox
		Me.cmb_sck = New System.Windows.Forms.ComboBox
		Me._LblJ4_19 = New System.Windows.Forms.Label
		Me._LblJ4_20 = New System.Windows.Forms.Label
		Me._LblJ4_21 = New System.Windows.Forms.Label
		Me._Frmkata_0 = New System.Windows.Forms.GroupBox
		Me.Picture1 = New System.Windows.Forms.Panel
		Me._Opt_構造_1 = New System.Windows.Forms.RadioButton
		Me._Opt_構造_0 = New System.Windows.Forms.RadioButton
		Me._TxtSize_0 = New System.Windows.Forms.TextBox
		Me._TxtSize_2 = New System.Windows.Forms.TextBox
		Me._TxtSize_4 = New System.Windows.Forms.TextBox
		Me._TxtSize_5 = New System.Windows.Forms.TextBox
		Me._TxtSize_6 = New System.Windows.Forms.TextBox
		Me._TxtSize_10 = New System.Windows.Forms.TextBox
		Me._TxtSize_3 = New System.Windows.Forms.TextBox
		Me._Opt_ren_0 = New System.Windows.Forms.RadioButton
		Me._Opt_ren_1 = New System.Windows.Forms.RadioButton
		Me._TxtSize_1 = New System.Windows.Forms.TextBox
		Me._TxtSize_7 = New System.Windows.Forms.TextBox
		Me._TxtSize_8 = New System.Windows.Forms.TextBox
		Me._TxtSize_9 = New System.Windows.Forms.TextBox
		Me._Lbl_size_1 = New System.Windows.Forms.Label
		Me._Lbl_size_9 = New System.Windows.Forms.Label
		Me._Lbl_size_12 = New System.Windows.Forms.Label
		Me._Lbl_size_4 = New System.Windows.Forms.Label
		Me._Lbl_size_5 = New System.Windows.Forms.Label
		Me._Lbl_size_8 = New System.Windows.Forms.Label
		Me._Lbl_size_10 = New System.Windows.Forms.Label
		Me._Lbl_size_6 = New System.Windows.Forms.Label
		Me._Lbl_size_0 = New System.Windows.Forms.Label
		Me._Lbl_size_20 = New System.Windows.Forms.Label
		Me._Lbl_size_21 = New System.Windows.Forms.Label
		Me._Lbl_size_23 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me._Frmkata_2 = New System.Windows.Forms.GroupBox
		Me._TxtZai_20 = New System.Windows.Forms.TextBox
		Me._TxtZai_19 = New System.Windows.Forms.TextBox
		Me._TxtZai_24 = New System.Windows.Forms.TextBox
		Me._TxtZai_23 = New System.Windows.Forms.TextBox
		Me._TxtZai_22 = New System.Windows.Forms.TextBox
		Me._TxtZai_21 = New System.Windows.Forms.TextBox
		Me._TxtZai_6 = New System.Windows.Forms.TextBox
		Me._TxtZai_5 = New System.Windows.Forms.TextBox
		Me._TxtZai_9 = New System.Windows.Forms.TextBox
		Me._TxtZai_12 = New System.Windows.Forms.TextBox
		Me._TxtZai_13 = New System.Windows.Forms.TextBox
		Me._TxtZai_16 = New System.Windows.Forms.TextBox
		Me._TxtZai_10 = New System.Windows.Forms.TextBox
		Me._TxtZai_11 = New System.Windows.Forms.TextBox
		Me._TxtZai_8 = New System.Windows.Forms.TextBox
		Me._TxtZai_17 = New System.Windows.Forms.TextBox
		Me._TxtZai_14 = New System.Windows.Forms.TextBox
		Me._TxtZai_18 = New System.Windows.Forms.TextBox
		Me._TxtZai_15 = New System.Windows.Forms.TextBox
		Me._TxtZai_7 = New System.Windows.Forms.TextBox
		Me._Lbl_size_48 = New System.Windows.Forms.Label
		Me._Lbl_size_47 = New System.Windows.Forms.Label
		Me._Lbl_size_46 = New System.Windows.Forms.Label
		Me._Lbl_size_45 = New System.Windows.Forms.Label
		Me._Lbl_size_44 = New System.Windows.Forms.Label
		Me._Lbl_size_43 = New System.Windows.Forms.Label
		Me._Lbl_size_42 = New System.Windows.Forms.Label
		Me._Lbl_size_13 = New System.Windows.Forms.Label
		Me._Lbl_size_17 = New System.Windows.Forms.Label
		Me._Lbl_size_7 = New System.Windows.Forms.Label
		Me._Lbl_size_33 = New System.Windows.Forms.Label
		Me._Lbl_size_26 = New System.Windows.Forms.Label
		Me._Lbl_size_22 = New System.Windows.Forms.Label
		Me._Lbl_size_40 = New System.Windows.Forms.Label
		Me._Lbl_size_41 = New System.Windows.Forms.Label
		Me._Lbl_size_11 = New System.Windows.Forms.Label
		Me._Lbl_size_39 = New System.Windows.Forms.Label
		Me._Lbl_size_35 = New System.Windows.Forms.Label
		Me._Lbl_size_24 = New System.Windows.Forms.Label
		Me._Lbl_size_27 = New System.Windows.Forms.Label
		Me._Lbl_size_25 = New System.Windows.Forms.Label
		Me._Lbl_size_3 = New System.Windows.Forms.Label
		Me._Lbl_size_36 = New System.Windows.Forms.Label
		Me._Lbl_size_38 = New System.Windows.Forms.Label
		Me._Lbl_size_37 = New System.Windows.Forms.Label
		Me._Lbl_size_34 = New System.Windows.Forms.Label
		Me._Frmkata_1 = New System.Windows.Forms.GroupBox
		Me._Opt_type_1 = New System.Windows.Forms.RadioButton
		Me._Opt_type_0 = New System.Windows.Forms.RadioButton
		Me._TxtZai_1 = New System.Windows.Forms.TextBox
		Me._TxtZai_0 = New System.Windows.Forms.TextBox
		Me._TxtZai_2 = New System.Windows.Forms.TextBox
		Me.cbogomu = New System.Windows.Forms.ComboBox
		Me._TxtZai_3 = New System.Windows.Forms.TextBox
		Me._TxtZai_4 = New System.Windows.Forms.TextBox
		Me._Lbl_size_2 = New System.Windows.Forms.Label
		Me._Lbl_size_14 = New System.Windows.Forms.Label
		Me._Lbl_size_15 = New System.Windows.Forms.Label
		Me._Lbl_size_16 = New System.Windows.Forms.Label
		Me._Lbl_size_18 = New System.Windows.Forms.Label
		Me._Lbl_size_19 = New System.Windows.Forms.Label
		Me._Lbl_size_28 = New System.Windows.Forms.Label
		Me._Lbl_size_29 = New System.Windows.Forms.Label
		Me._Lbl_size_30 = New System.Windows.Forms.Label
		Me._Lbl_size_31 = New System.Windows.Forms.Label
		Me._Lbl_size_32 = New System.Windows.Forms.Label
		Me.Frmkata = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.LblJ4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Lbl_size = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Opt_ren = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Opt_type = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Opt_構造 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.TxtSize = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.TxtZai = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me._Frmkata_3.SuspendLayout()
		Me._Frmkata_0.SuspendLayout()
		Me.Picture1.SuspendLayout()
		Me._Frmkata_2.SuspendLayout()
		Me._Frmkata_1.SuspendLayout()
		CType(Me.Frmkata, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LblJ4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Opt_ren, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Opt_type, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Opt_構造, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TxtSize, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TxtZai, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_Frmkata_3
		'
		Me._Frmkata_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_3.Controls.Add(Me.cmb_sck)
		Me._Frmkata_3.Controls.Add(Me._LblJ4_19)
		Me._Frmkata_3.Controls.Add(Me._LblJ4_20)
		Me._Frmkata_3.Controls.Add(Me._LblJ4_21)
		Me._Frmkata_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_3, CType(3, Short))
		Me._Frmkata_3.Location = New System.Drawing.Point(5, 397)
		Me._Frmkata_3.Name = "_Frmkata_3"
		Me._Frmkata_3.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_3.Size = New System.Drawing.Size(661, 43)
		Me._Frmkata_3.TabIndex = 34
		Me._Frmkata_3.TabStop = False
		'
		'cmb_sck
		'
		Me.cmb_sck.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_sck.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_sck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_sck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_sck.Location = New System.Drawing.Point(218, 11)
		Me.cmb_sck.Name = "cmb_sck"
		Me.cmb_sck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_sck.Size = New System.Drawing.Size(81, 23)
		Me.cmb_sck.TabIndex = 27
		'
		'_LblJ4_19
		'
		Me._LblJ4_19.AutoSize = True
		Me._LblJ4_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._LblJ4_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._LblJ4_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblJ4.SetIndex(Me._LblJ4_19, CType(19, Short))
		Me._LblJ4_19.Location = New System.Drawing.Point(20, 16)
		Me._LblJ4_19.Name = "_LblJ4_19"
		Me._LblJ4_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LblJ4_19.Size = New System.Drawing.Size(199, 15)
		Me._LblJ4_19.TabIndex = 94
		Me._LblJ4_19.Text = "コンクリート設計基準強度"
		'
		'_LblJ4_20
		'
		Me._LblJ4_20.AutoSize = True
		Me._LblJ4_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._LblJ4_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._LblJ4_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblJ4.SetIndex(Me._LblJ4_20, CType(20, Short))
		Me._LblJ4_20.Location = New System.Drawing.Point(310, 18)
		Me._LblJ4_20.Name = "_LblJ4_20"
		Me._LblJ4_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LblJ4_20.Size = New System.Drawing.Size(39, 15)
		Me._LblJ4_20.TabIndex = 93
		Me._LblJ4_20.Text = "N/mm"
		'
		'_LblJ4_21
		'
		Me._LblJ4_21.AutoSize = True
		Me._LblJ4_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._LblJ4_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._LblJ4_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._LblJ4_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblJ4.SetIndex(Me._LblJ4_21, CType(21, Short))
		Me._LblJ4_21.Location = New System.Drawing.Point(342, 18)
		Me._LblJ4_21.Name = "_LblJ4_21"
		Me._LblJ4_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LblJ4_21.Size = New System.Drawing.Size(11, 11)
		Me._LblJ4_21.TabIndex = 92
		Me._LblJ4_21.Text = "2"
		'
		'_Frmkata_0
		'
		Me._Frmkata_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_0.Controls.Add(Me.Picture1)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_0)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_2)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_4)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_5)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_6)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_10)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_3)
		Me._Frmkata_0.Controls.Add(Me._Opt_ren_0)
		Me._Frmkata_0.Controls.Add(Me._Opt_ren_1)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_1)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_7)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_8)
		Me._Frmkata_0.Controls.Add(Me._TxtSize_9)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_1)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_9)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_12)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_4)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_5)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_8)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_10)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_6)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_0)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_20)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_21)
		Me._Frmkata_0.Controls.Add(Me._Lbl_size_23)
		Me._Frmkata_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_0, CType(0, Short))
		Me._Frmkata_0.Location = New System.Drawing.Point(8, 2)
		Me._Frmkata_0.Name = "_Frmkata_0"
		Me._Frmkata_0.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_0.Size = New System.Drawing.Size(661, 221)
		Me._Frmkata_0.TabIndex = 30
		Me._Frmkata_0.TabStop = False
		Me._Frmkata_0.Text = "＜製品形状＞  単位：mm"
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Picture1.Controls.Add(Me._Opt_構造_1)
		Me.Picture1.Controls.Add(Me._Opt_構造_0)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture1.Location = New System.Drawing.Point(114, 180)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(193, 31)
		Me.Picture1.TabIndex = 71
		Me.Picture1.TabStop = True
		'
		'_Opt_構造_1
		'
		Me._Opt_構造_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_構造_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_構造_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_構造.SetIndex(Me._Opt_構造_1, CType(1, Short))
		Me._Opt_構造_1.Location = New System.Drawing.Point(108, 3)
		Me._Opt_構造_1.Name = "_Opt_構造_1"
		Me._Opt_構造_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_構造_1.Size = New System.Drawing.Size(54, 27)
		Me._Opt_構造_1.TabIndex = 14
		Me._Opt_構造_1.TabStop = True
		Me._Opt_構造_1.Text = "ＲＣ"
		Me._Opt_構造_1.UseVisualStyleBackColor = False
		'
		'_Opt_構造_0
		'
		Me._Opt_構造_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_構造_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_構造_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_構造.SetIndex(Me._Opt_構造_0, CType(0, Short))
		Me._Opt_構造_0.Location = New System.Drawing.Point(6, 3)
		Me._Opt_構造_0.Name = "_Opt_構造_0"
		Me._Opt_構造_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_構造_0.Size = New System.Drawing.Size(57, 27)
		Me._Opt_構造_0.TabIndex = 13
		Me._Opt_構造_0.TabStop = True
		Me._Opt_構造_0.Text = "ＰＣ"
		Me._Opt_構造_0.UseVisualStyleBackColor = False
		'
		'_TxtSize_0
		'
		Me._TxtSize_0.AcceptsReturn = True
		Me._TxtSize_0.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_0, CType(0, Short))
		Me._TxtSize_0.Location = New System.Drawing.Point(120, 50)
		Me._TxtSize_0.MaxLength = 5
		Me._TxtSize_0.Name = "_TxtSize_0"
		Me._TxtSize_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_0.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_0.TabIndex = 2
		'
		'_TxtSize_2
		'
		Me._TxtSize_2.AcceptsReturn = True
		Me._TxtSize_2.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_2, CType(2, Short))
		Me._TxtSize_2.Location = New System.Drawing.Point(445, 50)
		Me._TxtSize_2.MaxLength = 5
		Me._TxtSize_2.Name = "_TxtSize_2"
		Me._TxtSize_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_2.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_2.TabIndex = 4
		'
		'_TxtSize_4
		'
		Me._TxtSize_4.AcceptsReturn = True
		Me._TxtSize_4.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_4, CType(4, Short))
		Me._TxtSize_4.Location = New System.Drawing.Point(120, 85)
		Me._TxtSize_4.MaxLength = 5
		Me._TxtSize_4.Name = "_TxtSize_4"
		Me._TxtSize_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_4.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_4.TabIndex = 6
		'
		'_TxtSize_5
		'
		Me._TxtSize_5.AcceptsReturn = True
		Me._TxtSize_5.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_5, CType(5, Short))
		Me._TxtSize_5.Location = New System.Drawing.Point(285, 85)
		Me._TxtSize_5.MaxLength = 5
		Me._TxtSize_5.Name = "_TxtSize_5"
		Me._TxtSize_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_5.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_5.TabIndex = 7
		'
		'_TxtSize_6
		'
		Me._TxtSize_6.AcceptsReturn = True
		Me._TxtSize_6.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_6, CType(6, Short))
		Me._TxtSize_6.Location = New System.Drawing.Point(445, 85)
		Me._TxtSize_6.MaxLength = 5
		Me._TxtSize_6.Name = "_TxtSize_6"
		Me._TxtSize_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_6.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_6.TabIndex = 8
		'
		'_TxtSize_10
		'
		Me._TxtSize_10.AcceptsReturn = True
		Me._TxtSize_10.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_10, CType(10, Short))
		Me._TxtSize_10.Location = New System.Drawing.Point(120, 150)
		Me._TxtSize_10.MaxLength = 5
		Me._TxtSize_10.Name = "_TxtSize_10"
		Me._TxtSize_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_10.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_10.TabIndex = 12
		'
		'_TxtSize_3
		'
		Me._TxtSize_3.AcceptsReturn = True
		Me._TxtSize_3.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_3, CType(3, Short))
		Me._TxtSize_3.Location = New System.Drawing.Point(595, 48)
		Me._TxtSize_3.MaxLength = 5
		Me._TxtSize_3.Name = "_TxtSize_3"
		Me._TxtSize_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_3.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_3.TabIndex = 5
		'
		'_Opt_ren_0
		'
		Me._Opt_ren_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_ren_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_ren_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_ren.SetIndex(Me._Opt_ren_0, CType(0, Short))
		Me._Opt_ren_0.Location = New System.Drawing.Point(115, 20)
		Me._Opt_ren_0.Name = "_Opt_ren_0"
		Me._Opt_ren_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_ren_0.Size = New System.Drawing.Size(96, 21)
		Me._Opt_ren_0.TabIndex = 0
		Me._Opt_ren_0.TabStop = True
		Me._Opt_ren_0.Text = "一連一層"
		Me._Opt_ren_0.UseVisualStyleBackColor = False
		'
		'_Opt_ren_1
		'
		Me._Opt_ren_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_ren_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_ren_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_ren.SetIndex(Me._Opt_ren_1, CType(1, Short))
		Me._Opt_ren_1.Location = New System.Drawing.Point(245, 20)
		Me._Opt_ren_1.Name = "_Opt_ren_1"
		Me._Opt_ren_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_ren_1.Size = New System.Drawing.Size(96, 21)
		Me._Opt_ren_1.TabIndex = 1
		Me._Opt_ren_1.TabStop = True
		Me._Opt_ren_1.Text = "二連一層"
		Me._Opt_ren_1.UseVisualStyleBackColor = False
		'
		'_TxtSize_1
		'
		Me._TxtSize_1.AcceptsReturn = True
		Me._TxtSize_1.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_1, CType(1, Short))
		Me._TxtSize_1.Location = New System.Drawing.Point(285, 50)
		Me._TxtSize_1.MaxLength = 5
		Me._TxtSize_1.Name = "_TxtSize_1"
		Me._TxtSize_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_1.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_1.TabIndex = 3
		'
		'_TxtSize_7
		'
		Me._TxtSize_7.AcceptsReturn = True
		Me._TxtSize_7.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_7, CType(7, Short))
		Me._TxtSize_7.Location = New System.Drawing.Point(120, 115)
		Me._TxtSize_7.MaxLength = 5
		Me._TxtSize_7.Name = "_TxtSize_7"
		Me._TxtSize_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_7.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_7.TabIndex = 9
		'
		'_TxtSize_8
		'
		Me._TxtSize_8.AcceptsReturn = True
		Me._TxtSize_8.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_8, CType(8, Short))
		Me._TxtSize_8.Location = New System.Drawing.Point(285, 115)
		Me._TxtSize_8.MaxLength = 5
		Me._TxtSize_8.Name = "_TxtSize_8"
		Me._TxtSize_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_8.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_8.TabIndex = 10
		'
		'_TxtSize_9
		'
		Me._TxtSize_9.AcceptsReturn = True
		Me._TxtSize_9.BackColor = System.Drawing.SystemColors.Window
		Me._TxtSize_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtSize_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtSize.SetIndex(Me._TxtSize_9, CType(9, Short))
		Me._TxtSize_9.Location = New System.Drawing.Point(445, 115)
		Me._TxtSize_9.MaxLength = 5
		Me._TxtSize_9.Name = "_TxtSize_9"
		Me._TxtSize_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtSize_9.Size = New System.Drawing.Size(47, 22)
		Me._TxtSize_9.TabIndex = 11
		'
		'_Lbl_size_1
		'
		Me._Lbl_size_1.AutoSize = True
		Me._Lbl_size_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_1, CType(1, Short))
		Me._Lbl_size_1.Location = New System.Drawing.Point(36, 189)
		Me._Lbl_size_1.Name = "_Lbl_size_1"
		Me._Lbl_size_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_1.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_1.TabIndex = 70
		Me._Lbl_size_1.Text = "構造形式"
		'
		'_Lbl_size_9
		'
		Me._Lbl_size_9.AutoSize = True
		Me._Lbl_size_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_9, CType(9, Short))
		Me._Lbl_size_9.Location = New System.Drawing.Point(210, 86)
		Me._Lbl_size_9.Name = "_Lbl_size_9"
		Me._Lbl_size_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_9.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_9.TabIndex = 58
		Me._Lbl_size_9.Text = "底版(T2)"
		'
		'_Lbl_size_12
		'
		Me._Lbl_size_12.AutoSize = True
		Me._Lbl_size_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_12, CType(12, Short))
		Me._Lbl_size_12.Location = New System.Drawing.Point(35, 155)
		Me._Lbl_size_12.Name = "_Lbl_size_12"
		Me._Lbl_size_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_12.Size = New System.Drawing.Size(87, 15)
		Me._Lbl_size_12.TabIndex = 57
		Me._Lbl_size_12.Text = "ハンチ寸法"
		'
		'_Lbl_size_4
		'
		Me._Lbl_size_4.AutoSize = True
		Me._Lbl_size_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_4, CType(4, Short))
		Me._Lbl_size_4.Location = New System.Drawing.Point(40, 55)
		Me._Lbl_size_4.Name = "_Lbl_size_4"
		Me._Lbl_size_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_4.Size = New System.Drawing.Size(87, 15)
		Me._Lbl_size_4.TabIndex = 56
		Me._Lbl_size_4.Text = "左内幅(B1)"
		'
		'_Lbl_size_5
		'
		Me._Lbl_size_5.AutoSize = True
		Me._Lbl_size_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_5, CType(5, Short))
		Me._Lbl_size_5.Location = New System.Drawing.Point(375, 51)
		Me._Lbl_size_5.Name = "_Lbl_size_5"
		Me._Lbl_size_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_5.Size = New System.Drawing.Size(63, 15)
		Me._Lbl_size_5.TabIndex = 55
		Me._Lbl_size_5.Text = "内高(H)"
		'
		'_Lbl_size_8
		'
		Me._Lbl_size_8.AutoSize = True
		Me._Lbl_size_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_8, CType(8, Short))
		Me._Lbl_size_8.Location = New System.Drawing.Point(49, 89)
		Me._Lbl_size_8.Name = "_Lbl_size_8"
		Me._Lbl_size_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_8.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_8.TabIndex = 54
		Me._Lbl_size_8.Text = "頂版(T1)"
		'
		'_Lbl_size_10
		'
		Me._Lbl_size_10.AutoSize = True
		Me._Lbl_size_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_10, CType(10, Short))
		Me._Lbl_size_10.Location = New System.Drawing.Point(370, 86)
		Me._Lbl_size_10.Name = "_Lbl_size_10"
		Me._Lbl_size_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_10.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_10.TabIndex = 53
		Me._Lbl_size_10.Text = "側壁(T3)"
		'
		'_Lbl_size_6
		'
		Me._Lbl_size_6.AutoSize = True
		Me._Lbl_size_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_6, CType(6, Short))
		Me._Lbl_size_6.Location = New System.Drawing.Point(525, 50)
		Me._Lbl_size_6.Name = "_Lbl_size_6"
		Me._Lbl_size_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_6.Size = New System.Drawing.Size(63, 15)
		Me._Lbl_size_6.TabIndex = 52
		Me._Lbl_size_6.Text = "長さ(L)"
		'
		'_Lbl_size_0
		'
		Me._Lbl_size_0.AutoSize = True
		Me._Lbl_size_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_0, CType(0, Short))
		Me._Lbl_size_0.Location = New System.Drawing.Point(205, 55)
		Me._Lbl_size_0.Name = "_Lbl_size_0"
		Me._Lbl_size_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_0.Size = New System.Drawing.Size(87, 15)
		Me._Lbl_size_0.TabIndex = 51
		Me._Lbl_size_0.Text = "右内幅(B2)"
		'
		'_Lbl_size_20
		'
		Me._Lbl_size_20.AutoSize = True
		Me._Lbl_size_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_20, CType(20, Short))
		Me._Lbl_size_20.Location = New System.Drawing.Point(210, 120)
		Me._Lbl_size_20.Name = "_Lbl_size_20"
		Me._Lbl_size_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_20.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_20.TabIndex = 50
		Me._Lbl_size_20.Text = "中壁(T4)"
		'
		'_Lbl_size_21
		'
		Me._Lbl_size_21.AutoSize = True
		Me._Lbl_size_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_21, CType(21, Short))
		Me._Lbl_size_21.Location = New System.Drawing.Point(360, 118)
		Me._Lbl_size_21.Name = "_Lbl_size_21"
		Me._Lbl_size_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_21.Size = New System.Drawing.Size(87, 15)
		Me._Lbl_size_21.TabIndex = 49
		Me._Lbl_size_21.Text = "右側壁(T5)"
		'
		'_Lbl_size_23
		'
		Me._Lbl_size_23.AutoSize = True
		Me._Lbl_size_23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_23, CType(23, Short))
		Me._Lbl_size_23.Location = New System.Drawing.Point(40, 120)
		Me._Lbl_size_23.Name = "_Lbl_size_23"
		Me._Lbl_size_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_23.Size = New System.Drawing.Size(87, 15)
		Me._Lbl_size_23.TabIndex = 48
		Me._Lbl_size_23.Text = "左側壁(T3)"
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(566, 448)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
		Me.cmdCancel.TabIndex = 29
		Me.cmdCancel.Text = "閉じる"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(466, 448)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(81, 23)
		Me.cmdOK.TabIndex = 28
		Me.cmdOK.Text = "設定"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'_Frmkata_2
		'
		Me._Frmkata_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_2.Controls.Add(Me._TxtZai_20)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_19)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_24)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_23)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_22)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_21)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_6)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_5)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_9)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_12)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_13)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_16)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_10)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_11)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_8)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_17)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_14)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_18)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_15)
		Me._Frmkata_2.Controls.Add(Me._TxtZai_7)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_48)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_47)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_46)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_45)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_44)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_43)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_42)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_13)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_17)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_7)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_33)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_26)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_22)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_40)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_41)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_11)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_39)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_35)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_24)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_27)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_25)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_3)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_36)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_38)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_37)
		Me._Frmkata_2.Controls.Add(Me._Lbl_size_34)
		Me._Frmkata_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_2, CType(2, Short))
		Me._Frmkata_2.Location = New System.Drawing.Point(5, 232)
		Me._Frmkata_2.Name = "_Frmkata_2"
		Me._Frmkata_2.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_2.Size = New System.Drawing.Size(661, 164)
		Me._Frmkata_2.TabIndex = 32
		Me._Frmkata_2.TabStop = False
		Me._Frmkata_2.Text = "＜継手情報＞"
		'
		'_TxtZai_20
		'
		Me._TxtZai_20.AcceptsReturn = True
		Me._TxtZai_20.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_20, CType(20, Short))
		Me._TxtZai_20.Location = New System.Drawing.Point(373, 40)
		Me._TxtZai_20.MaxLength = 5
		Me._TxtZai_20.Name = "_TxtZai_20"
		Me._TxtZai_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_20.Size = New System.Drawing.Size(47, 22)
		Me._TxtZai_20.TabIndex = 25
		'
		'_TxtZai_19
		'
		Me._TxtZai_19.AcceptsReturn = True
		Me._TxtZai_19.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_19, CType(19, Short))
		Me._TxtZai_19.Location = New System.Drawing.Point(224, 40)
		Me._TxtZai_19.MaxLength = 5
		Me._TxtZai_19.Name = "_TxtZai_19"
		Me._TxtZai_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_19.Size = New System.Drawing.Size(48, 22)
		Me._TxtZai_19.TabIndex = 23
		'
		'_TxtZai_24
		'
		Me._TxtZai_24.AcceptsReturn = True
		Me._TxtZai_24.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_24, CType(24, Short))
		Me._TxtZai_24.Location = New System.Drawing.Point(373, 128)
		Me._TxtZai_24.MaxLength = 8
		Me._TxtZai_24.Name = "_TxtZai_24"
		Me._TxtZai_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_24.Size = New System.Drawing.Size(100, 22)
		Me._TxtZai_24.TabIndex = 37
		'
		'_TxtZai_23
		'
		Me._TxtZai_23.AcceptsReturn = True
		Me._TxtZai_23.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_23, CType(23, Short))
		Me._TxtZai_23.Location = New System.Drawing.Point(373, 97)
		Me._TxtZai_23.MaxLength = 8
		Me._TxtZai_23.Name = "_TxtZai_23"
		Me._TxtZai_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_23.Size = New System.Drawing.Size(100, 22)
		Me._TxtZai_23.TabIndex = 35
		'
		'_TxtZai_22
		'
		Me._TxtZai_22.AcceptsReturn = True
		Me._TxtZai_22.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_22, CType(22, Short))
		Me._TxtZai_22.Location = New System.Drawing.Point(224, 128)
		Me._TxtZai_22.MaxLength = 8
		Me._TxtZai_22.Name = "_TxtZai_22"
		Me._TxtZai_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_22.Size = New System.Drawing.Size(100, 22)
		Me._TxtZai_22.TabIndex = 33
		'
		'_TxtZai_21
		'
		Me._TxtZai_21.AcceptsReturn = True
		Me._TxtZai_21.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_21, CType(21, Short))
		Me._TxtZai_21.Location = New System.Drawing.Point(224, 97)
		Me._TxtZai_21.MaxLength = 8
		Me._TxtZai_21.Name = "_TxtZai_21"
		Me._TxtZai_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_21.Size = New System.Drawing.Size(100, 22)
		Me._TxtZai_21.TabIndex = 31
		'
		'_TxtZai_6
		'
		Me._TxtZai_6.AcceptsReturn = True
		Me._TxtZai_6.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_6, CType(6, Short))
		Me._TxtZai_6.Location = New System.Drawing.Point(512, 41)
		Me._TxtZai_6.MaxLength = 6
		Me._TxtZai_6.Name = "_TxtZai_6"
		Me._TxtZai_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_6.Size = New System.Drawing.Size(39, 22)
		Me._TxtZai_6.TabIndex = 95
		Me._TxtZai_6.Visible = False
		'
		'_TxtZai_5
		'
		Me._TxtZai_5.AcceptsReturn = True
		Me._TxtZai_5.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_5, CType(5, Short))
		Me._TxtZai_5.Location = New System.Drawing.Point(224, 67)
		Me._TxtZai_5.MaxLength = 5
		Me._TxtZai_5.Name = "_TxtZai_5"
		Me._TxtZai_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_5.Size = New System.Drawing.Size(48, 22)
		Me._TxtZai_5.TabIndex = 24
		'
		'_TxtZai_9
		'
		Me._TxtZai_9.AcceptsReturn = True
		Me._TxtZai_9.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_9, CType(9, Short))
		Me._TxtZai_9.Location = New System.Drawing.Point(512, 72)
		Me._TxtZai_9.MaxLength = 5
		Me._TxtZai_9.Name = "_TxtZai_9"
		Me._TxtZai_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_9.Size = New System.Drawing.Size(41, 22)
		Me._TxtZai_9.TabIndex = 39
		Me._TxtZai_9.Visible = False
		'
		'_TxtZai_12
		'
		Me._TxtZai_12.AcceptsReturn = True
		Me._TxtZai_12.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_12, CType(12, Short))
		Me._TxtZai_12.Location = New System.Drawing.Point(373, 67)
		Me._TxtZai_12.MaxLength = 5
		Me._TxtZai_12.Name = "_TxtZai_12"
		Me._TxtZai_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_12.Size = New System.Drawing.Size(47, 22)
		Me._TxtZai_12.TabIndex = 26
		'
		'_TxtZai_13
		'
		Me._TxtZai_13.AcceptsReturn = True
		Me._TxtZai_13.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_13, CType(13, Short))
		Me._TxtZai_13.Location = New System.Drawing.Point(512, 104)
		Me._TxtZai_13.MaxLength = 5
		Me._TxtZai_13.Name = "_TxtZai_13"
		Me._TxtZai_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_13.Size = New System.Drawing.Size(39, 22)
		Me._TxtZai_13.TabIndex = 42
		Me._TxtZai_13.Visible = False
		'
		'_TxtZai_16
		'
		Me._TxtZai_16.AcceptsReturn = True
		Me._TxtZai_16.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_16, CType(16, Short))
		Me._TxtZai_16.Location = New System.Drawing.Point(512, 136)
		Me._TxtZai_16.MaxLength = 5
		Me._TxtZai_16.Name = "_TxtZai_16"
		Me._TxtZai_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_16.Size = New System.Drawing.Size(39, 22)
		Me._TxtZai_16.TabIndex = 45
		Me._TxtZai_16.Visible = False
		'
		'_TxtZai_10
		'
		Me._TxtZai_10.AcceptsReturn = True
		Me._TxtZai_10.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_10, CType(10, Short))
		Me._TxtZai_10.Location = New System.Drawing.Point(569, 73)
		Me._TxtZai_10.MaxLength = 5
		Me._TxtZai_10.Name = "_TxtZai_10"
		Me._TxtZai_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_10.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_10.TabIndex = 40
		Me._TxtZai_10.Visible = False
		'
		'_TxtZai_11
		'
		Me._TxtZai_11.AcceptsReturn = True
		Me._TxtZai_11.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_11, CType(11, Short))
		Me._TxtZai_11.Location = New System.Drawing.Point(613, 72)
		Me._TxtZai_11.MaxLength = 5
		Me._TxtZai_11.Name = "_TxtZai_11"
		Me._TxtZai_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_11.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_11.TabIndex = 41
		Me._TxtZai_11.Visible = False
		'
		'_TxtZai_8
		'
		Me._TxtZai_8.AcceptsReturn = True
		Me._TxtZai_8.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_8, CType(8, Short))
		Me._TxtZai_8.Location = New System.Drawing.Point(613, 40)
		Me._TxtZai_8.MaxLength = 6
		Me._TxtZai_8.Name = "_TxtZai_8"
		Me._TxtZai_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_8.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_8.TabIndex = 38
		Me._TxtZai_8.Visible = False
		'
		'_TxtZai_17
		'
		Me._TxtZai_17.AcceptsReturn = True
		Me._TxtZai_17.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_17, CType(17, Short))
		Me._TxtZai_17.Location = New System.Drawing.Point(569, 137)
		Me._TxtZai_17.MaxLength = 5
		Me._TxtZai_17.Name = "_TxtZai_17"
		Me._TxtZai_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_17.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_17.TabIndex = 46
		Me._TxtZai_17.Visible = False
		'
		'_TxtZai_14
		'
		Me._TxtZai_14.AcceptsReturn = True
		Me._TxtZai_14.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_14, CType(14, Short))
		Me._TxtZai_14.Location = New System.Drawing.Point(569, 104)
		Me._TxtZai_14.MaxLength = 5
		Me._TxtZai_14.Name = "_TxtZai_14"
		Me._TxtZai_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_14.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_14.TabIndex = 43
		Me._TxtZai_14.Visible = False
		'
		'_TxtZai_18
		'
		Me._TxtZai_18.AcceptsReturn = True
		Me._TxtZai_18.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_18, CType(18, Short))
		Me._TxtZai_18.Location = New System.Drawing.Point(613, 136)
		Me._TxtZai_18.MaxLength = 5
		Me._TxtZai_18.Name = "_TxtZai_18"
		Me._TxtZai_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_18.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_18.TabIndex = 47
		Me._TxtZai_18.Visible = False
		'
		'_TxtZai_15
		'
		Me._TxtZai_15.AcceptsReturn = True
		Me._TxtZai_15.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_15, CType(15, Short))
		Me._TxtZai_15.Location = New System.Drawing.Point(613, 104)
		Me._TxtZai_15.MaxLength = 5
		Me._TxtZai_15.Name = "_TxtZai_15"
		Me._TxtZai_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_15.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_15.TabIndex = 44
		Me._TxtZai_15.Visible = False
		'
		'_TxtZai_7
		'
		Me._TxtZai_7.AcceptsReturn = True
		Me._TxtZai_7.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_7, CType(7, Short))
		Me._TxtZai_7.Location = New System.Drawing.Point(569, 42)
		Me._TxtZai_7.MaxLength = 6
		Me._TxtZai_7.Name = "_TxtZai_7"
		Me._TxtZai_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_7.Size = New System.Drawing.Size(25, 22)
		Me._TxtZai_7.TabIndex = 36
		Me._TxtZai_7.Visible = False
		'
		'_Lbl_size_48
		'
		Me._Lbl_size_48.AutoSize = True
		Me._Lbl_size_48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_48.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_48, CType(48, Short))
		Me._Lbl_size_48.Location = New System.Drawing.Point(430, 45)
		Me._Lbl_size_48.Name = "_Lbl_size_48"
		Me._Lbl_size_48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_48.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_48.TabIndex = 102
		Me._Lbl_size_48.Text = "mm"
		'
		'_Lbl_size_47
		'
		Me._Lbl_size_47.AutoSize = True
		Me._Lbl_size_47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_47.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_47, CType(47, Short))
		Me._Lbl_size_47.Location = New System.Drawing.Point(279, 45)
		Me._Lbl_size_47.Name = "_Lbl_size_47"
		Me._Lbl_size_47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_47.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_47.TabIndex = 101
		Me._Lbl_size_47.Text = "mm"
		'
		'_Lbl_size_46
		'
		Me._Lbl_size_46.AutoSize = True
		Me._Lbl_size_46.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_46.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_46, CType(46, Short))
		Me._Lbl_size_46.Location = New System.Drawing.Point(16, 40)
		Me._Lbl_size_46.Name = "_Lbl_size_46"
		Me._Lbl_size_46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_46.Size = New System.Drawing.Size(119, 15)
		Me._Lbl_size_46.TabIndex = 100
		Me._Lbl_size_46.Text = "保障抜け出し量"
		'
		'_Lbl_size_45
		'
		Me._Lbl_size_45.AutoSize = True
		Me._Lbl_size_45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_45.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_45, CType(45, Short))
		Me._Lbl_size_45.Location = New System.Drawing.Point(477, 128)
		Me._Lbl_size_45.Name = "_Lbl_size_45"
		Me._Lbl_size_45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_45.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_45.TabIndex = 99
		Me._Lbl_size_45.Text = "°"
		'
		'_Lbl_size_44
		'
		Me._Lbl_size_44.AutoSize = True
		Me._Lbl_size_44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_44.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_44, CType(44, Short))
		Me._Lbl_size_44.Location = New System.Drawing.Point(477, 101)
		Me._Lbl_size_44.Name = "_Lbl_size_44"
		Me._Lbl_size_44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_44.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_44.TabIndex = 98
		Me._Lbl_size_44.Text = "°"
		'
		'_Lbl_size_43
		'
		Me._Lbl_size_43.AutoSize = True
		Me._Lbl_size_43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_43.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_43, CType(43, Short))
		Me._Lbl_size_43.Location = New System.Drawing.Point(328, 128)
		Me._Lbl_size_43.Name = "_Lbl_size_43"
		Me._Lbl_size_43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_43.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_43.TabIndex = 97
		Me._Lbl_size_43.Text = "°"
		'
		'_Lbl_size_42
		'
		Me._Lbl_size_42.AutoSize = True
		Me._Lbl_size_42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_42.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_42, CType(42, Short))
		Me._Lbl_size_42.Location = New System.Drawing.Point(328, 101)
		Me._Lbl_size_42.Name = "_Lbl_size_42"
		Me._Lbl_size_42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_42.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_42.TabIndex = 96
		Me._Lbl_size_42.Text = "°"
		'
		'_Lbl_size_13
		'
		Me._Lbl_size_13.AutoSize = True
		Me._Lbl_size_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_13, CType(13, Short))
		Me._Lbl_size_13.Location = New System.Drawing.Point(555, 77)
		Me._Lbl_size_13.Name = "_Lbl_size_13"
		Me._Lbl_size_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_13.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_13.TabIndex = 91
		Me._Lbl_size_13.Text = "°"
		Me._Lbl_size_13.Visible = False
		'
		'_Lbl_size_17
		'
		Me._Lbl_size_17.AutoSize = True
		Me._Lbl_size_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_17, CType(17, Short))
		Me._Lbl_size_17.Location = New System.Drawing.Point(554, 46)
		Me._Lbl_size_17.Name = "_Lbl_size_17"
		Me._Lbl_size_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_17.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_17.TabIndex = 90
		Me._Lbl_size_17.Text = "°"
		Me._Lbl_size_17.Visible = False
		'
		'_Lbl_size_7
		'
		Me._Lbl_size_7.AutoSize = True
		Me._Lbl_size_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_7, CType(7, Short))
		Me._Lbl_size_7.Location = New System.Drawing.Point(279, 72)
		Me._Lbl_size_7.Name = "_Lbl_size_7"
		Me._Lbl_size_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_7.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_7.TabIndex = 89
		Me._Lbl_size_7.Text = "mm"
		'
		'_Lbl_size_33
		'
		Me._Lbl_size_33.AutoSize = True
		Me._Lbl_size_33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_33, CType(33, Short))
		Me._Lbl_size_33.Location = New System.Drawing.Point(16, 134)
		Me._Lbl_size_33.Name = "_Lbl_size_33"
		Me._Lbl_size_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_33.Size = New System.Drawing.Size(183, 15)
		Me._Lbl_size_33.TabIndex = 88
		Me._Lbl_size_33.Text = "許容屈曲角（鉛直方向）"
		'
		'_Lbl_size_26
		'
		Me._Lbl_size_26.AutoSize = True
		Me._Lbl_size_26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_26, CType(26, Short))
		Me._Lbl_size_26.Location = New System.Drawing.Point(17, 102)
		Me._Lbl_size_26.Name = "_Lbl_size_26"
		Me._Lbl_size_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_26.Size = New System.Drawing.Size(183, 15)
		Me._Lbl_size_26.TabIndex = 87
		Me._Lbl_size_26.Text = "許容屈曲角（水平方向）"
		'
		'_Lbl_size_22
		'
		Me._Lbl_size_22.AutoSize = True
		Me._Lbl_size_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_22, CType(22, Short))
		Me._Lbl_size_22.Location = New System.Drawing.Point(219, 15)
		Me._Lbl_size_22.Name = "_Lbl_size_22"
		Me._Lbl_size_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_22.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_22.TabIndex = 86
		Me._Lbl_size_22.Text = "レベル１"
		'
		'_Lbl_size_40
		'
		Me._Lbl_size_40.AutoSize = True
		Me._Lbl_size_40.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_40.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_40, CType(40, Short))
		Me._Lbl_size_40.Location = New System.Drawing.Point(430, 72)
		Me._Lbl_size_40.Name = "_Lbl_size_40"
		Me._Lbl_size_40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_40.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_40.TabIndex = 85
		Me._Lbl_size_40.Text = "mm"
		'
		'_Lbl_size_41
		'
		Me._Lbl_size_41.AutoSize = True
		Me._Lbl_size_41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_41.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_41, CType(41, Short))
		Me._Lbl_size_41.Location = New System.Drawing.Point(555, 109)
		Me._Lbl_size_41.Name = "_Lbl_size_41"
		Me._Lbl_size_41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_41.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_41.TabIndex = 84
		Me._Lbl_size_41.Text = "°"
		Me._Lbl_size_41.Visible = False
		'
		'_Lbl_size_11
		'
		Me._Lbl_size_11.AutoSize = True
		Me._Lbl_size_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_11, CType(11, Short))
		Me._Lbl_size_11.Location = New System.Drawing.Point(17, 72)
		Me._Lbl_size_11.Name = "_Lbl_size_11"
		Me._Lbl_size_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_11.Size = New System.Drawing.Size(199, 15)
		Me._Lbl_size_11.TabIndex = 83
		Me._Lbl_size_11.Text = "屈曲角に対する抜け出し量"
		'
		'_Lbl_size_39
		'
		Me._Lbl_size_39.AutoSize = True
		Me._Lbl_size_39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_39.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_39, CType(39, Short))
		Me._Lbl_size_39.Location = New System.Drawing.Point(366, 15)
		Me._Lbl_size_39.Name = "_Lbl_size_39"
		Me._Lbl_size_39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_39.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_39.TabIndex = 82
		Me._Lbl_size_39.Text = "レベル２"
		'
		'_Lbl_size_35
		'
		Me._Lbl_size_35.AutoSize = True
		Me._Lbl_size_35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_35.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_35, CType(35, Short))
		Me._Lbl_size_35.Location = New System.Drawing.Point(555, 138)
		Me._Lbl_size_35.Name = "_Lbl_size_35"
		Me._Lbl_size_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_35.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_35.TabIndex = 81
		Me._Lbl_size_35.Text = "°"
		Me._Lbl_size_35.Visible = False
		'
		'_Lbl_size_24
		'
		Me._Lbl_size_24.AutoSize = True
		Me._Lbl_size_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_24, CType(24, Short))
		Me._Lbl_size_24.Location = New System.Drawing.Point(597, 47)
		Me._Lbl_size_24.Name = "_Lbl_size_24"
		Me._Lbl_size_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_24.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_24.TabIndex = 80
		Me._Lbl_size_24.Text = "′"
		Me._Lbl_size_24.Visible = False
		'
		'_Lbl_size_27
		'
		Me._Lbl_size_27.AutoSize = True
		Me._Lbl_size_27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_27, CType(27, Short))
		Me._Lbl_size_27.Location = New System.Drawing.Point(599, 78)
		Me._Lbl_size_27.Name = "_Lbl_size_27"
		Me._Lbl_size_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_27.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_27.TabIndex = 79
		Me._Lbl_size_27.Text = "′"
		Me._Lbl_size_27.Visible = False
		'
		'_Lbl_size_25
		'
		Me._Lbl_size_25.AutoSize = True
		Me._Lbl_size_25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_25, CType(25, Short))
		Me._Lbl_size_25.Location = New System.Drawing.Point(641, 46)
		Me._Lbl_size_25.Name = "_Lbl_size_25"
		Me._Lbl_size_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_25.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_25.TabIndex = 78
		Me._Lbl_size_25.Text = "″"
		Me._Lbl_size_25.Visible = False
		'
		'_Lbl_size_3
		'
		Me._Lbl_size_3.AutoSize = True
		Me._Lbl_size_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_3, CType(3, Short))
		Me._Lbl_size_3.Location = New System.Drawing.Point(643, 77)
		Me._Lbl_size_3.Name = "_Lbl_size_3"
		Me._Lbl_size_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_3.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_3.TabIndex = 77
		Me._Lbl_size_3.Text = "″"
		Me._Lbl_size_3.Visible = False
		'
		'_Lbl_size_36
		'
		Me._Lbl_size_36.AutoSize = True
		Me._Lbl_size_36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_36.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_36, CType(36, Short))
		Me._Lbl_size_36.Location = New System.Drawing.Point(599, 145)
		Me._Lbl_size_36.Name = "_Lbl_size_36"
		Me._Lbl_size_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_36.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_36.TabIndex = 76
		Me._Lbl_size_36.Text = "′"
		Me._Lbl_size_36.Visible = False
		'
		'_Lbl_size_38
		'
		Me._Lbl_size_38.AutoSize = True
		Me._Lbl_size_38.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_38.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_38, CType(38, Short))
		Me._Lbl_size_38.Location = New System.Drawing.Point(599, 111)
		Me._Lbl_size_38.Name = "_Lbl_size_38"
		Me._Lbl_size_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_38.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_38.TabIndex = 75
		Me._Lbl_size_38.Text = "′"
		Me._Lbl_size_38.Visible = False
		'
		'_Lbl_size_37
		'
		Me._Lbl_size_37.AutoSize = True
		Me._Lbl_size_37.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_37.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_37, CType(37, Short))
		Me._Lbl_size_37.Location = New System.Drawing.Point(643, 141)
		Me._Lbl_size_37.Name = "_Lbl_size_37"
		Me._Lbl_size_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_37.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_37.TabIndex = 74
		Me._Lbl_size_37.Text = "″"
		Me._Lbl_size_37.Visible = False
		'
		'_Lbl_size_34
		'
		Me._Lbl_size_34.AutoSize = True
		Me._Lbl_size_34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_34.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_34, CType(34, Short))
		Me._Lbl_size_34.Location = New System.Drawing.Point(643, 110)
		Me._Lbl_size_34.Name = "_Lbl_size_34"
		Me._Lbl_size_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_34.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_34.TabIndex = 73
		Me._Lbl_size_34.Text = "″"
		Me._Lbl_size_34.Visible = False
		'
		'_Frmkata_1
		'
		Me._Frmkata_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Frmkata_1.Controls.Add(Me._Opt_type_1)
		Me._Frmkata_1.Controls.Add(Me._Opt_type_0)
		Me._Frmkata_1.Controls.Add(Me._TxtZai_1)
		Me._Frmkata_1.Controls.Add(Me._TxtZai_0)
		Me._Frmkata_1.Controls.Add(Me._TxtZai_2)
		Me._Frmkata_1.Controls.Add(Me.cbogomu)
		Me._Frmkata_1.Controls.Add(Me._TxtZai_3)
		Me._Frmkata_1.Controls.Add(Me._TxtZai_4)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_2)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_14)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_15)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_16)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_18)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_19)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_28)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_29)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_30)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_31)
		Me._Frmkata_1.Controls.Add(Me._Lbl_size_32)
		Me._Frmkata_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmkata.SetIndex(Me._Frmkata_1, CType(1, Short))
		Me._Frmkata_1.Location = New System.Drawing.Point(5, 232)
		Me._Frmkata_1.Name = "_Frmkata_1"
		Me._Frmkata_1.Padding = New System.Windows.Forms.Padding(0)
		Me._Frmkata_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frmkata_1.Size = New System.Drawing.Size(661, 170)
		Me._Frmkata_1.TabIndex = 59
		Me._Frmkata_1.TabStop = False
		Me._Frmkata_1.Text = "＜継手情報＞"
		'
		'_Opt_type_1
		'
		Me._Opt_type_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_type_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_type_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_type.SetIndex(Me._Opt_type_1, CType(1, Short))
		Me._Opt_type_1.Location = New System.Drawing.Point(320, 135)
		Me._Opt_type_1.Name = "_Opt_type_1"
		Me._Opt_type_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_type_1.Size = New System.Drawing.Size(106, 27)
		Me._Opt_type_1.TabIndex = 22
		Me._Opt_type_1.TabStop = True
		Me._Opt_type_1.Text = "製品内蔵型"
		Me._Opt_type_1.UseVisualStyleBackColor = False
		'
		'_Opt_type_0
		'
		Me._Opt_type_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Opt_type_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Opt_type_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Opt_type.SetIndex(Me._Opt_type_0, CType(0, Short))
		Me._Opt_type_0.Location = New System.Drawing.Point(183, 135)
		Me._Opt_type_0.Name = "_Opt_type_0"
		Me._Opt_type_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Opt_type_0.Size = New System.Drawing.Size(122, 27)
		Me._Opt_type_0.TabIndex = 21
		Me._Opt_type_0.TabStop = True
		Me._Opt_type_0.Text = "部材間外付け"
		Me._Opt_type_0.UseVisualStyleBackColor = False
		'
		'_TxtZai_1
		'
		Me._TxtZai_1.AcceptsReturn = True
		Me._TxtZai_1.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_1, CType(1, Short))
		Me._TxtZai_1.Location = New System.Drawing.Point(160, 75)
		Me._TxtZai_1.MaxLength = 5
		Me._TxtZai_1.Name = "_TxtZai_1"
		Me._TxtZai_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_1.Size = New System.Drawing.Size(48, 22)
		Me._TxtZai_1.TabIndex = 17
		'
		'_TxtZai_0
		'
		Me._TxtZai_0.AcceptsReturn = True
		Me._TxtZai_0.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_0, CType(0, Short))
		Me._TxtZai_0.Location = New System.Drawing.Point(160, 25)
		Me._TxtZai_0.MaxLength = 6
		Me._TxtZai_0.Name = "_TxtZai_0"
		Me._TxtZai_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_0.Size = New System.Drawing.Size(57, 22)
		Me._TxtZai_0.TabIndex = 15
		'
		'_TxtZai_2
		'
		Me._TxtZai_2.AcceptsReturn = True
		Me._TxtZai_2.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_2, CType(2, Short))
		Me._TxtZai_2.Location = New System.Drawing.Point(160, 105)
		Me._TxtZai_2.MaxLength = 5
		Me._TxtZai_2.Name = "_TxtZai_2"
		Me._TxtZai_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_2.Size = New System.Drawing.Size(48, 22)
		Me._TxtZai_2.TabIndex = 19
		'
		'cbogomu
		'
		Me.cbogomu.BackColor = System.Drawing.SystemColors.Window
		Me.cbogomu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbogomu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbogomu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbogomu.Location = New System.Drawing.Point(393, 25)
		Me.cbogomu.Name = "cbogomu"
		Me.cbogomu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbogomu.Size = New System.Drawing.Size(86, 23)
		Me.cbogomu.TabIndex = 16
		'
		'_TxtZai_3
		'
		Me._TxtZai_3.AcceptsReturn = True
		Me._TxtZai_3.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_3, CType(3, Short))
		Me._TxtZai_3.Location = New System.Drawing.Point(250, 75)
		Me._TxtZai_3.MaxLength = 5
		Me._TxtZai_3.Name = "_TxtZai_3"
		Me._TxtZai_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_3.Size = New System.Drawing.Size(47, 22)
		Me._TxtZai_3.TabIndex = 18
		'
		'_TxtZai_4
		'
		Me._TxtZai_4.AcceptsReturn = True
		Me._TxtZai_4.BackColor = System.Drawing.SystemColors.Window
		Me._TxtZai_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TxtZai_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtZai.SetIndex(Me._TxtZai_4, CType(4, Short))
		Me._TxtZai_4.Location = New System.Drawing.Point(250, 105)
		Me._TxtZai_4.MaxLength = 5
		Me._TxtZai_4.Name = "_TxtZai_4"
		Me._TxtZai_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TxtZai_4.Size = New System.Drawing.Size(47, 22)
		Me._TxtZai_4.TabIndex = 20
		'
		'_Lbl_size_2
		'
		Me._Lbl_size_2.AutoSize = True
		Me._Lbl_size_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_2, CType(2, Short))
		Me._Lbl_size_2.Location = New System.Drawing.Point(24, 141)
		Me._Lbl_size_2.Name = "_Lbl_size_2"
		Me._Lbl_size_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_2.Size = New System.Drawing.Size(151, 15)
		Me._Lbl_size_2.TabIndex = 72
		Me._Lbl_size_2.Text = "可とう継ぎ手タイプ"
		'
		'_Lbl_size_14
		'
		Me._Lbl_size_14.AutoSize = True
		Me._Lbl_size_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_14, CType(14, Short))
		Me._Lbl_size_14.Location = New System.Drawing.Point(215, 110)
		Me._Lbl_size_14.Name = "_Lbl_size_14"
		Me._Lbl_size_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_14.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_14.TabIndex = 69
		Me._Lbl_size_14.Text = "mm"
		'
		'_Lbl_size_15
		'
		Me._Lbl_size_15.AutoSize = True
		Me._Lbl_size_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_15, CType(15, Short))
		Me._Lbl_size_15.Location = New System.Drawing.Point(215, 80)
		Me._Lbl_size_15.Name = "_Lbl_size_15"
		Me._Lbl_size_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_15.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_15.TabIndex = 68
		Me._Lbl_size_15.Text = "mm"
		'
		'_Lbl_size_16
		'
		Me._Lbl_size_16.AutoSize = True
		Me._Lbl_size_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_16, CType(16, Short))
		Me._Lbl_size_16.Location = New System.Drawing.Point(25, 25)
		Me._Lbl_size_16.Name = "_Lbl_size_16"
		Me._Lbl_size_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_16.Size = New System.Drawing.Size(135, 15)
		Me._Lbl_size_16.TabIndex = 67
		Me._Lbl_size_16.Text = "可とう性継手間隔"
		'
		'_Lbl_size_18
		'
		Me._Lbl_size_18.AutoSize = True
		Me._Lbl_size_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_18, CType(18, Short))
		Me._Lbl_size_18.Location = New System.Drawing.Point(225, 30)
		Me._Lbl_size_18.Name = "_Lbl_size_18"
		Me._Lbl_size_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_18.Size = New System.Drawing.Size(167, 15)
		Me._Lbl_size_18.TabIndex = 66
		Me._Lbl_size_18.Text = "m   可とうゴムの呼称"
		'
		'_Lbl_size_19
		'
		Me._Lbl_size_19.AutoSize = True
		Me._Lbl_size_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_19, CType(19, Short))
		Me._Lbl_size_19.Location = New System.Drawing.Point(25, 110)
		Me._Lbl_size_19.Name = "_Lbl_size_19"
		Me._Lbl_size_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_19.Size = New System.Drawing.Size(119, 15)
		Me._Lbl_size_19.TabIndex = 65
		Me._Lbl_size_19.Text = "許容目地開き量"
		'
		'_Lbl_size_28
		'
		Me._Lbl_size_28.AutoSize = True
		Me._Lbl_size_28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_28, CType(28, Short))
		Me._Lbl_size_28.Location = New System.Drawing.Point(155, 55)
		Me._Lbl_size_28.Name = "_Lbl_size_28"
		Me._Lbl_size_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_28.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_28.TabIndex = 64
		Me._Lbl_size_28.Text = "レベル１"
		'
		'_Lbl_size_29
		'
		Me._Lbl_size_29.AutoSize = True
		Me._Lbl_size_29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_29, CType(29, Short))
		Me._Lbl_size_29.Location = New System.Drawing.Point(305, 80)
		Me._Lbl_size_29.Name = "_Lbl_size_29"
		Me._Lbl_size_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_29.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_29.TabIndex = 63
		Me._Lbl_size_29.Text = "mm"
		'
		'_Lbl_size_30
		'
		Me._Lbl_size_30.AutoSize = True
		Me._Lbl_size_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_30, CType(30, Short))
		Me._Lbl_size_30.Location = New System.Drawing.Point(305, 110)
		Me._Lbl_size_30.Name = "_Lbl_size_30"
		Me._Lbl_size_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_30.Size = New System.Drawing.Size(23, 15)
		Me._Lbl_size_30.TabIndex = 62
		Me._Lbl_size_30.Text = "mm"
		'
		'_Lbl_size_31
		'
		Me._Lbl_size_31.AutoSize = True
		Me._Lbl_size_31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_31, CType(31, Short))
		Me._Lbl_size_31.Location = New System.Drawing.Point(25, 80)
		Me._Lbl_size_31.Name = "_Lbl_size_31"
		Me._Lbl_size_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_31.Size = New System.Drawing.Size(119, 15)
		Me._Lbl_size_31.TabIndex = 61
		Me._Lbl_size_31.Text = "許容伸縮変位量"
		'
		'_Lbl_size_32
		'
		Me._Lbl_size_32.AutoSize = True
		Me._Lbl_size_32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Lbl_size_32.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_size_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_size.SetIndex(Me._Lbl_size_32, CType(32, Short))
		Me._Lbl_size_32.Location = New System.Drawing.Point(245, 55)
		Me._Lbl_size_32.Name = "_Lbl_size_32"
		Me._Lbl_size_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_size_32.Size = New System.Drawing.Size(71, 15)
		Me._Lbl_size_32.TabIndex = 60
		Me._Lbl_size_32.Text = "レベル２"
		'
		'Joken2Dlg
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(674, 477)
		Me.ControlBox = False
		Me.Controls.Add(Me._Frmkata_3)
		Me.Controls.Add(Me._Frmkata_0)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me._Frmkata_2)
		Me.Controls.Add(Me._Frmkata_1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 162)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Joken2Dlg"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Tag = "2"
		Me.Text = "製品形状の入力"
		Me._Frmkata_3.ResumeLayout(False)
		Me._Frmkata_3.PerformLayout()
		Me._Frmkata_0.ResumeLayout(False)
		Me._Frmkata_0.PerformLayout()
		Me.Picture1.ResumeLayout(False)
		Me._Frmkata_2.ResumeLayout(False)
		Me._Frmkata_2.PerformLayout()
		Me._Frmkata_1.ResumeLayout(False)
		Me._Frmkata_1.PerformLayout()
		CType(Me.Frmkata, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LblJ4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Opt_ren, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Opt_type, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Opt_構造, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TxtSize, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TxtZai, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
