<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sys_Kei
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
    Public WithEvents _TxtKei_0 As System.Windows.Forms.TextBox
    Public WithEvents _TxtKei_1 As System.Windows.Forms.TextBox
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents cmdupdate As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _LblA_0 As System.Windows.Forms.Label
    Public WithEvents _LblA_1 As System.Windows.Forms.Label
    Public WithEvents _LblA_2 As System.Windows.Forms.Label
    Public WithEvents _LblA_3 As System.Windows.Forms.Label
    Public WithEvents _LblA_4 As System.Windows.Forms.Label
    Public WithEvents LblA As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TxtKei As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me._TxtKei_0 = New System.Windows.Forms.TextBox
        Me._TxtKei_1 = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdupdate = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me._LblA_0 = New System.Windows.Forms.Label
        Me._LblA_1 = New System.Windows.Forms.Label
        Me._LblA_2 = New System.Windows.Forms.Label
        Me._LblA_3 = New System.Windows.Forms.Label
        Me._LblA_4 = New System.Windows.Forms.Label
        Me.LblA = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TxtKei = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        CType(Me.LblA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_TxtKei_0
        '
        Me._TxtKei_0.AcceptsReturn = True
        Me._TxtKei_0.BackColor = System.Drawing.SystemColors.Window
        Me._TxtKei_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtKei_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtKei_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtKei.SetIndex(Me._TxtKei_0, CType(0, Short))
        Me._TxtKei_0.Location = New System.Drawing.Point(96, 9)
        Me._TxtKei_0.MaxLength = 7
        Me._TxtKei_0.Name = "_TxtKei_0"
        Me._TxtKei_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtKei_0.Size = New System.Drawing.Size(75, 22)
        Me._TxtKei_0.TabIndex = 0
        '
        '_TxtKei_1
        '
        Me._TxtKei_1.AcceptsReturn = True
        Me._TxtKei_1.BackColor = System.Drawing.SystemColors.Window
        Me._TxtKei_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TxtKei_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TxtKei_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtKei.SetIndex(Me._TxtKei_1, CType(1, Short))
        Me._TxtKei_1.Location = New System.Drawing.Point(96, 37)
        Me._TxtKei_1.MaxLength = 7
        Me._TxtKei_1.Name = "_TxtKei_1"
        Me._TxtKei_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TxtKei_1.Size = New System.Drawing.Size(75, 22)
        Me._TxtKei_1.TabIndex = 1
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(228, 6)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(81, 23)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "追加(&A)"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(228, 33)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(81, 23)
        Me.cmdRemove.TabIndex = 3
        Me.cmdRemove.Text = "削除(&R)"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdupdate
        '
        Me.cmdupdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdupdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdupdate.Enabled = False
        Me.cmdupdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdupdate.Location = New System.Drawing.Point(228, 60)
        Me.cmdupdate.Name = "cmdupdate"
        Me.cmdupdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdupdate.Size = New System.Drawing.Size(81, 23)
        Me.cmdupdate.TabIndex = 4
        Me.cmdupdate.Text = "変更(&L)"
        Me.cmdupdate.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(134, 352)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(82, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(225, 352)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(84, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        '_LblA_0
        '
        Me._LblA_0.AutoSize = True
        Me._LblA_0.BackColor = System.Drawing.Color.Transparent
        Me._LblA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_0, CType(0, Short))
        Me._LblA_0.Location = New System.Drawing.Point(24, 12)
        Me._LblA_0.Name = "_LblA_0"
        Me._LblA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_0.Size = New System.Drawing.Size(23, 15)
        Me._LblA_0.TabIndex = 8
        Me._LblA_0.Text = "径"
        '
        '_LblA_1
        '
        Me._LblA_1.AutoSize = True
        Me._LblA_1.BackColor = System.Drawing.Color.Transparent
        Me._LblA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_1, CType(1, Short))
        Me._LblA_1.Location = New System.Drawing.Point(24, 40)
        Me._LblA_1.Name = "_LblA_1"
        Me._LblA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_1.Size = New System.Drawing.Size(55, 15)
        Me._LblA_1.TabIndex = 9
        Me._LblA_1.Text = "断面積"
        '
        '_LblA_2
        '
        Me._LblA_2.AutoSize = True
        Me._LblA_2.BackColor = System.Drawing.Color.Transparent
        Me._LblA_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_2, CType(2, Short))
        Me._LblA_2.Location = New System.Drawing.Point(177, 12)
        Me._LblA_2.Name = "_LblA_2"
        Me._LblA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_2.Size = New System.Drawing.Size(23, 15)
        Me._LblA_2.TabIndex = 10
        Me._LblA_2.Text = "mm"
        '
        '_LblA_3
        '
        Me._LblA_3.AutoSize = True
        Me._LblA_3.BackColor = System.Drawing.Color.Transparent
        Me._LblA_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_3, CType(3, Short))
        Me._LblA_3.Location = New System.Drawing.Point(177, 40)
        Me._LblA_3.Name = "_LblA_3"
        Me._LblA_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_3.Size = New System.Drawing.Size(23, 15)
        Me._LblA_3.TabIndex = 11
        Me._LblA_3.Text = "mm"
        '
        '_LblA_4
        '
        Me._LblA_4.AutoSize = True
        Me._LblA_4.BackColor = System.Drawing.Color.Transparent
        Me._LblA_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblA_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._LblA_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblA.SetIndex(Me._LblA_4, CType(4, Short))
        Me._LblA_4.Location = New System.Drawing.Point(198, 38)
        Me._LblA_4.Name = "_LblA_4"
        Me._LblA_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblA_4.Size = New System.Drawing.Size(11, 11)
        Me._LblA_4.TabIndex = 12
        Me._LblA_4.Text = "2"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(12, 92)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(297, 250)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "径"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "断面積"
        Me.ColumnHeader2.Width = 150
        '
        'Sys_Kei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(321, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me._TxtKei_0)
        Me.Controls.Add(Me._TxtKei_1)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdupdate)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._LblA_0)
        Me.Controls.Add(Me._LblA_1)
        Me.Controls.Add(Me._LblA_2)
        Me.Controls.Add(Me._LblA_3)
        Me.Controls.Add(Me._LblA_4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Sys_Kei"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "丸棒径設定"
        CType(Me.LblA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
