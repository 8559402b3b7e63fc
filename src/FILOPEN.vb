' Manages the program's module-wide design data: it resets the data for a new job, writes and
' reads it as a sequential text file on file number 1, reads a setting from an .ini file, and
' pre-scans a saved file. SaveWriteData and LoadOldData must keep exactly the same field order.
' Input reads values by position, and flags read early (LiquidFlag, ManFlag, RyudoFlag, TibanFlag
' and the counts) decide which later blocks exist. LoadHanteiData walks the same layout but
' discards everything except the fields it needs. INI_LOAD fills kata_hantei, which DataNew
' consults, and Option Compare Text makes string comparisons here such as that one
' case-insensitive.
Option Compare Text

Module FILOPEN
    Public Const AppName = "talsavex"
    Public LMARGIN As Short
    Public TMARGIN As Short
    Public FlgDirty As Short
    ''' <summary>Indices into Jflag, one per input screen.</summary>
    Public Enum DISPLM
        ''' <summary>
        ''' Values 0 through 4 are the five flags DataNew checks and clears; on file, e断面形状 is
        ''' stored apart from the other four, after P_Size.Kozo and its neighbours.
        ''' </summary>
        a算定条件 = 0
        b土被り = 1
        c土圧_背面土圧 = 2
        d活荷重 = 3
        e断面形状 = 4
    End Enum

    ''' <summary>
    ''' Asks for confirmation only when at least one of the five screen flags equals 1, and Cancel
    ''' leaves all data untouched. Otherwise it reinitialises the input, clears the screen, PC and
    ''' calculation flags, applies the IB structure default, refreshes the menu and opens the
    ''' condition dialog.
    ''' </summary>
    Public Sub DataNew()
        'ユーザーへの注意
        If Jflag(DISPLM.a算定条件) = 1 Or Jflag(DISPLM.b土被り) = 1 Or _
        Jflag(DISPLM.c土圧_背面土圧) = 1 Or Jflag(DISPLM.d活荷重) = 1 Or _
        Jflag(DISPLM.e断面形状) = 1 Then
            '「データを初期化します。よろしいですか？」
            If MsgBoxResult.Cancel = MsgBox("データを初期化します。よろしいですか？", _
                MsgBoxStyle.OkCancel) Then
                Exit Sub
            End If
        End If
        Cursor.Current = Cursors.WaitCursor          ' マウス カーソルをビジー アイコンにする
        Call InputDatainit()
        Dim i As Short
        ' The loops cover Jflag(0..4), matching the five DISPLM values, and both PCFlag entries.
        For i = 0 To 4
            Jflag(i) = 0
        Next i
        For i = 0 To 1
            PCFlag(i) = 0
        Next i
        Calcflag = 0
        ' When INI_LOAD stored IB (compared case-insensitively), the structure type is set to 2,
        ' the same value LoadHanteiData checks for in a saved file.
        If kata_hantei = "IB" Then P_Size.Kozo = 2
        SelectMenu()
        Cursor.Current = Cursors.Default
        ' ShowDialog is modal, so DataNew returns only after the condition dialog closes.
        joken0Dlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recomputes section forces and refreshes the menu only when Calcflag is 1; the cursor is
    ''' reset to default in both cases.
    ''' </summary>
    Public Sub FILEInput()
        If Calcflag = 1 Then
            Calculate()
            SelectMenu()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Spins until nSec seconds have passed on DateAndTime.Timer, which counts seconds since
    ''' midnight. Adding 86400 before Mod keeps the elapsed time positive across midnight: with a
    ''' start of 86399.5 and a current time of 0.5, (0.5 - 86399.5 + 86400) Mod 86400 = 1.
    ''' </summary>
    Public Sub JustWait(ByRef nSec As Short)
        Dim Start_time As Double
        Start_time = DateAndTime.Timer
        Do While (DateAndTime.Timer - Start_time + 86400) Mod 86400 < nSec
        Loop
    End Sub

    '---------------------------------------------------------------------
    '   旧データ読込み処理
    '
    '
    '---------------------------------------------------------------------
    Public Sub LoadOldData()
        ' Both i and j are Short, because in VB.NET "Dim a, b As Short" gives every listed name
        ' that type.
        Dim i, j As Short
        Dim FileVer As Double        'ver1.27,ver2.0
        Dim New_File As Boolean

        ' A first value of exactly 1 or 2 is taken as an old-format file that begins directly with
        ' LevelFlag. Any other value is a version number followed by LevelFlag. SaveWriteData
        ' writes 2.0001, so its files always take the new branch.
        Input(1, FileVer)
        If FileVer = 1 Or FileVer = 2 Then
            LevelFlag = FileVer
            New_File = False
        Else
            Input(1, LevelFlag)
            New_File = True
        End If
        Input(1, LiquidFlag)
        Input(1, Liquidlist(0))
        Input(1, Liquidlist(1))
        Input(1, KyokuFlag)
        Input(1, ManFlag)
        Input(1, KozoFlag)
        Input(1, RyudoFlag)
        Input(1, TibanFlag)
        ' Version thresholds decide which optional fields exist. A file from SaveWriteData
        ' (2.0001) passes every check here, so all optional fields are read. A new-format file
        ' marked 1.27 reads Ta and Sv but skips TugiteType and SvChack, which then take their
        ' defaults.
        If New_File = True And FileVer > 2 Then
            Input(1, TugiteType)
        Else
            TugiteType = 1              'ver1.26
        End If
        Input(1, So_cnt)

        '[ｶﾙﾊﾞｰﾄ構造データ]
        Input(1, S_data.Tiki)           '形状区分[0:外圧管　1:矩形]
        Input(1, S_data.Type_W)         '[0=W未使用,1=W使用]
        Input(1, S_data.h)              '[管径高さおよび幅]
        Input(1, S_data.hw)             '[管径の幅］
        Input(1, S_data.Vbs)            '内空寸法
        Input(1, S_data.Ip)              '管内側下端から荷重作用点
        If New_File = True And FileVer >= 1.27 Then
            Input(1, S_data.Ta)              '本管天端～舗装面
        Else
            S_data.Ta = 1.25
        End If
        If New_File = True And FileVer >= 1.2702 Then
            Input(1, S_data.SvChack)
        Else
            S_data.SvChack = 0
        End If
        If New_File = True And FileVer >= 1.27 Then
            Input(1, S_data.Sv(0))           'ﾚﾍﾞﾙ0時のSv
            Input(1, S_data.Sv(1))           'ﾚﾍﾞﾙ1時のSv
        Else                            'ver1.26用Sv判定処理
            S_data.Sv(0) = 0
            S_data.Sv(1) = 0
        End If

        '[管体データ]
        For i = 0 To So_cnt - 1
            Input(1, C_data(i).Index)        '該当管体データ個数
            Input(1, C_data(i).Skbun)
            Input(1, C_data(i).SC)           'ｺﾝｸﾘｰﾄ強度　Fck
            Input(1, C_data(i).n)            'ヤング係数比
            Input(1, C_data(i).rt1)          '管［円：内径／矩：内高レベル１］
            Input(1, C_data(i).rt2)          'レベル２
            Input(1, C_data(i).rt2_d)        'レベル２設定時最小内空高（橋梁用）
            Input(1, C_data(i).FC)           'コンクリートの容積
            Input(1, C_data(i).D_50)         '平均粒料
            Input(1, C_data(i).D_10)         '粒料Ｄ10
            Input(1, C_data(i).h)            '管体肉厚[1-13](WDAN=1)
        Next i

        '[４主鉄筋データ('85/9/19変更]
        Input(1, P_Size.Kata)            '鉄筋材質(SD**)
        Input(1, P_Size.Bi)              '鉄筋径ｱﾝｶｰ埋込長
        Input(1, P_Size.Hi)              '底版鉄筋径
        Input(1, P_Size.L)               '底版以外の鉄筋径
        Input(1, P_Size.T1)              'レベル１時対比例？
        Input(1, P_Size.T2)              'レベル２時圧縮測コンクリートかぶり
        Input(1, P_Size.T3)              'レベル１時圧縮測コンクリートかぶり
        Input(1, P_Size.T4)              'レベル２時対比例？
        Input(1, P_Size.T5)              'レベル２時引張測内型枠まで
        Input(1, P_Size.C)               '継手位置管体下端から
        Input(1, P_Size.H1)              '吊孔位置底版
        Input(1, P_Size.Bi1)             '内型枠
        Input(1, P_Size.Bi2)             '内型枠

        'PC鋼より線及びアンカーデフォルト値
        Input(1, PC_def.Index)
        Input(1, PC_def.Kei)             'PC鋼より線径
        Input(1, PC_def.AP)              'ｱﾝｶｰプレート径
        Input(1, PC_def.Lp)              '版厚
        'PC鋼より線個々のデータ
        Input(1, Zai.B_s)                '該当データ個数
        Input(1, Zai.Index)              '該当管体データからの通し番号
        Input(1, Zai.Tugite)             '緊張フラグ(0=一般式,1=制限入力)
        Input(1, Zai.Ua(0))              '応力度
        Input(1, Zai.Ua(1))              '応力度
        Input(1, Zai.Wa(0))              '引張り強度
        Input(1, Zai.Wa(1))              '引張り強度
        Input(1, PC_def.Spi_d)           'ｲﾝﾄﾞｴｰｽ感覚
        Input(1, PC_def.Spe_d)           'ｴﾝﾄﾞｽﾊﾟｲﾗﾙ間隔
        Input(1, PC_def.Spi)
        Input(1, PC_def.Spe)

        '入力済みﾌﾗｸﾞ
        Input(1, Jflag(DISPLM.a算定条件))
        Input(1, Jflag(DISPLM.b土被り))
        Input(1, Jflag(DISPLM.c土圧_背面土圧))
        Input(1, Jflag(DISPLM.d活荷重))

        Input(1, PCFlag(0))         'PCXYDataｲﾝﾃﾞｯｸｽ読込済みフラグ
        Input(1, PCFlag(1))         'SpSDataｲﾝﾃﾞｯｸｽ読込済みフラグ
        Input(1, Calcflag)          '断面力計算済みフラグ

        Input(1, Ydata_Cnt)         'PCXY_dataの総データカウンタ
        ' Each PCXY_data row consumes X_Cnt + 1 values because the inner loop runs 0 To X_Cnt
        ' inclusive, so X_Cnt = 3 reads four D entries. Each SpS block reads exactly Pc_Cnt
        ' values. SaveWriteData uses the same bounds.
        For i = 0 To Ydata_Cnt - 1
            Input(1, PCXY_data(i).X_Cnt)
            For j = 0 To PCXY_data(i).X_Cnt
                Input(1, PCXY_data(i).D(j))
            Next j
        Next i
        For i = 0 To 1
            Input(1, SpS(i).Pc_Cnt)
            For j = 0 To SpS(i).Pc_Cnt - 1
                Input(1, SpS(i).D(j))
            Next j
        Next i

        'その他
        Input(1, Kouji)
        Input(1, KoujiNo)
        Input(1, Syaname)
        Input(1, T_data.C1)
        Input(1, T_data.C2)
        Input(1, T_data.C3)
        Input(1, Gosei.Kei_H)       '型枠の色
        Input(1, Gosei.Kei_V)       '面の色
        '液状化
        If LiquidFlag = 1 Then
            Input(1, Zai.Blen)
            Input(1, Zai.Mlen)
        End If
        '滑材工法
        If ManFlag = 1 Then
            Input(1, Zai.Mdepth)
        End If
        '流動化処理工法
        If RyudoFlag = 1 Then
            Input(1, Zai.R_h)       'Ｈ３０×Ｖ７０
            Input(1, Zai.R_v)
            Input(1, Zai.Rlen)
            Input(1, Zai.Riti)
            Input(1, Zai.Rsya)
        End If
        '低盤防止
        If TibanFlag = 1 Then
            ' HSo_cnt sets the number of six-field H_data records read below.
            Input(1, HSo_cnt)
            Input(1, HS_data.Tiki)
            Input(1, HS_data.Type_W)
            Input(1, HS_data.h)
            Input(1, HS_data.hw)
            Input(1, HS_data.Vds)
            Input(1, HS_data.Ip)
            For i = 0 To HSo_cnt - 1
                Input(1, H_data(i).Index)
                Input(1, H_data(i).Skbun)
                Input(1, H_data(i).SC)
                Input(1, H_data(i).n)
                Input(1, H_data(i).rt1)
                Input(1, H_data(i).h)
            Next i
        End If
        Input(1, Zai.Gomu)
        Input(1, PC_def.PCSYU)
        Input(1, PC_def.Biko)
        ' P_Size.Kozo is the field LoadHanteiData reads and tests against 2.
        Input(1, P_Size.Kozo)
        Input(1, P_Size.C_dist)
        Input(1, Zai.Kata)
        Input(1, Jflag(DISPLM.e断面形状))
        Input(1, LiquidType)     'ver.1.00追加
        ' L2 and the Inro joint values are read only from new-format files of version 1.26 or
        ' later. From 1.26 up to but below 1.27, the two δa_s values are not stored and are set to
        ' 10. Older files leave L2 and the Inro fields unassigned by this routine.
        If New_File = True And FileVer >= 1.26 Then      'ver1.26 追加
            Input(1, P_Size.L2)
            If FileVer >= 1.27 Then  'ver1.26 追加
                Input(1, Inro.δa_s(0))
                Input(1, Inro.δa_s(1))
            Else
                Inro.δa_s(0) = 10
                Inro.δa_s(1) = 10
            End If
            Input(1, Inro.δa(0))
            Input(1, Inro.δa(1))
            Input(1, Inro.θha_rad(0))
            Input(1, Inro.θha(0, 0))
            Input(1, Inro.θha(1, 0))
            Input(1, Inro.θha(2, 0))
            Input(1, Inro.θha_rad(1))
            Input(1, Inro.θha(0, 1))
            Input(1, Inro.θha(1, 1))
            Input(1, Inro.θha(2, 1))
            Input(1, Inro.θva_rad(0))
            Input(1, Inro.θva(0, 0))
            Input(1, Inro.θva(1, 0))
            Input(1, Inro.θva(2, 0))
            Input(1, Inro.θva_rad(1))
            Input(1, Inro.θva(0, 1))
            Input(1, Inro.θva(1, 1))
            Input(1, Inro.θva(2, 1))
        End If
    End Sub

    '------------------------------------------------------------------
    '   パスからのフルパス変換
    '
    '------------------------------------------------------------------
    Public Function MkFullPathName(ByRef pathName As String, ByRef Filename As String) As String
        Dim fullname As String
        If Right(pathName, 1) = "\" Then
            fullname = pathName & Filename
        Else
            fullname = pathName & "\" & Filename
        End If
        MkFullPathName = fullname
    End Function

    ''' <summary>
    ''' Writes the whole data set to file number 1, which the caller must already have open for
    ''' output, one value per WriteLine in the order LoadOldData reads it. A field added here needs
    ''' a matching Input at the same position there, behind a version check so that older files
    ''' still load.
    ''' </summary>
    Public Sub SaveWriteData()
        Dim i, j As Short
        ' 2.0001 is neither 1 nor 2 and is above every threshold the reader tests, so on reading
        ' all optional fields are expected.
        WriteLine(1, 2.0001)           'ver2.00
        WriteLine(1, LevelFlag)
        WriteLine(1, LiquidFlag)
        WriteLine(1, Liquidlist(0))
        WriteLine(1, Liquidlist(1))
        WriteLine(1, KyokuFlag)
        WriteLine(1, ManFlag)
        WriteLine(1, KozoFlag)
        WriteLine(1, RyudoFlag)
        WriteLine(1, TibanFlag)
        WriteLine(1, TugiteType)            'ver1.26追加
        WriteLine(1, So_cnt)

        '[ｶﾙﾊﾞｰﾄ構造データ]
        WriteLine(1, S_data.Tiki)           '形状区分[0:外圧管　1:矩形]
        WriteLine(1, S_data.Type_W)         '[0=W未使用,1=W使用]
        WriteLine(1, S_data.h)              '[管径高さおよび幅]
        WriteLine(1, S_data.hw)             '[管径の幅］
        WriteLine(1, S_data.Vbs)            '内空寸法
        WriteLine(1, S_data.Ip)              '管内側下端から荷重作用点
        WriteLine(1, S_data.Ta)              '本管天端～舗装面
        WriteLine(1, S_data.SvChack)           '一般管理土被りコピーPCＦ入力時Sv
        WriteLine(1, S_data.Sv(0))           'ﾚﾍﾞﾙ0時のSv
        WriteLine(1, S_data.Sv(1))           'ﾚﾍﾞﾙ1時のSv

        '[管体データ]
        For i = 0 To So_cnt - 1
            WriteLine(1, C_data(i).Index)        '該当管体データ個数
            WriteLine(1, C_data(i).Skbun)
            WriteLine(1, C_data(i).SC)           'ｺﾝｸﾘｰﾄ強度　Fck
            WriteLine(1, C_data(i).n)            'ヤング係数比
            WriteLine(1, C_data(i).rt1)          '管［円：内径／矩：内高レベル１］
            WriteLine(1, C_data(i).rt2)          'レベル２
            WriteLine(1, C_data(i).rt2_d)        'レベル２設定時最小内空高（橋梁用）
            WriteLine(1, C_data(i).FC)           'コンクリートの容積
            WriteLine(1, C_data(i).D_50)         '平均粒料
            WriteLine(1, C_data(i).D_10)         '粒料Ｄ10
            WriteLine(1, C_data(i).h)            '管体肉厚[1-13](WDAN=1)
        Next i

        '[４主鉄筋データ('85/9/19変更]
        WriteLine(1, P_Size.Kata)            '鉄筋材質(SD**)
        WriteLine(1, P_Size.Bi)              '鉄筋径ｱﾝｶｰ埋込長
        WriteLine(1, P_Size.Hi)              '底版鉄筋径
        WriteLine(1, P_Size.L)               '底版以外の鉄筋径
        WriteLine(1, P_Size.T1)              'レベル１時対比例？
        WriteLine(1, P_Size.T2)              'レベル２時圧縮測コンクリートかぶり
        WriteLine(1, P_Size.T3)              'レベル１時圧縮測コンクリートかぶり
        WriteLine(1, P_Size.T4)              'レベル２時対比例？
        WriteLine(1, P_Size.T5)              'レベル２時引張測内型枠まで
        WriteLine(1, P_Size.C)               '継手位置管体下端から
        WriteLine(1, P_Size.H1)              '吊孔位置底版
        WriteLine(1, P_Size.Bi1)             '内型枠
        WriteLine(1, P_Size.Bi2)             '内型枠

        'PC鋼より線及びアンカーデフォルト値
        WriteLine(1, PC_def.Index)
        WriteLine(1, PC_def.Kei)             'PC鋼より線径
        WriteLine(1, PC_def.AP)              'ｱﾝｶｰプレート径
        WriteLine(1, PC_def.Lp)              '版厚
        'PC鋼より線個々のデータ
        WriteLine(1, Zai.B_s)                '該当データ個数
        WriteLine(1, Zai.Index)              '該当管体データからの通し番号
        WriteLine(1, Zai.Tugite)             '一般式かユーザー入力か
        WriteLine(1, Zai.Ua(0))              '応力度
        WriteLine(1, Zai.Ua(1))              '応力度
        WriteLine(1, Zai.Wa(0))              '引張り強度
        WriteLine(1, Zai.Wa(1))              '引張り強度
        WriteLine(1, PC_def.Spi_d)           'ｲﾝﾄﾞｴｰｽ感覚
        WriteLine(1, PC_def.Spe_d)           'ｴﾝﾄﾞｽﾊﾟｲﾗﾙ間隔
        WriteLine(1, PC_def.Spi)
        WriteLine(1, PC_def.Spe)

        '入力済みﾌﾗｸﾞ
        WriteLine(1, Jflag(DISPLM.a算定条件))
        WriteLine(1, Jflag(DISPLM.b土被り))
        WriteLine(1, Jflag(DISPLM.c土圧_背面土圧))
        WriteLine(1, Jflag(DISPLM.d活荷重))

        WriteLine(1, PCFlag(0))         'PCXYDataｲﾝﾃﾞｯｸｽ読込済みフラグ
        WriteLine(1, PCFlag(1))         'SpSDataｲﾝﾃﾞｯｸｽ読込済みフラグ
        WriteLine(1, Calcflag)          '断面力計算済みフラグ

        WriteLine(1, Ydata_Cnt)         'PCXY_dataの総データカウンタ
        ' Same inclusive 0 To X_Cnt bound as the reader, giving X_Cnt + 1 values per row.
        For i = 0 To Ydata_Cnt - 1
            WriteLine(1, PCXY_data(i).X_Cnt)
            For j = 0 To PCXY_data(i).X_Cnt
                WriteLine(1, PCXY_data(i).D(j))
            Next j
        Next i
        For i = 0 To 1
            WriteLine(1, SpS(i).Pc_Cnt)
            For j = 0 To SpS(i).Pc_Cnt - 1
                WriteLine(1, SpS(i).D(j))
            Next j
        Next i

        'その他
        WriteLine(1, Kouji)
        WriteLine(1, KoujiNo)
        WriteLine(1, Syaname)
        WriteLine(1, T_data.C1)
        WriteLine(1, T_data.C2)
        WriteLine(1, T_data.C3)
        WriteLine(1, Gosei.Kei_H)       '型枠の色
        WriteLine(1, Gosei.Kei_V)       '面の色
        '液状化
        If LiquidFlag = 1 Then
            WriteLine(1, Zai.Blen)
            WriteLine(1, Zai.Mlen)
        End If
        '滑材工法
        If ManFlag = 1 Then
            WriteLine(1, Zai.Mdepth)
        End If
        '流動化処理工法
        If RyudoFlag = 1 Then
            WriteLine(1, Zai.R_h)       'Ｈ３０×Ｖ７０
            WriteLine(1, Zai.R_v)
            WriteLine(1, Zai.Rlen)
            WriteLine(1, Zai.Riti)
            WriteLine(1, Zai.Rsya)
        End If
        '低盤防止
        If TibanFlag = 1 Then
            WriteLine(1, HSo_cnt)
            WriteLine(1, HS_data.Tiki)
            WriteLine(1, HS_data.Type_W)
            WriteLine(1, HS_data.h)
            WriteLine(1, HS_data.hw)
            WriteLine(1, HS_data.Vds)
            WriteLine(1, HS_data.Ip)
            For i = 0 To HSo_cnt - 1
                WriteLine(1, H_data(i).Index)
                WriteLine(1, H_data(i).Skbun)
                WriteLine(1, H_data(i).SC)
                WriteLine(1, H_data(i).n)
                WriteLine(1, H_data(i).rt1)
                WriteLine(1, H_data(i).h)
            Next i
        End If
        WriteLine(1, Zai.Gomu)
        WriteLine(1, PC_def.PCSYU)
        WriteLine(1, PC_def.Biko)
        WriteLine(1, P_Size.Kozo)
        WriteLine(1, P_Size.C_dist)
        WriteLine(1, Zai.Kata)
        WriteLine(1, Jflag(DISPLM.e断面形状))
        WriteLine(1, LiquidType)     'ver1.00追加
        ' L2 and the Inro values are written unconditionally, and the reader accepts them because
        ' 2.0001 passes both its 1.26 and 1.27 checks.
        WriteLine(1, P_Size.L2)      'ver.1.26追加
        WriteLine(1, Inro.δa_s(0))
        WriteLine(1, Inro.δa_s(1))
        WriteLine(1, Inro.δa(0))
        WriteLine(1, Inro.δa(1))
        WriteLine(1, Inro.θha_rad(0))
        WriteLine(1, Inro.θha(0, 0))
        WriteLine(1, Inro.θha(1, 0))
        WriteLine(1, Inro.θha(2, 0))
        WriteLine(1, Inro.θha_rad(1))
        WriteLine(1, Inro.θha(0, 1))
        WriteLine(1, Inro.θha(1, 1))
        WriteLine(1, Inro.θha(2, 1))
        WriteLine(1, Inro.θva_rad(0))
        WriteLine(1, Inro.θva(0, 0))
        WriteLine(1, Inro.θva(1, 0))
        WriteLine(1, Inro.θva(2, 0))
        WriteLine(1, Inro.θva_rad(1))
        WriteLine(1, Inro.θva(0, 1))
        WriteLine(1, Inro.θva(1, 1))
        WriteLine(1, Inro.θva(2, 1))
    End Sub

    '15/12/28 iniﾌｧｲﾙからの読込み
    Public Function INI_LOAD() As Short
        On Error GoTo Err_INI_LOAD
        Dim path As String
        Dim FileNo As Short

        INI_LOAD = 0            '0=異常なし 1=異常あり

        path = My.Application.Info.DirectoryPath & "\KatouBox.ini"

        ' FileNo stays 0 if an error occurs before FreeFile assigns it, which is why the handler
        ' closes the file only when FileNo is nonzero.
        FileNo = FreeFile()
        'iniﾌｧｲﾙ名
        FileOpen(FileNo, path, OpenMode.Input)

        Input(FileNo, kata_hantei)
        'ヘッダー
        Input(FileNo, kata_hantei)

        FileClose(FileNo)

        Exit Function

