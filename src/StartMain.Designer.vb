<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class StartMain
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _mnuFileItem_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFileItem_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFileItem_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFileItem_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFileItem_4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFileArray_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJokenItem_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJokenItem_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJokenItem_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJokenItem_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJoken As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJoinItem_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuJoinItem_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJoin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSyusa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTiban As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCalc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuResult As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuDefaultitem_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuDefaultitem_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuDefaultitem_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDefault As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPrintitem_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPrintitem_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPrintitem_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuPrintitem_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents nmuPrintHyphen As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrintToWord As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents nmuPRINT As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpSystemSummaryDocument As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpSystemSummaryDocumentIB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
    Public CMDialog1Print As System.Windows.Forms.PrintDialog
    Public WithEvents mnuDefaultitem As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuFileArray As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuFileItem As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuJoinItem As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuJokenItem As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuPrintitem As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_3 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileItem_4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFileArray_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuJoken = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJokenItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJokenItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJokenItem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJokenItem_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJoin = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJoinItem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuJoinItem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSyusa = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTiban = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuResult = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDefault = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuDefaultitem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuDefaultitem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuDefaultitem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.nmuPRINT = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPrintitem_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPrintitem_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPrintitem_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPrintitem_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.nmuPrintHyphen = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintToWord = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSystemSummaryDocument = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSystemSummaryDocumentIB = New System.Windows.Forms.ToolStripMenuItem
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.CMDialog1Print = New System.Windows.Forms.PrintDialog
        Me.mnuDefaultitem = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuFileArray = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuFileItem = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuJoinItem = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuJokenItem = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuPrintitem = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MainMenu1.SuspendLayout()
        CType(Me.mnuDefaultitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuFileArray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuFileItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuJoinItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuJokenItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuPrintitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuJoken, Me.mnuJoin, Me.mnuSyusa, Me.mnuTiban, Me.mnuCalc, Me.mnuResult, Me.mnuDefault, Me.nmuPRINT, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(841, 26)
        Me.MainMenu1.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFileItem_0, Me._mnuFileItem_1, Me._mnuFileItem_2, Me._mnuFileItem_3, Me._mnuFileItem_4, Me.mnuExit, Me._mnuFileArray_0})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(61, 22)
        Me.mnuFile.Text = "ﾌｧｲﾙ(&F)"
        '
        '_mnuFileItem_0
        '
        Me.mnuFileItem.SetIndex(Me._mnuFileItem_0, CType(0, Short))
        Me._mnuFileItem_0.Name = "_mnuFileItem_0"
        Me._mnuFileItem_0.Size = New System.Drawing.Size(202, 22)
        Me._mnuFileItem_0.Text = "新規作成(&N)"
        '
        '_mnuFileItem_1
        '
        Me.mnuFileItem.SetIndex(Me._mnuFileItem_1, CType(1, Short))
        Me._mnuFileItem_1.Name = "_mnuFileItem_1"
        Me._mnuFileItem_1.Size = New System.Drawing.Size(202, 22)
        Me._mnuFileItem_1.Text = "開く(&O)..."
        '
        '_mnuFileItem_2
        '
        Me.mnuFileItem.SetIndex(Me._mnuFileItem_2, CType(2, Short))
        Me._mnuFileItem_2.Name = "_mnuFileItem_2"
        Me._mnuFileItem_2.Size = New System.Drawing.Size(202, 22)
        Me._mnuFileItem_2.Text = "名前を付けて保存(&A)..."
        '
        '_mnuFileItem_3
        '
        Me.mnuFileItem.SetIndex(Me._mnuFileItem_3, CType(3, Short))
        Me._mnuFileItem_3.Name = "_mnuFileItem_3"
        Me._mnuFileItem_3.Size = New System.Drawing.Size(202, 22)
        Me._mnuFileItem_3.Text = "閉じる(&C)"
        '
        '_mnuFileItem_4
        '
        Me._mnuFileItem_4.Name = "_mnuFileItem_4"
        Me._mnuFileItem_4.Size = New System.Drawing.Size(199, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(202, 22)
        Me.mnuExit.Text = "終了(&X)"
        '
        '_mnuFileArray_0
        '
        Me._mnuFileArray_0.Name = "_mnuFileArray_0"
        Me._mnuFileArray_0.Size = New System.Drawing.Size(199, 6)
        Me._mnuFileArray_0.Visible = False
        '
        'mnuJoken
        '
        Me.mnuJoken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuJokenItem_0, Me._mnuJokenItem_1, Me._mnuJokenItem_2, Me._mnuJokenItem_3})
        Me.mnuJoken.Name = "mnuJoken"
        Me.mnuJoken.Size = New System.Drawing.Size(68, 22)
        Me.mnuJoken.Text = "基本条件"
        '
        '_mnuJokenItem_0
        '
        Me.mnuJokenItem.SetIndex(Me._mnuJokenItem_0, CType(0, Short))
        Me._mnuJokenItem_0.Name = "_mnuJokenItem_0"
        Me._mnuJokenItem_0.Size = New System.Drawing.Size(136, 22)
        Me._mnuJokenItem_0.Text = "照査項目"
        '
        '_mnuJokenItem_1
        '
        Me.mnuJokenItem.SetIndex(Me._mnuJokenItem_1, CType(1, Short))
        Me._mnuJokenItem_1.Name = "_mnuJokenItem_1"
        Me._mnuJokenItem_1.Size = New System.Drawing.Size(136, 22)
        Me._mnuJokenItem_1.Text = "設計条件"
        '
        '_mnuJokenItem_2
        '
        Me.mnuJokenItem.SetIndex(Me._mnuJokenItem_2, CType(2, Short))
        Me._mnuJokenItem_2.Name = "_mnuJokenItem_2"
        Me._mnuJokenItem_2.Size = New System.Drawing.Size(136, 22)
        Me._mnuJokenItem_2.Text = "土質柱状図"
        '
        '_mnuJokenItem_3
        '
        Me.mnuJokenItem.SetIndex(Me._mnuJokenItem_3, CType(3, Short))
        Me._mnuJokenItem_3.Name = "_mnuJokenItem_3"
        Me._mnuJokenItem_3.Size = New System.Drawing.Size(136, 22)
        Me._mnuJokenItem_3.Text = "製品形状"
        '
        'mnuJoin
        '
        Me.mnuJoin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuJoinItem_0, Me._mnuJoinItem_1})
        Me.mnuJoin.Name = "mnuJoin"
        Me.mnuJoin.Size = New System.Drawing.Size(56, 22)
        Me.mnuJoin.Text = "縦締め"
        '
        '_mnuJoinItem_0
        '
        Me.mnuJoinItem.SetIndex(Me._mnuJoinItem_0, CType(0, Short))
        Me._mnuJoinItem_0.Name = "_mnuJoinItem_0"
        Me._mnuJoinItem_0.Size = New System.Drawing.Size(124, 22)
        Me._mnuJoinItem_0.Text = "縦締条件"
        '
        '_mnuJoinItem_1
        '
        Me.mnuJoinItem.SetIndex(Me._mnuJoinItem_1, CType(1, Short))
        Me._mnuJoinItem_1.Name = "_mnuJoinItem_1"
        Me._mnuJoinItem_1.Size = New System.Drawing.Size(124, 22)
        Me._mnuJoinItem_1.Text = "鋼材配置"
        '
        'mnuSyusa
        '
        Me.mnuSyusa.Name = "mnuSyusa"
        Me.mnuSyusa.Size = New System.Drawing.Size(68, 22)
        Me.mnuSyusa.Text = "特殊条件"
        '
        'mnuTiban
        '
        Me.mnuTiban.Name = "mnuTiban"
        Me.mnuTiban.Size = New System.Drawing.Size(92, 22)
        Me.mnuTiban.Text = "地盤の急変部"
        '
        'mnuCalc
        '
        Me.mnuCalc.Name = "mnuCalc"
        Me.mnuCalc.Size = New System.Drawing.Size(68, 22)
        Me.mnuCalc.Text = "計算実行"
        '
        'mnuResult
        '
        Me.mnuResult.Name = "mnuResult"
        Me.mnuResult.Size = New System.Drawing.Size(68, 22)
        Me.mnuResult.Text = "計算結果"
        '
        'mnuDefault
        '
        Me.mnuDefault.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuDefaultitem_0, Me._mnuDefaultitem_1, Me._mnuDefaultitem_2})
        Me.mnuDefault.Name = "mnuDefault"
        Me.mnuDefault.Size = New System.Drawing.Size(56, 22)
        Me.mnuDefault.Text = "既定値"
        '
        '_mnuDefaultitem_0
        '
        Me.mnuDefaultitem.SetIndex(Me._mnuDefaultitem_0, CType(0, Short))
        Me._mnuDefaultitem_0.Name = "_mnuDefaultitem_0"
        Me._mnuDefaultitem_0.Size = New System.Drawing.Size(115, 22)
        Me._mnuDefaultitem_0.Text = "ｺﾝｸﾘｰﾄ"
        '
        '_mnuDefaultitem_1
        '
        Me.mnuDefaultitem.SetIndex(Me._mnuDefaultitem_1, CType(1, Short))
        Me._mnuDefaultitem_1.Name = "_mnuDefaultitem_1"
        Me._mnuDefaultitem_1.Size = New System.Drawing.Size(115, 22)
        Me._mnuDefaultitem_1.Text = "PC鋼材"
        '
        '_mnuDefaultitem_2
        '
        Me.mnuDefaultitem.SetIndex(Me._mnuDefaultitem_2, CType(2, Short))
        Me._mnuDefaultitem_2.Name = "_mnuDefaultitem_2"
        Me._mnuDefaultitem_2.Size = New System.Drawing.Size(115, 22)
        Me._mnuDefaultitem_2.Text = "土質"
        '
        'nmuPRINT
        '
        Me.nmuPRINT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPrintitem_0, Me._mnuPrintitem_1, Me._mnuPrintitem_2, Me._mnuPrintitem_3, Me.nmuPrintHyphen, Me.mnuPrintToWord})
        Me.nmuPRINT.Name = "nmuPRINT"
        Me.nmuPRINT.Size = New System.Drawing.Size(44, 22)
        Me.nmuPRINT.Text = "印刷"
        '
        '_mnuPrintitem_0
        '
        Me.mnuPrintitem.SetIndex(Me._mnuPrintitem_0, CType(0, Short))
        Me._mnuPrintitem_0.Name = "_mnuPrintitem_0"
        Me._mnuPrintitem_0.Size = New System.Drawing.Size(160, 22)
        Me._mnuPrintitem_0.Text = "計算書ﾌﾟﾘﾝﾄｱｳﾄ"
        '
        '_mnuPrintitem_1
        '
        Me.mnuPrintitem.SetIndex(Me._mnuPrintitem_1, CType(1, Short))
        Me._mnuPrintitem_1.Name = "_mnuPrintitem_1"
        Me._mnuPrintitem_1.Size = New System.Drawing.Size(160, 22)
        Me._mnuPrintitem_1.Text = "印刷項目"
        '
        '_mnuPrintitem_2
        '
        Me.mnuPrintitem.SetIndex(Me._mnuPrintitem_2, CType(2, Short))
        Me._mnuPrintitem_2.Name = "_mnuPrintitem_2"
        Me._mnuPrintitem_2.Size = New System.Drawing.Size(160, 22)
        Me._mnuPrintitem_2.Text = "余白の設定"
        '
        '_mnuPrintitem_3
        '
        Me.mnuPrintitem.SetIndex(Me._mnuPrintitem_3, CType(3, Short))
        Me._mnuPrintitem_3.Name = "_mnuPrintitem_3"
        Me._mnuPrintitem_3.Size = New System.Drawing.Size(160, 22)
        Me._mnuPrintitem_3.Text = "印刷イメージ"
        '
        'nmuPrintHyphen
        '
        Me.nmuPrintHyphen.Name = "nmuPrintHyphen"
        Me.nmuPrintHyphen.Size = New System.Drawing.Size(157, 6)
        '
        'mnuPrintToWord
        '
        Me.mnuPrintToWord.Name = "mnuPrintToWord"
        Me.mnuPrintToWord.Size = New System.Drawing.Size(160, 22)
        Me.mnuPrintToWord.Text = "ワードに出力"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpSystemSummaryDocument, Me.mnuHelpSystemSummaryDocumentIB})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpSystemSummaryDocument
        '
        Me.mnuHelpSystemSummaryDocument.Name = "mnuHelpSystemSummaryDocument"
        Me.mnuHelpSystemSummaryDocument.Size = New System.Drawing.Size(200, 22)
        Me.mnuHelpSystemSummaryDocument.Text = "システム概要書(&S)..."
        '
        'mnuHelpSystemSummaryDocumentIB
        '
        Me.mnuHelpSystemSummaryDocumentIB.Name = "mnuHelpSystemSummaryDocumentIB"
        Me.mnuHelpSystemSummaryDocumentIB.Size = New System.Drawing.Size(200, 22)
        Me.mnuHelpSystemSummaryDocumentIB.Text = "システム概要書IB(&I)..."
        '
        'StartMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(841, 24)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(198, 139)
        Me.MaximizeBox = False
        Me.Name = "StartMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "可とうボックスカルバート耐震設計システム"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.mnuDefaultitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuFileArray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuFileItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuJoinItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuJokenItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuPrintitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
