' Prints one page of a multi-page report on each call, in the style of a PrintPage handler. It
' reads the shared currentPage, draws the page that number selects on g_p.Graphics, sets
' g_p.HasMorePages and advances currentPage for the next call. When P_Size.Kozo is not 2 and
' BeginPage is 0, up to three preface pages (a title, a contents page and an optional second
' contents page) come first, and currentPage then restarts at 1 for the body. Body pages are
' chosen with Select Case, using one table for Kozo 2 and separate tables for LevelFlag 1 and for
' other levels. Optional tail sections follow the fixed pages, and the shared pvMokuji flag stops
' the preface from repeating until the job ends.
Option Compare Text

Imports System.Drawing.Printing

Partial Module Print00

    Public Sub PrintMain2()
        ' Errors raised anywhere below, including inside the page printers, are routed to
        ' Err_Renamed.
        On Error GoTo Err_Renamed

        ' j counts the pages of optional tail sections that are absent. (PageCount + j) is then
        ' the position the page would have if every section were printed.
        Dim j As Short

        ' Page1 steps through the preface positions 1, 2 and, when present, 3. It is compared with
        ' BeginPage + currentPage to decide which preface page this call draws.
        Dim Page1 As Integer 'P数
        Page1 = 1

        ' The preface is printed only when Kozo is not 2; the Kozo 2 table has no title or
        ' contents pages.
        If P_Size.Kozo <> 2 Then
            ' pvMokuji becomes True once the preface has been handled for the current job, so
            ' later calls go straight to the body. It is set back to False at the end of the job.
            If pvMokuji = False Then
                '目次のページ
                If BeginPage = 0 Then
                    ' With BeginPage 0 this compares Page1 with currentPage. Call one draws the
                    ' title and call two the contents. When any optional-section flag is set, call
                    ' three draws the second contents page. Each of these calls jumps to NextPage
                    ' so that currentPage advances.
                    If (Page1 = BeginPage + currentPage) Then
                        Print_Head("Printer") ''タイトル
                        g_p.HasMorePages = True
                        GoTo NextPage
                    End If
                    Page1 = Page1 + 1

                    If (Page1 = BeginPage + currentPage) Then
                        Print_Mokuji("Printer") '' 目次
                        g_p.HasMorePages = True
                        GoTo NextPage
                    End If
                    Page1 = Page1 + 1

                    ' The second contents page takes a page number only when at least one optional
                    ' tail section (liquid, Kyoku, Kozo, Man, Tiban or Ryudo) will be printed.
                    If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then
                        If (Page1 = BeginPage + currentPage) Then
                            Print_Mokuji_L("Printer") ''''目次
                            g_p.HasMorePages = True
                            GoTo NextPage
                        End If
                        Page1 = Page1 + 1
                    End If
                    ' This is reached on the first call after the preface, for example with
                    ' currentPage 3 when no optional flags are set, or 4 when some are.
                    ' currentPage is restarted at 1 so the same call goes on to draw body page 1.
                    currentPage = 1
                End If
                ' This also runs when BeginPage is not 0, so a print that starts partway through
                ' the report skips the preface entirely.
                pvMokuji = True
            End If
        End If

        ' With LastPage 0 or less nothing is drawn here, and control goes to NextPage, where
        ' HasMorePages is cleared once currentPage passes LastPage.
        If LastPage > 0 Then
            ' Kozo 2 has its own 13-page table, in which page numbers map directly to printers
            ' with no optional tail sections.
            If P_Size.Kozo = 2 Then
                ' A currentPage outside BeginPage..LastPage skips drawing and falls through to the
                ' end-of-job block, which clears HasMorePages. A page below BeginPage therefore
                ' ends the job instead of being skipped.
                If currentPage >= BeginPage And currentPage <= LastPage Then
                    Dim KozoCounter As Short
                    ' PageCount is the shared page number used by the printers and by the LastPage
                    ' test below. A currentPage of 0 is treated as page 1.
                    PageCount = currentPage
                    If PageCount = 0 Then PageCount = 1
                    ' MkHeader draws the header on every body page, including a page whose case
                    ' below draws nothing.
                    MkHeader("Printer")
                    KozoCounter = 0
                    j = 0
                    g_p.Graphics.DrawString("", drwFont12, System.Drawing.Brushes.Black, CurrentX, CurrentY) '夜 11回目以降 toriG --> drwFont12
                    ' The level 1 and other-level tables differ only at pages 7 to 9. Level 1 uses
                    ' Print_4P_1, Print_4P and Print_3H there, while other levels use Print_4P_2,
                    ' Print_4P_3 and Print_3H_2.
                    If LevelFlag = 1 Then	 '定着スナップレベル
                        Select Case PageCount
                            Case 1
                                Print_Inro("Printer")     '' 印刷準備８P　1Ｐ
                            Case 2
                                Print_0_1P_Inro("Printer") '' 検討位置　2Ｐ
                            Case 3
                                Print_0_2P_Inro("Printer")    '' 諸　元  3Ｐ
                            Case 4
                                Print_1P("Printer")    '' せん断力の検討  4Ｐ
                            Case 5
                                Print_2P("Printer")    '' 最大変位及び最大応答加速度の算定 5Ｐ１
                            Case 6
                                Print_3P("Printer")    '' 最大変位及び最大応答加速度の算定 5Ｐ２
                            Case 7
                                Print_4P_1("Printer")    '' 地盤面より上　6Ｐ１
                            Case 8
                                Print_4P("Printer")    '' 地盤面より上　6Ｐ２
                            Case 9
                                Print_5P("Printer")    '' 基礎形式　7P
                                Print_3H("Printer") ''3コマ着色用
                            Case 10
                                Print_9P_Inro("Printer")
                            Case 11
                                Print_10P_2_Inro("Printer")
                            Case 12
                                Print_10P_Inro("Printer")
                            Case 13
                                Print_11H_Inro("Printer", 1)
                        End Select
                    Else                        '管体レベル
                        Select Case PageCount
                            Case 1
                                Print_Inro("Printer")     '' 印刷準備８P　1Ｐ
                            Case 2
                                Print_0_1P_Inro("Printer") '' 検討位置　2Ｐ
                            Case 3
                                Print_0_2P_Inro("Printer")    '' 諸　元  3Ｐ
                            Case 4
                                Print_1P("Printer")    '' せん断力の検討　4Ｐ
                            Case 5
                                Print_2P("Printer")    '' 最大変位及び最大応答加速度の算定 5Ｐ１
                            Case 6
                                Print_3P("Printer")    '' 最大変位及び最大応答加速度の算定 5Ｐ２
                            Case 7
                                ' When SvChack is not 0, page 7 carries only its header; this
                                ' table does not skip the page number.
                                If S_data.SvChack = 0 Then Print_4P_2("Printer")    '' 地盤面より上 6Ｐ
                            Case 8
                                Print_4P_3("Printer")    '' 地盤面より上 ２
                            Case 9
                                Print_5P("Printer")    '' 基礎形式　7P
                                Print_3H_2("Printer") ''3コマ着色用
                            Case 10
                                Print_9P_Inro("Printer")
                            Case 11
                                Print_10P_2_Inro("Printer")
                            Case 12
                                Print_10P_Inro("Printer")
                            Case 13
                                Print_11H_Inro("Printer", 1)
                        End Select
                    End If
                    ' Only the page numbered LastPage ends the job; every other printed page asks
                    ' for another call.
                    If PageCount <> LastPage Then
                        g_p.HasMorePages = True
                        GoTo NextPage
                    End If
                End If

            Else
                ' As in the preview, page 6 is left out when Sv is given (SvChack 1) at level 2.
                If LevelFlag = 2 And currentPage = 6 And S_data.SvChack = 1 Then currentPage = 7
                ' The jump from 6 to 7 happens before this test, so with LastPage 6 that jump ends
                ' the job without drawing a page.
                If currentPage >= BeginPage And currentPage <= LastPage Then
                    Dim KozoCounter As Short
                    Dim PageSave As Short
                    PageCount = currentPage
                    If PageCount = 0 Then PageCount = 1
                    MkHeader("Printer")
                    ' Both counters are rebuilt on every call, so the tail layout depends only on
                    ' the flags and not on pages printed earlier.
                    KozoCounter = 0
                    j = 0

                    ' The level 1 table has 35 + Kata fixed pages. Other levels split several
                    ' calculations over two pages and run to 41 + Kata.
                    If LevelFlag = 1 Then	 '定着スナップレベル
                        Select Case PageCount
                            Case 1
                                Print_0P("Printer")
                            Case 2
                                Print_Furo("Printer")
                            Case 3
                                Print_1P("Printer")
                            Case 4
                                Print_2P("Printer")

                            Case 5
                                Print_3P("Printer")
                            Case 6
                                Print_4P_1("Printer")
                            Case 7
                                Print_4P("Printer")
                            Case 8
                                Print_5P("Printer")
                                Print_3H("Printer") ''3コマ着色用
                            Case 9
                                Print_6P("Printer")
                            Case 10
                                Print_6P_2("Printer")
                            Case 11
                                Print_7P("Printer")
                            Case 12
                                Print_8H("Printer")
                            Case 13
                                Print_9P("Printer")
                            Case 14
                                ' Kata sets the layout of pages 14 and 15. With Kata 1, page 14
                                ' holds both Print_10P and Print_10_2P. Otherwise Print_10P_2ren
                                ' fills page 14, and when Kata is 2, Print_10_2P takes page 15 and
                                ' every later page shifts by one.
                                If P_Size.Kata = 1 Then
                                    Print_10P("Printer")
                                    Print_10_2P("Printer")
                                Else
                                    Print_10P_2ren("Printer")
                                End If

                            Case 15
                                If P_Size.Kata = 2 Then
                                    Print_10_2P("Printer")
                                Else
                                    Print_11P("Printer", 0) ''根入れ
                                End If

                            ' Select Case takes the first matching case. With Kata 1 this value is
                            ' 15, which the Case 15 branch above has already handled with the same
                            ' Print_11P call. With Kata 2 it is page 16, Print_12P lands on 17 and
                            ' Print_10H on 37.
                            Case 14 + P_Size.Kata
                                Print_11P("Printer", 0) ''根入れ

                            Case 15 + P_Size.Kata
                                Print_12P("Printer")

                            Case 16 + P_Size.Kata
                                Print_11P("Printer", 1) ''根入れ


                            Case 17 + P_Size.Kata
                                PageSave = PageCount
                                Print_Band_H("Printer") ''スパイラル溶接管の検討
                                PageSave = PageCount
                            Case 18 + P_Size.Kata
                                PageSave = PageCount
                                Print_Band_V("Printer") ''スパイラル溶接管の検討
                                PageSave = PageCount
                            Case 19 + P_Size.Kata
                                Print_13P("Printer") ''鋼管杭の検討
                            Case 20 + P_Size.Kata
                                Print_13P_1("Printer") ''鋼管杭の検討

                            Case 21 + P_Size.Kata
                                Print_14P("Printer") '' 鉛直地盤反力度の計算
                            Case 22 + P_Size.Kata
                                Print_15P("Printer") '' 水平地盤反力度 mtの計算

                            Case 23 + P_Size.Kata
                                Print_16P("Printer") '' 継手性能界接力度の計算

                            Case 24 + P_Size.Kata
                                Print_17P("Printer") '' 継手性能接線剛性
                            Case 25 + P_Size.Kata
                                Print_18P("Printer")

                            Case 26 + P_Size.Kata
                                Print_19P("Printer")

                            Case 27 + P_Size.Kata
                                Print_Dentatu1("Printer")

                            Case 28 + P_Size.Kata
                                PageSave = PageCount
                                ' PageCount is saved and restored around this printer. That keeps
                                ' the tail test and the LastPage comparison below on this page's
                                ' number, whatever the printer does with the shared PageCount.
                                Print_低減係数("Printer")
                                PageCount = PageSave

                            Case 29 + P_Size.Kata
                                Print_Cx1("Printer")
                            Case 30 + P_Size.Kata
                                Print_φh("Printer")
                            Case 31 + P_Size.Kata
                                Print_φv("Printer")
                            Case 32 + P_Size.Kata
                                PageSave = PageCount
                                Print_継手変位係数("Printer")
                                PageCount = PageSave

                            Case 33 + P_Size.Kata
                                Print_CR(0, "Printer")
                            Case 34 + P_Size.Kata
                                Print_CR(1, "Printer")
                            Case 35 + P_Size.Kata
                                Print_10H("Printer")
                        End Select

                        ' Pages beyond the fixed table belong to the tail sections, in this fixed
                        ' order: liquid (5 pages), L5P, L6P, L7P, Kyoku, Kozo, Man and Tiban (2
                        ' pages). Each section appears only when its flags are set.
                        If PageCount > 35 + P_Size.Kata Then
                            If LiquidFlag = 1 Then

                                ' The offset from the last fixed page selects the liquid page. For
                                ' example, Kata 1 and PageCount 39 give offset 3, which draws
                                ' Print_L3P.
                                If PageCount - (35 + P_Size.Kata) > 0 And PageCount - (35 + P_Size.Kata) <= 5 Then
                                    If PageCount - (35 + P_Size.Kata) = 1 Then
                                        Print_L1P("Printer")
                                        Print_L2P("Printer")

                                    ElseIf PageCount - (35 + P_Size.Kata) = 2 Then
                                        Print_L2P_1("Printer")
                                    ElseIf PageCount - (35 + P_Size.Kata) = 3 Then
                                        Print_L3P("Printer")
                                    ElseIf PageCount - (35 + P_Size.Kata) = 4 Then
                                        Print_LH("Printer")
                                    ElseIf PageCount - (35 + P_Size.Kata) = 5 Then
                                        Print_L4P("Printer")
                                    End If
                                End If

                                ' KozoCounter is a running number passed to later section
                                ' printers. It starts at 2 after the liquid section, or at 1
                                ' without it, and grows with each section that is present.
                                KozoCounter = 2
                            Else
                                ' When there is no liquid section, its five pages are added to j
                                ' so that later sections keep their fixed base numbers.
                                j = 5
                                KozoCounter = 1
                            End If

                            If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 Then
                                ' L5P sits at position 41 + Kata, right after the five liquid
                                ' pages. When it is absent, j grows by one so the following bases
                                ' still line up.
                                If (PageCount + j) - (40 + P_Size.Kata) = 1 Then
                                    Print_L5P("Printer") '' 地震時の応答値
                                End If
                                KozoCounter = 3
                            Else
                                j = j + 1
                            End If
                            If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 And Liquidlist(0) = 1 Then
                                If (PageCount + j) - (41 + P_Size.Kata) = 1 Then
                                    ' L6P and its sub part share one page at 42 + Kata, and L7P
                                    ' and its sub part share 43 + Kata; the other-level tail gives
                                    ' each part its own page.
                                    Print_L6P("Printer")
                                    Print_L6P_sub("Printer")
                                End If
                            Else
                                j = j + 1
                            End If
                            If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 And Liquidlist(1) = 1 Then
                                If (PageCount + j) - (42 + P_Size.Kata) = 1 Then
                                    Print_L7P("Printer")
                                    Print_L7P_sub("Printer")
                                End If
                            Else
                                j = j + 1
                            End If
                            ' Example with Kata 1, no liquid section and KyokuFlag 1: j is 5, then
                            ' 8 after the three absent liquid follow-ups. PageCount 37 gives (37 +
                            ' 8) - 44 = 1, so Print_kukyoku draws page 37 with KozoCounter 1.
                            If KyokuFlag = 1 Then
                                If (PageCount + j) - (43 + P_Size.Kata) = 1 Then
                                    Print_kukyoku("Printer", KozoCounter)
                                End If
                                ' The counter grows whenever the section exists, not only on its
                                ' own page, so later sections get the same number on every call.
                                KozoCounter = KozoCounter + 1
                            Else
                                j = j + 1
                            End If
                            If KozoFlag = 1 Then
                                If (PageCount + j) - (44 + P_Size.Kata) = 1 Then
                                    Print_Tori_1("Printer", KozoCounter, 1)
                                End If
                                KozoCounter = KozoCounter + 1
                            Else
                                j = j + 1
                            End If


                            If ManFlag = 1 Then
                                If (PageCount + j) - (45 + P_Size.Kata) = 1 Then
                                    ' When the Kozo section is present, Tori_1 has already raised
                                    ' KozoCounter, so Tori_2 gets that same number back with mode
                                    ' 2. Otherwise it takes the current number with mode 1. The
                                    ' decrement affects only this call.
                                    If KozoFlag = 1 Then
                                        KozoCounter = KozoCounter - 1
                                        Print_Tori_2("Printer", KozoCounter, 2)
                                    Else
                                        Print_Tori_2("Printer", KozoCounter, 1)
                                    End If
                                End If
                                ' With KozoFlag 1 the Man page shares the Kozo number, so the
                                ' counter advances here only when KozoFlag is 0.
                                If KozoFlag = 0 Then KozoCounter = KozoCounter + 1
                            Else
                                j = j + 1
                            End If
                            ' Tiban spans positions 47 + Kata and 48 + Kata, and only its first
                            ' page takes KozoCounter.
                            If TibanFlag = 1 Then
                                If (PageCount + j) - (46 + P_Size.Kata) > 0 And (PageCount + j) - (46 + P_Size.Kata) <= 2 Then
                                    If (PageCount + j) - (46 + P_Size.Kata) = 1 Then
                                        Print_Tiban("Printer", KozoCounter)
                                    ElseIf (PageCount + j) - (46 + P_Size.Kata) = 2 Then
                                        Print_Tiban_2("Printer")
                                    End If
                                End If
                            Else
                                j = j + 2
                            End If
                        End If

                    Else
                        Select Case PageCount
                            Case 1
                                Print_0P("Printer")
                            Case 2
                                Print_Furo("Printer")
                            Case 3
                                Print_1P("Printer")
                            Case 4
                                Print_2P("Printer")

                            Case 5
                                Print_3P("Printer")
                            Case 6
                                ' For LevelFlag 2 the jump from 6 to 7 above means this case is
                                ' reached only with SvChack 0. For other levels, a nonzero SvChack
                                ' leaves the page with only its header.
                                If S_data.SvChack = 0 Then Print_4P_2("Printer")  ''５ .4
                            Case 7
                                Print_4P_3("Printer")

                            Case 8
                                Print_5P("Printer")
                                Print_3H_2("Printer") ''3コマ着色用
                            Case 9
                                Print_6P("Printer")
                            Case 10
                                Print_6P_2("Printer")
                            Case 11
                                Print_7P("Printer")
                            Case 12
                                Print_8H("Printer")
                            Case 13
                                Print_9P("Printer")

                            Case 14
                                If P_Size.Kata = 1 Then
                                    Print_10P("Printer")
                                    Print_10_2P("Printer")
                                Else
                                    Print_10P_2ren("Printer")
                                End If

                            Case 15
                                If P_Size.Kata = 2 Then
                                    Print_10_2P("Printer")
                                Else
                                    Print_11P("Printer", 0) ''根入れ
                                End If

                            Case 14 + P_Size.Kata
                                Print_11P("Printer", 0) ''根入れ

                            Case 15 + P_Size.Kata
                                Print_12P("Printer")

                            Case 16 + P_Size.Kata
                                Print_11P("Printer", 1) ''根入れ

                            Case 17 + P_Size.Kata
                                PageSave = PageCount
                                Print_Band_H("Printer") ''スパイラル溶接管の検討
                                PageCount = PageSave

                            Case 18 + P_Size.Kata
                                PageSave = PageCount
                                Print_Band_V("Printer") ''スパイラル溶接管の検討
                                PageCount = PageSave
                            Case 19 + P_Size.Kata
                                Print_13P("Printer") ''鋼管杭の検討
                            Case 20 + P_Size.Kata
                                Print_13P_1("Printer") ''鋼管杭の検討

                            Case 21 + P_Size.Kata
                                Print_14P("Printer") '' 鉛直地盤反力度の計算
                            Case 22 + P_Size.Kata
                                Print_14P_2("Printer") '' 鉛直地盤反力度の計算

                            Case 23 + P_Size.Kata
                                Print_15P_2("Printer") '' 水平地盤反力度 mtの計算
                            Case 24 + P_Size.Kata
                                Print_15P_3("Printer") '' 水平地盤反力度 mtの計算

                            Case 25 + P_Size.Kata
                                Print_16P_2("Printer") '' 継手性能界接力度の計算
                            Case 26 + P_Size.Kata
                                Print_16P_3("Printer") '' 継手性能界接力度の計算

                            Case 27 + P_Size.Kata
                                Print_17P_2("Printer") '' 設計検討式 1
                            Case 28 + P_Size.Kata
                                Print_17P_3("Printer") '' 設計検討式 2
                                Print_17P_4("Printer") '' 設計検討式 2

                            Case 29 + P_Size.Kata
                                Print_18P("Printer") '' 継手性能接線剛性
                            Case 30 + P_Size.Kata
                                Print_18P_2("Printer") '' 継手性能接線剛性

                            Case 31 + P_Size.Kata
                                Print_19P_2("Printer")
                            Case 32 + P_Size.Kata
                                Print_19P_3("Printer")

                            Case 33 + P_Size.Kata
                                Print_Dentatu1("Printer")

                            Case 34 + P_Size.Kata
                                PageSave = PageCount
                                Print_低減係数("Printer")
                                PageCount = PageSave

                            Case 35 + P_Size.Kata
                                Print_Cx1("Printer")
                            Case 36 + P_Size.Kata
                                Print_φh("Printer")
                            Case 37 + P_Size.Kata
                                Print_φv("Printer")
                            Case 38 + P_Size.Kata
                                PageSave = PageCount
                                Print_継手変位係数("Printer")
                                PageCount = PageSave

                            Case 39 + P_Size.Kata
                                Print_CR(0, "Printer")
                            Case 40 + P_Size.Kata
                                Print_CR(1, "Printer")
                            Case 41 + P_Size.Kata
                                Print_10H("Printer")
                        End Select

                        ' The other-level tail keeps the level 1 section order with longer
                        ' sections: liquid has 7 pages, L6P and L7P have 2 each, Man has 3, and a
                        ' Ryudo group of up to 3 pages comes before Tiban.
                        If PageCount > 41 + P_Size.Kata Then
                            If LiquidFlag = 1 Then
                                ' Example with Kata 2: PageCount 49 is offset 49 - 43 = 6, which
                                ' draws Print_LH_2.
                                If PageCount - (41 + P_Size.Kata) > 0 And PageCount - (41 + P_Size.Kata) <= 7 Then
                                    If PageCount - (41 + P_Size.Kata) = 1 Then
                                        Print_L1P("Printer")
                                    ElseIf PageCount - (41 + P_Size.Kata) = 2 Then
                                        Print_L2P("Printer")
                                    ElseIf PageCount - (41 + P_Size.Kata) = 3 Then
                                        Print_L2P_1("Printer")
                                    ElseIf PageCount - (41 + P_Size.Kata) = 4 Then
                                        Print_L3P("Printer")
                                    ElseIf PageCount - (41 + P_Size.Kata) = 5 Then
                                        Print_LH("Printer")
                                    ElseIf PageCount - (41 + P_Size.Kata) = 6 Then
                                        Print_LH_2("Printer") ''２コマ目
                                    ElseIf PageCount - (41 + P_Size.Kata) = 7 Then
                                        Print_L4P("Printer")
                                    End If
                                End If
                                KozoCounter = 2
                            Else
                                ' When there is no liquid section, its seven pages go into j, just
                                ' as j = 5 does in the level 1 tail.
                                j = 7
                                KozoCounter = 1
                            End If
                            ' Here a positive liquid_h in either of the first two Jisin_Renamed
                            ' entries enables L5P, L6P and L7P, whereas the level 1 tail checks
                            ' only the first entry.
                            If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then
                                If (PageCount + j) - (48 + P_Size.Kata) = 1 Then
                                    Print_L5P("Printer") '' 地震時の応答値
                                End If
                                KozoCounter = 3
                            Else
                                j = j + 1
                            End If
                            ' L6P occupies positions 50 and 51 + Kata, and L7P occupies 52 and 53
                            ' + Kata, so each absent one adds 2 to j.
                            If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) And Liquidlist(0) = 1 Then
                                If (PageCount + j) - (49 + P_Size.Kata) = 1 Then
                                    Print_L6P("Printer")
                                ElseIf (PageCount + j) - (49 + P_Size.Kata) = 2 Then
                                    Print_L6P_sub("Printer")
                                End If
                            Else
                                j = j + 2
                            End If
                            If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) And Liquidlist(1) = 1 Then
                                If (PageCount + j) - (51 + P_Size.Kata) = 1 Then
                                    Print_L7P("Printer")
                                ElseIf (PageCount + j) - (51 + P_Size.Kata) = 2 Then
                                    Print_L7P_sub("Printer")
                                End If
                            Else
                                j = j + 2
                            End If
                            If KyokuFlag = 1 Then
                                If (PageCount + j) - (53 + P_Size.Kata) = 1 Then
                                    Print_kukyoku("Printer", KozoCounter)
                                End If
                                KozoCounter = KozoCounter + 1
                            Else
                                j = j + 1
                            End If
                            If KozoFlag = 1 Then
                                If (PageCount + j) - (54 + P_Size.Kata) = 1 Then
                                    Print_Tori_1("Printer", KozoCounter, 1)
                                End If
                                KozoCounter = KozoCounter + 1
                            Else
                                j = j + 1
                            End If


                            ' The Man section spans positions 56 to 58 + Kata. Only its first page
                            ' uses KozoCounter, with the same rule for sharing the Kozo number as
                            ' the level 1 tail.
                            If ManFlag = 1 Then
                                If (PageCount + j) - (55 + P_Size.Kata) > 0 And (PageCount + j) - (55 + P_Size.Kata) <= 3 Then
                                    If (PageCount + j) - (55 + P_Size.Kata) = 1 Then
                                        If KozoFlag = 1 Then
                                            KozoCounter = KozoCounter - 1
                                            Print_Tori_2("Printer", KozoCounter, 2)
                                        Else
                                            Print_Tori_2("Printer", KozoCounter, 1)
                                        End If
                                    ElseIf (PageCount + j) - (55 + P_Size.Kata) = 2 Then
                                        Print_Tori_2_1("Printer")
                                    ElseIf (PageCount + j) - (55 + P_Size.Kata) = 3 Then
                                        Print_Tori_3("Printer")
                                    End If
                                End If
                                If KozoFlag = 0 Then KozoCounter = KozoCounter + 1
                            Else
                                j = j + 3
                            End If
                            ' Ryudo takes positions 59 and 60 + Kata. Its second page shows the
                            ' horizontal part when Zai.R_h is 1, and otherwise the vertical part
                            ' in mode 1.
                            If RyudoFlag = 1 Then
                                If (PageCount + j) - (58 + P_Size.Kata) > 0 And (PageCount + j) - (58 + P_Size.Kata) <= 2 Then
                                    If (PageCount + j) - (58 + P_Size.Kata) = 1 Then
                                        Print_Ryu("Printer", KozoCounter)
                                    ElseIf (PageCount + j) - (58 + P_Size.Kata) = 2 Then
                                        If Zai.R_h = 1 Then
                                            Print_Ryu_h("Printer", KozoCounter)
                                        Else
                                            Print_Ryu_v("Printer", KozoCounter, 1)
                                        End If
                                    End If
                                End If
                                ' The counter is raised after the Ryudo pages, so the extra
                                ' vertical page below passes KozoCounter - 1 and reuses the Ryudo
                                ' number.
                                KozoCounter = KozoCounter + 1
                            Else
                                j = j + 2
                            End If
                            ' A third Ryudo page at 61 + Kata exists only when both R_h and R_v
                            ' are 1. It adds the vertical part in mode 2 after the horizontal
                            ' page.
                            If RyudoFlag = 1 And Zai.R_h = 1 And Zai.R_v = 1 Then
                                If (PageCount + j) - (60 + P_Size.Kata) = 1 Then
                                    Print_Ryu_v("Printer", KozoCounter - 1, 2)
                                End If
                            Else
                                j = j + 1
                            End If
                            ' Example with Kata 1 and every tail flag off except TibanFlag: j = 7
                            ' + 1 + 2 + 2 + 1 + 1 + 3 + 2 + 1 = 20. PageCount 43 gives (43 + 20) -
                            ' 62 = 1, so Print_Tiban draws page 43 with KozoCounter 1.
                            If TibanFlag = 1 Then
                                If (PageCount + j) - (61 + P_Size.Kata) > 0 And (PageCount + j) - (61 + P_Size.Kata) <= 2 Then
                                    If (PageCount + j) - (61 + P_Size.Kata) = 1 Then
                                        Print_Tiban("Printer", KozoCounter)
                                    ElseIf (PageCount + j) - (61 + P_Size.Kata) = 2 Then
                                        Print_Tiban_2("Printer")
                                    End If
                                End If
                            Else
                                j = j + 2
                            End If
                        End If
                    End If
                    ' A page numbered LastPage falls through to the end-of-job block; any other
                    ' page asks for another call.
                    If PageCount <> LastPage Then
                        g_p.HasMorePages = True
                        GoTo NextPage
                    End If
                End If
            End If
            ' This is the end of the job, reached after the LastPage page or when currentPage is
            ' out of range. pvMokuji is reset so the next job prints its preface again, Prtimage
            ' is enabled again and no further page is requested.
            pvMokuji = False
            Prtimage.Enabled = True
            g_p.HasMorePages = False
        End If
NextPage:
        ' Every non-error path ends here, including the preface pages. After the preface resets
        ' currentPage to 1, body numbering continues 2, 3 and so on.
        currentPage = currentPage + 1
        ' This overrides any True set above once the next page number would pass LastPage.
        If currentPage > LastPage Then
            g_p.HasMorePages = False
        End If
        Exit Sub
Err_Renamed:
        ' The job stops after the message. currentPage is not advanced and pvMokuji is not reset
        ' on this path.
        MsgBox("印刷エラー")
        g_p.HasMorePages = False
    End Sub

End Module
