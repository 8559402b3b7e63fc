<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Join1Dlg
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
    Public WithEvents cmb_sck As System.Windows.Forms.ComboBox
    Public WithEvents _TxtSpe_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtSpi_1 As System.Windows.Forms.TextBox
    Public WithEvents _TxtSpe_0 As System.Windows.Forms.TextBox
    Public WithEvents cboKei As System.Windows.Forms.ComboBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cboPcSyu As System.Windows.Forms.ComboBox
    Public WithEvents TxtB_s As System.Windows.Forms.TextBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents _txtSpi_0 As System.Windows.Forms.TextBox
    Public WithEvents txtLp As System.Windows.Forms.TextBox
    Public WithEvents _LblJ4_19 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_18 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_17 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_16 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_15 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_14 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_13 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_7 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_6 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_5 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_4 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_3 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_2 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_1 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_0 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_10 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_12 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_11 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_9 As System.Windows.Forms.Label
    Public WithEvents _LblJ4_8 As System.Windows.Forms.Label
    Public WithEvents LblJ4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TxtSpe As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSpi As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Join1Dlg))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb_sck = New System.Windows.Forms.ComboBox
        Me._TxtSpe_1 = New System.Windows.Forms.TextBox
        Me._txtSpi_1 = New System.Windows.Forms.TextBox
        Me._TxtSpe_0 = New System.Windows.Forms.TextBox
        Me.cboKei = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cboPcSyu = New System.Windows.Forms.ComboBox
        Me.TxtB_s = New System.Windows.Forms.TextBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me._txtSpi_0 = New System.Windows.Forms.TextBox
        Me.txtLp = New System.Windows.Forms.TextBox
        Me._LblJ4_19 = New System.Windows.Forms.Label
        Me._LblJ4_18 = New System.Windows.Forms.Label
        Me._LblJ4_17 = New System.Windows.Forms.Label
        Me._LblJ4_16 = New System.Windows.Forms.Label
        Me._LblJ4_15 = New System.Windows.Forms.Label
        Me._LblJ4_14 = New System.Windows.Forms.Label
        Me._LblJ4_13 = New System.Windows.Forms.Label
        Me._LblJ4_7 = New System.Windows.Forms.Label
        Me._LblJ4_6 = New System.Windows.Forms.Label
        Me._LblJ4_5 = New System.Windows.Forms.Label
        Me._LblJ4_4 = New System.Windows.Forms.Label
        Me._LblJ4_3 = New System.Windows.Forms.Label
        Me._LblJ4_2 = New System.Windows.Forms.Label
        Me._LblJ4_1 = New System.Windows.Forms.Label
        Me._LblJ4_0 = New System.Windows.Forms.Label
        Me._LblJ4_10 = New System.Windows.Forms.Label
        Me._LblJ4_12 = New System.Windows.Forms.Label
        Me._LblJ4_11 = New System.Windows.Forms.Label
        Me._LblJ4_9 = New System.Windows.Forms.Label
        Me._LblJ4_8 = New System.Windows.Forms.Label
        Me.LblJ4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TxtSpe = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSpi = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        CType(Me.LblJ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSpe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "縦締条件の入力"
        Me.ClientSize = New System.Drawing.Size(473, 332)
        Me.Location = New System.Drawing.Point(51, 77)
        Me.ControlBox = False
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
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
        Me.Name = "Join1Dlg"
        Me.cmb_sck.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sck.Size = New System.Drawing.Size(81, 23)
        Me.cmb_sck.Location = New System.Drawing.Point(228, 25)
        Me.cmb_sck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sck.TabIndex = 0
        Me.cmb_sck.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_sck.CausesValidation = True
        Me.cmb_sck.Enabled = True
        Me.cmb_sck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_sck.IntegralHeight = True
        Me.cmb_sck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_sck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_sck.Sorted = False
        Me.cmb_sck.TabStop = True
        Me.cmb_sck.Visible = True
        Me.cmb_sck.Name = "cmb_sck"
        Me._TxtSpe_1.AutoSize = False
        Me._TxtSpe_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtSpe_1.Size = New System.Drawing.Size(73, 22)
        Me._TxtSpe_1.Location = New System.Drawing.Point(270, 255)
        Me._TxtSpe_1.MaxLength = 7
        Me._TxtSpe_1.TabIndex = 8
        Me._TxtSpe_1.AcceptsReturn = True
        Me._TxtSpe_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me._TxtSpe_1.BackColor = System.Drawing.SystemColors.Window
        Me._TxtSpe_1.CausesValidation = True
        Me._TxtSpe_1.Enabled = True
        Me._TxtSpe_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtSpe_1.HideSelection = True
        Me._TxtSpe_1.ReadOnly = False
        Me._TxtSpe_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtSpe_1.MultiLine = False
        Me._TxtSpe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtSpe_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._TxtSpe_1.TabStop = True
        Me._TxtSpe_1.Visible = True
        Me._TxtSpe_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._TxtSpe_1.Name = "_TxtSpe_1"
        Me._txtSpi_1.AutoSize = False
        Me._txtSpi_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtSpi_1.Size = New System.Drawing.Size(73, 22)
        Me._txtSpi_1.Location = New System.Drawing.Point(270, 225)
        Me._txtSpi_1.MaxLength = 7
        Me._txtSpi_1.TabIndex = 6
        Me._txtSpi_1.AcceptsReturn = True
        Me._txtSpi_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me._txtSpi_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpi_1.CausesValidation = True
        Me._txtSpi_1.Enabled = True
        Me._txtSpi_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtSpi_1.HideSelection = True
        Me._txtSpi_1.ReadOnly = False
        Me._txtSpi_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpi_1.MultiLine = False
        Me._txtSpi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpi_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._txtSpi_1.TabStop = True
        Me._txtSpi_1.Visible = True
        Me._txtSpi_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtSpi_1.Name = "_txtSpi_1"
        Me._TxtSpe_0.AutoSize = False
        Me._TxtSpe_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._TxtSpe_0.Size = New System.Drawing.Size(73, 22)
        Me._TxtSpe_0.Location = New System.Drawing.Point(110, 255)
        Me._TxtSpe_0.MaxLength = 5
        Me._TxtSpe_0.TabIndex = 7
        Me._TxtSpe_0.AcceptsReturn = True
        Me._TxtSpe_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me._TxtSpe_0.BackColor = System.Drawing.SystemColors.Window
        Me._TxtSpe_0.CausesValidation = True
        Me._TxtSpe_0.Enabled = True
        Me._TxtSpe_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtSpe_0.HideSelection = True
        Me._TxtSpe_0.ReadOnly = False
        Me._TxtSpe_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtSpe_0.MultiLine = False
        Me._TxtSpe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtSpe_0.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._TxtSpe_0.TabStop = True
        Me._TxtSpe_0.Visible = True
        Me._TxtSpe_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._TxtSpe_0.Name = "_TxtSpe_0"
        Me.cboKei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboKei.Size = New System.Drawing.Size(81, 23)
        Me.cboKei.Location = New System.Drawing.Point(120, 102)
        Me.cboKei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKei.TabIndex = 2
        Me.cboKei.BackColor = System.Drawing.SystemColors.Window
        Me.cboKei.CausesValidation = True
        Me.cboKei.Enabled = True
        Me.cboKei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKei.IntegralHeight = True
        Me.cboKei.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKei.Sorted = False
        Me.cboKei.TabStop = True
        Me.cboKei.Visible = True
        Me.cboKei.Name = "cboKei"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.Location = New System.Drawing.Point(380, 295)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        Me.cboPcSyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPcSyu.Size = New System.Drawing.Size(337, 23)
        Me.cboPcSyu.Location = New System.Drawing.Point(120, 60)
        Me.cboPcSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPcSyu.TabIndex = 1
        Me.cboPcSyu.BackColor = System.Drawing.SystemColors.Window
        Me.cboPcSyu.CausesValidation = True
        Me.cboPcSyu.Enabled = True
        Me.cboPcSyu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPcSyu.IntegralHeight = True
        Me.cboPcSyu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPcSyu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPcSyu.Sorted = False
        Me.cboPcSyu.TabStop = True
        Me.cboPcSyu.Visible = True
        Me.cboPcSyu.Name = "cboPcSyu"
        Me.TxtB_s.AutoSize = False
        Me.TxtB_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtB_s.Size = New System.Drawing.Size(73, 22)
        Me.TxtB_s.Location = New System.Drawing.Point(223, 145)
        Me.TxtB_s.MaxLength = 4
        Me.TxtB_s.TabIndex = 4
        Me.TxtB_s.AcceptsReturn = True
        Me.TxtB_s.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TxtB_s.BackColor = System.Drawing.SystemColors.Window
        Me.TxtB_s.CausesValidation = True
        Me.TxtB_s.Enabled = True
        Me.TxtB_s.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtB_s.HideSelection = True
        Me.TxtB_s.ReadOnly = False
        Me.TxtB_s.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtB_s.MultiLine = False
        Me.TxtB_s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtB_s.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TxtB_s.TabStop = True
        Me.TxtB_s.Visible = True
        Me.TxtB_s.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtB_s.Name = "TxtB_s"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOk.Text = "設定"
        Me.cmdOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOk.Size = New System.Drawing.Size(76, 23)
        Me.cmdOk.Location = New System.Drawing.Point(290, 295)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.CausesValidation = True
        Me.cmdOk.Enabled = True
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.TabStop = True
        Me.cmdOk.Name = "cmdOk"
        Me._txtSpi_0.AutoSize = False
        Me._txtSpi_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtSpi_0.Size = New System.Drawing.Size(73, 22)
        Me._txtSpi_0.Location = New System.Drawing.Point(110, 225)
        Me._txtSpi_0.MaxLength = 5
        Me._txtSpi_0.TabIndex = 5
        Me._txtSpi_0.AcceptsReturn = True
        Me._txtSpi_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me._txtSpi_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpi_0.CausesValidation = True
        Me._txtSpi_0.Enabled = True
        Me._txtSpi_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtSpi_0.HideSelection = True
        Me._txtSpi_0.ReadOnly = False
        Me._txtSpi_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpi_0.MultiLine = False
        Me._txtSpi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpi_0.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._txtSpi_0.TabStop = True
        Me._txtSpi_0.Visible = True
        Me._txtSpi_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtSpi_0.Name = "_txtSpi_0"
        Me.txtLp.AutoSize = False
        Me.txtLp.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLp.Size = New System.Drawing.Size(49, 22)
        Me.txtLp.Location = New System.Drawing.Point(365, 100)
        Me.txtLp.MaxLength = 5
        Me.txtLp.TabIndex = 3
        Me.txtLp.AcceptsReturn = True
        Me.txtLp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtLp.BackColor = System.Drawing.SystemColors.Window
        Me.txtLp.CausesValidation = True
        Me.txtLp.Enabled = True
        Me.txtLp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLp.HideSelection = True
        Me.txtLp.ReadOnly = False
        Me.txtLp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLp.MultiLine = False
        Me.txtLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLp.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtLp.TabStop = True
        Me.txtLp.Visible = True
        Me.txtLp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtLp.Name = "txtLp"
        Me._LblJ4_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_19.Text = "2"
        Me._LblJ4_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_19.Size = New System.Drawing.Size(6, 11)
        Me._LblJ4_19.Location = New System.Drawing.Point(352, 32)
        Me._LblJ4_19.TabIndex = 30
        Me._LblJ4_19.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_19.Enabled = True
        Me._LblJ4_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_19.UseMnemonic = True
        Me._LblJ4_19.Visible = True
        Me._LblJ4_19.AutoSize = True
        Me._LblJ4_19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_19.Name = "_LblJ4_19"
        Me._LblJ4_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_18.Text = "N/mm"
        Me._LblJ4_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_18.Size = New System.Drawing.Size(32, 15)
        Me._LblJ4_18.Location = New System.Drawing.Point(320, 32)
        Me._LblJ4_18.TabIndex = 29
        Me._LblJ4_18.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_18.Enabled = True
        Me._LblJ4_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_18.UseMnemonic = True
        Me._LblJ4_18.Visible = True
        Me._LblJ4_18.AutoSize = True
        Me._LblJ4_18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_18.Name = "_LblJ4_18"
        Me._LblJ4_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_17.Text = "2"
        Me._LblJ4_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_17.Size = New System.Drawing.Size(6, 11)
        Me._LblJ4_17.Location = New System.Drawing.Point(225, 255)
        Me._LblJ4_17.TabIndex = 28
        Me._LblJ4_17.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_17.Enabled = True
        Me._LblJ4_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_17.UseMnemonic = True
        Me._LblJ4_17.Visible = True
        Me._LblJ4_17.AutoSize = True
        Me._LblJ4_17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_17.Name = "_LblJ4_17"
        Me._LblJ4_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_16.Text = "2"
        Me._LblJ4_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_16.Size = New System.Drawing.Size(6, 11)
        Me._LblJ4_16.Location = New System.Drawing.Point(225, 225)
        Me._LblJ4_16.TabIndex = 27
        Me._LblJ4_16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_16.Enabled = True
        Me._LblJ4_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_16.UseMnemonic = True
        Me._LblJ4_16.Visible = True
        Me._LblJ4_16.AutoSize = True
        Me._LblJ4_16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_16.Name = "_LblJ4_16"
        Me._LblJ4_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_15.Text = "＜ＰＣ鋼材導入力＞"
        Me._LblJ4_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_15.Size = New System.Drawing.Size(135, 15)
        Me._LblJ4_15.Location = New System.Drawing.Point(10, 190)
        Me._LblJ4_15.TabIndex = 26
        Me._LblJ4_15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_15.Enabled = True
        Me._LblJ4_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_15.UseMnemonic = True
        Me._LblJ4_15.Visible = True
        Me._LblJ4_15.AutoSize = True
        Me._LblJ4_15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_15.Name = "_LblJ4_15"
        Me._LblJ4_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_14.Text = "コンクリート設計基準強度"
        Me._LblJ4_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_14.Size = New System.Drawing.Size(180, 15)
        Me._LblJ4_14.Location = New System.Drawing.Point(30, 30)
        Me._LblJ4_14.TabIndex = 25
        Me._LblJ4_14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_14.Enabled = True
        Me._LblJ4_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_14.UseMnemonic = True
        Me._LblJ4_14.Visible = True
        Me._LblJ4_14.AutoSize = True
        Me._LblJ4_14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_14.Name = "_LblJ4_14"
        Me._LblJ4_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_13.Text = "kN/本）"
        Me._LblJ4_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_13.Size = New System.Drawing.Size(54, 15)
        Me._LblJ4_13.Location = New System.Drawing.Point(350, 257)
        Me._LblJ4_13.TabIndex = 24
        Me._LblJ4_13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_13.Enabled = True
        Me._LblJ4_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_13.UseMnemonic = True
        Me._LblJ4_13.Visible = True
        Me._LblJ4_13.AutoSize = True
        Me._LblJ4_13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_13.Name = "_LblJ4_13"
        Me._LblJ4_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_7.Text = "kN/本）"
        Me._LblJ4_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_7.Size = New System.Drawing.Size(54, 15)
        Me._LblJ4_7.Location = New System.Drawing.Point(350, 230)
        Me._LblJ4_7.TabIndex = 23
        Me._LblJ4_7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_7.Enabled = True
        Me._LblJ4_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_7.UseMnemonic = True
        Me._LblJ4_7.Visible = True
        Me._LblJ4_7.AutoSize = True
        Me._LblJ4_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_7.Name = "_LblJ4_7"
        Me._LblJ4_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_6.Text = "使用状態"
        Me._LblJ4_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_6.Size = New System.Drawing.Size(60, 15)
        Me._LblJ4_6.Location = New System.Drawing.Point(22, 257)
        Me._LblJ4_6.TabIndex = 22
        Me._LblJ4_6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_6.Enabled = True
        Me._LblJ4_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_6.UseMnemonic = True
        Me._LblJ4_6.Visible = True
        Me._LblJ4_6.AutoSize = True
        Me._LblJ4_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_6.Name = "_LblJ4_6"
        Me._LblJ4_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_5.Text = "N/mm （"
        Me._LblJ4_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_5.Size = New System.Drawing.Size(55, 15)
        Me._LblJ4_5.Location = New System.Drawing.Point(190, 257)
        Me._LblJ4_5.TabIndex = 21
        Me._LblJ4_5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_5.Enabled = True
        Me._LblJ4_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_5.UseMnemonic = True
        Me._LblJ4_5.Visible = True
        Me._LblJ4_5.AutoSize = True
        Me._LblJ4_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_5.Name = "_LblJ4_5"
        Me._LblJ4_4.Text = "ＰＣ鋼材の初期緊張力を使用状態の許容応力度の85％程度とする"
        Me._LblJ4_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_4.Size = New System.Drawing.Size(197, 27)
        Me._LblJ4_4.Location = New System.Drawing.Point(175, 190)
        Me._LblJ4_4.TabIndex = 20
        Me._LblJ4_4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_4.BackColor = System.Drawing.Color.Transparent
        Me._LblJ4_4.Enabled = True
        Me._LblJ4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_4.UseMnemonic = True
        Me._LblJ4_4.Visible = True
        Me._LblJ4_4.AutoSize = False
        Me._LblJ4_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_4.Name = "_LblJ4_4"
        Me._LblJ4_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_3.Text = "＜材質＞"
        Me._LblJ4_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_3.Size = New System.Drawing.Size(60, 15)
        Me._LblJ4_3.Location = New System.Drawing.Point(10, 5)
        Me._LblJ4_3.TabIndex = 19
        Me._LblJ4_3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_3.Enabled = True
        Me._LblJ4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_3.UseMnemonic = True
        Me._LblJ4_3.Visible = True
        Me._LblJ4_3.AutoSize = True
        Me._LblJ4_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_3.Name = "_LblJ4_3"
        Me._LblJ4_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_2.Text = "N/mm （"
        Me._LblJ4_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_2.Size = New System.Drawing.Size(55, 15)
        Me._LblJ4_2.Location = New System.Drawing.Point(189, 227)
        Me._LblJ4_2.TabIndex = 18
        Me._LblJ4_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_2.Enabled = True
        Me._LblJ4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_2.UseMnemonic = True
        Me._LblJ4_2.Visible = True
        Me._LblJ4_2.AutoSize = True
        Me._LblJ4_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_2.Name = "_LblJ4_2"
        Me._LblJ4_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_1.Text = "mm"
        Me._LblJ4_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_1.Size = New System.Drawing.Size(16, 15)
        Me._LblJ4_1.Location = New System.Drawing.Point(303, 150)
        Me._LblJ4_1.TabIndex = 17
        Me._LblJ4_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_1.Enabled = True
        Me._LblJ4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_1.UseMnemonic = True
        Me._LblJ4_1.Visible = True
        Me._LblJ4_1.AutoSize = True
        Me._LblJ4_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_1.Name = "_LblJ4_1"
        Me._LblJ4_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_0.Text = "m"
        Me._LblJ4_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_0.Size = New System.Drawing.Size(8, 15)
        Me._LblJ4_0.Location = New System.Drawing.Point(420, 105)
        Me._LblJ4_0.TabIndex = 16
        Me._LblJ4_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_0.Enabled = True
        Me._LblJ4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_0.UseMnemonic = True
        Me._LblJ4_0.Visible = True
        Me._LblJ4_0.AutoSize = True
        Me._LblJ4_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_0.Name = "_LblJ4_0"
        Me._LblJ4_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_10.Text = "緊張定着する切欠部の長さ"
        Me._LblJ4_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_10.Size = New System.Drawing.Size(180, 15)
        Me._LblJ4_10.Location = New System.Drawing.Point(25, 150)
        Me._LblJ4_10.TabIndex = 15
        Me._LblJ4_10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_10.Enabled = True
        Me._LblJ4_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_10.UseMnemonic = True
        Me._LblJ4_10.Visible = True
        Me._LblJ4_10.AutoSize = True
        Me._LblJ4_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_10.Name = "_LblJ4_10"
        Me._LblJ4_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_12.Text = "初期緊張力"
        Me._LblJ4_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_12.Size = New System.Drawing.Size(75, 15)
        Me._LblJ4_12.Location = New System.Drawing.Point(22, 227)
        Me._LblJ4_12.TabIndex = 14
        Me._LblJ4_12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_12.Enabled = True
        Me._LblJ4_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_12.UseMnemonic = True
        Me._LblJ4_12.Visible = True
        Me._LblJ4_12.AutoSize = True
        Me._LblJ4_12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_12.Name = "_LblJ4_12"
        Me._LblJ4_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_11.Text = "緊張スパン"
        Me._LblJ4_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_11.Size = New System.Drawing.Size(75, 15)
        Me._LblJ4_11.Location = New System.Drawing.Point(280, 105)
        Me._LblJ4_11.TabIndex = 13
        Me._LblJ4_11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_11.Enabled = True
        Me._LblJ4_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_11.UseMnemonic = True
        Me._LblJ4_11.Visible = True
        Me._LblJ4_11.AutoSize = True
        Me._LblJ4_11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_11.Name = "_LblJ4_11"
        Me._LblJ4_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_9.Text = "鋼材径"
        Me._LblJ4_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_9.Size = New System.Drawing.Size(45, 15)
        Me._LblJ4_9.Location = New System.Drawing.Point(27, 110)
        Me._LblJ4_9.TabIndex = 12
        Me._LblJ4_9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_9.Enabled = True
        Me._LblJ4_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_9.UseMnemonic = True
        Me._LblJ4_9.Visible = True
        Me._LblJ4_9.AutoSize = True
        Me._LblJ4_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_9.Name = "_LblJ4_9"
        Me._LblJ4_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LblJ4_8.Text = "鋼材の材質"
        Me._LblJ4_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblJ4_8.Size = New System.Drawing.Size(75, 15)
        Me._LblJ4_8.Location = New System.Drawing.Point(30, 65)
        Me._LblJ4_8.TabIndex = 11
        Me._LblJ4_8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._LblJ4_8.Enabled = True
        Me._LblJ4_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblJ4_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblJ4_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblJ4_8.UseMnemonic = True
        Me._LblJ4_8.Visible = True
        Me._LblJ4_8.AutoSize = True
        Me._LblJ4_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._LblJ4_8.Name = "_LblJ4_8"
        Me.Controls.Add(cmb_sck)
        Me.Controls.Add(_TxtSpe_1)
        Me.Controls.Add(_txtSpi_1)
        Me.Controls.Add(_TxtSpe_0)
        Me.Controls.Add(cboKei)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cboPcSyu)
        Me.Controls.Add(TxtB_s)
        Me.Controls.Add(cmdOk)
        Me.Controls.Add(_txtSpi_0)
        Me.Controls.Add(txtLp)
        Me.Controls.Add(_LblJ4_19)
        Me.Controls.Add(_LblJ4_18)
        Me.Controls.Add(_LblJ4_17)
        Me.Controls.Add(_LblJ4_16)
        Me.Controls.Add(_LblJ4_15)
        Me.Controls.Add(_LblJ4_14)
        Me.Controls.Add(_LblJ4_13)
        Me.Controls.Add(_LblJ4_7)
        Me.Controls.Add(_LblJ4_6)
        Me.Controls.Add(_LblJ4_5)
        Me.Controls.Add(_LblJ4_4)
        Me.Controls.Add(_LblJ4_3)
        Me.Controls.Add(_LblJ4_2)
        Me.Controls.Add(_LblJ4_1)
        Me.Controls.Add(_LblJ4_0)
        Me.Controls.Add(_LblJ4_10)
        Me.Controls.Add(_LblJ4_12)
        Me.Controls.Add(_LblJ4_11)
        Me.Controls.Add(_LblJ4_9)
        Me.Controls.Add(_LblJ4_8)
        Me.LblJ4.SetIndex(_LblJ4_19, CType(19, Short))
        Me.LblJ4.SetIndex(_LblJ4_18, CType(18, Short))
        Me.LblJ4.SetIndex(_LblJ4_17, CType(17, Short))
        Me.LblJ4.SetIndex(_LblJ4_16, CType(16, Short))
        Me.LblJ4.SetIndex(_LblJ4_15, CType(15, Short))
        Me.LblJ4.SetIndex(_LblJ4_14, CType(14, Short))
        Me.LblJ4.SetIndex(_LblJ4_13, CType(13, Short))
        Me.LblJ4.SetIndex(_LblJ4_7, CType(7, Short))
        Me.LblJ4.SetIndex(_LblJ4_6, CType(6, Short))
        Me.LblJ4.SetIndex(_LblJ4_5, CType(5, Short))
        Me.LblJ4.SetIndex(_LblJ4_4, CType(4, Short))
        Me.LblJ4.SetIndex(_LblJ4_3, CType(3, Short))
        Me.LblJ4.SetIndex(_LblJ4_2, CType(2, Short))
        Me.LblJ4.SetIndex(_LblJ4_1, CType(1, Short))
        Me.LblJ4.SetIndex(_LblJ4_0, CType(0, Short))
        Me.LblJ4.SetIndex(_LblJ4_10, CType(10, Short))
        Me.LblJ4.SetIndex(_LblJ4_12, CType(12, Short))
        Me.LblJ4.SetIndex(_LblJ4_11, CType(11, Short))
        Me.LblJ4.SetIndex(_LblJ4_9, CType(9, Short))
        Me.LblJ4.SetIndex(_LblJ4_8, CType(8, Short))
        Me.TxtSpe.SetIndex(_TxtSpe_1, CType(1, Short))
        Me.TxtSpe.SetIndex(_TxtSpe_0, CType(0, Short))
        Me.txtSpi.SetIndex(_txtSpi_1, CType(1, Short))
        Me.txtSpi.SetIndex(_txtSpi_0, CType(0, Short))
        CType(Me.txtSpi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSpe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblJ4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
