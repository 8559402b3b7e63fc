' Stand-in for Microsoft.VisualBasic.FileSystem.ChDrive, which Mono's run-time library
' rejects for a path that starts with "/". A file system without drive letters has a single
' drive, so there is never another drive to change to.
Public Module DriveStandIn
    Public Sub ChDrive(ByVal Drive As String)
    End Sub
End Module
