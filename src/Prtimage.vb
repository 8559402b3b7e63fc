' Shows the calculation report on screen one page at a time in the PicHead picture box. The picvar
' scroll bar moves the tall page, and the page can be changed from the TxtPage box, two menu items
' or the PageUp and PageDown keys. Each page change updates the shared PageCount and writes it to
' TxtPage, whose TextChanged handler sets the menu state and invalidates PicHead. PicHead_Paint
' stores the paint arguments in g_f, sets Prt.unit from the screen DPI and calls PageDisp, which
' picks the page printers for PageCount from P_Size.Kozo, LevelFlag and the section flags. Load
' runs first: it sets StartPage and lays out the controls through PictureStyle.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.drawing
Imports Microsoft.VisualBasic.Compatibility
Friend Class Prtimage
    Inherits System.Windows.Forms.Form

    Dim CharY As Double
    Dim CharX As Double
    ''' <summary>
    ''' Offset added to PageCount when TxtPage_TextChanged compares it with StartPage and EndPage to
    ''' enable or disable the menu items.
    ''' </summary>
    Dim DispCount As Short
    ''' <summary>
    ''' Direction of the last page step: -1 for previous and 1 for next. Load starts it at 1.
    ''' </summary>
    Dim PageFlag As Short
    ''' <summary>
    ''' Lowest page number of the current report, set once in Load to 1, -2 or -1 to match the front
    ''' pages PageDisp can draw. Navigation stops at this page.
    ''' </summary>
    Dim StartPage As Short


    ''' <summary>
    ''' Sets PicHead's font and sizes the form, then places PicHead, the scroll bar picvar and
    ''' TxtPage side by side from left to right. Load calls it before the first page is shown.
    ''' </summary>
    Public Sub PictureStyle()

        PicHead.Font = VB6.FontChangeName(PicHead.Font, "ＭＳ 明朝")
        PicHead.Font = VB6.FontChangeBold(PicHead.Font, True)
        PicHead.Font = VB6.FontChangeItalic(PicHead.Font, False)

        ' The form takes the full screen height. Its width is 11907 twips plus the widths of the
        ' scroll bar and the page box and a 200 twip margin, converted to pixels.
        Me.Height = Screen.PrimaryScreen.Bounds.Height
        Me.Width = VB6.TwipsToPixelsX(11907 + VB6.PixelsToTwipsX(picvar.Width) + VB6.PixelsToTwipsX(TxtPage.Width) + 200)

        ' PicHead is 1122 by 793 pixels, so it is usually taller than the form, and the scroll bar
        ' is needed to reach its lower part.
        PicHead.Height = 66 * 17
        PicHead.Width = 793
        PicHead.Font = VB6.FontChangeSize(PicHead.Font, 12)
        ' This unit lasts only until PicHead_Paint replaces it with a value based on the screen
        ' DPI.
        Prt.unit = 36

        PicHead.Left = VB6.TwipsToPixelsX(100)

        picvar.Top = PicHead.Top
        ' The scroll bar starts at PicHead's right edge, and TxtPage is later placed at the scroll
        ' bar's right edge in the same way.
        picvar.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(PicHead.Left) + VB6.PixelsToTwipsX(PicHead.Width))
        ' The scroll value is a percent of the form's client height (see picvar_Change). This
        ' first bound is the percent of PicHead that overflows the form, plus 20, plus LargeChange
        ' - 1 so that this value can be reached.
        picvar.Maximum = ((VB6.PixelsToTwipsY(PicHead.Height) - VB6.PixelsToTwipsY(Me.Height)) / VB6.PixelsToTwipsY(PicHead.Height) * 100 + 20) + picvar.LargeChange - 1
        Dim SCMAX As Short

        SCMAX = (VB6.PixelsToTwipsY(PicHead.Height) - VB6.PixelsToTwipsY(Me.Height)) / VB6.PixelsToTwipsY(PicHead.Height) * 100 + 1
        ' A WinForms scroll bar can reach at most Maximum - LargeChange + 1. Adding SCMAX and
        ' removing the old LargeChange before LargeChange becomes SCMAX keeps that top value at
        ' about the overflow percent plus 20. Example with a 1080 pixel form and LargeChange 10:
        ' the overflow is 3.74 percent, Maximum rounds to 33 and SCMAX to 5, Maximum then becomes
        ' 28, and the top value is 24.
        picvar.Maximum = picvar.Maximum + SCMAX - picvar.LargeChange
        picvar.LargeChange = SCMAX
        picvar.SmallChange = 5
        ' The bar ends 650 twips above the bottom edge of the form.
        picvar.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(picvar.Top) - 650)

        picvar.Visible = True
        TxtPage.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(picvar.Left) + VB6.PixelsToTwipsX(picvar.Width))

    End Sub

    ''' <summary>
    ''' Gives PicHead1 the same font, size and layout that PictureStyle gives PicHead, with the
    ''' scroll bar and page box placed against PicHead1 using the same arithmetic.
    ''' </summary>
    Public Sub PictureStyle2()

        PicHead1.Font = VB6.FontChangeName(PicHead1.Font, "ＭＳ 明朝")
        PicHead1.Font = VB6.FontChangeBold(PicHead1.Font, True)
        PicHead1.Font = VB6.FontChangeItalic(PicHead1.Font, False)

        Me.Height = Screen.PrimaryScreen.Bounds.Height
        Me.Width = VB6.TwipsToPixelsX(11907 + VB6.PixelsToTwipsX(picvar.Width) + VB6.PixelsToTwipsX(TxtPage.Width) + 200)

        PicHead1.Height = 66 * 17
        PicHead1.Width = 793
        PicHead1.Font = VB6.FontChangeSize(PicHead1.Font, 12)
        Prt.unit = 36

        PicHead1.Left = VB6.TwipsToPixelsX(100)

        picvar.Top = PicHead1.Top
        picvar.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(PicHead1.Left) + VB6.PixelsToTwipsX(PicHead1.Width))
        picvar.Maximum = ((VB6.PixelsToTwipsY(PicHead1.Height) - VB6.PixelsToTwipsY(Me.Height)) / VB6.PixelsToTwipsY(PicHead1.Height) * 100 + 20) + picvar.LargeChange - 1
        Dim SCMAX As Short

        SCMAX = (VB6.PixelsToTwipsY(PicHead1.Height) - VB6.PixelsToTwipsY(Me.Height)) / VB6.PixelsToTwipsY(PicHead1.Height) * 100 + 1
        picvar.Maximum = picvar.Maximum + SCMAX - picvar.LargeChange
        picvar.LargeChange = SCMAX
        picvar.SmallChange = 5
        picvar.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(picvar.Top) - 650)
        picvar.Visible = True
        TxtPage.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(picvar.Left) + VB6.PixelsToTwipsX(picvar.Width))

    End Sub

    ''' <summary>
    ''' Only PageUp and PageDown act here; every other key passes through unchanged.
    ''' </summary>
    Private Sub Prtimage_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds the modifier keys in the bits from &H10000 up, so this division gives
        ' Shift, Ctrl and Alt as 1, 2 and 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.PageUp Then
            ' PageUp moves only while the count is above StartPage, the first page of the list.
            ' The new box text raises TextChanged, which repaints. At a limit the text does not
            ' change and no repaint follows.
            If PageCount > StartPage Then
                ' Blanks the visible picture at once, before the repaint that the text change
                ' brings.
                PicHead.CreateGraphics.Clear(PicHead.BackColor)
                PageCount = PageCount - 1 '印刷ページカウントをデクリメント
                PageFlag = -1   '矢印キーフラグをセット
            End If
            TxtPage.Text = Format(PageCount) '印刷ページ番号を表示
        ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then
            ' PageDown stops at EndPage in the same way. These keys move by exactly one page,
            ' without the page 6 step that mnuPage_Click makes.
            If PageCount < EndPage Then
                PicHead.CreateGraphics.Clear(PicHead.BackColor)
                PageCount = PageCount + 1 '印刷ページカウントをインクリメント
                PageFlag = 1   '矢印キーフラグをセット
            End If
            TxtPage.Text = Format(PageCount) '印刷ページ番号を表示
        End If
    End Sub

    ''' <summary>
    ''' Draws page PageCount onto PicHead through the Graphics held in g_f, so it has to run inside
    ''' PicHead_Paint after g_f is set. One Select Case per report kind maps the page number to one
    ''' or two page printers, each given the target "form".
    ''' </summary>
    Public Sub PageDisp()
        PicHead.BackgroundImageLayout = Windows.Forms.ImageLayout.None '背景を消す
        PicHead.BackgroundImage = Nothing 'デフォルトイメージを消す
        PicHead.CreateGraphics.Clear(PicHead.BackColor)
        ' Text becomes black on a white background, whatever colours the designer set.
        PicHead.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0)) '文字色を黒に
        PicHead.BackColor = System.Drawing.ColorTranslator.FromOle(QBColor(15)) '背景色を白に

        ' Front pages numbered 0 and below get neither a header nor the footer at the end.
        If PageCount > 0 Then
            'ヘッダーの表示
            MkHeader("form")
        End If
        printflag = 3

        Dim slen As Short
        ' Back_no counts the pages of trailing sections that are absent, so later sections move up
        ' by that many pages. slen is the section number passed to the trailing printers. VB names
        ' ignore case, so Slen below is this same variable. Both restart at 0 on every paint.
        Dim Back_no As Short
        slen = 0
        Back_no = 0
        g_f.Graphics.DrawString("", drwFont12, Brushes.Black, CurrentX, CurrentY)

        ' Kozo 2 uses a fixed list of 13 pages with no front pages. LevelFlag 1 picks the full
        ' printers; any other value picks the simplified ones, which differ on pages 7 to 9.
        If P_Size.Kozo = 2 Then
            If LevelFlag = 1 Then
                Select Case PageCount

                    Case 1
                        Print_Inro("form")

                    Case 2
                        Print_0_1P_Inro("form")

                    Case 3
                        Print_0_2P_Inro("form")
                        '１．設計条件
                    Case 4
                        '各計算結果（１）

                        Print_1P("form")
                    Case 5
                        '２．一般図
                        Print_2P("form")
                    Case 6
                        '３．断面の性質
                        Print_3P("form")

                    Case 7
                        ''４．荷重分布図及び断面力図（常時）
                        ''１．死荷重       、５．内空変位

                        Print_4P_1("form")

                    Case 8
                        ''４．荷重分布図及び断面力図（常時）
                        ''２．静止土圧、３．活荷重

                        Print_4P("form")

                    ' Page 9 holds two printers, section forces first and then the section check.
                    Case 9
                        '６．断面力
                        Print_5P("form")
                        '７．断面照査
                        Print_3H("form")
                    Case 10
                        '８．杭体の検討
                        Print_9P_Inro("form")

                    Case 11
                        Print_10P_2_Inro("form")

                    Case 12
                        Print_10P_Inro("form")

                    Case 13
                        '8.杭体の検討節点座標バネ定数
                        Print_11H_Inro("form", 0)

                End Select
            Else    '簡易照査
                Select Case PageCount
                    Case 1
                        Print_Inro("form")

                    Case 2
                        Print_0_1P_Inro("form")

                    Case 3
                        Print_0_2P_Inro("form")
                        '１．設計条件
                    Case 4
                        '各計算結果（１）

                        Print_1P("form")
                    Case 5
                        '２．一般図
                        Print_2P("form")
                    Case 6
                        '３．断面の性質
                        Print_3P("form")

                    Case 7
                        ''４．荷重分布図及び断面力図（常時）
                        ''１．死荷重     

                        Print_4P_2("form")
                        ''２．静止土圧、３．活荷重
                    Case 8

                        Print_4P_3("form")

                    Case 9
                        '６．断面力
                        Print_5P("form")
                        '７．断面照査
                        Print_3H_2("form")
                    Case 10
                        '８．杭体の検討
                        Print_9P_Inro("form")
                    Case 11
                        Print_10P_2_Inro("form")
                        '８．杭体の検討 水平地盤反力係数
                    Case 12
                        Print_10P_Inro("form")

                    Case 13
                        Print_11H_Inro("form", 0)

                End Select
            End If
        Else
            ' For the other kinds, pages -2 to 0 are the title and contents pages. When any of the
            ' six trailing flags is set, they fill three pages from -2. Otherwise -2 draws
            ' nothing, which matches Load starting at -1 in that case.
            If LevelFlag = 1 Then
                Select Case PageCount

                    '-------------　目次、内容　------------------------------------
                    Case -2
                        ' The same six-flag test decides StartPage in Load.
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Head("form")
                        End If
                    Case -1
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Mokuji("form")
                        Else
                            Print_Head("form")
                        End If
                    Case 0
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Mokuji_L("form")
                        Else
                            Print_Mokuji("form")
                        End If
                    Case 1
                        Print_0P("form")
                    Case 2
                        Print_Furo("form")
                    Case 3
                        '1.設計条件
                        Print_1P("form")
                    Case 4
                        '2.一般図
                        Print_2P("form")
                    Case 5
                        '3.断面の性質
                        Print_3P("form")
                    Case 6
                        '4.荷重分布図及び断面力図（常時）
                        '1.死荷重(蓋なし)、2..内空変位
                        Print_4P_1("form")
                    Case 7
                        '4.荷重分布図及び断面力図（常時）
                        '死荷重、静止土圧、活荷重
                        Print_4P("form")

                    Case 8
                        '6.断面力
                        Print_5P("form")
                        '断面照査
                        Print_3H("form")

                    Case 9
                        '5.断面照査  ◆欄外記号注意書き◆
                        Print_6P("form")

                    Case 10
                        '5.断面照査  断面照査結果
                        Print_6P_2("form")
                    Case 11
                        '6  杭体の検討
                        Print_7P("form")

                    Case 12

                        '7 継手の検討
                        Print_8H("form")

                    Case 13
                        '8　水平地盤反力係数
                        Print_9P("form")

                    ' With Kata 1, both side-check printers share page 14. With Kata 2, the second
                    ' one moves to page 15 and every later page shifts up by one.
                    Case 14
                        '9 杭体側面の検討
                        If P_Size.Kata = 1 Then
                            Print_10P("form")
                            Print_10_2P("form") '追加　20160520　歩道橋関連　
                        Else
                            Print_10P_2ren("form")
                        End If

                    ' VB takes the first matching Case, so the literal 15 is tested before 14 +
                    ' Kata. With Kata 1 this case prints Print_11P with 0, and Case 14 + Kata only
                    ' draws when Kata is 2, on page 16.
                    Case 15
                        '9.2 押し抜きせん断の検討
                        '追加　20160520　歩道橋関連　

                        If P_Size.Kata = 2 Then
                            Print_10_2P("form") '追加　20160520　歩道橋関連　
                        Else

                            Print_11P("form", 0)
                        End If

                    Case 14 + P_Size.Kata
                        '9.2 押し抜きせん断の検討
                        Print_11P("form", 0)

                    Case 15 + P_Size.Kata
                        '9.3 押し抜きせん断が変動軸力に与える影響の検討
                        Print_12P("form")

                    Case 16 + P_Size.Kata
                        '9.4 (1)帯鋼の検討
                        Print_11P("form", 1)

                    Case 17 + P_Size.Kata
                        '9.4 (2)せん断補強筋の検討（横締め）
                        Print_Band_H("form")

                    Case 18 + P_Size.Kata
                        '9.4 (2)せん断補強筋の検討（縦締め）
                        Print_Band_V("form")

                    Case 19 + P_Size.Kata
                        '9.5 杭の寸法検討
                        Print_13P("form")

                    Case 20 + P_Size.Kata
                        '9.6 杭の寸法検討２
                        Print_13P_1("form")

                    Case 21 + P_Size.Kata
                        '10.1 配力筋・組立筋の検討
                        Print_14P("form")


                    Case 22 + P_Size.Kata
                        '10.2 補強筋の検討
                        Print_15P("form")

                    Case 23 + P_Size.Kata
                        '11.1 樹脂キャップ部での鉄筋の定着長の計算
                        Print_16P("form")

                    Case 24 + P_Size.Kata
                        '11.2 帯筋の継手長の計算
                        Print_17P("form")
                    Case 25 + P_Size.Kata
                        '11.3  引抜き抵抗の検討
                        Print_18P("form")
                    Case 26 + P_Size.Kata
                        '12 立坑の検討 (1)外側の検討
                        Print_19P("form")
                    Case 27 + P_Size.Kata
                        '12 立坑の検討 (2)電算入力値
                        Print_Dentatu1("form")
                    Case 28 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_低減係数("form")
                    Case 29 + P_Size.Kata
                        Print_Cx1("form")
                    Case 30 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_φh("form")
                    Case 31 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_φv("form")
                    Case 32 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_継手変位係数("form")
                    Case 33 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_CR(0, "form")
                    Case 34 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_CR(1, "form")
                    Case 35 + P_Size.Kata
                        '12 立坑の検討 (4)カルバート断面力最大時
                        Print_10H("form")

                End Select
                ' Each trailing section owns fixed slots, and PageCount + Back_no is matched
                ' against them. Example with Kata 1, no liquid pages and only KyokuFlag set:
                ' Back_no becomes 5, then 6, 7 and 8 for the three absent liquid follow-ups.
                ' Print_kukyoku then draws when PageCount + 8 - 44 = 1, that is on page 37, the
                ' first page after 36.
                If PageCount > 35 + P_Size.Kata Then
                    '液状化判定ページを後部に移動
                    If LiquidFlag = 1 Then
                        ' The five liquid pages come first, at offsets 1 to 5 past 35 + Kata, with
                        ' two printers on the first one. With them, section numbering for the
                        ' later sections starts at 2. Without them, Back_no starts at 5 and
                        ' numbering starts at 1.
                        If PageCount - (35 + P_Size.Kata) > 0 And PageCount - (35 + P_Size.Kata) <= 5 Then
                            If PageCount - (35 + P_Size.Kata) = 1 Then
                                Print_L1P("form")
                                Print_L2P("form")
                            ElseIf PageCount - (35 + P_Size.Kata) = 2 Then
                                Print_L2P_1("form")
                            ElseIf PageCount - (35 + P_Size.Kata) = 3 Then
                                Print_L3P("form")
                            ElseIf PageCount - (35 + P_Size.Kata) = 4 Then
                                Print_LH("form")
                            ElseIf PageCount - (35 + P_Size.Kata) = 5 Then
                                Print_L4P("form")
                            End If
                        End If
                        Slen = 2
                    Else
                        Back_no = 5
                        slen = 1
                    End If

                    ' Slot 41 + Kata is used only when LiquidFlag is on and the first entry's
                    ' liquid_h is above 0. Slen then becomes 3.
                    If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 Then
                        If PageCount + Back_no - (40 + P_Size.Kata) = 1 Then
                            Print_L5P("form")
                        End If
                        Slen = 3
                    Else
                        Back_no = Back_no + 1
                    End If

                    '地球章施工編追加時、液状化判定ページを後部へ移動追加ページ分他ページをずらす。
                    If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 And Liquidlist(0) = 1 Then
                        ' In this branch each of the two liquid follow-ups takes one slot, with
                        ' its main and sub printers on the same page.
                        If PageCount + Back_no - (41 + P_Size.Kata) = 1 Then
                            Print_L6P("form")
                            Print_L6P_sub("form")
                        End If
                    Else
                        Back_no = Back_no + 1
                    End If

                    If LiquidFlag = 1 And Jisin_Renamed(0).liquid_h > 0 And Liquidlist(1) = 1 Then
                        If PageCount + Back_no - (42 + P_Size.Kata) = 1 Then
                            Print_L7P("form")
                            Print_L7P_sub("form")
                        End If
                    Else
                        Back_no = Back_no + 1
                    End If

                    ' Each present single-page section moves Slen on by one, so the next section
                    ' gets the next number.
                    If KyokuFlag = 1 Then
                        If PageCount + Back_no - (43 + P_Size.Kata) = 1 Then
                            Print_kukyoku("form", Slen)
                        End If
                        Slen = Slen + 1
                    Else
                        Back_no = Back_no + 1
                    End If

                    If KozoFlag = 1 Then
                        If PageCount + Back_no - (44 + P_Size.Kata) = 1 Then
                            Print_Tori_1("form", Slen, 1)
                        End If
                        Slen = Slen + 1
                    Else
                        Back_no = Back_no + 1
                    End If

                    ' When KozoFlag is on, Print_Tori_2 reuses Print_Tori_1's number (Slen - 1),
                    ' gets 2 as its last argument, and Slen is not moved on. Otherwise it takes
                    ' the next number.
                    If ManFlag = 1 Then
                        If PageCount + Back_no - (45 + P_Size.Kata) = 1 Then
                            If KozoFlag = 1 Then
                                Slen = Slen - 1
                                Print_Tori_2("form", Slen, 2)
                            Else
                                Print_Tori_2("form", Slen, 1)
                            End If
                            Print_Tori_2_1("form")
                        End If
                        If KozoFlag = 0 Then
                            Slen = Slen + 1
                        End If
                    Else
                        Back_no = Back_no + 1
                    End If

                    ' The ground section fills the last two slots, 47 + Kata and 48 + Kata.
                    If TibanFlag = 1 Then
                        If PageCount + Back_no - (46 + P_Size.Kata) > 0 And PageCount + Back_no - (46 + P_Size.Kata) <= 2 Then
                            If PageCount + Back_no - (46 + P_Size.Kata) = 1 Then
                                Print_Tiban("form", Slen)
                            ElseIf PageCount + Back_no - (46 + P_Size.Kata) = 2 Then
                                Print_Tiban_2("form")
                            End If
                        End If
                    Else
                        Back_no = Back_no + 2
                    End If
                End If
                '簡易照査
            Else
                Select Case PageCount

                    '-------------　目次、内容　------------------------------------
                    Case -2
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Head("form")
                        End If
                    Case -1
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Mokuji("form")
                        Else
                            Print_Head("form")
                        End If
                    Case 0
                        If LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
                            Print_Mokuji_L("form")
                        Else
                            Print_Mokuji("form")
                        End If
                    Case 1
                        Print_0P("form")
                    Case 2
                        Print_Furo("form")
                    Case 3
                        '1.設計条件
                        Print_1P("form")
                    Case 4
                        '2.一般図
                        Print_2P("form")
                    Case 5
                        '3.断面の性質
                        Print_3P("form")

                    Case 6
                        '4.荷重分布図及び断面力図（常時）
                        '1.死荷重(蓋なし)
                        If S_data.SvChack = 0 Then
                            Print_4P_2("form")
                        End If

                    Case 7
                        '4.荷重分布図及び断面力図（常時）
                        '静止土圧、活荷重
                        Print_4P_3("form")

                    Case 8
                        '5.1.3せん断照査
                        '6.断面力
                        Print_5P("form")
                        '7.断面照査
                        Print_3H_2("form")

                    Case 9
                        '5.断面照査  ◆欄外記号注意書き◆
                        Print_6P("form")

                    Case 10
                        '5.断面照査  断面照査結果
                        Print_6P_2("form")
                    Case 11
                        '6  杭体の検討
                        Print_7P("form")

                    Case 12

                        '7 継手の検討
                        Print_8H("form")

                    Case 13
                        '8 水平地盤反力係数
                        Print_9P("form")
                    Case 14
                        '9 杭体側面の検討
                        If P_Size.Kata = 1 Then
                            Print_10P("form")
                            Print_10_2P("form") '追加　20160520　歩道橋関連　
                        Else
                            Print_10P_2ren("form")
                        End If
                    Case 15
                        If P_Size.Kata = 2 Then
                            Print_10_2P("form")
                        Else
                            Print_11P("form", 0)
                        End If

                    ' As in the full branch, this case only draws when Kata is 2, because the
                    ' literal Case 15 is tested first.
                    Case 14 + P_Size.Kata

                        '9.2 押し抜きせん断の検討
                        Print_11P("form", 0)

                    Case 15 + P_Size.Kata
                        '9.3 押し抜きせん断が変動軸力に与える影響の検討
                        Print_12P("form")

                    Case 16 + P_Size.Kata
                        '9.4 帯鋼の検討
                        Print_11P("form", 1)

                    Case 17 + P_Size.Kata
                        '9.4 (2)せん断補強筋の検討（横締め）
                        Print_Band_H("form")

                    Case 18 + P_Size.Kata
                        '9.4 (2)せん断補強筋の検討（縦締め）
                        Print_Band_V("form")

                    Case 19 + P_Size.Kata
                        '9.5 杭の寸法検討
                        Print_13P("form")

                    Case 20 + P_Size.Kata
                        '9.6 杭の寸法検討２
                        Print_13P_1("form")

                    Case 21 + P_Size.Kata
                        '10.1 配力筋・組立筋の検討
                        Print_14P("form")

                    Case 22 + P_Size.Kata
                        '10.2 配力筋・組立筋の検討
                        Print_14P_2("form")

                    Case 23 + P_Size.Kata
                        '10.3 設計荷重作用時の杭の検討鉛直
                        Print_15P_2("form")

                    Case 24 + P_Size.Kata
                        '10.4 設計荷重作用時の杭の検討
                        Print_15P_3("form")

                    Case 25 + P_Size.Kata
                        '10.5 設計荷重作用時の杭の検討鉛直
                        Print_16P_2("form")

                    Case 26 + P_Size.Kata
                        '10.6 設計荷重作用時の杭の検討
                        Print_16P_3("form")

                    Case 27 + P_Size.Kata
                        '10.7 設計地震動に対する保耐の検討
                        Print_17P_2("form")

                    Case 28 + P_Size.Kata
                        '11 継手の検討
                        Print_17P_3("form")
                        Print_17P_4("form")

                    Case 29 + P_Size.Kata
                        '11 継手の検討
                        Print_18P("form")

                    Case 30 + P_Size.Kata
                        '11 継手の検討
                        Print_18P_2("form")

                    Case 31 + P_Size.Kata
                        '11.2 帯筋の継手長の計算
                        Print_19P_2("form")

                    Case 32 + P_Size.Kata
                        '11.3  引抜き抵抗の検討
                        Print_19P_3("form")

                    Case 33 + P_Size.Kata
                        '12 立坑の検討 (1)外側の検討
                        Print_Dentatu1("form")

                    Case 34 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_低減係数("form")

                    Case 35 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_Cx1("form")

                    Case 36 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_φh("form")

                    Case 37 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_φv("form")

                    Case 38 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_継手変位係数("form")

                    Case 39 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_CR(0, "form")

                    Case 40 + P_Size.Kata
                        '12 立坑の検討 (3)設計地震動に対する外力
                        Print_CR(1, "form")
                    Case 41 + P_Size.Kata
                        '12 立坑の検討 (4)カルバート断面力最大時
                        Print_10H("form")

                End Select
                ' The simplified trailing sections start after 41 + Kata and use the same Back_no
                ' scheme. Here there are seven liquid pages, two slots for each liquid follow-up,
                ' three slots for ManFlag, and a flow section before the ground section.
                If PageCount > 41 + P_Size.Kata Then
                    '液状化判定ページを後部に移動
                    If LiquidFlag = 1 Then
                        ' The seven liquid pages sit at offsets 1 to 7. Without them, Back_no
                        ' starts at 7.
                        If PageCount - (41 + P_Size.Kata) > 0 And PageCount - (41 + P_Size.Kata) <= 7 Then
                            If PageCount - (41 + P_Size.Kata) = 1 Then
                                Print_L1P("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 2 Then
                                Print_L2P("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 3 Then
                                Print_L2P_1("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 4 Then
                                Print_L3P("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 5 Then
                                Print_LH("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 6 Then
                                Print_LH_2("form")
                            ElseIf PageCount - (41 + P_Size.Kata) = 7 Then
                                Print_L4P("form")
                            End If
                        End If
                        Slen = 2
                    Else
                        Back_no = 7
                        slen = 1
                    End If

                    ' Here the liquid follow-ups need liquid_h above 0 on either of the first two
                    ' entries.
                    If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) Then
                        If PageCount + Back_no - (48 + P_Size.Kata) > 0 And PageCount + Back_no - (48 + P_Size.Kata) <= 1 Then
                            If PageCount + Back_no - (48 + P_Size.Kata) = 1 Then
                                Print_L5P("form")
                            End If
                        End If
                        Slen = 3
                    Else
                        Back_no = Back_no + 1
                    End If
                    '地球章施工編追加時、液状化判定ページを後部へ移動追加ページ分他ページをずらす。
                    If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) And Liquidlist(0) = 1 Then
                        If PageCount + Back_no - (49 + P_Size.Kata) = 1 Then
                            Print_L6P("form")
                        ElseIf PageCount + Back_no - (49 + P_Size.Kata) = 2 Then
                            Print_L6P_sub("form")
                        End If
                    Else
                        ' Each follow-up here takes two slots, with main and sub on separate
                        ' pages, so an absent one adds 2.
                        Back_no = Back_no + 2
                    End If

                    If LiquidFlag = 1 And (Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0) And Liquidlist(1) = 1 Then
                        If PageCount + Back_no - (51 + P_Size.Kata) = 1 Then
                            Print_L7P("form")
                        ElseIf PageCount + Back_no - (51 + P_Size.Kata) = 2 Then
                            Print_L7P_sub("form")
                        End If
                    Else
                        Back_no = Back_no + 2
                    End If

                    If KyokuFlag = 1 Then
                        If PageCount + Back_no - (53 + P_Size.Kata) = 1 Then
                            Print_kukyoku("form", Slen)
                        End If
                        Slen = Slen + 1
                    Else
                        Back_no = Back_no + 1
                    End If

                    If KozoFlag = 1 Then
                        If PageCount + Back_no - (54 + P_Size.Kata) = 1 Then
                            Print_Tori_1("form", Slen, 1)
                        End If
                        Slen = Slen + 1
                    Else
                        Back_no = Back_no + 1
                    End If

                    If ManFlag = 1 Then
                        ' ManFlag takes slots 56 + Kata to 58 + Kata, the third one for
                        ' Print_Tori_3, so an absent section adds 3.
                        If PageCount + Back_no - (55 + P_Size.Kata) > 0 And PageCount + Back_no - (55 + P_Size.Kata) <= 3 Then
                            If PageCount + Back_no - (55 + P_Size.Kata) = 1 Then
                                If KozoFlag = 1 Then
                                    Slen = Slen - 1
                                    Print_Tori_2("form", Slen, 2)
                                Else
                                    Print_Tori_2("form", Slen, 1)
                                End If
                            ElseIf PageCount + Back_no - (55 + P_Size.Kata) = 2 Then
                                Print_Tori_2_1("form")
                            ElseIf PageCount + Back_no - (55 + P_Size.Kata) = 3 Then
                                Print_Tori_3("form")
                            End If
                        End If
                        If KozoFlag = 0 Then
                            Slen = Slen + 1
                        End If
                    Else
                        Back_no = Back_no + 3
                    End If

                    ' The flow section takes slots 59 + Kata and 60 + Kata. The second slot shows
                    ' the horizontal printer when R_h is 1, and otherwise the vertical one with 1.
                    If RyudoFlag = 1 Then
                        If PageCount + Back_no - (58 + P_Size.Kata) > 0 And PageCount + Back_no - (58 + P_Size.Kata) <= 2 Then
                            If PageCount + Back_no - (58 + P_Size.Kata) = 1 Then
                                Print_Ryu("form", Slen)
                            ElseIf PageCount + Back_no - (58 + P_Size.Kata) = 2 Then
                                If Zai.R_h = 1 Then
                                    Print_Ryu_h("form", Slen)
                                Else
                                    Print_Ryu_v("form", Slen, 1)
                                End If
                            End If
                        End If
                        Slen = Slen + 1
                    Else
                        Back_no = Back_no + 2
                    End If
                    ' A third flow page, slot 61 + Kata, exists only when both R_h and R_v are 1.
                    ' It passes Slen - 1 because Slen was already moved on for this section.
                    If RyudoFlag = 1 And Zai.R_h = 1 And Zai.R_v = 1 Then
                        If PageCount + Back_no - (60 + P_Size.Kata) = 1 Then
                            Print_Ryu_v("form", Slen - 1, 2)
                        End If
                    Else
                        Back_no = Back_no + 1
                    End If
                    ' The ground section takes slots 62 + Kata and 63 + Kata.
                    If TibanFlag = 1 Then
                        If PageCount + Back_no - (61 + P_Size.Kata) > 0 And PageCount + Back_no - (61 + P_Size.Kata) <= 2 Then
                            If PageCount + Back_no - (61 + P_Size.Kata) = 1 Then
                                Print_Tiban("form", Slen)
                            ElseIf PageCount + Back_no - (61 + P_Size.Kata) = 2 Then
                                Print_Tiban_2("form")
                            End If
                        End If
                    Else
                        Back_no = Back_no + 2
                    End If

                End If
            End If
        End If

        If PageCount > 0 Then
            'フッタ、ヘッダの表示
            MkFootder("form")
        End If

    End Sub

    Private Sub Prtimage_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ''HASPチェック追加 20121205
        If Hasp_Check() <> 0 Then
            ' A nonzero result from the check call shows a message and ends the whole program with
            ' End before the form appears.
            MsgBox("ハードウェアロックエラー")
            End
        End If
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(215, 235, 255))
        Me.Top = 0
        Ekijo = 1 '0=個別処理を行う(通常) 1=個別処理を行わない(電話相談で使用)
        DispCount = 0
        PageFlag = 1
        Call PictureStyle()
        mnuPage(0).Enabled = True
        mnuPage(1).Enabled = True
        ' StartPage follows PageDisp. Kozo 2 has no front pages, the three front pages start at -2
        ' when any trailing flag is on, and otherwise they start at -1.
        If P_Size.Kozo = 2 Then '一般的なカルバートの時        
            StartPage = 1
        ElseIf LiquidFlag = 1 Or KyokuFlag = 1 Or KozoFlag = 1 Or ManFlag = 1 Or TibanFlag = 1 Or RyudoFlag = 1 Then '20190514
            StartPage = -2
        Else
            StartPage = -1
        End If
        PageCount = StartPage
        ' Setting the text raises TxtPage_TextChanged. Since the value equals PageCount, it only
        ' disables the previous-page item. If PicHead is still hidden at this point, that handler
        ' shows no out-of-range message.
        TxtPage.Text = Format(PageCount) '印刷ページ番号を表示
        PicHead.Visible = True 'プリントされた用紙を表示
    End Sub

    Public Sub mnuCLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCLOSE.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 is the previous-page item, and any other index is the next-page item. PageCount is
    ''' not clamped here; it stays in range because the item that would pass StartPage or EndPage is
    ''' disabled below.
    ''' </summary>
    Public Sub mnuPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPage.Click
        Dim Index As Short = mnuPage.GetIndex(eventSender)

        Select Case Index

            Case 0
                PageCount = PageCount - 1
                PageFlag = -1
            Case Else
                PageCount = PageCount + 1
                PageFlag = 1
        End Select
        ' Under LevelFlag 2 with SvChack 1, the simplified branch of PageDisp draws nothing for
        ' page 6 except in the Kozo 2 list, so the menu steps over it in both directions. Pressing
        ' next from page 5 lands on 7.
        If LevelFlag = 2 And PageCount = 6 And S_data.SvChack = 1 And P_Size.Kozo <> 2 Then
            If Index = 0 Then
                PageCount = PageCount - 1
            Else
                PageCount = PageCount + 1
            End If
        End If
        ' Writing the box raises TxtPage_TextChanged, which adds the 1 back. Showing 6 for
        ' PageCount 7 maps to 6 + 1 = 7, so PageCount does not move.
        If LevelFlag = 2 And PageCount >= 6 And S_data.SvChack = 1 And P_Size.Kozo <> 2 Then
            TxtPage.Text = Format(PageCount - 1) '印刷ページ番号を表示
        Else
            TxtPage.Text = Format(PageCount) '印刷ページ番号を表示
        End If

        If PageCount = StartPage Then
            mnuPage(0).Enabled = False
            mnuPage(1).Enabled = True
        ElseIf PageCount = EndPage Then
            mnuPage(0).Enabled = True
            mnuPage(1).Enabled = False
        Else
            mnuPage(0).Enabled = True
            mnuPage(1).Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Scrolls the page by moving PicHead up. The scroll value is a percent of the client height,
    ''' measured from a top offset of 26 pixels. Example: value 20 with a client height of 1000 puts
    ''' PicHead.Top at 26 - 200 = -174.
    ''' </summary>
    Private Sub picvar_Change(ByVal newScrollValue As Integer)
        PicHead.Top = 26 - ((newScrollValue / 100) * Me.ClientRectangle.Height)
        PicHead.Invalidate()
    End Sub

    ''' <summary>
    ''' The menu, the keys and Load set the page through this box. When its text changes, this
    ''' handler sets PageCount from it, updates the menu items and invalidates PicHead.
    ''' </summary>
    Private Sub TxtPage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPage.TextChanged
        ' Text that is not a number, such as an empty box or a lone minus sign, is left alone
        ' until it becomes one.
        If IsNumeric(TxtPage.Text) = False Then
        ElseIf ((EndPage < Val(TxtPage.Text)) Or (Val(TxtPage.Text) < StartPage)) AndAlso PicHead.Visible AndAlso MsgBoxResult.Ok = MsgBox("ページ番号がオーバーしています。", MsgBoxStyle.Exclamation) Then
            TxtPage.Text = Trim(Str(EndPage)) ''表示
            mnuPage(0).Enabled = True
            mnuPage(1).Enabled = False
        Else
            ' A typed number goes to that page. When mnuPage_Click steps over page 6, the box shows
            ' one less than PageCount from there on. DispCount is only ever set to 0.
            If Val(TxtPage.Text) <> PageCount Then PageCount = Math.Min(EndPage, Val(TxtPage.Text) + If(LevelFlag = 2 And Val(TxtPage.Text) >= 6 And S_data.SvChack = 1 And P_Size.Kozo <> 2, 1, 0))
            ' PageCount was just taken from the box. Math.Min stops a typed number at EndPage, and
            ' under the page 6 rule typing 6 gives 6 + 1 = 7.
            If PageCount + DispCount = StartPage Then
                mnuPage(0).Enabled = False
                mnuPage(1).Enabled = True
            ElseIf PageCount + DispCount = EndPage Then
                mnuPage(0).Enabled = True
                mnuPage(1).Enabled = False
            Else
                mnuPage(0).Enabled = True
                mnuPage(1).Enabled = True
            End If
            ' The redraw happens in PicHead_Paint, which calls PageDisp.
            PicHead.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole number on entry, so a typed page replaces it.
    ''' </summary>
    Private Sub TxtPage_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPage.Enter
        TxtPage.SelectionStart = 0
        TxtPage.SelectionLength = Len(TxtPage.Text)
    End Sub

    ''' <summary>
    ''' Lets through digits, the minus sign for the front pages below 1, and codes 8 and below,
    ''' which include Backspace. Any other key becomes Chr(0) and is marked handled, so it never
    ''' reaches the box. Example: "a" is 97, above Asc("9") = 57, so it is dropped.
    ''' </summary>
    Private Sub TxtPage_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtPage.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii > 8 Then
            If (KeyAscii > Asc("9") Or KeyAscii < Asc("0")) And KeyAscii <> Asc("-") Then KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only EndScroll moves the page, so PicHead jumps once when the thumb is released instead of
    ''' following the drag.
    ''' </summary>
    Private Sub picvar_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles picvar.Scroll
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                picvar_Change(eventArgs.NewValue)
        End Select

    End Sub

    ''' <summary>
    ''' Every repaint of PicHead redraws the current page from scratch through PageDisp.
    ''' </summary>
    Private Sub PicHead_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicHead.Paint
        ' g_f keeps this paint's arguments for the page printers, which draw through g_f.Graphics,
        ' so it must be set before PageDisp runs. The unit set next is ten times the pixels per
        ' millimetre: at 96 DPI that is 10 * 96 / 25.4, about 37.8, replacing the fixed 36 from
        ' PictureStyle.
        g_f = e
        'DPIに応じてスケール設定
        Prt.unit = 10 * e.Graphics.DpiX / 25.4   '表示倍率(pixel/mm)

        '各種印刷メソッド呼ぶだけ
        PageDisp()

    End Sub

End Class
