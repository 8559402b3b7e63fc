Imports System.Drawing.Printing
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' 印刷イメージ and 計算書ﾌﾟﾘﾝﾄｱｳﾄ drawn into bitmaps: the preview through PicHead's Paint
''' handler (g_f), the print job through PrintDocument1's handlers (g_p). Prtimage_Load and the
''' print menu ask for the hardware lock, so the tests begin after them.
''' </summary>
Public Class PrintTests
    Private Shared Function Handler(ByVal t As Type, ByVal name As String) As MethodInfo
        Return t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>Dark samples on the page.</summary>
    Private Shared Function Ink(ByVal b As Bitmap) As Integer
        Dim d = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim px(d.Stride * d.Height - 1) As Byte
        Marshal.Copy(d.Scan0, px, 0, px.Length)
        b.UnlockBits(d)
        Return px.Count(Function(v) v < 128)
    End Function

    ''' <summary>
    ''' The ink of page PageCount beyond its page-number line: b's ink less that of MkHeader alone
    ''' on a blank sheet of b's size, whichever fonts the machine has.
    ''' </summary>
    Private Shared Function Body(ByVal b As Bitmap, ByVal imgprt As String) As Integer
        If PageCount <= 0 Then Return Ink(b)
        Using h As New Bitmap(b.Width, b.Height), g = Graphics.FromImage(h)
            g.Clear(Color.White)
            Dim r As New Rectangle(0, 0, b.Width, b.Height)
            If imgprt = "Printer" Then g_p = New PrintPageEventArgs(g, r, r, Nothing) Else g_f = New PaintEventArgs(g, r)
            MkHeader(imgprt)
            Return Ink(b) - Ink(h)
        End Using
    End Function

    ''' <summary>Paints preview page p as PicHead's Paint does and returns its body's ink.</summary>
    Private Shared Function Preview(ByVal p As Short) As Integer
        Dim f = Forms.Prtimage
        PageCount = p
        Using b As New Bitmap(793, 1122), g = Graphics.FromImage(b)
            g.Clear(Color.White)
            Handler(GetType(Prtimage), "PicHead_Paint").Invoke(f, {f.PicHead, New PaintEventArgs(g, New Rectangle(0, 0, 793, 1122))})
            Return Body(b, "form")
        End Using
    End Function

    ''' <summary>
    ''' One print job of the chosen pages as PrintDocument1 runs it. Every sheet must carry a
    ''' page; returns the body page number of each sheet (0 for the title and contents).
    ''' </summary>
    Private Shared Function PrintJob(ByVal first As Short, ByVal last As Short, Optional ByVal inks As List(Of Integer) = Nothing) As List(Of Integer)
        Dim m = Forms.StartMain, e As PrintPageEventArgs, pages As New List(Of Integer)
        BeginPage = first
        LastPage = last
        Prt.unit = 36 ' as PrintMain1 sets it when the user confirms
        Handler(GetType(StartMain), "PrintDocument1_BeginPrint").Invoke(m, {m.PrintDocument1, New PrintEventArgs})
        Do
            Using b As New Bitmap(827, 1169), g = Graphics.FromImage(b)
                g.Clear(Color.White)
                e = New PrintPageEventArgs(g, New Rectangle(0, 0, 827, 1169), New Rectangle(0, 0, 827, 1169), Nothing)
                PageCount = 0
                Handler(GetType(StartMain), "PrintDocument1_PrintPage").Invoke(m, {m.PrintDocument1, e})
                Assert.True(Body(b, "Printer") > 0, "sheet " & pages.Count + 1 & " is blank")
                pages.Add(PageCount)
                If inks IsNot Nothing Then inks.Add(Body(b, "Printer"))
            End Using
        Loop While e.HasMorePages
        Handler(GetType(StartMain), "PrintDocument1_EndPrint").Invoke(m, {m.PrintDocument1, New PrintEventArgs})
        Return pages
    End Function

    ''' <summary>Level 2, liquefaction, 二連: the preview pages from the cover to EndPage, figures and all.</summary>
    <Fact>
    Public Sub PreviewDrawsEveryPage()
        EnterDesign(2, True, 2)
        SelectMenu()
        For p As Short = -2 To EndPage
            Assert.True(Preview(p) > 0, "page " & p & " is blank")
        Next
    End Sub

    <Fact>
    Public Sub PrintJobPrintsTitleContentsAndEveryPage()
        EnterDesign(2, True, 2)
        SelectMenu()
        Dim pages = PrintJob(0, EndPage)
        Assert.Equal({0, 0, 0}.Concat(Enumerable.Range(1, EndPage)), pages)
    End Sub

    ''' <summary>Pages 2 to 4, twice as the copies loop prints them.</summary>
    <Fact>
    Public Sub PageRangePrintsOnlyThosePagesInEveryCopy()
        EnterDesign()
        SelectMenu()
        Assert.Equal({2, 3, 4}, PrintJob(2, 4))
        ' The next copy prints with the range the first one left.
        Assert.Equal({2, 3, 4}, PrintJob(BeginPage, LastPage))
    End Sub

    ''' <summary>印刷項目 ページ 出力しない: the body starts at the top of every page.</summary>
    <Fact>
    Public Sub PagesWithoutNumbersStillDrawTheirBody()
        EnterDesign()
        SelectMenu()
        Dim t = Forms.SYSTani
        t.Show()
        t.Page(1).Checked = True
        t.cmdOK.PerformClick()
        Assert.Equal(1, Pagefmt)
        Preview(2) ' leaves CurrentY at the foot of the page
        Assert.True(Preview(3) > 0)
        Assert.Equal({3}, PrintJob(3, 3))
    End Sub

    ''' <summary>Level 1, 二連: page 16 is 9.2 押し抜きせん断の検討 (Print_11P).</summary>
    <Fact>
    Public Sub TwoCellLevelOnePreviewShowsPage16()
        EnterDesign(1, cells:=2)
        SelectMenu()
        Assert.True(Preview(16) > 0)
    End Sub

    ''' <summary>Level 2, liquefaction on, nothing liquefied: seven liquefaction pages end the list.</summary>
    <Fact>
    Public Sub UnliquefiedLevelTwoKeepsTheLastLiquefactionPage()
        EnterDesign(2, True, sandN:=15)
        SelectMenu()
        Assert.Equal(0.0, Jisin_Renamed(1).liquid_h)
        Assert.Equal(42 + 7, EndPage)
        Assert.True(Preview(EndPage) > 0)
    End Sub

    ''' <summary>Level 2 with Sv 任意入力 (設計条件): the print leaves out page 6 as the preview does.</summary>
    <Fact>
    Public Sub GivenSvPrintLeavesOutPage6()
        EnterDesign(2)
        S_data.SvChack = 1
        SelectMenu()
        Assert.Equal({5, 7, 8}, PrintJob(5, 8))
    End Sub

    <Fact>
    Public Sub TypedPageNumberShowsThatPage()
        Start()
        PageCount = 1
        Forms.Prtimage.TxtPage.Text = "12"
        Assert.Equal(12, PageCount)
    End Sub

    ''' <summary>
    ''' 管体 (IB), level 2, Sv given: PageUp stops at page 1, the first page of this list, and
    ''' 次ページ from page 5 goes on to page 6, 断面の性質, which this list does not leave out.
    ''' </summary>
    <Fact>
    Public Sub BodyPagesStepOneByOne()
        EnterDesign(2, line:="IB")
        S_data.SvChack = 1
        Dim f = Forms.Prtimage
        ' As Prtimage_Load sets it for this list after its hardware-lock check.
        GetType(Prtimage).GetField("StartPage", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 1S)
        PageCount = 1
        Handler(GetType(Prtimage), "Prtimage_KeyDown").Invoke(f, {f, New KeyEventArgs(Keys.PageUp)})
        Assert.Equal(1S, PageCount)
        PageCount = 5
        f.mnuPage_Click(f.mnuPage(1), EventArgs.Empty)
        Assert.Equal(6S, PageCount)
        Assert.Equal("6", f.TxtPage.Text)
    End Sub

    ''' <summary>
    ''' 管体 (IB), level 2, printed page 13: the level 2 pull-outs are judged against their
    ''' allowance δa_s(1), as the preview, 結果 and the Word report judge them, not against the
    ''' joint opening δa(1).
    ''' </summary>
    <Fact>
    Public Sub PrintedPullOutsAreJudgedAgainstTheirAllowance()
        EnterDesign(2, line:="IB")
        SelectMenu()
        Dim inks As New List(Of Integer)
        PrintJob(13, 13, inks)
        Inro.δa(1) = 999
        PrintJob(13, 13, inks)
        Assert.Equal(inks(0), inks(1))
    End Sub
End Class
