Partial Class 土質柱状図液状化
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		'
		'_txtN値_17
		'
		Me._txtN値_17.Location = New System.Drawing.Point(456, 474)
		Me._txtN値_17.MaxLength = 2
		Me._txtN値_17.Name = "_txtN値_17"
		Me._txtN値_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtN値_17.Size = New System.Drawing.Size(34, 22)
		Me._txtN値_17.TabIndex = 177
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
		Me._txtN値_18.Location = New System.Drawing.Point(456, 498)
		Me._txtN値_18.MaxLength = 2
		Me._txtN値_18.Name = "_txtN値_18"
		Me._txtN値_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtN値_18.Size = New System.Drawing.Size(34, 22)
		Me._txtN値_18.TabIndex = 187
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
		Me._txtN値_19.Location = New System.Drawing.Point(456, 522)
		Me._txtN値_19.MaxLength = 2
		Me._txtN値_19.Name = "_txtN値_19"
		Me._txtN値_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtN値_19.Size = New System.Drawing.Size(34, 22)
		Me._txtN値_19.TabIndex = 197
		Me._txtN値_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_0
		'
		Me._txtγ3_0.AcceptsReturn = True
		Me._txtγ3_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_0, CType(0, Short))
		Me._txtγ3_0.Location = New System.Drawing.Point(408, 66)
		Me._txtγ3_0.MaxLength = 5
		Me._txtγ3_0.Name = "_txtγ3_0"
		Me._txtγ3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_0.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_0.TabIndex = 6
		Me._txtγ3_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_1
		'
		Me._txtγ3_1.AcceptsReturn = True
		Me._txtγ3_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_1, CType(1, Short))
		Me._txtγ3_1.Location = New System.Drawing.Point(408, 90)
		Me._txtγ3_1.MaxLength = 5
		Me._txtγ3_1.Name = "_txtγ3_1"
		Me._txtγ3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_1.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_1.TabIndex = 16
		Me._txtγ3_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_2
		'
		Me._txtγ3_2.AcceptsReturn = True
		Me._txtγ3_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_2, CType(2, Short))
		Me._txtγ3_2.Location = New System.Drawing.Point(408, 114)
		Me._txtγ3_2.MaxLength = 5
		Me._txtγ3_2.Name = "_txtγ3_2"
		Me._txtγ3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_2.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_2.TabIndex = 26
		Me._txtγ3_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_3
		'
		Me._txtγ3_3.AcceptsReturn = True
		Me._txtγ3_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_3, CType(3, Short))
		Me._txtγ3_3.Location = New System.Drawing.Point(408, 138)
		Me._txtγ3_3.MaxLength = 5
		Me._txtγ3_3.Name = "_txtγ3_3"
		Me._txtγ3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_3.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_3.TabIndex = 36
		Me._txtγ3_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_4
		'
		Me._txtγ3_4.AcceptsReturn = True
		Me._txtγ3_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_4, CType(4, Short))
		Me._txtγ3_4.Location = New System.Drawing.Point(408, 162)
		Me._txtγ3_4.MaxLength = 5
		Me._txtγ3_4.Name = "_txtγ3_4"
		Me._txtγ3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_4.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_4.TabIndex = 46
		Me._txtγ3_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_5
		'
		Me._txtγ3_5.AcceptsReturn = True
		Me._txtγ3_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_5, CType(5, Short))
		Me._txtγ3_5.Location = New System.Drawing.Point(408, 186)
		Me._txtγ3_5.MaxLength = 5
		Me._txtγ3_5.Name = "_txtγ3_5"
		Me._txtγ3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_5.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_5.TabIndex = 56
		Me._txtγ3_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_6
		'
		Me._txtγ3_6.AcceptsReturn = True
		Me._txtγ3_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_6, CType(6, Short))
		Me._txtγ3_6.Location = New System.Drawing.Point(408, 210)
		Me._txtγ3_6.MaxLength = 5
		Me._txtγ3_6.Name = "_txtγ3_6"
		Me._txtγ3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_6.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_6.TabIndex = 66
		Me._txtγ3_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_7
		'
		Me._txtγ3_7.AcceptsReturn = True
		Me._txtγ3_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_7, CType(7, Short))
		Me._txtγ3_7.Location = New System.Drawing.Point(408, 234)
		Me._txtγ3_7.MaxLength = 5
		Me._txtγ3_7.Name = "_txtγ3_7"
		Me._txtγ3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_7.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_7.TabIndex = 76
		Me._txtγ3_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_8
		'
		Me._txtγ3_8.AcceptsReturn = True
		Me._txtγ3_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_8, CType(8, Short))
		Me._txtγ3_8.Location = New System.Drawing.Point(408, 258)
		Me._txtγ3_8.MaxLength = 5
		Me._txtγ3_8.Name = "_txtγ3_8"
		Me._txtγ3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_8.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_8.TabIndex = 86
		Me._txtγ3_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_9
		'
		Me._txtγ3_9.AcceptsReturn = True
		Me._txtγ3_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_9, CType(9, Short))
		Me._txtγ3_9.Location = New System.Drawing.Point(408, 282)
		Me._txtγ3_9.MaxLength = 5
		Me._txtγ3_9.Name = "_txtγ3_9"
		Me._txtγ3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_9.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_9.TabIndex = 96
		Me._txtγ3_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_10
		'
		Me._txtγ3_10.AcceptsReturn = True
		Me._txtγ3_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_10, CType(10, Short))
		Me._txtγ3_10.Location = New System.Drawing.Point(408, 306)
		Me._txtγ3_10.MaxLength = 5
		Me._txtγ3_10.Name = "_txtγ3_10"
		Me._txtγ3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_10.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_10.TabIndex = 106
		Me._txtγ3_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_11
		'
		Me._txtγ3_11.AcceptsReturn = True
		Me._txtγ3_11.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_11, CType(11, Short))
		Me._txtγ3_11.Location = New System.Drawing.Point(408, 330)
		Me._txtγ3_11.MaxLength = 5
		Me._txtγ3_11.Name = "_txtγ3_11"
		Me._txtγ3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_11.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_11.TabIndex = 116
		Me._txtγ3_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_12
		'
		Me._txtγ3_12.AcceptsReturn = True
		Me._txtγ3_12.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_12, CType(12, Short))
		Me._txtγ3_12.Location = New System.Drawing.Point(408, 354)
		Me._txtγ3_12.MaxLength = 5
		Me._txtγ3_12.Name = "_txtγ3_12"
		Me._txtγ3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_12.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_12.TabIndex = 126
		Me._txtγ3_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_13
		'
		Me._txtγ3_13.AcceptsReturn = True
		Me._txtγ3_13.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_13, CType(13, Short))
		Me._txtγ3_13.Location = New System.Drawing.Point(408, 378)
		Me._txtγ3_13.MaxLength = 5
		Me._txtγ3_13.Name = "_txtγ3_13"
		Me._txtγ3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_13.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_13.TabIndex = 136
		Me._txtγ3_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_14
		'
		Me._txtγ3_14.AcceptsReturn = True
		Me._txtγ3_14.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_14, CType(14, Short))
		Me._txtγ3_14.Location = New System.Drawing.Point(408, 402)
		Me._txtγ3_14.MaxLength = 5
		Me._txtγ3_14.Name = "_txtγ3_14"
		Me._txtγ3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_14.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_14.TabIndex = 146
		Me._txtγ3_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_15
		'
		Me._txtγ3_15.AcceptsReturn = True
		Me._txtγ3_15.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_15, CType(15, Short))
		Me._txtγ3_15.Location = New System.Drawing.Point(408, 426)
		Me._txtγ3_15.MaxLength = 5
		Me._txtγ3_15.Name = "_txtγ3_15"
		Me._txtγ3_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_15.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_15.TabIndex = 156
		Me._txtγ3_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_16
		'
		Me._txtγ3_16.AcceptsReturn = True
		Me._txtγ3_16.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_16, CType(16, Short))
		Me._txtγ3_16.Location = New System.Drawing.Point(408, 450)
		Me._txtγ3_16.MaxLength = 5
		Me._txtγ3_16.Name = "_txtγ3_16"
		Me._txtγ3_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_16.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_16.TabIndex = 166
		Me._txtγ3_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_17
		'
		Me._txtγ3_17.AcceptsReturn = True
		Me._txtγ3_17.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_17, CType(17, Short))
		Me._txtγ3_17.Location = New System.Drawing.Point(408, 474)
		Me._txtγ3_17.MaxLength = 5
		Me._txtγ3_17.Name = "_txtγ3_17"
		Me._txtγ3_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_17.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_17.TabIndex = 176
		Me._txtγ3_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_18
		'
		Me._txtγ3_18.AcceptsReturn = True
		Me._txtγ3_18.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_18, CType(18, Short))
		Me._txtγ3_18.Location = New System.Drawing.Point(408, 498)
		Me._txtγ3_18.MaxLength = 5
		Me._txtγ3_18.Name = "_txtγ3_18"
		Me._txtγ3_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_18.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_18.TabIndex = 186
		Me._txtγ3_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ3_19
		'
		Me._txtγ3_19.AcceptsReturn = True
		Me._txtγ3_19.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ3_19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ3_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ3_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ3.SetIndex(Me._txtγ3_19, CType(19, Short))
		Me._txtγ3_19.Location = New System.Drawing.Point(408, 522)
		Me._txtγ3_19.MaxLength = 5
		Me._txtγ3_19.Name = "_txtγ3_19"
		Me._txtγ3_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ3_19.Size = New System.Drawing.Size(46, 22)
		Me._txtγ3_19.TabIndex = 196
		Me._txtγ3_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_0
		'
		Me._txtγ2_0.AcceptsReturn = True
		Me._txtγ2_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_0, CType(0, Short))
		Me._txtγ2_0.Location = New System.Drawing.Point(360, 66)
		Me._txtγ2_0.MaxLength = 5
		Me._txtγ2_0.Name = "_txtγ2_0"
		Me._txtγ2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_0.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_0.TabIndex = 5
		Me._txtγ2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_1
		'
		Me._txtγ2_1.AcceptsReturn = True
		Me._txtγ2_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_1, CType(1, Short))
		Me._txtγ2_1.Location = New System.Drawing.Point(360, 90)
		Me._txtγ2_1.MaxLength = 5
		Me._txtγ2_1.Name = "_txtγ2_1"
		Me._txtγ2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_1.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_1.TabIndex = 15
		Me._txtγ2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_2
		'
		Me._txtγ2_2.AcceptsReturn = True
		Me._txtγ2_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_2, CType(2, Short))
		Me._txtγ2_2.Location = New System.Drawing.Point(360, 114)
		Me._txtγ2_2.MaxLength = 5
		Me._txtγ2_2.Name = "_txtγ2_2"
		Me._txtγ2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_2.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_2.TabIndex = 25
		Me._txtγ2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_3
		'
		Me._txtγ2_3.AcceptsReturn = True
		Me._txtγ2_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_3, CType(3, Short))
		Me._txtγ2_3.Location = New System.Drawing.Point(360, 138)
		Me._txtγ2_3.MaxLength = 5
		Me._txtγ2_3.Name = "_txtγ2_3"
		Me._txtγ2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_3.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_3.TabIndex = 35
		Me._txtγ2_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_4
		'
		Me._txtγ2_4.AcceptsReturn = True
		Me._txtγ2_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_4, CType(4, Short))
		Me._txtγ2_4.Location = New System.Drawing.Point(360, 162)
		Me._txtγ2_4.MaxLength = 5
		Me._txtγ2_4.Name = "_txtγ2_4"
		Me._txtγ2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_4.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_4.TabIndex = 45
		Me._txtγ2_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_5
		'
		Me._txtγ2_5.AcceptsReturn = True
		Me._txtγ2_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_5, CType(5, Short))
		Me._txtγ2_5.Location = New System.Drawing.Point(360, 186)
		Me._txtγ2_5.MaxLength = 5
		Me._txtγ2_5.Name = "_txtγ2_5"
		Me._txtγ2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_5.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_5.TabIndex = 55
		Me._txtγ2_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_6
		'
		Me._txtγ2_6.AcceptsReturn = True
		Me._txtγ2_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_6, CType(6, Short))
		Me._txtγ2_6.Location = New System.Drawing.Point(360, 210)
		Me._txtγ2_6.MaxLength = 5
		Me._txtγ2_6.Name = "_txtγ2_6"
		Me._txtγ2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_6.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_6.TabIndex = 65
		Me._txtγ2_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_7
		'
		Me._txtγ2_7.AcceptsReturn = True
		Me._txtγ2_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_7, CType(7, Short))
		Me._txtγ2_7.Location = New System.Drawing.Point(360, 234)
		Me._txtγ2_7.MaxLength = 5
		Me._txtγ2_7.Name = "_txtγ2_7"
		Me._txtγ2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_7.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_7.TabIndex = 75
		Me._txtγ2_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_8
		'
		Me._txtγ2_8.AcceptsReturn = True
		Me._txtγ2_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_8, CType(8, Short))
		Me._txtγ2_8.Location = New System.Drawing.Point(360, 258)
		Me._txtγ2_8.MaxLength = 5
		Me._txtγ2_8.Name = "_txtγ2_8"
		Me._txtγ2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_8.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_8.TabIndex = 85
		Me._txtγ2_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_9
		'
		Me._txtγ2_9.AcceptsReturn = True
		Me._txtγ2_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_9, CType(9, Short))
		Me._txtγ2_9.Location = New System.Drawing.Point(360, 282)
		Me._txtγ2_9.MaxLength = 5
		Me._txtγ2_9.Name = "_txtγ2_9"
		Me._txtγ2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_9.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_9.TabIndex = 95
		Me._txtγ2_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_10
		'
		Me._txtγ2_10.AcceptsReturn = True
		Me._txtγ2_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_10, CType(10, Short))
		Me._txtγ2_10.Location = New System.Drawing.Point(360, 306)
		Me._txtγ2_10.MaxLength = 5
		Me._txtγ2_10.Name = "_txtγ2_10"
		Me._txtγ2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_10.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_10.TabIndex = 105
		Me._txtγ2_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_11
		'
		Me._txtγ2_11.AcceptsReturn = True
		Me._txtγ2_11.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_11, CType(11, Short))
		Me._txtγ2_11.Location = New System.Drawing.Point(360, 330)
		Me._txtγ2_11.MaxLength = 5
		Me._txtγ2_11.Name = "_txtγ2_11"
		Me._txtγ2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_11.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_11.TabIndex = 115
		Me._txtγ2_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_12
		'
		Me._txtγ2_12.AcceptsReturn = True
		Me._txtγ2_12.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_12, CType(12, Short))
		Me._txtγ2_12.Location = New System.Drawing.Point(360, 354)
		Me._txtγ2_12.MaxLength = 5
		Me._txtγ2_12.Name = "_txtγ2_12"
		Me._txtγ2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_12.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_12.TabIndex = 125
		Me._txtγ2_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_13
		'
		Me._txtγ2_13.AcceptsReturn = True
		Me._txtγ2_13.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_13, CType(13, Short))
		Me._txtγ2_13.Location = New System.Drawing.Point(360, 378)
		Me._txtγ2_13.MaxLength = 5
		Me._txtγ2_13.Name = "_txtγ2_13"
		Me._txtγ2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_13.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_13.TabIndex = 135
		Me._txtγ2_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_14
		'
		Me._txtγ2_14.AcceptsReturn = True
		Me._txtγ2_14.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_14, CType(14, Short))
		Me._txtγ2_14.Location = New System.Drawing.Point(360, 402)
		Me._txtγ2_14.MaxLength = 5
		Me._txtγ2_14.Name = "_txtγ2_14"
		Me._txtγ2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_14.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_14.TabIndex = 145
		Me._txtγ2_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_15
		'
		Me._txtγ2_15.AcceptsReturn = True
		Me._txtγ2_15.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_15, CType(15, Short))
		Me._txtγ2_15.Location = New System.Drawing.Point(360, 426)
		Me._txtγ2_15.MaxLength = 5
		Me._txtγ2_15.Name = "_txtγ2_15"
		Me._txtγ2_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_15.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_15.TabIndex = 155
		Me._txtγ2_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_16
		'
		Me._txtγ2_16.AcceptsReturn = True
		Me._txtγ2_16.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_16, CType(16, Short))
		Me._txtγ2_16.Location = New System.Drawing.Point(360, 450)
		Me._txtγ2_16.MaxLength = 5
		Me._txtγ2_16.Name = "_txtγ2_16"
		Me._txtγ2_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_16.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_16.TabIndex = 165
		Me._txtγ2_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_17
		'
		Me._txtγ2_17.AcceptsReturn = True
		Me._txtγ2_17.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_17, CType(17, Short))
		Me._txtγ2_17.Location = New System.Drawing.Point(360, 474)
		Me._txtγ2_17.MaxLength = 5
		Me._txtγ2_17.Name = "_txtγ2_17"
		Me._txtγ2_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_17.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_17.TabIndex = 175
		Me._txtγ2_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_18
		'
		Me._txtγ2_18.AcceptsReturn = True
		Me._txtγ2_18.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_18, CType(18, Short))
		Me._txtγ2_18.Location = New System.Drawing.Point(360, 498)
		Me._txtγ2_18.MaxLength = 5
		Me._txtγ2_18.Name = "_txtγ2_18"
		Me._txtγ2_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_18.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_18.TabIndex = 185
		Me._txtγ2_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_txtγ2_19
		'
		Me._txtγ2_19.AcceptsReturn = True
		Me._txtγ2_19.BackColor = System.Drawing.SystemColors.Window
		Me._txtγ2_19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtγ2_19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._txtγ2_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtγ2.SetIndex(Me._txtγ2_19, CType(19, Short))
		Me._txtγ2_19.Location = New System.Drawing.Point(360, 522)
		Me._txtγ2_19.MaxLength = 5
		Me._txtγ2_19.Name = "_txtγ2_19"
		Me._txtγ2_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtγ2_19.Size = New System.Drawing.Size(46, 22)
		Me._txtγ2_19.TabIndex = 195
		Me._txtγ2_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me._txtγ1_1.TabIndex = 14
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
		Me._txtγ1_2.TabIndex = 24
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
		Me._txtγ1_3.TabIndex = 34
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
		Me._txtγ1_4.TabIndex = 44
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
		Me._txtγ1_5.TabIndex = 54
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
		Me._txtγ1_6.TabIndex = 64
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
		Me._txtγ1_7.TabIndex = 74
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
		Me._txtγ1_8.TabIndex = 84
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
		Me._txtγ1_9.TabIndex = 94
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
		Me._txtγ1_10.TabIndex = 104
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
		Me._txtγ1_11.TabIndex = 114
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
		Me._txtγ1_12.TabIndex = 124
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
		Me._txtγ1_13.TabIndex = 134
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
		Me._txtγ1_14.TabIndex = 144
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
	End Sub
#End Region 
End Class
