<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SYSTani
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents _Page_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Page_3 As System.Windows.Forms.RadioButton
	Public WithEvents _lblPrint_1 As System.Windows.Forms.Label
	Public WithEvents _Frmkou_2 As System.Windows.Forms.GroupBox
	Public WithEvents _Page_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Page_0 As System.Windows.Forms.RadioButton
	Public WithEvents _lblPrint_2 As System.Windows.Forms.Label
	Public WithEvents _Frmkou_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _lblPrint_0 As System.Windows.Forms.Label
	Public WithEvents Frmkou As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents Page As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents lblPrint As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SYSTani))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Frmkou_2 = New System.Windows.Forms.GroupBox()
        Me._Page_2 = New System.Windows.Forms.RadioButton()
        Me._Page_3 = New System.Windows.Forms.RadioButton()
        Me._lblPrint_1 = New System.Windows.Forms.Label()
        Me._Frmkou_1 = New System.Windows.Forms.GroupBox()
        Me._Page_1 = New System.Windows.Forms.RadioButton()
        Me._Page_0 = New System.Windows.Forms.RadioButton()
        Me._lblPrint_2 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._lblPrint_0 = New System.Windows.Forms.Label()
        Me.Frmkou = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Page = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.lblPrint = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me._Frmkou_2.SuspendLayout()
        Me._Frmkou_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.Frmkou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "印刷項目"
        Me.ClientSize = New System.Drawing.Size(371, 188)
        Me.Location = New System.Drawing.Point(624, 521)
        Me.ControlBox = False
        Me.Font = New System.Drawing.Font("ＭＳ 明朝", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "SYSTani"
        '
        '_Frmkou_2
        '
        Me._Frmkou_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Frmkou_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frmkou_2.Size = New System.Drawing.Size(346, 53)
        Me._Frmkou_2.Location = New System.Drawing.Point(16, 96)
        Me._Frmkou_2.TabIndex = 7
        Me._Frmkou_2.Visible = False
        Me._Frmkou_2.Enabled = True
        Me._Frmkou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frmkou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frmkou_2.Padding = New System.Windows.Forms.Padding(0)
        Me._Frmkou_2.Name = "_Frmkou_2"
        '
        '_Page_2
        '
        Me._Page_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Page_2.Text = "出力する"
        Me._Page_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Page_2.Size = New System.Drawing.Size(89, 25)
        Me._Page_2.Location = New System.Drawing.Point(85, 20)
        Me._Page_2.TabIndex = 9
        Me._Page_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_2.CausesValidation = True
        Me._Page_2.Enabled = True
        Me._Page_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Page_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Page_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Page_2.Appearance = System.Windows.Forms.Appearance.Normal
        Me._Page_2.TabStop = True
        Me._Page_2.Checked = False
        Me._Page_2.Visible = True
        Me._Page_2.Name = "_Page_2"
        '
        '_Page_3
        '
        Me._Page_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Page_3.Text = "出力しない"
        Me._Page_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Page_3.Size = New System.Drawing.Size(121, 25)
        Me._Page_3.Location = New System.Drawing.Point(215, 20)
        Me._Page_3.TabIndex = 8
        Me._Page_3.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_3.CausesValidation = True
        Me._Page_3.Enabled = True
        Me._Page_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Page_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Page_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Page_3.Appearance = System.Windows.Forms.Appearance.Normal
        Me._Page_3.TabStop = True
        Me._Page_3.Checked = False
        Me._Page_3.Visible = True
        Me._Page_3.Name = "_Page_3"
        '
        '_lblPrint_1
        '
        Me._lblPrint_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblPrint_1.Text = "隠れ式"
        Me._lblPrint_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblPrint_1.Size = New System.Drawing.Size(45, 15)
        Me._lblPrint_1.Location = New System.Drawing.Point(10, 22)
        Me._lblPrint_1.TabIndex = 10
        Me._lblPrint_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblPrint_1.Enabled = True
        Me._lblPrint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblPrint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrint_1.UseMnemonic = True
        Me._lblPrint_1.Visible = True
        Me._lblPrint_1.AutoSize = True
        Me._lblPrint_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblPrint_1.Name = "_lblPrint_1"
        '
        '_Frmkou_1
        '
        Me._Frmkou_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Frmkou_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frmkou_1.Size = New System.Drawing.Size(346, 56)
        Me._Frmkou_1.Location = New System.Drawing.Point(15, 33)
        Me._Frmkou_1.TabIndex = 3
        Me._Frmkou_1.Enabled = True
        Me._Frmkou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frmkou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frmkou_1.Visible = True
        Me._Frmkou_1.Padding = New System.Windows.Forms.Padding(0)
        Me._Frmkou_1.Name = "_Frmkou_1"
        '
        '_Page_1
        '
        Me._Page_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Page_1.Text = "出力しない"
        Me._Page_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Page_1.Size = New System.Drawing.Size(121, 25)
        Me._Page_1.Location = New System.Drawing.Point(215, 20)
        Me._Page_1.TabIndex = 6
        Me._Page_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_1.CausesValidation = True
        Me._Page_1.Enabled = True
        Me._Page_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Page_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Page_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Page_1.Appearance = System.Windows.Forms.Appearance.Normal
        Me._Page_1.TabStop = True
        Me._Page_1.Checked = False
        Me._Page_1.Visible = True
        Me._Page_1.Name = "_Page_1"
        '
        '_Page_0
        '
        Me._Page_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Page_0.Text = "出力する"
        Me._Page_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Page_0.Size = New System.Drawing.Size(89, 25)
        Me._Page_0.Location = New System.Drawing.Point(85, 20)
        Me._Page_0.TabIndex = 5
        Me._Page_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._Page_0.CausesValidation = True
        Me._Page_0.Enabled = True
        Me._Page_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Page_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Page_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Page_0.Appearance = System.Windows.Forms.Appearance.Normal
        Me._Page_0.TabStop = True
        Me._Page_0.Checked = False
        Me._Page_0.Visible = True
        Me._Page_0.Name = "_Page_0"
        '
        '_lblPrint_2
        '
        Me._lblPrint_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblPrint_2.Text = "ページ"
        Me._lblPrint_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblPrint_2.Size = New System.Drawing.Size(45, 15)
        Me._lblPrint_2.Location = New System.Drawing.Point(10, 22)
        Me._lblPrint_2.TabIndex = 4
        Me._lblPrint_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblPrint_2.Enabled = True
        Me._lblPrint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblPrint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrint_2.UseMnemonic = True
        Me._lblPrint_2.Visible = True
        Me._lblPrint_2.AutoSize = True
        Me._lblPrint_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblPrint_2.Name = "_lblPrint_2"
        '
        'cmdOK
        '
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOK.Text = "設定"
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.Size = New System.Drawing.Size(81, 23)
        Me.cmdOK.Location = New System.Drawing.Point(102, 156)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdCancel
        '
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "閉じる"
        Me.AcceptButton = Me.cmdCancel
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.Location = New System.Drawing.Point(197, 156)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        '
        '_lblPrint_0
        '
        Me._lblPrint_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblPrint_0.Text = "印刷項目の選択を行って下さい。"
        Me._lblPrint_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblPrint_0.Size = New System.Drawing.Size(225, 15)
        Me._lblPrint_0.Location = New System.Drawing.Point(20, 10)
        Me._lblPrint_0.TabIndex = 2
        Me._lblPrint_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblPrint_0.Enabled = True
        Me._lblPrint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblPrint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrint_0.UseMnemonic = True
        Me._lblPrint_0.Visible = True
        Me._lblPrint_0.AutoSize = True
        Me._lblPrint_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblPrint_0.Name = "_lblPrint_0"
        '
        'SYSTani
        '
        Me.Controls.Add(Me._Frmkou_2)
        Me.Controls.Add(Me._Frmkou_1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._lblPrint_0)
        Me._Frmkou_2.Controls.Add(Me._Page_2)
        Me._Frmkou_2.Controls.Add(Me._Page_3)
        Me._Frmkou_2.Controls.Add(Me._lblPrint_1)
        Me._Frmkou_1.Controls.Add(Me._Page_1)
        Me._Frmkou_1.Controls.Add(Me._Page_0)
        Me._Frmkou_1.Controls.Add(Me._lblPrint_2)
        Me.Frmkou.SetIndex(Me._Frmkou_2, CType(2, Short))
        Me.Frmkou.SetIndex(Me._Frmkou_1, CType(1, Short))
        Me.Page.SetIndex(Me._Page_2, CType(2, Short))
        Me.Page.SetIndex(Me._Page_3, CType(3, Short))
        Me.Page.SetIndex(Me._Page_1, CType(1, Short))
        Me.Page.SetIndex(Me._Page_0, CType(0, Short))
        Me.lblPrint.SetIndex(Me._lblPrint_1, CType(1, Short))
        Me.lblPrint.SetIndex(Me._lblPrint_2, CType(2, Short))
        Me.lblPrint.SetIndex(Me._lblPrint_0, CType(0, Short))
        CType(Me.lblPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frmkou, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frmkou_2.ResumeLayout(False)
        Me._Frmkou_1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
