' Fills a Word report (objDoc) for a box culvert seismic check by writing computed values into
' named bookmarks and drawing two dimensioned figures, reading shared data such as S_data, C_Size,
' P_Size, T_data, Inro, LevelFlag and TugiteType. PrintReport2 calls ProgressOpen, which shows the
' frmprogless dialog with frmProgless_DoWork as its DoWork handler and turns the dialog result
' into True or False. frmProgless_DoWork runs PrintInitialize and then the section writers in
' report order. Before each step, and before each subsection inside the writers that receive the
' worker, it reports progress through SetReportProgress and stops if cancellation is pending.
' SetReportProgress numbers the steps with the module counter p_prgCnt, which DoWork resets to 1
' at the start of every run. Level-2 output is written only when LevelFlag is 2, and the arrays
' hold level 1 at index 0 and level 2 at index 1.
Option Compare Text

Module basPrintInrou

#Region "モジュール領域"

#Region "Component Visual Basic(Office2010対応)"
    ''' <summary>
    ''' Progress value handed to ReportProgress as a running step count, not a percentage. DoWork
    ''' resets it to 1 and SetReportProgress adds 1 after each report, so a full run reports 1
    ''' through 26: 9 steps in DoWork, 6 in PrintReport03, 3 in PrintReport04, and 2 each in
    ''' PrintReport05, PrintReport06, PrintReport07_01 and PrintReport07.
    ''' </summary>
    Private p_prgCnt As Integer   '// inprogressでレポートを更新時にVbfromworkerへ渡す変数
    ''' <summary>
    ''' Two-valued flag for whether a file exists: 0 for no, 1 for yes.
    ''' </summary>
    Private Enum p_enmExist       '//ファイルの存在
        Exist_No = 0
        Exist_Yes = 1
    End Enum


    '/' ProgressOpen()
    '//****************************************************************************************
    '    機能：印刷処理のマクロ開始処理
    '    引数：参照 intTime：印刷時間
    '    戻値：True:処理成功 / False:処理例外
    '/****************************************************************************************/
    Private Function ProgressOpen(ByRef intTime As Integer) As Boolean

        ' The dialog is built with the window title, frmProgless_DoWork as the work handler, and
        ' intTime passed through unchanged; this function never assigns intTime itself.
        Dim p_prog As New frmprogless("可とうボックスカルバート耐震設計システム", New System.ComponentModel.DoWorkEventHandler(AddressOf frmProgless_DoWork), intTime)
        Dim retComp As DialogResult

        ' Starts as True, so any dialog result other than Cancel or Abort counts as success, not
        ' just OK.
        ProgressOpen = True

        ' ShowDialog blocks until the form closes. The branches below map its result: Cancel
        ' returns False, Abort shows the form's Error message and returns False, OK returns True.
        retComp = p_prog.ShowDialog()
        If retComp = Windows.Forms.DialogResult.Cancel Then
            ProgressOpen = False
        ElseIf retComp = Windows.Forms.DialogResult.Abort Then
            ' On Abort the exception comes from the form's Error property and only its Message
            ' reaches the user; the caller just sees False.
            Dim err As Exception = p_prog.Error
            MessageBox.Show("エラー: " & err.Message)
            ProgressOpen = False
        ElseIf retComp = Windows.Forms.DialogResult.OK Then
            Dim result As Integer = CInt(p_prog.Result)
            ProgressOpen = True
        End If
        ' Dispose comes only after Error and Result have been read, because both are read from
        ' this form instance.
        p_prog.Dispose()

    End Function

    '/' SetReportProgress()
    '//****************************************************************************************
    '    機能：レポート処理をバックグラウンドで行う
    '    引数：参照 Bw：Bacegroundworkder
    '          参照 strMsg：レポートするメッセージ
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub SetReportProgress(ByRef Bw As System.ComponentModel.BackgroundWorker, ByRef strmsg As String)
        ' The current p_prgCnt is sent before the increment below, so the first report of a run
        ' carries 1. The user-state text wraps the step name as 出力しています...<name>....
        Bw.ReportProgress(p_prgCnt, "出力しています..." & strmsg & "...")

        p_prgCnt = p_prgCnt + 1
    End Sub


    '/' frmProgless_DoWork()
    '//****************************************************************************************
    '     機能：印刷処理のメイン処理
    '     引数：sender
    '         ：Dowork イベント情報 iEvents
    '     戻値：
    '/****************************************************************************************/
    Private Sub frmProgless_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' With On Error Resume Next, an error raised here, or passed up from a called section
        ' writer that does not trap it, is skipped. Execution resumes at the next statement of
        ' this Sub, so a failing section is abandoned part-way, the following steps still run, and
        ' no exception leaves DoWork.
        On Error Resume Next

        Dim Gyonum As Long = 0                 '// 赤ハト改
        Dim lngRetCode As Long

        '// Progress処理用
        Dim Bw As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim MySet As Integer = CInt(e.Argument)

        ' Reset on every run because the counter is module-level and would otherwise continue from
        ' the previous run's last value.
        p_prgCnt = 1    ' カウンタ変数初期化

        'エラーとなる場合があるおまじない       
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True


        ' イニシャライズ
        Dim strString As String = "イニシャライズしています"
        ' Each step follows the same pattern: report the step name, check CancellationPending, and
        ' on a pending cancel set e.Cancel and leave before doing the step's work. Leaving this
        ' way skips the final field update and bookmark selection, and the field codes stay shown.
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' PrintInitialize runs first so that the S0000_Work01 work area is set up before any
            ' section writes to the document.
            PrintInitialize()
        End If
        '　「3．設計条件」
        strString = "「3．設計条件」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' Section writers that receive bw and e check for cancellation between their own
            ' subsections. When one of them sets e.Cancel and returns, control comes back here,
            ' and the next step's CancellationPending check, still True, ends DoWork.
            PrintReport03(Bw, e)
        End If
        ' 「4．地盤条件」
        strString = "「4．地盤条件」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport04(Bw, e)
        End If
        '　「5．地盤振動の波長･変位振幅の計算」
        strString = "「5．地盤振動の波長･変位振幅の計算」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport05(Bw, e)
        End If
        '/*　「6．地盤に生じるひずみの算定」*/
        strString = "「6．地盤に生じるひずみの算定」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport06(Bw, e)
        End If
        '/*　「7．地震動による抜き出し量の算定」*/
        strString = "「7．地震動による抜き出し量の算定」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport07_01(Bw, e)
        End If
        '/*　「8．地震動による屈曲角の算定」*/
        strString = "「8．地震動による屈曲角の算定」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport07(Bw, e)
        End If
        '/*　「9．計算結果」*/
        strString = "「9．計算結果」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' PrintReport08 and PrintReport09 take no worker, so once started they run to the end
            ' without further cancellation checks.
            PrintReport08()
        End If
        '/*　「10．照査結果一覧表」*/
        strString = "「10．照査結果一覧表」"
        SetReportProgress(Bw, strString)
        If Bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            PrintReport09()
        End If

        ''フィールドを更新する
        'アレンジ
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False      '非表示
        ' Field codes are hidden again just before this call; they were switched on at the start
        ' and between the drawings. The update recalculates the document's fields after every
        ' bookmark has been filled, which is why it comes last.
        objDoc.Fields.Update()

        ' Selects the same S0000_Work01 bookmark that PrintInitialize was given, leaving the
        ' selection there at the end of the run.
        objDoc.Bookmarks("S0000_Work01").select()

    End Sub
#End Region

    '/' PrintReport2
    '//****************************************************************************************
    '    機能：「印刷処理」メイン処理
    '    引数：参照 intTime：印刷時間
    '    戻値：True：成功 / False:失敗
    '/****************************************************************************************/
    Public Function PrintReport2(ByRef intTime As Integer) As Boolean

        ' Returns True only when ProgressOpen reports success; intTime is handed through by
        ' reference.
        PrintReport2 = False
        If ProgressOpen(intTime) Then
            PrintReport2 = True
        End If
    End Function


    '/' PrintInitialize()
    '//****************************************************************************************
    '    機能：作業領域の初期化
    '    引数：なし
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintInitialize()

        ' Passes the work-area bookmark name; the end of DoWork selects this same bookmark.
        InitializeShapes("S0000_Work01")

    End Sub



    '/' PrintReport03
    '//****************************************************************************************
    '    機能：「3．設計条件」の印刷処理
    '    引数：なし
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport03(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim intShapeCount As Integer
        Dim objShape(), objChar As Object
        Dim objShapes As New Collection, dblRate, dblR As Single
        Dim shtIdx As Short
        Dim ptZahyo(4) As points
        Dim ptZahyo2(1) As points
        Dim ptTextBox As p_TextBox
        Dim Gyonum As Integer = 0                 '// 改行用
        Dim lngRetCode As Long                  '// 関数戻り値判定
        Dim dblMaxSize(1), sngPaperX, sngPaperY As Single
        Dim strKbn(1) As String

        '「3－1 構造形式」
        Dim strString As String = "「3－1 構造形式」"
        ' Every subsection below repeats DoWork's report-then-check pattern. A cancel exits this
        ' Sub with e.Cancel set, and DoWork then stops at its next check.
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            '2006/7/25　構造形式の判定
            strString = "S0301_StructureType"
            ' TugiteType 2 writes the full-width text ５０; every other value, including 0 and 1,
            ' writes １０.
            SetTextToBookmark(strString, IIf(TugiteType = 2, "５０", "１０"))
        End If

        '「3－2 構造物の種類」
        strString = "「3－2 構造物の種類」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            strString = "S0101_ShapeType"
            ' Always prefixed with 1層. P_Size.Kata 1 gives 1連 and any other value gives 2連, the
            ' same split the drawing below uses.
            SetTextToBookmark(strString, "1層" & IIf(P_Size.Kata = 1, "1連", "2連"))
        End If

        '「3－3 形状寸法」
        strString = "「3－3 形状寸法」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            '*************** 赤ハト改**************** 
            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False      '非表示
            '/*****************************************/
            '寸法図
            '（描画）
            If C_Size.Bo > 0 And C_Size.Ho > 0 Then
                ' Scale search for the cross-section. dblR grows in steps of 10 until either the
                ' figure's right edge reaches the printable right edge (PageWidth minus
                ' RightMargin) or its height reaches 340; it is then stepped back and refined in
                ' steps of 1. The guard on positive Bo and Ho keeps the loops finite; without it
                ' dblR stays 0 and the figure collapses to a point.
                dblR = 0
                dblMaxSize(0) = 0 : dblMaxSize(1) = 0
                '// 描画倍率の計算
                Do Until dblMaxSize(0) >= (objDoc.PageSetup.PageWidth - objDoc.PageSetup.RightMargin) Or dblMaxSize(1) >= 340
                    dblR = dblR + 10
                    dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + (((C_Size.Bo / 2)) * dblR) + 80 + 5 + 50
                    dblMaxSize(1) = ((C_Size.Ho) * dblR) + 5 + 60
                    ' 倍率を上げ、計算を繰り返す
                Loop
                ' 倍率を戻し、１つずつ上げていく
                dblR = dblR - 10
                ' Fine pass from the last multiple of 10 that fitted. Example with PageWidth 595,
                ' RightMargin 72 (limit 523), Bo 3 and Ho 2.5: the coarse pass stops at 70
                ' (297.5+105+135 = 537.5), steps back to 60, the fine pass stops at 61 (524), and
                ' dblR ends at 60, whose width of 522.5 still fits.
                dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + (((C_Size.Bo / 2)) * dblR) + 80 + 5 + 50
                dblMaxSize(1) = ((C_Size.Ho) * dblR) + 5 + 60
                Do Until dblMaxSize(0) >= (objDoc.PageSetup.PageWidth - objDoc.PageSetup.RightMargin) Or dblMaxSize(1) >= 340
                    dblR = dblR + 1
                    dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + (((C_Size.Bo / 2)) * dblR) + 80 + 5 + 50
                    dblMaxSize(1) = ((C_Size.Ho) * dblR) + 5 + 60
                Loop
                ' Steps back once more so dblR is the last value that reached neither limit. If
                ' the figure already reaches a limit at scale 0, the fine loop never runs and this
                ' step leaves dblR at −1.
                dblR = dblR - 1
            End If
            ' Outline of the box as five points, clockwise from the top-left corner. It is centred
            ' on the page's horizontal middle, with its top at Y 300 and Y increasing downward;
            ' the fifth point repeats the first to close the shape. Every size is a C_Size value
            ' multiplied by dblR.
            ptZahyo(0).X = objDoc.PageSetup.PageWidth / 2 - (C_Size.Bo / 2 * dblR)
            ptZahyo(0).Y = 300
            ptZahyo(1).X = ptZahyo(0).X + C_Size.Bo * dblR
            ptZahyo(1).Y = ptZahyo(0).Y
            ptZahyo(2).X = ptZahyo(1).X
            ptZahyo(2).Y = ptZahyo(1).Y + C_Size.Ho * dblR
            ptZahyo(3).X = ptZahyo(2).X - C_Size.Bo * dblR
            ptZahyo(3).Y = ptZahyo(2).Y
            ptZahyo(4).X = ptZahyo(0).X
            ptZahyo(4).Y = ptZahyo(0).Y
            ' Each shape returned by a drawing call is kept in objShapes in drawing order.
            objShapes.Add(DrawBoxculvert("S0302_Keijou", ptZahyo, dblR))

            ' 図面右上の引出線
            ptZahyo2(0).X = ptZahyo(1).X + 5
            ' Leaders on the right start 5 past the outline. The top and bottom leaders run 80 to
            ' reach the overall-height dimension line at +80, and the two slab leaders below run
            ' 20 to reach the slab dimension lines at +20.
            ptZahyo2(0).Y = ptZahyo(1).Y
            ptZahyo2(1).X = ptZahyo2(0).X + 80
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

            ' 上床版外側長さ
            ptZahyo2(0).X = ptZahyo(1).X + 5
            ' Placed at depth T1*dblR, the underside of the top slab, which is where the T1
            ' dimension ends and the Hi dimension starts.
            ptZahyo2(0).Y = ptZahyo(1).Y + C_Size.T1 * dblR
            ptZahyo2(1).X = ptZahyo2(0).X + 20
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

            ' 底床版外側長さ
            ptZahyo2(0).X = ptZahyo(2).X + 5
            ' Placed T2*dblR above the bottom edge, the boundary between the Hi and T2 dimensions.
            ptZahyo2(0).Y = ptZahyo(2).Y - C_Size.T2 * dblR
            ptZahyo2(1).X = ptZahyo2(0).X + 20
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

            ' 図面右下の引出線
            ptZahyo2(0).X = ptZahyo(2).X + 5
            ptZahyo2(0).Y = ptZahyo(2).Y
            ptZahyo2(1).X = ptZahyo2(0).X + 80
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))
            '赤ハト改
            '１連
            If P_Size.Kata = 1 Then
                ' 図面左下の引出線
                ptZahyo2(0).X = ptZahyo(3).X
                ' Vertical extension lines below the bottom edge start 5 under it. The 60-long
                ' ones at the outer corners reach the overall-width row at +60, and the 40-long
                ' ones at the wall faces reach the rows at +20 and +40. In the single-cell case
                ' both walls use T3.
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 60
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 左内スパン寸法値
                ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 右内スパン寸法値
                ptZahyo2(0).X = ptZahyo(2).X - C_Size.T3 * dblR
                ' The right inner face is measured back from the right corner by T3, the same
                ' thickness as the left wall in this single-cell branch.
                ptZahyo2(0).Y = ptZahyo(2).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 図面右下の引出線
                ptZahyo2(0).X = ptZahyo(2).X
                ptZahyo2(0).Y = ptZahyo(2).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 60
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))
            Else            '２連
                ' 図面左下の引出線
                ptZahyo2(0).X = ptZahyo(3).X
                ' Two-cell case: the same corner and left-wall lines, plus the faces of the centre
                ' wall at T3+Bi1 and T3+Bi1+T4 from the left, and the right wall face at T5 from
                ' the right corner.
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 60
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 左内スパン寸法値
                ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 中柱の長さ
                ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1) * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 右内スパン寸法値
                ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1 + C_Size.T4) * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 右側壁の内側
                ptZahyo2(0).X = ptZahyo(2).X - C_Size.T5 * dblR
                ' The right wall uses T5 here, so in this branch its thickness can differ from the
                ' left wall's T3. Its face is placed from the right corner rather than by adding
                ' up the spans.
                ptZahyo2(0).Y = ptZahyo(2).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 40
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

                ' 図面右下の引出線
                ptZahyo2(0).X = ptZahyo(2).X
                ptZahyo2(0).Y = ptZahyo(2).Y + 5
                ptZahyo2(1).X = ptZahyo2(0).X
                ptZahyo2(1).Y = ptZahyo2(0).Y + 60
                objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))
            End If
            ' 土かぶり
            ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + C_Size.C) * dblR
            ' Vertical line offset T3+C from the left edge, starting 5 above the top of the bottom
            ' slab and rising half the inner height Hi. It ends 5 above the row where the haunch
            ' dimension line is drawn further down.
            ptZahyo2(0).Y = ptZahyo(3).Y - C_Size.T2 * dblR - 5
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y - C_Size.Hi / 2 * dblR
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

            ' 矢印（温土かぶり）
            ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR + 5
            ' Horizontal line at height T2+C above the bottom edge, running from 5 right of the
            ' left inner face across half the inner width. The half width uses Bi for one cell and
            ' Bi1, the left cell, for two.
            ptZahyo2(0).Y = ptZahyo(3).Y - (C_Size.T2 + C_Size.C) * dblR
            ptZahyo2(1).X = ptZahyo2(0).X + (IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) / 2 * dblR)
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine("S0302_Keijou", ptZahyo2))

            ' 寸法線（上床版厚）
            ptZahyo2(0).X = ptZahyo(1).X + 20
            ptZahyo2(0).Y = ptZahyo(1).Y
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y + C_Size.T1 * dblR
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            ' 寸法線（内空高さ）
            ptZahyo2(0).X = ptZahyo(1).X + 20
            ptZahyo2(0).Y = ptZahyo(1).Y + C_Size.T1 * dblR
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y + C_Size.Hi * dblR
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            ' 寸法線（底床版厚）
            ptZahyo2(0).X = ptZahyo(2).X + 20
            ptZahyo2(0).Y = ptZahyo(2).Y - C_Size.T2 * dblR
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y + C_Size.T2 * dblR
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            ' 寸法線（全体高さ）
            ptZahyo2(0).X = ptZahyo(1).X + 80
            ' The overall height Ho sits farther out at +80, at the tips of the 80-long leaders.
            ptZahyo2(0).Y = ptZahyo(1).Y
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y + C_Size.Ho * dblR
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            If P_Size.Kata = 1 Then
                ' 寸法線（左側壁厚）
                ptZahyo2(0).X = ptZahyo(3).X
                ' Horizontal dimension rows under the box, measured down from the bottom edge:
                ' wall thicknesses at +20, inner spans at +40, overall width at +60.
                ptZahyo2(0).Y = ptZahyo(3).Y + 20
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.T3 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（内空幅）
                ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 40
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.Bi * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（右側壁厚）
                ptZahyo2(0).X = ptZahyo(2).X - C_Size.T3 * dblR
                ptZahyo2(0).Y = ptZahyo(2).Y + 20
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.T3 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（全体幅）
                ptZahyo2(0).X = ptZahyo(3).X
                ptZahyo2(0).Y = ptZahyo(3).Y + 60
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.Bo * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))
            Else        '２連
                ' 寸法線（左側壁厚）
                ptZahyo2(0).X = ptZahyo(3).X
                ptZahyo2(0).Y = ptZahyo(3).Y + 20
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.T3 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（左内空幅）
                ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR
                ptZahyo2(0).Y = ptZahyo(3).Y + 40
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.Bi1 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（中壁厚）
                ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1) * dblR
                ' The centre wall thickness T4 goes on the +20 row, starting where the left span
                ' Bi1 ends.
                ptZahyo2(0).Y = ptZahyo(3).Y + 20
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.T4 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（右内空幅）
                ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1 + C_Size.T4) * dblR
                ' The right span Bi2 on the +40 row starts after T3+Bi1+T4 from the left edge,
                ' while the right wall segment is placed from the right corner using T5.
                ptZahyo2(0).Y = ptZahyo(3).Y + 40
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.Bi2 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（右側壁厚）
                ptZahyo2(0).X = ptZahyo(2).X - C_Size.T5 * dblR
                ptZahyo2(0).Y = ptZahyo(2).Y + 20
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.T5 * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

                ' 寸法線（全体幅）
                ptZahyo2(0).X = ptZahyo(3).X
                ptZahyo2(0).Y = ptZahyo(3).Y + 60
                ptZahyo2(1).X = ptZahyo2(0).X + C_Size.Bo * dblR
                ptZahyo2(1).Y = ptZahyo2(0).Y
                objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))
            End If

            ' 寸法線（ハンチ）
            ptZahyo2(0).X = ptZahyo(3).X + C_Size.T3 * dblR
            ' Haunch dimension: a horizontal line of length C starting at the left inner face, at
            ' half the inner height above the bottom slab.
            ptZahyo2(0).Y = ptZahyo(3).Y - (C_Size.T2 + C_Size.Hi / 2) * dblR
            ptZahyo2(1).X = ptZahyo2(0).X + C_Size.C * dblR
            ptZahyo2(1).Y = ptZahyo2(0).Y
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            ' 矢印（温土かぶり）
            ptZahyo2(0).X = ptZahyo(3).X + (C_Size.T3 + IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) / 2) * dblR
            ' Vertical dimension of length C rising from the top of the bottom slab at the middle
            ' of the left span (Bi or Bi1, halved).
            ptZahyo2(0).Y = ptZahyo(3).Y - C_Size.T2 * dblR
            ptZahyo2(1).X = ptZahyo2(0).X
            ptZahyo2(1).Y = ptZahyo2(0).Y - C_Size.C * dblR
            objShapes.Add(SetDrawLine3("S0302_Keijou", ptZahyo2, 0))

            'テキストの設定
            ' 上床版外側長さ値
            ptTextBox.Left = ptZahyo(1).X + 20 + 5
            ' Value labels are boxes 50 wide and 18 high. Right-side labels sit 5 past their
            ' dimension line and are centred on its segment: Top = segment start + (segment length
            ' − 18)/2. Example: T1 0.3 at dblR 60 gives an 18-long segment, so the box top equals
            ' the segment top.
            ptTextBox.Top = ptZahyo(1).Y + (C_Size.T1 * dblR - 18) / 2
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T1, "#,##0.000"), "Left"))

            ' 図面左内側柱高さ値
            ptTextBox.Left = ptZahyo(1).X + 20 + 5
            ' The Hi label is centred between the underside of the top slab and the top of the
            ' bottom slab.
            ptTextBox.Top = ptZahyo(1).Y + C_Size.T1 * dblR + (C_Size.Hi * dblR - 18) / 2
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Hi, "#,##0.000"), "Left"))

            ' 底床版外側長さ値
            ptTextBox.Left = ptZahyo(1).X + 20 + 5
            ptTextBox.Top = ptZahyo(2).Y - C_Size.T2 * dblR + (C_Size.T2 * dblR - 18) / 2
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T2, "#,##0.000"), "Left"))

            ' 全体高さ値
            ptTextBox.Left = ptZahyo(1).X + 80 + 5
            ' The Ho label goes beside the +80 line, centred on the whole height.
            ptTextBox.Top = ptZahyo(1).Y + (C_Size.Ho * dblR - 18) / 2
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Ho, "#,##0.000"), "Left"))
            '*************** 赤ハト改**************** 
            If P_Size.Kata = 1 Then
                ' 左内スパン寸法値
                ptTextBox.Left = ptZahyo(3).X + ((C_Size.T3 * dblR - 50) / 2)
                ' Labels under the box are centred horizontally: Left = segment start + (segment
                ' length − 50)/2. Tops at +2, +22 and +42 place each 18-high box directly above
                ' the dimension rows at +20, +40 and +60.
                ptTextBox.Top = ptZahyo(3).Y + 2
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T3, "#,##0.000"), "Center"))

                ' 内空スパン寸法値
                ptTextBox.Left = ptZahyo(3).X + C_Size.T3 * dblR + ((C_Size.Bi * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 22
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Bi, "#,##0.000"), "Center"))

                ' 右内スパン寸法値
                ptTextBox.Left = ptZahyo(2).X - C_Size.T3 * dblR + ((C_Size.T3 * dblR - 50) / 2)
                ' The right wall label is placed from the right corner, mirroring the left one.
                ptTextBox.Top = ptZahyo(2).Y + 2
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T3, "#,##0.000"), "Center"))

                ' 外空高さ値
                ptTextBox.Left = ptZahyo(3).X + ((C_Size.Bo * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 42
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Bo, "#,##0.000"), "Center"))
            Else        '２連

                ' 左内スパン寸法値
                ptTextBox.Left = ptZahyo(3).X + ((C_Size.T3 * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 2
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T3, "#,##0.000"), "Center"))

                ' 内空スパン寸法値
                ptTextBox.Left = ptZahyo(3).X + C_Size.T3 * dblR + ((C_Size.Bi1 * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 22
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Bi1, "#,##0.000"), "Center"))

                ' 中壁の長さ
                ptTextBox.Left = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1) * dblR + ((C_Size.T4 * dblR - 50) / 2)
                ' The centre wall label goes on the +2 row, over the T4 segment that starts after
                ' T3+Bi1.
                ptTextBox.Top = ptZahyo(3).Y + 2
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T4, "#,##0.000"), "Center"))

                ' 内空スパン寸法値
                ptTextBox.Left = ptZahyo(3).X + (C_Size.T3 + C_Size.Bi1 + C_Size.T4) * dblR + ((C_Size.Bi2 * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 22
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Bi2, "#,##0.000"), "Center"))

                ' 右内スパン寸法値
                ptTextBox.Left = ptZahyo(2).X - C_Size.T5 * dblR + ((C_Size.T5 * dblR - 50) / 2)
                ' In the two-cell case the right wall label shows T5, matching the T5 segment
                ' drawn on the +20 row.
                ptTextBox.Top = ptZahyo(2).Y + 2
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.T5, "#,##0.000"), "Center"))

                ' 外空高さ値
                ptTextBox.Left = ptZahyo(3).X + ((C_Size.Bo * dblR - 50) / 2)
                ptTextBox.Top = ptZahyo(3).Y + 42
                ptTextBox.Width = 50
                ptTextBox.Height = 18
                objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.Bo, "#,##0.000"), "Center"))
            End If
            ' 土かぶり値
            ptTextBox.Left = ptZahyo(3).X + C_Size.T3 * dblR + ((C_Size.C * dblR - 50) / 2)
            ' The haunch value C sits directly on top of the haunch dimension line: its Top is the
            ' line's height minus the box height of 18.
            ptTextBox.Top = ptZahyo(3).Y - (C_Size.T2 + C_Size.Hi / 2) * dblR - 18
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.C, "#,##0.000"), "Center"))
            ' 土かぶり値
            ptTextBox.Left = ptZahyo(3).X + (C_Size.T3 + IIf(P_Size.Kata = 1, C_Size.Bi, C_Size.Bi1) / 2) * dblR + 5
            ' Second label for C, placed 5 right of the vertical C dimension at mid-span and
            ' centred on its length.
            ptTextBox.Top = ptZahyo(3).Y - (C_Size.T2 + C_Size.C) * dblR + ((C_Size.C * dblR - 18) / 2)
            ptTextBox.Width = 50
            ptTextBox.Height = 18
            objShapes.Add(SetTextBox("S0302_Keijou", ptTextBox, FormatNumber(C_Size.C, "#,##0.000"), "Left"))

            ' 描画
            ReDim objShape(objShapes.Count - 1)
            For shtIdx = 0 To UBound(objShape)
                objShape(shtIdx) = objShapes.Item(shtIdx + 1)                ' 配列に格納
            Next

            ' Field codes are hidden for the drawing, from before the scale search, and shown
            ' again here; DoWork hides them for good before the final field update.
            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True '表示                        
        End If

        '「3－4 継手寸法」
        strString = "「3－4 継手寸法」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Writes empty text to the bookmarks of the two joint types that do not match TugiteType,
        ' leaving the matching bookmark untouched. A value outside 0 to 2 touches none of them.
        Select Case TugiteType
            Case 0
                SetTextToBookmark("S0304_TugiteType2", "")
                SetTextToBookmark("S0304_TugiteType3", "")
            Case 1
                SetTextToBookmark("S0304_TugiteType1", "")
                SetTextToBookmark("S0304_TugiteType3", "")
            Case 2
                SetTextToBookmark("S0304_TugiteType1", "")
                SetTextToBookmark("S0304_TugiteType2", "")
        End Select

        '「3－5 地域・地盤」
        strString = "「3－5 地域・地盤」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Area class letter: Tiki 0, 1 and 2 give the full-width letters Ａ, Ｂ and Ｃ; any other
        ' value leaves strKbn(0) unset.
        Select Case S_data.Tiki
            Case 0
                strKbn(0) = "Ａ"
            Case 1
                strKbn(0) = "Ｂ"
            Case 2
                strKbn(0) = "Ｃ"
        End Select
        ' Printing sets the area factor cz in the shared S_data as a side effect: 1.0, 0.85 or 0.7
        ' for Tiki 0, 1 or 2. Any other value keeps the existing cz, which is then printed with
        ' two decimals.
        Select Case S_data.Tiki
            Case 0
                S_data.cz = 1.0#
            Case 1
                S_data.cz = 0.85#
            Case 2
                S_data.cz = 0.7#
        End Select
        SetTextToBookmark("S0303_AreaType", strKbn(0))
        SetTextToBookmark("S0303_AreaConst", FormatNumber(S_data.cz, "#,##0.00"))
        '赤ハト改
        If S_data.Tg < 0.2 Then
            ' Ground class from the natural period Tg, using strict less-than bounds. Below 0.2
            ' gives Ⅰ with factor 0.8, below 0.6 gives Ⅱ with 1.0, and anything else, including
            ' exactly 0.6, gives Ⅲ with 1.2. Example: Tg 0.45 gives Ⅱ and 1.0, and Tg exactly 0.2
            ' also gives Ⅱ.
            strKbn(0) = "Ⅰ"
            strKbn(1) = "0.8"
        ElseIf S_data.Tg < 0.6 Then
            strKbn(0) = "Ⅱ"
            strKbn(1) = "1.0"
        Else
            strKbn(0) = "Ⅲ"
            strKbn(1) = "1.2"
        End If
        SetTextToBookmark("S0303_JibanType", strKbn(0))
        SetTextToBookmark("S0303_JibanConst", FormatNumber(strKbn(1), "#,##0.0"))
        ' Type_W 1 writes the water level hw; any other value empties the groundwater bookmark
        ' instead.
        If S_data.Type_W = 1 Then
            SetTextToBookmark("S0303_Hw", FormatNumber(S_data.hw, "#,##0.000"))
        Else
            SetTextToBookmark("S0303_Groundwater", "")
        End If

        ' 「3－6 地震力の設計方法」
        strString = "「3－6 地震力の設計方法」"
        ' Section 3-6 only reports progress and checks for cancellation; nothing is written for it
        ' here.
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub


    '/*****************************************************************************

    ' 機能     ： 地盤条件部のデータを出力する
    '
    ' 機能説明 ： 地盤条件部の描画を行い、計算項目データを入力する
    '
    ' 返り値   ： なし
    '
    '*****************************************************************************/
    Private Sub PrintReport04(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim ptPoints(3) As points
        Dim shtIndex As Short
        Dim dblMaxSize(1), dblRate As Single
        Dim strKbn(0) As String  ' 区間区分用
        Dim strTG() As String
        Dim strString As String


        Dim Gyonum As Long = 0                 '// 改行用

        ' Builds the size caption □－Bi×Hi×L from P_Size, not C_Size. Each number becomes text when
        ' it is assigned to the String array, so Bi 2, Hi 1.5 and L 2 give □－2×1.5×2.
        ReDim strTG(5)

        strTG(0) = "□－"
        strTG(1) = P_Size.Bi
        strTG(2) = "×"
        strTG(3) = P_Size.Hi
        strTG(4) = "×"
        strTG(5) = P_Size.L
        SetTextToBookmark("S0400_Size", System.String.Concat(strTG))

        ' 「4－1 計算モデルの設定」
        strString = "「4－1 計算モデルの設定」"
        ' Unlike PrintReport03, subsections 4-2 and 4-3 are nested inside this Else, so a cancel
        ' at this point skips all of them.
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False '非表示
            ' begin  --------------------------------------------------------------- '
            ' 土質一般図の描画
            ' /* 起点作成 */
            ptPoints(0).X = objDoc.PageSetup.PageWidth / 2 - 230
            ' Frame for the soil figure: 460 wide, centred on the page, with its top at Y 130 and
            ' its bottom at the printable bottom (PageHeight − BottomMargin).
            ptPoints(0).Y = 130
            ptPoints(1).X = objDoc.PageSetup.PageWidth / 2 + 230
            ptPoints(1).Y = ptPoints(0).Y
            ptPoints(2).X = ptPoints(1).X
            ptPoints(2).Y = objDoc.PageSetup.PageHeight - objDoc.PageSetup.BottomMargin
            ptPoints(3).X = ptPoints(0).X
            ptPoints(3).Y = ptPoints(2).Y

            '  図面の縮小
            If C_Size.Bo > 0 And S_data.h > 0 Then
                ' Same two-pass scale search as in PrintReport03, driven by Bo and the layer
                ' height S_data.h, with the height limit at the printable bottom instead of 340.
                ' Example with PageWidth 595, PageHeight 842, margins 72, h 20 and Bo 3: the
                ' coarse pass stops at 30 (130+600+41 = 771 ≥ 770), the fine pass from 20 stops at
                ' 30 again, and dblRate ends at 29 (width 511, height 751). The scale and the
                ' frame are both passed to DrawDosituzu1.
                dblRate = 0
                dblMaxSize(0) = 0 : dblMaxSize(1) = 0
                Do Until dblMaxSize(0) >= (objDoc.PageSetup.PageWidth - objDoc.PageSetup.RightMargin) Or _
                         dblMaxSize(1) >= (objDoc.PageSetup.PageHeight - objDoc.PageSetup.BottomMargin)
                    dblRate = dblRate + 10
                    dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + 230 / 2 + (((C_Size.Bo / 2)) * dblRate) + 15 + 40
                    dblMaxSize(1) = ptPoints(0).Y + (S_data.h * dblRate) + 5 + 36
                Loop
                dblRate = dblRate - 10
                dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + 230 / 2 + (((C_Size.Bo / 2)) * dblRate) + 15 + 40
                dblMaxSize(1) = ptPoints(0).Y + (S_data.h * dblRate) + 5 + 36
                Do Until dblMaxSize(0) >= (objDoc.PageSetup.PageWidth - objDoc.PageSetup.RightMargin) Or _
                         dblMaxSize(1) >= (objDoc.PageSetup.PageHeight - objDoc.PageSetup.BottomMargin)
                    dblRate = dblRate + 1
                    dblMaxSize(0) = objDoc.PageSetup.PageWidth / 2 + 230 / 2 + (((C_Size.Bo / 2)) * dblRate) + 15 + 40
                    dblMaxSize(1) = ptPoints(0).Y + (S_data.h * dblRate) + 5 + 36
                Loop
                dblRate = dblRate - 1
            End If

            ' Same Tiki-to-letter mapping as in PrintReport03; an unmatched Tiki leaves the letter
            ' unset.
            Select Case S_data.Tiki
                Case 0
                    strKbn(0) = "Ａ"
                Case 1
                    strKbn(0) = "Ｂ"
                Case 2
                    strKbn(0) = "Ｃ"
            End Select

            SetTextToBookmark("S0401_AreaType", strKbn(0))
            ' 描画
            DrawDosituzu1("S0401_Image", ptPoints, dblRate, "図4－1 ボックスカルバートおよび土質一般図")
            ' end  --------------------------------------------------------------- '
            objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True     '表示

            ' 「4－2 地盤条件と地盤定数の設定」
            strString = "「4－2 地盤条件と地盤定数の設定」"
            SetReportProgress(bw, strString)
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            ' begin  --------------------------------------------------------------- '
            For shtIndex = 1 To 20
                ' Writes up to 20 layer rows. The bookmarks are numbered 01 to 20, while C_data is
                ' read from index 0. The loop ends as soon as the row number passes So_cnt, so
                ' layers beyond the twentieth are never printed.
                If shtIndex > So_cnt Then
                    Exit For
                End If
                ' 地質区分
                SetTextToBookmark("S0402_SouKbn" & Format(shtIndex, "00"), C_data(shtIndex - 1).Skbun)
                ' 土質
                SetTextToBookmark("S0402_SC" & Format(shtIndex, "00"), C_data(shtIndex - 1).SC)
                ' 層厚
                strString = "S0402_H" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).h, "#,##0.00"))
                ' 質量密度γt
                strString = "S0402_γt" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).rt1, "#,##0.0"))
                ' Ｎ値
                strString = "S0402_N" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).n, "#,##0.0"))
                ' 初期せん断弾性係数Vs
                strString = "S0402_Vs" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).Vs, "#,##0"))
                ' 固有周期T
                strString = "S0402_TG" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).Tg, "#,##0.000"))
                ' 平均単位体積重量(kN/m3)
                strString = "S0402_γteq" & Format(shtIndex, "00")
                SetTextToBookmark(strString, FormatNumber(C_data(shtIndex - 1).T_Syu, "#,##0.000"))
            Next

            ' With fewer than 20 layers, the unused rows So_cnt+1 to 20 are passed to
            ' TebleDelRange, anchored on the row-20 bookmark; with So_cnt 0 that is rows 1 to 20.
            If So_cnt < 20 Then
                TebleDelRange("S0402_SouKbn20", So_cnt + 1, 20, 1)
            End If

            ' 補正層の層厚 m
            strString = "S0402_H21"
            ' Row 21 is filled from S_data rather than C_data.
            SetTextToBookmark(strString, FormatNumber(S_data.h, "#,##0.00"))
            ' 固有周期T
            strString = "S0402_TG21"
            SetTextToBookmark(strString, FormatNumber(S_data.Tg, "#,##0.000"))
            ' 平均単位体積重量(kN/m3)
            strString = "S0402_γteq21"
            SetTextToBookmark(strString, FormatNumber(S_data.T_Syu, "#,##0.000"))

            ' 固有周期TG
            SetTextToBookmark("S0402_Ts01", Format(S_data.Tg, "0.000;(-0.000)"))
            ' Ts
            SetTextToBookmark("S0402_Ts02", FormatNumber(S_data.Ts, "#,##0.000"))
            ' せん断弾性波到達時間
            SetTextToBookmark("S0402_Ts03", Format(S_data.Ta, "#0.00"))
            ' 対象層の層厚
            SetTextToBookmark("S0402_VDS01", Format(S_data.h, "0.00;(-0.00)"))
            ' Ts(sec)
            SetTextToBookmark("S0402_VDS02", Format(S_data.Ts, "0.000;(-0.000)"))
            ' 対象層のｾﾝ断弾性波速度
            SetTextToBookmark("S0402_VDS03", FormatNumber(S_data.Vds, "#,##0"))
            ' 補正時用層の平均単位体積重量
            SetTextToBookmark("S0402_Gs01", Format(S_data.T_Syu, "0.00;(-0.00)"))
            ' 重力加速度
            SetTextToBookmark("S0402_Gs02", Format(9.8, "0.0;(-0.0)"))
            ' 対象層のｾﾝ断弾性波速度
            SetTextToBookmark("S0402_Gs03", Format(S_data.Vds, "0;(-0)"))
            ' 対象層のせん断弾性係数
            SetTextToBookmark("S0402_Gs04", FormatNumber(S_data.Gs, "#,##0"))
            ' Svの補正
            If S_data.SvChack = 1 Then
                ' SvChack 1 empties the S0402_SV bookmark; any other value leaves its template
                ' text in place.
                SetTextToBookmark("S0402_SV", "")
            End If

            ' 構造物表面位置から補正用層までの全層厚
            strString = "S0402_R_H"
            SetTextToBookmark(strString, FormatNumber(S_data.h, "#,##0.000"))
            ' 平均単位体積重量
            strString = "S0402_R_γteq"
            SetTextToBookmark(strString, FormatNumber(S_data.T_Syu, "#,##0.000"))

            ' 構造物表面位置から補正用層までの固有周期TG
            strString = "S0402_R_TG"
            SetTextToBookmark(strString, FormatNumber(S_data.Tg, "#,##0.000"))
            ' Ts
            strString = "S0402_R_Ts"
            SetTextToBookmark(strString, FormatNumber(S_data.Ts, "#,##0.000"))
            ' 表面波の速度
            strString = "S0402_R_VDS"
            SetTextToBookmark(strString, FormatNumber(S_data.Vds, "#,##0"))
            ' 補正用層のせん断弾性係数
            strString = "S0402_R_Gs"
            SetTextToBookmark(strString, FormatNumber(S_data.Gs, "#,##0"))
            ' Sv
            strString = "S0402_R_Sv"
            SetTextToBookmark(strString, FormatNumber(S_data.Sv(0), "#,##0.000"))
            ' The level-2 Sv is read from index 1 and printed only when LevelFlag is 2.
            If LevelFlag = 2 Then
                ' Sv（レベル2）
                strString = "S0402_R_Sv2"
                SetTextToBookmark(strString, FormatNumber(S_data.Sv(1), "#,##0.000"))
            End If
            ' 対象深さZ
            strString = "S0402_R_Z"
            SetTextToBookmark(strString, FormatNumber(S_data.Z, "#,##0.000"))

            ' end  --------------------------------------------------------------- '

            '     「4－3 ボックスカルバートの材料諸元」の出力
            strString = "「4－3 ボックスカルバートの材料諸元」"
            ' Once this progress step passes, the concrete strength Zai.SCK is printed, and Zai.Ec
            ' is multiplied by 0.0001 and printed to two bookmarks; for example, Ec 28000 becomes
            ' 2.80.
            SetReportProgress(bw, strString)
            If bw.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                ' 設計基準
                SetTextToBookmark("S0403_σck01", FormatNumber(Zai.SCK, "#,##0.0"))
                ' コンクリートの弾性係数01
                SetTextToBookmark("S0403_Ec01", FormatNumber(Zai.Ec * 0.0001, "#,##0.00"))
                ' コンクリートの弾性係数02
                SetTextToBookmark("S0403_Ec02", FormatNumber(Zai.Ec * 0.0001, "#,##0.00"))

                '2006/03/16 図7.20の注意書き　水平方向入力か、鉛直方向入力か

                '2006/02/02　剛結度情報追加
                If LevelFlag = 1 Then
                    SetTextToBookmark("S0403_ua_s01", FormatNumber(Inro.δa_s(0), "#,##0.0"))
                    SetTextToBookmark("S0403_ua01", FormatNumber(Inro.δa(0), "#,##0.0"))
                Else
                    SetTextToBookmark("S0403_ua_s01", FormatNumber(Inro.δa_s(0), "#,##0.0"))
                    SetTextToBookmark("S0403_ua_s02", FormatNumber(Inro.δa_s(1), "#,##0.0"))

                    SetTextToBookmark("S0403_ua01", FormatNumber(Inro.δa(0), "#,##0.0"))
                    SetTextToBookmark("S0403_ua02", FormatNumber(Inro.δa(1), "#,##0.0"))
                End If
                '水平方向入力の場合
                If LevelFlag = 1 Then
                    ' Decides whether the note for the horizontal allowable angle is printed. The
                    ' geometric angle 2·Arcsin(δa/1000 ÷ 2Bo), in radians, is compared with θha,
                    ' given in degrees, minutes and seconds and converted to radians, within
                    ' ±0.0005817764173314426. Example: δa 30 and Bo 3 give 2·Arcsin(0.005) ≈
                    ' 0.0100000, and θha 0°34'23" converts to about 0.0100017, which is inside the
                    ' band, so the note values are written.
                    If 2.0 * Arcsin(Inro.δa(0) / 1000 / (2.0 * C_Size.Bo)) - 0.0005817764173314426 <= (Inro.θha(0, 0) + Inro.θha(1, 0) / 60 + Inro.θha(2, 0) / 3600) * 3.14159265358979 / 180 And 2.0 * Arcsin(Inro.δa(0) / 1000 / (2.0 * C_Size.Bo)) + 0.0005817764173314426 >= (Inro.θha(0, 0) + Inro.θha(1, 0) / 60 + Inro.θha(2, 0) / 3600) * 3.14159265358979 / 180 Then
                        '図7.20の注意書き　a  b
                        SetTextToBookmark("S0403_θha201", Format(Inro.δa(0) / 1000, "0.000;(-0.000)"))

                        ' The second format section applies to negatives and contains its own
                        ' minus sign, so −1.5 prints as (-1.500).
                        SetTextToBookmark("S0403_θha202", Format(C_Size.Bo, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θha203", Format(Inro.θha_rad(0), "#0.00000"))
                        SetTextToBookmark("S0403_θha204", Format(Inro.θha_rad(0) * 180 / 3.14159265358979, "#0.00000"))
                    Else
                        ' Outside the band, the whole note bookmark S0403_θha2 is emptied instead.
                        SetTextToBookmark("S0403_θha2", "")
                    End If
                Else
                    ' Any LevelFlag other than 1 checks the level-2 values (index 1 of δa and
                    ' column 1 of θha), so with two levels only the level-2 note is printed.
                    If 2.0 * Arcsin(Inro.δa(1) / 1000 / (2.0 * C_Size.Bo)) - 0.0005817764173314426 <= (Inro.θha(0, 1) + Inro.θha(1, 1) / 60 + Inro.θha(2, 1) / 3600) * 3.14159265358979 / 180 And 2.0 * Arcsin(Inro.δa(1) / 1000 / (2.0 * C_Size.Bo)) + 0.0005817764173314426 >= (Inro.θha(0, 1) + Inro.θha(1, 1) / 60 + Inro.θha(2, 1) / 3600) * 3.14159265358979 / 180 Then
                        '図7.20の注意書き　a  b
                        SetTextToBookmark("S0403_θha201", Format(Inro.δa(1) / 1000, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θha202", Format(C_Size.Bo, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θha203", Format(Inro.θha_rad(1), "#0.00000"))
                        SetTextToBookmark("S0403_θha204", Format(Inro.θha_rad(1) * 180 / 3.14159265358979, "#0.00000"))
                    Else
                        SetTextToBookmark("S0403_θha2", "")
                    End If
                End If
                '鉛直方向入力の場合
                If LevelFlag = 1 Then
                    ' Same check for vertical input, with the overall height Ho in place of Bo and
                    ' θva in place of θha.
                    If 2.0 * Arcsin(Inro.δa(0) / 1000 / (2.0 * C_Size.Ho)) - 0.0005817764173314426 <= (Inro.θva(0, 0) + Inro.θva(1, 0) / 60 + Inro.θva(2, 0) / 3600) * 3.14159265358979 / 180 And 2.0 * Arcsin(Inro.δa(0) / 1000 / (2.0 * C_Size.Ho)) + 0.0005817764173314426 >= (Inro.θva(0, 0) + Inro.θva(1, 0) / 60 + Inro.θva(2, 0) / 3600) * 3.14159265358979 / 180 Then
                        '図7.20の注意書き　a  b
                        SetTextToBookmark("S0403_θva201", Format(Inro.δa(0) / 1000, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θva202", Format(C_Size.Ho, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θva203", Format(Inro.θva_rad(0), "#0.00000"))
                        SetTextToBookmark("S0403_θva204", Format(Inro.θva_rad(0) * 180 / 3.14159265358979, "#0.00000"))
                    Else
                        SetTextToBookmark("S0403_θva2", "")
                    End If
                Else
                    If 2.0 * Arcsin(Inro.δa(1) / 1000 / (2.0 * C_Size.Ho)) - 0.0005817764173314426 <= (Inro.θva(0, 1) + Inro.θva(1, 1) / 60 + Inro.θva(2, 1) / 3600) * 3.14159265358979 / 180 And 2.0 * Arcsin(Inro.δa(1) / 1000 / (2.0 * C_Size.Ho)) + 0.0005817764173314426 >= (Inro.θva(0, 1) + Inro.θva(1, 1) / 60 + Inro.θva(2, 1) / 3600) * 3.14159265358979 / 180 Then
                        '図7.20の注意書き　a  b
                        SetTextToBookmark("S0403_θva201", Format(Inro.δa(1) / 1000, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θva202", Format(C_Size.Ho, "0.000;(-0.000)"))

                        SetTextToBookmark("S0403_θva203", Format(Inro.θva_rad(1), "#0.00000"))
                        SetTextToBookmark("S0403_θva204", Format(Inro.θva_rad(1) * 180 / 3.14159265358979, "#0.00000"))
                    Else
                        SetTextToBookmark("S0403_θva2", "")
                    End If
                End If

                ' Level-1 allowable angles are always printed in degrees as rad × 180 / π, so 0.01
                ' rad gives 0.57296; level-2 angles are printed only when LevelFlag is 2.
                SetTextToBookmark("S0403_θha106", Format(Inro.θha_rad(0) * 180 / 3.14159265358979, "#0.00000"))
                SetTextToBookmark("S0403_θva106", Format(Inro.θva_rad(0) * 180 / 3.14159265358979, "#0.00000"))

                If LevelFlag = 2 Then
                    SetTextToBookmark("S0403_θha206", Format(Inro.θha_rad(1) * 180 / 3.14159265358979, "#0.00000"))
                    SetTextToBookmark("S0403_θva206", Format(Inro.θva_rad(1) * 180 / 3.14159265358979, "#0.00000"))
                End If

            End If
        End If

    End Sub


    '/' PrintReport05
    '//****************************************************************************************
    '    機能：「5. 地盤振動の波長･変位振幅の計算」
    '          「5－1 地盤振動の波長の計算」
    '          「5－2 地盤振動の変位振幅の計算」
    '    引数：参照 bw：Backgroundworker
    '          参照 e：イベント情報
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport05(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim Gyonum As Long = 0                 '// 改行用
        Dim strString As String

        ' 「5－1 地盤振動の波長の計算」
        strString = "「5－1 地盤振動の波長の計算」"
        ' Both subsections only print values already held in S_data and T_data; no calculation
        ' happens here.
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' 対象層のせん断弾性波速度Vds
            SetTextToBookmark("S0501_L101", Format(S_data.Vds, "0;(-0)"))
            ' Ts
            SetTextToBookmark("S0501_L102", Format(S_data.Ts, "0.000;(-0.000)"))
            ' L1
            SetTextToBookmark("S0501_L103", FormatNumber(T_data.L1, "#,##0.0"))
            ' 対象層のせん断弾性波速度Vbs
            SetTextToBookmark("S0501_L201", Format(S_data.Vbs, "0;(-0)"))
            ' Several values are printed to more than one bookmark (Ts here, and L1 and L2 twice
            ' more below), with each place in the template having its own bookmark name.
            SetTextToBookmark("S0501_L202", Format(S_data.Ts, "0.000;(-0.000)"))
            ' 表面波の波長
            SetTextToBookmark("S0501_L203", FormatNumber(T_data.L2, "#,##0.0"))
            ' L1
            SetTextToBookmark("S0501_L01", Format(T_data.L1, "0.0;(-0.0)"))
            ' L2
            SetTextToBookmark("S0501_L02", Format(T_data.L2, "0.0;(-0.0)"))

            ' L1
            SetTextToBookmark("S0501_L03", Format(T_data.L1, "0.0;(-0.0)"))
            ' L2
            SetTextToBookmark("S0501_L04", Format(T_data.L2, "0.0;(-0.0)"))

            ' L
            SetTextToBookmark("S0501_L05", FormatNumber(T_data.L, "#,##0.0"))
        End If

        '　「5－2 地盤振動の変位振幅の計算」
        strString = "「5－2 地盤振動の変位振幅の計算」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' 地表面から任意の深さにおける地盤の水平方向変位振幅Uhz
            SetTextToBookmark("S0502_Uhz01", Format(S_data.Sv(0), "0.000;(-0.000)"))
            ' The level-1 horizontal block reads index 0 of Sv and Uh. Uh(0) is printed a second
            ' time in the vertical block, alongside Uv(0).
            SetTextToBookmark("S0502_Uhz02", Format(S_data.Ts, "0.000;(-0.000)"))
            SetTextToBookmark("S0502_Uhz03", Format(S_data.Z, "0.000;(-0.000)"))
            SetTextToBookmark("S0502_Uhz04", Format(S_data.h, "0.00;(-0.00)"))
            SetTextToBookmark("S0502_Uhz05", FormatNumber(T_data.Uh(0), "#,##0.0000"))
            SetTextToBookmark("S0502_Uvz01", Format(T_data.Uh(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0502_Uvz02", FormatNumber(T_data.Uv(0), "#,##0.0000"))
            '赤ハト用
            If LevelFlag = 2 Then
                ' The level-2 copy of the same block reads index 1 of Sv and Uh, while Ts, Z and h
                ' are shared by both levels.
                SetTextToBookmark("S0502_Uh2z01", Format(S_data.Sv(1), "0.000;(-0.000)"))
                SetTextToBookmark("S0502_Uh2z02", Format(S_data.Ts, "0.000;(-0.000)"))
                SetTextToBookmark("S0502_Uh2z03", Format(S_data.Z, "0.000;(-0.000)"))
                SetTextToBookmark("S0502_Uh2z04", Format(S_data.h, "0.00;(-0.00)"))
                SetTextToBookmark("S0502_Uh2z05", FormatNumber(T_data.Uh(1), "#,##0.0000"))
            End If

            ' 地表面から任意の深さにおける地盤の鉛直方向変位振幅Uvz
            If LevelFlag = 2 Then
                SetTextToBookmark("S0502_Uv2z01", Format(T_data.Uh(1), "0.0000;(-0.0000)"))
                SetTextToBookmark("S0502_Uv2z02", FormatNumber(T_data.Uv(1), "#,##0.0000"))
            End If
            ' L1
            SetTextToBookmark("S0502_R_L1", FormatNumber(T_data.L1, "#,##0.0"))
            ' 対象層のせん断弾性波速度Vbs
            SetTextToBookmark("S0502_R_Vbs", FormatNumber(S_data.Vbs, "#,##0"))
            ' 表面波の波長
            SetTextToBookmark("S0502_R_L2", FormatNumber(T_data.L2, "#,##0.0"))
            ' L
            SetTextToBookmark("S0502_R_L", FormatNumber(T_data.L, "#,##0.0"))
            ' 地表面から任意の深さにおける地盤の水平方向変位振幅Uhz
            SetTextToBookmark("S0502_R_Uhz", FormatNumber(T_data.Uh(0), "#,##0.0000"))
            ' 地表面から任意の深さにおける地盤の鉛直方向変位振幅Uvz
            SetTextToBookmark("S0502_R_Uvz", FormatNumber(T_data.Uv(0), "#,##0.0000"))
            ' Summary rows: level-1 values are always written, level-2 values only when LevelFlag
            ' is 2.
            If LevelFlag = 2 Then
                SetTextToBookmark("S0502_R_Uh2z", FormatNumber(T_data.Uh(1), "#,##0.0000"))
                SetTextToBookmark("S0502_R_Uv2z", FormatNumber(T_data.Uv(1), "#,##0.0000"))
            End If
        End If

    End Sub


    '/' PrintReport06
    '//****************************************************************************************
    '    機能：「6. 地盤に生じるひずみの算定」
    '          「6－1 レベル1地震動」
    '          「6－2 レベル2地震動」
    '    引数：参照 bw：Backgroundworker
    '          参照 e：イベント情報
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport06(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim strString As String

        ' 「6－1 レベル1地震動」
        strString = "「6－1 レベル1地震動」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' Ground strain inputs: L_dash is shared by both directions and both levels, and level
            ' 1 reads index 0 of Uh, Uv, εgdh and εgdv.
            SetTextToBookmark("S0601_εgd1h01", Format(T_data.L_dash, "0.0;(-0.0)"))
            SetTextToBookmark("S0601_εgd1h02", Format(T_data.Uh(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0601_εgd1h03", FormatNumber(Inro.εgdh(0), "#,##0.000000"))
            SetTextToBookmark("S0601_εgd1v01", Format(T_data.L_dash, "0.0;(-0.0)"))
            SetTextToBookmark("S0601_εgd1v02", Format(T_data.Uv(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0601_εgd1v03", FormatNumber(Inro.εgdv(0), "#,##0.000000"))
        End If

        ' 「6－2 レベル2地震動」
        strString = "「6－2 レベル2地震動」"
        ' The level-2 step is reported and can cancel even when LevelFlag is 1; in that case the
        ' level-2 bookmarks keep their template content.
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        If LevelFlag = 2 Then
            SetTextToBookmark("S0602_εgd2h01", Format(T_data.L_dash, "0.0;(-0.0)"))
            SetTextToBookmark("S0602_εgd2h02", Format(T_data.Uh(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0602_εgd2h03", FormatNumber(Inro.εgdh(1), "#,##0.000000"))
            SetTextToBookmark("S0602_εgd2v01", Format(T_data.L_dash, "0.0;(-0.0)"))
            SetTextToBookmark("S0602_εgd2v02", Format(T_data.Uv(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0602_εgd2v03", FormatNumber(Inro.εgdv(1), "#,##0.000000"))
        End If
    End Sub

    '/' PrintReport07_01
    '//****************************************************************************************
    '    機能：「7. 地震動による抜き出し量の算定」
    '          「7－1 レベル1の地震による抜き出し量の算定」
    '          「7－2 レベル2の地震による抜き出し量の算定」
    '    引数：参照 bw：Backgroundworker
    '          参照 e：イベント情報
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport07_01(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        '赤ハト_a１
        Dim strString As String

        ' 「7－1 レベル1地震動」
        strString = "「7－1 レベル1地震動」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' Level-1 pull-out values: the strain at index 0 and the length C_Size.L are printed
            ' beside the resulting δh and δv.
            SetTextToBookmark("S0701_εgd1h01", Format(Inro.εgdh(0), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0701_B01", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_δh01", Format(Inro.δh(0), "0.000;(-0.000)"))
            SetTextToBookmark("S0701_εgd1v01", Format(Inro.εgdv(0), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0701_B02", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_δv01", Format(Inro.δv(0), "0.000;(-0.000)"))
        End If

        ' 「7－2 レベル2地震動」
        strString = "「7－2 レベル2地震動」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' Level-2 values read index 1 but use the same S0701_ bookmark prefix, told apart by the 2
        ' in the name and by B03 and B04.
        If LevelFlag = 2 Then
            SetTextToBookmark("S0701_εgd2h01", Format(Inro.εgdh(1), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0701_B03", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_δ2h01", Format(Inro.δh(1), "0.000;(-0.000)"))
            SetTextToBookmark("S0701_εgd2v01", Format(Inro.εgdv(1), "0.000000;(-0.000000)"))
            SetTextToBookmark("S0701_B04", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_δ2v01", Format(Inro.δv(1), "0.000;(-0.000)"))
        End If
    End Sub

    '/' PrintReport07
    '//****************************************************************************************
    '    機能：「8. 地震動による屈曲角の算定」
    '          「8－1 レベル1の地震による屈曲角の算定」
    '          「8－2 レベル2の地震による屈曲角の算定」
    '    引数：参照 bw：Backgroundworker
    '          参照 e：イベント情報
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport07(ByRef bw As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        '赤ハト_a１
        Dim strString As String

        ' 「8－1 レベル1地震動」
        strString = "「8－1 レベル1地震動」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            ' 水平方向入力の場合
            SetTextToBookmark("S0701_θh101", Format(S_data.Ts, "0.000;(-0.000)"))
            ' Bend angles are printed both in radians and converted to degrees (× 180 / π). Level
            ' 1 writes to S0701_ bookmarks even though this is section 8.
            SetTextToBookmark("S0701_θh102", Format(T_data.Uh(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0701_θh103", Format(S_data.Vds, "0;(-0)"))
            SetTextToBookmark("S0701_θh104", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_θh105", Format(Inro.θh_rad(0), "#0.00000"))
            SetTextToBookmark("S0701_θh106", Format(Inro.θh_rad(0) * 180 / 3.14159265358979, "#0.00000"))
            ' 鉛直方向入力の場合
            SetTextToBookmark("S0701_θv101", Format(S_data.Ts, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_θv102", Format(T_data.Uv(0), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0701_θv103", Format(S_data.Vds, "0;(-0)"))
            SetTextToBookmark("S0701_θv104", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0701_θv105", Format(Inro.θv_rad(0), "#0.00000"))
            SetTextToBookmark("S0701_θv106", Format(Inro.θv_rad(0) * 180 / 3.14159265358979, "#0.00000"))
        End If

        ' 「8－2 レベル2地震動」
        strString = "「8－2 レベル2地震動」"
        SetReportProgress(bw, strString)
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' Level 2 uses the S0702_ prefix and reads index 1.
        If LevelFlag = 2 Then
            ' 水平方向入力の場合
            SetTextToBookmark("S0702_θh201", Format(S_data.Ts, "0.000;(-0.000)"))
            SetTextToBookmark("S0702_θh202", Format(T_data.Uh(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0702_θh203", Format(S_data.Vds, "0;(-0)"))
            SetTextToBookmark("S0702_θh204", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0702_θh205", Format(Inro.θh_rad(1), "#0.00000"))
            SetTextToBookmark("S0702_θh206", Format(Inro.θh_rad(1) * 180 / 3.14159265358979, "#0.00000"))

            ' 鉛直方向入力の場合
            SetTextToBookmark("S0702_θv201", Format(S_data.Ts, "0.000;(-0.000)"))
            SetTextToBookmark("S0702_θv202", Format(T_data.Uv(1), "0.0000;(-0.0000)"))
            SetTextToBookmark("S0702_θv203", Format(S_data.Vds, "0;(-0)"))
            SetTextToBookmark("S0702_θv204", Format(C_Size.L, "0.000;(-0.000)"))
            SetTextToBookmark("S0702_θv205", Format(Inro.θv_rad(1), "#0.00000"))
            SetTextToBookmark("S0702_θv206", Format(Inro.θv_rad(1) * 180 / 3.14159265358979, "#0.00000"))
        End If

    End Sub


    '/' PrintReport08
    '//****************************************************************************************
    '    機能：「9. 計算結果」
    '    引数：なし
    '    戻値：なし
    '/****************************************************************************************/
    Private Sub PrintReport08()

        ' 地表面から任意の深さにおける地盤の水平方向変位振幅Uhz
        ' 地表面から任意の深さにおける地盤の鉛直方向変位振幅Uvz
        Dim Level As Short
        ' Writes one row per earthquake level, from 1 to LevelFlag. The bookmark suffix is the
        ' level as two digits (01, 02), and the arrays are read at level minus 1. A LevelFlag of 0
        ' or less writes nothing.
        For Level = 1 To LevelFlag
            SetTextToBookmark("S0800_Uhz" & Format(Level, "00"), FormatNumber(T_data.Uh(Level - 1), "#,##0.0000"))
            SetTextToBookmark("S0800_Uvz" & Format(Level, "00"), FormatNumber(T_data.Uv(Level - 1), "#,##0.0000"))
            SetTextToBookmark("S0800_εgdh" & Format(Level, "00"), FormatNumber(Inro.εgdh(Level - 1), "#,##0.000000"))
            SetTextToBookmark("S0800_εgdv" & Format(Level, "00"), FormatNumber(Inro.εgdv(Level - 1), "#,##0.000000"))
        Next

    End Sub

    '/' 照査判定
    Private Sub PrintReport09()
        ' Becomes False as soon as any check at any level fails; the verdict bookmark is handled
        ' once, after the loop.
        Dim Seidokei_ok As Boolean = True '// 照査結果
        Dim Level As Short
        ' Displacement checks use three bookmarks per level, numbered Level*3−2 to Level*3 (value,
        ' allowable, verdict): 01–03 for level 1 and 04–06 for level 2.
        For Level = 1 To LevelFlag
            '赤ハト_a１
            SetTextToBookmark("S0900_δh" & Format(Level * 3 - 2, "00"), FormatNumber(Inro.δh(Level - 1), "#,##0.00"))
            SetTextToBookmark("S0900_δh" & Format(Level * 3 - 1, "00"), FormatNumber(Inro.δa_s(Level - 1), "#,##0.00"))
            ' The verdict is NG only when the value is strictly greater than the allowable, so
            ' equal counts as OK. Both the horizontal δh and the vertical δv are compared against
            ' the same δa_s.
            SetTextToBookmark("S0900_δh" & Format(Level * 3 - 0, "00"), IIf(Inro.δh(Level - 1) > Inro.δa_s(Level - 1), "NG", "OK"))
            If Inro.δh(Level - 1) > Inro.δa_s(Level - 1) Then
                Seidokei_ok = False
            End If

            SetTextToBookmark("S0900_δv" & Format(Level * 3 - 2, "00"), FormatNumber(Inro.δv(Level - 1), "#,##0.00"))
            SetTextToBookmark("S0900_δv" & Format(Level * 3 - 1, "00"), FormatNumber(Inro.δa_s(Level - 1), "#,##0.00"))
            SetTextToBookmark("S0900_δv" & Format(Level * 3 - 0, "00"), IIf(Inro.δv(Level - 1) > Inro.δa_s(Level - 1), "NG", "OK"))
            If Inro.δv(Level - 1) > Inro.δa_s(Level - 1) Then
                Seidokei_ok = False
            End If

            ' Angle checks number seven slots per level but fill only three: Level*7−6, Level*7−3
            ' and Level*7, which gives 01, 04 and 07 for level 1 and 08, 11 and 14 for level 2.
            ' The other numbers are not written here.
            SetTextToBookmark("S0900_θh" & Format(Level * 7 - 6, "00"), Format(Inro.θh_rad(Level - 1) * 180 / 3.14159265358979, "#0.00000"))
            SetTextToBookmark("S0900_θh" & Format(Level * 7 - 3, "00"), Format(Inro.θha_rad(Level - 1) * 180 / 3.14159265358979, "#0.00000"))
            ' The comparison is made in radians while the printed values are in degrees. Because
            ' the conversion is the same positive factor for both, the verdict agrees with the
            ' printed numbers apart from their rounding to five decimals.
            SetTextToBookmark("S0900_θh" & Format(Level * 7 - 0, "00"), IIf(Inro.θh_rad(Level - 1) > Inro.θha_rad(Level - 1), "NG", "OK"))
            If Inro.θh_rad(Level - 1) > Inro.θha_rad(Level - 1) Then
                Seidokei_ok = False
            End If

            SetTextToBookmark("S0900_θv" & Format(Level * 7 - 6, "00"), Format(Inro.θv_rad(Level - 1) * 180 / 3.14159265358979, "#0.00000"))
            SetTextToBookmark("S0900_θv" & Format(Level * 7 - 3, "00"), Format(Inro.θva_rad(Level - 1) * 180 / 3.14159265358979, "#0.00000"))
            SetTextToBookmark("S0900_θv" & Format(Level * 7 - 0, "00"), IIf(Inro.θv_rad(Level - 1) > Inro.θva_rad(Level - 1), "NG", "OK"))
            If Inro.θv_rad(Level - 1) > Inro.θva_rad(Level - 1) Then
                Seidokei_ok = False
            End If

        Next
        ' Only a failing run empties S0900_Hantei; when every check passes, the bookmark keeps its
        ' template text.
        If Seidokei_ok = False Then
            SetTextToBookmark("S0900_Hantei", "")
        End If
    End Sub
#End Region
End Module
