' Draws table 4-1, the PC steel property table, either on the printer graphics or on the screen
' view graphics, depending on imgprt. Print_8H measures one full-width character in drwFont12 and
' uses its height as the row unit. It then rules an 18-row grid and moves the shared CurrentY down
' row by row while Lprint and Psisu write each symbol, description, unit and formatted PC_def
' value. Option Compare Text makes the InStr test on the steel type use text comparison.
Option Compare Text

Partial Module Print00
    '----------------------------------------------------------------------------------
    '   印刷処理  (基本計画書  (その８)  '94.05.11)
    '
    '       引数    imgprt ="View" ; 初回及び再表示 , "Printer" ; 印刷
    '
    ' '幾何計算計画計算基本事項（鉄筋図など各SUBに配置）
    '----------------------------------------------------------------------------------
    Public Sub Print_8H(ByRef imgprt As String)

        ' Pen width is switched between 2 and 1 while drawing and is disposed at the end of the
        ' routine.
        Dim Pn As Pen = New Pen(Brushes.Black)
        Dim wid As Double
        Dim hei As Double
        Dim pitch As Double
        ' g is Object, so .Graphics and the drawing calls are late-bound; both g_p and g_f must
        ' expose a Graphics property.
        Dim g As Object
        Dim MOJI As System.Drawing.SizeF

        MOJI = New System.Drawing.SizeF      '63.8.14 'SPACEキーで必要ぅ

        ' Any value other than "Printer" draws to the view. The printer row pitch is slightly
        ' larger (1.21 vs 1.2) than the view's.
        If imgprt = "Printer" Then
            g = g_p
            pitch = 1.21
        Else
            g = g_f
            pitch = 1.2
        End If

        With g.Graphics
            Dim wd As Double
            wd = .VisibleClipBounds.Width
            ' The height of "あ" in drwFont12 sets the row height for both the grid and the text
            ' steps.
            MOJI = .MeasureString("あ", drwFont12)

            wid = MOJI.Width
            hei = MOJI.Height
            Dim x1, x2 As Integer
            Dim yp As Double
            Dim y1, y2 As Integer

            '現在の印刷フォント(12)のピッチCurrentＹを設定

            Lprint(imgprt, "表 4-1 ＰＣ鋼材諸元", drwFont12, 4)
            ' Leaves one 1.2-row gap under the title; yp then marks the top edge of the table.
            CurrentY += hei * 1.2
            yp = CurrentY
            Pn.Width = 2
            x1 = CInt(FILOPEN.LMARGIN + 1 * Prt.unit)
            y1 = CInt(yp)
            ' For DrawRectangle, x2 and y2 are width and height, not end points. With hei = 20,
            ' the height is 20*18*1.2 = 432.
            x2 = CInt(16 * Prt.unit)
            y2 = CInt(hei * 18 * 1.2)
            .DrawRectangle(Pn, x1, y1, x2, y2)
            ' Vertical divider 14 units from the margin, inside the 16-unit-wide box, separating
            ' the value column.
            x1 = CInt(FILOPEN.LMARGIN + Prt.unit * 14)
            y1 = CInt(yp)
            x2 = x1
            y2 = CInt(y1 + hei * 18 * 1.2)
            .Drawline(Pn, x1, y1, x2, y2)
            Dim ln As Short
            ' Lines fall at yp + hei*1.2*(ln+1). ln = 17 lands exactly on the rectangle's bottom
            ' edge (432 for hei = 20). ln = 8 is drawn thick below the ninth row (Ap), closing the
            ' header plus the eight property rows before the "ＰＣ鋼材導入力" section.
            For ln = 0 To 17
                If ln = 8 Then
                    Pn.Width = 2
                Else
                    Pn.Width = 1
                End If
                x1 = CInt(FILOPEN.LMARGIN + 1 * Prt.unit)
                y1 = CInt(yp + hei * (ln + 1) * 1.2)
                x2 = CInt(x1 + 16 * Prt.unit)
                y2 = y1
                .Drawline(Pn, x1, y1, x2, y2)
            Next


            ' Text starts 0.1 row below the table top so the header row sits inside the first
            ' cell.
            CurrentY = CInt(yp + hei * 0.1)
            Lprint(imgprt, "ＰＣ鋼材の諸性質", drwFont12, 5)
            Lprint(imgprt, "数　値", drwFont12, 14.7)
            CurrentY += hei * pitch

            Lprint(imgprt, "φ", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材径", drwFont12, 3)
            Lprint(imgprt, "（mm）", drwFont12, 12)
            Lprint(imgprt, DataFMTH(PC_def.Kei, 1, 4, 5), drwFont12, 15)

            CurrentY += hei * pitch

            Lprint(imgprt, "Ｎp", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材の本数", drwFont12, 3)
            Lprint(imgprt, "（本）", drwFont12, 12)
            Lprint(imgprt, Format(PC_def.Np, "#0"), drwFont12, 15.7)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpu", drwFont12, 1.1)
            Lprint(imgprt, "引張荷重応力度", drwFont12, 3)
            ' Units containing ^2 go through Psisu instead of Lprint.
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spu, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpy", drwFont12, 1.1)
            Lprint(imgprt, "降伏点応力度", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spy, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpia", drwFont12, 1.1)
            Lprint(imgprt, "許容応力度　プレストレッシング中", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spia, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpta", drwFont12, 1.1)
            Lprint(imgprt, "許容応力度　プレストレッシング導入直後", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spta, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpea", drwFont12, 1.1)
            Lprint(imgprt, "許容応力度　設計荷重作用時", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spea, 0, 4, 5), drwFont12, 15)
            ' Some rows advance by a fixed 1.2 or 1.1 instead of pitch, so text rows and the 1.2
            ' grid line up differently on printer and view.
            CurrentY += hei * 1.2

            Lprint(imgprt, "Ａp", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材の断面積", drwFont12, 3)
            Psisu(imgprt, "（mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.AP, 2, 7, 5), drwFont12, 15)
            CurrentY += hei * 1.1

            Lprint(imgprt, "ＰＣ鋼材導入力", drwFont12, 5)
            CurrentY += hei * pitch

            Lprint(imgprt, "Ｐi", drwFont12, 1.1)
            Lprint(imgprt, "１本あたり　初期緊張力", drwFont12, 3)
            Lprint(imgprt, "（kN/本）", drwFont12, 12)
            Lprint(imgprt, DataFMTH(PC_def.Spi_d, 2, 7, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpi", drwFont12, 1.1)
            Lprint(imgprt, "初期応力度", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spi, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpt", drwFont12, 1.1)
            Lprint(imgprt, "プレストレス導入直後", drwFont12, 3)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spt, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "σpe'", drwFont12, 1.1)
            Lprint(imgprt, "１本あたり　設計荷重作用時", drwFont12, 3)
            Lprint(imgprt, "（kN/本）", drwFont12, 12)
            Lprint(imgprt, DataFMTH(PC_def.Spe_d, 2, 7, 5), drwFont12, 15)
            CurrentY += hei * 1.2

            Lprint(imgprt, "σpe", drwFont12, 1.1)
            Lprint(imgprt, "設計荷重作用時", drwFont12, 5)
            Psisu(imgprt, "（N/mm^2)", drwFont12, 12)

            Lprint(imgprt, DataFMTH(PC_def.Spe, 0, 4, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "Ｌp", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材の長さ", drwFont12, 3)
            Lprint(imgprt, "（m）", drwFont12, 12)
            Lprint(imgprt, DataFMTH(PC_def.Lp, 0, 4, 5), drwFont12, 15)

            Dim tt As Short
            ' tt picks the λ entry: 0 when PCSYU contains "丸棒", otherwise 1. PC_def.λ must hold at
            ' least two entries.
            If 0 <> InStr(PC_def.PCSYU, "丸棒") Then tt = 0 Else tt = 1
            CurrentY += hei * 1.2

            Lprint(imgprt, "λ", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材の長さ １ｍあたりの摩擦係数", drwFont12, 3)
            ' λ and η have no unit label, unlike the other rows.
            Lprint(imgprt, DataFMTH(PC_def.λ(tt), 3, 5, 5), drwFont12, 15)
            CurrentY += hei * pitch

            Lprint(imgprt, "η", drwFont12, 1.1)
            Lprint(imgprt, "ＰＣ鋼材の有効係数", drwFont12, 3)
            Lprint(imgprt, DataFMTH(PC_def.Eta, 3, 5, 5), drwFont12, 15)
        End With
        ' The pen is disposed here, after all drawing with it is done.
        Pn.Dispose()
    End Sub

End Module
