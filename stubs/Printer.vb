' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer (the
' PowerPacks printer, not available on this machine): only the settings that
' Print00.PrintStyle makes. The project prints through System.Drawing.Printing.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer
        Public Property FontName As String
        Public Property FontBold As Boolean
        Public Property FontItalic As Boolean
        Public Property FontSize As Single
        Public Property FontTransparent As Boolean
        Public Property ScaleMode As Short
        Public Property ForeColor As Integer
        Public Property PaperSize As Short
    End Class

End Namespace
