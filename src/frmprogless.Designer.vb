<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmprogless
#Region "Windows フォーム デザイナで生成されたコード "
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
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents bgwReport As System.ComponentModel.BackgroundWorker
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblMessage = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.bgwReport = New System.ComponentModel.BackgroundWorker
		Me.SuspendLayout()
		'
		'lblMessage
		'
		Me.lblMessage.Location = New System.Drawing.Point(12, 20)
		Me.lblMessage.Name = "lblMessage"
		Me.lblMessage.Size = New System.Drawing.Size(456, 40)
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(196, 72)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(88, 28)
		Me.cmdCancel.Text = "中止"
		'
		'bgwReport
		'
		Me.bgwReport.WorkerReportsProgress = True
		Me.bgwReport.WorkerSupportsCancellation = True
		'
		'frmprogless
		'
		Me.ClientSize = New System.Drawing.Size(480, 112)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblMessage)
		Me.Controls.Add(Me.cmdCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmprogless"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
