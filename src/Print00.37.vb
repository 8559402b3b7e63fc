' Number-to-text helpers for printing. They scale and round a Double to Y decimals or Y
' significant digits, split a value into a mantissa and a power-of-ten exponent, and format a
' value as a fixed-width string. DataF_10 returns the mantissa as text and passes the exponent
' back through its ByRef Length argument. Data10_Str or Data10_Str2 can then print that exponent
' as "×10" followed by a smaller-font exponent. The DataFMT family shares one procedure: round
' with Fix0, Fix5 or Fix9 as chosen by F, convert with Str, pad with spaces, place the decimal
' point Y characters from the right, and keep the rightmost Z characters.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Partial Module Print00

    '   Fix0    =  数値＊１０＾Ｙの整数化
    '   Fix5    =  数値＊１０＾Ｙの５捨６入
    '   Fix9    =  数値＊１０＾Ｙの切り上げ
    '   DataFcvt = 数値を小数点以下Ｙケタで丸める
    '   Data10_Str = ×10^eo を先に出力,文字列(数字）　横並び出力
    '   Data10_Str2 = ×10^eo を先に出力,文字列(数字）　横並び出力
    '   DataF_10     "x10" & "n"の文字列取得関数

    '   DataFMT =  数字列を指定フォーマットに置き換える (小数点がある）
    '   DataFMTH = 半角文字列
    '   DataFMTV = 縦並び
    '   DataFMTVH = 縦+半角
    '   Round_R = 四捨五入(有効桁数指定)

    '   ******************************************************************
    '           (F  =  0:切り捨て
    '           (      5:四捨五入
    '           (      9:切り上げ
    Public Function DataFcvt(ByRef X As Double,
                             ByRef Y As Short,
                             ByRef F As Short) As Double

        ' Errors are skipped, and an F other than 0, 5 or 9 assigns nothing, so the result stays
        ' 0.
        On Error Resume Next

        If F = 0 Then
            ' Rounding is done on the magnitude and the sign is restored below, so negatives round
            ' symmetrically about zero: X = -1.25, Y = 1, F = 5 gives 12.5 + 0.5 = 13, so 1.3, so
            ' -1.3.
            DataFcvt = Fix(Math.Abs(X * 10 ^ Y)) / 10 ^ Y
        ElseIf F = 5 Then
            DataFcvt = Fix((Math.Abs(X * 10 ^ Y) + 0.5)) / 10 ^ Y
        ElseIf F = 9 Then
            ' Adding 0.9 rounds up only a scaled fraction of at least 0.1: X = 1.2005, Y = 2 gives
            ' 120.05 + 0.9 = 120.95, which truncates back to 1.2.
            DataFcvt = Fix(Math.Abs(X * 10 ^ Y) + 0.9) / 10 ^ Y
        End If

        If Math.Sign(X) = -1 Then
            DataFcvt = DataFcvt * -1
        End If

    End Function


    ''' <summary>
    ''' X is the print position; it is advanced by one for the exponent and handed back to the
    ''' caller, and an exponent of 1 prints as plain "×10".
    ''' </summary>
    Public Sub Data10_Str(ByRef imgprt As String, ByRef [Length] As Short, ByRef X As Double)
        Lprint(imgprt, "×10", drwFont12, X)
        If [Length] <> 1 Then
            X = X + 1
            Lprint(imgprt, Trim(Str([Length])), drwFont9, X)
        End If
    End Sub
    ''' <summary>
    ''' X is incremented only for the caller's benefit; neither Lprint2 call receives it.
    ''' </summary>
    Public Sub Data10_Str2(ByRef imgprt As String, ByRef msg As String, ByRef [Length] As Short, ByRef X As Double)
        Lprint2(imgprt, msg, "×10", drwFont12, drwFont12)
        If [Length] <> 1 Then
            X = X + 1
            Lprint2(imgprt, "×10", Trim(Str([Length])), drwFont12, drwFont9)
        End If
    End Sub

    Public Function DataF_10(ByRef X As Double, ByRef [Length] As Short) As String
        Dim xVal As Double

        ' Length is an output: the exponent that pairs with the returned mantissa text.
        [Length] = 0
        If X < 1 And X > -1 Then
            [Length] = 1
            Do
                ' For |X| < 1 the exponent grows until the first nonzero digit reaches the units
                ' place: 0.0045 gives mantissa 4.5 and Length -3.
                If Fix(Math.Abs(X * 10 ^ Length)) > 0 Then
                    Exit Do
                Else
                    Length += 1
                End If
                ' The cap ends the loop for X = 0, which returns "0" with Length -101.
                If [Length] > 100 Then Exit Do
            Loop
            xVal = X * 10 ^ [Length]
            [Length] = [Length] * -1
        Else
            [Length] = 1
            Do
                ' For 12345 the quotients are 1234, 123, 12 and then 1, so the mantissa is 1.2345
                ' and Length is 4. Values from 1 to 9 pass at once and give, for example, "0.5"
                ' with Length 1.
                If Fix(Math.Abs(X / 10 ^ Length)) < 10 Then
                    Exit Do
                Else
                    Length += 1
                End If
                If [Length] > 100 Then Exit Do
            Loop
            xVal = X / 10 ^ [Length]
        End If
        ' CStr formats the mantissa using the current culture.
        DataF_10 = CStr(xVal)

    End Function



    '名      称  ：  DataFMT Ｘ変換
    '機      能  ：  数字列を指定フォーマットに置き換える (小数点がある）
    '戻  り 値  ：  Ｘ　・・・　数字列

    '---------------------< DataFMT変更来歴 >----------------------------------------
    '03.06 DataFMTV,DataFMTH追加
    '03.06 出力文字列から先頭スペースを削除する
    '-------------------------------------------------------------------------------
    Public Function DataFMT(ByRef X As Double, ByRef Y As Short, ByRef Z As Short, ByRef F As Short) As String
        ' An F other than 0, 5 or 9 leaves bMoji empty, so Left gets a negative length and the
        ' handler returns X unformatted.
        On Error GoTo L0
        Dim bsta As Short
        Dim bMojiretsu2 As String
        Dim bMoji As String
        Dim bKotei As String
        Dim bID As Short
        Dim bVal As String
        Dim txt, bX As String

        bMoji = ""
        bsta = 0

        If F = 0 Then
            ' Str gives non-negative numbers a leading space and negatives a "-". The 20-space pad
            ' means slicing Y characters from the right still finds padding for small values.
            bMoji = "                    " & Str(Fix0(X, Y) * 10 ^ Y)
        ElseIf F = 5 Then
            bMoji = "                    " & Str(Fix5(X, Y) * 10 ^ Y)
        ElseIf F = 9 Then
            bMoji = "                    " & Str(Fix9(X, Y) * 10 ^ Y)
        End If
        ' With no decimals, the rightmost Z characters are the field; both branches are identical.
        If Y = 0 Then

            If Z < 4 Then
                bMojiretsu2 = VB.Right(bMoji, Z) '末尾から、指定した数の文字列を返す.
            Else
                bMojiretsu2 = VB.Right(bMoji, Z)
            End If
        Else
            ' The character just before the last Y shows whether integer digits exist. 5 with Y =
            ' 2 has only padding there, so the integer part becomes "0" and the result is "0.05".
            If VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = " " Then
                txt = VB.Left(bMoji, Len(bMoji) - Y - 1) & "0"
            ElseIf VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = "-" Then
                txt = VB.Left(bMoji, Len(bMoji) - Y) & "0"
            Else
                txt = VB.Left(bMoji, Len(bMoji) - Y)
            End If
            bKotei = ""
            bMoji = VB.Right(bMoji, Y) '末尾からY個の文字列を返す  小数点以下部分

            For bID = 1 To Y
                bVal = VB.Mid(bMoji, bID, 1) '文字列のbID文字目を返す
                ' Padding inside the decimal part becomes leading zeros. A "-" there means the
                ' sign fell among the decimals, as with -5 and Y = 2.
                If bVal = " " Then bVal = "0"
                If bVal = "-" Then
                    bVal = "0"
                    bsta = 1
                End If
                bKotei = bKotei & bVal
            Next

            If bsta = 0 Then
                ' 12345 with Y = 2 gives "123.45". If the text is longer than Z, Right drops
                ' characters from the left.
                bMojiretsu2 = VB.Right(txt & "." & bKotei, Z)
            Else
                ' This removes the integer "0" and one pad character and rebuilds the number as
                ' "-0.", so -5 gives "-0.05".
                txt = VB.Left(txt, Len(txt) - 2)
                bX = txt & "-0." & bKotei
                bMojiretsu2 = VB.Right(bX, Z)
            End If
        End If
        ' Trimming drops the padding, so this result has no fixed width.
        DataFMT = Trim(bMojiretsu2)

        Exit Function
L0:
        DataFMT = CStr(X)
    End Function

    '------------------------------------------------------------------------
    '　半角文字列 3,000,000 →     3000000
    '------------------------------------------------------------------------
    Public Function DataFMTH(ByRef X As Double, ByRef Y As Short, ByRef Z As Short, ByRef F As Short) As String
        ' Follows the same steps as DataFMT but without the Trim, so the text stays right-aligned
        ' in Z characters. It has no error handler, so an F other than 0, 5 or 9 with Y > 0 makes
        ' Left raise to the caller.
        Dim bsta As Short
        Dim bMoji As String
        Dim bKotei As String
        Dim bID As Short
        Dim bVal As String
        Dim txt, bX As String

        bMoji = ""
        bsta = 0

        If F = 0 Then
            bMoji = "                    " & Str(Fix0(X, Y) * 10 ^ Y)
        ElseIf F = 5 Then
            bMoji = "                    " & Str(Fix5(X, Y) * 10 ^ Y)
        ElseIf F = 9 Then
            bMoji = "                    " & Str(Fix9(X, Y) * 10 ^ Y)
        End If

        If Y = 0 Then
            If Z < 4 Then
                DataFMTH = VB.Right(bMoji, Z)
            Else
                DataFMTH = VB.Right(bMoji, Z)
            End If
        Else
            If VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = " " Then
                txt = VB.Left(bMoji, Len(bMoji) - Y - 1) & "0"
            ElseIf VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = "-" Then
                txt = VB.Left(bMoji, Len(bMoji) - Y) & "0"
            Else
                txt = VB.Left(bMoji, Len(bMoji) - Y)
            End If
            bKotei = ""
            bMoji = VB.Right(bMoji, Y)

            For bID = 1 To Y
                bVal = VB.Mid(bMoji, bID, 1)
                If bVal = " " Then bVal = "0"
                If bVal = "-" Then
                    bVal = "0"
                    bsta = 1
                End If
                bKotei = bKotei & bVal
            Next

            If bsta = 0 Then
                DataFMTH = VB.Right(txt & "." & bKotei, Z)
            Else
                txt = VB.Left(txt, Len(txt) - 2)
                bX = txt & "-0." & bKotei
                DataFMTH = VB.Right(bX, Z)
            End If
        End If

    End Function

    '名      称  ：  Round_RX変換(有効桁数指定)
    '機      能  ：  数字列を指定桁で四捨五入
    '
    Public Function Round_R(ByRef X As Double, ByRef Y As Integer, ByRef Z As Integer) As Double
        ' Rounds X to Y significant digits. Z selects the mode: 1 truncates, 5 rounds half up, 9
        ' rounds away from zero. Any other Z returns 0.
        Dim bolusu As Integer, r_x As Double
        Dim x_a As Double, x_b As Double, Kabs As Double, signn As Double
        Dim x_s As Double

        x_s = Math.Abs(X)
        signn = Math.Sign(X)
        ' bolusu is the position of the leading digit: 1234.5 gives log 3.09, so 3 + 1 = 4; 0.0123
        ' gives log -1.91, which truncates to -1.
        bolusu = Fix(CSng(Math.Log(x_s) / Math.Log(10)))

        If CSng(Math.Log(x_s) / Math.Log(10)) >= 0 Then
            bolusu = bolusu + 1
        End If

        ' With Y = 3, 1234.5 scales to 123.45, and its integer part 123 holds the kept digits.
        x_a = x_s * 10 ^ (Y - bolusu)
        x_b = Fix(x_a)

        Select Case Z
            Case 1
                Kabs = x_b
            Case 5
                ' Doubling the fraction and truncating adds 1 only when the fraction is at least
                ' 0.5.
                Kabs = x_b + Fix((x_a - x_b) * 2)
            Case 9
                ' Sign adds 1 for any nonzero fraction: 123.45 becomes 124, which gives 1240.
                Kabs = x_b + Math.Sign(x_a - x_b)
        End Select

        ' The unscaling uses the same power: 0.0123 with Y = 2 gives 12 / 10^3 = 0.012.
        r_x = (signn * Kabs) / (10 ^ (Y - bolusu))
        Round_R = r_x

    End Function

    '名      称  ：  DataFMTV X変換
    '機      能  ：  数字列を指定フォーマットにおき変える(小数点がある） 縦置き 空白有り
    '戻  り 値  ：  Ｘ　・・・　数字列

    '---------------------< DataFMTV変更来歴 >----------------------------------------
    '03.06 出力文字列から先頭スペースを削除する
    '-------------------------------------------------------------------------------
    Public Function DataFMTVH(ByRef X As Double, ByRef Y As Short, ByRef Z As Short, ByRef F As Short) As String
        Dim bsta As Short
        Dim bMojiretsu2 As String
        Dim bMoji As String
        Dim bKotei As String
        Dim bID As Short
        Dim bVal As String
        Dim txt, bX As String
        Dim sign As String
        Dim magn As Double
        Dim suu As Short
        bMoji = ""
        bsta = 0

        If F = 0 Then
            magn = Fix0(X, Y) * 10 ^ Y
            bMoji = Str(Fix0(X, Y) * 10 ^ Y)
        ElseIf F = 5 Then
            magn = Fix5(X, Y) * 10 ^ Y
            bMoji = Str(Fix5(X, Y) * 10 ^ Y)
        ElseIf F = 9 Then
            magn = Fix9(X, Y) * 10 ^ Y
            bMoji = Str(Fix9(X, Y) * 10 ^ Y)
        End If
        ' suu counts the digits plus Str's leading-space slot. In bMoji that slot holds "-" for
        ' negatives, so the slices below fit both signs.
        suu = Len(Str(Math.Abs(magn)))
        ' Despite its name, sign is 25 spaces of padding.
        sign = "                         "

        If Y = 0 Then
            '1234567890123456789012345678901234567890
            '            -1234567890

            If suu < 5 Then
                bMoji = sign & bMoji

                bMojiretsu2 = VB.Right(bMoji, Z)
                DataFMTVH = bMojiretsu2

            ElseIf suu < 8 Then
                ' 12345 gives " 12,345" and -12345 gives "-12,345"; txt is suu + 1 long.
                txt = VB.Left(bMoji, suu - 3) & "," & VB.Right(bMoji, 3)
                If Len(txt) < Z Then
                    txt = VB.Right(sign, Z - suu - 1) & VB.Left(txt, suu + 1)
                ElseIf Len(txt) > Z Then
                    txt = VB.Right(txt, Z)
                End If
                DataFMTVH = txt

            ElseIf suu < 11 Then
                ' 1234567 gives " 1,234,567".
                txt = VB.Left(bMoji, suu - 6) & "," & VB.Right(VB.Left(bMoji, suu - 3), 3) & "," & VB.Right(bMoji, 3)
                If Len(txt) < Z Then
                    txt = VB.Right(sign, Z - Len(txt)) & txt
                ElseIf Len(txt) > Z Then

                    txt = VB.Right(txt, Z)
                End If
                DataFMTVH = txt
            Else

                ' Only three separators are inserted, so with 13 or more digits the extra digits
                ' stay in the leading group.
                txt = VB.Left(bMoji, suu - 9) & "," & VB.Right(VB.Left(bMoji, suu - 6), 3) & "," & VB.Right(VB.Left(bMoji, suu - 3), 3) & "," & VB.Right(bMoji, 3)

                If Len(txt) < Z Then
                    txt = VB.Right(sign, Z - Len(txt)) & txt
                ElseIf Len(txt) > Z Then
                    txt = VB.Right(txt, Z)
                End If
                DataFMTVH = txt
            End If
        Else

            ' With decimals there are no separators; the steps match DataFMT, with a 25-space pad
            ' and no trim.
            bMoji = sign & bMoji

            If VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = " " Then
                txt = VB.Left(bMoji, Len(bMoji) - Y - 1) & "0"
            ElseIf VB.Right(VB.Left(bMoji, Len(bMoji) - Y), 1) = "-" Then
                txt = VB.Left(bMoji, Len(bMoji) - Y) & "0"
            Else
                txt = VB.Left(bMoji, Len(bMoji) - Y)
            End If
            bKotei = ""
            bMoji = VB.Right(bMoji, Y)

            For bID = 1 To Y
                bVal = VB.Mid(bMoji, bID, 1)
                If bVal = " " Then bVal = "0"
                If bVal = "-" Then
                    bVal = "0"
                    bsta = 1
                End If
                bKotei = bKotei & bVal
            Next

            If bsta = 0 Then
                DataFMTVH = VB.Right(txt & "." & bKotei, Z)
            Else
                txt = VB.Left(txt, Len(txt) - 2)
                bX = txt & "-0." & bKotei
                DataFMTVH = VB.Right(bX, Z)
            End If

        End If

    End Function

    Public Function DataFMTV(ByRef X As Double, ByRef Y As Short, ByRef Z As Short, ByRef F As Short) As String
        ' LTrim removes only the left padding, so DataFMTVH's commas are kept.
        DataFMTV = LTrim(DataFMTVH(X, Y, Z, F))

    End Function

End Module
