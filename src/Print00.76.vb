' Writes formula and graph pages for a report, on either the printer surface g_p or the file
' surface g_f, which each routine picks from imgprt. Print_Tori_3 lays out the level-2 calculation
' line by line. The two graph routines draw a fixed image and then place captions over it.
' MkHeader, MkFootder and the graph routines share CurrentX, CurrentY, PageCount and Pagefmt, and
' each routine advances CurrentY so the next output starts below it. Vertical steps are multiples
' of cty3, the height of one full-width character in drwFont12.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Module Print00
    Sub Print_Tori_3(ByRef imgprt As String)
        Dim param(5), param1(5) As Double
        Dim pnt11(5) As String
        Dim q As Short
        Dim ctx3, cty3 As Double
        Dim ttt As Object
        Dim idx As Short
        Dim pos As Double
        Dim drwPen As Pen = New Pen(Brushes.Black)
        Dim myFontSizef As SizeF = New SizeF
        ' Option Compare Text makes this test case-insensitive. Any value other than "Printer"
        ' draws to g_f. The graphics are reached late-bound through the Object variable.
        If imgprt = "Printer" Then
            ttt = g_p
        Else
            ttt = g_f
        End If
        With ttt.Graphics
            ' The width and height of one full-width glyph set the line pitch, so the spacing
            ' follows the font rather than fixed units.
            myFontSizef = .MeasureString("あ", drwFont12)
            ctx3 = myFontSizef.Width
            cty3 = myFontSizef.Height
            Lprint(imgprt, "  2) レベル２地震動時", drwFont12, 1.0#)
            ' Index 1 selects the entry in S_data, T_data, Jisin_Renamed and Zai that every
            ' formula below reads.
            q = 1
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "Ｓv＝" & DataFMT(S_data.Sv(q), 3, 7, 5) & "(m/s)", drwFont12, 4.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Psisu(imgprt, "Ｕo＝2／π^2", drwFont12, 4.0#)
            pos = 6.5
            Lprint(imgprt, "×" & DataFMT(S_data.Sv(q), 3, 5, 5) & _
                                "×" & DataFMT(S_data.Ts, 3, 6, 5) & _
                           "×cos{(π×0.0)／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 1.2
            ' idx is tested after each DataF_10 call. When it is nonzero, Data10_Str writes extra
            ' text at pos, and pos moves 0.3 further so the unit that follows does not overlap it.
            Cprint(imgprt, "＝" & DataFMT(DataF_10(T_data.Uo(q), idx), 3, 6, 5), drwFont12, 4.7, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            ' pos comes back from the Cprint/Data10_Str chain, so the unit text continues on the
            ' same line after the result.
            Lprint(imgprt, " m", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 2.0#
            Psisu(imgprt, "Ｕl＝2／π^2", drwFont12, 4.0#)
            pos = 6.5
            Lprint(imgprt, "×" & DataFMT(S_data.Sv(q), 3, 5, 5) & _
                           "×" & DataFMT(S_data.Ts, 3, 6, 5) & _
                           "×cos{(π×" & DataFMT(Zai.Mdepth, 3, 7, 5) & ")／(2×" & DataFMTV(S_data.h, 2, 6, 5) & ")}", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 1.2
            Cprint(imgprt, "＝" & DataFMT(DataF_10(T_data.U1(q), idx), 3, 6, 5), drwFont12, 4.7, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Lprint(imgprt, " m", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 2.0#
            ' The inverse-function exponent is drawn as a raised "-1". CurrentY goes up 0.2 line
            ' for it and then returns by the same amount, which keeps the baseline unchanged for
            ' the rest of the formula.
            Cprint(imgprt, " θ＝tan", drwFont12, 4.0#, pos)
            CurrentY = CurrentY - cty3 * 0.2
            Cprint(imgprt, "-1", drwFont12, pos, pos)
            CurrentY = CurrentY + cty3 * 0.2
            ' The printed θ repeats the Uo and U1 values with the same DataF_10 scaling as the
            ' lines above. Each value gets its own idx check, because idx is reused.
            Cprint(imgprt, "{(" & DataFMT(DataF_10(T_data.Uo(q), idx), 3, 6, 5), drwFont12, pos, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Cprint(imgprt, "－" & DataFMT(DataF_10(T_data.U1(q), idx), 3, 6, 5), drwFont12, pos, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Cprint(imgprt, ")／" & DataFMT(Zai.Mdepth, 3, 6, 5) & "}", drwFont12, pos, pos)
            CurrentY = CurrentY + cty3 * 1.2
            Cprint(imgprt, "＝" & DataFMT(DataF_10(Jisin_Renamed(q).T_m, idx), 3, 6, 5), drwFont12, 4.7, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Lprint(imgprt, " rad", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 2.0#
            Cprint(imgprt, "θa＝2･sin", drwFont12, 4.0#, pos)
            CurrentY = CurrentY - cty3 * 0.2
            Cprint(imgprt, "-1", drwFont12, pos, pos)
            CurrentY = CurrentY + cty3 * 0.2
            ' A stacked fraction is built here. LineLen2 draws the bar after "（". The numerator is
            ' printed 0.6 line above the baseline and the denominator 1.2 lines lower. The net
            ' −0.6 then restores the baseline before "）" continues the line.
            Cprint(imgprt, "（", drwFont12, pos, pos)
            LineLen2(imgprt, "（", drwFont12, pos, 1.0#)
            pos = pos + 1
            CurrentY = CurrentY - cty3 * 0.6
            Lprint(imgprt, "ｕa", drwFont12, 7.5)
            CurrentY = CurrentY + cty3 * 1.2
            Lprint(imgprt, "2ｈ", drwFont12, 7.5)
            CurrentY = CurrentY - cty3 * 0.6
            Cprint(imgprt, "）＝2･sin", drwFont12, pos, pos)
            CurrentY = CurrentY - cty3 * 0.2
            Cprint(imgprt, "-1", drwFont12, pos, pos)
            CurrentY = CurrentY + cty3 * 0.2
            ' Zai.Ua is divided by 1000 before it is shown, so the substituted numbers appear in
            ' that scaled form next to C_Size.Ho.
            Cprint(imgprt, "（" & DataFMT(Zai.Ua(q) / 1000, 3, 6, 5) & _
                           "／2／" & DataFMT(C_Size.Ho, 3, 6, 5) & _
                           "）＝" & DataFMT(DataF_10(Jisin_Renamed(q).T_a(1), idx), 3, 6, 5), drwFont12, pos, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Lprint(imgprt, " rad", drwFont12, pos)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "ｎ＝θ／θa", drwFont12, 4.0#)
            CurrentY = CurrentY + cty3 * 1.2
            Cprint(imgprt, "　＝" & DataFMT(DataF_10(Jisin_Renamed(q).T_m, idx), 3, 5, 5), drwFont12, 4.0#, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            Cprint(imgprt, "／" & DataFMT(DataF_10(Jisin_Renamed(q).T_a(1), idx), 3, 5, 5), drwFont12, pos, pos)
            If idx <> 0 Then
                Data10_Str(imgprt, idx, pos)
                pos = pos + 0.3
            End If
            CurrentY = CurrentY + cty3 * 1.2
            ' VB.Str puts a leading space before non-negative numbers, which gives the gap between
            ' "＝" and the count.
            Lprint(imgprt, "　＝" & VB.Str(Zai.N_Man(q)) & " 個　　　　　　小数点以下切上げとする。", drwFont12, 4.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "よって、ｎ＝" & VB.Str(Zai.N_Man(q)) & " 個の配置とする。", drwFont12, 4.0#)
        End With
        drwPen.Dispose()
    End Sub
    Sub Print_継手変位係数(ByRef imgprt As String)
        Dim page As Integer
        Dim ctx, cty, ctx3, cty3 As Double
        Dim ttt As Object
        Dim idx As Short
        Dim drwPen As Pen = New Pen(Brushes.Black)
        Dim drwImage As Image
        Dim myFontSizef As SizeF = New SizeF
        If imgprt = "Printer" Then
            ttt = g_p
        Else
            ttt = g_f
        End If
        With ttt.Graphics
            myFontSizef = .MeasureString("あ", drwFont12)
            ctx3 = myFontSizef.Width
            cty3 = myFontSizef.Height
            CurrentY = CurrentY + cty3 * 2.0#
            ' The graph is a stored image drawn at fixed pixel bounds (800×1131 from offset 0,30).
            ' The captions below are positioned over it with CurrentY alone.
            drwImage = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\継手変位係数.wmf")
            .DrawImage(drwImage, 0, 30, 800, 1131)
            drwImage.Dispose()
            ' In format 0, CurrentY is reset to the top margin, so the earlier two-line advance
            ' only has an effect in other formats.
            If Pagefmt = 0 Then
                CurrentY = FILOPEN.TMARGIN + cty3 * 2.0#
                ' The number is shown as PageCount − 1 only when all three conditions hold. For
                ' example, LevelFlag=2, PageCount=7 and SvChack=1 prints "Page ： 6". Unlike
                ' MkHeader, this test does not look at P_Size.Kozo.
                If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 Then
                    Lprint(imgprt, "Page ：" & Str(PageCount - 1), drwFont9, 16.0#)
                Else
                    Lprint(imgprt, "Page ：" & Str(PageCount), drwFont9, 16.0#)
                End If
                CurrentY = CurrentY + cty3 * 2.0#
            End If
            Lprint(imgprt, " 9-3 可とう性継手部の変位係数算定グラフ", drwFont12, 1.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "  9-3-1 可とう性継手部の変位係数算定参考グラフ", drwFont12, 1.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "   (1) 継手変位係数ＣAの算定", drwFont12, 1.0#)
            ' 10.5 Prt.unit is the vertical gap left for the first graph before its caption. With
            ' Prt.unit=10, that is 105 added to CurrentY.
            CurrentY = CurrentY + 10.5 * Prt.unit
            Lprint(imgprt, "図9-3-1 継手変位係数ＣA（ν1= Ｌs / Ｌ'）", drwFont12, 5.5)
            CurrentY = CurrentY + cty3 * 3.0#
            Lprint(imgprt, "   (2) 継手角変位係数ＣRの算定", drwFont12, 1.0#)
            CurrentY = CurrentY + 11.3 * Prt.unit
            Lprint(imgprt, "図9-3-2 継手角変位係数ＣR（ν2= Ｌs / Ｌ）", drwFont12, 5.5)
        End With
        drwPen.Dispose()
    End Sub
    Sub Print_低減係数(ByRef imgprt As String)
        Dim page As Integer
        Dim ctx, cty, ctx3, cty3 As Double
        Dim ttt As Object
        Dim idx As Short
        Dim drwPen As Pen = New Pen(Brushes.Black)
        Dim drwImage As Image
        Dim myFontSizef As SizeF = New SizeF
        If imgprt = "Printer" Then
            ttt = g_p
        Else
            ttt = g_f
        End If
        With ttt.Graphics
            myFontSizef = .MeasureString("あ", drwFont12)
            ctx3 = myFontSizef.Width
            cty3 = myFontSizef.Height
            CurrentY = CurrentY + cty3 * 2.0#
            drwImage = ImageFromFile(My.Application.Info.DirectoryPath & "\template\IMG\低減係数.WMF")
            ' This image is drawn from the page origin (0,0), while the joint-displacement page
            ' starts 30 lower.
            .DrawImage(drwImage, 0, 0, 800, 1131)
            drwImage.Dispose()
            If Pagefmt = 0 Then
                CurrentY = FILOPEN.TMARGIN + cty3 * 2.0#
                If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 Then
                    Lprint(imgprt, "Page ：" & Str(PageCount - 1), drwFont9, 16.0#)
                Else
                    Lprint(imgprt, "Page ：" & Str(PageCount), drwFont9, 16.0#)
                End If
                CurrentY = CurrentY + cty3 * 2.0#
            End If
            Lprint(imgprt, " 9-2 低減係数算定", drwFont12, 1.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "  9-2-1 低減係数算定参考グラフ", drwFont12, 1.0#)
            CurrentY = CurrentY + cty3 * 2.0#
            Lprint(imgprt, "   (1) Ｃx1の算定", drwFont12, 1.0#)
            ' The gaps before the captions, 10.0 and 10.8 Prt.unit, fit this page's image layout
            ' and differ from the 10.5 and 11.3 used on the joint-displacement page.
            CurrentY = CurrentY + 10.0# * Prt.unit
            Lprint(imgprt, "図9-2-1 継手による軸力の低減係数Ｃx1（ν1= Ｌs / Ｌ'）", drwFont12, 4.0#)
            CurrentY = CurrentY + cty3 * 3.0#
            Lprint(imgprt, "   (2) Ｃx2およびＣx3の算定", drwFont12, 1.0#)
            CurrentY = CurrentY + 10.8# * Prt.unit
            Lprint(imgprt, "図9-2-2 継手による曲げモーメントの低減係数Ｃx2，Ｃx3（ν2= Ｌs / Ｌ）", drwFont12, 3.0#)
        End With
        drwPen.Dispose()
    End Sub
    ''' <summary>
    ''' Only page format 0 gets a header. CurrentX and CurrentY start the body at the top of the
    ''' page, below the page number in format 0.
    ''' </summary>
    Sub MkHeader(ByRef imgprt As String)
        Dim ttt As Object
        Dim drwPen As Pen = New Pen(Brushes.Black)
        Dim myFontSizef As SizeF = New SizeF
        If imgprt = "Printer" Then
            ttt = g_p
        Else
            ttt = g_f
        End If
        With ttt.Graphics
            myFontSizef = .MeasureString("あ", drwFont12)
            ' The body starts two glyph heights below the top margin and one Prt.unit to the right
            ' of the left margin. In format 0 it is pushed down two more glyph heights after the
            ' page number.
            CurrentY = FILOPEN.TMARGIN + myFontSizef.Height * 2
            CurrentX = FILOPEN.LMARGIN + Prt.unit * 1.0#
            If Pagefmt = 0 Then
                ' This is the same page-number adjustment as on the graph pages, but it also
                ' requires P_Size.Kozo <> 2.
                If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 And P_Size.Kozo <> 2 Then
                    Lprint(imgprt, "Page ：" & Str(PageCount - 1), drwFont9, 16.0#)
                Else
                    Lprint(imgprt, "Page ：" & Str(PageCount), drwFont9, 16.0#)
                End If
                CurrentY = CurrentY + myFontSizef.Height * 2
            End If
        End With
        drwPen.Dispose()
    End Sub
    Sub MkFootder(ByRef imgprt As String)
        ' Any position above 28 units is moved to exactly 27 units. With Prt.unit=10, a CurrentY
        ' of 150 becomes 270, and 275 also becomes 270. Positions at 280 or below are left alone.
        If CurrentY < 28.0# * Prt.unit Then CurrentY = 27.0# * Prt.unit
    End Sub
    Private Sub PrintStyle()
        ' Every setting goes to this locally created VB6-compatibility Printer. Only Prt.unit is
        ' written to shared state.
        Dim PrtN As New Printing.Compatibility.VB6.Printer
        Prt.unit = 10
        PrtN.FontName = "ＭＳ 明朝"
        PrtN.FontBold = True
        PrtN.FontItalic = False
        PrtN.FontSize = 12
        PrtN.FontTransparent = True
        ' ScaleMode 6 is millimetres in the VB6 printer model.
        PrtN.ScaleMode = 6
        ' QBColor(0) is black.
        PrtN.ForeColor = QBColor(0)
        PrtN.PaperSize = System.Drawing.Printing.PaperKind.A4
    End Sub
End Module
