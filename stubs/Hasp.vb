' Stand-in for the hardware lock's libraries (Aladdin.HASP and AKSHASP). No lock is attached
' to these machines, so Login always refuses and every file read fails: the program's lock
' check (mdlHasp.Hasp_Check) returns -1 and the program ends at its lock message.
Namespace Aladdin.HASP

    Public Class HaspFeature
    End Class

    Public Class Hasp
        Public Sub New(ByVal feature As HaspFeature)
        End Sub

        ''' <summary>Always the non-zero status of "no lock found".</summary>
        Public Function Login(ByVal vendorCode As String) As Integer
            Return 7
        End Function

        Public Function Logout() As Integer
            Return 7
        End Function
    End Class

End Namespace

Namespace AKSHASP

    Public Class HaspApplication
    End Class

    Public Class Hasp
        Public Function GetFile(ByVal fileId As Integer) As HaspFile
            Return New HaspFile()
        End Function
    End Class

    Public Class HaspFile
        Public FilePos As Integer

        Public ReadOnly Property IsLoggedIn As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property FileSize As HaspData
            Get
                Return New HaspData()
            End Get
        End Property

        Public Function ReadChar() As HaspData
            Return New HaspData()
        End Function

        Public Function TypeSize(ByVal type As Integer) As Integer
            Return 1
        End Function
    End Class

    ''' <summary>The result of a read: always the failed status.</summary>
    Public Class HaspData
        Public ReadOnly Value As Integer = 0
        Public ReadOnly Status As Integer = 7
        Public ReadOnly [Byte] As Byte = 0
    End Class

End Namespace
