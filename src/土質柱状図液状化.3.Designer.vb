Partial Class 土質柱状図液状化
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._txtNo_0 = New System.Windows.Forms.TextBox
        Me._txtNo_1 = New System.Windows.Forms.TextBox
        Me._txtNo_2 = New System.Windows.Forms.TextBox
        Me._txtNo_3 = New System.Windows.Forms.TextBox
        Me._txtNo_4 = New System.Windows.Forms.TextBox
        Me._txtNo_5 = New System.Windows.Forms.TextBox
        Me._txtNo_6 = New System.Windows.Forms.TextBox
        Me._txtNo_7 = New System.Windows.Forms.TextBox
        Me._txtNo_8 = New System.Windows.Forms.TextBox
        Me._txtNo_9 = New System.Windows.Forms.TextBox
        Me._txtNo_10 = New System.Windows.Forms.TextBox
        Me._txtNo_11 = New System.Windows.Forms.TextBox
        Me._txtNo_12 = New System.Windows.Forms.TextBox
        Me._txtNo_13 = New System.Windows.Forms.TextBox
        Me._txtNo_14 = New System.Windows.Forms.TextBox
        Me._txtNo_15 = New System.Windows.Forms.TextBox
        Me._txtNo_16 = New System.Windows.Forms.TextBox
        Me._txtNo_17 = New System.Windows.Forms.TextBox
        Me._txtNo_18 = New System.Windows.Forms.TextBox
        Me._txtNo_19 = New System.Windows.Forms.TextBox
        Me._Txt10_0 = New System.Windows.Forms.TextBox
        Me._Txt10_1 = New System.Windows.Forms.TextBox
        Me._Txt10_2 = New System.Windows.Forms.TextBox
        Me._Txt10_3 = New System.Windows.Forms.TextBox
        Me._Txt10_4 = New System.Windows.Forms.TextBox
        Me._Txt10_5 = New System.Windows.Forms.TextBox
        Me._Txt10_6 = New System.Windows.Forms.TextBox
        Me._Txt10_7 = New System.Windows.Forms.TextBox
        Me._Txt10_8 = New System.Windows.Forms.TextBox
        Me._Txt10_9 = New System.Windows.Forms.TextBox
        Me._Txt10_10 = New System.Windows.Forms.TextBox
        Me._Txt10_11 = New System.Windows.Forms.TextBox
        Me._Txt10_12 = New System.Windows.Forms.TextBox
        Me._Txt10_13 = New System.Windows.Forms.TextBox
        Me._Txt10_14 = New System.Windows.Forms.TextBox
        Me._Txt10_15 = New System.Windows.Forms.TextBox
        Me._Txt10_16 = New System.Windows.Forms.TextBox
        Me._Txt10_17 = New System.Windows.Forms.TextBox
        Me._Txt10_18 = New System.Windows.Forms.TextBox
        Me._Txt10_19 = New System.Windows.Forms.TextBox
        Me._Txt平均_0 = New System.Windows.Forms.TextBox
        Me._Txt平均_1 = New System.Windows.Forms.TextBox
        Me._Txt平均_2 = New System.Windows.Forms.TextBox
        Me._Txt平均_3 = New System.Windows.Forms.TextBox
        Me._Txt平均_4 = New System.Windows.Forms.TextBox
        Me._Txt平均_5 = New System.Windows.Forms.TextBox
        Me._Txt平均_6 = New System.Windows.Forms.TextBox
        Me._Txt平均_7 = New System.Windows.Forms.TextBox
        Me._Txt平均_8 = New System.Windows.Forms.TextBox
        Me._Txt平均_9 = New System.Windows.Forms.TextBox
        Me._Txt平均_10 = New System.Windows.Forms.TextBox
        Me._Txt平均_11 = New System.Windows.Forms.TextBox
        Me._Txt平均_12 = New System.Windows.Forms.TextBox
        Me._Txt平均_13 = New System.Windows.Forms.TextBox
        Me._Txt平均_14 = New System.Windows.Forms.TextBox
        Me._Txt平均_15 = New System.Windows.Forms.TextBox
        Me._Txt平均_16 = New System.Windows.Forms.TextBox
        Me._Txt平均_17 = New System.Windows.Forms.TextBox
        Me._Txt平均_18 = New System.Windows.Forms.TextBox
        Me._Txt平均_19 = New System.Windows.Forms.TextBox
        Me._txt細粒_0 = New System.Windows.Forms.TextBox
        Me._txt細粒_1 = New System.Windows.Forms.TextBox
        Me._txt細粒_2 = New System.Windows.Forms.TextBox
        Me._txt細粒_3 = New System.Windows.Forms.TextBox
        Me._txt細粒_4 = New System.Windows.Forms.TextBox
        Me._txt細粒_5 = New System.Windows.Forms.TextBox
        Me._txt細粒_6 = New System.Windows.Forms.TextBox
        Me._txt細粒_7 = New System.Windows.Forms.TextBox
        Me._txt細粒_8 = New System.Windows.Forms.TextBox
        Me._txt細粒_9 = New System.Windows.Forms.TextBox
        Me._txt細粒_10 = New System.Windows.Forms.TextBox
        Me._txt細粒_11 = New System.Windows.Forms.TextBox
        Me._txt細粒_12 = New System.Windows.Forms.TextBox
        Me._txt細粒_13 = New System.Windows.Forms.TextBox
        Me._txt細粒_14 = New System.Windows.Forms.TextBox
        Me._txt細粒_15 = New System.Windows.Forms.TextBox
        Me._txt細粒_16 = New System.Windows.Forms.TextBox
        Me._txt細粒_17 = New System.Windows.Forms.TextBox
        Me._txt細粒_18 = New System.Windows.Forms.TextBox
        Me._txt細粒_19 = New System.Windows.Forms.TextBox
        Me._txtN値_0 = New System.Windows.Forms.TextBox
        Me._txtN値_1 = New System.Windows.Forms.TextBox
        Me._txtN値_2 = New System.Windows.Forms.TextBox
        Me._txtN値_3 = New System.Windows.Forms.TextBox
        Me._txtN値_4 = New System.Windows.Forms.TextBox
        Me._txtN値_5 = New System.Windows.Forms.TextBox
        Me._txtN値_6 = New System.Windows.Forms.TextBox
        Me._txtN値_7 = New System.Windows.Forms.TextBox
        Me._txtN値_8 = New System.Windows.Forms.TextBox
        Me._txtN値_9 = New System.Windows.Forms.TextBox
        Me._txtN値_10 = New System.Windows.Forms.TextBox
        Me._txtN値_11 = New System.Windows.Forms.TextBox
        Me._txtN値_12 = New System.Windows.Forms.TextBox
        Me._txtN値_13 = New System.Windows.Forms.TextBox
        Me._txtN値_14 = New System.Windows.Forms.TextBox
        Me._txtN値_15 = New System.Windows.Forms.TextBox
        Me._txtN値_16 = New System.Windows.Forms.TextBox
        Me._txtN値_17 = New System.Windows.Forms.TextBox
        Me._txtN値_18 = New System.Windows.Forms.TextBox
        Me._txtN値_19 = New System.Windows.Forms.TextBox
        Me._txtγ3_0 = New System.Windows.Forms.TextBox
        Me._txtγ3_1 = New System.Windows.Forms.TextBox
        Me._txtγ3_2 = New System.Windows.Forms.TextBox
        Me._txtγ3_3 = New System.Windows.Forms.TextBox
        Me._txtγ3_4 = New System.Windows.Forms.TextBox
        Me._txtγ3_5 = New System.Windows.Forms.TextBox
        Me._txtγ3_6 = New System.Windows.Forms.TextBox
        Me._txtγ3_7 = New System.Windows.Forms.TextBox
        Me._txtγ3_8 = New System.Windows.Forms.TextBox
        Me._txtγ3_9 = New System.Windows.Forms.TextBox
        Me._txtγ3_10 = New System.Windows.Forms.TextBox
        Me._txtγ3_11 = New System.Windows.Forms.TextBox
        Me._txtγ3_12 = New System.Windows.Forms.TextBox
        Me._txtγ3_13 = New System.Windows.Forms.TextBox
        Me._txtγ3_14 = New System.Windows.Forms.TextBox
        Me._txtγ3_15 = New System.Windows.Forms.TextBox
        Me._txtγ3_16 = New System.Windows.Forms.TextBox
        Me._txtγ3_17 = New System.Windows.Forms.TextBox
        Me._txtγ3_18 = New System.Windows.Forms.TextBox
        Me._txtγ3_19 = New System.Windows.Forms.TextBox
        Me._txtγ2_0 = New System.Windows.Forms.TextBox
        Me._txtγ2_1 = New System.Windows.Forms.TextBox
        Me._txtγ2_2 = New System.Windows.Forms.TextBox
        Me._txtγ2_3 = New System.Windows.Forms.TextBox
        Me._txtγ2_4 = New System.Windows.Forms.TextBox
        Me._txtγ2_5 = New System.Windows.Forms.TextBox
        Me._txtγ2_6 = New System.Windows.Forms.TextBox
        Me._txtγ2_7 = New System.Windows.Forms.TextBox
        Me._txtγ2_8 = New System.Windows.Forms.TextBox
        Me._txtγ2_9 = New System.Windows.Forms.TextBox
        Me._txtγ2_10 = New System.Windows.Forms.TextBox
        Me._txtγ2_11 = New System.Windows.Forms.TextBox
        Me._txtγ2_12 = New System.Windows.Forms.TextBox
        Me._txtγ2_13 = New System.Windows.Forms.TextBox
        Me._txtγ2_14 = New System.Windows.Forms.TextBox
        Me._txtγ2_15 = New System.Windows.Forms.TextBox
        Me._txtγ2_16 = New System.Windows.Forms.TextBox
        Me._txtγ2_17 = New System.Windows.Forms.TextBox
        Me._txtγ2_18 = New System.Windows.Forms.TextBox
        Me._txtγ2_19 = New System.Windows.Forms.TextBox
        Me._txtγ1_0 = New System.Windows.Forms.TextBox
        Me._txtγ1_1 = New System.Windows.Forms.TextBox
        Me._txtγ1_2 = New System.Windows.Forms.TextBox
        Me._txtγ1_3 = New System.Windows.Forms.TextBox
        Me._txtγ1_4 = New System.Windows.Forms.TextBox
        Me._txtγ1_5 = New System.Windows.Forms.TextBox
        Me._txtγ1_6 = New System.Windows.Forms.TextBox
        Me._txtγ1_7 = New System.Windows.Forms.TextBox
        Me._txtγ1_8 = New System.Windows.Forms.TextBox
        Me._txtγ1_9 = New System.Windows.Forms.TextBox
        Me._txtγ1_10 = New System.Windows.Forms.TextBox
        Me._txtγ1_11 = New System.Windows.Forms.TextBox
        Me._txtγ1_12 = New System.Windows.Forms.TextBox
        Me._txtγ1_13 = New System.Windows.Forms.TextBox
        Me._txtγ1_14 = New System.Windows.Forms.TextBox
        Me._txtγ1_15 = New System.Windows.Forms.TextBox
        Me._txtγ1_16 = New System.Windows.Forms.TextBox
        Me._txtγ1_17 = New System.Windows.Forms.TextBox
        Me._txtγ1_18 = New System.Windows.Forms.TextBox
        Me._txtγ1_19 = New System.Windows.Forms.TextBox
        Me._txt層厚_0 = New System.Windows.Forms.TextBox
        Me._txt層厚_1 = New System.Windows.Forms.TextBox
        Me._txt層厚_2 = New System.Windows.Forms.TextBox
        Me._txt層厚_3 = New System.Windows.Forms.TextBox
        Me._txt層厚_4 = New System.Windows.Forms.TextBox
        Me._txt層厚_5 = New System.Windows.Forms.TextBox
        Me._txt層厚_6 = New System.Windows.Forms.TextBox
        Me._txt層厚_7 = New System.Windows.Forms.TextBox
        Me._txt層厚_8 = New System.Windows.Forms.TextBox
        Me._txt層厚_9 = New System.Windows.Forms.TextBox
        Me._txt層厚_10 = New System.Windows.Forms.TextBox
        Me._txt層厚_11 = New System.Windows.Forms.TextBox
        Me._txt層厚_12 = New System.Windows.Forms.TextBox
        Me._txt層厚_13 = New System.Windows.Forms.TextBox
        Me._txt層厚_14 = New System.Windows.Forms.TextBox
        Me._txt層厚_15 = New System.Windows.Forms.TextBox
        Me._txt層厚_16 = New System.Windows.Forms.TextBox
        Me._txt層厚_17 = New System.Windows.Forms.TextBox
        Me._txt層厚_18 = New System.Windows.Forms.TextBox
        Me._txt層厚_19 = New System.Windows.Forms.TextBox
        Me.txt層数 = New System.Windows.Forms.TextBox
        Me._txt記号_19 = New System.Windows.Forms.TextBox
        Me._txt記号_18 = New System.Windows.Forms.TextBox
        Me._txt記号_17 = New System.Windows.Forms.TextBox
        Me._txt記号_16 = New System.Windows.Forms.TextBox
        Me._txt記号_15 = New System.Windows.Forms.TextBox
        Me._txt記号_14 = New System.Windows.Forms.TextBox
        Me._txt記号_13 = New System.Windows.Forms.TextBox
        Me._txt記号_12 = New System.Windows.Forms.TextBox
        Me._txt記号_11 = New System.Windows.Forms.TextBox
        Me._txt記号_10 = New System.Windows.Forms.TextBox
        Me._txt記号_9 = New System.Windows.Forms.TextBox
        Me._txt記号_8 = New System.Windows.Forms.TextBox
        Me._txt記号_7 = New System.Windows.Forms.TextBox
        Me._txt記号_6 = New System.Windows.Forms.TextBox
        Me._txt記号_5 = New System.Windows.Forms.TextBox
        Me._txt記号_4 = New System.Windows.Forms.TextBox
        Me._txt記号_3 = New System.Windows.Forms.TextBox
        Me._txt記号_2 = New System.Windows.Forms.TextBox
        Me._txt記号_1 = New System.Windows.Forms.TextBox
        Me._txt記号_0 = New System.Windows.Forms.TextBox
        Me._txt層区分_19 = New System.Windows.Forms.TextBox
        Me._txt層区分_18 = New System.Windows.Forms.TextBox
        Me._txt層区分_17 = New System.Windows.Forms.TextBox
        Me._txt層区分_16 = New System.Windows.Forms.TextBox
        Me._txt層区分_15 = New System.Windows.Forms.TextBox
        Me._txt層区分_14 = New System.Windows.Forms.TextBox
        Me._txt層区分_13 = New System.Windows.Forms.TextBox
        Me._txt層区分_12 = New System.Windows.Forms.TextBox
        Me._txt層区分_11 = New System.Windows.Forms.TextBox
        Me._txt層区分_10 = New System.Windows.Forms.TextBox
        Me._txt層区分_9 = New System.Windows.Forms.TextBox
        Me._txt層区分_8 = New System.Windows.Forms.TextBox
        Me._txt層区分_7 = New System.Windows.Forms.TextBox
        Me._txt層区分_6 = New System.Windows.Forms.TextBox
        Me._txt層区分_5 = New System.Windows.Forms.TextBox
        Me._txt層区分_4 = New System.Windows.Forms.TextBox
        Me._txt層区分_3 = New System.Windows.Forms.TextBox
        Me._txt層区分_2 = New System.Windows.Forms.TextBox
        Me._txt層区分_1 = New System.Windows.Forms.TextBox
        Me._txt層区分_0 = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmb_souno = New System.Windows.Forms.ComboBox
        Me.cmbkigo = New System.Windows.Forms.ComboBox
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_11 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_12 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Txt10 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Txt平均 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtNo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtN値 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtγ1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtγ2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtγ3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt記号 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt細粒 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt層区分 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt層厚 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt平均, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtN値, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtγ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtγ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtγ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt記号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt細粒, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt層区分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt層厚, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me._txtNo_0.TabIndex = 236
        Me._txtNo_0.Text = "1"
        Me._txtNo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_1.TabIndex = 235
        Me._txtNo_1.Text = "2"
        Me._txtNo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_2.TabIndex = 234
        Me._txtNo_2.Text = "3"
        Me._txtNo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_3.TabIndex = 233
        Me._txtNo_3.Text = "4"
        Me._txtNo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_4.TabIndex = 232
        Me._txtNo_4.Text = "5"
        Me._txtNo_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_5.TabIndex = 231
        Me._txtNo_5.Text = "6"
        Me._txtNo_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_6.TabIndex = 230
        Me._txtNo_6.Text = "7"
        Me._txtNo_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_7.TabIndex = 229
        Me._txtNo_7.Text = "8"
        Me._txtNo_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_8.TabIndex = 228
        Me._txtNo_8.Text = "9"
        Me._txtNo_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_9.TabIndex = 227
        Me._txtNo_9.Text = "10"
        Me._txtNo_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_10.TabIndex = 226
        Me._txtNo_10.Text = "11"
        Me._txtNo_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_11.TabIndex = 225
        Me._txtNo_11.Text = "12"
        Me._txtNo_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_12.TabIndex = 224
        Me._txtNo_12.Text = "13"
        Me._txtNo_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_13.TabIndex = 223
        Me._txtNo_13.Text = "14"
        Me._txtNo_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_14.TabIndex = 222
        Me._txtNo_14.Text = "15"
        Me._txtNo_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_15.TabIndex = 221
        Me._txtNo_15.Text = "16"
        Me._txtNo_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_16.TabIndex = 220
        Me._txtNo_16.Text = "17"
        Me._txtNo_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_17.TabIndex = 219
        Me._txtNo_17.Text = "18"
        Me._txtNo_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_18.TabIndex = 218
        Me._txtNo_18.Text = "19"
        Me._txtNo_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me._txtNo_19.TabIndex = 217
        Me._txtNo_19.Text = "20"
        Me._txtNo_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_0
        '
        Me._Txt10_0.AcceptsReturn = True
        Me._Txt10_0.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_0, CType(0, Short))
        Me._Txt10_0.Location = New System.Drawing.Point(600, 66)
        Me._Txt10_0.MaxLength = 5
        Me._Txt10_0.Name = "_Txt10_0"
        Me._Txt10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_0.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_0.TabIndex = 10
        Me._Txt10_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_1
        '
        Me._Txt10_1.AcceptsReturn = True
        Me._Txt10_1.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_1, CType(1, Short))
        Me._Txt10_1.Location = New System.Drawing.Point(600, 90)
        Me._Txt10_1.MaxLength = 5
        Me._Txt10_1.Name = "_Txt10_1"
        Me._Txt10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_1.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_1.TabIndex = 20
        Me._Txt10_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_2
        '
        Me._Txt10_2.AcceptsReturn = True
        Me._Txt10_2.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_2, CType(2, Short))
        Me._Txt10_2.Location = New System.Drawing.Point(600, 114)
        Me._Txt10_2.MaxLength = 5
        Me._Txt10_2.Name = "_Txt10_2"
        Me._Txt10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_2.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_2.TabIndex = 30
        Me._Txt10_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_3
        '
        Me._Txt10_3.AcceptsReturn = True
        Me._Txt10_3.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_3, CType(3, Short))
        Me._Txt10_3.Location = New System.Drawing.Point(600, 138)
        Me._Txt10_3.MaxLength = 5
        Me._Txt10_3.Name = "_Txt10_3"
        Me._Txt10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_3.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_3.TabIndex = 40
        Me._Txt10_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_4
        '
        Me._Txt10_4.AcceptsReturn = True
        Me._Txt10_4.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_4, CType(4, Short))
        Me._Txt10_4.Location = New System.Drawing.Point(600, 162)
        Me._Txt10_4.MaxLength = 5
        Me._Txt10_4.Name = "_Txt10_4"
        Me._Txt10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_4.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_4.TabIndex = 51
        Me._Txt10_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_5
        '
        Me._Txt10_5.AcceptsReturn = True
        Me._Txt10_5.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_5, CType(5, Short))
        Me._Txt10_5.Location = New System.Drawing.Point(600, 186)
        Me._Txt10_5.MaxLength = 5
        Me._Txt10_5.Name = "_Txt10_5"
        Me._Txt10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_5.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_5.TabIndex = 60
        Me._Txt10_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_6
        '
        Me._Txt10_6.AcceptsReturn = True
        Me._Txt10_6.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_6, CType(6, Short))
        Me._Txt10_6.Location = New System.Drawing.Point(600, 210)
        Me._Txt10_6.MaxLength = 5
        Me._Txt10_6.Name = "_Txt10_6"
        Me._Txt10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_6.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_6.TabIndex = 70
        Me._Txt10_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_7
        '
        Me._Txt10_7.AcceptsReturn = True
        Me._Txt10_7.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_7, CType(7, Short))
        Me._Txt10_7.Location = New System.Drawing.Point(600, 234)
        Me._Txt10_7.MaxLength = 5
        Me._Txt10_7.Name = "_Txt10_7"
        Me._Txt10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_7.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_7.TabIndex = 80
        Me._Txt10_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_8
        '
        Me._Txt10_8.AcceptsReturn = True
        Me._Txt10_8.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_8, CType(8, Short))
        Me._Txt10_8.Location = New System.Drawing.Point(600, 258)
        Me._Txt10_8.MaxLength = 5
        Me._Txt10_8.Name = "_Txt10_8"
        Me._Txt10_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_8.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_8.TabIndex = 90
        Me._Txt10_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_9
        '
        Me._Txt10_9.AcceptsReturn = True
        Me._Txt10_9.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_9, CType(9, Short))
        Me._Txt10_9.Location = New System.Drawing.Point(600, 282)
        Me._Txt10_9.MaxLength = 5
        Me._Txt10_9.Name = "_Txt10_9"
        Me._Txt10_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_9.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_9.TabIndex = 100
        Me._Txt10_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_10
        '
        Me._Txt10_10.AcceptsReturn = True
        Me._Txt10_10.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_10, CType(10, Short))
        Me._Txt10_10.Location = New System.Drawing.Point(600, 306)
        Me._Txt10_10.MaxLength = 5
        Me._Txt10_10.Name = "_Txt10_10"
        Me._Txt10_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_10.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_10.TabIndex = 110
        Me._Txt10_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_11
        '
        Me._Txt10_11.AcceptsReturn = True
        Me._Txt10_11.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_11, CType(11, Short))
        Me._Txt10_11.Location = New System.Drawing.Point(600, 330)
        Me._Txt10_11.MaxLength = 5
        Me._Txt10_11.Name = "_Txt10_11"
        Me._Txt10_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_11.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_11.TabIndex = 120
        Me._Txt10_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_12
        '
        Me._Txt10_12.AcceptsReturn = True
        Me._Txt10_12.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_12, CType(12, Short))
        Me._Txt10_12.Location = New System.Drawing.Point(600, 354)
        Me._Txt10_12.MaxLength = 5
        Me._Txt10_12.Name = "_Txt10_12"
        Me._Txt10_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_12.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_12.TabIndex = 130
        Me._Txt10_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_13
        '
        Me._Txt10_13.AcceptsReturn = True
        Me._Txt10_13.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_13, CType(13, Short))
        Me._Txt10_13.Location = New System.Drawing.Point(600, 378)
        Me._Txt10_13.MaxLength = 5
        Me._Txt10_13.Name = "_Txt10_13"
        Me._Txt10_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_13.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_13.TabIndex = 140
        Me._Txt10_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_14
        '
        Me._Txt10_14.AcceptsReturn = True
        Me._Txt10_14.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_14, CType(14, Short))
        Me._Txt10_14.Location = New System.Drawing.Point(600, 402)
        Me._Txt10_14.MaxLength = 5
        Me._Txt10_14.Name = "_Txt10_14"
        Me._Txt10_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_14.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_14.TabIndex = 150
        Me._Txt10_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_15
        '
        Me._Txt10_15.AcceptsReturn = True
        Me._Txt10_15.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_15, CType(15, Short))
        Me._Txt10_15.Location = New System.Drawing.Point(600, 426)
        Me._Txt10_15.MaxLength = 5
        Me._Txt10_15.Name = "_Txt10_15"
        Me._Txt10_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_15.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_15.TabIndex = 160
        Me._Txt10_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_16
        '
        Me._Txt10_16.AcceptsReturn = True
        Me._Txt10_16.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_16, CType(16, Short))
        Me._Txt10_16.Location = New System.Drawing.Point(600, 450)
        Me._Txt10_16.MaxLength = 5
        Me._Txt10_16.Name = "_Txt10_16"
        Me._Txt10_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_16.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_16.TabIndex = 170
        Me._Txt10_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_17
        '
        Me._Txt10_17.AcceptsReturn = True
        Me._Txt10_17.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_17, CType(17, Short))
        Me._Txt10_17.Location = New System.Drawing.Point(600, 474)
        Me._Txt10_17.MaxLength = 5
        Me._Txt10_17.Name = "_Txt10_17"
        Me._Txt10_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_17.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_17.TabIndex = 180
        Me._Txt10_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_18
        '
        Me._Txt10_18.AcceptsReturn = True
        Me._Txt10_18.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_18, CType(18, Short))
        Me._Txt10_18.Location = New System.Drawing.Point(600, 498)
        Me._Txt10_18.MaxLength = 5
        Me._Txt10_18.Name = "_Txt10_18"
        Me._Txt10_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Txt10_18.Size = New System.Drawing.Size(49, 22)
        Me._Txt10_18.TabIndex = 190
        Me._Txt10_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Txt10_19
        '
        Me._Txt10_19.AcceptsReturn = True
        Me._Txt10_19.BackColor = System.Drawing.SystemColors.Window
        Me._Txt10_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Txt10_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Txt10_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt10.SetIndex(Me._Txt10_19, CType(19, Short))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

#End Region
End Class
