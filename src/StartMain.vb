Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class StartMain
	Inherits System.Windows.Forms.Form
	Dim ArrayNum As Short
    Public Filename As String
    Private printFont As Font
    Private linePen As Pen
    Private crossBrush As HatchBrush
    Private vblabBitmap As Bitmap

	''' <summary>
	''' End stops the whole process, including any modeless dialogs that are still open.
	''' </summary>
	Private Sub StartMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		End
	End Sub

	Public Sub mnuDefaultitem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDefaultitem.Click
		Dim Index As Integer = mnuDefaultitem.GetIndex(eventSender)
		
		Select Case Index
			Case 0 'ｺﾝｸﾘｰﾄ
				SYS2Dlg.Show()
			Case 1 'PC鋼材
				Sys1Dlg.Show()
			Case 2 '土質
				' The soil default dialog depends on whether liquefaction is considered.
				If LiquidFlag = 0 Then
					SYSEarth.Show()
				Else
					液状化SYSEarth.Show()
				End If
		End Select
	End Sub
	
	Public Sub mnuFileArray_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileArray.Click
		Dim Index As Integer = mnuFileArray.GetIndex(eventSender)
		
		'開きたいﾌｧｲﾙ名をﾕｰｻﾞｰﾃﾞｨﾚｸﾄﾘｲﾝﾌｫﾒｰｼｮﾝから取得
		If Index >= 0 Then
			Dim wrk As String
			' The text of the menu entry is the full file path.
			wrk = mnuFileArray(Index).Text
			Call OpenFile(wrk)
			mnuFileItem(3).Enabled = True
		End If
		
	End Sub
	Private Sub StartMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		
		' This replaces the background colour set in the designer.
		Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
		
		Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        ' Width was just set to the full screen width, so this centring always gives 0. For
        ' example, (1920 - 1920) / 2 = 0.
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
		Me.Top = VB6.TwipsToPixelsY(0)
		
		'ハードウェアロックチェック
		If Hasp_Check() <> 0 Then
			MsgBox("ハードウェアロックエラー")
			End
		End If
		
		Ekijo = 1 '鉄筋加重平均法ＯＦＦ
		
		' ChDrive switches only the current drive, taken from the first letter of the path. The
		' current directory is not changed.
		ChDrive(My.Application.Info.DirectoryPath)
		Call SysLoadData()


        BeginPage = 0
        ' EndPage becomes the print dialog's MaximumPage. LastPage = EndPage is the marker for
        ' printing through to the last page.
        EndPage = 36
        LastPage = EndPage
        Numcopies = 1
		
		
		Me.Text = "可とうボックスカルバート耐震設計システム" & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision))

		Call InputDatainit() '入力ﾃﾞｰﾀの初期化
		' These flags must all be cleared before SelectMenu decides which menus are enabled.
		For i = 0 To 4
			Jflag(i) = 0
		Next 
		For i = 0 To 1
			PCFlag(i) = 0
		Next 
		Calcflag = 0
		' A failed INI load ends the program before any menu state is set.
		If INI_LOAD() <> 0 Then End
		' Kozo = 2 selects the soundness-evaluation branches used for printing, Word output and
		' the soil log dialog.
		If kata_hantei = "IB" Then
			P_Size.Kozo = 2
		End If
		Call SelectMenu()
	End Sub
	
	Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click
		If MsgBoxResult.Cancel = MsgBox("耐震計算を行います。よろしいですか？", MsgBoxStyle.OkCancel) Then
			Exit Sub
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		Call Calculate()
		Call SelectMenu()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Only element 0 of Jisin_Renamed is checked, and only element 1 of UT_Out. Any of these
        ' flags equal to 1 gives the warning.
        If Jisin_Renamed(0).PC_Out = 1 Or Jisin_Renamed(0).W_Out = 1 Or Jisin_Renamed(0).PCh_Out = 1 Or Jisin_Renamed(0).PCv_Out = 1 Or Jisin_Renamed(0).Wh_Out = 1 Or Jisin_Renamed(0).Wv_Out = 1 Or Jisin_Renamed(0).U_Out = 1 Or Jisin_Renamed(0).UT_Out(1) = 1 Then
            MsgBox("安全でない結果が算出されました！！計算結果を参照し、条件設定を再度行って下さい。", MsgBoxStyle.OkOnly, "警告")
        Else
            MsgBox("計算処理が正常に終了しました。", MsgBoxStyle.OkOnly, "確認")
        End If

		' The result dialog opens whether or not the warning was shown.
		Result.ShowDialog()
	End Sub
	
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		End
	End Sub
	
	Public Sub mnuFileItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileItem.Click
		Dim Index As Integer = mnuFileItem.GetIndex(eventSender)
		
		On Error GoTo ErrorHandler
		
		Select Case Index
			Case 0 '新規作成
				Filename = "無題"
				Me.Text = "可とうボックスカルバート耐震設計システム" & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision)) & Space(4) & Filename
				Call DataNew()
				mnuJoken.Enabled = True
				mnuFileItem(3).Enabled = True
			Case 1 '開く
				CMDialog1Open.CheckFileExists = True
				CMDialog1Open.CheckPathExists = True
				CMDialog1Save.CheckPathExists = True
				CMDialog1Open.Filter = "すべてのﾌｧｲﾙ (*.*)|*.*|ﾃｷｽﾄ ﾌｧｲﾙ (*.txt)|*.txt|ﾃﾞｰﾀ ﾌｧｲﾙ (*.dat)|*.dat"
				CMDialog1Save.Filter = "すべてのﾌｧｲﾙ (*.*)|*.*|ﾃｷｽﾄ ﾌｧｲﾙ (*.txt)|*.txt|ﾃﾞｰﾀ ﾌｧｲﾙ (*.dat)|*.dat"
				' FilterIndex is 1-based, so 3 selects the *.dat filter.
				CMDialog1Open.FilterIndex = 3
				CMDialog1Save.FilterIndex = 3
				
				CMDialog1Open.ShowDialog()
				' Copying the chosen path to the save dialog makes Save As start from the file
				' that was opened.
				CMDialog1Save.FileName = CMDialog1Open.FileName
				Filename = CMDialog1Open.FileName
				Call OpenFile(Filename)
				' UpdateMenu runs after OpenFile, so the recent-file entry is added whether or not
				' the load succeeded.
				Call UpdateMenu(Filename)
				Me.Text = "可とうボックスカルバート耐震設計システム" & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision)) & Space(4) & Filename
				mnuFileItem(2).Enabled = True
				mnuFileItem(3).Enabled = True
			Case 2 '保存
				CMDialog1Open.Filter = "すべてのﾌｧｲﾙ (*.*)|*.*|ﾃｷｽﾄ ﾌｧｲﾙ (*.txt)|*.txt|ﾃﾞｰﾀ ﾌｧｲﾙ (*.dat)|*.dat"
				CMDialog1Save.Filter = "すべてのﾌｧｲﾙ (*.*)|*.*|ﾃｷｽﾄ ﾌｧｲﾙ (*.txt)|*.txt|ﾃﾞｰﾀ ﾌｧｲﾙ (*.dat)|*.dat"
				CMDialog1Open.FilterIndex = 3
				CMDialog1Save.FilterIndex = 3
				CMDialog1Save.ShowDialog()
				' Copying the path back to the open dialog makes the next Open start from the
				' saved location.
				CMDialog1Open.FileName = CMDialog1Save.FileName
				Filename = CMDialog1Open.FileName
				' CloseFile writes the data to the chosen file.
				Call CloseFile(Filename)
				mnuFileItem(2).Enabled = True
				mnuFileItem(3).Enabled = True
			Case 3 'ﾌｧｲﾙを閉じる
				' "無題" marks new data that has never been saved. Closing it writes nothing and
				' leaves the title unchanged.
				If Filename <> "無題" Then
					Call CloseFile(Filename)
					Call UpdateMenu(Filename)
					Me.Text = "可とうボックスカルバート耐震設計システム" & Trim(Str(My.Application.Info.Version.Major)) & "." & Trim(Str(My.Application.Info.Version.Minor)) & "." & Trim(Str(My.Application.Info.Version.Revision))
					mnuFileItem(3).Enabled = False
				End If
		End Select
		
' Successful cases fall through to this label too, so the cursor is reset on every path.
ErrorHandler: 
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	Public Sub mnuHelpSystemSummaryDocument_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSystemSummaryDocument.Click
		Dim objCommand As New CCommand
		Dim strFileName As String
		Dim irtnCode As Integer
		Dim strMsg As String
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		strFileName = My.Application.Info.DirectoryPath & "\documents\SystemSummaryDocument.pdf"
		irtnCode = objCommand.BootApplication(Me.Handle.ToInt32, strFileName)
        If irtnCode Then
            Select Case irtnCode
                Case 31
                    '紐付けされたアプリケーションがない場合
                    '選択ダイアログを表示する関数を呼ぶ
                    objCommand.ShowApplicationSelectDialog(Me.Handle.ToInt32, strFileName)
                Case Else
                    strMsg = "誠に遺憾ではありますが､"
                    strMsg = strMsg & vbCrLf _
                            & "システム概要書ファイルオープン時にエラーが発生しました。" & vbCrLf
            End Select

        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
	Public Sub mnuHelpSystemSummaryDocumentIB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSystemSummaryDocumentIB.Click
		Dim objCommand As New CCommand
		Dim strFileName As String
		Dim irtnCode As Integer
		Dim strMsg As String
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		strFileName = My.Application.Info.DirectoryPath & "\documents\SystemSummaryDocumentIB.pdf"
		irtnCode = objCommand.BootApplication(Me.Handle.ToInt32, strFileName)
        If irtnCode Then
            Select Case irtnCode
                Case 31
                    '紐付けされたアプリケーションがない場合
                    '選択ダイアログを表示する関数を呼ぶ
                    objCommand.ShowApplicationSelectDialog(Me.Handle.ToInt32, strFileName)
                Case Else
                    strMsg = "誠に遺憾ではありますが､"
                    strMsg = strMsg & vbCrLf _
                            & "システム概要書ファイルオープン時にエラーが発生しました。" & vbCrLf
            End Select

        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
	Public Sub mnuJoinItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJoinItem.Click
		Dim Index As Integer = mnuJoinItem.GetIndex(eventSender)
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Select Case Index
			Case 0
				Join1Dlg.ShowDialog()
			Case 1
				Join2Dlg.Show()
				
		End Select
	End Sub
	
	Public Sub mnuJokenItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJokenItem.Click
		Dim Index As Integer = mnuJokenItem.GetIndex(eventSender)
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Select Case Index
			Case 0 '照査項目
				joken0DLg.ShowDialog()
			Case 1 '設計条件
				joken1DLg.ShowDialog()
			Case 2 '土質柱状図
				' For structure type 2 the ordinary soil log is always used, even with
				' liquefaction on.
				If LiquidFlag = 0 Or P_Size.Kozo = 2 Then
					土質柱状図.ShowDialog()
				Else
					土質柱状図液状化.ShowDialog()
				End If
			Case 3 '製品形状
				Joken2Dlg.Show()
		End Select
	End Sub
	
	Public Sub mnuPrintitem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintitem.Click
		Dim Index As Integer = mnuPrintitem.GetIndex(eventSender)
		Dim i As Integer
		Dim ps As PaperSize
		
		On Error Resume Next
		
		Select Case Index
			Case 0 '印刷
				Dim Flog As Short
				printflag = Index '計算書ﾌﾟﾘﾝﾄ
                Prtimage.Show()

                ' Errors from Prtimage.Show above are ignored. From here on, any error jumps to
                ' ErrorHandler, which resets the cursor and closes the preview.
                On Error GoTo ErrorHandler

                CMDialog1Print.PrinterSettings.Copies = 1 '部数
                Numcopies = 1
                CMDialog1Print.PrinterSettings.MinimumPage = 0
                CMDialog1Print.PrinterSettings.MaximumPage = EndPage
                LastPage = EndPage
                If BeginPage = 0 Then '最小ﾍﾟｰｼﾞ
                    CMDialog1Print.PrinterSettings.FromPage = CMDialog1Print.PrinterSettings.MinimumPage
                Else
                    CMDialog1Print.PrinterSettings.FromPage = CShort(BeginPage)
                End If

                If LastPage = EndPage Then
                    CMDialog1Print.PrinterSettings.ToPage = CMDialog1Print.PrinterSettings.MaximumPage
                Else
                    CMDialog1Print.PrinterSettings.ToPage = LastPage
                End If
                CMDialog1Print.AllowSomePages = True

                If CMDialog1Print.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Numcopies = CMDialog1Print.PrinterSettings.Copies
                    PrintDocument1.PrinterSettings.PrinterName = CMDialog1Print.PrinterSettings.PrinterName
                    BeginPage = CMDialog1Print.PrinterSettings.MinimumPage
                    LastPage = CMDialog1Print.PrinterSettings.MaximumPage
                    If CMDialog1Print.PrinterSettings.PrintRange = PrintRange.SomePages Then
                        BeginPage = CMDialog1Print.PrinterSettings.FromPage
                        LastPage = CMDialog1Print.PrinterSettings.ToPage
                    End If

                    printflag = Index '計算書ﾌﾟﾘﾝﾄ
                    Flog = PrintMain1() 'ﾌﾟﾚﾋﾞｭｰ印刷ｹﾞｯﾄ
                    ' Flog is a Short compared with True, which is -1. Only a return of -1 from
                    ' PrintMain1 starts printing.
                    If Flog = True Then
                        ' If the printer offers no A4 size, the previous paper size is kept.
                        For Each ps In PrintDocument1.PrinterSettings.PaperSizes

                            ' Find out the name of a paper that corresponds to the A4 format
                            If ps.Kind = PaperKind.A4 Then

                                ' Select the A4 page size
                                PrintDocument1.DefaultPageSettings.PaperSize = ps
                                Exit For

                            End If

                        Next

                        ' The calculation report is always printed in portrait.
                        PrintDocument1.DefaultPageSettings.Landscape = False
                        If P_Size.Kozo <> 2 Then '躯体以外
                            '公示情報
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            Call koujiDlg.ShowDialog()
                        End If
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        ' Copies are made by calling Print once per copy. BeginPrint and EndPrint
                        ' run around each call, so the font, pen and brush are created and
                        ' disposed once per copy.
                        For i = 1 To Numcopies
                            PrintDocument1.Print()
                        Next

                    End If
                End If
                Prtimage.Close()
            Case 1 '印刷項目
                SYSTani.ShowDialog()
            Case 2 '余白の設定
                Margin_Renamed.ShowDialog()
            Case 3 '印刷イメージ
                ' printflag 3 marks preview only. Case 0 sets it to 0 for actual printing.
                printflag = Index '計算書ﾌﾟﾘﾝﾄ
                If P_Size.Kozo <> 2 Then '躯体以外
                    '公示情報
                    Call koujiDlg.ShowDialog()
                End If

                Prtimage.Show()
        End Select
        Exit Sub

ErrorHandler:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Prtimage.Close()
    End Sub
    Public Sub mnuPrintToWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintToWord.Click
        Dim wordName As String
        Dim doc_fname As String
        Dim Front_Max As Integer
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If P_Size.Kozo = 2 Then  '健全性評価時
            ' Front_Max depends on the structure type, LevelFlag and the special-condition flags,
            ' and is passed to PrintReport2.
            Front_Max = IIf(LevelFlag = 1, 1288, 1410)
        Else
            If LevelFlag = 1 Then  '常時のみの場合
                If LiquidFlag = 1 Or (LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0) Or
                    KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Then
                    Front_Max = 4082
                Else
                    Front_Max = 3883
                End If
            Else
                If LiquidFlag = 1 Or (LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0)) Or
                        KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or RyudoFlag = 1 Or TibanFlag = 1 Then
                    Front_Max = 5098
                Else
                    Front_Max = 3762
                End If
            End If
        End If

        ' The form stays disabled while Word is driven, and it is re-enabled on the failure path
        ' and at the end.
        Me.Enabled = False
        If P_Size.Kozo = 2 Then  '健全性評価時
            doc_fname = My.Application.Info.DirectoryPath & "\template\" & IIf(LevelFlag = 1, "Inrou01.dot", "Inrou02.dot")
        Else
            doc_fname = My.Application.Info.DirectoryPath & "\template\" & IIf(LevelFlag = 1, "PC01.dot", "PC02.dot")
        End If

        '*** Wordの起動
        On Error Resume Next
        objWord = CreateObject("Word.Application")
        objWord.Visible = False
        objDoc = objWord.Documents.add(doc_fname)
        '=== ワードプロセッサ例外 ===
        If Err.Number <> 0 Then
            Me.Enabled = True
            wordName = "ワードアプリケーションがインストールされていません。"
            wordName = wordName & vbCrLf & "出力できません。"
            wordName = wordName & New String(vbCrLf, 2) & "Example Systems Inc."
            MsgBox(wordName, vbExclamation)
            objDoc = Nothing
            objWord = Nothing
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        On Error GoTo 0

        ' On failure, Word is quit without saving. On success, Word is made visible and left
        ' running for the user. In both cases the references are then released.
        If Not basPrintRoutines.PrintReport2(Front_Max) Then

            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False
            objWord.Quit(False)
            objDoc = Nothing
            objWord = Nothing
        Else
            objWord.Visible = True
            objDoc = Nothing
            objWord = Nothing
        End If
        Me.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

	Public Sub mnuResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuResult.Click
        ' These menus are disabled while the result dialog is shown. Nothing in this handler
        ' re-enables them.
        mnuFile.Enabled = False
		mnuJoken.Enabled = False
		mnuCalc.Enabled = False
		Result.ShowDialog()
	End Sub
	
	Public Sub mnuSyusa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSyusa.Click
		Joken3Dlg.ShowDialog()
	End Sub
	
	Public Sub mnuTiban_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTiban.Click
		' The flag is set only while the modal soil log dialog is open, and it is cleared when the
		' dialog closes.
		Tiban_Renamed = 1
		土質柱状図.ShowDialog()
		Tiban_Renamed = 0
	End Sub
	
    Private Sub UpdateMenu(ByRef Filename As String)
        Dim i As Short
        Dim m_Item As ToolStripMenuItem

        '名前付きのファイルを上書き保存で閉じた場合
        If Me.mnuFile.DropDownItems.Count < 8 Then
            Me.mnuFile.DropDownItems.Add(New ToolStripSeparator)
        Else
            For i = 0 To Me.mnuFile.DropDownItems.Count - 1
                If Me.mnuFile.DropDownItems.Item(i).Text = Filename Then
                    Exit Sub
                End If
            Next
        End If
        m_Item = New ToolStripMenuItem
        m_Item.Text = Filename
        Me.mnuFile.DropDownItems.Add(m_Item)

    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        ' A page range starts at its first page; page 0 is the title and contents.
        currentPage = Math.Max(BeginPage, 1)

        printFont = New Font("ＭＳ 明朝", 72, _
            FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
        '公示情報
        linePen = New Pen(Color.Blue, 1.5)
        linePen.DashStyle = Drawing2D.DashStyle.Dot
        crossBrush = _
            New HatchBrush(HatchStyle.Cross, Color.Cyan, Color.White)

    End Sub
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings

    End Sub
    ' The following handler performs the actual printing.
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' PrintMain2 draws the page through g_p, so g_p must be set before each call.
        g_p = e
        PrintMain2()

    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

        printFont.Dispose()
        linePen.Dispose()
        crossBrush.Dispose()

        Cursor.Current = Cursors.Default
    End Sub
End Class
