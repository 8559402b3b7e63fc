Imports System.IO

Public Class WordTests
    ''' <summary>
    ''' 印刷 > ワードに出力 at level 2 with liquefaction: the progress dialog runs the report into
    ''' the Word stand-in, which writes the bookmarks to PC02.txt when the program makes Word
    ''' visible. Section 1 and section 12, the last this design prints, hold the design's values,
    ''' and section 16 is emptied.
    ''' </summary>
    <Fact>
    Public Sub WordOutputFillsTheReportFromSectionOneToTheLast()
        EnterDesign(2, True)
        File.Delete("PC02.txt")
        Forms.StartMain.mnuPrintToWord_Click(Nothing, EventArgs.Empty)
        Dim report = File.ReadAllLines("PC02.txt")
        Assert.Contains("S0101_ShapeType" & vbTab & "1層1連", report)
        Assert.Contains("S0102_Bo" & vbTab & "2.600", report)
        Assert.Contains("S0103_AreaConst" & vbTab & "1.00", report)
        Assert.Contains("S0105_Ls" & vbTab & "10.0", report)
        Assert.Contains("S1202_2L01" & vbTab & "20.00", report)
        Assert.Contains("S16_All" & vbTab, report)
    End Sub
End Class
