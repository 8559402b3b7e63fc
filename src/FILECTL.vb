' Loads and saves the design data file chosen by the user, and keeps two system data files in the
' application directory. OpenFile and CloseFile open the data file and hand the reading or writing
' to FILOPEN procedures while it is held open. SysLoadData checks each system file by reading its
' first count. When that read fails it builds defaults with SysDataSet and writes them with
' SysMake or SYSPCMake; otherwise it reads the file with SysLoad or SYSPCLoad. Each Make/Load pair
' must write and read the same fields in the same order, because Input takes values by position.
' Option Compare Text makes string comparisons such as kata_hantei = "IB" ignore case.
Option Compare Text

Module FILECTL

    Public Const PageWidth As Short = 85
    ''' <summary>
    ''' Every procedure below declares its own local ArrayNum, which hides this module-level one.
    ''' </summary>
    Dim ArrayNum As Short 'ファイルNo
    ''' <summary>
    ''' The Filename parameters of OpenFile and CloseFile hide this field inside those procedures.
    ''' </summary>
    Public Filename As String
    ''' <summary>
    ''' CloseFile puts the version and file name after this text to build the main window title.
    ''' </summary>
    Public Const TitleBar As String = "可とうボックスカルバート耐震設計システム"
    ''' <summary>
    ''' Sysfile and SysPCfile are always opened in My.Application.Info.DirectoryPath, not in the
    ''' working directory.
    ''' </summary>
    Public Const Sysfile As String = "jtsn_sys.fil"
    Public Const SysPCfile As String = "jtsn_sysPC.fil" ' 2017/01/26 構造物条件のSysを変更
    '**********************************************************
    'Procedure Filename Open()
    '
    '処理:旧ﾌｧｲﾙを読み込む
    '
    'Argument:
    '        Filename() i 読み込むファイルアドレス
    '
    'Update: H9.9
    ' 「可とう拡販用」
    '            H13/12/7 DR20
    '変更           H15/9/1  数量表対応
    '
    '**********************************************************
    Public Sub OpenFile(ByRef Filename As String)
        ' The file is opened twice. On the first pass, when kata_hantei is "IB", LoadHanteiData
        ' must return True; otherwise the user sees a message and nothing is loaded. The second
        ' open starts reading again from the beginning for LoadOldData. FILEInput and SelectMenu
        ' run only after the file is closed.
        Dim ArrayNum As Short

100:    On Error GoTo ERROR_OpenFile

        '**** 識別ﾁｪｯｸの為、ﾌｧｲﾙを開く ****

101:    ArrayNum = FreeFile()
102:
103:    FileOpen(ArrayNum, Filename, Microsoft.VisualBasic.OpenMode.Input)


        '例題対応====================================================
        '>>>>> 耐震ボックス例題対応
105:    If kata_hantei = "IB" Then
106:        If Not FILOPEN.LoadHanteiData Then
107:            MsgBox("選択したファイルはIBBOXのファイルではありません。", MsgBoxStyle.Exclamation, "OpenFile")
108:            FileClose(ArrayNum)
109:            Exit Sub
111:        End If
112:    End If
113:    FileClose(ArrayNum)

        '**** ファイルの読み込み ****

115:    ArrayNum = FreeFile() 'ﾌｧｲﾙを開く
116:    FileOpen(ArrayNum, Filename, Microsoft.VisualBasic.OpenMode.Input)

        '＜＜＜＜＜ 耐震ボック例題対応
        '例題対応====================================================

117:
118:    Call FILOPEN.LoadOldData()  'DR20 旧ﾌｧｲﾙ対応
119:
120:    FileClose(ArrayNum)
121:

123:    'データ入力
124:    Call FILOPEN.FILEInput()

135:

139:
141:    Call SelectMenu()

        ' Exit Sub stops the success path from running into the error handler.
        Exit Sub
' Any runtime error in OpenFile comes here, shows a retry message and closes the local file
' number.
ERROR_OpenFile:
162:    MsgBox("ﾌｧｲﾙを開くときにｴﾗｰが発生しました。もう一度実行してください。", MsgBoxStyle.Exclamation, "OpenFile")
163:    FileClose(ArrayNum)

    End Sub

    ''' <summary>
    ''' Overwrites SysPCfile with SYSPC_Cnt and SYSMaru_cnt, then ten fields for each PC record,
    ''' then SysKei_Cnt and SYSKei/SysAP pairs. For example, SYSPC_Cnt = 3 and SysKei_Cnt = 2 give 2
    ''' + 30 + 1 + 4 = 37 values. Because of On Error Resume Next, a failed write is skipped and
    ''' writing goes on.
    ''' </summary>
    Public Sub SYSPCMake()
        Dim ArrayNum As Short
        Dim I As Short

210:    On Error Resume Next

212:    '**** ｼｽﾃﾑﾃﾞｰﾀの出力 ****
213:    ArrayNum = FreeFile()   'ﾌｧｲﾙを開く

215:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & SysPCfile, Microsoft.VisualBasic.OpenMode.Output)

217:    Cursor.Current = Cursors.WaitCursor

219:    WriteLine(ArrayNum, SYSPC_Cnt)      '選定ﾃﾞｰﾀｶｳﾝﾄ の書き込み
        ' No loop here uses SYSMaru_cnt. It is only stored at the second position, where SYSPCLoad
        ' reads it back.
        WriteLine(ArrayNum, SYSMaru_cnt)

221:    For I = 0 To SYSPC_Cnt - 1
223:        WriteLine(ArrayNum, SYS_PC_Renamed(I).PCSYU)
            WriteLine(ArrayNum, SYS_PC_Renamed(I).Biko)
227:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Spu)
229:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Spy)
231:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Spia)
233:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Spta)
235:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Spea)
237:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Ep)
239:        WriteLine(ArrayNum, SYS_PC_Renamed(I).Kei)
241:        WriteLine(ArrayNum, SYS_PC_Renamed(I).AP)
243:

245:    Next I
247:    WriteLine(ArrayNum, SysKei_Cnt)     '掲載された形状条件(SysKei())ｶｳﾝﾄ の書き込み

249:    For I = 0 To SysKei_Cnt - 1
251:        WriteLine(ArrayNum, SYSKei(I))
253:        WriteLine(ArrayNum, SysAP(I))
255:    Next I

259:    FileClose(ArrayNum)

261:    Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads SysPCfile in the order SYSPCMake writes it. The counts read from the file set the loop
    ''' bounds, and nothing here resizes SYS_PC_Renamed, SYSKei or SysAP.
    ''' </summary>
    Public Sub SYSPCLoad()
        Dim ArrayNum As Short
        Dim I As Short

278:    On Error Resume Next
280:    '**** ｼｽﾃﾑﾃﾞｰﾀの読み込み ****
281:    ArrayNum = FreeFile() 'ﾌｧｲﾙを開く

283:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & SysPCfile, Microsoft.VisualBasic.OpenMode.Input)
289:    Cursor.Current = Cursors.WaitCursor

291:    Input(ArrayNum, SYSPC_Cnt)
        ' This must be read second, to match the write order in SYSPCMake.
        Input(ArrayNum, SYSMaru_cnt)
293:    For I = 0 To SYSPC_Cnt - 1
295:        Input(ArrayNum, SYS_PC_Renamed(I).PCSYU)
            Input(ArrayNum, SYS_PC_Renamed(I).Biko)
299:        Input(ArrayNum, SYS_PC_Renamed(I).Spu)
301:        Input(ArrayNum, SYS_PC_Renamed(I).Spy)
303:        Input(ArrayNum, SYS_PC_Renamed(I).Spia)
305:        Input(ArrayNum, SYS_PC_Renamed(I).Spta)
307:        Input(ArrayNum, SYS_PC_Renamed(I).Spea)
309:        Input(ArrayNum, SYS_PC_Renamed(I).Ep)
311:        Input(ArrayNum, SYS_PC_Renamed(I).Kei)
313:        Input(ArrayNum, SYS_PC_Renamed(I).AP)
315:    Next I
317:    Input(ArrayNum, SysKei_Cnt)

319:    For I = 0 To SysKei_Cnt - 1
321:        Input(ArrayNum, SYSKei(I))
323:        Input(ArrayNum, SysAP(I))
325:    Next I

328:    FileClose(ArrayNum)
330:    Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '**********************************************************
    'Procedure Filename CloseFile()
    '
    'Argument:
    '        Filename i    書込むfileｱﾄﾞﾚｽ
    '
    'Update: H9.9
    ' 「可とう拡販用」
    '            H13.12/7 DR20
    '              H14/10/21 eps/heは出力しない
    '           H15.7.19　「数量表対応」
    '           H15.9.11 データ入力時CL3-4の荷重入力が出来ていない  (SO-260)
    '**********************************************************
    Public Sub CloseFile(ByRef Filename As String)
        ' If Filename exists, the user must agree to overwrite it; the default button is No, and
        ' No leaves without writing. The title is set only when it differs. Output mode then
        ' empties the file before SaveWriteData writes to it.
        Dim ArrayNum As Short

349:    On Error GoTo ERROR_CloseFile


        '**** 書込み確認メッセージ(YES/NO) ****
353:    If Dir(Filename, FileAttribute.Normal) <> "" AndAlso MsgBoxResult.No = MsgBox("既存のﾌｧｲﾙを上書きしますか ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Nothing) Then Exit Sub

        ' The wait cursor is restored on both the success path and the error path.
        Cursor.Current = Cursors.WaitCursor

        '「最近使用したファイル」による登録を使用しない。

        ' タイトル設定
        'DR20
361:    If TitleBar & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision)) & Space(4) & Filename <> StartMain.Text Then
            ' Str puts a space before a positive number, so Trim is needed. For version 1.2.3 and
            ' file a.dat the title becomes TitleBar & "1.2.3    a.dat", with four spaces before
            ' the name.
            StartMain.Text = TitleBar & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision)) & Space(4) & Filename
365:    End If

        '**** ファイルの書き込み ****
367:    ArrayNum = FreeFile()
369:    FileOpen(ArrayNum, Filename, Microsoft.VisualBasic.OpenMode.Output)
371:    Call FILOPEN.SaveWriteData()
373:    FileClose(ArrayNum)

375:    Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

' Errors from the prompt, the title update, the open or SaveWriteData all come here.
ERROR_CloseFile:
378:
        ' ArrayNum stays 0 until FreeFile runs, so an error before that point skips FileClose.
        If ArrayNum <> 0 Then FileClose(ArrayNum)
        Cursor.Current = System.Windows.Forms.Cursors.Default
        'エラー時 メッセージ
380:    MsgBox("ﾌｧｲﾙを閉じるときにｴﾗｰが発生しました。もう一度実行してください。", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Reading the first count is only a check; the full load opens the file again and reads that
    ''' count once more. Err.Clear between the two checks keeps an error from Sysfile from making
    ''' SysPCfile look missing too. The second check reuses the same file number without FreeFile,
    ''' because that number was closed first.
    ''' </summary>
    Public Sub SysLoadData()
        Dim ArrayNum As Short

397:    On Error Resume Next

399:    ArrayNum = FreeFile() 'ﾌｧｲﾙを開く

401:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & Sysfile, Microsoft.VisualBasic.OpenMode.Input)   '読込みファイルのオ－プン

403:    Input(ArrayNum, SysSo_Cnt)

405:    If Err.Number Then          'ｴﾗｰならｼｽﾃﾑﾃﾞｰﾀｰが存在しない
407:        FileClose(ArrayNum)
409:        Call SysDataSet()
410:        Call SysMake()

412:

417:    Else

420:        FileClose(ArrayNum)
422:        Call SysLoad()
424:    End If
426:    Err.Clear()
431:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & SysPCfile, Microsoft.VisualBasic.OpenMode.Input)
433:    Input(ArrayNum, SYSPC_Cnt)  '選定ﾃﾞｰﾀの数

437:    If Err.Number Then          'ｴﾗｰなら
439:        FileClose(ArrayNum)
441:        Call SysDataSet()
443:        Call SYSPCMake()

446:    Else

449:       FileClose(ArrayNum)
451:       Call SYSPCLoad()
453:    End If
    End Sub
    '**********************************************************
    'Procedure SysLoad()
    '
    ' 処理:ｼｽﾃﾑﾃﾞｰﾀの読み込み
    '
    'Update: H15.9/11 SO-260 CL3-4の荷重設定  fileオープン
    '
    '**********************************************************
    Public Sub SysLoad()
        ' Reads, in order: SysSo_Cnt soil records of six fields each, SYSCON_CNT concrete records
        ' of two fields, two spring-constant values, four PC_def values, two margins, then
        ' SysGomu_cnt yobi/Ua pairs. With counts 2, 1 and 3 this is 1 + 12 + 1 + 2 + 2 + 4 + 2 + 1
        ' + 6 = 31 values.
        Dim ArrayNum As Short
        Dim I As Short

471:    On Error Resume Next
473:    '**** ｼｽﾃﾑﾃﾞｰﾀの読み込み ****
474:    ArrayNum = FreeFile() 'ﾌｧｲﾙを開く

476:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & Sysfile, Microsoft.VisualBasic.OpenMode.Input)   '読込みファイルのオ－プン
479:    Cursor.Current = Cursors.WaitCursor

481:    Input(ArrayNum, SysSo_Cnt)

483:    For I = 0 To SysSo_Cnt - 1
485:        Input(ArrayNum, SoData(I).Skbun)
486:        Input(ArrayNum, SoData(I).SC)
488:        Input(ArrayNum, SoData(I).rt1)
490:        Input(ArrayNum, SoData(I).rt2)
492:        Input(ArrayNum, SoData(I).D_50)
494:        Input(ArrayNum, SoData(I).FC)
498:    Next I

500:    Input(ArrayNum, SYSCON_CNT)

502:    For I = 0 To SYSCON_CNT - 1
504:        Input(ArrayNum, SySCon(I).SCK)
506:        Input(ArrayNum, SySCon(I).Ec)   'ｺﾝｸﾘ-ﾄのヤング係数
510:    Next I

513:    Input(ArrayNum, S_data.Vbs)     'ばね定数用
514:    Input(ArrayNum, SysB_s)         'ばね定数用

516:    PC_def.Initialize()
        ' PC_def.Initialize runs before these reads. SysMake writes the same four values right
        ' after the two spring constants.
        Input(ArrayNum, PC_def.λ(0))    'PC
        Input(ArrayNum, PC_def.λ(1))    'PC
        Input(ArrayNum, PC_def.Eta)     'PC
        Input(ArrayNum, PC_def.μ)       'PC

        ' The margins come after the PC values and before the rubber count, just as SysMake writes
        ' them.
        Input(ArrayNum, TMARGIN)      'SIPRN 余白(UP)
        Input(ArrayNum, LMARGIN)      'SIPRN 余白(LEFT)

526:    Input(ArrayNum, SysGomu_cnt)    'SysZai()のｶー数
528:    For I = 0 To SysGomu_cnt - 1

530:        Input(ArrayNum, SysZai_Renamed(I).yobi)
            ' Ua is the second field of each pair, after yobi.
            Input(ArrayNum, SysZai_Renamed(I).Ua)
535:    Next I

        FileClose(ArrayNum)
537:    Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    '**********************************************************
    'Procedure SysMake()
    '
    ' 処理:ｼｽﾃﾑﾃﾞｰﾀの書き込み
    '
    '
    'Update: H15.9/11 SO-260 CL3-4の荷重設定  Input追加
    '**********************************************************
    Public Sub SysMake()
        ' Writes the Sysfile layout that SysLoad reads. WriteLine puts the values in
        ' comma-delimited form that Input can read back. Output mode replaces the old contents,
        ' and On Error Resume Next makes a failed statement go on to the next one.
        Dim ArrayNum As Short
        Dim I As Short

553:    On Error Resume Next
555:    '**** ｼｽﾃﾑﾃﾞｰﾀの出力 ****
556:    ArrayNum = FreeFile()   'ﾌｧｲﾙを開く

558:    FileOpen(ArrayNum, My.Application.Info.DirectoryPath & "\" & Sysfile, Microsoft.VisualBasic.OpenMode.Output)
559:

561:    Cursor.Current = Cursors.WaitCursor

563:    WriteLine(ArrayNum, SysSo_Cnt)

565:    For I = 0 To SysSo_Cnt - 1
567:        WriteLine(ArrayNum, SoData(I).Skbun)
569:        WriteLine(ArrayNum, SoData(I).SC)
571:        WriteLine(ArrayNum, SoData(I).rt1)
573:        WriteLine(ArrayNum, SoData(I).rt2)
575:        WriteLine(ArrayNum, SoData(I).D_50)
577:        WriteLine(ArrayNum, SoData(I).FC)
583:    Next I

585:    WriteLine(ArrayNum, SYSCON_CNT)

587:    For I = 0 To SYSCON_CNT - 1
589:        WriteLine(ArrayNum, SySCon(I).SCK)
591:        WriteLine(ArrayNum, SySCon(I).Ec)   'ｺﾝｸﾘ-ﾄのヤング係数
595:    Next I

597:    WriteLine(ArrayNum, S_data.Vbs)         'ばね定数用
599:    WriteLine(ArrayNum, SysB_s)             'ばね定数用

601:    WriteLine(ArrayNum, PC_def.λ(0))
603:    WriteLine(ArrayNum, PC_def.λ(1))
605:    WriteLine(ArrayNum, PC_def.Eta)
607:    WriteLine(ArrayNum, PC_def.μ)

609:    WriteLine(ArrayNum, TMARGIN)         'SIPRN 余白(UP)
611:    WriteLine(ArrayNum, LMARGIN)         'SIPRN 余白(LEFT)

613:    WriteLine(ArrayNum, SysGomu_cnt)     'SysGoumu_cnt()のｶー数

615:    For I = 0 To SysGomu_cnt - 1

617:        WriteLine(ArrayNum, SysZai_Renamed(I).yobi)
            ' This must stay paired after yobi so that SysLoad's loop reads the same pairs.
            WriteLine(ArrayNum, SysZai_Renamed(I).Ua)
621:    Next I

623:    FileClose(ArrayNum)
625:    Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
End Module
