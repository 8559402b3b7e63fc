Option Strict Off
Option Explicit On
Imports System.ComponentModel

''' <summary>
''' Progress dialog of the Word report. Once shown it runs the handed DoWork on its worker with
''' intTime as the argument and shows each progress message; 中止 asks the worker to cancel. It
''' closes with Abort (Error set) when the work raised an error, Cancel when it was cancelled,
''' and OK (Result set) otherwise.
''' </summary>
Friend Class frmprogless
	Inherits System.Windows.Forms.Form
	Public [Error] As Exception
	Public Result As Object
	Private p_intTime As Integer

	Public Sub New(ByVal strCaption As String, ByVal doWork As DoWorkEventHandler, ByVal intTime As Integer)
		MyBase.New()
		InitializeComponent()
		Me.Text = strCaption
		AddHandler bgwReport.DoWork, doWork
		p_intTime = intTime
	End Sub

	Private Sub frmprogless_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
		bgwReport.RunWorkerAsync(p_intTime)
	End Sub

	Private Sub bgwReport_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles bgwReport.ProgressChanged
		lblMessage.Text = CStr(e.UserState)
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		bgwReport.CancelAsync()
	End Sub

	Private Sub bgwReport_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwReport.RunWorkerCompleted
		If e.Error IsNot Nothing Then
			[Error] = e.Error
			Me.DialogResult = System.Windows.Forms.DialogResult.Abort
		ElseIf e.Cancelled Then
			Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Else
			Result = e.Result
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
		End If
	End Sub
End Class
