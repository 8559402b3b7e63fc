' Checks that a hardware lock key is attached by logging in and then out through the Aladdin HASP
' API, and reads a short code from the key to match against the latest lab-file version.
' Hasp_Check calls Hasp_LogIn and then Hasp_LogOut, and turns their failures into status codes.
' Hasp_CodeCheck works on an AKSHASP Hasp object that the caller supplies. Option Compare Text
' makes string equality here ignore case, and that includes the version-code match.
Option Compare Text
Module mdlHasp
    Public Const DataCode As String = "VER1" '最新（最後）のラボファイルバージョン
    ''' <summary>
    ''' Sets how many characters Hasp_CodeCheck reads from the key, which is the length of DataCode.
    ''' </summary>
    Public Const MaxCode As Short = 4
    '----------------------Sentinel暗号-----------------------
    Public haspApp As AKSHASP.HaspApplication
    Public options As Integer
    Public textHistory As TextBox
    Public Const D_HASPMSG As String = "ハードウェアロックがパソコンに" & vbCrLf & "接続されていませんので実行できません"
    Public Const D_HASPMSG2 As String = "成功" & vbCrLf & "接続されています。"
    Public Const booHASPModeHL As Boolean = True

    ''' <summary>
    ''' Resets the shared module state and creates haspApp through late-bound COM, so it must run
    ''' before any code uses haspApp.
    ''' </summary>
    Public Sub Class_Initialize_Renamed()
        options = 0
        textHistory = Nothing
        haspApp = CreateObject("AKSHASP.HaspApplication", "")
    End Sub
    '*****************************************************************************
    '機能：ハードウェアロックの接続チェック
    '*****************************************************************************
    Public Function Hasp_Check() As Short

        Dim iRet As Short

        ' Starts as 0, meaning connected, and is changed only on a failure path.
        Hasp_Check = 0

        ' LogIn
        iRet = Hasp_LogIn()
        ' When login fails, logout is still called, its result is ignored, and -1 is returned.
        If iRet <> 0 Then
            Hasp_LogOut()
            ' ステータス設定
            Hasp_Check = -1
            Exit Function
        End If

        ' LogOut
        iRet = Hasp_LogOut()
        ' -3 means login succeeded but logout failed.
        If iRet <> 0 Then

            ' ステータス設定
            Hasp_Check = -3
            Exit Function
        End If

    End Function
    '*****************************************************************************
    '機能：ログイン処理
    '*****************************************************************************
    Public Function Hasp_LogIn() As Short

        ' Any runtime error, including one from building or logging into the key object, leads to
        ' -1.
        On Error GoTo errLogIn


        Dim feature As Aladdin.HASP.HaspFeature
        Dim haspKey As Aladdin.HASP.Hasp
        Dim status As Integer
        Dim vendorCode As String
        vendorCode = "YOUR_VENDOR_CODE"

        haspKey = New Aladdin.HASP.Hasp(feature)

        status = haspKey.Login(vendorCode)
        If 0 = status Then
            Hasp_LogIn = 0
        Else
            Hasp_LogIn = -1
        End If
        Exit Function
errLogIn:
        Hasp_LogIn = -1
    End Function
    '*****************************************************************************
    '機能：検証コードチェック
    '*****************************************************************************
    '(引数Ｉ／Ｏ) hasp As Hasp - Haspオブジェクト
    '(引数Ｉ／Ｏ) strGetCode As String - 検証コード
    '(戻り値)   Short   0:正常, Else:異常
    '*****************************************************************************
    Public Function Hasp_CodeCheck(ByRef hasp As AKSHASP.Hasp, ByRef strGetCode As String) As Short

        On Error GoTo errCodeCheck

        Dim pbytBuffer() As Byte
        Dim hFile As AKSHASP.HaspFile
        Dim iPos As Short
        Dim lngLen As Integer
        Dim hData As AKSHASP.HaspData
        Dim strTempCode As String = ""

        hFile = hasp.GetFile(65520)
        If Not hFile.IsLoggedIn Then
            Exit Function
        End If
        hData = hFile.FileSize

        lngLen = MaxCode
        ' Byte(lngLen) gives MaxCode + 1 = 5 elements, so the loop below runs for indexes 0 to 3,
        ' which is four reads.
        pbytBuffer = New Byte(lngLen) {}

        For iPos = 0 To UBound(pbytBuffer) - 1

            hData = hFile.ReadChar

            ' The character is appended before the status check, so a failed read still adds one
            ' character before the loop ends.
            strTempCode = strTempCode + Chr(hData.Value)

            If hData.Status <> 0 Then
                Exit For
            End If
            hFile.FilePos = hFile.FilePos + hFile.TypeSize(17)

            pbytBuffer(iPos) = hData.Byte

        Next

        ' The match ignores case. strGetCode is filled only on a match, and any other result
        ' returns -2.
        If DataCode = strTempCode Then
            Hasp_CodeCheck = 0
            strGetCode = strTempCode
        Else
            Hasp_CodeCheck = -2
        End If

        Exit Function
errCodeCheck:
        Hasp_CodeCheck = -2
    End Function

    '*****************************************************************************
    '機能：ログアウト処理
    '*****************************************************************************
    Public Function Hasp_LogOut() As Short

        On Error GoTo errLogOut
        Dim feature As Aladdin.HASP.HaspFeature
        Dim haspKey As Aladdin.HASP.Hasp
        Dim status As Integer
        haspKey = New Aladdin.HASP.Hasp(feature)
        status = haspKey.Logout()
        ' The result depends only on whether an error is raised, not on the status that Logout
        ' returns. An error gives -3, which Hasp_Check passes on.
        Hasp_LogOut = 0

        Exit Function
errLogOut:
        Hasp_LogOut = -3
    End Function

End Module
