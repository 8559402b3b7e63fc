<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class koujiDlg
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	Public WithEvents _Txtkouji_2 As System.Windows.Forms.TextBox
	Public WithEvents _Txtkouji_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents _Txtkouji_0 As System.Windows.Forms.TextBox
	Public WithEvents _Lbl_size_2 As System.Windows.Forms.Label
	Public WithEvents _Lbl_size_1 As System.Windows.Forms.Label
	Public WithEvents _Lbl_size_0 As System.Windows.Forms.Label
	Public WithEvents Lbl_size As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Txtkouji As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me._Txtkouji_2 = New System.Windows.Forms.TextBox
    Me._Txtkouji_1 = New System.Windows.Forms.TextBox
    Me.cmdOK = New System.Windows.Forms.Button
    Me._Txtkouji_0 = New System.Windows.Forms.TextBox
    Me._Lbl_size_2 = New System.Windows.Forms.Label
    Me._Lbl_size_1 = New System.Windows.Forms.Label
    Me._Lbl_size_0 = New System.Windows.Forms.Label
    Me.Lbl_size = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Txtkouji = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Txtkouji, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    '_Txtkouji_2
    '
    Me._Txtkouji_2.AcceptsReturn = True
    Me._Txtkouji_2.BackColor = System.Drawing.SystemColors.Window
    Me._Txtkouji_2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txtkouji_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txtkouji_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txtkouji.SetIndex(Me._Txtkouji_2, CType(2, Short))
    Me._Txtkouji_2.Location = New System.Drawing.Point(70, 90)
    Me._Txtkouji_2.MaxLength = 40
    Me._Txtkouji_2.Name = "_Txtkouji_2"
    Me._Txtkouji_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txtkouji_2.Size = New System.Drawing.Size(329, 22)
    Me._Txtkouji_2.TabIndex = 5
    '
    '_Txtkouji_1
    '
    Me._Txtkouji_1.AcceptsReturn = True
    Me._Txtkouji_1.BackColor = System.Drawing.SystemColors.Window
    Me._Txtkouji_1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txtkouji_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txtkouji_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txtkouji.SetIndex(Me._Txtkouji_1, CType(1, Short))
    Me._Txtkouji_1.Location = New System.Drawing.Point(70, 55)
    Me._Txtkouji_1.MaxLength = 40
    Me._Txtkouji_1.Name = "_Txtkouji_1"
    Me._Txtkouji_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txtkouji_1.Size = New System.Drawing.Size(329, 22)
    Me._Txtkouji_1.TabIndex = 1
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOK.Location = New System.Drawing.Point(170, 124)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdOK.Size = New System.Drawing.Size(76, 25)
    Me.cmdOK.TabIndex = 2
    Me.cmdOK.Text = "OK"
    Me.cmdOK.UseVisualStyleBackColor = False
    '
    '_Txtkouji_0
    '
    Me._Txtkouji_0.AcceptsReturn = True
    Me._Txtkouji_0.BackColor = System.Drawing.SystemColors.Window
    Me._Txtkouji_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._Txtkouji_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Txtkouji_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me._Txtkouji_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.Txtkouji.SetIndex(Me._Txtkouji_0, CType(0, Short))
    Me._Txtkouji_0.Location = New System.Drawing.Point(70, 20)
    Me._Txtkouji_0.MaxLength = 40
    Me._Txtkouji_0.Name = "_Txtkouji_0"
    Me._Txtkouji_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Txtkouji_0.Size = New System.Drawing.Size(329, 22)
    Me._Txtkouji_0.TabIndex = 0
    '
    '_Lbl_size_2
    '
    Me._Lbl_size_2.AutoSize = True
    Me._Lbl_size_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._Lbl_size_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lbl_size_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Lbl_size_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Lbl_size.SetIndex(Me._Lbl_size_2, CType(2, Short))
    Me._Lbl_size_2.Location = New System.Drawing.Point(18, 93)
    Me._Lbl_size_2.Name = "_Lbl_size_2"
    Me._Lbl_size_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lbl_size_2.Size = New System.Drawing.Size(55, 15)
    Me._Lbl_size_2.TabIndex = 6
    Me._Lbl_size_2.Text = "社　名"
    '
    '_Lbl_size_1
    '
    Me._Lbl_size_1.AutoSize = True
    Me._Lbl_size_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._Lbl_size_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lbl_size_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Lbl_size_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Lbl_size.SetIndex(Me._Lbl_size_1, CType(1, Short))
    Me._Lbl_size_1.Location = New System.Drawing.Point(16, 58)
    Me._Lbl_size_1.Name = "_Lbl_size_1"
    Me._Lbl_size_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lbl_size_1.Size = New System.Drawing.Size(63, 15)
    Me._Lbl_size_1.TabIndex = 4
    Me._Lbl_size_1.Text = "設計No."
    '
    '_Lbl_size_0
    '
    Me._Lbl_size_0.AutoSize = True
    Me._Lbl_size_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._Lbl_size_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Lbl_size_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Lbl_size_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Lbl_size.SetIndex(Me._Lbl_size_0, CType(0, Short))
    Me._Lbl_size_0.Location = New System.Drawing.Point(16, 24)
    Me._Lbl_size_0.Name = "_Lbl_size_0"
    Me._Lbl_size_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Lbl_size_0.Size = New System.Drawing.Size(55, 15)
    Me._Lbl_size_0.TabIndex = 3
    Me._Lbl_size_0.Text = "提出先"
    '
    'koujiDlg
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(416, 156)
    Me.ControlBox = False
    Me.Controls.Add(Me._Txtkouji_2)
    Me.Controls.Add(Me._Txtkouji_1)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me._Txtkouji_0)
    Me.Controls.Add(Me._Lbl_size_2)
    Me.Controls.Add(Me._Lbl_size_1)
    Me.Controls.Add(Me._Lbl_size_0)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Location = New System.Drawing.Point(70, 298)
    Me.Name = "koujiDlg"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "表紙"
    CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Txtkouji, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
#End Region 
End Class
