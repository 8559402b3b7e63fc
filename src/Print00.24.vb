' Prints the vertical-direction coefficient sheet: the formula text for φ3v, φ4v, βv, f1v–f5v, Δv,
' C1v–C4v and e1v–e4v, each followed by its stored value formatted through DataFMTH at column 15.
' The caller chooses the surface by name, and that object's Graphics is used both to measure text
' and to draw the radical sign by hand. Row placement rests on the shared CurrentY and CurrentX,
' which the print helpers read and which this routine moves between rows in multiples of the
' measured line height. Every array value is read at index 0.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00

    Sub Print_φv(ByRef imgprt As String)
        On Error GoTo ERR_Renamed
        Dim vpWidth, vpHeight, hh As Object
        Dim jj As Short
        Dim js As Short
        Dim lgs As Integer
        Dim txt As String
        Dim p1, p2, p3, p4, p5, p6, p7, p8, p9 As System.Drawing.Point
        Dim myPen As System.Drawing.Pen
        Dim ary() As System.Drawing.Point
        Dim sngT As System.Drawing.SizeF
        Dim sngX(5), sngY(5) As Double
        Dim gX As Double
        Dim imgf As Object

        myPen = New System.Drawing.Pen(System.Drawing.Brushes.Black)
        sngT = New System.Drawing.SizeF

        ' Because of Option Compare Text this test ignores case, so "printer" also selects g_p;
        ' any other value falls through to g_f.
        If imgprt = "Printer" Then
            imgf = g_p
        Else
            imgf = g_f
        End If

        With imgf.Graphics
            ' One full-width character sets the unit width and height, and every offset below is a
            ' multiple of these two values.
            sngT = .MeasureString("あ", drwFont12)
            vpWidth = sngT.Width
            vpHeight = sngT.Height
            ' js stays 0, so every coefficient array is read at its first element.
            js = 0
            jj = 0

            '    2) 鉛直方向の係数
            Lprint((imgprt), ("    2) 鉛直方向の係数"), drwFont12, 1)
            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "φ3v(χ)＝f3v･e3v-f1v･e2v-f4v･e1v-sin(2π･μ)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(φ3v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 3
            Lprint((imgprt), "φ4v(χ)＝e4v+f2v･e3v-f2v･e2v-f5v･e1v-cos(2π･μ)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(φ4v(js), 4, 12, 5), drwFont12, 15)
            CurrentY = CurrentY + vpHeight * 3
            Lprint((imgprt), ("ここに、"), drwFont12, 2.5)

            CurrentY = CurrentY + vpHeight * 3
            '   βv(χ)＝
            hh = CurrentY
            Cprint((imgprt), "βv＝", drwFont12, 3, gX)
            ' The five points trace a hand-drawn radical: a short tick, a down stroke, a tall up
            ' stroke and a bar. With width 12 and height 16 they fall at (X+24, hh+8), (X+25.2,
            ' hh+6.4), (X+28.8, hh+20.8), (X+32.4, hh-11.2) and (X+105.6, hh-11.2).
            sngX(1) = CurrentX + (2 * vpWidth)
            sngY(1) = hh + (vpHeight * 0.5)

            sngX(2) = sngX(1) + (0.1 * vpWidth)
            sngY(2) = sngY(1) + (-0.1 * vpHeight)

            sngX(3) = sngX(2) + (0.3 * vpWidth)
            sngY(3) = sngY(2) + (0.9 * vpHeight)

            sngX(4) = sngX(3) + (0.3 * vpWidth)
            sngY(4) = sngY(3) + (-2 * vpHeight)

            sngX(5) = sngX(4) + (6.1 * vpWidth)
            sngY(5) = sngY(4)

            ' Point takes integers, so under Option Strict Off each Double coordinate is rounded
            ' to a whole pixel here.
            p1 = New Point(sngX(1), sngY(1))
            p2 = New Point(sngX(2), sngY(2))
            p3 = New Point(sngX(3), sngY(3))
            p4 = New Point(sngX(4), sngY(4))
            p5 = New Point(sngX(5), sngY(5))

            ary = New System.Drawing.Point() {p1, p2, p3, p4, p5}

            .DrawLines(myPen, ary)

            CurrentY = hh
            LineLen2(imgprt, "βv＝", drwFont12, 4.6, 1.8)
            ' Raising the row by 0.6 line heights places the small "4" as the root index, and Ｋ3
            ' is then printed under the bar on the same row.
            CurrentY = CurrentY - (vpHeight * 0.6)
            Lprint((imgprt), "4", drwFont9, 4.1)
            Lprint((imgprt), "Ｋ3", drwFont12, 4.9)
            ' Dropping 1.5 line heights moves to the denominator row, and the βv value is printed
            ' on that row.
            CurrentY = CurrentY + (vpHeight * 1.5)
            Lprint((imgprt), "4･Ｅc･IVeq", drwFont12, 4.6)
            Lprint((imgprt), "＝" & DataFMTH(βv(0), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 3
            Lprint((imgprt), "f1v＝1/Δv･((C1v･(C4v-C1v)-C3v･(C3v+C2v)-C1v･cos(2π･ν))", drwFont12, 2.5)
            ' Long formulas continue 1.5 line heights lower, and the value sits on the
            ' continuation row rather than on the first row.
            CurrentY = CurrentY + (1.5 * vpHeight)
            Lprint((imgprt), "   　･2π/βv/L+(C3v+C2v)･sin(2π･ν))", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(F1v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "f2v＝1/Δv･(C1v･(C3v-C2v)-C4v･(C3v+C2v)+(C3v+C2v)･cos(2π･ν)", drwFont12, 2.5)
            CurrentY = CurrentY + (1.5 * vpHeight)
            Lprint((imgprt), "   　+C1v･2π/βv/L*sin(2π･ν))", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(F2v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "f3v＝1/Δv･((C1v･(C4v+C1v)-C2v･(C3v+C2v)-C1v･cos(2π･ν))", drwFont12, 2.5)
            CurrentY = CurrentY + (1.5 * vpHeight)
            Lprint((imgprt), "   　･2π/βv/L+(C3v+C2v)･sin(2π･ν))", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(F3v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "f4v＝1/Δv･((C3v･(C4v+C1v)-C2v･(C4v-C1v)+(C2v-C3v)", drwFont12, 2.5)
            CurrentY = CurrentY + (1.5 * vpHeight)
            Lprint((imgprt), "   　cos(2π･ν))･2π/βv/L-2C1v･sin(2π･ν))", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(F4v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            ' Rows whose text contains "^" go through Psisu rather than Lprint.
            Psisu(imgprt, "f5v＝1/Δv･((C3v-C2v)^2+2C1v･C4v-2C1v･cos(2π･ν)", drwFont12, 2.5)
            CurrentY = CurrentY + (1.5 * vpHeight)
            Lprint((imgprt), "   　-(C2v-C3v)･2π/βv/L･sin(2π･ν))", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(F5v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Psisu(imgprt, "Δv＝(C3v+C2v)･(C3v-C2v)+2C1v^2", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(Δv(js), 4, 12, 5), drwFont12, 15)


            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "C1v＝sin(ν･βv･L)･sinh(ν･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(C1v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "C2v＝sin(ν･βv･L)･cosh(ν･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(C2v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "C3v＝cos(ν･βv･L)･sinh(ν･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(C3v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "C4v＝cos(ν･βv･L)･cosh(ν･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(C4v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "e1v＝sin(μ･βv･L)･sinh(μ･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(E1v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "e2v＝sin(μ･βv･L)･cosh(μ･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(E2v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "e3v＝cos(μ･βv･L)･sinh(μ･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(E3v(js), 4, 12, 5), drwFont12, 15)

            CurrentY = CurrentY + vpHeight * 2
            Lprint((imgprt), "e4v＝cos(μ･βv･L)･cosh(μ･βv･L)", drwFont12, 2.5)
            Lprint((imgprt), "＝" & DataFMTH(E4v(js), 4, 12, 5), drwFont12, 15)
        End With
        ' The pen is disposed on the normal path, and the handler below disposes it on the error
        ' path.
        myPen.Dispose()
        Exit Sub
ERR_Renamed:
        ' The Nothing check covers a failure before the pen is created; after disposal, any error
        ' ends the sheet with a message box and no rethrow.
        If Not myPen Is Nothing Then myPen.Dispose()
        MsgBox("印刷エラー")
    End Sub


End Module
