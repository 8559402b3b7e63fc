' Prints the horizontal φ3h and φ4h formulas as text, each followed by its computed value, onto
' either the printer's or the file's Graphics. Layout is driven by the shared CurrentY, which this
' routine moves down between rows and sometimes resets, while Lprint, Cprint, Psisu and LineLen2
' place the text. All values come from index 0 of the coefficient arrays. The βh row is the
' exception to plain text: it adds a hand-drawn radical sign and a stacked fraction.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Partial Module Print00

    '
    '   φh(χ)の算定式印刷
    '
    Public Sub Print_φh(ByRef imgprt As String)

        ' i stays 0, so every array below is read at its first element.
        Dim i As Short
        Dim Ctl_X, Ctl_Y As Object
        Dim Kei_X(5), Kei_Y(5) As Double
        Dim Spacer As Short

        Dim penx As New Pen(Brushes.Black)
        Dim pointr() As Point
        Dim sizef As New SizeF
        Dim y1 As Object

        Dim target As Object

        ' Option Compare Text makes this match case-insensitive. Any other value, including an
        ' empty string, selects g_f.
        If imgprt = "Printer" Then
            target = g_p
        Else
            target = g_f
        End If

        With target.Graphics
            ' The size of one full-width character in drwFont12 is the unit for every vertical
            ' step and for the radical's geometry.
            sizef = .MeasureString("あ", drwFont12)
            Ctl_X = sizef.Width
            Ctl_Y = sizef.Height
            i = 0

            Spacer = 0

            Call Lprint(imgprt, "   (2) 係数：φ３，φ４の算定式", drwFont12)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "    1) 水平方向の係数", drwFont12)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "φ3h(χ)＝f3h･e3h-f1h･e2h-f4h･e1h-sin(2π･μ)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(φ3h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 3
            Call Lprint(imgprt, "φ4h(χ)＝e4h+f2h･e3h-f2h･e2h-f5h･e1h-cos(2π･μ)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(φ4h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 3
            Call Lprint(imgprt, "ここに、", drwFont12, 2.5)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "ν ＝Ｌs／Ｌ", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(Keisu.γ, 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "μ ＝ｘ／Ｌ", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(Keisu.μ, 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 3
            ' y1 keeps the top of the βh row so the sign, the fraction and the value can all be
            ' placed relative to it.
            y1 = CurrentY
            Call Cprint(imgprt, "βh＝", drwFont12, 3, 0#)
            ' The polyline starts two character widths right of CurrentX (as Cprint left it) and
            ' half a line down. It makes a short rise, a 0.9-line drop, a 2-line climb, then a
            ' 6.1-width bar. For example, with Ctl_X=20, Ctl_Y=30, CurrentX=100 and y1=200 the
            ' points are (140,215), (142,212), (148,239), (154,179) and (276,179).
            Kei_X(1) = CurrentX + (2 * Ctl_X)
            Kei_Y(1) = y1 + (Ctl_Y * 0.5)
            Kei_X(2) = Kei_X(1) + (0.1 * Ctl_X)
            Kei_Y(2) = Kei_Y(1) + (-0.1 * Ctl_Y)
            Kei_X(3) = Kei_X(2) + (0.3 * Ctl_X)
            Kei_Y(3) = Kei_Y(2) + (0.9 * Ctl_Y)
            Kei_X(4) = Kei_X(3) + (0.3 * Ctl_X)
            Kei_Y(4) = Kei_Y(3) + (-2 * Ctl_Y)
            Kei_X(5) = Kei_X(4) + (6.1 * Ctl_X)
            Kei_Y(5) = Kei_Y(4)
            ' CInt rounds each coordinate to the nearest integer, because Point takes whole
            ' pixels.
            pointr = New Point() {New Point(CInt(Kei_X(1)), CInt(Kei_Y(1))), New Point(CInt(Kei_X(2)), CInt(Kei_Y(2))), New Point(CInt(Kei_X(3)), CInt(Kei_Y(3))), New Point(CInt(Kei_X(4)), CInt(Kei_Y(4))), New Point(CInt(Kei_X(5)), CInt(Kei_Y(5)))}

            .DrawLines(penx, pointr)
            ' penx is disposed after its one use, so it must not be drawn with again in this
            ' routine.
            penx.Dispose()

            ' CurrentY returns to the row top before LineLen2 so that the fraction is built from
            ' the same baseline as the sign.
            CurrentY = y1
            Call LineLen2(imgprt, "βh＝", drwFont12, 4.6#, 1.8#)
            ' Raising by 0.6 line places the numerator. The "4" in the smaller drwFont9 sits near
            ' the start of the drawn sign, apart from "Ｋ2".
            CurrentY = CurrentY - Ctl_Y * 0.6#
            Call Lprint(imgprt, "4", drwFont9, 4.1#)
            Call Lprint(imgprt, "Ｋ2", drwFont12, 4.9#)
            ' The denominator goes 1.5 lines below the numerator, on the other side of the
            ' LineLen2 output.
            CurrentY = CurrentY + Ctl_Y * 1.5#
            Call Lprint(imgprt, "4･Ｅc･Iheq", drwFont12, 4.6#)
            ' Resetting to y1 puts βh's value on the sign's row rather than beside the
            ' denominator.
            CurrentY = y1
            Call Lprint(imgprt, "＝" & DataFMTH(βh(0), 4, 12, 5), drwFont12, 15)
            ' Four lines of spacing clear the tall fraction block before the f-terms.
            CurrentY = CurrentY + Ctl_Y * 4
            Call Lprint(imgprt, "f1h＝1/Δh･((C1h･(C4h-C1h)-C3h･(C3h+C2h)-C1h･cos(2π･ν))", drwFont12, 2.5)
            ' Formulas too wide for one line continue 1.5 lines lower. Their value is printed on
            ' the continuation line, because CurrentY is not reset.
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "   　･2π/βh/L+(C3h+C2h)･sin(2π･ν))", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(F1h(i), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "f2h＝1/Δh･(C1h･(C3h-C2h)-C4h･(C3h+C2h)+(C3h+C2h)･cos(2π･ν)", drwFont12, 2.5)
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "   　+C1･2π/βh/L*sin(2π･ν))", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(F2h(i), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "f3h＝1/Δh･((C1h･(C4h+C1h)-C2h･(C3h+C2h)-C1h･cos(2π･ν))", drwFont12, 2.5)
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "   　･2π/βh/L+(C3h+C2h)･sin(2π･ν))", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(F3h(i), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "f4h＝1/Δh･((C3h･(C4h+C1h)-C2h･(C4h-C1h)+(C2h-C3h)", drwFont12, 2.5)
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "   　cos(2π･ν))･2π/βh/L-2C1h･sin(2π･ν))", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(F4h(i), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + Ctl_Y * 2
            ' Rows whose text contains "^" go through Psisu instead of Lprint. The value is still
            ' printed with Lprint.
            Call Psisu(imgprt, "f5h＝1/Δh･((C3h-C2h)^2+2C1h･C4h-2C1h･cos(2π･ν)", drwFont12, 2.5)
            CurrentY = CurrentY + 1.5# * Ctl_Y
            Call Lprint(imgprt, "   　-(C2h-C3h)･2π/βh/L･sin(2π･ν))", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(F5h(i), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + Ctl_Y * 2
            Call Psisu(imgprt, "Δh＝(C3h+C2h)･(C3h-C2h)+2C1h^2", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(Δh(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            ' From here on, each C and e term fits on one line, and its value shares that line's
            ' CurrentY.
            Call Lprint(imgprt, "C1h＝sin(ν･βh･L)･sinh(ν･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(C1h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "C2h＝sin(ν･βh･L)･cosh(ν･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(C2h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            CurrentY = CurrentY + 0.5# * Ctl_Y
            Call Lprint(imgprt, "C3h＝cos(ν･βh･L)･sinh(ν･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(C3h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "C4h＝cos(ν･βh･L)･cosh(ν･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(C4h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "e1h＝sin(μ･βh･L)･sinh(μ･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(E1h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "e2h＝sin(μ･βh･L)･cosh(μ･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(E2h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "e3h＝cos(μ･βh･L)･sinh(μ･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(E3h(i), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + Ctl_Y * 2
            Call Lprint(imgprt, "e4h＝cos(μ･βh･L)･cosh(μ･βh･L)", drwFont12, 2.5)
            Call Lprint(imgprt, "＝" & DataFMTH(E4h(i), 4, 12, 5), drwFont12, 15)
        End With

    End Sub

End Module
