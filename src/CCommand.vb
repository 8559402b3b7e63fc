Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Friend Class CCommand
        Public Function BootApplication(Optional ByRef a_lngOwnerHWnd As Integer = 0, Optional ByRef a_strFile As String = "") As Integer
                Dim returnValue As Integer
                Dim strFile As String = a_strFile.Replace("\", IO.Path.DirectorySeparatorChar)
                ' As from ShellExecute: 2 for a missing file, 31 for no associated application, 33 when started.
                returnValue = 2
                If IO.File.Exists(strFile) Then
                        Try
                                Dim psi As New ProcessStartInfo(strFile)
                                ' Mono's shell execute tries to run the file itself and stops at "Access denied", so on
                                ' Unix the desktop's opener is started with the file.
                                If Environment.OSVersion.Platform = PlatformID.Unix Then psi = New ProcessStartInfo("xdg-open", """" & strFile & """")
                                psi.UseShellExecute = True
                                Process.Start(psi)
                                returnValue = 33
                        Catch ex As System.ComponentModel.Win32Exception
                                returnValue = 31
                        End Try
                End If
                ' Values of 32 or less are kept and anything larger becomes 0, so 33 gives 0 and 5
                ' gives 5.
                returnValue = IIf(returnValue <= 32, returnValue, 0)


                BootApplication = returnValue
        End Function
        Public Sub ShowApplicationSelectDialog(Optional ByRef a_lngOwnerHWnd As Integer = 0, Optional ByRef a_strFilePath As String = "")
                Dim dlgProgram As New OpenFileDialog
                dlgProgram.Title = "ファイルを開くプログラムの選択"
                If dlgProgram.ShowDialog() = DialogResult.OK Then Process.Start(dlgProgram.FileName, """" & a_strFilePath.Replace("\", IO.Path.DirectorySeparatorChar) & """")
        End Sub
End Class
