<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 液状化SYSEarth
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	' 基底クラスの Dispose をオーバーライドして、コンポーネントの後処理を行います.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です.
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmbkigo As System.Windows.Forms.ComboBox
	Public WithEvents cmdupdate As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents _Txt_sou_0 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_sou_4 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_sou_3 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_sou_2 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_sou_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_19 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Txt_sou As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です.
	'Windows フォーム デザイナを使用して変更できます.
	'コード エディタを使って変更しないでください.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmbkigo = New System.Windows.Forms.ComboBox()
    Me.cmdupdate = New System.Windows.Forms.Button()
    Me.cmdRemove = New System.Windows.Forms.Button()
    Me.cmdAdd = New System.Windows.Forms.Button()
    Me._Txt_sou_0 = New System.Windows.Forms.TextBox()
    Me._Txt_sou_4 = New System.Windows.Forms.TextBox()
    Me._Txt_sou_3 = New System.Windows.Forms.TextBox()
    Me._Txt_sou_2 = New System.Windows.Forms.TextBox()
    Me._Txt_sou_1 = New System.Windows.Forms.TextBox()
    Me.cmdOK = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me._Label1_1 = New System.Windows.Forms.Label()
    Me._Label1_6 = New System.Windows.Forms.Label()
    Me._Label1_3 = New System.Windows.Forms.Label()
    Me._Label1_8 = New System.Windows.Forms.Label()
    Me._Label1_7 = New System.Windows.Forms.Label()
    Me._Label1_2 = New System.Windows.Forms.Label()
    Me._Label1_19 = New System.Windows.Forms.Label()
    Me._Label1_0 = New System.Windows.Forms.Label()
    Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Txt_sou = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me.ListView1 = New System.Windows.Forms.ListView()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Txt_sou, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmbkigo
    '
    Me.cmbkigo.BackColor = System.Drawing.SystemColors.Window
    Me.cmbkigo.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmbkigo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbkigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmbkigo.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cmbkigo.Location = New System.Drawing.Point(440, 24)
    Me.cmbkigo.Name = "cmbkigo"
    Me.cmbkigo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmbkigo.Size = New System.Drawing.Size(53, 23)
    Me.cmbkigo.TabIndex = 17
    '
    'cmdupdate
    '
    Me.cmdupdate.BackColor = System.Drawing.SystemColors.Control
    Me.cmdupdate.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdupdate.Enabled = False
    Me.cmdupdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdupdate.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdupdate.Location = New System.Drawing.Point(496, 264)
    Me.cmdupdate.Name = "cmdupdate"
    Me.cmdupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdupdate.Size = New System.Drawing.Size(81, 25)
    Me.cmdupdate.TabIndex = 16
    Me.cmdupdate.Text = "変更(&L)"
    Me.cmdupdate.UseVisualStyleBackColor = False
    '
    'cmdRemove
    '
    Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
    Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdRemove.Enabled = False
    Me.cmdRemove.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdRemove.Location = New System.Drawing.Point(495, 232)
    Me.cmdRemove.Name = "cmdRemove"
    Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdRemove.Size = New System.Drawing.Size(80, 25)
    Me.cmdRemove.TabIndex = 15
    Me.cmdRemove.Text = "削除(&R)"
    Me.cmdRemove.UseVisualStyleBackColor = False
    '
    'cmdAdd
    '
    Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAdd.Enabled = False
    Me.cmdAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAdd.Location = New System.Drawing.Point(494, 200)
    Me.cmdAdd.Name = "cmdAdd"
    Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdAdd.Size = New System.Drawing.Size(81, 26)
    Me.cmdAdd.TabIndex = 14
    Me.cmdAdd.Text = "追加(&A)"
    Me.cmdAdd.UseVisualStyleBackColor = False
    '
    '_Txt_sou_0
    '
    Me._Txt_sou_0.AcceptsReturn = True
    Me._Txt_sou_0.BackColor = System.Drawing.SystemColors.Window
    Me._Txt_sou_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txt_sou_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txt_sou_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me._Txt_sou_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.Txt_sou.SetIndex(Me._Txt_sou_0, CType(0, Short))
    Me._Txt_sou_0.Location = New System.Drawing.Point(93, 24)
    Me._Txt_sou_0.MaxLength = 20
    Me._Txt_sou_0.Multiline = True
    Me._Txt_sou_0.Name = "_Txt_sou_0"
    Me._Txt_sou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txt_sou_0.Size = New System.Drawing.Size(280, 22)
    Me._Txt_sou_0.TabIndex = 13
    '
    '_Txt_sou_4
    '
    Me._Txt_sou_4.AcceptsReturn = True
    Me._Txt_sou_4.BackColor = System.Drawing.SystemColors.Window
    Me._Txt_sou_4.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txt_sou_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txt_sou_4.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txt_sou.SetIndex(Me._Txt_sou_4, CType(4, Short))
    Me._Txt_sou_4.Location = New System.Drawing.Point(192, 152)
    Me._Txt_sou_4.MaxLength = 5
    Me._Txt_sou_4.Name = "_Txt_sou_4"
    Me._Txt_sou_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txt_sou_4.Size = New System.Drawing.Size(51, 22)
    Me._Txt_sou_4.TabIndex = 12
    '
    '_Txt_sou_3
    '
    Me._Txt_sou_3.AcceptsReturn = True
    Me._Txt_sou_3.BackColor = System.Drawing.SystemColors.Window
    Me._Txt_sou_3.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txt_sou_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txt_sou_3.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txt_sou.SetIndex(Me._Txt_sou_3, CType(3, Short))
    Me._Txt_sou_3.Location = New System.Drawing.Point(192, 128)
    Me._Txt_sou_3.MaxLength = 5
    Me._Txt_sou_3.Name = "_Txt_sou_3"
    Me._Txt_sou_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txt_sou_3.Size = New System.Drawing.Size(51, 22)
    Me._Txt_sou_3.TabIndex = 10
    '
    '_Txt_sou_2
    '
    Me._Txt_sou_2.AcceptsReturn = True
    Me._Txt_sou_2.BackColor = System.Drawing.SystemColors.Window
    Me._Txt_sou_2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txt_sou_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txt_sou_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txt_sou.SetIndex(Me._Txt_sou_2, CType(2, Short))
    Me._Txt_sou_2.Location = New System.Drawing.Point(440, 99)
    Me._Txt_sou_2.MaxLength = 5
    Me._Txt_sou_2.Name = "_Txt_sou_2"
    Me._Txt_sou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txt_sou_2.Size = New System.Drawing.Size(50, 22)
    Me._Txt_sou_2.TabIndex = 8
    '
    '_Txt_sou_1
    '
    Me._Txt_sou_1.AcceptsReturn = True
    Me._Txt_sou_1.BackColor = System.Drawing.SystemColors.Window
    Me._Txt_sou_1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txt_sou_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txt_sou_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txt_sou.SetIndex(Me._Txt_sou_1, CType(1, Short))
    Me._Txt_sou_1.Location = New System.Drawing.Point(440, 74)
    Me._Txt_sou_1.MaxLength = 5
    Me._Txt_sou_1.Name = "_Txt_sou_1"
    Me._Txt_sou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txt_sou_1.Size = New System.Drawing.Size(50, 22)
    Me._Txt_sou_1.TabIndex = 7
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOK.Location = New System.Drawing.Point(496, 416)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdOK.Size = New System.Drawing.Size(81, 23)
    Me.cmdOK.TabIndex = 1
    Me.cmdOK.Text = "設定"
    Me.cmdOK.UseVisualStyleBackColor = False
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel.Location = New System.Drawing.Point(584, 416)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
    Me.cmdCancel.TabIndex = 0
    Me.cmdCancel.Text = "閉じる"
    Me.cmdCancel.UseVisualStyleBackColor = False
    '
    '_Label1_1
    '
    Me._Label1_1.AutoSize = True
    Me._Label1_1.BackColor = System.Drawing.Color.Transparent
    Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
    Me._Label1_1.Location = New System.Drawing.Point(224, 54)
    Me._Label1_1.Name = "_Label1_1"
    Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_1.Size = New System.Drawing.Size(11, 11)
    Me._Label1_1.TabIndex = 19
    Me._Label1_1.Text = "3"
    '
    '_Label1_6
    '
    Me._Label1_6.AutoSize = True
    Me._Label1_6.BackColor = System.Drawing.Color.Transparent
    Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
    Me._Label1_6.Location = New System.Drawing.Point(32, 128)
    Me._Label1_6.Name = "_Label1_6"
    Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_6.Size = New System.Drawing.Size(167, 15)
    Me._Label1_6.TabIndex = 11
    Me._Label1_6.Text = "細粒分含有率 FC（%）"
    '
    '_Label1_3
    '
    Me._Label1_3.AutoSize = True
    Me._Label1_3.BackColor = System.Drawing.Color.Transparent
    Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
    Me._Label1_3.Location = New System.Drawing.Point(31, 152)
    Me._Label1_3.Name = "_Label1_3"
    Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_3.Size = New System.Drawing.Size(143, 15)
    Me._Label1_3.TabIndex = 9
    Me._Label1_3.Text = "50%平均粒径（mm）"
    '
    '_Label1_8
    '
    Me._Label1_8.AutoSize = True
    Me._Label1_8.BackColor = System.Drawing.Color.Transparent
    Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
    Me._Label1_8.Location = New System.Drawing.Point(32, 104)
    Me._Label1_8.Name = "_Label1_8"
    Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_8.Size = New System.Drawing.Size(391, 15)
    Me._Label1_8.TabIndex = 6
    Me._Label1_8.Text = "地下水位面より深い位置での土の単位体積重量：γt2"
    '
    '_Label1_7
    '
    Me._Label1_7.AutoSize = True
    Me._Label1_7.BackColor = System.Drawing.Color.Transparent
    Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
    Me._Label1_7.Location = New System.Drawing.Point(31, 81)
    Me._Label1_7.Name = "_Label1_7"
    Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_7.Size = New System.Drawing.Size(391, 15)
    Me._Label1_7.TabIndex = 5
    Me._Label1_7.Text = "地下水位面より浅い位置での土の単位体積重量：γt1"
    '
    '_Label1_2
    '
    Me._Label1_2.AutoSize = True
    Me._Label1_2.BackColor = System.Drawing.Color.Transparent
    Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
    Me._Label1_2.Location = New System.Drawing.Point(24, 56)
    Me._Label1_2.Name = "_Label1_2"
    Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_2.Size = New System.Drawing.Size(231, 15)
    Me._Label1_2.TabIndex = 4
    Me._Label1_2.Text = "《土の単位体積重量》(kN/m  )"
    '
    '_Label1_19
    '
    Me._Label1_19.AutoSize = True
    Me._Label1_19.BackColor = System.Drawing.Color.Transparent
    Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_19, CType(19, Short))
    Me._Label1_19.Location = New System.Drawing.Point(401, 27)
    Me._Label1_19.Name = "_Label1_19"
    Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_19.Size = New System.Drawing.Size(39, 15)
    Me._Label1_19.TabIndex = 3
    Me._Label1_19.Text = "記号"
    '
    '_Label1_0
    '
    Me._Label1_0.AutoSize = True
    Me._Label1_0.BackColor = System.Drawing.Color.Transparent
    Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
    Me._Label1_0.Location = New System.Drawing.Point(35, 27)
    Me._Label1_0.Name = "_Label1_0"
    Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label1_0.Size = New System.Drawing.Size(55, 15)
    Me._Label1_0.TabIndex = 2
    Me._Label1_0.Text = "層区分"
    '
    'ListView1
    '
    Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.ListView1.Location = New System.Drawing.Point(24, 192)
    Me.ListView1.Name = "ListView1"
    Me.ListView1.Size = New System.Drawing.Size(443, 251)
    Me.ListView1.TabIndex = 20
    Me.ListView1.UseCompatibleStateImageBehavior = False
    '
    '液状化SYSEarth
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(686, 469)
    Me.ControlBox = False
    Me.Controls.Add(Me.ListView1)
    Me.Controls.Add(Me.cmbkigo)
    Me.Controls.Add(Me.cmdupdate)
    Me.Controls.Add(Me.cmdRemove)
    Me.Controls.Add(Me.cmdAdd)
    Me.Controls.Add(Me._Txt_sou_0)
    Me.Controls.Add(Me._Txt_sou_4)
    Me.Controls.Add(Me._Txt_sou_3)
    Me.Controls.Add(Me._Txt_sou_2)
    Me.Controls.Add(Me._Txt_sou_1)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me._Label1_1)
    Me.Controls.Add(Me._Label1_6)
    Me.Controls.Add(Me._Label1_3)
    Me.Controls.Add(Me._Label1_8)
    Me.Controls.Add(Me._Label1_7)
    Me.Controls.Add(Me._Label1_2)
    Me.Controls.Add(Me._Label1_19)
    Me.Controls.Add(Me._Label1_0)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(92, 172)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "液状化SYSEarth"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "土質"
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Txt_sou, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
#End Region
End Class
