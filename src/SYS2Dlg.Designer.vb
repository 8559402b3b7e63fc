Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SYS2Dlg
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
    Public WithEvents _TxtS2_9 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_8 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_6 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_7 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_5 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_4 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_3 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_2 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_1 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS2_0 As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents _LblCon_1 As System.Windows.Forms.Label
    Public WithEvents _LblCon_0 As System.Windows.Forms.Label
    Public WithEvents _LblCon_12 As System.Windows.Forms.Label
    Public WithEvents _LblCon_5 As System.Windows.Forms.Label
    Public WithEvents _LblCon_14 As System.Windows.Forms.Label
    Public WithEvents LblCon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TxtS2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._TxtS2_9 = New System.Windows.Forms.TextBox
        Me._TxtS2_8 = New System.Windows.Forms.TextBox
        Me._TxtS2_6 = New System.Windows.Forms.TextBox
        Me._TxtS2_7 = New System.Windows.Forms.TextBox
        Me._TxtS2_5 = New System.Windows.Forms.TextBox
        Me._TxtS2_4 = New System.Windows.Forms.TextBox
        Me._TxtS2_3 = New System.Windows.Forms.TextBox
        Me._TxtS2_2 = New System.Windows.Forms.TextBox
        Me._TxtS2_1 = New System.Windows.Forms.TextBox
        Me._TxtS2_0 = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._LblCon_1 = New System.Windows.Forms.Label
        Me._LblCon_0 = New System.Windows.Forms.Label
        Me._LblCon_12 = New System.Windows.Forms.Label
        Me._LblCon_5 = New System.Windows.Forms.Label
        Me._LblCon_14 = New System.Windows.Forms.Label
        Me.LblCon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TxtS2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.LblCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_TxtS2_9
        '
        Me._TxtS2_9.AcceptsReturn = True
        Me._TxtS2_9.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_9, CType(9, Short))
        Me._TxtS2_9.Location = New System.Drawing.Point(414, 40)
        Me._TxtS2_9.MaxLength = 6
        Me._TxtS2_9.Name = "_TxtS2_9"
        Me._TxtS2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_9.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_9.TabIndex = 9
        Me._TxtS2_9.Text = "3.30"
        Me._TxtS2_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_8
        '
        Me._TxtS2_8.AcceptsReturn = True
        Me._TxtS2_8.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_8, CType(8, Short))
        Me._TxtS2_8.Location = New System.Drawing.Point(414, 12)
        Me._TxtS2_8.MaxLength = 6
        Me._TxtS2_8.Name = "_TxtS2_8"
        Me._TxtS2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_8.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_8.TabIndex = 8
        Me._TxtS2_8.Text = "50"
        Me._TxtS2_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_6
        '
        Me._TxtS2_6.AcceptsReturn = True
        Me._TxtS2_6.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_6, CType(6, Short))
        Me._TxtS2_6.Location = New System.Drawing.Point(348, 11)
        Me._TxtS2_6.MaxLength = 6
        Me._TxtS2_6.Name = "_TxtS2_6"
        Me._TxtS2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_6.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_6.TabIndex = 6
        Me._TxtS2_6.Text = "45"
        Me._TxtS2_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_7
        '
        Me._TxtS2_7.AcceptsReturn = True
        Me._TxtS2_7.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_7, CType(7, Short))
        Me._TxtS2_7.Location = New System.Drawing.Point(348, 39)
        Me._TxtS2_7.MaxLength = 6
        Me._TxtS2_7.Name = "_TxtS2_7"
        Me._TxtS2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_7.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_7.TabIndex = 7
        Me._TxtS2_7.Text = "3.20"
        Me._TxtS2_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_5
        '
        Me._TxtS2_5.AcceptsReturn = True
        Me._TxtS2_5.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_5, CType(5, Short))
        Me._TxtS2_5.Location = New System.Drawing.Point(282, 39)
        Me._TxtS2_5.MaxLength = 6
        Me._TxtS2_5.Name = "_TxtS2_5"
        Me._TxtS2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_5.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_5.TabIndex = 5
        Me._TxtS2_5.Text = "3.10"
        Me._TxtS2_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_4
        '
        Me._TxtS2_4.AcceptsReturn = True
        Me._TxtS2_4.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_4, CType(4, Short))
        Me._TxtS2_4.Location = New System.Drawing.Point(282, 12)
        Me._TxtS2_4.MaxLength = 6
        Me._TxtS2_4.Name = "_TxtS2_4"
        Me._TxtS2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_4.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_4.TabIndex = 4
        Me._TxtS2_4.Text = "40"
        Me._TxtS2_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_3
        '
        Me._TxtS2_3.AcceptsReturn = True
        Me._TxtS2_3.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_3, CType(3, Short))
        Me._TxtS2_3.Location = New System.Drawing.Point(216, 39)
        Me._TxtS2_3.MaxLength = 6
        Me._TxtS2_3.Name = "_TxtS2_3"
        Me._TxtS2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_3.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_3.TabIndex = 3
        Me._TxtS2_3.Text = "2.95"
        Me._TxtS2_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_2
        '
        Me._TxtS2_2.AcceptsReturn = True
        Me._TxtS2_2.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_2, CType(2, Short))
        Me._TxtS2_2.Location = New System.Drawing.Point(216, 12)
        Me._TxtS2_2.MaxLength = 6
        Me._TxtS2_2.Name = "_TxtS2_2"
        Me._TxtS2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_2.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_2.TabIndex = 2
        Me._TxtS2_2.Text = "35"
        Me._TxtS2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_1
        '
        Me._TxtS2_1.AcceptsReturn = True
        Me._TxtS2_1.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_1, CType(1, Short))
        Me._TxtS2_1.Location = New System.Drawing.Point(150, 39)
        Me._TxtS2_1.MaxLength = 6
        Me._TxtS2_1.Name = "_TxtS2_1"
        Me._TxtS2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_1.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_1.TabIndex = 1
        Me._TxtS2_1.Text = "2.80"
        Me._TxtS2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_TxtS2_0
        '
        Me._TxtS2_0.AcceptsReturn = True
        Me._TxtS2_0.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS2_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS2_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS2.SetIndex(Me._TxtS2_0, CType(0, Short))
        Me._TxtS2_0.Location = New System.Drawing.Point(150, 12)
        Me._TxtS2_0.MaxLength = 6
        Me._TxtS2_0.Name = "_TxtS2_0"
        Me._TxtS2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS2_0.Size = New System.Drawing.Size(64, 22)
        Me._TxtS2_0.TabIndex = 0
        Me._TxtS2_0.Text = "30"
        Me._TxtS2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(276, 83)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(182, 83)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 23)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        '_LblCon_1
        '
        Me._LblCon_1.AutoSize = True
        Me._LblCon_1.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblCon_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_1, CType(1, Short))
        Me._LblCon_1.Location = New System.Drawing.Point(131, 42)
        Me._LblCon_1.Name = "_LblCon_1"
        Me._LblCon_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_1.Size = New System.Drawing.Size(11, 11)
        Me._LblCon_1.TabIndex = 16
        Me._LblCon_1.Text = "4"
        '
        '_LblCon_0
        '
        Me._LblCon_0.AutoSize = True
        Me._LblCon_0.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblCon_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_0, CType(0, Short))
        Me._LblCon_0.Location = New System.Drawing.Point(134, 75)
        Me._LblCon_0.Name = "_LblCon_0"
        Me._LblCon_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_0.Size = New System.Drawing.Size(11, 11)
        Me._LblCon_0.TabIndex = 15
        Me._LblCon_0.Text = "2"
        '
        '_LblCon_12
        '
        Me._LblCon_12.AutoSize = True
        Me._LblCon_12.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_12, CType(12, Short))
        Me._LblCon_12.Location = New System.Drawing.Point(9, 42)
        Me._LblCon_12.Name = "_LblCon_12"
        Me._LblCon_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_12.Size = New System.Drawing.Size(127, 15)
        Me._LblCon_12.TabIndex = 14
        Me._LblCon_12.Text = "ヤング係数 ×10"
        '
        '_LblCon_5
        '
        Me._LblCon_5.AutoSize = True
        Me._LblCon_5.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_5, CType(5, Short))
        Me._LblCon_5.Location = New System.Drawing.Point(9, 15)
        Me._LblCon_5.Name = "_LblCon_5"
        Me._LblCon_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_5.Size = New System.Drawing.Size(143, 15)
        Me._LblCon_5.TabIndex = 13
        Me._LblCon_5.Text = "設 計 基 準 強 度"
        '
        '_LblCon_14
        '
        Me._LblCon_14.AutoSize = True
        Me._LblCon_14.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_14, CType(14, Short))
        Me._LblCon_14.Location = New System.Drawing.Point(48, 77)
        Me._LblCon_14.Name = "_LblCon_14"
        Me._LblCon_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_14.Size = New System.Drawing.Size(87, 15)
        Me._LblCon_14.TabIndex = 12
        Me._LblCon_14.Text = "単位：N/mm"
        '
        'SYS2Dlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(507, 116)
        Me.ControlBox = False
        Me.Controls.Add(Me._TxtS2_9)
        Me.Controls.Add(Me._TxtS2_8)
        Me.Controls.Add(Me._TxtS2_6)
        Me.Controls.Add(Me._TxtS2_7)
        Me.Controls.Add(Me._TxtS2_5)
        Me.Controls.Add(Me._TxtS2_4)
        Me.Controls.Add(Me._TxtS2_3)
        Me.Controls.Add(Me._TxtS2_2)
        Me.Controls.Add(Me._TxtS2_1)
        Me.Controls.Add(Me._TxtS2_0)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me._LblCon_1)
        Me.Controls.Add(Me._LblCon_0)
        Me.Controls.Add(Me._LblCon_12)
        Me.Controls.Add(Me._LblCon_5)
        Me.Controls.Add(Me._LblCon_14)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(355, 128)
        Me.Name = "SYS2Dlg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "コンクリート既定値"
        CType(Me.LblCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
