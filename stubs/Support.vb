' Stand-in for the functions of Microsoft.VisualBasic.Compatibility.VB6 (the VB6
' compatibility library) that the project calls: twips and pixels at the screen's DPI,
' fonts with one attribute changed, and the text of a list item.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private Function Dpi(ByVal horizontal As Boolean) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return If(horizontal, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function TwipsToPixelsX(ByVal Twips As Double) As Double
            Return Twips * Dpi(True) / 1440
        End Function

        Public Function TwipsToPixelsY(ByVal Twips As Double) As Double
            Return Twips * Dpi(False) / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal Pixels As Double) As Double
            Return Pixels * 1440 / Dpi(True)
        End Function

        Public Function PixelsToTwipsY(ByVal Pixels As Double) As Double
            Return Pixels * 1440 / Dpi(False)
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit)
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit)
        End Function

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Return ChangeStyle(CurrentFont, FontStyle.Bold, Bold)
        End Function

        Public Function FontChangeItalic(ByVal CurrentFont As Font, ByVal Italic As Boolean) As Font
            Return ChangeStyle(CurrentFont, FontStyle.Italic, Italic)
        End Function

        Private Function ChangeStyle(ByVal CurrentFont As Font, ByVal Style As FontStyle, ByVal Value As Boolean) As Font
            Dim s As FontStyle = If(Value, CurrentFont.Style Or Style, CurrentFont.Style And Not Style)
            Return New Font(CurrentFont, s)
        End Function

        Public Function GetItemString(ByVal LB As ListControl, ByVal Index As Integer) As String
            Dim list As Object = LB
            Return LB.GetItemText(list.Items(Index))
        End Function

    End Module

End Namespace
