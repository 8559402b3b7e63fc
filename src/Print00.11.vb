' Draws a one-page table of contents, on either a printer page or an on-screen paint surface. It
' sets the shared CurrentX/CurrentY cursor for the title and then moves CurrentY down the page.
' Each heading and its page number go through Lprint, and LLine is called after most headings. The
' caller must first store the current print or paint event arguments in g_p or g_f, because the
' routine takes its Graphics object from whichever one imgPrt selects. Page numbers from
' subsection 6-2 onward depend on LevelFlag, so it must be set before drawing.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Print00
    ''' <summary>
    ''' Paint event arguments used for on-screen drawing; Print_Mokuji reads their Graphics whenever
    ''' imgPrt is anything other than Printer, so a Nothing value fails at the late-bound Graphics
    ''' access.
    ''' </summary>
    Public g_f As PaintEventArgs
    ''' <summary>
    ''' Print page event arguments used for printing; they must hold the current page's arguments
    ''' before Print_Mokuji is called with Printer, or the late-bound Graphics access fails.
    ''' </summary>
    Public g_p As System.Drawing.Printing.PrintPageEventArgs
    ''' <summary>
    ''' Shared drawing cursor; Print_Mokuji overwrites both values for its title, then only advances
    ''' CurrentY, so after it returns CurrentY sits on the row of the last entry.
    ''' </summary>
    Public CurrentX As Integer
    Public CurrentY As Integer

    '-------------------------------------------------------------------------------
    '       目次の印刷
    '       <引き数>
    '               imgPrt      プリンター／イメージ判別(Printer:印刷,Img:表示)
    '-------------------------------------------------------------------------------
    Public Sub Print_Mokuji(ByVal imgPrt As String)
        Dim x As Integer
        Dim y As Integer
        Dim x1 As Integer
        Dim y1 As Integer
        Dim str As String
        ' Left untyped so that, with Option Strict Off, it can hold either event-argument type and
        ' reach their common Graphics property through late binding.
        Dim img
        Dim size As Double
        Dim gh As SizeF
        Dim gh1 As Double
        Dim pen As Pen

        gh = New SizeF()
        ' One pen serves both title rules and is released at the end of the routine.
        pen = New Pen(Brushes.Black)

        ' Option Compare Text makes this test case-insensitive, so printer or PRINTER also selects
        ' the printer; any other value, empty included, selects the paint surface.
        If imgPrt = "Printer" Then
            img = Print00.g_p
        Else
            img = Print00.g_f
        End If

        With img.Graphics
            size = .VisibleClipBounds.Width
            .DrawString("", Print00.drwFont14B, Brushes.Black, Print00.CurrentX, Print00.CurrentY)

            ' The title starts 7.8 units right of the left margin and one unit below the top of
            ' the surface.
            Print00.CurrentX = FILOPEN.LMARGIN + Prt.unit * 7.8
            Print00.CurrentY = Prt.unit
            str = "目    次"
            .DrawString(str, Print00.drwFont14B, Brushes.Black, Print00.CurrentX, Print00.CurrentY)

            ' The title's measured height is halved so that the two rules drawn next sit at its
            ' vertical middle.
            gh = .MeasureString(str, Print00.drwFont14B)

            gh1 = gh.Height / 2

            ' The left rule runs from 5 to 7 units past the margin and ends 0.8 unit before the
            ' title text; the right rule runs from 11 to 13 units. Because y1 equals y, both rules
            ' are horizontal.
            x = FILOPEN.LMARGIN + Prt.unit * 5.0#
            y = Print00.CurrentY + gh1
            x1 = x + Prt.unit * 2.0#
            y1 = y + 0

            pen.Width = 1.0F
            .DrawLine(pen, x, y, x1, y1)

            x = FILOPEN.LMARGIN + Prt.unit * 11.0#
            y = Print00.CurrentY + gh1
            x1 = x + Prt.unit * 2.0#
            y1 = y + 0
            .DrawLine(pen, x, y, x1, y1)

            ' The first entry sits one unit below the title. Each entry draws its heading with a
            ' fourth argument of 1.0 and calls LLine. It then draws its page number with 17.7 or
            ' 17.5 while this routine leaves CurrentY unchanged, and only after that does CurrentY
            ' move to the next row.
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 1.0#
            str = "1．設計条件　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)
            Print00.CurrentY = Print00.CurrentY

            str = " 1"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            ' Gaps follow a fixed pattern: 0.8 unit before a numbered chapter and before its first
            ' subsection, and 0.6 unit between the later subsections.
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            ' Subsections 1-1 through 1-5 get neither LLine nor a page number; only 1-6 closes the
            ' group, with LLine and page 2.
            str = "　1－1 構造物の種類"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)

            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　1－2 形状寸法"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)

            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　1－3 地域・地盤"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)

            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　1－4 地震力の設計方法"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)

            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　1－5 可とう性継手スパン"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)

            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　1－6 応答変位法による縦方向耐震設計手順　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 2"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "2．地盤条件　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 3"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　2－1 計算モデルの設定　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 3"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　2－2 地盤条件と地盤定数の設定　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 4"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　2－3 可とうボックスカルバートの材料諸元　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 7"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "3．地盤振動の波長・変位振幅の計算　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 8"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　3－1 地盤振動の波長の計算　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 8"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　3－2 地盤振動の変位振幅の計算　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 8"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "4．連結構造　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 9"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　4－1 可とう性継手　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 9"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　4－2 縦締めＰＣ鋼材　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 9"
            Call Lprint(imgPrt, str, drwFont11, 17.7#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　4－3 ＰＣ鋼材諸元　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 10"
            ' Subsection 4-3 is the first entry with a two-digit page, 10, and from here on the
            ' fourth argument drops from 17.7 to 17.5.
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "5．プレキャストボックスカルバートの等価剛性の算出　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 13"
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　5－1 等価軸剛性　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 13"
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　5－2 等価曲げ剛性　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 14"
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "6．地震時軸力に対する検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 22"
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　6－1 目地の離間有無の判定　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            str = " 22"
            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　6－2 地震時軸力の計算　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            ' From 6-2 onward the page depends on LevelFlag. A value of 2 pushes the numbers
            ' later, here 24 against 23 for 6-2, and any other value takes the shorter numbering.
            If LevelFlag = 2 Then
                str = " 24"
            Else
                str = " 23"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　6－3 ＰＣ鋼材応力度の検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            ' For 6-3 the gap widens to two pages, 25 against 23, and it stays at two through 7-1.
            If LevelFlag = 2 Then
                str = " 25"
            Else
                str = " 23"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　6－4 目地開き量の検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 25"
            Else
                str = " 23"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "7．地震時曲げモーメントに対する検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 26"
            Else
                str = " 24"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　7－1 地震時曲げモーメントの計算　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 26"
            Else
                str = " 24"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　7－2 ＰＣ鋼材応力度の検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            ' For 7-2 the gap is three pages, 27 against 24; at 7-3, 29 against 25, it grows to
            ' four.
            If LevelFlag = 2 Then
                str = " 27"
            Else
                str = " 24"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　7－3 目地開き量の検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 29"
            Else
                str = " 25"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "8．可とう性継手部の遊間に対する検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 30"
            Else
                str = " 26"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　8－1 軸方向変位に対する検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 30"
            Else
                str = " 26"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　8－2 曲げ変位に対する検討　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            ' For 8-2 the gap is five pages, 32 against 27. From chapter 9, 34 against 28, it
            ' stays at six through the last entry.
            If LevelFlag = 2 Then
                str = " 32"
            Else
                str = " 27"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "9．伝達率の算定および低減係数算定グラフ"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 34"
            Else
                str = " 28"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            str = "　9－1 地震時地盤ひずみのボックスカルバートに対する伝達率　"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 34"
            Else
                str = " 28"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　9－2 低減係数算定"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 35"
            Else
                str = " 29"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.6#
            str = "　9－3 可とう性継手部の変位係数算定グラフ"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 39"
            Else
                str = " 33"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)
            Print00.CurrentY = Print00.CurrentY + Prt.unit * 0.8#
            ' This is the last entry, and its page number drawn next is 42 when LevelFlag is 2 and
            ' 36 otherwise.
            str = "10．計算結果一覧表"
            Call Lprint(imgPrt, str, drwFont11, 1.0#)
            Call LLine(imgPrt, str, Print00.drwFont11)

            If LevelFlag = 2 Then
                str = " 42"
            Else
                str = " 36"
            End If

            Call Lprint(imgPrt, str, drwFont11, 17.5#)

        End With
        ' Releases the pen created at the start of the routine; the shared Brushes.Black brush is
        ' not disposed.
        pen.Dispose()
    End Sub

End Module
