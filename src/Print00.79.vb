' Prints the fixed text of the liquefaction-judgement part of the special-design report, either to
' the printer or to the on-screen preview depending on imgprt. Each line of text goes through
' Lprint, and this routine advances the shared CurrentY between calls to set the vertical layout.
' All spacing comes from the measured height of one full-width character in drwFont12. When
' LevelFlag is 2, numbered level-1 and level-2 sub-headings and the level-2 coefficient tables are
' added; otherwise only the single level-1 formula is printed.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00

    '-------------------------------------------------------------------------------
    '   特殊設計（液状化の判定）印刷
    '
    '       引数:imgprt : "Printer"=プリンタ印刷  それ以外=画面印刷
    '       戻値:なし
    '
    '-------------------------------------------------------------------------------
    Public Sub Print_L1P(ByRef imgprt As String)
        Dim x0 As Double
        Dim y0 As Double
        Dim w As Object
        Dim P As Pen = New Pen(Brushes.Black)
        Dim size As SizeF = New SizeF

        ' Option Compare Text makes this comparison case-insensitive, so "printer" also selects
        ' the printer surface.
        If imgprt = "Printer" Then
            w = g_p
        Else
            w = g_f
        End If

        ' w is typed Object, so Graphics is resolved late (Option Strict Off), and both g_p and
        ' g_f must expose it; measuring one full-width character gives the unit height used for
        ' every gap below.
        size = w.Graphics.MeasureString("あ", drwFont12)

        x0 = size.Width
        y0 = size.Height

        'ヘッダデータセット
        Lprint(imgprt, "特　殊　設　計", drwFont18, 6)

        ' Two gap sizes are used throughout: size.Height * 2 leaves a blank line between blocks,
        ' and y0 * 1.2 steps between lines of one paragraph; y0 equals size.Height, so a 20-unit
        ' height gives 40 versus 24.
        CurrentY = CurrentY + size.Height * 2

        '条文
        Lprint(imgprt, "1.液状化の判定", drwFont12, 1)
        CurrentY = CurrentY + size.Height * 2

        ' The sentence is broken by hand across three calls, so rewording it means re-balancing
        ' the breaks; all three calls share x argument 1.5 so the lines stay aligned.
        Lprint(imgprt, "　液状化の判定及び土質定数を低減させる際に用いる設計水平震度の標準値は、「下水・",
                                                                                 drwFont12, 1.5)

        CurrentY = CurrentY + y0 * 1.2

        Lprint(imgprt, "道施設の耐震対策指針」・「道路橋示方書・同解説Ⅴ耐震設計編」（平成8年12月（社）",
                                                                                 drwFont12, 1.5)
        CurrentY = CurrentY + y0 * 1.2

        Lprint(imgprt, "日本道路協会）に基づき、次式により定める。",
                                                                                 drwFont12, 1.5)
        CurrentY = CurrentY + size.Height * 2

        Lprint(imgprt, "Ｋhc＝ Ｋho・Ｃz", drwFont12, 3.5)
        CurrentY = CurrentY + y0 * 1.2

        Lprint(imgprt, "ここに　Ｋhc；各地震動毎の設計水平震度",
                                                                                 drwFont12, 7.5)
        CurrentY = CurrentY + y0 * 1.2

        Lprint(imgprt, "　　　　 Ｃz；地域別補正係数",
                                                                                 drwFont12, 7.5)
        CurrentY = CurrentY + y0 * 1.2

        Lprint(imgprt, "　　　　Ｋho；各地震動毎の設計水平震度の標準値",
                                                                                 drwFont12, 7.5)
        CurrentY = CurrentY + size.Height * 2

        ' The "1)" sub-heading appears only when a "2)" part follows; with any other LevelFlag the
        ' 0.15 formula stands alone.
        If LevelFlag = 2 Then
            Lprint(imgprt, "    1) レベル１地震動時", drwFont12, 1)

            CurrentY = CurrentY + size.Height * 2
        End If

        Lprint(imgprt, "Ｋhc＝ 0.15・Ｃz　（Ⅰ種，Ⅱ種，Ⅲ種地盤）", drwFont12, 3.5)
        CurrentY = CurrentY + size.Height * 2

        If LevelFlag = 2 Then
            Lprint(imgprt, "    2) レベル２地震動時", drwFont12, 1)

            CurrentY = CurrentY + size.Height * 2

            ' Each earthquake type lists its three ground classes one per line at the 1.2 step,
            ' with a blank-line gap between type 1 and type 2.
            Lprint(imgprt, "①　タイプ１（海洋型）", drwFont12, 2.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅰ種地盤：Ｋhc＝ 0.30・Ｃz ", drwFont12, 3.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅱ種地盤：Ｋhc＝ 0.35・Ｃz", drwFont12, 3.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅲ種地盤：Ｋhc＝ 0.40・Ｃz", drwFont12, 3.5)

            CurrentY = CurrentY + size.Height * 2

            Lprint(imgprt, "②　タイプ２（内陸型）", drwFont12, 2.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅰ種地盤：Ｋhc＝ 0.80・Ｃz ", drwFont12, 3.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅱ種地盤：Ｋhc＝ 0.70・Ｃz", drwFont12, 3.5)
            CurrentY = CurrentY + y0 * 1.2

            Lprint(imgprt, "Ⅲ種地盤：Ｋhc＝ 0.60・Ｃz", drwFont12, 3.5)
        End If

        ' Two double gaps, four line heights in total, separate the formulas from the next section
        ' whatever LevelFlag is.
        CurrentY = CurrentY + size.Height * 2
        CurrentY = CurrentY + size.Height * 2

        Lprint(imgprt, " 1-1 設計条件", drwFont12, 1)

        CurrentY = CurrentY + size.Height * 2

        Lprint(imgprt, "　液状化の判定の条件は、以下のとおりである。",
                                                           drwFont12, 1.5)
        CurrentY = CurrentY + size.Height * 2

        ' Each condition hangs: its first line is printed with x argument 1 and its continuation
        ' with 2.
        Lprint(imgprt, "   (1) 地下水位が現地盤面から10m以内にあり、かつ現地盤面から20m以内の深さに存在",
                                                           drwFont12, 1)
        CurrentY = CurrentY + y0 * 1.2
        Lprint(imgprt, " 　する飽和土質。",
                                                           drwFont12, 2)
        CurrentY = CurrentY + y0 * 1.2
        Lprint(imgprt, "   (2) 細粒分含有率ＦＣが35％以下の土層、またはＦＣが35％をこえても塑性指数Ｉp",
                                                           drwFont12, 1)
        CurrentY = CurrentY + y0 * 1.2
        Lprint(imgprt, " 　が15以下の土質。",
                                                           drwFont12, 2)
        CurrentY = CurrentY + y0 * 1.2
        Lprint(imgprt, "   (3) 平均粒径Ｄ50が10mm以下で、かつ10％粒径Ｄ10が1mm以下である土層。",
                                                           drwFont12, 1)
        P.Dispose()

    End Sub
End Module
