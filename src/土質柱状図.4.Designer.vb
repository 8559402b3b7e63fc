Partial Class 土質柱状図
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._txtNo_19 = New System.Windows.Forms.TextBox()
        Me._txtNo_18 = New System.Windows.Forms.TextBox()
        Me._txtNo_17 = New System.Windows.Forms.TextBox()
        Me._txtNo_16 = New System.Windows.Forms.TextBox()
        Me._txtNo_15 = New System.Windows.Forms.TextBox()
        Me._txtNo_14 = New System.Windows.Forms.TextBox()
        Me._txtNo_13 = New System.Windows.Forms.TextBox()
        Me._txtNo_12 = New System.Windows.Forms.TextBox()
        Me._txtNo_11 = New System.Windows.Forms.TextBox()
        Me._txtNo_10 = New System.Windows.Forms.TextBox()
        Me._txtNo_9 = New System.Windows.Forms.TextBox()
        Me._txtNo_8 = New System.Windows.Forms.TextBox()
        Me._txtNo_7 = New System.Windows.Forms.TextBox()
        Me._txtNo_6 = New System.Windows.Forms.TextBox()
        Me._txtNo_5 = New System.Windows.Forms.TextBox()
        Me._txtNo_4 = New System.Windows.Forms.TextBox()
        Me._txtNo_3 = New System.Windows.Forms.TextBox()
        Me._txtNo_2 = New System.Windows.Forms.TextBox()
        Me._txtNo_1 = New System.Windows.Forms.TextBox()
        Me._txtNo_0 = New System.Windows.Forms.TextBox()
        Me._txtN値_0 = New System.Windows.Forms.TextBox()
        Me._txtN値_1 = New System.Windows.Forms.TextBox()
        Me._txtN値_2 = New System.Windows.Forms.TextBox()
        Me._txtN値_3 = New System.Windows.Forms.TextBox()
        Me._txtN値_4 = New System.Windows.Forms.TextBox()
        Me._txtN値_5 = New System.Windows.Forms.TextBox()
        Me._txtN値_6 = New System.Windows.Forms.TextBox()
        Me._txtN値_7 = New System.Windows.Forms.TextBox()
        Me._txtN値_8 = New System.Windows.Forms.TextBox()
        Me._txtN値_9 = New System.Windows.Forms.TextBox()
        Me._txtN値_10 = New System.Windows.Forms.TextBox()
        Me._txtN値_11 = New System.Windows.Forms.TextBox()
        Me._txtN値_12 = New System.Windows.Forms.TextBox()
        Me._txtN値_13 = New System.Windows.Forms.TextBox()
        Me._txtN値_14 = New System.Windows.Forms.TextBox()
        Me._txtN値_15 = New System.Windows.Forms.TextBox()
        Me._txtN値_16 = New System.Windows.Forms.TextBox()
        Me._txtN値_17 = New System.Windows.Forms.TextBox()
        Me._txtN値_18 = New System.Windows.Forms.TextBox()
        Me._txtN値_19 = New System.Windows.Forms.TextBox()
        Me._txtγ1_0 = New System.Windows.Forms.TextBox()
        Me._txtγ1_1 = New System.Windows.Forms.TextBox()
        Me._txtγ1_2 = New System.Windows.Forms.TextBox()
        Me._txtγ1_3 = New System.Windows.Forms.TextBox()
        Me._txtγ1_4 = New System.Windows.Forms.TextBox()
        Me._txtγ1_5 = New System.Windows.Forms.TextBox()
        Me._txtγ1_6 = New System.Windows.Forms.TextBox()
        Me._txtγ1_7 = New System.Windows.Forms.TextBox()
        Me._txtγ1_8 = New System.Windows.Forms.TextBox()
        Me._txtγ1_9 = New System.Windows.Forms.TextBox()
        Me._txtγ1_10 = New System.Windows.Forms.TextBox()
        Me._txtγ1_11 = New System.Windows.Forms.TextBox()
        Me._txtγ1_12 = New System.Windows.Forms.TextBox()
        Me._txtγ1_13 = New System.Windows.Forms.TextBox()
        Me._txtγ1_14 = New System.Windows.Forms.TextBox()
        Me._txtγ1_15 = New System.Windows.Forms.TextBox()
        Me._txtγ1_16 = New System.Windows.Forms.TextBox()
        Me._txtγ1_17 = New System.Windows.Forms.TextBox()
        Me._txtγ1_18 = New System.Windows.Forms.TextBox()
        Me._txtγ1_19 = New System.Windows.Forms.TextBox()
        Me._txt層厚_0 = New System.Windows.Forms.TextBox()
        Me._txt層厚_1 = New System.Windows.Forms.TextBox()
        Me._txt層厚_2 = New System.Windows.Forms.TextBox()
        Me._txt層厚_3 = New System.Windows.Forms.TextBox()
        Me._txt層厚_4 = New System.Windows.Forms.TextBox()
        Me._txt層厚_5 = New System.Windows.Forms.TextBox()
        Me._txt層厚_6 = New System.Windows.Forms.TextBox()
        Me._txt層厚_7 = New System.Windows.Forms.TextBox()
        Me._txt層厚_8 = New System.Windows.Forms.TextBox()
        Me._txt層厚_9 = New System.Windows.Forms.TextBox()
        Me._txt層厚_10 = New System.Windows.Forms.TextBox()
        Me._txt層厚_11 = New System.Windows.Forms.TextBox()
        Me._txt層厚_12 = New System.Windows.Forms.TextBox()
        Me._txt層厚_13 = New System.Windows.Forms.TextBox()
        Me._txt層厚_14 = New System.Windows.Forms.TextBox()
        Me._txt層厚_15 = New System.Windows.Forms.TextBox()
        Me._txt層厚_16 = New System.Windows.Forms.TextBox()
        Me._txt層厚_17 = New System.Windows.Forms.TextBox()
        Me._txt層厚_18 = New System.Windows.Forms.TextBox()
        Me._txt層厚_19 = New System.Windows.Forms.TextBox()
        Me.txt層数 = New System.Windows.Forms.TextBox()
        Me._txt記号_19 = New System.Windows.Forms.TextBox()
        Me._txt記号_18 = New System.Windows.Forms.TextBox()
        Me._txt記号_17 = New System.Windows.Forms.TextBox()
        Me._txt記号_16 = New System.Windows.Forms.TextBox()
        Me._txt記号_15 = New System.Windows.Forms.TextBox()
        Me._txt記号_14 = New System.Windows.Forms.TextBox()
        Me._txt記号_13 = New System.Windows.Forms.TextBox()
        Me._txt記号_12 = New System.Windows.Forms.TextBox()
        Me._txt記号_11 = New System.Windows.Forms.TextBox()
        Me._txt記号_10 = New System.Windows.Forms.TextBox()
        Me._txt記号_9 = New System.Windows.Forms.TextBox()
        Me._txt記号_8 = New System.Windows.Forms.TextBox()
        Me._txt記号_7 = New System.Windows.Forms.TextBox()
        Me._txt記号_6 = New System.Windows.Forms.TextBox()
        Me._txt記号_5 = New System.Windows.Forms.TextBox()
        Me._txt記号_4 = New System.Windows.Forms.TextBox()
        Me._txt記号_3 = New System.Windows.Forms.TextBox()
        Me._txt記号_2 = New System.Windows.Forms.TextBox()
        Me._txt記号_1 = New System.Windows.Forms.TextBox()
        Me._txt記号_0 = New System.Windows.Forms.TextBox()
        Me._txt層区分_19 = New System.Windows.Forms.TextBox()
        Me._txt層区分_18 = New System.Windows.Forms.TextBox()
        Me._txt層区分_17 = New System.Windows.Forms.TextBox()
        Me._txt層区分_16 = New System.Windows.Forms.TextBox()
        Me._txt層区分_15 = New System.Windows.Forms.TextBox()
        Me._txt層区分_14 = New System.Windows.Forms.TextBox()
        Me._txt層区分_13 = New System.Windows.Forms.TextBox()
        Me._txt層区分_12 = New System.Windows.Forms.TextBox()
        Me._txt層区分_11 = New System.Windows.Forms.TextBox()
        Me._txt層区分_10 = New System.Windows.Forms.TextBox()
        Me._txt層区分_9 = New System.Windows.Forms.TextBox()
        Me._txt層区分_8 = New System.Windows.Forms.TextBox()
        Me._txt層区分_7 = New System.Windows.Forms.TextBox()
        Me._txt層区分_6 = New System.Windows.Forms.TextBox()
        Me._txt層区分_5 = New System.Windows.Forms.TextBox()
        Me._txt層区分_4 = New System.Windows.Forms.TextBox()
        Me._txt層区分_3 = New System.Windows.Forms.TextBox()
        Me._txt層区分_2 = New System.Windows.Forms.TextBox()
        Me._txt層区分_1 = New System.Windows.Forms.TextBox()
        Me._txt層区分_0 = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmb_souno = New System.Windows.Forms.ComboBox()
        Me.cmbkigo = New System.Windows.Forms.ComboBox()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_10 = New System.Windows.Forms.Label()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me._Label1_11 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_12 = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtNo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtN値 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtγ1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt記号 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt層区分 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt層厚 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtN値, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtγ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt記号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt層区分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt層厚, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtNo_19
        '
        Me._txtNo_19.AcceptsReturn = True
        Me._txtNo_19.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_19.Enabled = False
        Me._txtNo_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_19, CType(19, Short))
        Me._txtNo_19.Location = New System.Drawing.Point(8, 518)
        Me._txtNo_19.MaxLength = 5
        Me._txtNo_19.Name = "_txtNo_19"
        Me._txtNo_19.ReadOnly = True
        Me._txtNo_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_19.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_19.TabIndex = 131
        Me._txtNo_19.Text = "20"
        Me._txtNo_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_18
        '
        Me._txtNo_18.AcceptsReturn = True
        Me._txtNo_18.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_18.Enabled = False
        Me._txtNo_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_18, CType(18, Short))
        Me._txtNo_18.Location = New System.Drawing.Point(8, 494)
        Me._txtNo_18.MaxLength = 5
        Me._txtNo_18.Name = "_txtNo_18"
        Me._txtNo_18.ReadOnly = True
        Me._txtNo_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_18.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_18.TabIndex = 130
        Me._txtNo_18.Text = "19"
        Me._txtNo_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_17
        '
        Me._txtNo_17.AcceptsReturn = True
        Me._txtNo_17.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_17.Enabled = False
        Me._txtNo_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_17, CType(17, Short))
        Me._txtNo_17.Location = New System.Drawing.Point(8, 470)
        Me._txtNo_17.MaxLength = 5
        Me._txtNo_17.Name = "_txtNo_17"
        Me._txtNo_17.ReadOnly = True
        Me._txtNo_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_17.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_17.TabIndex = 129
        Me._txtNo_17.Text = "18"
        Me._txtNo_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_16
        '
        Me._txtNo_16.AcceptsReturn = True
        Me._txtNo_16.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_16.Enabled = False
        Me._txtNo_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_16, CType(16, Short))
        Me._txtNo_16.Location = New System.Drawing.Point(8, 446)
        Me._txtNo_16.MaxLength = 5
        Me._txtNo_16.Name = "_txtNo_16"
        Me._txtNo_16.ReadOnly = True
        Me._txtNo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_16.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_16.TabIndex = 128
        Me._txtNo_16.Text = "17"
        Me._txtNo_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_15
        '
        Me._txtNo_15.AcceptsReturn = True
        Me._txtNo_15.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_15.Enabled = False
        Me._txtNo_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_15, CType(15, Short))
        Me._txtNo_15.Location = New System.Drawing.Point(8, 422)
        Me._txtNo_15.MaxLength = 5
        Me._txtNo_15.Name = "_txtNo_15"
        Me._txtNo_15.ReadOnly = True
        Me._txtNo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_15.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_15.TabIndex = 127
        Me._txtNo_15.Text = "16"
        Me._txtNo_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_14
        '
        Me._txtNo_14.AcceptsReturn = True
        Me._txtNo_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_14.Enabled = False
        Me._txtNo_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_14, CType(14, Short))
        Me._txtNo_14.Location = New System.Drawing.Point(8, 398)
        Me._txtNo_14.MaxLength = 5
        Me._txtNo_14.Name = "_txtNo_14"
        Me._txtNo_14.ReadOnly = True
        Me._txtNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_14.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_14.TabIndex = 126
        Me._txtNo_14.Text = "15"
        Me._txtNo_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_13
        '
        Me._txtNo_13.AcceptsReturn = True
        Me._txtNo_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_13.Enabled = False
        Me._txtNo_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_13, CType(13, Short))
        Me._txtNo_13.Location = New System.Drawing.Point(8, 374)
        Me._txtNo_13.MaxLength = 5
        Me._txtNo_13.Name = "_txtNo_13"
        Me._txtNo_13.ReadOnly = True
        Me._txtNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_13.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_13.TabIndex = 125
        Me._txtNo_13.Text = "14"
        Me._txtNo_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_12
        '
        Me._txtNo_12.AcceptsReturn = True
        Me._txtNo_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_12.Enabled = False
        Me._txtNo_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_12, CType(12, Short))
        Me._txtNo_12.Location = New System.Drawing.Point(8, 350)
        Me._txtNo_12.MaxLength = 5
        Me._txtNo_12.Name = "_txtNo_12"
        Me._txtNo_12.ReadOnly = True
        Me._txtNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_12.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_12.TabIndex = 124
        Me._txtNo_12.Text = "13"
        Me._txtNo_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_11
        '
        Me._txtNo_11.AcceptsReturn = True
        Me._txtNo_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_11.Enabled = False
        Me._txtNo_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_11, CType(11, Short))
        Me._txtNo_11.Location = New System.Drawing.Point(8, 327)
        Me._txtNo_11.MaxLength = 5
        Me._txtNo_11.Name = "_txtNo_11"
        Me._txtNo_11.ReadOnly = True
        Me._txtNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_11.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_11.TabIndex = 123
        Me._txtNo_11.Text = "12"
        Me._txtNo_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_10
        '
        Me._txtNo_10.AcceptsReturn = True
        Me._txtNo_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_10.Enabled = False
        Me._txtNo_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_10, CType(10, Short))
        Me._txtNo_10.Location = New System.Drawing.Point(8, 303)
        Me._txtNo_10.MaxLength = 5
        Me._txtNo_10.Name = "_txtNo_10"
        Me._txtNo_10.ReadOnly = True
        Me._txtNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_10.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_10.TabIndex = 122
        Me._txtNo_10.Text = "11"
        Me._txtNo_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_9
        '
        Me._txtNo_9.AcceptsReturn = True
        Me._txtNo_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_9.Enabled = False
        Me._txtNo_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_9, CType(9, Short))
        Me._txtNo_9.Location = New System.Drawing.Point(8, 279)
        Me._txtNo_9.MaxLength = 5
        Me._txtNo_9.Name = "_txtNo_9"
        Me._txtNo_9.ReadOnly = True
        Me._txtNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_9.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_9.TabIndex = 121
        Me._txtNo_9.Text = "10"
        Me._txtNo_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_8
        '
        Me._txtNo_8.AcceptsReturn = True
        Me._txtNo_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_8.Enabled = False
        Me._txtNo_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_8, CType(8, Short))
        Me._txtNo_8.Location = New System.Drawing.Point(8, 255)
        Me._txtNo_8.MaxLength = 5
        Me._txtNo_8.Name = "_txtNo_8"
        Me._txtNo_8.ReadOnly = True
        Me._txtNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_8.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_8.TabIndex = 120
        Me._txtNo_8.Text = "9"
        Me._txtNo_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_7
        '
        Me._txtNo_7.AcceptsReturn = True
        Me._txtNo_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_7.Enabled = False
        Me._txtNo_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_7, CType(7, Short))
        Me._txtNo_7.Location = New System.Drawing.Point(8, 231)
        Me._txtNo_7.MaxLength = 5
        Me._txtNo_7.Name = "_txtNo_7"
        Me._txtNo_7.ReadOnly = True
        Me._txtNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_7.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_7.TabIndex = 119
        Me._txtNo_7.Text = "8"
        Me._txtNo_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_6
        '
        Me._txtNo_6.AcceptsReturn = True
        Me._txtNo_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_6.Enabled = False
        Me._txtNo_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_6, CType(6, Short))
        Me._txtNo_6.Location = New System.Drawing.Point(8, 207)
        Me._txtNo_6.MaxLength = 5
        Me._txtNo_6.Name = "_txtNo_6"
        Me._txtNo_6.ReadOnly = True
        Me._txtNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_6.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_6.TabIndex = 118
        Me._txtNo_6.Text = "7"
        Me._txtNo_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_5
        '
        Me._txtNo_5.AcceptsReturn = True
        Me._txtNo_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_5.Enabled = False
        Me._txtNo_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_5, CType(5, Short))
        Me._txtNo_5.Location = New System.Drawing.Point(8, 183)
        Me._txtNo_5.MaxLength = 5
        Me._txtNo_5.Name = "_txtNo_5"
        Me._txtNo_5.ReadOnly = True
        Me._txtNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_5.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_5.TabIndex = 117
        Me._txtNo_5.Text = "6"
        Me._txtNo_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_4
        '
        Me._txtNo_4.AcceptsReturn = True
        Me._txtNo_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_4.Enabled = False
        Me._txtNo_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_4, CType(4, Short))
        Me._txtNo_4.Location = New System.Drawing.Point(8, 159)
        Me._txtNo_4.MaxLength = 5
        Me._txtNo_4.Name = "_txtNo_4"
        Me._txtNo_4.ReadOnly = True
        Me._txtNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_4.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_4.TabIndex = 116
        Me._txtNo_4.Text = "5"
        Me._txtNo_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_3
        '
        Me._txtNo_3.AcceptsReturn = True
        Me._txtNo_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_3.Enabled = False
        Me._txtNo_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_3, CType(3, Short))
        Me._txtNo_3.Location = New System.Drawing.Point(8, 136)
        Me._txtNo_3.MaxLength = 5
        Me._txtNo_3.Name = "_txtNo_3"
        Me._txtNo_3.ReadOnly = True
        Me._txtNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_3.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_3.TabIndex = 115
        Me._txtNo_3.Text = "4"
        Me._txtNo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_2
        '
        Me._txtNo_2.AcceptsReturn = True
        Me._txtNo_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_2.Enabled = False
        Me._txtNo_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_2, CType(2, Short))
        Me._txtNo_2.Location = New System.Drawing.Point(8, 112)
        Me._txtNo_2.MaxLength = 5
        Me._txtNo_2.Name = "_txtNo_2"
        Me._txtNo_2.ReadOnly = True
        Me._txtNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_2.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_2.TabIndex = 114
        Me._txtNo_2.Text = "3"
        Me._txtNo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_1
        '
        Me._txtNo_1.AcceptsReturn = True
        Me._txtNo_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_1.Enabled = False
        Me._txtNo_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_1, CType(1, Short))
        Me._txtNo_1.Location = New System.Drawing.Point(8, 88)
        Me._txtNo_1.MaxLength = 5
        Me._txtNo_1.Name = "_txtNo_1"
        Me._txtNo_1.ReadOnly = True
        Me._txtNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_1.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_1.TabIndex = 113
        Me._txtNo_1.Text = "2"
        Me._txtNo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtNo_0
        '
        Me._txtNo_0.AcceptsReturn = True
        Me._txtNo_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtNo_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNo_0.Enabled = False
        Me._txtNo_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtNo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNo.SetIndex(Me._txtNo_0, CType(0, Short))
        Me._txtNo_0.Location = New System.Drawing.Point(8, 64)
        Me._txtNo_0.MaxLength = 5
        Me._txtNo_0.Name = "_txtNo_0"
        Me._txtNo_0.ReadOnly = True
        Me._txtNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNo_0.Size = New System.Drawing.Size(22, 22)
        Me._txtNo_0.TabIndex = 112
        Me._txtNo_0.Text = "1"
        Me._txtNo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_0
        '
        Me._txtN値_0.AcceptsReturn = True
        Me._txtN値_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_0, CType(0, Short))
        Me._txtN値_0.Location = New System.Drawing.Point(360, 66)
        Me._txtN値_0.MaxLength = 2
        Me._txtN値_0.Name = "_txtN値_0"
        Me._txtN値_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_0.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_0.TabIndex = 5
        Me._txtN値_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_1
        '
        Me._txtN値_1.AcceptsReturn = True
        Me._txtN値_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_1, CType(1, Short))
        Me._txtN値_1.Location = New System.Drawing.Point(360, 90)
        Me._txtN値_1.MaxLength = 2
        Me._txtN値_1.Name = "_txtN値_1"
        Me._txtN値_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_1.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_1.TabIndex = 10
        Me._txtN値_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_2
        '
        Me._txtN値_2.AcceptsReturn = True
        Me._txtN値_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_2, CType(2, Short))
        Me._txtN値_2.Location = New System.Drawing.Point(360, 114)
        Me._txtN値_2.MaxLength = 2
        Me._txtN値_2.Name = "_txtN値_2"
        Me._txtN値_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_2.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_2.TabIndex = 15
        Me._txtN値_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_3
        '
        Me._txtN値_3.AcceptsReturn = True
        Me._txtN値_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_3, CType(3, Short))
        Me._txtN値_3.Location = New System.Drawing.Point(360, 138)
        Me._txtN値_3.MaxLength = 2
        Me._txtN値_3.Name = "_txtN値_3"
        Me._txtN値_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_3.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_3.TabIndex = 20
        Me._txtN値_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_4
        '
        Me._txtN値_4.AcceptsReturn = True
        Me._txtN値_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_4, CType(4, Short))
        Me._txtN値_4.Location = New System.Drawing.Point(360, 162)
        Me._txtN値_4.MaxLength = 2
        Me._txtN値_4.Name = "_txtN値_4"
        Me._txtN値_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_4.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_4.TabIndex = 25
        Me._txtN値_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_5
        '
        Me._txtN値_5.AcceptsReturn = True
        Me._txtN値_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_5, CType(5, Short))
        Me._txtN値_5.Location = New System.Drawing.Point(360, 186)
        Me._txtN値_5.MaxLength = 2
        Me._txtN値_5.Name = "_txtN値_5"
        Me._txtN値_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_5.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_5.TabIndex = 30
        Me._txtN値_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_6
        '
        Me._txtN値_6.AcceptsReturn = True
        Me._txtN値_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_6, CType(6, Short))
        Me._txtN値_6.Location = New System.Drawing.Point(360, 210)
        Me._txtN値_6.MaxLength = 2
        Me._txtN値_6.Name = "_txtN値_6"
        Me._txtN値_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_6.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_6.TabIndex = 35
        Me._txtN値_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_7
        '
        Me._txtN値_7.AcceptsReturn = True
        Me._txtN値_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_7, CType(7, Short))
        Me._txtN値_7.Location = New System.Drawing.Point(360, 234)
        Me._txtN値_7.MaxLength = 2
        Me._txtN値_7.Name = "_txtN値_7"
        Me._txtN値_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_7.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_7.TabIndex = 40
        Me._txtN値_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_8
        '
        Me._txtN値_8.AcceptsReturn = True
        Me._txtN値_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_8, CType(8, Short))
        Me._txtN値_8.Location = New System.Drawing.Point(360, 258)
        Me._txtN値_8.MaxLength = 2
        Me._txtN値_8.Name = "_txtN値_8"
        Me._txtN値_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_8.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_8.TabIndex = 45
        Me._txtN値_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_9
        '
        Me._txtN値_9.AcceptsReturn = True
        Me._txtN値_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_9, CType(9, Short))
        Me._txtN値_9.Location = New System.Drawing.Point(360, 282)
        Me._txtN値_9.MaxLength = 2
        Me._txtN値_9.Name = "_txtN値_9"
        Me._txtN値_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_9.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_9.TabIndex = 111
        Me._txtN値_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_10
        '
        Me._txtN値_10.AcceptsReturn = True
        Me._txtN値_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_10, CType(10, Short))
        Me._txtN値_10.Location = New System.Drawing.Point(360, 306)
        Me._txtN値_10.MaxLength = 2
        Me._txtN値_10.Name = "_txtN値_10"
        Me._txtN値_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_10.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_10.TabIndex = 55
        Me._txtN値_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_11
        '
        Me._txtN値_11.AcceptsReturn = True
        Me._txtN値_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_11, CType(11, Short))
        Me._txtN値_11.Location = New System.Drawing.Point(360, 330)
        Me._txtN値_11.MaxLength = 2
        Me._txtN値_11.Name = "_txtN値_11"
        Me._txtN値_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_11.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_11.TabIndex = 60
        Me._txtN値_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_12
        '
        Me._txtN値_12.AcceptsReturn = True
        Me._txtN値_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_12, CType(12, Short))
        Me._txtN値_12.Location = New System.Drawing.Point(360, 354)
        Me._txtN値_12.MaxLength = 2
        Me._txtN値_12.Name = "_txtN値_12"
        Me._txtN値_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_12.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_12.TabIndex = 65
        Me._txtN値_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_13
        '
        Me._txtN値_13.AcceptsReturn = True
        Me._txtN値_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_13, CType(13, Short))
        Me._txtN値_13.Location = New System.Drawing.Point(360, 378)
        Me._txtN値_13.MaxLength = 2
        Me._txtN値_13.Name = "_txtN値_13"
        Me._txtN値_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_13.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_13.TabIndex = 70
        Me._txtN値_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_14
        '
        Me._txtN値_14.AcceptsReturn = True
        Me._txtN値_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_14, CType(14, Short))
        Me._txtN値_14.Location = New System.Drawing.Point(360, 402)
        Me._txtN値_14.MaxLength = 2
        Me._txtN値_14.Name = "_txtN値_14"
        Me._txtN値_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_14.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_14.TabIndex = 75
        Me._txtN値_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_15
        '
        Me._txtN値_15.AcceptsReturn = True
        Me._txtN値_15.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_15, CType(15, Short))
        Me._txtN値_15.Location = New System.Drawing.Point(360, 426)
        Me._txtN値_15.MaxLength = 2
        Me._txtN値_15.Name = "_txtN値_15"
        Me._txtN値_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_15.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_15.TabIndex = 80
        Me._txtN値_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_16
        '
        Me._txtN値_16.AcceptsReturn = True
        Me._txtN値_16.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_16, CType(16, Short))
        Me._txtN値_16.Location = New System.Drawing.Point(360, 450)
        Me._txtN値_16.MaxLength = 2
        Me._txtN値_16.Name = "_txtN値_16"
        Me._txtN値_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_16.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_16.TabIndex = 85
        Me._txtN値_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_17
        '
        Me._txtN値_17.AcceptsReturn = True
        Me._txtN値_17.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_17, CType(17, Short))
        Me._txtN値_17.Location = New System.Drawing.Point(360, 474)
        Me._txtN値_17.MaxLength = 2
        Me._txtN値_17.Name = "_txtN値_17"
        Me._txtN値_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_17.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_17.TabIndex = 90
        Me._txtN値_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_18
        '
        Me._txtN値_18.AcceptsReturn = True
        Me._txtN値_18.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_18, CType(18, Short))
        Me._txtN値_18.Location = New System.Drawing.Point(360, 498)
        Me._txtN値_18.MaxLength = 2
        Me._txtN値_18.Name = "_txtN値_18"
        Me._txtN値_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_18.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_18.TabIndex = 95
        Me._txtN値_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtN値_19
        '
        Me._txtN値_19.AcceptsReturn = True
        Me._txtN値_19.BackColor = System.Drawing.SystemColors.Window
        Me._txtN値_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtN値_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtN値_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtN値.SetIndex(Me._txtN値_19, CType(19, Short))
        Me._txtN値_19.Location = New System.Drawing.Point(360, 522)
        Me._txtN値_19.MaxLength = 2
        Me._txtN値_19.Name = "_txtN値_19"
        Me._txtN値_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtN値_19.Size = New System.Drawing.Size(34, 22)
        Me._txtN値_19.TabIndex = 100
        Me._txtN値_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_0
        '
        Me._txtγ1_0.AcceptsReturn = True
        Me._txtγ1_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_0, CType(0, Short))
        Me._txtγ1_0.Location = New System.Drawing.Point(309, 66)
        Me._txtγ1_0.MaxLength = 5
        Me._txtγ1_0.Name = "_txtγ1_0"
        Me._txtγ1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_0.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_0.TabIndex = 4
        Me._txtγ1_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_1
        '
        Me._txtγ1_1.AcceptsReturn = True
        Me._txtγ1_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_1, CType(1, Short))
        Me._txtγ1_1.Location = New System.Drawing.Point(309, 90)
        Me._txtγ1_1.MaxLength = 5
        Me._txtγ1_1.Name = "_txtγ1_1"
        Me._txtγ1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_1.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_1.TabIndex = 9
        Me._txtγ1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_2
        '
        Me._txtγ1_2.AcceptsReturn = True
        Me._txtγ1_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_2, CType(2, Short))
        Me._txtγ1_2.Location = New System.Drawing.Point(309, 114)
        Me._txtγ1_2.MaxLength = 5
        Me._txtγ1_2.Name = "_txtγ1_2"
        Me._txtγ1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_2.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_2.TabIndex = 14
        Me._txtγ1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_3
        '
        Me._txtγ1_3.AcceptsReturn = True
        Me._txtγ1_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_3, CType(3, Short))
        Me._txtγ1_3.Location = New System.Drawing.Point(309, 138)
        Me._txtγ1_3.MaxLength = 5
        Me._txtγ1_3.Name = "_txtγ1_3"
        Me._txtγ1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_3.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_3.TabIndex = 19
        Me._txtγ1_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_4
        '
        Me._txtγ1_4.AcceptsReturn = True
        Me._txtγ1_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_4, CType(4, Short))
        Me._txtγ1_4.Location = New System.Drawing.Point(309, 162)
        Me._txtγ1_4.MaxLength = 5
        Me._txtγ1_4.Name = "_txtγ1_4"
        Me._txtγ1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_4.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_4.TabIndex = 24
        Me._txtγ1_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_5
        '
        Me._txtγ1_5.AcceptsReturn = True
        Me._txtγ1_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_5, CType(5, Short))
        Me._txtγ1_5.Location = New System.Drawing.Point(309, 186)
        Me._txtγ1_5.MaxLength = 5
        Me._txtγ1_5.Name = "_txtγ1_5"
        Me._txtγ1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_5.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_5.TabIndex = 29
        Me._txtγ1_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_6
        '
        Me._txtγ1_6.AcceptsReturn = True
        Me._txtγ1_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_6, CType(6, Short))
        Me._txtγ1_6.Location = New System.Drawing.Point(309, 210)
        Me._txtγ1_6.MaxLength = 5
        Me._txtγ1_6.Name = "_txtγ1_6"
        Me._txtγ1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_6.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_6.TabIndex = 34
        Me._txtγ1_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_7
        '
        Me._txtγ1_7.AcceptsReturn = True
        Me._txtγ1_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_7, CType(7, Short))
        Me._txtγ1_7.Location = New System.Drawing.Point(309, 234)
        Me._txtγ1_7.MaxLength = 5
        Me._txtγ1_7.Name = "_txtγ1_7"
        Me._txtγ1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_7.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_7.TabIndex = 39
        Me._txtγ1_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_8
        '
        Me._txtγ1_8.AcceptsReturn = True
        Me._txtγ1_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_8, CType(8, Short))
        Me._txtγ1_8.Location = New System.Drawing.Point(309, 258)
        Me._txtγ1_8.MaxLength = 5
        Me._txtγ1_8.Name = "_txtγ1_8"
        Me._txtγ1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_8.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_8.TabIndex = 44
        Me._txtγ1_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_9
        '
        Me._txtγ1_9.AcceptsReturn = True
        Me._txtγ1_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_9, CType(9, Short))
        Me._txtγ1_9.Location = New System.Drawing.Point(309, 282)
        Me._txtγ1_9.MaxLength = 5
        Me._txtγ1_9.Name = "_txtγ1_9"
        Me._txtγ1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_9.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_9.TabIndex = 49
        Me._txtγ1_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_10
        '
        Me._txtγ1_10.AcceptsReturn = True
        Me._txtγ1_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_10, CType(10, Short))
        Me._txtγ1_10.Location = New System.Drawing.Point(309, 306)
        Me._txtγ1_10.MaxLength = 5
        Me._txtγ1_10.Name = "_txtγ1_10"
        Me._txtγ1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_10.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_10.TabIndex = 54
        Me._txtγ1_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_11
        '
        Me._txtγ1_11.AcceptsReturn = True
        Me._txtγ1_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_11, CType(11, Short))
        Me._txtγ1_11.Location = New System.Drawing.Point(309, 330)
        Me._txtγ1_11.MaxLength = 5
        Me._txtγ1_11.Name = "_txtγ1_11"
        Me._txtγ1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_11.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_11.TabIndex = 59
        Me._txtγ1_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_12
        '
        Me._txtγ1_12.AcceptsReturn = True
        Me._txtγ1_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_12, CType(12, Short))
        Me._txtγ1_12.Location = New System.Drawing.Point(309, 354)
        Me._txtγ1_12.MaxLength = 5
        Me._txtγ1_12.Name = "_txtγ1_12"
        Me._txtγ1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_12.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_12.TabIndex = 64
        Me._txtγ1_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_13
        '
        Me._txtγ1_13.AcceptsReturn = True
        Me._txtγ1_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_13, CType(13, Short))
        Me._txtγ1_13.Location = New System.Drawing.Point(309, 378)
        Me._txtγ1_13.MaxLength = 5
        Me._txtγ1_13.Name = "_txtγ1_13"
        Me._txtγ1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_13.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_13.TabIndex = 69
        Me._txtγ1_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_14
        '
        Me._txtγ1_14.AcceptsReturn = True
        Me._txtγ1_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_14, CType(14, Short))
        Me._txtγ1_14.Location = New System.Drawing.Point(309, 402)
        Me._txtγ1_14.MaxLength = 5
        Me._txtγ1_14.Name = "_txtγ1_14"
        Me._txtγ1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_14.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_14.TabIndex = 74
        Me._txtγ1_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_15
        '
        Me._txtγ1_15.AcceptsReturn = True
        Me._txtγ1_15.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_15, CType(15, Short))
        Me._txtγ1_15.Location = New System.Drawing.Point(309, 426)
        Me._txtγ1_15.MaxLength = 5
        Me._txtγ1_15.Name = "_txtγ1_15"
        Me._txtγ1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_15.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_15.TabIndex = 79
        Me._txtγ1_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_16
        '
        Me._txtγ1_16.AcceptsReturn = True
        Me._txtγ1_16.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_16, CType(16, Short))
        Me._txtγ1_16.Location = New System.Drawing.Point(309, 450)
        Me._txtγ1_16.MaxLength = 5
        Me._txtγ1_16.Name = "_txtγ1_16"
        Me._txtγ1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_16.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_16.TabIndex = 84
        Me._txtγ1_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_17
        '
        Me._txtγ1_17.AcceptsReturn = True
        Me._txtγ1_17.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_17, CType(17, Short))
        Me._txtγ1_17.Location = New System.Drawing.Point(309, 474)
        Me._txtγ1_17.MaxLength = 5
        Me._txtγ1_17.Name = "_txtγ1_17"
        Me._txtγ1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_17.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_17.TabIndex = 89
        Me._txtγ1_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_18
        '
        Me._txtγ1_18.AcceptsReturn = True
        Me._txtγ1_18.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_18, CType(18, Short))
        Me._txtγ1_18.Location = New System.Drawing.Point(309, 498)
        Me._txtγ1_18.MaxLength = 5
        Me._txtγ1_18.Name = "_txtγ1_18"
        Me._txtγ1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_18.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_18.TabIndex = 94
        Me._txtγ1_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtγ1_19
        '
        Me._txtγ1_19.AcceptsReturn = True
        Me._txtγ1_19.BackColor = System.Drawing.SystemColors.Window
        Me._txtγ1_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtγ1_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtγ1_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtγ1.SetIndex(Me._txtγ1_19, CType(19, Short))
        Me._txtγ1_19.Location = New System.Drawing.Point(309, 522)
        Me._txtγ1_19.MaxLength = 5
        Me._txtγ1_19.Name = "_txtγ1_19"
        Me._txtγ1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtγ1_19.Size = New System.Drawing.Size(46, 22)
        Me._txtγ1_19.TabIndex = 99
        Me._txtγ1_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_0
        '
        Me._txt層厚_0.AcceptsReturn = True
        Me._txt層厚_0.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_0, CType(0, Short))
        Me._txt層厚_0.Location = New System.Drawing.Point(198, 66)
        Me._txt層厚_0.MaxLength = 5
        Me._txt層厚_0.Name = "_txt層厚_0"
        Me._txt層厚_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_0.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_0.TabIndex = 2
        Me._txt層厚_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_1
        '
        Me._txt層厚_1.AcceptsReturn = True
        Me._txt層厚_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_1, CType(1, Short))
        Me._txt層厚_1.Location = New System.Drawing.Point(198, 90)
        Me._txt層厚_1.MaxLength = 5
        Me._txt層厚_1.Name = "_txt層厚_1"
        Me._txt層厚_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_1.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_1.TabIndex = 7
        Me._txt層厚_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_2
        '
        Me._txt層厚_2.AcceptsReturn = True
        Me._txt層厚_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_2, CType(2, Short))
        Me._txt層厚_2.Location = New System.Drawing.Point(198, 114)
        Me._txt層厚_2.MaxLength = 5
        Me._txt層厚_2.Name = "_txt層厚_2"
        Me._txt層厚_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_2.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_2.TabIndex = 12
        Me._txt層厚_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_3
        '
        Me._txt層厚_3.AcceptsReturn = True
        Me._txt層厚_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_3, CType(3, Short))
        Me._txt層厚_3.Location = New System.Drawing.Point(198, 138)
        Me._txt層厚_3.MaxLength = 5
        Me._txt層厚_3.Name = "_txt層厚_3"
        Me._txt層厚_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_3.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_3.TabIndex = 17
        Me._txt層厚_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_4
        '
        Me._txt層厚_4.AcceptsReturn = True
        Me._txt層厚_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_4, CType(4, Short))
        Me._txt層厚_4.Location = New System.Drawing.Point(198, 162)
        Me._txt層厚_4.MaxLength = 5
        Me._txt層厚_4.Name = "_txt層厚_4"
        Me._txt層厚_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_4.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_4.TabIndex = 22
        Me._txt層厚_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_5
        '
        Me._txt層厚_5.AcceptsReturn = True
        Me._txt層厚_5.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_5, CType(5, Short))
        Me._txt層厚_5.Location = New System.Drawing.Point(198, 186)
        Me._txt層厚_5.MaxLength = 5
        Me._txt層厚_5.Name = "_txt層厚_5"
        Me._txt層厚_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_5.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_5.TabIndex = 27
        Me._txt層厚_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_6
        '
        Me._txt層厚_6.AcceptsReturn = True
        Me._txt層厚_6.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_6, CType(6, Short))
        Me._txt層厚_6.Location = New System.Drawing.Point(198, 210)
        Me._txt層厚_6.MaxLength = 5
        Me._txt層厚_6.Name = "_txt層厚_6"
        Me._txt層厚_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_6.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_6.TabIndex = 32
        Me._txt層厚_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_7
        '
        Me._txt層厚_7.AcceptsReturn = True
        Me._txt層厚_7.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_7, CType(7, Short))
        Me._txt層厚_7.Location = New System.Drawing.Point(198, 234)
        Me._txt層厚_7.MaxLength = 5
        Me._txt層厚_7.Name = "_txt層厚_7"
        Me._txt層厚_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_7.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_7.TabIndex = 37
        Me._txt層厚_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_8
        '
        Me._txt層厚_8.AcceptsReturn = True
        Me._txt層厚_8.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_8, CType(8, Short))
        Me._txt層厚_8.Location = New System.Drawing.Point(198, 258)
        Me._txt層厚_8.MaxLength = 5
        Me._txt層厚_8.Name = "_txt層厚_8"
        Me._txt層厚_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_8.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_8.TabIndex = 42
        Me._txt層厚_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_9
        '
        Me._txt層厚_9.AcceptsReturn = True
        Me._txt層厚_9.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_9, CType(9, Short))
        Me._txt層厚_9.Location = New System.Drawing.Point(198, 282)
        Me._txt層厚_9.MaxLength = 5
        Me._txt層厚_9.Name = "_txt層厚_9"
        Me._txt層厚_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_9.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_9.TabIndex = 47
        Me._txt層厚_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_10
        '
        Me._txt層厚_10.AcceptsReturn = True
        Me._txt層厚_10.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_10, CType(10, Short))
        Me._txt層厚_10.Location = New System.Drawing.Point(198, 306)
        Me._txt層厚_10.MaxLength = 5
        Me._txt層厚_10.Name = "_txt層厚_10"
        Me._txt層厚_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_10.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_10.TabIndex = 52
        Me._txt層厚_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_11
        '
        Me._txt層厚_11.AcceptsReturn = True
        Me._txt層厚_11.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_11, CType(11, Short))
        Me._txt層厚_11.Location = New System.Drawing.Point(198, 330)
        Me._txt層厚_11.MaxLength = 5
        Me._txt層厚_11.Name = "_txt層厚_11"
        Me._txt層厚_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_11.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_11.TabIndex = 57
        Me._txt層厚_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_12
        '
        Me._txt層厚_12.AcceptsReturn = True
        Me._txt層厚_12.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_12, CType(12, Short))
        Me._txt層厚_12.Location = New System.Drawing.Point(198, 354)
        Me._txt層厚_12.MaxLength = 5
        Me._txt層厚_12.Name = "_txt層厚_12"
        Me._txt層厚_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_12.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_12.TabIndex = 62
        Me._txt層厚_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_13
        '
        Me._txt層厚_13.AcceptsReturn = True
        Me._txt層厚_13.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_13, CType(13, Short))
        Me._txt層厚_13.Location = New System.Drawing.Point(198, 378)
        Me._txt層厚_13.MaxLength = 5
        Me._txt層厚_13.Name = "_txt層厚_13"
        Me._txt層厚_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_13.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_13.TabIndex = 67
        Me._txt層厚_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_14
        '
        Me._txt層厚_14.AcceptsReturn = True
        Me._txt層厚_14.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_14, CType(14, Short))
        Me._txt層厚_14.Location = New System.Drawing.Point(198, 402)
        Me._txt層厚_14.MaxLength = 5
        Me._txt層厚_14.Name = "_txt層厚_14"
        Me._txt層厚_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_14.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_14.TabIndex = 72
        Me._txt層厚_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_15
        '
        Me._txt層厚_15.AcceptsReturn = True
        Me._txt層厚_15.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_15, CType(15, Short))
        Me._txt層厚_15.Location = New System.Drawing.Point(198, 426)
        Me._txt層厚_15.MaxLength = 5
        Me._txt層厚_15.Name = "_txt層厚_15"
        Me._txt層厚_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_15.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_15.TabIndex = 77
        Me._txt層厚_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_16
        '
        Me._txt層厚_16.AcceptsReturn = True
        Me._txt層厚_16.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_16, CType(16, Short))
        Me._txt層厚_16.Location = New System.Drawing.Point(198, 450)
        Me._txt層厚_16.MaxLength = 5
        Me._txt層厚_16.Name = "_txt層厚_16"
        Me._txt層厚_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_16.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_16.TabIndex = 82
        Me._txt層厚_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_17
        '
        Me._txt層厚_17.AcceptsReturn = True
        Me._txt層厚_17.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_17, CType(17, Short))
        Me._txt層厚_17.Location = New System.Drawing.Point(198, 474)
        Me._txt層厚_17.MaxLength = 5
        Me._txt層厚_17.Name = "_txt層厚_17"
        Me._txt層厚_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_17.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_17.TabIndex = 87
        Me._txt層厚_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_18
        '
        Me._txt層厚_18.AcceptsReturn = True
        Me._txt層厚_18.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_18, CType(18, Short))
        Me._txt層厚_18.Location = New System.Drawing.Point(198, 498)
        Me._txt層厚_18.MaxLength = 5
        Me._txt層厚_18.Name = "_txt層厚_18"
        Me._txt層厚_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_18.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_18.TabIndex = 92
        Me._txt層厚_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt層厚_19
        '
        Me._txt層厚_19.AcceptsReturn = True
        Me._txt層厚_19.BackColor = System.Drawing.SystemColors.Window
        Me._txt層厚_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層厚_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層厚_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層厚.SetIndex(Me._txt層厚_19, CType(19, Short))
        Me._txt層厚_19.Location = New System.Drawing.Point(198, 522)
        Me._txt層厚_19.MaxLength = 5
        Me._txt層厚_19.Name = "_txt層厚_19"
        Me._txt層厚_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層厚_19.Size = New System.Drawing.Size(46, 22)
        Me._txt層厚_19.TabIndex = 97
        Me._txt層厚_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt層数
        '
        Me.txt層数.AcceptsReturn = True
        Me.txt層数.BackColor = System.Drawing.SystemColors.Window
        Me.txt層数.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt層数.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt層数.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層数.Location = New System.Drawing.Point(69, 6)
        Me.txt層数.MaxLength = 2
        Me.txt層数.Name = "txt層数"
        Me.txt層数.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt層数.Size = New System.Drawing.Size(31, 22)
        Me.txt層数.TabIndex = 0
        Me.txt層数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txt記号_19
        '
        Me._txt記号_19.AcceptsReturn = True
        Me._txt記号_19.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_19, CType(19, Short))
        Me._txt記号_19.Location = New System.Drawing.Point(252, 522)
        Me._txt記号_19.MaxLength = 0
        Me._txt記号_19.Name = "_txt記号_19"
        Me._txt記号_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_19.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_19.TabIndex = 98
        '
        '_txt記号_18
        '
        Me._txt記号_18.AcceptsReturn = True
        Me._txt記号_18.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_18, CType(18, Short))
        Me._txt記号_18.Location = New System.Drawing.Point(252, 498)
        Me._txt記号_18.MaxLength = 0
        Me._txt記号_18.Name = "_txt記号_18"
        Me._txt記号_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_18.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_18.TabIndex = 93
        '
        '_txt記号_17
        '
        Me._txt記号_17.AcceptsReturn = True
        Me._txt記号_17.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_17, CType(17, Short))
        Me._txt記号_17.Location = New System.Drawing.Point(252, 474)
        Me._txt記号_17.MaxLength = 0
        Me._txt記号_17.Name = "_txt記号_17"
        Me._txt記号_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_17.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_17.TabIndex = 88
        '
        '_txt記号_16
        '
        Me._txt記号_16.AcceptsReturn = True
        Me._txt記号_16.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_16, CType(16, Short))
        Me._txt記号_16.Location = New System.Drawing.Point(252, 450)
        Me._txt記号_16.MaxLength = 0
        Me._txt記号_16.Name = "_txt記号_16"
        Me._txt記号_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_16.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_16.TabIndex = 83
        '
        '_txt記号_15
        '
        Me._txt記号_15.AcceptsReturn = True
        Me._txt記号_15.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_15, CType(15, Short))
        Me._txt記号_15.Location = New System.Drawing.Point(252, 426)
        Me._txt記号_15.MaxLength = 0
        Me._txt記号_15.Name = "_txt記号_15"
        Me._txt記号_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_15.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_15.TabIndex = 78
        '
        '_txt記号_14
        '
        Me._txt記号_14.AcceptsReturn = True
        Me._txt記号_14.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_14, CType(14, Short))
        Me._txt記号_14.Location = New System.Drawing.Point(252, 402)
        Me._txt記号_14.MaxLength = 0
        Me._txt記号_14.Name = "_txt記号_14"
        Me._txt記号_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_14.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_14.TabIndex = 73
        '
        '_txt記号_13
        '
        Me._txt記号_13.AcceptsReturn = True
        Me._txt記号_13.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_13, CType(13, Short))
        Me._txt記号_13.Location = New System.Drawing.Point(252, 378)
        Me._txt記号_13.MaxLength = 0
        Me._txt記号_13.Name = "_txt記号_13"
        Me._txt記号_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_13.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_13.TabIndex = 68
        '
        '_txt記号_12
        '
        Me._txt記号_12.AcceptsReturn = True
        Me._txt記号_12.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_12, CType(12, Short))
        Me._txt記号_12.Location = New System.Drawing.Point(252, 354)
        Me._txt記号_12.MaxLength = 0
        Me._txt記号_12.Name = "_txt記号_12"
        Me._txt記号_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_12.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_12.TabIndex = 63
        '
        '_txt記号_11
        '
        Me._txt記号_11.AcceptsReturn = True
        Me._txt記号_11.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_11, CType(11, Short))
        Me._txt記号_11.Location = New System.Drawing.Point(252, 330)
        Me._txt記号_11.MaxLength = 0
        Me._txt記号_11.Name = "_txt記号_11"
        Me._txt記号_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_11.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_11.TabIndex = 58
        '
        '_txt記号_10
        '
        Me._txt記号_10.AcceptsReturn = True
        Me._txt記号_10.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_10, CType(10, Short))
        Me._txt記号_10.Location = New System.Drawing.Point(252, 306)
        Me._txt記号_10.MaxLength = 0
        Me._txt記号_10.Name = "_txt記号_10"
        Me._txt記号_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_10.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_10.TabIndex = 53
        '
        '_txt記号_9
        '
        Me._txt記号_9.AcceptsReturn = True
        Me._txt記号_9.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_9, CType(9, Short))
        Me._txt記号_9.Location = New System.Drawing.Point(252, 282)
        Me._txt記号_9.MaxLength = 0
        Me._txt記号_9.Name = "_txt記号_9"
        Me._txt記号_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_9.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_9.TabIndex = 48
        '
        '_txt記号_8
        '
        Me._txt記号_8.AcceptsReturn = True
        Me._txt記号_8.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_8, CType(8, Short))
        Me._txt記号_8.Location = New System.Drawing.Point(252, 258)
        Me._txt記号_8.MaxLength = 0
        Me._txt記号_8.Name = "_txt記号_8"
        Me._txt記号_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_8.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_8.TabIndex = 43
        '
        '_txt記号_7
        '
        Me._txt記号_7.AcceptsReturn = True
        Me._txt記号_7.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_7, CType(7, Short))
        Me._txt記号_7.Location = New System.Drawing.Point(252, 234)
        Me._txt記号_7.MaxLength = 0
        Me._txt記号_7.Name = "_txt記号_7"
        Me._txt記号_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_7.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_7.TabIndex = 38
        '
        '_txt記号_6
        '
        Me._txt記号_6.AcceptsReturn = True
        Me._txt記号_6.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_6, CType(6, Short))
        Me._txt記号_6.Location = New System.Drawing.Point(252, 210)
        Me._txt記号_6.MaxLength = 0
        Me._txt記号_6.Name = "_txt記号_6"
        Me._txt記号_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_6.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_6.TabIndex = 33
        '
        '_txt記号_5
        '
        Me._txt記号_5.AcceptsReturn = True
        Me._txt記号_5.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_5, CType(5, Short))
        Me._txt記号_5.Location = New System.Drawing.Point(252, 186)
        Me._txt記号_5.MaxLength = 0
        Me._txt記号_5.Name = "_txt記号_5"
        Me._txt記号_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_5.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_5.TabIndex = 28
        '
        '_txt記号_4
        '
        Me._txt記号_4.AcceptsReturn = True
        Me._txt記号_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_4, CType(4, Short))
        Me._txt記号_4.Location = New System.Drawing.Point(252, 162)
        Me._txt記号_4.MaxLength = 0
        Me._txt記号_4.Name = "_txt記号_4"
        Me._txt記号_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_4.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_4.TabIndex = 23
        '
        '_txt記号_3
        '
        Me._txt記号_3.AcceptsReturn = True
        Me._txt記号_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_3, CType(3, Short))
        Me._txt記号_3.Location = New System.Drawing.Point(252, 138)
        Me._txt記号_3.MaxLength = 0
        Me._txt記号_3.Name = "_txt記号_3"
        Me._txt記号_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_3.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_3.TabIndex = 18
        '
        '_txt記号_2
        '
        Me._txt記号_2.AcceptsReturn = True
        Me._txt記号_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_2, CType(2, Short))
        Me._txt記号_2.Location = New System.Drawing.Point(252, 114)
        Me._txt記号_2.MaxLength = 0
        Me._txt記号_2.Name = "_txt記号_2"
        Me._txt記号_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_2.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_2.TabIndex = 13
        '
        '_txt記号_1
        '
        Me._txt記号_1.AcceptsReturn = True
        Me._txt記号_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_1, CType(1, Short))
        Me._txt記号_1.Location = New System.Drawing.Point(252, 90)
        Me._txt記号_1.MaxLength = 0
        Me._txt記号_1.Name = "_txt記号_1"
        Me._txt記号_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_1.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_1.TabIndex = 8
        '
        '_txt記号_0
        '
        Me._txt記号_0.AcceptsReturn = True
        Me._txt記号_0.BackColor = System.Drawing.SystemColors.Window
        Me._txt記号_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt記号_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt記号_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt記号.SetIndex(Me._txt記号_0, CType(0, Short))
        Me._txt記号_0.Location = New System.Drawing.Point(252, 66)
        Me._txt記号_0.MaxLength = 0
        Me._txt記号_0.Name = "_txt記号_0"
        Me._txt記号_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt記号_0.Size = New System.Drawing.Size(37, 22)
        Me._txt記号_0.TabIndex = 3
        '
        '_txt層区分_19
        '
        Me._txt層区分_19.AcceptsReturn = True
        Me._txt層区分_19.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_19, CType(19, Short))
        Me._txt層区分_19.Location = New System.Drawing.Point(33, 522)
        Me._txt層区分_19.MaxLength = 0
        Me._txt層区分_19.Name = "_txt層区分_19"
        Me._txt層区分_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_19.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_19.TabIndex = 96
        '
        '_txt層区分_18
        '
        Me._txt層区分_18.AcceptsReturn = True
        Me._txt層区分_18.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_18, CType(18, Short))
        Me._txt層区分_18.Location = New System.Drawing.Point(33, 498)
        Me._txt層区分_18.MaxLength = 0
        Me._txt層区分_18.Name = "_txt層区分_18"
        Me._txt層区分_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_18.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_18.TabIndex = 91
        '
        '_txt層区分_17
        '
        Me._txt層区分_17.AcceptsReturn = True
        Me._txt層区分_17.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_17, CType(17, Short))
        Me._txt層区分_17.Location = New System.Drawing.Point(33, 474)
        Me._txt層区分_17.MaxLength = 0
        Me._txt層区分_17.Name = "_txt層区分_17"
        Me._txt層区分_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_17.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_17.TabIndex = 86
        '
        '_txt層区分_16
        '
        Me._txt層区分_16.AcceptsReturn = True
        Me._txt層区分_16.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_16, CType(16, Short))
        Me._txt層区分_16.Location = New System.Drawing.Point(33, 450)
        Me._txt層区分_16.MaxLength = 0
        Me._txt層区分_16.Name = "_txt層区分_16"
        Me._txt層区分_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_16.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_16.TabIndex = 81
        '
        '_txt層区分_15
        '
        Me._txt層区分_15.AcceptsReturn = True
        Me._txt層区分_15.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_15, CType(15, Short))
        Me._txt層区分_15.Location = New System.Drawing.Point(33, 426)
        Me._txt層区分_15.MaxLength = 0
        Me._txt層区分_15.Name = "_txt層区分_15"
        Me._txt層区分_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_15.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_15.TabIndex = 76
        '
        '_txt層区分_14
        '
        Me._txt層区分_14.AcceptsReturn = True
        Me._txt層区分_14.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_14, CType(14, Short))
        Me._txt層区分_14.Location = New System.Drawing.Point(33, 402)
        Me._txt層区分_14.MaxLength = 0
        Me._txt層区分_14.Name = "_txt層区分_14"
        Me._txt層区分_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_14.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_14.TabIndex = 71
        '
        '_txt層区分_13
        '
        Me._txt層区分_13.AcceptsReturn = True
        Me._txt層区分_13.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_13, CType(13, Short))
        Me._txt層区分_13.Location = New System.Drawing.Point(33, 378)
        Me._txt層区分_13.MaxLength = 0
        Me._txt層区分_13.Name = "_txt層区分_13"
        Me._txt層区分_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_13.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_13.TabIndex = 66
        '
        '_txt層区分_12
        '
        Me._txt層区分_12.AcceptsReturn = True
        Me._txt層区分_12.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_12, CType(12, Short))
        Me._txt層区分_12.Location = New System.Drawing.Point(33, 354)
        Me._txt層区分_12.MaxLength = 0
        Me._txt層区分_12.Name = "_txt層区分_12"
        Me._txt層区分_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_12.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_12.TabIndex = 61
        '
        '_txt層区分_11
        '
        Me._txt層区分_11.AcceptsReturn = True
        Me._txt層区分_11.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_11, CType(11, Short))
        Me._txt層区分_11.Location = New System.Drawing.Point(33, 330)
        Me._txt層区分_11.MaxLength = 0
        Me._txt層区分_11.Name = "_txt層区分_11"
        Me._txt層区分_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_11.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_11.TabIndex = 56
        '
        '_txt層区分_10
        '
        Me._txt層区分_10.AcceptsReturn = True
        Me._txt層区分_10.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_10, CType(10, Short))
        Me._txt層区分_10.Location = New System.Drawing.Point(33, 306)
        Me._txt層区分_10.MaxLength = 0
        Me._txt層区分_10.Name = "_txt層区分_10"
        Me._txt層区分_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_10.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_10.TabIndex = 51
        '
        '_txt層区分_9
        '
        Me._txt層区分_9.AcceptsReturn = True
        Me._txt層区分_9.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_9, CType(9, Short))
        Me._txt層区分_9.Location = New System.Drawing.Point(33, 282)
        Me._txt層区分_9.MaxLength = 0
        Me._txt層区分_9.Name = "_txt層区分_9"
        Me._txt層区分_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_9.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_9.TabIndex = 46
        '
        '_txt層区分_8
        '
        Me._txt層区分_8.AcceptsReturn = True
        Me._txt層区分_8.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_8, CType(8, Short))
        Me._txt層区分_8.Location = New System.Drawing.Point(33, 258)
        Me._txt層区分_8.MaxLength = 0
        Me._txt層区分_8.Name = "_txt層区分_8"
        Me._txt層区分_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_8.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_8.TabIndex = 41
        '
        '_txt層区分_7
        '
        Me._txt層区分_7.AcceptsReturn = True
        Me._txt層区分_7.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_7, CType(7, Short))
        Me._txt層区分_7.Location = New System.Drawing.Point(33, 234)
        Me._txt層区分_7.MaxLength = 0
        Me._txt層区分_7.Name = "_txt層区分_7"
        Me._txt層区分_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_7.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_7.TabIndex = 36
        '
        '_txt層区分_6
        '
        Me._txt層区分_6.AcceptsReturn = True
        Me._txt層区分_6.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_6, CType(6, Short))
        Me._txt層区分_6.Location = New System.Drawing.Point(33, 210)
        Me._txt層区分_6.MaxLength = 0
        Me._txt層区分_6.Name = "_txt層区分_6"
        Me._txt層区分_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_6.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_6.TabIndex = 31
        '
        '_txt層区分_5
        '
        Me._txt層区分_5.AcceptsReturn = True
        Me._txt層区分_5.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_5, CType(5, Short))
        Me._txt層区分_5.Location = New System.Drawing.Point(33, 186)
        Me._txt層区分_5.MaxLength = 0
        Me._txt層区分_5.Name = "_txt層区分_5"
        Me._txt層区分_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_5.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_5.TabIndex = 26
        '
        '_txt層区分_4
        '
        Me._txt層区分_4.AcceptsReturn = True
        Me._txt層区分_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_4, CType(4, Short))
        Me._txt層区分_4.Location = New System.Drawing.Point(33, 162)
        Me._txt層区分_4.MaxLength = 0
        Me._txt層区分_4.Name = "_txt層区分_4"
        Me._txt層区分_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_4.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_4.TabIndex = 21
        '
        '_txt層区分_3
        '
        Me._txt層区分_3.AcceptsReturn = True
        Me._txt層区分_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_3, CType(3, Short))
        Me._txt層区分_3.Location = New System.Drawing.Point(33, 138)
        Me._txt層区分_3.MaxLength = 0
        Me._txt層区分_3.Name = "_txt層区分_3"
        Me._txt層区分_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_3.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_3.TabIndex = 16
        '
        '_txt層区分_2
        '
        Me._txt層区分_2.AcceptsReturn = True
        Me._txt層区分_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_2, CType(2, Short))
        Me._txt層区分_2.Location = New System.Drawing.Point(33, 114)
        Me._txt層区分_2.MaxLength = 0
        Me._txt層区分_2.Name = "_txt層区分_2"
        Me._txt層区分_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_2.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_2.TabIndex = 11
        '
        '_txt層区分_1
        '
        Me._txt層区分_1.AcceptsReturn = True
        Me._txt層区分_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_1, CType(1, Short))
        Me._txt層区分_1.Location = New System.Drawing.Point(33, 90)
        Me._txt層区分_1.MaxLength = 0
        Me._txt層区分_1.Name = "_txt層区分_1"
        Me._txt層区分_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_1.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_1.TabIndex = 6
        '
        '_txt層区分_0
        '
        Me._txt層区分_0.AcceptsReturn = True
        Me._txt層区分_0.BackColor = System.Drawing.SystemColors.Window
        Me._txt層区分_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt層区分_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_0, CType(0, Short))
        Me._txt層区分_0.Location = New System.Drawing.Point(33, 66)
        Me._txt層区分_0.MaxLength = 0
        Me._txt層区分_0.Name = "_txt層区分_0"
        Me._txt層区分_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_0.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_0.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(216, 577)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(84, 23)
        Me.cmdCancel.TabIndex = 102
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(126, 576)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(79, 23)
        Me.cmdOK.TabIndex = 101
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmb_souno
        '
        Me.cmb_souno.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_souno.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_souno.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_souno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_souno.Location = New System.Drawing.Point(33, 549)
        Me.cmb_souno.Name = "cmb_souno"
        Me.cmb_souno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_souno.Size = New System.Drawing.Size(161, 23)
        Me.cmb_souno.TabIndex = 108
        Me.cmb_souno.Text = "cmb_souno"
        Me.cmb_souno.Visible = False
        '
        'cmbkigo
        '
        Me.cmbkigo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbkigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbkigo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbkigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbkigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbkigo.Location = New System.Drawing.Point(252, 549)
        Me.cmbkigo.Name = "cmbkigo"
        Me.cmbkigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbkigo.Size = New System.Drawing.Size(53, 23)
        Me.cmbkigo.TabIndex = 107
        Me.cmbkigo.Visible = False
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(201, 9)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(95, 15)
        Me._Label1_2.TabIndex = 110
        Me._Label1_2.Text = "単位:ｋN/m3"
        '
        '_Label1_10
        '
        Me._Label1_10.BackColor = System.Drawing.Color.Transparent
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(357, 48)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(39, 15)
        Me._Label1_10.TabIndex = 109
        Me._Label1_10.Text = "Ｎ値"
        '
        '_Label1_7
        '
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.Color.Transparent
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(318, 48)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(39, 15)
        Me._Label1_7.TabIndex = 106
        Me._Label1_7.Text = "γt1"
        '
        '_Label1_11
        '
        Me._Label1_11.AutoSize = True
        Me._Label1_11.BackColor = System.Drawing.Color.Transparent
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_11, CType(11, Short))
        Me._Label1_11.Location = New System.Drawing.Point(258, 48)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(39, 15)
        Me._Label1_11.TabIndex = 105
        Me._Label1_11.Text = "記号"
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.Transparent
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(195, 48)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(63, 15)
        Me._Label1_6.TabIndex = 104
        Me._Label1_6.Text = "層厚(m)"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(87, 48)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(55, 15)
        Me._Label1_4.TabIndex = 103
        Me._Label1_4.Text = "層区分"
        '
        '_Label1_12
        '
        Me._Label1_12.AutoSize = True
        Me._Label1_12.BackColor = System.Drawing.Color.Transparent
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(30, 12)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(39, 15)
        Me._Label1_12.TabIndex = 50
        Me._Label1_12.Text = "層数"
        '
        '土質柱状図
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(417, 608)
        Me.ControlBox = False
        Me.Controls.Add(Me._txtNo_19)
        Me.Controls.Add(Me._txtNo_18)
        Me.Controls.Add(Me._txtNo_17)
        Me.Controls.Add(Me._txtNo_16)
        Me.Controls.Add(Me._txtNo_15)
        Me.Controls.Add(Me._txtNo_14)
        Me.Controls.Add(Me._txtNo_13)
        Me.Controls.Add(Me._txtNo_12)
        Me.Controls.Add(Me._txtNo_11)
        Me.Controls.Add(Me._txtNo_10)
        Me.Controls.Add(Me._txtNo_9)
        Me.Controls.Add(Me._txtNo_8)
        Me.Controls.Add(Me._txtNo_7)
        Me.Controls.Add(Me._txtNo_6)
        Me.Controls.Add(Me._txtNo_5)
        Me.Controls.Add(Me._txtNo_4)
        Me.Controls.Add(Me._txtNo_3)
        Me.Controls.Add(Me._txtNo_2)
        Me.Controls.Add(Me._txtNo_1)
        Me.Controls.Add(Me._txtNo_0)
        Me.Controls.Add(Me._txtN値_0)
        Me.Controls.Add(Me._txtN値_1)
        Me.Controls.Add(Me._txtN値_2)
        Me.Controls.Add(Me._txtN値_3)
        Me.Controls.Add(Me._txtN値_4)
        Me.Controls.Add(Me._txtN値_5)
        Me.Controls.Add(Me._txtN値_6)
        Me.Controls.Add(Me._txtN値_7)
        Me.Controls.Add(Me._txtN値_8)
        Me.Controls.Add(Me._txtN値_9)
        Me.Controls.Add(Me._txtN値_10)
        Me.Controls.Add(Me._txtN値_11)
        Me.Controls.Add(Me._txtN値_12)
        Me.Controls.Add(Me._txtN値_13)
        Me.Controls.Add(Me._txtN値_14)
        Me.Controls.Add(Me._txtN値_15)
        Me.Controls.Add(Me._txtN値_16)
        Me.Controls.Add(Me._txtN値_17)
        Me.Controls.Add(Me._txtN値_18)
        Me.Controls.Add(Me._txtN値_19)
        Me.Controls.Add(Me._txtγ1_0)
        Me.Controls.Add(Me._txtγ1_1)
        Me.Controls.Add(Me._txtγ1_2)
        Me.Controls.Add(Me._txtγ1_3)
        Me.Controls.Add(Me._txtγ1_4)
        Me.Controls.Add(Me._txtγ1_5)
        Me.Controls.Add(Me._txtγ1_6)
        Me.Controls.Add(Me._txtγ1_7)
        Me.Controls.Add(Me._txtγ1_8)
        Me.Controls.Add(Me._txtγ1_9)
        Me.Controls.Add(Me._txtγ1_10)
        Me.Controls.Add(Me._txtγ1_11)
        Me.Controls.Add(Me._txtγ1_12)
        Me.Controls.Add(Me._txtγ1_13)
        Me.Controls.Add(Me._txtγ1_14)
        Me.Controls.Add(Me._txtγ1_15)
        Me.Controls.Add(Me._txtγ1_16)
        Me.Controls.Add(Me._txtγ1_17)
        Me.Controls.Add(Me._txtγ1_18)
        Me.Controls.Add(Me._txtγ1_19)
        Me.Controls.Add(Me._txt層厚_0)
        Me.Controls.Add(Me._txt層厚_1)
        Me.Controls.Add(Me._txt層厚_2)
        Me.Controls.Add(Me._txt層厚_3)
        Me.Controls.Add(Me._txt層厚_4)
        Me.Controls.Add(Me._txt層厚_5)
        Me.Controls.Add(Me._txt層厚_6)
        Me.Controls.Add(Me._txt層厚_7)
        Me.Controls.Add(Me._txt層厚_8)
        Me.Controls.Add(Me._txt層厚_9)
        Me.Controls.Add(Me._txt層厚_10)
        Me.Controls.Add(Me._txt層厚_11)
        Me.Controls.Add(Me._txt層厚_12)
        Me.Controls.Add(Me._txt層厚_13)
        Me.Controls.Add(Me._txt層厚_14)
        Me.Controls.Add(Me._txt層厚_15)
        Me.Controls.Add(Me._txt層厚_16)
        Me.Controls.Add(Me._txt層厚_17)
        Me.Controls.Add(Me._txt層厚_18)
        Me.Controls.Add(Me._txt層厚_19)
        Me.Controls.Add(Me.txt層数)
        Me.Controls.Add(Me._txt記号_19)
        Me.Controls.Add(Me._txt記号_18)
        Me.Controls.Add(Me._txt記号_17)
        Me.Controls.Add(Me._txt記号_16)
        Me.Controls.Add(Me._txt記号_15)
        Me.Controls.Add(Me._txt記号_14)
        Me.Controls.Add(Me._txt記号_13)
        Me.Controls.Add(Me._txt記号_12)
        Me.Controls.Add(Me._txt記号_11)
        Me.Controls.Add(Me._txt記号_10)
        Me.Controls.Add(Me._txt記号_9)
        Me.Controls.Add(Me._txt記号_8)
        Me.Controls.Add(Me._txt記号_7)
        Me.Controls.Add(Me._txt記号_6)
        Me.Controls.Add(Me._txt記号_5)
        Me.Controls.Add(Me._txt記号_4)
        Me.Controls.Add(Me._txt記号_3)
        Me.Controls.Add(Me._txt記号_2)
        Me.Controls.Add(Me._txt記号_1)
        Me.Controls.Add(Me._txt記号_0)
        Me.Controls.Add(Me._txt層区分_19)
        Me.Controls.Add(Me._txt層区分_18)
        Me.Controls.Add(Me._txt層区分_17)
        Me.Controls.Add(Me._txt層区分_16)
        Me.Controls.Add(Me._txt層区分_15)
        Me.Controls.Add(Me._txt層区分_14)
        Me.Controls.Add(Me._txt層区分_13)
        Me.Controls.Add(Me._txt層区分_12)
        Me.Controls.Add(Me._txt層区分_11)
        Me.Controls.Add(Me._txt層区分_10)
        Me.Controls.Add(Me._txt層区分_9)
        Me.Controls.Add(Me._txt層区分_8)
        Me.Controls.Add(Me._txt層区分_7)
        Me.Controls.Add(Me._txt層区分_6)
        Me.Controls.Add(Me._txt層区分_5)
        Me.Controls.Add(Me._txt層区分_4)
        Me.Controls.Add(Me._txt層区分_3)
        Me.Controls.Add(Me._txt層区分_2)
        Me.Controls.Add(Me._txt層区分_1)
        Me.Controls.Add(Me._txt層区分_0)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmb_souno)
        Me.Controls.Add(Me.cmbkigo)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_10)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me._Label1_11)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_12)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "土質柱状図"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土質柱状図"
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtN値, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtγ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt記号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt層区分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt層厚, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
