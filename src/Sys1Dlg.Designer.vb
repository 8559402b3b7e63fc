<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sys1Dlg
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
    Public WithEvents _TxtS1_8 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_7 As System.Windows.Forms.TextBox
    Public WithEvents CmdKei As System.Windows.Forms.Button
    Public WithEvents _TxtS1_9 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_6 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_5 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_4 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_3 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_2 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_1 As System.Windows.Forms.TextBox
    Public WithEvents _TxtS1_0 As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdupdate As System.Windows.Forms.Button
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents _LblA_4 As System.Windows.Forms.Label
    Public WithEvents _LblA_13 As System.Windows.Forms.Label
    Public WithEvents _LblCon_14 As System.Windows.Forms.Label
    Public WithEvents _LblCon_0 As System.Windows.Forms.Label
    Public WithEvents _LblA_3 As System.Windows.Forms.Label
    Public WithEvents _LblA_2 As System.Windows.Forms.Label
    Public WithEvents _LblA_1 As System.Windows.Forms.Label
    Public WithEvents _LblA_0 As System.Windows.Forms.Label
    Public WithEvents _LblA_12 As System.Windows.Forms.Label
    Public WithEvents _LblA_11 As System.Windows.Forms.Label
    Public WithEvents _LblA_10 As System.Windows.Forms.Label
    Public WithEvents _LblA_9 As System.Windows.Forms.Label
    Public WithEvents _LblA_7 As System.Windows.Forms.Label
    Public WithEvents _LblA_6 As System.Windows.Forms.Label
    Public WithEvents _LblA_8 As System.Windows.Forms.Label
    Public WithEvents _LblA_5 As System.Windows.Forms.Label
    Public WithEvents LblA As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents LblCon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TxtS1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._TxtS1_8 = New System.Windows.Forms.TextBox
        Me._TxtS1_7 = New System.Windows.Forms.TextBox
        Me.CmdKei = New System.Windows.Forms.Button
        Me._TxtS1_9 = New System.Windows.Forms.TextBox
        Me._TxtS1_6 = New System.Windows.Forms.TextBox
        Me._TxtS1_5 = New System.Windows.Forms.TextBox
        Me._TxtS1_4 = New System.Windows.Forms.TextBox
        Me._TxtS1_3 = New System.Windows.Forms.TextBox
        Me._TxtS1_2 = New System.Windows.Forms.TextBox
        Me._TxtS1_1 = New System.Windows.Forms.TextBox
        Me._TxtS1_0 = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdupdate = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me._LblA_4 = New System.Windows.Forms.Label
        Me._LblA_13 = New System.Windows.Forms.Label
        Me._LblCon_14 = New System.Windows.Forms.Label
        Me._LblCon_0 = New System.Windows.Forms.Label
        Me._LblA_3 = New System.Windows.Forms.Label
        Me._LblA_2 = New System.Windows.Forms.Label
        Me._LblA_1 = New System.Windows.Forms.Label
        Me._LblA_0 = New System.Windows.Forms.Label
        Me._LblA_12 = New System.Windows.Forms.Label
        Me._LblA_11 = New System.Windows.Forms.Label
        Me._LblA_10 = New System.Windows.Forms.Label
        Me._LblA_9 = New System.Windows.Forms.Label
        Me._LblA_7 = New System.Windows.Forms.Label
        Me._LblA_6 = New System.Windows.Forms.Label
        Me._LblA_8 = New System.Windows.Forms.Label
        Me._LblA_5 = New System.Windows.Forms.Label
        Me.LblA = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LblCon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TxtS1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView
        CType(Me.LblA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_TxtS1_8
        '
        Me._TxtS1_8.AcceptsReturn = True
        Me._TxtS1_8.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_8, CType(8, Short))
        Me._TxtS1_8.Location = New System.Drawing.Point(277, 198)
        Me._TxtS1_8.MaxLength = 7
        Me._TxtS1_8.Name = "_TxtS1_8"
        Me._TxtS1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_8.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_8.TabIndex = 8
        '
        '_TxtS1_7
        '
        Me._TxtS1_7.AcceptsReturn = True
        Me._TxtS1_7.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_7, CType(7, Short))
        Me._TxtS1_7.Location = New System.Drawing.Point(277, 174)
        Me._TxtS1_7.MaxLength = 7
        Me._TxtS1_7.Name = "_TxtS1_7"
        Me._TxtS1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_7.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_7.TabIndex = 7
        '
        'CmdKei
        '
        Me.CmdKei.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKei.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKei.Enabled = False
        Me.CmdKei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKei.Location = New System.Drawing.Point(498, 159)
        Me.CmdKei.Name = "CmdKei"
        Me.CmdKei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKei.Size = New System.Drawing.Size(93, 38)
        Me.CmdKei.TabIndex = 13
        Me.CmdKei.Text = "丸棒径設定"
        Me.CmdKei.UseVisualStyleBackColor = False
        '
        '_TxtS1_9
        '
        Me._TxtS1_9.AcceptsReturn = True
        Me._TxtS1_9.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_9, CType(9, Short))
        Me._TxtS1_9.Location = New System.Drawing.Point(195, 534)
        Me._TxtS1_9.MaxLength = 5
        Me._TxtS1_9.Name = "_TxtS1_9"
        Me._TxtS1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_9.Size = New System.Drawing.Size(49, 22)
        Me._TxtS1_9.TabIndex = 14
        '
        '_TxtS1_6
        '
        Me._TxtS1_6.AcceptsReturn = True
        Me._TxtS1_6.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_6, CType(6, Short))
        Me._TxtS1_6.Location = New System.Drawing.Point(277, 150)
        Me._TxtS1_6.MaxLength = 7
        Me._TxtS1_6.Name = "_TxtS1_6"
        Me._TxtS1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_6.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_6.TabIndex = 6
        '
        '_TxtS1_5
        '
        Me._TxtS1_5.AcceptsReturn = True
        Me._TxtS1_5.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_5, CType(5, Short))
        Me._TxtS1_5.Location = New System.Drawing.Point(277, 126)
        Me._TxtS1_5.MaxLength = 7
        Me._TxtS1_5.Name = "_TxtS1_5"
        Me._TxtS1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_5.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_5.TabIndex = 5
        '
        '_TxtS1_4
        '
        Me._TxtS1_4.AcceptsReturn = True
        Me._TxtS1_4.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_4, CType(4, Short))
        Me._TxtS1_4.Location = New System.Drawing.Point(277, 102)
        Me._TxtS1_4.MaxLength = 7
        Me._TxtS1_4.Name = "_TxtS1_4"
        Me._TxtS1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_4.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_4.TabIndex = 4
        '
        '_TxtS1_3
        '
        Me._TxtS1_3.AcceptsReturn = True
        Me._TxtS1_3.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_3, CType(3, Short))
        Me._TxtS1_3.Location = New System.Drawing.Point(277, 78)
        Me._TxtS1_3.MaxLength = 7
        Me._TxtS1_3.Name = "_TxtS1_3"
        Me._TxtS1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_3.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_3.TabIndex = 3
        '
        '_TxtS1_2
        '
        Me._TxtS1_2.AcceptsReturn = True
        Me._TxtS1_2.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_2, CType(2, Short))
        Me._TxtS1_2.Location = New System.Drawing.Point(277, 54)
        Me._TxtS1_2.MaxLength = 7
        Me._TxtS1_2.Name = "_TxtS1_2"
        Me._TxtS1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_2.Size = New System.Drawing.Size(75, 22)
        Me._TxtS1_2.TabIndex = 2
        '
        '_TxtS1_1
        '
        Me._TxtS1_1.AcceptsReturn = True
        Me._TxtS1_1.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtS1.SetIndex(Me._TxtS1_1, CType(1, Short))
        Me._TxtS1_1.Location = New System.Drawing.Point(277, 30)
        Me._TxtS1_1.MaxLength = 15
        Me._TxtS1_1.Name = "_TxtS1_1"
        Me._TxtS1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_1.Size = New System.Drawing.Size(207, 22)
        Me._TxtS1_1.TabIndex = 1
        '
        '_TxtS1_0
        '
        Me._TxtS1_0.AcceptsReturn = True
        Me._TxtS1_0.BackColor = System.Drawing.SystemColors.Window
        Me._TxtS1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtS1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtS1_0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TxtS1.SetIndex(Me._TxtS1_0, CType(0, Short))
        Me._TxtS1_0.Location = New System.Drawing.Point(277, 6)
        Me._TxtS1_0.MaxLength = 14
        Me._TxtS1_0.Name = "_TxtS1_0"
        Me._TxtS1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtS1_0.Size = New System.Drawing.Size(206, 22)
        Me._TxtS1_0.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(513, 540)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(84, 23)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(420, 540)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(82, 23)
        Me.cmdOK.TabIndex = 15
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdupdate
        '
        Me.cmdupdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdupdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdupdate.Enabled = False
        Me.cmdupdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdupdate.Location = New System.Drawing.Point(504, 87)
        Me.cmdupdate.Name = "cmdupdate"
        Me.cmdupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdupdate.Size = New System.Drawing.Size(81, 23)
        Me.cmdupdate.TabIndex = 12
        Me.cmdupdate.Text = "変更(&L)"
        Me.cmdupdate.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(504, 60)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(81, 23)
        Me.cmdRemove.TabIndex = 11
        Me.cmdRemove.Text = "削除(&R)"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(504, 33)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(81, 23)
        Me.cmdAdd.TabIndex = 10
        Me.cmdAdd.Text = "追加(&A)"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        '_LblA_4
        '
        Me._LblA_4.AutoSize = True
        Me._LblA_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblA_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_4, CType(4, Short))
        Me._LblA_4.Location = New System.Drawing.Point(376, 204)
        Me._LblA_4.Name = "_LblA_4"
        Me._LblA_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_4.Size = New System.Drawing.Size(11, 11)
        Me._LblA_4.TabIndex = 32
        Me._LblA_4.Text = "2"
        '
        '_LblA_13
        '
        Me._LblA_13.AutoSize = True
        Me._LblA_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_13, CType(13, Short))
        Me._LblA_13.Location = New System.Drawing.Point(358, 204)
        Me._LblA_13.Name = "_LblA_13"
        Me._LblA_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_13.Size = New System.Drawing.Size(23, 15)
        Me._LblA_13.TabIndex = 31
        Me._LblA_13.Text = "mm"
        '
        '_LblCon_14
        '
        Me._LblCon_14.AutoSize = True
        Me._LblCon_14.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_14, CType(14, Short))
        Me._LblCon_14.Location = New System.Drawing.Point(636, 44)
        Me._LblCon_14.Name = "_LblCon_14"
        Me._LblCon_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_14.Size = New System.Drawing.Size(87, 15)
        Me._LblCon_14.TabIndex = 30
        Me._LblCon_14.Text = "単位：N/mm"
        '
        '_LblCon_0
        '
        Me._LblCon_0.AutoSize = True
        Me._LblCon_0.BackColor = System.Drawing.Color.Transparent
        Me._LblCon_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblCon_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblCon_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCon.SetIndex(Me._LblCon_0, CType(0, Short))
        Me._LblCon_0.Location = New System.Drawing.Point(714, 42)
        Me._LblCon_0.Name = "_LblCon_0"
        Me._LblCon_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblCon_0.Size = New System.Drawing.Size(11, 11)
        Me._LblCon_0.TabIndex = 29
        Me._LblCon_0.Text = "2"
        '
        '_LblA_3
        '
        Me._LblA_3.AutoSize = True
        Me._LblA_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_3, CType(3, Short))
        Me._LblA_3.Location = New System.Drawing.Point(32, 204)
        Me._LblA_3.Name = "_LblA_3"
        Me._LblA_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_3.Size = New System.Drawing.Size(135, 15)
        Me._LblA_3.TabIndex = 28
        Me._LblA_3.Text = "断     面     積"
        '
        '_LblA_2
        '
        Me._LblA_2.AutoSize = True
        Me._LblA_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_2, CType(2, Short))
        Me._LblA_2.Location = New System.Drawing.Point(87, 180)
        Me._LblA_2.Name = "_LblA_2"
        Me._LblA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_2.Size = New System.Drawing.Size(23, 15)
        Me._LblA_2.TabIndex = 27
        Me._LblA_2.Text = "径"
        '
        '_LblA_1
        '
        Me._LblA_1.AutoSize = True
        Me._LblA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblA_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_1, CType(1, Short))
        Me._LblA_1.Location = New System.Drawing.Point(279, 534)
        Me._LblA_1.Name = "_LblA_1"
        Me._LblA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_1.Size = New System.Drawing.Size(11, 11)
        Me._LblA_1.TabIndex = 26
        Me._LblA_1.Text = "5"
        '
        '_LblA_0
        '
        Me._LblA_0.AutoSize = True
        Me._LblA_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_0, CType(0, Short))
        Me._LblA_0.Location = New System.Drawing.Point(246, 540)
        Me._LblA_0.Name = "_LblA_0"
        Me._LblA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_0.Size = New System.Drawing.Size(39, 15)
        Me._LblA_0.TabIndex = 25
        Me._LblA_0.Text = "×10"
        '
        '_LblA_12
        '
        Me._LblA_12.AutoSize = True
        Me._LblA_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_12, CType(12, Short))
        Me._LblA_12.Location = New System.Drawing.Point(30, 540)
        Me._LblA_12.Name = "_LblA_12"
        Me._LblA_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_12.Size = New System.Drawing.Size(167, 15)
        Me._LblA_12.TabIndex = 24
        Me._LblA_12.Text = "ＰＣ鋼材のヤング係数"
        '
        '_LblA_11
        '
        Me._LblA_11.AutoSize = True
        Me._LblA_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_11, CType(11, Short))
        Me._LblA_11.Location = New System.Drawing.Point(24, 156)
        Me._LblA_11.Name = "_LblA_11"
        Me._LblA_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_11.Size = New System.Drawing.Size(199, 15)
        Me._LblA_11.TabIndex = 23
        Me._LblA_11.Text = "許容引張応力度(使用状態)"
        '
        '_LblA_10
        '
        Me._LblA_10.AutoSize = True
        Me._LblA_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_10, CType(10, Short))
        Me._LblA_10.Location = New System.Drawing.Point(24, 132)
        Me._LblA_10.Name = "_LblA_10"
        Me._LblA_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_10.Size = New System.Drawing.Size(255, 15)
        Me._LblA_10.TabIndex = 22
        Me._LblA_10.Text = "許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ直後)"
        '
        '_LblA_9
        '
        Me._LblA_9.AutoSize = True
        Me._LblA_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_9, CType(9, Short))
        Me._LblA_9.Location = New System.Drawing.Point(24, 108)
        Me._LblA_9.Name = "_LblA_9"
        Me._LblA_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_9.Size = New System.Drawing.Size(239, 15)
        Me._LblA_9.TabIndex = 21
        Me._LblA_9.Text = "許容引張応力度(ﾌﾟﾚｽﾄﾚｯｼﾝｸﾞ中)"
        '
        '_LblA_7
        '
        Me._LblA_7.AutoSize = True
        Me._LblA_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_7, CType(7, Short))
        Me._LblA_7.Location = New System.Drawing.Point(24, 84)
        Me._LblA_7.Name = "_LblA_7"
        Me._LblA_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_7.Size = New System.Drawing.Size(143, 15)
        Me._LblA_7.TabIndex = 20
        Me._LblA_7.Text = "降 伏 点 応 力 度"
        '
        '_LblA_6
        '
        Me._LblA_6.AutoSize = True
        Me._LblA_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_6, CType(6, Short))
        Me._LblA_6.Location = New System.Drawing.Point(24, 60)
        Me._LblA_6.Name = "_LblA_6"
        Me._LblA_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_6.Size = New System.Drawing.Size(143, 15)
        Me._LblA_6.TabIndex = 19
        Me._LblA_6.Text = "引   張   強   度"
        '
        '_LblA_8
        '
        Me._LblA_8.AutoSize = True
        Me._LblA_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_8, CType(8, Short))
        Me._LblA_8.Location = New System.Drawing.Point(45, 36)
        Me._LblA_8.Name = "_LblA_8"
        Me._LblA_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_8.Size = New System.Drawing.Size(95, 15)
        Me._LblA_8.TabIndex = 18
        Me._LblA_8.Text = "記       号"
        '
        '_LblA_5
        '
        Me._LblA_5.AutoSize = True
        Me._LblA_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblA_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_5, CType(5, Short))
        Me._LblA_5.Location = New System.Drawing.Point(39, 12)
        Me._LblA_5.Name = "_LblA_5"
        Me._LblA_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_5.Size = New System.Drawing.Size(119, 15)
        Me._LblA_5.TabIndex = 17
        Me._LblA_5.Text = "ＰＣ鋼材の種類"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(12, 226)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(819, 302)
        Me.ListView1.TabIndex = 35
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Sys1Dlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(843, 571)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me._TxtS1_8)
        Me.Controls.Add(Me._TxtS1_7)
        Me.Controls.Add(Me.CmdKei)
        Me.Controls.Add(Me._TxtS1_9)
        Me.Controls.Add(Me._TxtS1_6)
        Me.Controls.Add(Me._TxtS1_5)
        Me.Controls.Add(Me._TxtS1_4)
        Me.Controls.Add(Me._TxtS1_3)
        Me.Controls.Add(Me._TxtS1_2)
        Me.Controls.Add(Me._TxtS1_1)
        Me.Controls.Add(Me._TxtS1_0)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdupdate)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me._LblA_4)
        Me.Controls.Add(Me._LblA_13)
        Me.Controls.Add(Me._LblCon_14)
        Me.Controls.Add(Me._LblCon_0)
        Me.Controls.Add(Me._LblA_3)
        Me.Controls.Add(Me._LblA_2)
        Me.Controls.Add(Me._LblA_1)
        Me.Controls.Add(Me._LblA_0)
        Me.Controls.Add(Me._LblA_12)
        Me.Controls.Add(Me._LblA_11)
        Me.Controls.Add(Me._LblA_10)
        Me.Controls.Add(Me._LblA_9)
        Me.Controls.Add(Me._LblA_7)
        Me.Controls.Add(Me._LblA_6)
        Me.Controls.Add(Me._LblA_8)
        Me.Controls.Add(Me._LblA_5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Sys1Dlg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ＰＣ鋼材の設計用値"
        CType(Me.LblA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
End Class
