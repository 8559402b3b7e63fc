<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SYSEarth
#Region "Windows フォーム デザイナによって生成されたコード "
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
	Public WithEvents cmbkigo As System.Windows.Forms.ComboBox
	Public WithEvents cmdupdate As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents _Txt_sou_0 As System.Windows.Forms.TextBox
	Public WithEvents _Txt_sou_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_19 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Txt_sou As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmbkigo = New System.Windows.Forms.ComboBox
		Me.cmdupdate = New System.Windows.Forms.Button
		Me.cmdRemove = New System.Windows.Forms.Button
		Me.cmdAdd = New System.Windows.Forms.Button
		Me._Txt_sou_0 = New System.Windows.Forms.TextBox
		Me._Txt_sou_1 = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me._Label1_19 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Txt_sou = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.ListView1 = New System.Windows.Forms.ListView
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Txt_sou, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmbkigo.BackColor = System.Drawing.SystemColors.Window
		Me.cmbkigo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbkigo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbkigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmbkigo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbkigo.Location = New System.Drawing.Point(92, 51)
		Me.cmbkigo.Name = "cmbkigo"
		Me.cmbkigo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbkigo.Size = New System.Drawing.Size(53, 23)
		Me.cmbkigo.TabIndex = 10
		Me.cmdupdate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdupdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdupdate.Enabled = False
		Me.cmdupdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdupdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdupdate.Location = New System.Drawing.Point(334, 189)
		Me.cmdupdate.Name = "cmdupdate"
		Me.cmdupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdupdate.Size = New System.Drawing.Size(81, 24)
		Me.cmdupdate.TabIndex = 9
		Me.cmdupdate.Text = "変更(&L)"
		Me.cmdupdate.UseVisualStyleBackColor = False
		Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemove.Enabled = False
		Me.cmdRemove.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemove.Location = New System.Drawing.Point(333, 157)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemove.Size = New System.Drawing.Size(80, 24)
		Me.cmdRemove.TabIndex = 8
		Me.cmdRemove.Text = "削除(&R)"
		Me.cmdRemove.UseVisualStyleBackColor = False
		Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd.Enabled = False
		Me.cmdAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd.Location = New System.Drawing.Point(332, 125)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd.Size = New System.Drawing.Size(81, 24)
		Me.cmdAdd.TabIndex = 7
		Me.cmdAdd.Text = "追加(&A)"
		Me.cmdAdd.UseVisualStyleBackColor = False
		Me._Txt_sou_0.AcceptsReturn = True
		Me._Txt_sou_0.BackColor = System.Drawing.SystemColors.Window
		Me._Txt_sou_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txt_sou_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Txt_sou_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Txt_sou_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.Txt_sou.SetIndex(Me._Txt_sou_0, CType(0, Short))
		Me._Txt_sou_0.Location = New System.Drawing.Point(90, 24)
		Me._Txt_sou_0.MaxLength = 20
		Me._Txt_sou_0.Multiline = True
		Me._Txt_sou_0.Name = "_Txt_sou_0"
		Me._Txt_sou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txt_sou_0.Size = New System.Drawing.Size(280, 22)
		Me._Txt_sou_0.TabIndex = 6
		Me._Txt_sou_1.AcceptsReturn = True
		Me._Txt_sou_1.BackColor = System.Drawing.SystemColors.Window
		Me._Txt_sou_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Txt_sou_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Txt_sou_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txt_sou.SetIndex(Me._Txt_sou_1, CType(1, Short))
		Me._Txt_sou_1.Location = New System.Drawing.Point(309, 84)
		Me._Txt_sou_1.MaxLength = 5
		Me._Txt_sou_1.Name = "_Txt_sou_1"
		Me._Txt_sou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Txt_sou_1.Size = New System.Drawing.Size(50, 22)
		Me._Txt_sou_1.TabIndex = 5
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(130, 383)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(81, 24)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "設定"
		Me.cmdOK.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(218, 383)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 24)
		Me.cmdCancel.TabIndex = 0
		Me.cmdCancel.Text = "閉じる"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me._Label1_1.AutoSize = True
		Me._Label1_1.BackColor = System.Drawing.Color.Transparent
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(258, 81)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(11, 11)
		Me._Label1_1.TabIndex = 12
		Me._Label1_1.Text = "3"
		Me._Label1_2.AutoSize = True
		Me._Label1_2.BackColor = System.Drawing.Color.Transparent
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(36, 83)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(255, 15)
		Me._Label1_2.TabIndex = 4
		Me._Label1_2.Text = "土の単位体積重量：γt1  (kN/m )"
		Me._Label1_19.AutoSize = True
		Me._Label1_19.BackColor = System.Drawing.Color.Transparent
		Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_19, CType(19, Short))
		Me._Label1_19.Location = New System.Drawing.Point(35, 54)
		Me._Label1_19.Name = "_Label1_19"
		Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_19.Size = New System.Drawing.Size(55, 15)
		Me._Label1_19.TabIndex = 3
		Me._Label1_19.Text = "記　号"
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
		Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ListView1.Location = New System.Drawing.Point(33, 123)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(287, 245)
		Me.ListView1.TabIndex = 13
		Me.ListView1.UseCompatibleStateImageBehavior = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(432, 419)
		Me.ControlBox = False
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.cmbkigo)
		Me.Controls.Add(Me.cmdupdate)
		Me.Controls.Add(Me.cmdRemove)
		Me.Controls.Add(Me.cmdAdd)
		Me.Controls.Add(Me._Txt_sou_0)
		Me.Controls.Add(Me._Txt_sou_1)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me._Label1_1)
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
		Me.Name = "SYSEarth"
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
