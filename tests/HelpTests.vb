Imports System.IO

Public Class HelpTests
    <Fact>
    Public Sub SystemSummaryOpensTheShippedPdfAndAMissingOneGivesTheMessage()
        Start()
        Dim log = Path.Combine(Dir, "opened.txt"), pdf = Path.Combine(Dir, "documents", "SystemSummaryDocument.pdf")
        File.Delete(log)
        ' The stub directory is put ahead of PATH so that a program found there runs in place of
        ' the system one, and it records what it was asked to open in the file named by
        ' XDG_OPEN_LOG.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(Dir, "../../../../stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim shown As New List(Of String)
        ' Every 300 ms, each open form other than StartMain is recorded by type name and closed,
        ' so a modal dialog cannot block the test.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For i = System.Windows.Forms.Application.OpenForms.Count - 1 To 0 Step -1
                                   Dim f = System.Windows.Forms.Application.OpenForms(i)
                                   If f IsNot Forms.StartMain Then shown.Add(f.GetType().Name) : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Forms.StartMain.mnuHelpSystemSummaryDocument_Click(Nothing, EventArgs.Empty)
            ' Polls up to 50 × 100 ms, five seconds, for the opener to write its log.
            For i = 1 To 50
                If File.Exists(log) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(pdf, File.ReadAllText(log).Trim())
            Assert.Empty(shown)
            ' With the PDF renamed away, the second click should raise exactly one MessageBoxForm.
            File.Move(pdf, pdf & ".x")
            Forms.StartMain.mnuHelpSystemSummaryDocument_Click(Nothing, EventArgs.Empty)
        Finally
            ' Restored even on failure, so later tests still find the shipped PDF.
            If File.Exists(pdf & ".x") Then File.Move(pdf & ".x", pdf)
            t.Dispose()
        End Try
        Assert.Equal({"MessageBoxForm"}, shown)
    End Sub
End Class
