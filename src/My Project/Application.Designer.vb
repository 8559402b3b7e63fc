Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.可とう拡販用.StartMain
        End Sub
    End Class
End Namespace
