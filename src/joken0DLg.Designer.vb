<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class joken0DLg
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
    Public WithEvents _Label2_4 As System.Windows.Forms.Label
    Public WithEvents _Label2_19 As System.Windows.Forms.Label
    Public WithEvents _Label2_15 As System.Windows.Forms.Label
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents _Label2_16 As System.Windows.Forms.Label
    Public WithEvents _Label2_17 As System.Windows.Forms.Label
    Public WithEvents _Label2_18 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _Label2_14 As System.Windows.Forms.Label
    Public WithEvents _Label2_13 As System.Windows.Forms.Label
    Public WithEvents _Label2_9 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents _Label2_10 As System.Windows.Forms.Label
    Public WithEvents _Label2_11 As System.Windows.Forms.Label
    Public WithEvents _Label2_12 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _Label2_8 As System.Windows.Forms.Label
    Public WithEvents _Label2_7 As System.Windows.Forms.Label
    Public WithEvents _Label2_3 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents _Label2_2 As System.Windows.Forms.Label
    Public WithEvents _Label2_5 As System.Windows.Forms.Label
    Public WithEvents _Label2_6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _OptTugite_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OptTugite_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OptTugite_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label2_1 As System.Windows.Forms.Label
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_9 As System.Windows.Forms.GroupBox
    Public WithEvents TxtUa As System.Windows.Forms.TextBox
    Public WithEvents cboL2 As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_14 As System.Windows.Forms.Label
    Public WithEvents _Lbl_size_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_10 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_8 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_kata_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_kata_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_7 As System.Windows.Forms.GroupBox
    Public WithEvents _chkList_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkList_0 As System.Windows.Forms.CheckBox
    Public WithEvents _frmSyosa_6 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_kozo_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_kozo_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_5 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_Kyoku_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_Kyoku_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_4 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_ban_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_ban_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_3 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_man_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_man_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_2 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_ryu_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_ryu_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _frmSyosa_1 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_ekitype_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_ekitype_1 As System.Windows.Forms.RadioButton
    Public WithEvents frmLVL2 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_eki_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_eki_0 As System.Windows.Forms.RadioButton
    Public WithEvents _frmSyosa_0 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents _Opt_lvl_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_lvl_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Picture1_0 As System.Windows.Forms.Panel
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Lbl_size As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OptTugite As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_Kyoku As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_ban As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_eki As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_ekitype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_kata As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_kozo As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_lvl As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_man As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Opt_ryu As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Picture1 As Microsoft.VisualBasic.Compatibility.VB6.PanelArray
    Public WithEvents chkList As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents frmSyosa As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
