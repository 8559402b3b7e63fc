<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Join2Dlg
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents cmdPic As System.Windows.Forms.Button
	Public WithEvents _Txt_xy_11 As System.Windows.Forms.TextBox
	Public WithEvents cmdCalc As System.Windows.Forms.Button
	Public WithEvents cmdClear As System.Windows.Forms.Button
	Public WithEvents _Txt_xy_10 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_9 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_8 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_7 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_6 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_5 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_4 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_3 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_2 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_xy_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents _Txt_xy_0 As System.Windows.Forms.TextBox
	Public WithEvents _Lbl_Size_0 As System.Windows.Forms.Label
	Public WithEvents FrmSize As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents _Lbl_Size_1 As System.Windows.Forms.Label
	Public WithEvents _Lbl_Size_2 As System.Windows.Forms.Label
	Public WithEvents Lbl_Size As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Txt_xy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPic = New System.Windows.Forms.Button
        Me._Txt_xy_11 = New System.Windows.Forms.TextBox
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me._Txt_xy_10 = New System.Windows.Forms.TextBox
        Me._Txt_xy_9 = New System.Windows.Forms.TextBox
        Me._Txt_xy_8 = New System.Windows.Forms.TextBox
        Me._Txt_xy_7 = New System.Windows.Forms.TextBox
        Me._Txt_xy_6 = New System.Windows.Forms.TextBox
        Me._Txt_xy_5 = New System.Windows.Forms.TextBox
        Me._Txt_xy_4 = New System.Windows.Forms.TextBox
        Me._Txt_xy_3 = New System.Windows.Forms.TextBox
        Me._Txt_xy_2 = New System.Windows.Forms.TextBox
        Me._Txt_xy_1 = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me._Txt_xy_0 = New System.Windows.Forms.TextBox
        Me.FrmSize = New System.Windows.Forms.GroupBox
        Me._Lbl_Size_0 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me._Lbl_Size_1 = New System.Windows.Forms.Label
        Me._Lbl_Size_2 = New System.Windows.Forms.Label
        Me.Lbl_Size = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Txt_xy = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ListViewXY = New System.Windows.Forms.ListView
        Me.FrmSize.SuspendLayout()
        CType(Me.Lbl_Size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_xy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPic
        '
        Me.cmdPic.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPic.Location = New System.Drawing.Point(669, 18)
        Me.cmdPic.Name = "cmdPic"
        Me.cmdPic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPic.Size = New System.Drawing.Size(81, 51)
        Me.cmdPic.TabIndex = 24
        Me.cmdPic.Text = "PC鋼材配置図"
        Me.cmdPic.UseVisualStyleBackColor = False
        '
        '_Txt_xy_11
        '
        Me._Txt_xy_11.AcceptsReturn = True
        Me._Txt_xy_11.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_11, CType(11, Short))
        Me._Txt_xy_11.Location = New System.Drawing.Point(356, 106)
        Me._Txt_xy_11.MaxLength = 5
        Me._Txt_xy_11.Name = "_Txt_xy_11"
        Me._Txt_xy_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_11.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_11.TabIndex = 0
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(670, 260)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(81, 21)
        Me.cmdCalc.TabIndex = 16
        Me.cmdCalc.Text = "自動配筋"
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Enabled = False
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(670, 230)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(81, 21)
        Me.cmdClear.TabIndex = 15
        Me.cmdClear.Text = "クリア(&C)"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        '_Txt_xy_10
        '
        Me._Txt_xy_10.AcceptsReturn = True
        Me._Txt_xy_10.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_10, CType(10, Short))
        Me._Txt_xy_10.Location = New System.Drawing.Point(607, 316)
        Me._Txt_xy_10.MaxLength = 5
        Me._Txt_xy_10.Name = "_Txt_xy_10"
        Me._Txt_xy_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_10.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_10.TabIndex = 11
        '
        '_Txt_xy_9
        '
        Me._Txt_xy_9.AcceptsReturn = True
        Me._Txt_xy_9.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_9, CType(9, Short))
        Me._Txt_xy_9.Location = New System.Drawing.Point(553, 316)
        Me._Txt_xy_9.MaxLength = 5
        Me._Txt_xy_9.Name = "_Txt_xy_9"
        Me._Txt_xy_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_9.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_9.TabIndex = 10
        '
        '_Txt_xy_8
        '
        Me._Txt_xy_8.AcceptsReturn = True
        Me._Txt_xy_8.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_8, CType(8, Short))
        Me._Txt_xy_8.Location = New System.Drawing.Point(500, 316)
        Me._Txt_xy_8.MaxLength = 5
        Me._Txt_xy_8.Name = "_Txt_xy_8"
        Me._Txt_xy_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_8.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_8.TabIndex = 9
        '
        '_Txt_xy_7
        '
        Me._Txt_xy_7.AcceptsReturn = True
        Me._Txt_xy_7.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_7, CType(7, Short))
        Me._Txt_xy_7.Location = New System.Drawing.Point(447, 316)
        Me._Txt_xy_7.MaxLength = 5
        Me._Txt_xy_7.Name = "_Txt_xy_7"
        Me._Txt_xy_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_7.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_7.TabIndex = 8
        '
        '_Txt_xy_6
        '
        Me._Txt_xy_6.AcceptsReturn = True
        Me._Txt_xy_6.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_6, CType(6, Short))
        Me._Txt_xy_6.Location = New System.Drawing.Point(393, 316)
        Me._Txt_xy_6.MaxLength = 5
        Me._Txt_xy_6.Name = "_Txt_xy_6"
        Me._Txt_xy_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_6.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_6.TabIndex = 7
        '
        '_Txt_xy_5
        '
        Me._Txt_xy_5.AcceptsReturn = True
        Me._Txt_xy_5.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_5, CType(5, Short))
        Me._Txt_xy_5.Location = New System.Drawing.Point(340, 316)
        Me._Txt_xy_5.MaxLength = 5
        Me._Txt_xy_5.Name = "_Txt_xy_5"
        Me._Txt_xy_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_5.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_5.TabIndex = 6
        '
        '_Txt_xy_4
        '
        Me._Txt_xy_4.AcceptsReturn = True
        Me._Txt_xy_4.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_4, CType(4, Short))
        Me._Txt_xy_4.Location = New System.Drawing.Point(287, 316)
        Me._Txt_xy_4.MaxLength = 5
        Me._Txt_xy_4.Name = "_Txt_xy_4"
        Me._Txt_xy_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_4.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_4.TabIndex = 5
        '
        '_Txt_xy_3
        '
        Me._Txt_xy_3.AcceptsReturn = True
        Me._Txt_xy_3.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_3, CType(3, Short))
        Me._Txt_xy_3.Location = New System.Drawing.Point(233, 316)
        Me._Txt_xy_3.MaxLength = 5
        Me._Txt_xy_3.Name = "_Txt_xy_3"
        Me._Txt_xy_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_3.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_3.TabIndex = 4
        '
        '_Txt_xy_2
        '
        Me._Txt_xy_2.AcceptsReturn = True
        Me._Txt_xy_2.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_2, CType(2, Short))
        Me._Txt_xy_2.Location = New System.Drawing.Point(180, 315)
        Me._Txt_xy_2.MaxLength = 5
        Me._Txt_xy_2.Name = "_Txt_xy_2"
        Me._Txt_xy_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_2.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_2.TabIndex = 3
        '
        '_Txt_xy_1
        '
        Me._Txt_xy_1.AcceptsReturn = True
        Me._Txt_xy_1.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_1, CType(1, Short))
        Me._Txt_xy_1.Location = New System.Drawing.Point(125, 315)
        Me._Txt_xy_1.MaxLength = 5
        Me._Txt_xy_1.Name = "_Txt_xy_1"
        Me._Txt_xy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_1.Size = New System.Drawing.Size(47, 22)
        Me._Txt_xy_1.TabIndex = 2
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(670, 140)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(81, 24)
        Me.cmdAdd.TabIndex = 12
        Me.cmdAdd.Text = "追加(&A)"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        '_Txt_xy_0
        '
        Me._Txt_xy_0.AcceptsReturn = True
        Me._Txt_xy_0.BackColor = System.Drawing.SystemColors.Window
        Me._Txt_xy_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt_xy_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt_xy.SetIndex(Me._Txt_xy_0, CType(0, Short))
        Me._Txt_xy_0.Location = New System.Drawing.Point(30, 315)
        Me._Txt_xy_0.MaxLength = 0
        Me._Txt_xy_0.Name = "_Txt_xy_0"
        Me._Txt_xy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt_xy_0.Size = New System.Drawing.Size(89, 22)
        Me._Txt_xy_0.TabIndex = 1
        '
        'FrmSize
        '
        Me.FrmSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrmSize.Controls.Add(Me._Lbl_Size_0)
        Me.FrmSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrmSize.Location = New System.Drawing.Point(32, 8)
        Me.FrmSize.Name = "FrmSize"
        Me.FrmSize.Padding = New System.Windows.Forms.Padding(0)
        Me.FrmSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmSize.Size = New System.Drawing.Size(616, 57)
        Me.FrmSize.TabIndex = 20
        Me.FrmSize.TabStop = False
        Me.FrmSize.Text = "形状寸法(m)"
        '
        '_Lbl_Size_0
        '
        Me._Lbl_Size_0.AutoSize = True
        Me._Lbl_Size_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Lbl_Size_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_Size_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Size.SetIndex(Me._Lbl_Size_0, CType(0, Short))
        Me._Lbl_Size_0.Location = New System.Drawing.Point(7, 24)
        Me._Lbl_Size_0.Name = "_Lbl_Size_0"
        Me._Lbl_Size_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_Size_0.Size = New System.Drawing.Size(0, 15)
        Me._Lbl_Size_0.TabIndex = 22
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(680, 352)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(76, 26)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(592, 352)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(76, 26)
        Me.cmdOK.TabIndex = 17
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.Enabled = False
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(670, 200)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(81, 23)
        Me.cmdUpdate.TabIndex = 14
        Me.cmdUpdate.Text = "変更(&L)"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(670, 170)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(81, 24)
        Me.cmdRemove.TabIndex = 13
        Me.cmdRemove.Text = "削除(&R)"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        '_Lbl_Size_1
        '
        Me._Lbl_Size_1.AutoSize = True
        Me._Lbl_Size_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Lbl_Size_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_Size_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Size.SetIndex(Me._Lbl_Size_1, CType(1, Short))
        Me._Lbl_Size_1.Location = New System.Drawing.Point(195, 112)
        Me._Lbl_Size_1.Name = "_Lbl_Size_1"
        Me._Lbl_Size_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_Size_1.Size = New System.Drawing.Size(167, 15)
        Me._Lbl_Size_1.TabIndex = 23
        Me._Lbl_Size_1.Text = "ハンチからの距離(mm)"
        '
        '_Lbl_Size_2
        '
        Me._Lbl_Size_2.AutoSize = True
        Me._Lbl_Size_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Lbl_Size_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_Size_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_Size.SetIndex(Me._Lbl_Size_2, CType(2, Short))
        Me._Lbl_Size_2.Location = New System.Drawing.Point(32, 113)
        Me._Lbl_Size_2.Name = "_Lbl_Size_2"
        Me._Lbl_Size_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_Size_2.Size = New System.Drawing.Size(151, 15)
        Me._Lbl_Size_2.TabIndex = 21
        Me._Lbl_Size_2.Text = "＜配置座標（ｍ）＞"
        '
        'ListViewXY
        '
        Me.ListViewXY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListViewXY.Location = New System.Drawing.Point(28, 137)
        Me.ListViewXY.Name = "ListViewXY"
        Me.ListViewXY.Size = New System.Drawing.Size(636, 173)
        Me.ListViewXY.TabIndex = 25
        Me.ListViewXY.UseCompatibleStateImageBehavior = False
        '
        'Join2Dlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(768, 388)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListViewXY)
        Me.Controls.Add(Me.cmdPic)
        Me.Controls.Add(Me._Txt_xy_11)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me._Txt_xy_10)
        Me.Controls.Add(Me._Txt_xy_9)
        Me.Controls.Add(Me._Txt_xy_8)
        Me.Controls.Add(Me._Txt_xy_7)
        Me.Controls.Add(Me._Txt_xy_6)
        Me.Controls.Add(Me._Txt_xy_5)
        Me.Controls.Add(Me._Txt_xy_4)
        Me.Controls.Add(Me._Txt_xy_3)
        Me.Controls.Add(Me._Txt_xy_2)
        Me.Controls.Add(Me._Txt_xy_1)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me._Txt_xy_0)
        Me.Controls.Add(Me.FrmSize)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me._Lbl_Size_1)
        Me.Controls.Add(Me._Lbl_Size_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(20, 138)
        Me.Name = "Join2Dlg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "鋼材配置の入力"
        Me.FrmSize.ResumeLayout(False)
        Me.FrmSize.PerformLayout()
        CType(Me.Lbl_Size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_xy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents ListViewXY As System.Windows.Forms.ListView
#End Region 
End Class
