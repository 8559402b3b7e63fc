' Fills report bookmarks with the seismic check results. For level 1 it reads entry 0 of
' Jisin_Renamed and of the Zai arrays, and it repeats the same sequence from entry 1 only when
' LevelFlag is 2. Each check writes three bookmarks: a computed value, the value it is compared
' with, and an OK/NG verdict. The suffixes run 01–03 for level 1 and 04–06 for level 2.
' Jisin_Renamed and Zai must already hold results before PrintReport10 runs, because it only
' formats and writes them.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module basPrintPC
    '==============================================================================
    ' 　印刷 地震計算(耐震性能２段)  印刷名 S1001_R_Rikan01,02
    ' 　※PrintReportプロシージャ内で作成される変数の名称とあわせること
    '==============================================================================
    Private Sub PrintReport10(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' strData is a scratch buffer that is overwritten before each bookmark write, so every
        ' assignment must come right before its SetTextToBookmark call.
        Dim strData As String

        'ベースプレート  ---STA 2013/02/28	"《01.地震時》レベル１　２　地震時強度照査結果出力制御モデル"
        strData = IIf(Jisin_Renamed(0).N_out = 0, ("離間しない"), ("離間する"))
        ' An N_out of 0 prints 離間しない and any other value prints 離間する. The verdicts below follow
        ' the same rule of zero against nonzero.
        SetTextToBookmark("S1001_R_Rikan01", strData)
        'ベースプレート  ---STA 2013/02/28	"《01.地震時》レベル１　２　地震時強度照査結果出力制御モデル"

        'Tn
        strData = FormatNumber(Jisin_Renamed(0).Tn, "#,##0.000")
        ' Tn is printed with thousands grouping and three decimals.
        SetTextToBookmark("S1001_R_Tn01", strData)
        'Pa
        strData = FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000")
        ' The same Pa value is written again beside Tbh and Tbv, so all three checks show one
        ' shared comparison value.
        SetTextToBookmark("S1001_R_Tn02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).PC_Out = 0, "OK", "NG")
        ' A verdict is "OK" only when its flag is exactly 0, and any other value, negative
        ' included, prints "NG".
        SetTextToBookmark("S1001_R_Tn03", strData)

        'W 
        strData = FormatNumber((Jisin_Renamed(0).W * 1000), "#,##0.000")
        ' W is scaled by 1000 before formatting. For example, W = 0.0123 becomes 12.3 and prints
        ' as 12.300, while Wa next to it is printed without scaling.
        SetTextToBookmark("S1001_R_W01", strData)
        'Wa
        strData = FormatNumber(Zai.Wa(0), "#,##0")
        ' Wa is taken from index 0 of Zai.Wa for level 1, and the "#,##0" pattern shows it as a
        ' whole number.
        SetTextToBookmark("S1001_R_W02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).W_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_W03", strData)

        'Tbh
        strData = FormatNumber(Jisin_Renamed(0).Tbh, "#,##0.000")
        ' Tbh follows the same three-decimal format as Tn.
        SetTextToBookmark("S1001_R_Tbh01", strData)
        'Pa
        strData = FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000")
        SetTextToBookmark("S1001_R_Tbh02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).PCh_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_Tbh03", strData)

        'Wbh
        strData = FormatNumber((Jisin_Renamed(0).Wbh * 1000), "#,##0.000")
        ' Wbh gets the same ×1000 scaling as W.
        SetTextToBookmark("S1001_R_Wbh01", strData)
        'Wa
        strData = FormatNumber(Zai.Wa(0), "#,##0")
        ' The same Zai.Wa(0) is written for W, Wbh and Wbv.
        SetTextToBookmark("S1001_R_Wbh02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).Wh_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_Wbh03", strData)

        'Tbv
        strData = FormatNumber(Jisin_Renamed(0).Tbv, "#,##0.000")
        ' Tbv mirrors Tbh and is printed against the same Pa.
        SetTextToBookmark("S1001_R_Tbv01", strData)
        'Pa
        strData = FormatNumber(Jisin_Renamed(0).Pa, "#,##0.000")
        SetTextToBookmark("S1001_R_Tbv02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).PCv_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_Tbv03", strData)

        'Wbv
        strData = FormatNumber((Jisin_Renamed(0).Wbv * 1000), "#,##0.000")
        ' Wbv is scaled by 1000, like W and Wbh.
        SetTextToBookmark("S1001_R_Wbv01", strData)
        'Wa
        strData = FormatNumber(Zai.Wa(0), "#,##0")
        SetTextToBookmark("S1001_R_Wbv02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).Wv_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_Wbv03", strData)

        'U
        strData = FormatNumber((Jisin_Renamed(0).U * 1000), "#,##0.0")
        ' U is scaled by 1000 but keeps only one decimal. For example, 0.00456 becomes 4.56 and
        ' prints as 4.6.
        SetTextToBookmark("S1001_R_U01", strData)
        'Ua
        strData = FormatNumber(Zai.Ua(0), "#,##0")
        ' Ua comes from index 0 of Zai.Ua and is printed as an integer.
        SetTextToBookmark("S1001_R_U02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).U_Out = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_U03", strData)

        'θh
        'T
        strData = FormatNumber(Jisin_Renamed(0).T(0), "#,##0.00000")
        ' Both θ checks share the T, T_a and UT_Out arrays: θh uses index 0 and θv uses index 1.
        ' Five decimals keep very small values from rounding to zero.
        SetTextToBookmark("S1001_R_θh01", strData)
        'Ta
        strData = FormatNumber(Jisin_Renamed(0).T_a(0), "#,##0.00000")
        SetTextToBookmark("S1001_R_θh02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).UT_Out(0) = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_θh03", strData)

        'θv
        'T
        strData = FormatNumber(Jisin_Renamed(0).T(1), "#,##0.00000")
        ' Index 1 of T, T_a and UT_Out gives the θv check.
        SetTextToBookmark("S1001_R_θv01", strData)
        'Ta
        strData = FormatNumber(Jisin_Renamed(0).T_a(1), "#,##0.00000")
        SetTextToBookmark("S1001_R_θv02", strData)
        '判定 
        strData = IIf(Jisin_Renamed(0).UT_Out(1) = 0, "OK", "NG")
        SetTextToBookmark("S1001_R_θv03", strData)

        ' The level-2 block runs only when LevelFlag equals exactly 2. Otherwise the Rikan02
        ' bookmark and every bookmark ending 04–06 are never written.
        If (LevelFlag = 2) Then

            'ベースプレート
            strData = IIf(Jisin_Renamed(1).N_out = 0, ("離間しない"), ("離間する"))
            ' Level 2 repeats the level-1 sequence with Jisin_Renamed(1), and its bookmark
            ' suffixes are shifted by three.
            SetTextToBookmark("S1001_R_Rikan02", strData)

            'Tn
            strData = FormatNumber(Jisin_Renamed(1).Tn, "#,##0.000")
            SetTextToBookmark("S1001_R_Tn04", strData)
            'Pa
            strData = FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000")
            SetTextToBookmark("S1001_R_Tn05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).PC_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_Tn06", strData)

            'W 
            strData = FormatNumber((Jisin_Renamed(1).W * 1000), "#,##0.000")
            SetTextToBookmark("S1001_R_W04", strData)
            'Wa
            strData = FormatNumber(Zai.Wa(1), "#,##0")
            ' The level-2 comparison values come from index 1 of Zai.Wa and Zai.Ua.
            SetTextToBookmark("S1001_R_W05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).W_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_W06", strData)

            'Tbh
            strData = FormatNumber(Jisin_Renamed(1).Tbh, "#,##0.000")
            SetTextToBookmark("S1001_R_Tbh04", strData)
            'Pa
            strData = FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000")
            SetTextToBookmark("S1001_R_Tbh05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).PCh_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_Tbh06", strData)

            'Wbh
            strData = FormatNumber((Jisin_Renamed(1).Wbh * 1000), "#,##0.000")
            ' The same ×1000 scaling applies here as in level 1.
            SetTextToBookmark("S1001_R_Wbh04", strData)
            'Wa
            strData = FormatNumber(Zai.Wa(1), "#,##0")
            SetTextToBookmark("S1001_R_Wbh05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).Wh_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_Wbh06", strData)

            'Tbv
            strData = FormatNumber(Jisin_Renamed(1).Tbv, "#,##0.000")
            SetTextToBookmark("S1001_R_Tbv04", strData)
            'Pa
            strData = FormatNumber(Jisin_Renamed(1).Pa, "#,##0.000")
            SetTextToBookmark("S1001_R_Tbv05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).PCv_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_Tbv06", strData)

            'Wbv
            strData = FormatNumber((Jisin_Renamed(1).Wbv * 1000), "#,##0.000")
            SetTextToBookmark("S1001_R_Wbv04", strData)
            'Wa
            strData = FormatNumber(Zai.Wa(1), "#,##0")
            SetTextToBookmark("S1001_R_Wbv05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).Wv_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_Wbv06", strData)

            'U
            strData = FormatNumber((Jisin_Renamed(1).U * 1000), "#,##0.0")
            SetTextToBookmark("S1001_R_U04", strData)
            'Ua
            strData = FormatNumber(Zai.Ua(1), "#,##0")
            ' Zai.Ua(1) is the level-2 counterpart of Zai.Ua(0).
            SetTextToBookmark("S1001_R_U05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).U_Out = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_U06", strData)

            'θh
            'T
            strData = FormatNumber(Jisin_Renamed(1).T(0), "#,##0.00000")
            ' Within entry 1, index 0 of T again gives θh and index 1 gives θv.
            SetTextToBookmark("S1001_R_θh04", strData)
            'Ta
            strData = FormatNumber(Jisin_Renamed(1).T_a(0), "#,##0.00000")
            SetTextToBookmark("S1001_R_θh05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).UT_Out(0) = 0, "OK", "NG")
            SetTextToBookmark("S1001_R_θh06", strData)

            'θv
            'T
            strData = FormatNumber(Jisin_Renamed(1).T(1), "#,##0.00000")
            SetTextToBookmark("S1001_R_θv04", strData)
            'Ta
            strData = FormatNumber(Jisin_Renamed(1).T_a(1), "#,##0.00000")
            SetTextToBookmark("S1001_R_θv05", strData)
            '判定 
            strData = IIf(Jisin_Renamed(1).UT_Out(1) = 0, "OK", "NG")
            ' This is the last write, and the routine sets no status of its own once it finishes.
            SetTextToBookmark("S1001_R_θv06", strData)

        End If

    End Sub

End Module