#End Region 
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(joken0DLg))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._frmSyosa_9 = New System.Windows.Forms.GroupBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me._Label2_4 = New System.Windows.Forms.Label
        Me._Label2_19 = New System.Windows.Forms.Label
        Me._Label2_15 = New System.Windows.Forms.Label
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me._Label2_16 = New System.Windows.Forms.Label
        Me._Label2_17 = New System.Windows.Forms.Label
        Me._Label2_18 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._Label2_14 = New System.Windows.Forms.Label
        Me._Label2_13 = New System.Windows.Forms.Label
        Me._Label2_9 = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me._Label2_10 = New System.Windows.Forms.Label
        Me._Label2_11 = New System.Windows.Forms.Label
        Me._Label2_12 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._Label2_8 = New System.Windows.Forms.Label
        Me._Label2_7 = New System.Windows.Forms.Label
        Me._Label2_3 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me._Label2_2 = New System.Windows.Forms.Label
        Me._Label2_5 = New System.Windows.Forms.Label
        Me._Label2_6 = New System.Windows.Forms.Label
        Me._OptTugite_2 = New System.Windows.Forms.RadioButton
        Me._OptTugite_1 = New System.Windows.Forms.RadioButton
        Me._OptTugite_0 = New System.Windows.Forms.RadioButton
        Me._Label2_1 = New System.Windows.Forms.Label
        Me._Label2_0 = New System.Windows.Forms.Label
        Me._frmSyosa_8 = New System.Windows.Forms.GroupBox
        Me.TxtUa = New System.Windows.Forms.TextBox
        Me.cboL2 = New System.Windows.Forms.ComboBox
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Lbl_size_14 = New System.Windows.Forms.Label
        Me._Lbl_size_0 = New System.Windows.Forms.Label
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._frmSyosa_7 = New System.Windows.Forms.GroupBox
        Me._Opt_kata_0 = New System.Windows.Forms.RadioButton
        Me._Opt_kata_1 = New System.Windows.Forms.RadioButton
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._frmSyosa_6 = New System.Windows.Forms.GroupBox
        Me._chkList_1 = New System.Windows.Forms.CheckBox
        Me._chkList_0 = New System.Windows.Forms.CheckBox
        Me._frmSyosa_5 = New System.Windows.Forms.GroupBox
        Me._Opt_kozo_0 = New System.Windows.Forms.RadioButton
        Me._Opt_kozo_1 = New System.Windows.Forms.RadioButton
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._frmSyosa_4 = New System.Windows.Forms.GroupBox
        Me._Opt_Kyoku_0 = New System.Windows.Forms.RadioButton
        Me._Opt_Kyoku_1 = New System.Windows.Forms.RadioButton
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._frmSyosa_3 = New System.Windows.Forms.GroupBox
        Me._Opt_ban_1 = New System.Windows.Forms.RadioButton
        Me._Opt_ban_0 = New System.Windows.Forms.RadioButton
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._frmSyosa_2 = New System.Windows.Forms.GroupBox
        Me._Opt_man_1 = New System.Windows.Forms.RadioButton
        Me._Opt_man_0 = New System.Windows.Forms.RadioButton
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._frmSyosa_1 = New System.Windows.Forms.GroupBox
        Me._Opt_ryu_1 = New System.Windows.Forms.RadioButton
        Me._Opt_ryu_0 = New System.Windows.Forms.RadioButton
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._frmSyosa_0 = New System.Windows.Forms.GroupBox
        Me.frmLVL2 = New System.Windows.Forms.GroupBox
        Me._Opt_ekitype_0 = New System.Windows.Forms.RadioButton
        Me._Opt_ekitype_1 = New System.Windows.Forms.RadioButton
        Me._Opt_eki_1 = New System.Windows.Forms.RadioButton
        Me._Opt_eki_0 = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._Picture1_0 = New System.Windows.Forms.Panel
        Me._Opt_lvl_1 = New System.Windows.Forms.RadioButton
        Me._Opt_lvl_0 = New System.Windows.Forms.RadioButton
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Lbl_size = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OptTugite = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_Kyoku = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_ban = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_eki = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_ekitype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_kata = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_kozo = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_lvl = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_man = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Opt_ryu = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Picture1 = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(Me.components)
        Me.chkList = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.frmSyosa = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me._frmSyosa_9.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frmSyosa_8.SuspendLayout()
        Me._frmSyosa_7.SuspendLayout()
        Me._frmSyosa_6.SuspendLayout()
        Me._frmSyosa_5.SuspendLayout()
        Me._frmSyosa_4.SuspendLayout()
        Me._frmSyosa_3.SuspendLayout()
        Me._frmSyosa_2.SuspendLayout()
        Me._frmSyosa_1.SuspendLayout()
        Me._frmSyosa_0.SuspendLayout()
        Me.frmLVL2.SuspendLayout()
        Me._Picture1_0.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptTugite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_Kyoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_ban, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_eki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_ekitype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_kata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_kozo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_lvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_man, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt_ryu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmSyosa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_frmSyosa_9
        '
        Me._frmSyosa_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_9.Controls.Add(Me.Frame3)
        Me._frmSyosa_9.Controls.Add(Me.Frame2)
        Me._frmSyosa_9.Controls.Add(Me.Frame1)
        Me._frmSyosa_9.Controls.Add(Me._OptTugite_2)
        Me._frmSyosa_9.Controls.Add(Me._OptTugite_1)
        Me._frmSyosa_9.Controls.Add(Me._OptTugite_0)
        Me._frmSyosa_9.Controls.Add(Me._Label2_1)
        Me._frmSyosa_9.Controls.Add(Me._Label2_0)
        Me._frmSyosa_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_9, CType(9, Short))
        Me._frmSyosa_9.Location = New System.Drawing.Point(504, 134)
        Me._frmSyosa_9.Name = "_frmSyosa_9"
        Me._frmSyosa_9.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_9.Size = New System.Drawing.Size(703, 535)
        Me._frmSyosa_9.TabIndex = 48
        Me._frmSyosa_9.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame3.Controls.Add(Me._Label2_4)
        Me.Frame3.Controls.Add(Me._Label2_19)
        Me.Frame3.Controls.Add(Me._Label2_15)
        Me.Frame3.Controls.Add(Me.Image3)
        Me.Frame3.Controls.Add(Me._Label2_16)
        Me.Frame3.Controls.Add(Me._Label2_17)
        Me.Frame3.Controls.Add(Me._Label2_18)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(32, 352)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(665, 180)
        Me.Frame3.TabIndex = 56
        Me.Frame3.TabStop = False
        '
        '_Label2_4
        '
        Me._Label2_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
        Me._Label2_4.Location = New System.Drawing.Point(432, 104)
        Me._Label2_4.Name = "_Label2_4"
        Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_4.Size = New System.Drawing.Size(227, 17)
        Me._Label2_4.TabIndex = 74
        Me._Label2_4.Text = "屈折角に対する抜け出し量：50mm"
        '
        '_Label2_19
        '
        Me._Label2_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_19, CType(19, Short))
        Me._Label2_19.Location = New System.Drawing.Point(432, 64)
        Me._Label2_19.Name = "_Label2_19"
        Me._Label2_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_19.Size = New System.Drawing.Size(211, 17)
        Me._Label2_19.TabIndex = 73
        Me._Label2_19.Text = "保障抜け出し量：50mm"
        '
        '_Label2_15
        '
        Me._Label2_15.BackColor = System.Drawing.Color.Transparent
        Me._Label2_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_15, CType(15, Short))
        Me._Label2_15.Location = New System.Drawing.Point(8, 8)
        Me._Label2_15.Name = "_Label2_15"
        Me._Label2_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_15.Size = New System.Drawing.Size(225, 17)
        Me._Label2_15.TabIndex = 72
        Me._Label2_15.Text = "〔差し口125mm、受口125mm〕"
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(167, 27)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(264, 151)
        Me.Image3.TabIndex = 75
        Me.Image3.TabStop = False
        '
        '_Label2_16
        '
        Me._Label2_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_16, CType(16, Short))
        Me._Label2_16.Location = New System.Drawing.Point(32, 64)
        Me._Label2_16.Name = "_Label2_16"
        Me._Label2_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_16.Size = New System.Drawing.Size(123, 17)
        Me._Label2_16.TabIndex = 65
        Me._Label2_16.Text = "BOX-600×600"
        '
        '_Label2_17
        '
        Me._Label2_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_17, CType(17, Short))
        Me._Label2_17.Location = New System.Drawing.Point(32, 88)
        Me._Label2_17.Name = "_Label2_17"
        Me._Label2_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_17.Size = New System.Drawing.Size(123, 17)
        Me._Label2_17.TabIndex = 64
        Me._Label2_17.Text = "　　　　　～"
        '
        '_Label2_18
        '
        Me._Label2_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_18, CType(18, Short))
        Me._Label2_18.Location = New System.Drawing.Point(32, 112)
        Me._Label2_18.Name = "_Label2_18"
        Me._Label2_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_18.Size = New System.Drawing.Size(123, 17)
        Me._Label2_18.TabIndex = 63
        Me._Label2_18.Text = "BOX-5000×2500"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame2.Controls.Add(Me._Label2_14)
        Me.Frame2.Controls.Add(Me._Label2_13)
        Me.Frame2.Controls.Add(Me._Label2_9)
        Me.Frame2.Controls.Add(Me.Image2)
        Me.Frame2.Controls.Add(Me._Label2_10)
        Me.Frame2.Controls.Add(Me._Label2_11)
        Me.Frame2.Controls.Add(Me._Label2_12)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(32, 176)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(665, 154)
        Me.Frame2.TabIndex = 55
        Me.Frame2.TabStop = False
        '
        '_Label2_14
        '
        Me._Label2_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_14, CType(14, Short))
        Me._Label2_14.Location = New System.Drawing.Point(432, 96)
        Me._Label2_14.Name = "_Label2_14"
        Me._Label2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_14.Size = New System.Drawing.Size(224, 17)
        Me._Label2_14.TabIndex = 71
        Me._Label2_14.Text = "屈折角に対する抜け出し量：15mm"
        '
        '_Label2_13
        '
        Me._Label2_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_13, CType(13, Short))
        Me._Label2_13.Location = New System.Drawing.Point(432, 56)
        Me._Label2_13.Name = "_Label2_13"
        Me._Label2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_13.Size = New System.Drawing.Size(216, 17)
        Me._Label2_13.TabIndex = 70
        Me._Label2_13.Text = "保障抜け出し量：10mm"
        '
        '_Label2_9
        '
        Me._Label2_9.BackColor = System.Drawing.Color.Transparent
        Me._Label2_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_9, CType(9, Short))
        Me._Label2_9.Location = New System.Drawing.Point(8, 8)
        Me._Label2_9.Name = "_Label2_9"
        Me._Label2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_9.Size = New System.Drawing.Size(400, 25)
        Me._Label2_9.TabIndex = 67
        Me._Label2_9.Text = "内空寸法1000mm以上〔差し口60(80)mm、受口60(80)mm〕"
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(184, 27)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(232, 121)
        Me.Image2.TabIndex = 72
        Me.Image2.TabStop = False
        '
        '_Label2_10
        '
        Me._Label2_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_10, CType(10, Short))
        Me._Label2_10.Location = New System.Drawing.Point(32, 56)
        Me._Label2_10.Name = "_Label2_10"
        Me._Label2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_10.Size = New System.Drawing.Size(120, 17)
        Me._Label2_10.TabIndex = 62
        Me._Label2_10.Text = "BOX-1000×800"
        '
        '_Label2_11
        '
        Me._Label2_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_11, CType(11, Short))
        Me._Label2_11.Location = New System.Drawing.Point(32, 80)
        Me._Label2_11.Name = "_Label2_11"
        Me._Label2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_11.Size = New System.Drawing.Size(120, 17)
        Me._Label2_11.TabIndex = 61
        Me._Label2_11.Text = "　　　　　～"
        '
        '_Label2_12
        '
        Me._Label2_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_12, CType(12, Short))
        Me._Label2_12.Location = New System.Drawing.Point(32, 104)
        Me._Label2_12.Name = "_Label2_12"
        Me._Label2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_12.Size = New System.Drawing.Size(120, 17)
        Me._Label2_12.TabIndex = 60
        Me._Label2_12.Text = "BOX-5000×2500"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame1.Controls.Add(Me._Label2_8)
        Me.Frame1.Controls.Add(Me._Label2_7)
        Me.Frame1.Controls.Add(Me._Label2_3)
        Me.Frame1.Controls.Add(Me.Image1)
        Me.Frame1.Controls.Add(Me._Label2_2)
        Me.Frame1.Controls.Add(Me._Label2_5)
        Me.Frame1.Controls.Add(Me._Label2_6)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(32, 24)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(665, 154)
        Me.Frame1.TabIndex = 54
        Me.Frame1.TabStop = False
        '
        '_Label2_8
        '
        Me._Label2_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_8, CType(8, Short))
        Me._Label2_8.Location = New System.Drawing.Point(432, 96)
        Me._Label2_8.Name = "_Label2_8"
        Me._Label2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_8.Size = New System.Drawing.Size(216, 17)
        Me._Label2_8.TabIndex = 69
        Me._Label2_8.Text = "屈折角に対する抜け出し量：5mm"
        '
        '_Label2_7
        '
        Me._Label2_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_7, CType(7, Short))
        Me._Label2_7.Location = New System.Drawing.Point(432, 56)
        Me._Label2_7.Name = "_Label2_7"
        Me._Label2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_7.Size = New System.Drawing.Size(208, 17)
        Me._Label2_7.TabIndex = 68
        Me._Label2_7.Text = "保障抜け出し量：5mm"
        '
        '_Label2_3
        '
        Me._Label2_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
        Me._Label2_3.Location = New System.Drawing.Point(8, 8)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_3.Size = New System.Drawing.Size(334, 25)
        Me._Label2_3.TabIndex = 66
        Me._Label2_3.Text = "内空寸法1000mm未満〔差し口60mm、受口40mm〕"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(176, 24)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(232, 124)
        Me.Image1.TabIndex = 70
        Me.Image1.TabStop = False
        '
        '_Label2_2
        '
        Me._Label2_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
        Me._Label2_2.Location = New System.Drawing.Point(32, 56)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(104, 17)
        Me._Label2_2.TabIndex = 59
        Me._Label2_2.Text = "BOX-600×600"
        '
        '_Label2_5
        '
        Me._Label2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_5, CType(5, Short))
        Me._Label2_5.Location = New System.Drawing.Point(24, 80)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(104, 17)
        Me._Label2_5.TabIndex = 58
        Me._Label2_5.Text = "　　　　　～"
        '
        '_Label2_6
        '
        Me._Label2_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_6, CType(6, Short))
        Me._Label2_6.Location = New System.Drawing.Point(32, 104)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(104, 17)
        Me._Label2_6.TabIndex = 57
        Me._Label2_6.Text = "BOX-900×900"
        '
        '_OptTugite_2
        '
        Me._OptTugite_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._OptTugite_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptTugite_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._OptTugite_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptTugite.SetIndex(Me._OptTugite_2, CType(2, Short))
        Me._OptTugite_2.Location = New System.Drawing.Point(14, 437)
        Me._OptTugite_2.Name = "_OptTugite_2"
        Me._OptTugite_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptTugite_2.Size = New System.Drawing.Size(57, 17)
        Me._OptTugite_2.TabIndex = 51
        Me._OptTugite_2.TabStop = True
        Me._OptTugite_2.UseVisualStyleBackColor = False
        '
        '_OptTugite_1
        '
        Me._OptTugite_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._OptTugite_1.Checked = True
        Me._OptTugite_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptTugite_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._OptTugite_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptTugite.SetIndex(Me._OptTugite_1, CType(1, Short))
        Me._OptTugite_1.Location = New System.Drawing.Point(14, 249)
        Me._OptTugite_1.Name = "_OptTugite_1"
        Me._OptTugite_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptTugite_1.Size = New System.Drawing.Size(57, 17)
        Me._OptTugite_1.TabIndex = 50
        Me._OptTugite_1.TabStop = True
        Me._OptTugite_1.UseVisualStyleBackColor = False
        '
        '_OptTugite_0
        '
        Me._OptTugite_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._OptTugite_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptTugite_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._OptTugite_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptTugite.SetIndex(Me._OptTugite_0, CType(0, Short))
        Me._OptTugite_0.Location = New System.Drawing.Point(14, 97)
        Me._OptTugite_0.Name = "_OptTugite_0"
        Me._OptTugite_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptTugite_0.Size = New System.Drawing.Size(57, 17)
        Me._OptTugite_0.TabIndex = 49
        Me._OptTugite_0.TabStop = True
        Me._OptTugite_0.UseVisualStyleBackColor = False
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(8, 336)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(265, 17)
        Me._Label2_1.TabIndex = 53
        Me._Label2_1.Text = "IB50タイプ"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(8, 8)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(273, 17)
        Me._Label2_0.TabIndex = 52
        Me._Label2_0.Text = "IB10タイプ"
        '
        '_frmSyosa_8
        '
        Me._frmSyosa_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_8.Controls.Add(Me.TxtUa)
        Me._frmSyosa_8.Controls.Add(Me.cboL2)
        Me._frmSyosa_8.Controls.Add(Me._Label1_8)
        Me._frmSyosa_8.Controls.Add(Me._Label1_9)
        Me._frmSyosa_8.Controls.Add(Me._Lbl_size_14)
        Me._frmSyosa_8.Controls.Add(Me._Lbl_size_0)
        Me._frmSyosa_8.Controls.Add(Me._Label1_10)
        Me._frmSyosa_8.Controls.Add(Me._Label1_1)
        Me._frmSyosa_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_8, CType(8, Short))
        Me._frmSyosa_8.Location = New System.Drawing.Point(7, 540)
        Me._frmSyosa_8.Name = "_frmSyosa_8"
        Me._frmSyosa_8.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_8.Size = New System.Drawing.Size(487, 71)
        Me._frmSyosa_8.TabIndex = 39
        Me._frmSyosa_8.TabStop = False
        Me._frmSyosa_8.Visible = False
        '
        'TxtUa
        '
        Me.TxtUa.AcceptsReturn = True
        Me.TxtUa.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtUa.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtUa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtUa.Location = New System.Drawing.Point(352, 28)
        Me.TxtUa.MaxLength = 5
        Me.TxtUa.Name = "TxtUa"
        Me.TxtUa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUa.Size = New System.Drawing.Size(48, 22)
        Me.TxtUa.TabIndex = 41
        '
        'cboL2
        '
        Me.cboL2.BackColor = System.Drawing.SystemColors.Window
        Me.cboL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboL2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboL2.Location = New System.Drawing.Point(219, 28)
        Me.cboL2.Name = "cboL2"
        Me.cboL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboL2.Size = New System.Drawing.Size(56, 23)
        Me.cboL2.TabIndex = 40
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(15, 19)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(183, 15)
        Me._Label1_8.TabIndex = 47
        Me._Label1_8.Text = "挿入口（オス側）の長さ"
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(41, 46)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(135, 15)
        Me._Label1_9.TabIndex = 46
        Me._Label1_9.Text = "規格は75mmか95mm"
        '
        '_Lbl_size_14
        '
        Me._Lbl_size_14.AutoSize = True
        Me._Lbl_size_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Lbl_size_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_size_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Lbl_size_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_size.SetIndex(Me._Lbl_size_14, CType(14, Short))
        Me._Lbl_size_14.Location = New System.Drawing.Point(283, 31)
        Me._Lbl_size_14.Name = "_Lbl_size_14"
        Me._Lbl_size_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_size_14.Size = New System.Drawing.Size(23, 15)
        Me._Lbl_size_14.TabIndex = 45
        Me._Lbl_size_14.Text = "mm"
        '
        '_Lbl_size_0
        '
        Me._Lbl_size_0.AutoSize = True
        Me._Lbl_size_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Lbl_size_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_size_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Lbl_size_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_size.SetIndex(Me._Lbl_size_0, CType(0, Short))
        Me._Lbl_size_0.Location = New System.Drawing.Point(408, 33)
        Me._Lbl_size_0.Name = "_Lbl_size_0"
        Me._Lbl_size_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_size_0.Size = New System.Drawing.Size(23, 15)
        Me._Lbl_size_0.TabIndex = 44
        Me._Lbl_size_0.Text = "mm"
        '
        '_Label1_10
        '
        Me._Label1_10.AutoSize = True
        Me._Label1_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(195, 31)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(23, 15)
        Me._Label1_10.TabIndex = 43
        Me._Label1_10.Text = "L2"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(304, 31)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(55, 15)
        Me._Label1_1.TabIndex = 42
        Me._Label1_1.Text = "→ｕａ"
        '
        '_frmSyosa_7
        '
        Me._frmSyosa_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_7.Controls.Add(Me._Opt_kata_0)
        Me._frmSyosa_7.Controls.Add(Me._Opt_kata_1)
        Me._frmSyosa_7.Controls.Add(Me._Label1_7)
        Me._frmSyosa_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_7, CType(7, Short))
        Me._frmSyosa_7.Location = New System.Drawing.Point(8, 82)
        Me._frmSyosa_7.Name = "_frmSyosa_7"
        Me._frmSyosa_7.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_7.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_7.TabIndex = 35
        Me._frmSyosa_7.TabStop = False
        '
        '_Opt_kata_0
        '
        Me._Opt_kata_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_kata_0.Checked = True
        Me._Opt_kata_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_kata_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_kata_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_kata.SetIndex(Me._Opt_kata_0, CType(0, Short))
        Me._Opt_kata_0.Location = New System.Drawing.Point(134, 20)
        Me._Opt_kata_0.Name = "_Opt_kata_0"
        Me._Opt_kata_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_kata_0.Size = New System.Drawing.Size(134, 21)
        Me._Opt_kata_0.TabIndex = 37
        Me._Opt_kata_0.TabStop = True
        Me._Opt_kata_0.Text = "可とうボックス"
        Me._Opt_kata_0.UseVisualStyleBackColor = False
        '
        '_Opt_kata_1
        '
        Me._Opt_kata_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_kata_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_kata_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_kata_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_kata.SetIndex(Me._Opt_kata_1, CType(1, Short))
        Me._Opt_kata_1.Location = New System.Drawing.Point(300, 20)
        Me._Opt_kata_1.Name = "_Opt_kata_1"
        Me._Opt_kata_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_kata_1.Size = New System.Drawing.Size(167, 21)
        Me._Opt_kata_1.TabIndex = 36
        Me._Opt_kata_1.TabStop = True
        Me._Opt_kata_1.Text = "ＩＢボックス"
        Me._Opt_kata_1.UseVisualStyleBackColor = False
        '
        '_Label1_7
        '
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(15, 20)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(71, 15)
        Me._Label1_7.TabIndex = 38
        Me._Label1_7.Text = "構造形式"
        '
        '_frmSyosa_6
        '
        Me._frmSyosa_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_6.Controls.Add(Me._chkList_1)
        Me._frmSyosa_6.Controls.Add(Me._chkList_0)
        Me._frmSyosa_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._frmSyosa_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_6, CType(6, Short))
        Me._frmSyosa_6.Location = New System.Drawing.Point(8, 271)
        Me._frmSyosa_6.Name = "_frmSyosa_6"
        Me._frmSyosa_6.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_6.Size = New System.Drawing.Size(487, 91)
        Me._frmSyosa_6.TabIndex = 34
        Me._frmSyosa_6.TabStop = False
        Me._frmSyosa_6.Text = "液状化後の沈下に対する検討"
        '
        '_chkList_1
        '
        Me._chkList_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkList_1.Checked = True
        Me._chkList_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkList_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkList_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkList_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkList.SetIndex(Me._chkList_1, CType(1, Short))
        Me._chkList_1.Location = New System.Drawing.Point(8, 51)
        Me._chkList_1.Name = "_chkList_1"
        Me._chkList_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkList_1.Size = New System.Drawing.Size(469, 21)
        Me._chkList_1.TabIndex = 7
        Me._chkList_1.Text = "＜ケース２＞落差状に沈下する（地盤変化部：ボーリング間）"
        Me._chkList_1.UseVisualStyleBackColor = False
        '
        '_chkList_0
        '
        Me._chkList_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkList_0.Checked = True
        Me._chkList_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkList_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkList_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkList_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkList.SetIndex(Me._chkList_0, CType(0, Short))
        Me._chkList_0.Location = New System.Drawing.Point(8, 24)
        Me._chkList_0.Name = "_chkList_0"
        Me._chkList_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkList_0.Size = New System.Drawing.Size(470, 21)
        Me._chkList_0.TabIndex = 6
        Me._chkList_0.Text = "＜ケース１＞放物線状に沈下する（一様地盤：特殊人孔間）"
        Me._chkList_0.UseVisualStyleBackColor = False
        '
        '_frmSyosa_5
        '
        Me._frmSyosa_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_5.Controls.Add(Me._Opt_kozo_0)
        Me._frmSyosa_5.Controls.Add(Me._Opt_kozo_1)
        Me._frmSyosa_5.Controls.Add(Me._Label1_6)
        Me._frmSyosa_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_5, CType(5, Short))
        Me._frmSyosa_5.Location = New System.Drawing.Point(7, 421)
        Me._frmSyosa_5.Name = "_frmSyosa_5"
        Me._frmSyosa_5.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_5.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_5.TabIndex = 31
        Me._frmSyosa_5.TabStop = False
        '
        '_Opt_kozo_0
        '
        Me._Opt_kozo_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_kozo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_kozo_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_kozo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_kozo.SetIndex(Me._Opt_kozo_0, CType(0, Short))
        Me._Opt_kozo_0.Location = New System.Drawing.Point(205, 20)
        Me._Opt_kozo_0.Name = "_Opt_kozo_0"
        Me._Opt_kozo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_kozo_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_kozo_0.TabIndex = 10
        Me._Opt_kozo_0.TabStop = True
        Me._Opt_kozo_0.Text = "有り"
        Me._Opt_kozo_0.UseVisualStyleBackColor = False
        '
        '_Opt_kozo_1
        '
        Me._Opt_kozo_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_kozo_1.Checked = True
        Me._Opt_kozo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_kozo_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_kozo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_kozo.SetIndex(Me._Opt_kozo_1, CType(1, Short))
        Me._Opt_kozo_1.Location = New System.Drawing.Point(330, 20)
        Me._Opt_kozo_1.Name = "_Opt_kozo_1"
        Me._Opt_kozo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_kozo_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_kozo_1.TabIndex = 11
        Me._Opt_kozo_1.TabStop = True
        Me._Opt_kozo_1.Text = "無し"
        Me._Opt_kozo_1.UseVisualStyleBackColor = False
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(15, 20)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(135, 15)
        Me._Label1_6.TabIndex = 32
        Me._Label1_6.Text = "構造物との取付部"
        '
        '_frmSyosa_4
        '
        Me._frmSyosa_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_4.Controls.Add(Me._Opt_Kyoku_0)
        Me._frmSyosa_4.Controls.Add(Me._Opt_Kyoku_1)
        Me._frmSyosa_4.Controls.Add(Me._Label1_5)
        Me._frmSyosa_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_4, CType(4, Short))
        Me._frmSyosa_4.Location = New System.Drawing.Point(7, 368)
        Me._frmSyosa_4.Name = "_frmSyosa_4"
        Me._frmSyosa_4.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_4.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_4.TabIndex = 29
        Me._frmSyosa_4.TabStop = False
        '
        '_Opt_Kyoku_0
        '
        Me._Opt_Kyoku_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_Kyoku_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_Kyoku_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_Kyoku_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_Kyoku.SetIndex(Me._Opt_Kyoku_0, CType(0, Short))
        Me._Opt_Kyoku_0.Location = New System.Drawing.Point(205, 20)
        Me._Opt_Kyoku_0.Name = "_Opt_Kyoku_0"
        Me._Opt_Kyoku_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_Kyoku_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_Kyoku_0.TabIndex = 8
        Me._Opt_Kyoku_0.TabStop = True
        Me._Opt_Kyoku_0.Text = "有り"
        Me._Opt_Kyoku_0.UseVisualStyleBackColor = False
        '
        '_Opt_Kyoku_1
        '
        Me._Opt_Kyoku_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_Kyoku_1.Checked = True
        Me._Opt_Kyoku_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_Kyoku_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_Kyoku_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_Kyoku.SetIndex(Me._Opt_Kyoku_1, CType(1, Short))
        Me._Opt_Kyoku_1.Location = New System.Drawing.Point(330, 20)
        Me._Opt_Kyoku_1.Name = "_Opt_Kyoku_1"
        Me._Opt_Kyoku_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_Kyoku_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_Kyoku_1.TabIndex = 9
        Me._Opt_Kyoku_1.TabStop = True
        Me._Opt_Kyoku_1.Text = "無し"
        Me._Opt_Kyoku_1.UseVisualStyleBackColor = False
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(15, 20)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(87, 15)
        Me._Label1_5.TabIndex = 30
        Me._Label1_5.Text = "屈　曲　部"
        '
        '_frmSyosa_3
        '
        Me._frmSyosa_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_3.Controls.Add(Me._Opt_ban_1)
        Me._frmSyosa_3.Controls.Add(Me._Opt_ban_0)
        Me._frmSyosa_3.Controls.Add(Me._Label1_4)
        Me._frmSyosa_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_3, CType(3, Short))
        Me._frmSyosa_3.Location = New System.Drawing.Point(7, 581)
        Me._frmSyosa_3.Name = "_frmSyosa_3"
        Me._frmSyosa_3.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_3.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_3.TabIndex = 27
        Me._frmSyosa_3.TabStop = False
        '
        '_Opt_ban_1
        '
        Me._Opt_ban_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ban_1.Checked = True
        Me._Opt_ban_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ban_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ban_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ban.SetIndex(Me._Opt_ban_1, CType(1, Short))
        Me._Opt_ban_1.Location = New System.Drawing.Point(330, 20)
        Me._Opt_ban_1.Name = "_Opt_ban_1"
        Me._Opt_ban_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ban_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_ban_1.TabIndex = 17
        Me._Opt_ban_1.TabStop = True
        Me._Opt_ban_1.Text = "無し"
        Me._Opt_ban_1.UseVisualStyleBackColor = False
        '
        '_Opt_ban_0
        '
        Me._Opt_ban_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ban_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ban_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ban_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ban.SetIndex(Me._Opt_ban_0, CType(0, Short))
        Me._Opt_ban_0.Location = New System.Drawing.Point(205, 20)
        Me._Opt_ban_0.Name = "_Opt_ban_0"
        Me._Opt_ban_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ban_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_ban_0.TabIndex = 16
        Me._Opt_ban_0.TabStop = True
        Me._Opt_ban_0.Text = "有り"
        Me._Opt_ban_0.UseVisualStyleBackColor = False
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(15, 20)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(103, 15)
        Me._Label1_4.TabIndex = 28
        Me._Label1_4.Text = "地盤の急変部"
        '
        '_frmSyosa_2
        '
        Me._frmSyosa_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_2.Controls.Add(Me._Opt_man_1)
        Me._frmSyosa_2.Controls.Add(Me._Opt_man_0)
        Me._frmSyosa_2.Controls.Add(Me._Label1_3)
        Me._frmSyosa_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_2, CType(2, Short))
        Me._frmSyosa_2.Location = New System.Drawing.Point(7, 475)
        Me._frmSyosa_2.Name = "_frmSyosa_2"
        Me._frmSyosa_2.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_2.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_2.TabIndex = 25
        Me._frmSyosa_2.TabStop = False
        '
        '_Opt_man_1
        '
        Me._Opt_man_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_man_1.Checked = True
        Me._Opt_man_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_man_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_man_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_man.SetIndex(Me._Opt_man_1, CType(1, Short))
        Me._Opt_man_1.Location = New System.Drawing.Point(330, 20)
        Me._Opt_man_1.Name = "_Opt_man_1"
        Me._Opt_man_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_man_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_man_1.TabIndex = 13
        Me._Opt_man_1.TabStop = True
        Me._Opt_man_1.Text = "無し"
        Me._Opt_man_1.UseVisualStyleBackColor = False
        '
        '_Opt_man_0
        '
        Me._Opt_man_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_man_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_man_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_man_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_man.SetIndex(Me._Opt_man_0, CType(0, Short))
        Me._Opt_man_0.Location = New System.Drawing.Point(205, 20)
        Me._Opt_man_0.Name = "_Opt_man_0"
        Me._Opt_man_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_man_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_man_0.TabIndex = 12
        Me._Opt_man_0.TabStop = True
        Me._Opt_man_0.Text = "有り"
        Me._Opt_man_0.UseVisualStyleBackColor = False
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(15, 20)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(151, 15)
        Me._Label1_3.TabIndex = 26
        Me._Label1_3.Text = "特殊人孔との取付部"
        '
        '_frmSyosa_1
        '
        Me._frmSyosa_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_1.Controls.Add(Me._Opt_ryu_1)
        Me._frmSyosa_1.Controls.Add(Me._Opt_ryu_0)
        Me._frmSyosa_1.Controls.Add(Me._Label1_2)
        Me._frmSyosa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_1, CType(1, Short))
        Me._frmSyosa_1.Location = New System.Drawing.Point(8, 528)
        Me._frmSyosa_1.Name = "_frmSyosa_1"
        Me._frmSyosa_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_1.Size = New System.Drawing.Size(487, 51)
        Me._frmSyosa_1.TabIndex = 23
        Me._frmSyosa_1.TabStop = False
        '
        '_Opt_ryu_1
        '
        Me._Opt_ryu_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ryu_1.Checked = True
        Me._Opt_ryu_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ryu_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ryu_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ryu.SetIndex(Me._Opt_ryu_1, CType(1, Short))
        Me._Opt_ryu_1.Location = New System.Drawing.Point(330, 20)
        Me._Opt_ryu_1.Name = "_Opt_ryu_1"
        Me._Opt_ryu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ryu_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_ryu_1.TabIndex = 15
        Me._Opt_ryu_1.TabStop = True
        Me._Opt_ryu_1.Text = "無し"
        Me._Opt_ryu_1.UseVisualStyleBackColor = False
        '
        '_Opt_ryu_0
        '
        Me._Opt_ryu_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ryu_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ryu_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ryu_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ryu.SetIndex(Me._Opt_ryu_0, CType(0, Short))
        Me._Opt_ryu_0.Location = New System.Drawing.Point(205, 20)
        Me._Opt_ryu_0.Name = "_Opt_ryu_0"
        Me._Opt_ryu_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ryu_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_ryu_0.TabIndex = 14
        Me._Opt_ryu_0.TabStop = True
        Me._Opt_ryu_0.Text = "有り"
        Me._Opt_ryu_0.UseVisualStyleBackColor = False
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(15, 20)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(55, 15)
        Me._Label1_2.TabIndex = 24
        Me._Label1_2.Text = "流動化"
        '
        '_frmSyosa_0
        '
        Me._frmSyosa_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSyosa_0.Controls.Add(Me.frmLVL2)
        Me._frmSyosa_0.Controls.Add(Me._Opt_eki_1)
        Me._frmSyosa_0.Controls.Add(Me._Opt_eki_0)
        Me._frmSyosa_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._frmSyosa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSyosa.SetIndex(Me._frmSyosa_0, CType(0, Short))
        Me._frmSyosa_0.Location = New System.Drawing.Point(8, 137)
        Me._frmSyosa_0.Name = "_frmSyosa_0"
        Me._frmSyosa_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmSyosa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmSyosa_0.Size = New System.Drawing.Size(487, 124)
        Me._frmSyosa_0.TabIndex = 22
        Me._frmSyosa_0.TabStop = False
        Me._frmSyosa_0.Text = "液状化の判定"
        '
        'frmLVL2
        '
        Me.frmLVL2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.frmLVL2.Controls.Add(Me._Opt_ekitype_0)
        Me.frmLVL2.Controls.Add(Me._Opt_ekitype_1)
        Me.frmLVL2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.frmLVL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmLVL2.Location = New System.Drawing.Point(208, 16)
        Me.frmLVL2.Name = "frmLVL2"
        Me.frmLVL2.Padding = New System.Windows.Forms.Padding(0)
        Me.frmLVL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmLVL2.Size = New System.Drawing.Size(249, 97)
        Me.frmLVL2.TabIndex = 33
        Me.frmLVL2.TabStop = False
        Me.frmLVL2.Text = "レベル２の場合"
        '
        '_Opt_ekitype_0
        '
        Me._Opt_ekitype_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ekitype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ekitype_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ekitype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ekitype.SetIndex(Me._Opt_ekitype_0, CType(0, Short))
        Me._Opt_ekitype_0.Location = New System.Drawing.Point(40, 24)
        Me._Opt_ekitype_0.Name = "_Opt_ekitype_0"
        Me._Opt_ekitype_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ekitype_0.Size = New System.Drawing.Size(185, 21)
        Me._Opt_ekitype_0.TabIndex = 4
        Me._Opt_ekitype_0.TabStop = True
        Me._Opt_ekitype_0.Text = "タイプⅠ（海洋型）"
        Me._Opt_ekitype_0.UseVisualStyleBackColor = False
        '
        '_Opt_ekitype_1
        '
        Me._Opt_ekitype_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_ekitype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_ekitype_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_ekitype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ekitype.SetIndex(Me._Opt_ekitype_1, CType(1, Short))
        Me._Opt_ekitype_1.Location = New System.Drawing.Point(40, 64)
        Me._Opt_ekitype_1.Name = "_Opt_ekitype_1"
        Me._Opt_ekitype_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_ekitype_1.Size = New System.Drawing.Size(185, 21)
        Me._Opt_ekitype_1.TabIndex = 5
        Me._Opt_ekitype_1.TabStop = True
        Me._Opt_ekitype_1.Text = "タイプⅡ（内陸型）"
        Me._Opt_ekitype_1.UseVisualStyleBackColor = False
        '
        '_Opt_eki_1
        '
        Me._Opt_eki_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_eki_1.Checked = True
        Me._Opt_eki_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_eki_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_eki_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_eki.SetIndex(Me._Opt_eki_1, CType(1, Short))
        Me._Opt_eki_1.Location = New System.Drawing.Point(56, 80)
        Me._Opt_eki_1.Name = "_Opt_eki_1"
        Me._Opt_eki_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_eki_1.Size = New System.Drawing.Size(81, 21)
        Me._Opt_eki_1.TabIndex = 3
        Me._Opt_eki_1.TabStop = True
        Me._Opt_eki_1.Text = "無し"
        Me._Opt_eki_1.UseVisualStyleBackColor = False
        '
        '_Opt_eki_0
        '
        Me._Opt_eki_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_eki_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_eki_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_eki_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_eki.SetIndex(Me._Opt_eki_0, CType(0, Short))
        Me._Opt_eki_0.Location = New System.Drawing.Point(56, 40)
        Me._Opt_eki_0.Name = "_Opt_eki_0"
        Me._Opt_eki_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_eki_0.Size = New System.Drawing.Size(81, 21)
        Me._Opt_eki_0.TabIndex = 2
        Me._Opt_eki_0.TabStop = True
        Me._Opt_eki_0.Text = "有り"
        Me._Opt_eki_0.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(264, 648)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(168, 648)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(79, 23)
        Me.cmdOK.TabIndex = 18
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        '_Picture1_0
        '
        Me._Picture1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Picture1_0.Controls.Add(Me._Opt_lvl_1)
        Me._Picture1_0.Controls.Add(Me._Opt_lvl_0)
        Me._Picture1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Picture1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.SetIndex(Me._Picture1_0, CType(0, Short))
        Me._Picture1_0.Location = New System.Drawing.Point(120, 40)
        Me._Picture1_0.Name = "_Picture1_0"
        Me._Picture1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Picture1_0.Size = New System.Drawing.Size(247, 39)
        Me._Picture1_0.TabIndex = 21
        Me._Picture1_0.TabStop = True
        '
        '_Opt_lvl_1
        '
        Me._Opt_lvl_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_lvl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_lvl_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_lvl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_lvl.SetIndex(Me._Opt_lvl_1, CType(1, Short))
        Me._Opt_lvl_1.Location = New System.Drawing.Point(140, 10)
        Me._Opt_lvl_1.Name = "_Opt_lvl_1"
        Me._Opt_lvl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_lvl_1.Size = New System.Drawing.Size(97, 21)
        Me._Opt_lvl_1.TabIndex = 1
        Me._Opt_lvl_1.TabStop = True
        Me._Opt_lvl_1.Text = "レベル２"
        Me._Opt_lvl_1.UseVisualStyleBackColor = False
        '
        '_Opt_lvl_0
        '
        Me._Opt_lvl_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Opt_lvl_0.Checked = True
        Me._Opt_lvl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Opt_lvl_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Opt_lvl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_lvl.SetIndex(Me._Opt_lvl_0, CType(0, Short))
        Me._Opt_lvl_0.Location = New System.Drawing.Point(5, 10)
        Me._Opt_lvl_0.Name = "_Opt_lvl_0"
        Me._Opt_lvl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Opt_lvl_0.Size = New System.Drawing.Size(113, 21)
        Me._Opt_lvl_0.TabIndex = 0
        Me._Opt_lvl_0.TabStop = True
        Me._Opt_lvl_0.Text = "レベル１"
        Me._Opt_lvl_0.UseVisualStyleBackColor = False
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(15, 15)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(215, 15)
        Me._Label1_0.TabIndex = 20
        Me._Label1_0.Text = "照査項目を選択して下さい。"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'joken0DLg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1227, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me._frmSyosa_9)
        Me.Controls.Add(Me._frmSyosa_8)
        Me.Controls.Add(Me._frmSyosa_7)
        Me.Controls.Add(Me._frmSyosa_6)
        Me.Controls.Add(Me._frmSyosa_5)
        Me.Controls.Add(Me._frmSyosa_4)
        Me.Controls.Add(Me._frmSyosa_3)
        Me.Controls.Add(Me._frmSyosa_2)
        Me.Controls.Add(Me._frmSyosa_1)
        Me.Controls.Add(Me._frmSyosa_0)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me._Picture1_0)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 155)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "joken0DLg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "照査項目の設定"
        Me._frmSyosa_9.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmSyosa_8.ResumeLayout(False)
        Me._frmSyosa_8.PerformLayout()
        Me._frmSyosa_7.ResumeLayout(False)
        Me._frmSyosa_7.PerformLayout()
        Me._frmSyosa_6.ResumeLayout(False)
        Me._frmSyosa_5.ResumeLayout(False)
        Me._frmSyosa_5.PerformLayout()
        Me._frmSyosa_4.ResumeLayout(False)
        Me._frmSyosa_4.PerformLayout()
        Me._frmSyosa_3.ResumeLayout(False)
        Me._frmSyosa_3.PerformLayout()
        Me._frmSyosa_2.ResumeLayout(False)
        Me._frmSyosa_2.PerformLayout()
        Me._frmSyosa_1.ResumeLayout(False)
        Me._frmSyosa_1.PerformLayout()
        Me._frmSyosa_0.ResumeLayout(False)
        Me.frmLVL2.ResumeLayout(False)
        Me._Picture1_0.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptTugite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_Kyoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_ban, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_eki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_ekitype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_kata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_kozo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_lvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_man, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt_ryu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmSyosa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
