' Draws text and horizontal rules onto one of two drawing targets, chosen in each routine from
' imgPrt: g_p when it equals "Printer", otherwise g_f. Horizontal positions are given in multiples
' of Define.Prt.unit measured from FILOPEN.LMARGIN, while the vertical position always comes from
' the shared CurrentY, which these routines read but never change. The shared CurrentX carries the
' position between calls: Lprint, Lprint2, Cprint, LineLen2 and LineLen3 set it, and Lprint2,
' LLine, LineLen and LineLen3 start from it, so a rule or trailing text drawn after a label
' depends on the label's call running first. Option Compare Text makes the "Printer" test ignore
' case.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.Drawing

Partial Module Print00
    Public EndPage As Short
    Public BeginPage As Short
    Public Numcopies As Short
    Public LastPage As Short

    Public currentPage As Integer  '印刷・表示ページ
    Public pVNumcopies As Integer
    Public pvMokuji As Boolean

    ' variable from par. list
    ''' <summary>
    ''' Every drwFont field below is built once from this face name at module load, so changing it
    ''' changes them all.
    ''' </summary>
    Public FONT_MS_Gothic As String = "ＭＳ 明朝"
    ''' <summary>
    ''' Sizes are in points, the Font constructor's default unit; these instances are created once
    ''' and shared by every caller.
    ''' </summary>
    Public drwFont4 As New Font(FONT_MS_Gothic, 4, FontStyle.Regular)
    Public drwFont5 As New Font(FONT_MS_Gothic, 5, FontStyle.Regular)
    Public drwFont6 As New Font(FONT_MS_Gothic, 6, FontStyle.Regular)
    Public drwFont7 As New Font(FONT_MS_Gothic, 7, FontStyle.Regular)
    Public drwFont8 As New Font(FONT_MS_Gothic, 8, FontStyle.Regular)
    Public drwFont9 As New Font(FONT_MS_Gothic, 9, FontStyle.Regular)
    Public drwFont10 As New Font(FONT_MS_Gothic, 10, FontStyle.Regular)
    Public drwFont11 As New Font(FONT_MS_Gothic, 11, FontStyle.Regular)
    Public drwFont12 As New Font(FONT_MS_Gothic, 12, FontStyle.Regular)
    Public drwFont13 As New Font(FONT_MS_Gothic, 13, FontStyle.Regular)
    Public drwFont14 As New Font(FONT_MS_Gothic, 14, FontStyle.Regular)
    Public drwFont14B As New Font(FONT_MS_Gothic, 14, FontStyle.Bold)
    Public drwFont18 As New Font(FONT_MS_Gothic, 18, FontStyle.Regular)
    Public drwFont20 As New Font(FONT_MS_Gothic, 20, FontStyle.Regular)
    Public drwFont20B As New Font(FONT_MS_Gothic, 20, FontStyle.Bold)
    Public drwFont30 As New Font(FONT_MS_Gothic, 30, FontStyle.Regular)
    Public drwFont30B As New Font(FONT_MS_Gothic, 30, FontStyle.Bold)

    '幕やら、明細やらを印刷 //////////////////////////////////////////////////////////

    ' 左寄せ印刷
    Public Sub Lprint(ByVal imgPrt As String, _
                      ByRef msg As String, _
                      ByRef pVFont As Font, _
                      Optional ByRef X As Double = 1)

        Dim p As Object

        If imgPrt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        ' X counts units from the left margin, so the default 1 puts text one unit in; with
        ' LMARGIN 40 and unit 50, X = 2 gives CurrentX 140.
        CurrentX = FILOPEN.LMARGIN + Define.Prt.unit * X

        p.Graphics.DrawString(msg, pVFont, Brushes.Black, CurrentX, CurrentY)

    End Sub
    ' 左寄せ印刷
    Public Sub Lprint2(ByVal imgPrt As String, _
                       ByRef msg As String, _
                       ByRef msg2 As String, _
                       ByRef pVFont As Font, _
                       ByRef pVFont2 As Font)

        Dim p As Object
        Dim M_size As New SizeF

        If imgPrt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        M_size = p.Graphics.MeasureString(msg, pVFont)
        ' Advances CurrentX past msg, measured in pVFont, less 5 pixels, so msg2 follows text an
        ' earlier call drew from the same CurrentX; msg itself is only measured here, not drawn.
        CurrentX = CurrentX + M_size.Width - 5

        p.Graphics.DrawString(msg2, pVFont2, Brushes.Black, CurrentX, CurrentY)

    End Sub
    ' 右寄せ印刷   右寄せ開始Ｘ座標を返す
    Private CprintEndX As Double
    ''' <summary>
    ''' Draws msg left-aligned at column X and reports through ReX the column where it ends, which
    ''' also becomes the default start for the next Cprint.
    ''' </summary>
    Public Sub Cprint(ByVal imgPrt As String, _
                      ByRef msg As String, _
                      ByRef pVFont As Font, _
                      Optional ByRef X As Double = Double.NaN, _
                      Optional ByRef ReX As Double = 0)

        Dim M_size As New SizeF
        Dim p As Object

        If imgPrt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If


        ' An omitted X goes on right after the text the previous Cprint drew.
        If Double.IsNaN(X) Then X = CprintEndX
        CurrentX = FILOPEN.LMARGIN + Define.Prt.unit * X

        p.Graphics.DrawString(msg, pVFont, Brushes.Black, CurrentX, CurrentY)

        M_size = p.Graphics.MeasureString(msg, pVFont)

        ' ReX and CprintEndX are in units, not pixels: with X 2, a measured width of 150 and unit
        ' 50, ReX is 2 + 3 = 5, so the next Cprint without X starts at column 5.
        ReX = X + M_size.Width / Define.Prt.unit
        CprintEndX = ReX

    End Sub
    ' 図の読込み: the callers build the path with "\", which Mono does not map for Image.FromFile.
    Public Function ImageFromFile(ByVal path As String) As Image
        Return Image.FromFile(path.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Function

    Public Sub LLine(ByVal imgPrt As String, _
                      ByRef msg As String, _
                     ByRef pVFont As Font)

        Dim M_size As New SizeF
        Dim p As Object
        Dim LineHeight As Double
        Dim SX1 As Integer
        Dim SY1 As Integer
        Dim SX2 As Integer
        Dim SY2 As Integer

        Dim pen As New Pen(Brushes.Black)

        If imgPrt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        ' Dashes and gaps of 3 each, scaled by the pen width.
        pen.DashPattern = New Single() {3, 3}

        M_size = p.Graphics.MeasureString(msg, pVFont)

        ' Half the measured text height places the rule at the text's vertical middle.
        LineHeight = M_size.Height / 2

        ' The rule starts half a unit past the end of msg measured from CurrentX; assigning to
        ' Integer rounds the coordinates.
        SX1 = CurrentX + M_size.Width + Define.Prt.unit * 0.5
        SY1 = CurrentY + LineHeight

        ' The end is a fixed 17.7 units from the page origin, not offset by LMARGIN, so every
        ' dotted leader ends at the same position whatever the text length.
        SX2 = Define.Prt.unit * 17.7
        SY2 = SY1 + 0

        p.Graphics.DrawLine(pen, SX1, SY1, SX2, SY2)
        pen.Dispose()

    End Sub
    Public Sub LineLen(ByRef imgprt As String, _
                        ByRef msg As String, _
                        ByRef pVFont As Font, _
                        ByRef X1 As Double, ByRef x2 As Double)
        Dim M_size As New SizeF
        Dim p As Object


        Dim pen As New Pen(Brushes.Black)
        Dim SX1 As Integer
        Dim SY1 As Integer
        Dim SX2 As Integer
        Dim SY2 As Integer
        If imgprt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        pen.DashStyle = Drawing.Drawing2D.DashStyle.Solid

        M_size = p.Graphics.MeasureString(msg, pVFont)
        SX1 = CurrentX + M_size.Width
        SY1 = CurrentY + 0.5 * M_size.Height

        ' Length is twice msg's width: msg 60 pixels wide from CurrentX 100 gives a rule from 160
        ' to 280; CurrentX is left unchanged.
        SX2 = SX1 + M_size.Width * 2
        SY2 = SY1 + 0

        p.Graphics.DrawLine(pen, SX1, SY1, SX2, SY2)

        pen.Dispose()
    End Sub

    Public Sub LineLen2(ByRef imgprt As String, _
                        ByRef msg As String, _
                        ByRef pVFont As Font, _
                        ByRef X1 As Double, ByRef x2 As Double)
        Dim M_size As New SizeF
        Dim p As Object


        Dim pen As New Pen(Brushes.Black)
        Dim SX1 As Integer
        Dim SY1 As Integer
        Dim SX2 As Integer
        Dim SY2 As Integer
        If imgprt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        pen.DashStyle = Drawing.Drawing2D.DashStyle.Solid

        M_size = p.Graphics.MeasureString(msg, pVFont)
        ' Unlike LineLen and LineLen3, the start comes from column X1 rather than CurrentX, and
        ' msg only supplies the height for the vertical middle.
        SX1 = FILOPEN.LMARGIN + Define.Prt.unit * X1
        SY1 = CurrentY + 0.5 * M_size.Height

        ' With LMARGIN 40, unit 50, X1 2 and x2 3, the rule runs from 140 to 290.
        SX2 = SX1 + Define.Prt.unit * x2
        SY2 = SY1 + 0

        p.Graphics.DrawLine(pen, SX1, SY1, SX2, SY2)
        pen.Dispose()
        ' CurrentX is left in pixels at the rule's end, so a following Lprint2, LLine or LineLen3
        ' continues from there.
        CurrentX = SX2

    End Sub
    Public Sub LineLen3(ByRef imgprt As String, _
                        ByRef msg As String, _
                        ByRef pVFont As Font, _
                        ByRef X1 As Double, ByRef x2 As Double)

        Dim M_size As New SizeF
        Dim p As Object


        Dim pen As New Pen(Brushes.Black)
        Dim SX1 As Integer
        Dim SY1 As Integer
        Dim SX2 As Integer
        Dim SY2 As Integer
        If imgprt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If

        pen.DashStyle = Drawing.Drawing2D.DashStyle.Solid

        M_size = p.Graphics.MeasureString(msg, pVFont)
        SX1 = CurrentX + M_size.Width
        SY1 = CurrentY + 0.5 * M_size.Height

        ' x2 is the length in units: from CurrentX 100 with msg 60 wide and unit 50, x2 = 2 draws
        ' from 160 to 260, and CurrentX becomes 260.
        SX2 = SX1 + Define.Prt.unit * x2 '幅長さ
        SY2 = SY1 + 0

        p.Graphics.DrawLine(pen, SX1, SY1, SX2, SY2)
        pen.Dispose()
        CurrentX = SX2

    End Sub

End Module
