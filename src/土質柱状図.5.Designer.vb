Partial Class 土質柱状図液状化
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me._txt層区分_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txt層区分_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt層区分.SetIndex(Me._txt層区分_4, CType(4, Short))
        Me._txt層区分_4.Location = New System.Drawing.Point(33, 162)
        Me._txt層区分_4.MaxLength = 0
        Me._txt層区分_4.Name = "_txt層区分_4"
        Me._txt層区分_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt層区分_4.Size = New System.Drawing.Size(160, 22)
        Me._txt層区分_4.TabIndex = 41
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
        Me._txt層区分_3.TabIndex = 31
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
        Me._txt層区分_2.TabIndex = 21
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
        Me._txt層区分_1.TabIndex = 11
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
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(498, 577)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(84, 23)
        Me.cmdCancel.TabIndex = 202
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(408, 576)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(79, 23)
        Me.cmdOK.TabIndex = 201
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmb_souno.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_souno.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_souno.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_souno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_souno.Location = New System.Drawing.Point(33, 549)
        Me.cmb_souno.Name = "cmb_souno"
        Me.cmb_souno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_souno.Size = New System.Drawing.Size(161, 23)
        Me.cmb_souno.TabIndex = 208
        Me.cmb_souno.Text = "cmb_souno"
        Me.cmb_souno.Visible = False
        Me.cmbkigo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbkigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbkigo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbkigo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbkigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbkigo.Location = New System.Drawing.Point(252, 549)
        Me.cmbkigo.Name = "cmbkigo"
        Me.cmbkigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbkigo.Size = New System.Drawing.Size(53, 23)
        Me.cmbkigo.TabIndex = 207
        Me.cmbkigo.Visible = False
        Me._Label1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(600, 0)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(63, 64)
        Me._Label1_8.TabIndex = 215
        Me._Label1_8.Text = " Ｄ10 10%平均粒径  (mm)"
        Me._Label1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(544, -1)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(58, 61)
        Me._Label1_5.TabIndex = 214
        Me._Label1_5.Text = " Ｄ50 50%平均粒径  (mm)"
        Me._Label1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(493, -1)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(54, 68)
        Me._Label1_3.TabIndex = 213
        Me._Label1_3.Text = " Ｆc  細粒分含有率  （%）"
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(410, 48)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(47, 15)
        Me._Label1_1.TabIndex = 212
        Me._Label1_1.Text = "γt2'"
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(366, 48)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(39, 15)
        Me._Label1_0.TabIndex = 211
        Me._Label1_0.Text = "γt2"
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(201, 9)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(95, 15)
        Me._Label1_2.TabIndex = 210
        Me._Label1_2.Text = "単位:ｋN/m3"
        Me._Label1_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(453, 48)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(39, 15)
        Me._Label1_10.TabIndex = 209
        Me._Label1_10.Text = "Ｎ値"
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(318, 48)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(39, 15)
        Me._Label1_7.TabIndex = 206
        Me._Label1_7.Text = "γt1"
        Me._Label1_11.AutoSize = True
        Me._Label1_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_11, CType(11, Short))
        Me._Label1_11.Location = New System.Drawing.Point(258, 48)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(39, 15)
        Me._Label1_11.TabIndex = 205
        Me._Label1_11.Text = "記号"
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(195, 48)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(63, 15)
        Me._Label1_6.TabIndex = 204
        Me._Label1_6.Text = "層厚(m)"
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(87, 48)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(55, 15)
        Me._Label1_4.TabIndex = 203
        Me._Label1_4.Text = "層区分"
        Me._Label1_12.AutoSize = True
        Me._Label1_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(30, 12)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(39, 15)
        Me._Label1_12.TabIndex = 97
        Me._Label1_12.Text = "層数"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(675, 608)
        Me.ControlBox = False
        Me.Controls.Add(_txtNo_0)
        Me.Controls.Add(_txtNo_1)
        Me.Controls.Add(_txtNo_2)
        Me.Controls.Add(_txtNo_3)
        Me.Controls.Add(_txtNo_4)
        Me.Controls.Add(_txtNo_5)
        Me.Controls.Add(_txtNo_6)
        Me.Controls.Add(_txtNo_7)
        Me.Controls.Add(_txtNo_8)
        Me.Controls.Add(_txtNo_9)
        Me.Controls.Add(_txtNo_10)
        Me.Controls.Add(_txtNo_11)
        Me.Controls.Add(_txtNo_12)
        Me.Controls.Add(_txtNo_13)
        Me.Controls.Add(_txtNo_14)
        Me.Controls.Add(_txtNo_15)
        Me.Controls.Add(_txtNo_16)
        Me.Controls.Add(_txtNo_17)
        Me.Controls.Add(_txtNo_18)
        Me.Controls.Add(_txtNo_19)
        Me.Controls.Add(_Txt10_0)
        Me.Controls.Add(_Txt10_1)
        Me.Controls.Add(_Txt10_2)
        Me.Controls.Add(_Txt10_3)
        Me.Controls.Add(_Txt10_4)
        Me.Controls.Add(_Txt10_5)
        Me.Controls.Add(_Txt10_6)
        Me.Controls.Add(_Txt10_7)
        Me.Controls.Add(_Txt10_8)
        Me.Controls.Add(_Txt10_9)
        Me.Controls.Add(_Txt10_10)
        Me.Controls.Add(_Txt10_11)
        Me.Controls.Add(_Txt10_12)
        Me.Controls.Add(_Txt10_13)
        Me.Controls.Add(_Txt10_14)
        Me.Controls.Add(_Txt10_15)
        Me.Controls.Add(_Txt10_16)
        Me.Controls.Add(_Txt10_17)
        Me.Controls.Add(_Txt10_18)
        Me.Controls.Add(_Txt10_19)
        Me.Controls.Add(_Txt平均_0)
        Me.Controls.Add(_Txt平均_1)
        Me.Controls.Add(_Txt平均_2)
        Me.Controls.Add(_Txt平均_3)
        Me.Controls.Add(_Txt平均_4)
        Me.Controls.Add(_Txt平均_5)
        Me.Controls.Add(_Txt平均_6)
        Me.Controls.Add(_Txt平均_7)
        Me.Controls.Add(_Txt平均_8)
        Me.Controls.Add(_Txt平均_9)
        Me.Controls.Add(_Txt平均_10)
        Me.Controls.Add(_Txt平均_11)
        Me.Controls.Add(_Txt平均_12)
        Me.Controls.Add(_Txt平均_13)
        Me.Controls.Add(_Txt平均_14)
        Me.Controls.Add(_Txt平均_15)
        Me.Controls.Add(_Txt平均_16)
        Me.Controls.Add(_Txt平均_17)
        Me.Controls.Add(_Txt平均_18)
        Me.Controls.Add(_Txt平均_19)
        Me.Controls.Add(_txt細粒_0)
        Me.Controls.Add(_txt細粒_1)
        Me.Controls.Add(_txt細粒_2)
        Me.Controls.Add(_txt細粒_3)
        Me.Controls.Add(_txt細粒_4)
        Me.Controls.Add(_txt細粒_5)
        Me.Controls.Add(_txt細粒_6)
        Me.Controls.Add(_txt細粒_7)
        Me.Controls.Add(_txt細粒_8)
        Me.Controls.Add(_txt細粒_9)
        Me.Controls.Add(_txt細粒_10)
        Me.Controls.Add(_txt細粒_11)
        Me.Controls.Add(_txt細粒_12)
        Me.Controls.Add(_txt細粒_13)
        Me.Controls.Add(_txt細粒_14)
        Me.Controls.Add(_txt細粒_15)
        Me.Controls.Add(_txt細粒_16)
        Me.Controls.Add(_txt細粒_17)
        Me.Controls.Add(_txt細粒_18)
        Me.Controls.Add(_txt細粒_19)
        Me.Controls.Add(_txtN値_0)
        Me.Controls.Add(_txtN値_1)
        Me.Controls.Add(_txtN値_2)
        Me.Controls.Add(_txtN値_3)
        Me.Controls.Add(_txtN値_4)
        Me.Controls.Add(_txtN値_5)
        Me.Controls.Add(_txtN値_6)
        Me.Controls.Add(_txtN値_7)
        Me.Controls.Add(_txtN値_8)
        Me.Controls.Add(_txtN値_9)
        Me.Controls.Add(_txtN値_10)
        Me.Controls.Add(_txtN値_11)
        Me.Controls.Add(_txtN値_12)
        Me.Controls.Add(_txtN値_13)
        Me.Controls.Add(_txtN値_14)
        Me.Controls.Add(_txtN値_15)
        Me.Controls.Add(_txtN値_16)
        Me.Controls.Add(_txtN値_17)
        Me.Controls.Add(_txtN値_18)
        Me.Controls.Add(_txtN値_19)
        Me.Controls.Add(_txtγ3_0)
        Me.Controls.Add(_txtγ3_1)
        Me.Controls.Add(_txtγ3_2)
        Me.Controls.Add(_txtγ3_3)
        Me.Controls.Add(_txtγ3_4)
        Me.Controls.Add(_txtγ3_5)
        Me.Controls.Add(_txtγ3_6)
        Me.Controls.Add(_txtγ3_7)
        Me.Controls.Add(_txtγ3_8)
        Me.Controls.Add(_txtγ3_9)
        Me.Controls.Add(_txtγ3_10)
        Me.Controls.Add(_txtγ3_11)
        Me.Controls.Add(_txtγ3_12)
        Me.Controls.Add(_txtγ3_13)
        Me.Controls.Add(_txtγ3_14)
        Me.Controls.Add(_txtγ3_15)
        Me.Controls.Add(_txtγ3_16)
        Me.Controls.Add(_txtγ3_17)
        Me.Controls.Add(_txtγ3_18)
        Me.Controls.Add(_txtγ3_19)
        Me.Controls.Add(_txtγ2_0)
        Me.Controls.Add(_txtγ2_1)
        Me.Controls.Add(_txtγ2_2)
        Me.Controls.Add(_txtγ2_3)
        Me.Controls.Add(_txtγ2_4)
        Me.Controls.Add(_txtγ2_5)
        Me.Controls.Add(_txtγ2_6)
        Me.Controls.Add(_txtγ2_7)
        Me.Controls.Add(_txtγ2_8)
        Me.Controls.Add(_txtγ2_9)
        Me.Controls.Add(_txtγ2_10)
        Me.Controls.Add(_txtγ2_11)
        Me.Controls.Add(_txtγ2_12)
        Me.Controls.Add(_txtγ2_13)
        Me.Controls.Add(_txtγ2_14)
        Me.Controls.Add(_txtγ2_15)
        Me.Controls.Add(_txtγ2_16)
        Me.Controls.Add(_txtγ2_17)
        Me.Controls.Add(_txtγ2_18)
        Me.Controls.Add(_txtγ2_19)
        Me.Controls.Add(_txtγ1_0)
        Me.Controls.Add(_txtγ1_1)
        Me.Controls.Add(_txtγ1_2)
        Me.Controls.Add(_txtγ1_3)
        Me.Controls.Add(_txtγ1_4)
        Me.Controls.Add(_txtγ1_5)
        Me.Controls.Add(_txtγ1_6)
        Me.Controls.Add(_txtγ1_7)
        Me.Controls.Add(_txtγ1_8)
        Me.Controls.Add(_txtγ1_9)
        Me.Controls.Add(_txtγ1_10)
        Me.Controls.Add(_txtγ1_11)
        Me.Controls.Add(_txtγ1_12)
        Me.Controls.Add(_txtγ1_13)
        Me.Controls.Add(_txtγ1_14)
        Me.Controls.Add(_txtγ1_15)
        Me.Controls.Add(_txtγ1_16)
        Me.Controls.Add(_txtγ1_17)
        Me.Controls.Add(_txtγ1_18)
        Me.Controls.Add(_txtγ1_19)
        Me.Controls.Add(_txt層厚_0)
        Me.Controls.Add(_txt層厚_1)
        Me.Controls.Add(_txt層厚_2)
        Me.Controls.Add(_txt層厚_3)
        Me.Controls.Add(_txt層厚_4)
        Me.Controls.Add(_txt層厚_5)
        Me.Controls.Add(_txt層厚_6)
        Me.Controls.Add(_txt層厚_7)
        Me.Controls.Add(_txt層厚_8)
        Me.Controls.Add(_txt層厚_9)
        Me.Controls.Add(_txt層厚_10)
        Me.Controls.Add(_txt層厚_11)
        Me.Controls.Add(_txt層厚_12)
        Me.Controls.Add(_txt層厚_13)
        Me.Controls.Add(_txt層厚_14)
        Me.Controls.Add(_txt層厚_15)
        Me.Controls.Add(_txt層厚_16)
        Me.Controls.Add(_txt層厚_17)
        Me.Controls.Add(_txt層厚_18)
        Me.Controls.Add(_txt層厚_19)
        Me.Controls.Add(txt層数)
        Me.Controls.Add(_txt記号_19)
        Me.Controls.Add(_txt記号_18)
        Me.Controls.Add(_txt記号_17)
        Me.Controls.Add(_txt記号_16)
        Me.Controls.Add(_txt記号_15)
        Me.Controls.Add(_txt記号_14)
        Me.Controls.Add(_txt記号_13)
        Me.Controls.Add(_txt記号_12)
        Me.Controls.Add(_txt記号_11)
        Me.Controls.Add(_txt記号_10)
        Me.Controls.Add(_txt記号_9)
        Me.Controls.Add(_txt記号_8)
        Me.Controls.Add(_txt記号_7)
        Me.Controls.Add(_txt記号_6)
        Me.Controls.Add(_txt記号_5)
        Me.Controls.Add(_txt記号_4)
        Me.Controls.Add(_txt記号_3)
        Me.Controls.Add(_txt記号_2)
        Me.Controls.Add(_txt記号_1)
        Me.Controls.Add(_txt記号_0)
        Me.Controls.Add(_txt層区分_19)
        Me.Controls.Add(_txt層区分_18)
        Me.Controls.Add(_txt層区分_17)
        Me.Controls.Add(_txt層区分_16)
        Me.Controls.Add(_txt層区分_15)
        Me.Controls.Add(_txt層区分_14)
        Me.Controls.Add(_txt層区分_13)
        Me.Controls.Add(_txt層区分_12)
        Me.Controls.Add(_txt層区分_11)
        Me.Controls.Add(_txt層区分_10)
        Me.Controls.Add(_txt層区分_9)
        Me.Controls.Add(_txt層区分_8)
        Me.Controls.Add(_txt層区分_7)
        Me.Controls.Add(_txt層区分_6)
        Me.Controls.Add(_txt層区分_5)
        Me.Controls.Add(_txt層区分_4)
        Me.Controls.Add(_txt層区分_3)
        Me.Controls.Add(_txt層区分_2)
        Me.Controls.Add(_txt層区分_1)
        Me.Controls.Add(_txt層区分_0)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmb_souno)
        Me.Controls.Add(cmbkigo)
        Me.Controls.Add(_Label1_8)
        Me.Controls.Add(_Label1_5)
        Me.Controls.Add(_Label1_3)
        Me.Controls.Add(_Label1_1)
        Me.Controls.Add(_Label1_0)
        Me.Controls.Add(_Label1_2)
        Me.Controls.Add(_Label1_10)
        Me.Controls.Add(_Label1_7)
        Me.Controls.Add(_Label1_11)
        Me.Controls.Add(_Label1_6)
        Me.Controls.Add(_Label1_4)
        Me.Controls.Add(_Label1_12)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "土質柱状図液状化"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土質柱状図"
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt平均, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtN値, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtγ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtγ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtγ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt記号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt細粒, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt層区分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt層厚, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
