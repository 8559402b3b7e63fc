' Fills a Word calculation report behind a modal progress dialog. PrintReport2 opens frmprogless
' with frmProgless_DoWork as its background routine; that routine writes the cover page and then
' sixteen numbered sections in a fixed order through the late-bound objDoc. Before each step it
' reports progress and checks for cancellation. The module counter p_prgCnt numbers those steps,
' and p_intSecCnt is reset at the start of a run and again after a successful one. objDoc is used
' without being created here, so it has to be set before PrintReport2 is called.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel

Partial Module basPrintPC
    Dim p_intSecCnt As Short

    ''' <summary>
    ''' Declared as Object, so every Word call is late bound, which Option Strict Off permits.
    ''' </summary>
    Public objWord As Object
    Public objDoc As Object

    Dim p_prgCnt As Integer

    '---------------------------------------------------------------------
    ' プログレス実行
    '---------------------------------------------------------------------
    Private Function ProgressOpen(ByRef intTime As Integer) As Boolean
        Dim blRet As Boolean

        Dim frmMsg As New frmprogless("可とうボックスカルバート耐震設計システム", AddressOf frmProgless_DoWork, intTime)
        Dim objResult As DialogResult = frmMsg.ShowDialog
        ' Starts as True, so any dialog result other than Cancel or Abort counts as success, not
        ' just OK.
        blRet = True
        If objResult = Windows.Forms.DialogResult.Cancel Then
            blRet = False

        ElseIf objResult = Windows.Forms.DialogResult.Abort Then
            'エラーの場合
            Dim ex As Exception = frmMsg.Error
            ' Abort is the dialog's error outcome; the message of its Error exception is shown
            ' before False is returned.
            MessageBox.Show("エラー: " & ex.Message)
            blRet = False

        ElseIf objResult = Windows.Forms.DialogResult.OK Then
            Dim strResult As Integer = CInt(frmMsg.Result)
            blRet = True
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here,
        ' after its Error and Result have been read.
        frmMsg.Dispose()
        Return blRet
    End Function

    '-----------------------------------------------------------------------------
    ' プログレスバンド設定
    '-----------------------------------------------------------------------------
    Private Sub SetReportProgress(ByRef bw As BackgroundWorker, ByRef strmsg As String)
        ' The running step number is passed as the progress value, not a computed percentage. For
        ' example, the cover step reports 2.
        bw.ReportProgress(p_prgCnt, "出力しています..." + strmsg + "...")
        p_prgCnt = p_prgCnt + 1
    End Sub

    '---------------------------------------------------------------------
    ' プログレス実行処理
    '---------------------------------------------------------------------
    Private Sub frmProgless_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' If a section routine or a Word call fails, execution moves on to the next statement, so
        ' later sections are still attempted instead of the exception leaving this routine.
        On Error Resume Next

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        Dim timestamp As Long
        Dim maxProg As Integer = CInt(e.Argument)
        Dim pct As Integer

        ' Both counters are reset on every run, so step numbering starts at 1 even after an
        ' earlier run.
        p_intSecCnt = 0
        p_prgCnt = 1 '順番

        ' フィールドコードを表示する
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = True

        Dim strmsg As String = "イニシャライズしています"
        ' Every step follows the same pattern: report, then check CancellationPending. A cancel
        ' exits before that section is written, which leaves the earlier sections in the document
        ' and the field codes still displayed.
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        ' Runs before any section is written, so the shapes and labels it prepares are in place
        ' first.
        PrintInitialize()


        strmsg = "「表紙」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintFC()


        '--------------------
        '帳票出力
        '--------------------
        strmsg = "「1．設計条件」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport01(worker, e)

        strmsg = "「2．地盤条件」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport02(worker, e)

        strmsg = "「3．地盤振動の波長･変位振幅の計算」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport03(worker, e)

        strmsg = "「4．連結構造」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport04(worker, e)


        strmsg = "「5．プレキャストボックスカルバートの等価剛性の算出」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport05(worker, e)

        strmsg = "「6．地震時軸力に対する検討」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport06(worker, e)

        strmsg = "「7．地震時曲げモーメントに対する検討」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport07(worker, e)

        strmsg = "「8．可とう性継手部の遊間に対する検討」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport08(worker, e)

        strmsg = "「9．伝達率の算定および低減係数算定グラフ」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport09(worker, e)

        strmsg = "「10．計算結果一覧表」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport10(worker, e)

        strmsg = "「11．液状化の判定」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport11(worker, e)

        strmsg = "「12．液状化地盤の対処」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport12(worker, e)

        strmsg = "「13．屈曲部」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        ' Unlike the other section routines, this one receives neither the worker nor the event
        ' arguments.
        PrintReport13()

        strmsg = "「14．構造物との取付部」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport14(worker, e)

        strmsg = "「15．流動化＜レベル2のみ＞」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport15(worker, e)

        strmsg = "「16．地盤の急変部」"
        SetReportProgress(worker, strmsg)
        If worker.CancellationPending Then '中止ボタンを押されたら
            e.Cancel = True '中止
            Exit Sub
        End If
        PrintReport16(worker, e)
        '-----------------------------------------------------------------
        'ターミネート処理
        '-----------------------------------------------------------------
        strmsg = "ターミネートしています"
        ' The terminate step is reported as 19 (initialize 1, cover 2, sections 3 to 18). It has
        ' no cancellation check, so once reached it always runs.
        SetReportProgress(worker, strmsg)
        PrintTerminate()

        ' フィールドコードを非表示にする
        objDoc.PageSetup.Application.ActiveWindow.View.ShowFieldCodes = False
        ' Fields are updated after the field codes are hidden, so they are refreshed against the
        ' text the sections wrote. The cursor is then moved to the S0000_Work01 bookmark.
        objDoc.Fields.Update()
        objDoc.Bookmarks("S0000_Work01").Select()

        timestamp = TimeOfDay.Millisecond

        ' The result is e.Argument times 100; an argument of 3 gives 300. ProgressOpen reads this
        ' as the dialog's Result.
        pct = (maxProg * 100)
        e.Result = pct

    End Sub

    '---------------------------------------------------------------------
    '   更新日：　2013/08/20
    ' 　機能：　プレビュー実行
    '　戻り値：　変換終了：True, 変換中止：False
    ' 
    '   更新日：　2013/08/27
    ' 　機能：　プログレス実行関数呼び出し追加（ProgressOpen）
    ' 
    '   更新日：　2013/08/29
    ' 　機能：　プログレス実行処理呼び出し（frmProgless_DoWork）再設計
    '---------------------------------------------------------------------
    Public Function PrintReport2(ByRef intTime As Integer) As Boolean
        Dim blRet As Boolean = False

        ' Returns True only when ProgressOpen reports success, and clears p_intSecCnt so the next
        ' run starts from zero.
        If ProgressOpen(intTime) Then
            p_intSecCnt = 0
            blRet = True
        End If
        Return blRet

    End Function

    '---------------------------------------------------------------------
    ' 　機能：　表紙出力
    '---------------------------------------------------------------------
    Private Sub PrintFC()
        Dim strbookmark As String
        Dim strdata As String

        '表紙
        strbookmark = "FC_To"
        ' The honorific is appended only when the name is non-empty, so a blank name leaves the
        ' bookmark empty rather than holding a lone "殿".
        strdata = Define.Kouji & IIf(Define.Kouji = "", "", "殿")
        SetTextToBookmark(strbookmark, strdata)

        ' Kata 1 writes a single width. Any other value writes both widths in brackets; Bi1 1500
        ' and Bi2 2000 give "(1500 + 2000)".
        If Define.P_Size.Kata = 1 Then
            strbookmark = "FC_Size01"
            ' The "0" format writes a rounded whole number with no separators, so 2000.6 becomes
            ' "2001".
            strdata = Format(Define.P_Size.Bi, "0")
            SetTextToBookmark(strbookmark, strdata)
        Else
            strbookmark = "FC_Size01"
            strdata = "(" + Format(Define.P_Size.Bi1, "0") + " + " + Format(Define.P_Size.Bi2, "0") + ")"
            SetTextToBookmark(strbookmark, strdata)

        End If

        strbookmark = "FC_Size02"
        strdata = Format(Define.P_Size.Hi, "0")
        SetTextToBookmark(strbookmark, strdata)

        strbookmark = "FC_Size03"
        strdata = Format(Define.P_Size.L, "0")
        SetTextToBookmark(strbookmark, strdata)


        strbookmark = "FC_No"
        ' The "No．" prefix is added only when a number is present, so an empty KoujiNo writes an
        ' empty string.
        strdata = IIf(Define.KoujiNo = "", "", "No．") & Define.KoujiNo
        SetTextToBookmark(strbookmark, strdata)


        strbookmark = "FC_From"
        SetTextToBookmark(strbookmark, Define.Syaname)

    End Sub

    '---------------------------------------------------------------------
    ' 　機能：　初期化処理
    '---------------------------------------------------------------------
    Private Sub PrintInitialize()
        Dim strbookmark As String
        Dim strdata As String

        ' Shape setup is anchored at the same bookmark that the worker selects when it finishes.
        InitializeShapes("S0000_Work01")

        ' The Then branch is empty, so the two special labels are kept only when at least one of
        ' the six flags equals 1. When none does, both labels are blanked.
        If Define.LiquidFlag = 1 Or Define.KyokuFlag = 1 Or Define.KozoFlag = 1 Or Define.ManFlag = 1 Or Define.TibanFlag = 1 Or Define.RyudoFlag = 1 Then
        Else
            strbookmark = "Special_lbl01"
            strdata = ""
            SetTextToBookmark(strbookmark, strdata)

            strbookmark = "Special_lbl02"
            strdata = ""
            SetTextToBookmark(strbookmark, strdata)
        End If

        strbookmark = "PF_RCPCType"
        ' Kozo 0 writes "PC". Any other value, including unexpected ones, writes "RC".
        strdata = IIf(Define.P_Size.Kozo = 0, "PC", "RC")
        SetTextToBookmark(strbookmark, strdata)

        Exit Sub
    End Sub


End Module
