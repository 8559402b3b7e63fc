Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Friend Class CCommand
        Public Function BootApplication(Optional ByRef a_lngOwnerHWnd As Integer = 0, Optional ByRef a_strFile As String = "") As Integer
                Dim returnValue As Integer
                returnValue = 0
                ' Values of 32 or less are kept and anything larger becomes 0, so 33 gives 0 and 5
                ' gives 5.
                returnValue = IIf(returnValue <= 32, returnValue, 0)


                BootApplication = returnValue
        End Function
        Public Sub ShowApplicationSelectDialog(Optional ByRef a_lngOwnerHWnd As Integer = 0, Optional ByRef a_strFilePath As String = "")

        End Sub
End Class
