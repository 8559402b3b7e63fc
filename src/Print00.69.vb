' Prints the prestressing-steel section of a report: steel type and diameter, its strength and
' allowable stresses, the tensioning forces, the friction-loss formula with its values
' substituted, the effective stress, and a note on how many pieces are pulled together. The imgprt
' argument picks the drawing target, and one measured character height is the unit for every
' vertical step. Values are read from PC_def and formatted through DataFMT, DataFMTH and DataFMTV.
' The routine moves the shared CurrentY itself after each row. Text pairs with no step between
' them share the same CurrentY.
Option Compare Text

Partial Module Print00
    '----------------------------------------------------------------------
    '   フォントサイズのセット
    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    '   配筋要領　７　Ｍ元
    '----------------------------------------------------------------------
    Public Sub Print_7P(ByRef imgprt As String)
        'p = 用紙サイズのセットを行う
        'UPGRADE_WARNING: オブジェクト p の既定プロパティを解決できませんでした。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。
        'UPGRADE_WARNING: オブジェクト p.Graphics の既定プロパティを解決できませんでした。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。
        Dim p, m_Graphics As Object
        ' Index into PC_def.λ, picked by the steel type further down.
        Dim f As Short
        ' Holds the line-height unit. The empty value made here is replaced by the measurement
        ' below.
        Dim sizeA2 As System.Drawing.SizeF
        sizeA2 = New System.Drawing.SizeF
        ' Option Compare Text makes this test ignore case, so "printer" also picks g_p. Any other
        ' value, including an empty string, falls through to g_f.
        If imgprt = "Printer" Then
            p = g_p
        Else
            p = g_f
        End If
        ' Late-bound access, so whichever object was chosen must expose a Graphics property.
        m_Graphics = p.Graphics
        ' Every gap below is a multiple of this height: 1.2 between tight rows, 1.5 between
        ' properties, and 2 or more before headings. Changing drwFont12 therefore rescales the
        ' whole layout.
        sizeA2 = m_Graphics.MeasureString("あ", drwFont12)
        '----------------------------------------------------------------------
        '   ７．Ｍ元
        '----------------------------------------------------------------------
        Lprint(imgprt, " 4-3 ＰＣ鋼材諸元", drwFont12)
        CurrentY = CurrentY + sizeA2.Height * 1.6
        '   (1) 使用ＰＣ鋼材
        Lprint(imgprt, "   (1) 使用ＰＣ鋼材　……………　" & PC_def.PCSYU & Space(1) & PC_def.Biko & "　φ " & DataFMTV(PC_def.Kei, 1, 4, 5) & " mm", drwFont12)
        CurrentY = CurrentY + sizeA2.Height * 2.5
        '   (2) ＰＣ鋼材の諸性質
        Lprint(imgprt, "   (2) ＰＣ鋼材の諸性質", drwFont12)
        CurrentY = CurrentY + sizeA2.Height * 2
        Lprint(imgprt, "引張強度", drwFont12, 3)
        Psisu(imgprt, "；σpu　 ＝" & DataFMTH(PC_def.Spu, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.5

        Lprint(imgprt, "降伏点応力度", drwFont12, 3)
        Psisu(imgprt, "；σpy　 ＝" & DataFMTH(PC_def.Spy, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.5

        Lprint(imgprt, "許容引張応力度", drwFont12, 3)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "プレストレス導入中", drwFont12, 4)
        Psisu(imgprt, "；σpia　＝" & DataFMTH(PC_def.Spia, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "プレストレス導入直後", drwFont12, 4)
        Psisu(imgprt, "；σpta　＝" & DataFMTH(PC_def.Spta, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "設計荷重作用時", drwFont12, 4)
        Psisu(imgprt, "；σpea　＝" & DataFMTH(PC_def.Spea, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "断面積", drwFont12, 4)
        Psisu(imgprt, "；Ａp  　＝" & DataFMTH(PC_def.AP, 2, 7, 5) & " mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.2

        '   (3) ＰＣ鋼材導入力
        Lprint(imgprt, "   (3) ＰＣ鋼材導入力", drwFont12)
        CurrentY = CurrentY + sizeA2.Height * 2

        '   初期緊張力
        Lprint(imgprt, "初期緊張力", drwFont12, 3)
        ' Shows the initial stress together with the matching force per strand in kN.
        Psisu(imgprt, "；σpi　 ＝" & DataFMTH(PC_def.Spi, 0, 6, 5) & " N/mm^2 (Pi＝" & DataFMT(PC_def.Spi_d, 2, 7, 5) & " kN/本)", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.5
        Lprint(imgprt, "プレストレス導入直後", drwFont12, 3)
        Psisu(imgprt, "；σpt　 ＝" & DataFMTH(PC_def.Spt, 0, 6, 5) & " N/mm^2", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 1.5
        Lprint(imgprt, "設計荷重作用時", drwFont12, 3)
        Psisu(imgprt, "；σpe　 ＝" & DataFMTH(PC_def.Spe, 0, 6, 5) & " N/mm^2 (Pe＝" & DataFMT(PC_def.Spe_d, 2, 7, 5) & " kN/本)", drwFont12, 9)
        CurrentY = CurrentY + sizeA2.Height * 2

        '   (4) プレストレス導入力の計算
        Lprint(imgprt, "   (4) プレストレス導入力の計算", drwFont12)
        CurrentY = CurrentY + sizeA2.Height * 2

        Psisu(imgprt, "　ＰＣ鋼材の初期緊張力をＰｉ＝" & DataFMT(PC_def.Spi_d, 2, 8, 5) & " kN/本，σpi ＝" & DataFMTH(PC_def.Spi, 0, 5, 5) & " N/mm^2", drwFont12, 3)
        CurrentY = CurrentY + sizeA2.Height * 1.5

        Lprint(imgprt, "とし、ＰＣ鋼材１本の長さを" & DataFMT(PC_def.Lp, 2, 5, 5) & "m (注１) とすると導入直後の引張応力度は、", drwFont12, 3)
        CurrentY = CurrentY + sizeA2.Height * 2


        '       σpt=σpi・ｅ
        Lprint(imgprt, "σpt=σpi・ｅ", drwFont12, 4)
        ' Drawn in the smaller drwFont9 without moving CurrentY, so the exponent sits on the same
        ' row as the base formula.
        Lprint(imgprt, "-(μ・α+λ・l）", drwFont9, 7)
        CurrentY = CurrentY + sizeA2.Height * 2

        '   丸棒とそれ以外で摩擦係数λを切り替える
        If InStr(PC_def.PCSYU, "丸棒") <> 0 Then
            f = 0
        Else
            f = 1
        End If
        Lprint(imgprt, "μ；ＰＣ鋼材の角変化１ラジアンあたりの摩擦係数 (=0.3)", drwFont12, 4)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "α；ＰＣ鋼材の角変化 (=0)", drwFont12, 4)

        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "λ；ＰＣ鋼材の長さ1mあたりの摩擦係数 (=" & DataFMT(PC_def.λ(f), 3, 7, 5) & ")", drwFont12, 4)

        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "ｌ；ＰＣ鋼材の長さ (=" & DataFMTV(PC_def.Lp, 2, 5, 5) & "m)", drwFont12, 4)


        CurrentY = CurrentY + sizeA2.Height * 2
        Lprint(imgprt, "σpt＝" & DataFMT(PC_def.Spi, 0, 6, 5) & "×ｅ", drwFont12, 4)
        Lprint(imgprt, "-(0.3×0.0＋" & DataFMT(PC_def.λ(f), 3, 7, 5) & "×" & DataFMTV(PC_def.Lp, 2, 5, 5) & "）", drwFont9, 7)
        CurrentY = CurrentY + sizeA2.Height * 1.2

        Lprint(imgprt, "＝", drwFont12, 5)
        Psisu(imgprt, DataFMT(PC_def.Spt, 0, 6, 5) & " N/mm^2 　となり、", drwFont12, 6)
        CurrentY = CurrentY + sizeA2.Height * 2

        '   有効引張応力度（設計荷重作用時）
        '       σpe＝σpt・η
        Lprint(imgprt, "有効引張応力度（設計荷重作用時）は、", drwFont12, 3)
        CurrentY = CurrentY + sizeA2.Height * 2

        Lprint(imgprt, "σpe＝σpt・η", drwFont12, 4)
        Lprint(imgprt, "η；有効係数 (=" & DataFMT(PC_def.Eta, 3, 7, 5) & ")", drwFont12, 10)
        CurrentY = CurrentY + sizeA2.Height * 1.2

        ' Likewise prints the stored PC_def.Spe rather than multiplying Spt by Eta.
        Psisu(imgprt, "＝" & DataFMT(PC_def.Spt, 0, 6, 5) & "×" & DataFMT(PC_def.Eta, 3, 7, 5) & " ＝" & DataFMT(PC_def.Spe, 0, 6, 5) & " N/mm^2", drwFont12, 5)
        CurrentY = CurrentY + sizeA2.Height * 3

        '   (注１)
        Lprint(imgprt, "(注１) ボックスカルバートはピースをある単位（設計においては" & Trim(Str(PC_def.Kan)) & "ピース）", drwFont12, 1)
        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "　　で引き寄せ、この作業を繰り返し行い、最終的には１ブロックを形成する。", drwFont12, 1)
        CurrentY = CurrentY + sizeA2.Height * 1.2

        Lprint(imgprt, "　　すなわち、この" & Trim(Str(PC_def.Kan)) & "ピースを引き寄せるために必要なＰＣ鋼材の長さは、", drwFont12, 1)

        CurrentY = CurrentY + sizeA2.Height * 1.2
        Lprint(imgprt, "　　Ｌ＝" & DataFMT(PC_def.Lp, 2, 5, 5) & "m となる。", drwFont12, 1)

        ' Drops only this local Graphics reference. The target object p is left as it is.
        m_Graphics = Nothing
    End Sub

End Module