Err_INI_LOAD:
        MsgBox("iniﾌｧｲﾙ読込み中にエラーが発生しました。" & Chr(13) & Chr(13) & "エラー番号:" & CStr(Err.Number) & Chr(13) & "エラー内容：" & Err.Description, MsgBoxStyle.Exclamation)
        INI_LOAD = 1
        If FileNo <> 0 Then FileClose(FileNo)
    End Function

    ''' <summary>
    ''' Scans a saved file on file number 1 using the same layout as LoadOldData but discards the
    ''' values, keeping only the flags and counts needed to skip conditional blocks. The result is
    ''' False when the stored P_Size.Kozo is not 2, and True otherwise. Local variables shadow the
    ''' module's So_cnt, HSo_cnt and others, so loaded data is not changed, and file 1 is left
    ''' positioned just after the Kozo field.
    ''' </summary>
    Public Function LoadHanteiData()
        Dim Buff As String
        Dim FileVer As Double
        Dim New_File As Boolean
        Dim i As Object, j As Object
        Dim Cnt As Short
        ' All these names are Short. kataFlag, JFra1, JFra2 and JFra3 sit where LiquidFlag,
        ' ManFlag, RyudoFlag and TibanFlag are stored, and JFra0 where P_Size.Kozo is.
        Dim kataFlag, So_cnt, HSo_cnt, Ydata_CNt, X_Cnt, ShortBuff, JFra0, JFra1, JFra2, JFra3 As Short

        LoadHanteiData = True

        ' Uses the same version test as LoadOldData; in the new format, the extra value read here
        ' is LevelFlag, which is discarded.
        Input(1, FileVer)
        If FileVer = 1 Or FileVer = 2 Then
            New_File = False
        Else
            Input(1, Buff)
            New_File = True
        End If
        Input(1, kataFlag)
        ' Skips Liquidlist(0), Liquidlist(1) and KyokuFlag; the single skip after JFra1 is
        ' KozoFlag.
        Input(1, Buff)
        Input(1, Buff)
        Input(1, Buff)
        Input(1, JFra1)
        Input(1, Buff)
        Input(1, JFra2)
        Input(1, JFra3)
        If New_File = True And FileVer > 2 Then
            Input(1, Buff)              'ver1.26追加
        End If
        Input(1, So_cnt)
        ' These six values are S_data.Tiki through S_data.Ip.
        For i = 0 To 5
            Input(1, Buff)
        Next i
        If New_File = True And FileVer >= 1.27 Then      'ver1.26 追加
            Input(1, Buff)              'S_data.Ta
        End If
        If New_File = True And FileVer >= 1.2702 Then    'Ver1.27.02
            Input(1, Buff)              'S_data.SvChack
        End If
        If New_File = True And FileVer >= 1.27 Then  'ver1.26 追加
            Input(1, Buff)
            Input(1, Buff)
        End If
        For i = 0 To So_cnt - 1
            ' Eleven values per C_data record, Index through h.
            For j = 0 To 10
                Input(1, Buff)
            Next j
        Next i
        ' 35 values: 13 P_Size, 4 PC_def defaults, 7 Zai, 4 PC_def spacings, 4 Jflag, 2 PCFlag and
        ' Calcflag.
        For i = 0 To 34
            Input(1, Buff)
        Next i
        'セグメントの分割
        Call Input(1, Ydata_CNt)
        For Cnt = 0 To Ydata_CNt - 1
            Call Input(1, X_Cnt)
            ' The inclusive bound consumes X_Cnt + 1 values, as the writer produced.
            For j = 0 To X_Cnt
                Input(1, ShortBuff)
            Next j
        Next Cnt

        For Cnt = 0 To 1
            Input(1, ShortBuff)
            For j = 0 To ShortBuff - 1
                Input(1, Buff)
            Next j
        Next Cnt

        ' Eight values: Kouji, KoujiNo, Syaname, T_data.C1 to C3 and the two Gosei colours.
        For i = 0 To 7
            Input(1, Buff)
        Next i
        If kataFlag = 1 Then
            Input(1, Buff)
            Input(1, Buff)
        End If
        If JFra1 = 1 Then
            Input(1, Buff)
        End If
        If JFra2 = 1 Then
            For i = 0 To 4
                Input(1, Buff)
            Next i
        End If
        ' Reads HSo_cnt, then six HS_data values, then six values per H_data record.
        If JFra3 = 1 Then
            Input(1, HSo_cnt)
            For i = 0 To 5
                Input(1, Buff)
            Next i
            For j = 0 To HSo_cnt - 1
                For i = 0 To 5
                    Input(1, Buff)
                Next i
            Next j
        End If
        ' Skips Zai.Gomu, PC_def.PCSYU and PC_def.Biko, so the next value is P_Size.Kozo.
        For i = 0 To 2
            Input(1, Buff)
        Next i
        Input(1, JFra0)
        ' Any Kozo other than 2 gives False: a file saved with Kozo = 1 returns False, while one
        ' saved with 2 keeps the initial True.
        If JFra0 <> 2 Then
            '省略・標準
            LoadHanteiData = False
        End If
    End Function
End Module
