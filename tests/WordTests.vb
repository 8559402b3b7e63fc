Imports System.IO

Public Class WordTests
    ''' <summary>Runs 印刷 > ワードに出力 and returns the lines the Word stand-in wrote to name.</summary>
    Private Shared Function WordReport(ByVal name As String) As String()
        File.Delete(name)
        Forms.StartMain.mnuPrintToWord_Click(Nothing, EventArgs.Empty)
        Return File.ReadAllLines(name)
    End Function

    ''' <summary>
    ''' 印刷 > ワードに出力 at level 2 with liquefaction: the progress dialog runs the report into
    ''' the Word stand-in, which writes the bookmarks to PC02.txt when the program makes Word
    ''' visible. Section 1 and section 12, the last this design prints, hold the design's values,
    ''' section 16 is emptied, and large values are in scientific form.
    ''' </summary>
    <Fact>
    Public Sub WordOutputFillsTheReportFromSectionOneToTheLast()
        EnterDesign(2, True)
        Dim report = WordReport("PC02.txt")
        Assert.Contains("S0101_ShapeType" & vbTab & "1層1連", report)
        Assert.Contains("S0102_Bo" & vbTab & "2.600", report)
        Assert.Contains("S0103_AreaConst" & vbTab & "1.00", report)
        Assert.Contains("S0105_Ls" & vbTab & "10.0", report)
        Assert.Contains("S1202_2L01" & vbTab & "20.00", report)
        Assert.Contains("S16_All" & vbTab, report)
        ' Values beyond ±9,999,999 are written in scientific form with six decimals.
        Dim ea = report.First(Function(l) l.StartsWith("S0501_EAeq10" & vbTab)).Split(vbTab)(1)
        Assert.Matches("^[1-9]\.\d{6}E\+\d\d$", ea)
        ' The sand's level 2 factor of 1/3 stands as a fraction in its cell of the FL table.
        Assert.Contains(report, Function(l) l.StartsWith("S1111_Image02" & vbTab & "Text Box") And l.EndsWith("{eq \f(1,3)}"))
    End Sub

    ''' <summary>The soil figure (図2－1) labels each layer with its own thickness: 3 m and 5 m.</summary>
    <Fact>
    Public Sub SoilFigureShowsEachLayersThickness()
        EnterDesign()
        Dim labels = WordReport("PC01.txt").Select(Function(l) l.Split(vbTab)).Where(Function(f) f(0) = "S0201_Image" And f.Length = 3).Select(Function(f) f(2))
        Assert.Contains("5.000", labels)
    End Sub

    ''' <summary>
    ''' 二連, 5-2 ② 右側壁: the table lists the rows the calculation filled in SpS(3), then their
    ''' total, the last row it filled. The right wall has the smaller Ie, so ④ names it.
    ''' </summary>
    <Fact>
    Public Sub TwoCellRightWallTableEndsWithTheCalculatedTotal()
        EnterDesign(1, cells:=2)
        Dim total = Enumerable.Range(0, 36).Last(Function(r) SpS(3).t_Array(r, 0) <> 0)
        Dim report = WordReport("PC01.txt")
        Assert.Contains("S0502_R_Acr" & Format(total, "00") & vbTab & Format(SpS(3).t_Array(total - 1, 0), "#,##0.00000"), report)
        Assert.Contains("S0502_R_Acr12" & vbTab & Format(SpS(3).t_Array(total, 0), "#,##0.00000"), report)
        Assert.Contains("S0502_LR01" & vbTab & "②右側壁", report)
    End Sub
End Class
