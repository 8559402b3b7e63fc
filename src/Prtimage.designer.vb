<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prtimage
#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        '         この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents mnuCLOSE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPage_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPage_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public CommonDialog1Font As System.Windows.Forms.FontDialog
    Public CommonDialog1Color As System.Windows.Forms.ColorDialog
    Public CommonDialog1Print As System.Windows.Forms.PrintDialog
    Public WithEvents picvar As System.Windows.Forms.VScrollBar
    Public WithEvents TxtPage As System.Windows.Forms.TextBox
    Public WithEvents PicHead As System.Windows.Forms.Panel
    Public WithEvents lblprint As System.Windows.Forms.Label
    Public WithEvents mnuPage As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuCLOSE = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPage_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPage_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.CommonDialog1Print = New System.Windows.Forms.PrintDialog()
        Me.picvar = New System.Windows.Forms.VScrollBar()
        Me.TxtPage = New System.Windows.Forms.TextBox()
        Me.PicHead = New System.Windows.Forms.Panel()
        Me.lblprint = New System.Windows.Forms.Label()
        Me.mnuPage = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.PicHead1 = New System.Windows.Forms.PictureBox()
        Me.MainMenu1.SuspendLayout()
        CType(Me.mnuPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHead1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCLOSE, Me._mnuPage_0, Me._mnuPage_1})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(588, 26)
        Me.MainMenu1.TabIndex = 4
        '
        'mnuCLOSE
        '
        Me.mnuCLOSE.Name = "mnuCLOSE"
        Me.mnuCLOSE.Size = New System.Drawing.Size(59, 22)
        Me.mnuCLOSE.Text = "CLOSE"
        '
        '_mnuPage_0
        '
        Me.mnuPage.SetIndex(Me._mnuPage_0, CType(0, Short))
        Me._mnuPage_0.Name = "_mnuPage_0"
        Me._mnuPage_0.Size = New System.Drawing.Size(68, 22)
        Me._mnuPage_0.Text = "前ページ"
        '
        '_mnuPage_1
        '
        Me.mnuPage.SetIndex(Me._mnuPage_1, CType(1, Short))
        Me._mnuPage_1.Name = "_mnuPage_1"
        Me._mnuPage_1.Size = New System.Drawing.Size(68, 22)
        Me._mnuPage_1.Text = "次ページ"
        '
        'CommonDialog1Font
        '
        Me.CommonDialog1Font.Color = System.Drawing.SystemColors.ControlText
        '
        'picvar
        '
        Me.picvar.Cursor = System.Windows.Forms.Cursors.Default
        Me.picvar.LargeChange = 1
        Me.picvar.Location = New System.Drawing.Point(530, 24)
        Me.picvar.Maximum = 32767
        Me.picvar.Name = "picvar"
        Me.picvar.Size = New System.Drawing.Size(25, 569)
        Me.picvar.TabIndex = 3
        Me.picvar.TabStop = True
        '
        'TxtPage
        '
        Me.TxtPage.AcceptsReturn = True
        Me.TxtPage.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPage.Location = New System.Drawing.Point(555, 26)
        Me.TxtPage.MaxLength = 2
        Me.TxtPage.Name = "TxtPage"
        Me.TxtPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPage.Size = New System.Drawing.Size(26, 22)
        Me.TxtPage.TabIndex = 0
        '
        'PicHead
        '
        Me.PicHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PicHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicHead.ForeColor = System.Drawing.Color.Black
        Me.PicHead.Location = New System.Drawing.Point(12, 24)
        Me.PicHead.Name = "PicHead"
        Me.PicHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicHead.Size = New System.Drawing.Size(543, 686)
        Me.PicHead.TabIndex = 1
        Me.PicHead.TabStop = True
        '
        'lblprint
        '
        Me.lblprint.AutoSize = True
        Me.lblprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblprint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblprint.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblprint.Enabled = False
        Me.lblprint.Font = New System.Drawing.Font("ＭＳ ゴシック", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblprint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblprint.Location = New System.Drawing.Point(176, 264)
        Me.lblprint.Name = "lblprint"
        Me.lblprint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblprint.Size = New System.Drawing.Size(332, 99)
        Me.lblprint.TabIndex = 2
        Me.lblprint.Text = "印刷中"
        Me.lblprint.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblprint.UseMnemonic = False
        Me.lblprint.Visible = False
        '
        'PicHead1
        '
        Me.PicHead1.BackColor = System.Drawing.Color.White
        Me.PicHead1.Location = New System.Drawing.Point(12, 26)
        Me.PicHead1.Name = "PicHead1"
        Me.PicHead1.Size = New System.Drawing.Size(543, 686)
        Me.PicHead1.TabIndex = 5
        Me.PicHead1.TabStop = False
        Me.PicHead1.Visible = False
        '
        'Prtimage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(588, 470)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.PicHead1)
        Me.Controls.Add(Me.picvar)
        Me.Controls.Add(Me.TxtPage)
        Me.Controls.Add(Me.PicHead)
        Me.Controls.Add(Me.lblprint)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(136, 188)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Prtimage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "可とうボックスカルバート耐震計算書"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.mnuPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHead1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicHead1 As System.Windows.Forms.PictureBox
#End Region
End Class
