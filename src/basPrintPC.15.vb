' Fills the Word-report section on the natural period of the surface ground from the shared Define
' data. PrintReport16 either blanks the whole section when Define.TibanFlag is not 1, or numbers
' the section with the module counter p_intSecCnt. It then updates progress and checks for
' cancellation once. Next it sizes a soil diagram to a fixed frame, writes up to 20 layer rows and
' the totals, and trims unused table rows. Last, it draws the diagram and selects case 1 or case 2
' from Define.T_data.HenTs against 0.3.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic

Partial Module basPrintPC
    Private Enum p_enmExist
        Exist_No = 0
        Exist_Yes = 1
    End Enum

    ''' <summary>
    ''' Plain X/Y pair; PrintReport16 uses an array of these for the corners of the diagram frame
    ''' passed to DrawDosituzu2.
    ''' </summary>
    Public Structure points
        Dim X As Double
        Dim Y As Double
    End Structure

    ''' <summary>
    ''' Describes a box by its four edges, while p_TextBox below describes one by its corner and
    ''' size.
    ''' </summary>
    Public Structure p_TextBox2
        Dim Left As Double
        Dim right As Double
        Dim Top As Double
        Dim bottom As Double
    End Structure

    Public Structure p_TextBox
        Dim Left As Double
        Dim Top As Double
        Dim Width As Double
        Dim Height As Double
    End Structure

    '16.表層地盤の固有周期の計算

    '------------------------------------------------------------------------------------
    '機能      :1.表層地盤の固有周期の計算書を印刷する
    '------------------------------------------------------------------------------------
    Private Sub PrintReport16(ByRef bw As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)


        ' Frame corners in page units, clockwise from top-left: x is the page centre minus or plus
        ' 230, y runs from 70 to 620.
        Dim posP(3) As points
        Dim cnt As Single
        Dim i As Short
        Dim p_posP(1) As Single
        Dim cBkmark As String
        Dim cBkmark2 As String
        Dim TempWk As Object
        Dim pWork As String

        ' Outside the TibanFlag = 1 case, S16_All is given empty text and the method returns
        ' before the section counter is advanced.
        If Define.TibanFlag <> 1 Then
            cBkmark = "S16_All"
            cBkmark2 = ""
            '┌───────────────────┐
            '│　ブックマークにデータをセット   　     │
            '└───────────────────┘
            basPrintRoutines.SetTextToBookmark(cBkmark, cBkmark2)

            Exit Sub
        End If

        'bug8045(1行目から印刷しない)改造 --------ST
        p_intSecCnt = p_intSecCnt + 1
        ' p_intSecCnt is module state shared with the other report sections; it was incremented
        ' just above, so this section prints the next number.
        cBkmark = "S1600_Section01"
        cBkmark2 = CStr(p_intSecCnt)
        '┌───────────────────┐
        '│　ブックマークにデータをセット   　     │
        '└───────────────────┘
        basPrintRoutines.SetTextToBookmark(cBkmark, cBkmark2)

        Call SetReportProgress(bw, "「16－1 表層地盤の固有周期Ｔsの算定」") 'プログレスバー更新

        ' This is the only cancellation check, so once past it the rest of the section is always
        ' written.
        If bw.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        'bug8045(1行目から印刷しない)改造 --------ED

        'せん断波速度の応答図
        'ページ設定-------------------------------------------ST
        posP(0).X = (objDoc.PageSetup.PageWidth) / 2 - 230
        posP(0).Y = 70
        posP(1).X = (objDoc.PageSetup.PageWidth) / 2 + 230
        posP(1).Y = posP(0).Y
        posP(2).X = posP(1).X
        posP(2).Y = 620
        posP(3).X = posP(0).X
        posP(3).Y = posP(2).Y
        'ページ設定-------------------------------------------ED

        If Define.C_Size.Bo > 0 And Define.HS_data.h > 0 Then
            ' cnt is the drawing scale: the largest integer at which both the right edge (grows by
            ' Bo/2 per step) and the bottom edge (grows by h per step) stay inside the frame. The
            ' guard matters because with both values at zero neither edge would grow and the loops
            ' would never end. When the guard fails, cnt stays 0.
            cnt = 0
            p_posP(0) = 0
            p_posP(1) = 0
            ' Coarse search in steps of 10. Example: page width 595, Bo 2, h 5 gives right = 477.5
            ' + cnt against 527.5, so this loop stops at cnt 50.
            Do Until p_posP(0) >= posP(1).X Or p_posP(1) >= posP(2).Y
                cnt = cnt + 10
                p_posP(0) = (objDoc.PageSetup.PageWidth) / 2 + 115.0 + (Define.C_Size.Bo / 2 * cnt) + 15.0F + 50.0F
                p_posP(1) = posP(0).Y + Define.HS_data.h * cnt + 5 + 18
            Loop
            ' Step back one coarse step (to 40 in the example) and recompute both edges before the
            ' fine search.
            cnt = cnt - 10
            p_posP(0) = (objDoc.PageSetup.PageWidth) / 2 + 115.0 + (Define.C_Size.Bo / 2 * cnt) + 15.0F + 50.0F
            p_posP(1) = posP(0).Y + Define.HS_data.h * cnt + 5 + 18
            ' Fine search in steps of 1; in the example it stops again at 50, the first value that
            ' touches the edge.
            Do Until p_posP(0) >= posP(1).X Or p_posP(1) >= posP(2).Y
                cnt = cnt + 1
                p_posP(0) = (objDoc.PageSetup.PageWidth) / 2 + 115.0 + (Define.C_Size.Bo / 2 * cnt) + 15.0F + 50.0F
                p_posP(1) = posP(0).Y + Define.HS_data.h * cnt + 5 + 18
            Loop
            ' Back off the step that reached the limit, leaving 49 in the example.
            cnt = cnt - 1
        End If


        '-----2015/6/29-----
        '表層地盤の固有周期を計算する
        Call basPrintRoutines.SetTextToBookmark("S1601_Section01", CStr(p_intSecCnt))

        ' Each value goes through the Object TempWk and is stored back as CDbl after formatting,
        ' so whatever FormatNumber leaves in its argument ends up in Define's data.
        TempWk = Define.S_data.Ts
        cBkmark2 = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
        Define.S_data.Ts = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark("S1601_Ts101", cBkmark2)

        ' The template has 20 layer rows; only indices below Define.HSo_cnt are filled, using the
        ' S1501_ bookmark names.
        For i = 0 To 19
            If i <= Define.HSo_cnt - 1 Then
                Call basPrintRoutines.SetTextToBookmark("S1501_R_SouKbn" & Format(i + 1, "00"), Define.H_data(i).Skbun)
                Call basPrintRoutines.SetTextToBookmark("S1501_R_SC" & Format(i + 1, "00"), Define.H_data(i).SC)

                cBkmark = "S1501_R_H" & Format(i + 1, "00")
                TempWk = Define.H_data(i).h
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.00")
                Define.H_data(i).h = CDbl(TempWk)

                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)


                cBkmark = "S1501_R_γt" & Format(i + 1, "00")
                TempWk = Define.H_data(i).rt1
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.0")
                Define.H_data(i).rt1 = CDbl(TempWk)


                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

                cBkmark = "S1501_R_N" & Format(i + 1, "00")
                TempWk = Define.H_data(i).n
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.0")
                Define.H_data(i).n = CDbl(TempWk)

                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

                cBkmark = "S1501_R_Vs" & Format(i + 1, "00")
                TempWk = Define.H_data(i).Vs
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0")
                Define.H_data(i).Vs = CDbl(TempWk)

                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

                cBkmark = "S1501_R_TG" & Format(i + 1, "00")
                TempWk = Define.H_data(i).Tg
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
                Define.H_data(i).Tg = CDbl(TempWk)

                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

                cBkmark = "S1501_R_γteq" & Format(i + 1, "00")
                TempWk = Define.H_data(i).T_Syu
                pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
                Define.H_data(i).T_Syu = CDbl(TempWk)

                Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)
            End If
        Next i

        ' The unused rows are removed, for example HSo_cnt 5 passes 6 and 20; nothing is deleted
        ' when all 20 rows are used.
        If (Define.HSo_cnt - 1) < 19 Then
            Call basPrintRoutines.TebleDelRange("S1501_R_SouKbn20", Define.HSo_cnt + 1, 20, 1)
        End If

        ' Row 21 is the totals row, taken from HS_data and S_data rather than from the layer
        ' array.
        cBkmark = "S1501_R_H21"
        TempWk = Define.HS_data.h
        pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.00")
        Define.HS_data.h = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

        cBkmark = "S1501_R_TG21"
        TempWk = Define.S_data.Tg
        pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
        Define.S_data.Tg = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

        cBkmark = "S1501_R_γteq21"
        TempWk = Define.S_data.T_Syu
        pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.00")
        Define.S_data.T_Syu = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

        '　　　　　　　　　　　　　　　　　　　　*工事設計用の計算書の場合
        Call basPrintRoutines.SetTextToBookmark("S1601_Ts201", Format(Define.HS_data.Tg, "0.000;(-0.000)"))

        ' S1601_Ts201 and S1601_Ts203 above and below are filled with Format directly and not
        ' written back, unlike this value.
        cBkmark = "S1601_Ts202"
        TempWk = Define.HS_data.Ts
        pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
        Define.HS_data.Ts = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

        Call basPrintRoutines.SetTextToBookmark("S1601_Ts203", Format(Define.HS_data.Ta, "#0.00"))

        ' The frame corners and the cnt found above size the soil diagram placed at S1601_Image.
        Call basPrintRoutines.DrawDosituzu2("S1601_Image", posP, cnt)

        '----2015/7/6　追加-----
        '解析ケース１を採用した場合

        Call basPrintRoutines.SetTextToBookmark("S1601_⊿T01", Format(Define.S_data.Ts, "0.000;(-0.000)"))

        Call basPrintRoutines.SetTextToBookmark("S1601_⊿T02", Format(Define.HS_data.Ts, "0.000;(-0.000)"))

        cBkmark = "S1601_⊿T03"
        TempWk = Define.T_data.HenTs
        pWork = basPrintRoutines.FormatNumber(TempWk, "#,##0.000")
        Define.T_data.HenTs = CDbl(TempWk)

        Call basPrintRoutines.SetTextToBookmark(cBkmark, pWork)

        ' The threshold includes the limit: HenTs 0.300 gives ≦ and ケース1, while 0.301 gives ＞ and
        ' ケース2.
        Call basPrintRoutines.SetTextToBookmark("S1601_MathMark01", CStr(IIf(Define.T_data.HenTs <= 0.3, "≦", "＞")))

        Call basPrintRoutines.SetTextToBookmark("S1601_Case01", CStr(IIf(Define.T_data.HenTs <= 0.3, "ケース1", "ケース2")))

        ' The bookmark given empty text is the one for the case not chosen: Kekka02 when case 1
        ' applies and Kekka01 otherwise.
        cBkmark = CStr(IIf(Define.T_data.HenTs <= 0.3, "S1601_Kekka02", "S1601_Kekka01"))
        cBkmark2 = ""
        '┌───────────────────┐
        '│　ブックマークにデータをセット   　     │
        '└───────────────────┘
        Call basPrintRoutines.SetTextToBookmark(cBkmark, cBkmark2)

    End Sub
    Private Sub PrintTerminate()

    End Sub
End Module
