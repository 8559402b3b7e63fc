' Draws a ruled table of surface ground constants for a single-layer model on either the printer
' or the preview surface, then writes one row per value with its label, symbol, unit and formatted
' figure. Print_2H_2 first picks the target surface and text row spacing from imgprt, then uses
' P_Size.Kozo to choose the table number and how many horizontal rules to draw. The grid is drawn
' from the starting CurrentY before any text is written. Each Lprint call then relies on the
' shared CurrentY left by the step before it.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Printing
Partial Module Print00
    '--------------------------------------------------------------------
    '	機能：表層地盤を一層系にした場合の諸定数値の表
    '	      計算書打出し(プレビュー画面)
    '	名称：Print_2H_2
    ' 引数：imgprt : Printer   --> Printerへ出力
    '               Preview   --> Previewへ出力
    '	戻値：なし
    '---------------------------------------------------------------------
    Public Sub Print_2H_2(ByRef imgprt As String)
        Dim k As Double
        Dim obj As Object
        Dim n As Short
        Dim p As Double
        Dim pn As System.Drawing.Pen = New Pen(Brushes.Black)
        Dim Sz As System.Drawing.SizeF
        Dim C_unit As Double
        Dim KKYO As String
        Dim KS As Integer

        Sz = New Drawing.SizeF()


        ' Only the text "Printer" selects g_p, and Option Compare Text makes this match ignore
        ' case; any other value, including an empty one, draws on g_f.
        If imgprt = "Printer" Then
            obj = g_p
            C_unit = 1.21
        Else
            obj = g_f
            C_unit = 1.2
        End If
        '構造種別で変える
        If P_Size.Kozo = 2 Then
            KKYO = "4"
            KS = 9
        Else
            KKYO = "2"
            KS = 12
        End If

        ' obj is late-bound under Option Strict Off, so whichever object was chosen must expose a
        ' Graphics member at run time.
        With obj.Graphics
            p = .VisibleClipBounds.Width    '   Get the right-most edge of the clipping rectangle.
            ' One 12-point character height sets every grid row at 1.2 times that height; for a
            ' height of 20, a row is 24 and the 13-row frame is 312 tall.
            Sz = .MeasureString("あ", drwFont12)
            Dim w As Integer
            Dim h As Integer
            Dim v As Integer
            Dim n2 As Integer

            Lprint(imgprt, "表 " & KKYO & "-2 表層地盤を一層系にした場合の諸定数値", drwFont12, 4)
            CurrentY = CurrentY + (Prt.unit * 0.6)
            '   寸法
            k = CurrentY
            pn.Width = 2
            w = LMARGIN + Prt.unit * 1
            h = k
            v = Prt.unit * 15.5
            n2 = Sz.Height * 13 * 1.2
            .DrawRectangle(pn, w, h, v, n2)

            w = w
            h = k + Sz.Height * 1.2
            v = w + Prt.unit * 15.5
            n2 = h
            .Drawline(pn, w, h, v, n2)

            ' This divider is 1.5 units in from the frame edge, forming the narrow left column
            ' that holds the single characters 表, 層, 地 and 盤.
            w = w + Prt.unit * 1.5
            h = k
            v = w
            n2 = k + Sz.Height * 13 * 1.2
            .Drawline(pn, w, h, v, n2)

            w = w + Prt.unit * 11.5
            h = k
            v = w
            n2 = k + Sz.Height * 13 * 1.2
            .Drawline(pn, w, h, v, n2)

            pn.Width = 1
            ' Each thin rule starts right of the narrow column and runs 14 units to the frame's
            ' right edge at LMARGIN plus 16.5 units; with a KS of 12, n runs from 0 to 10, putting
            ' rules at rows 2 through 12.
            For n = 0 To KS - 2
                w = LMARGIN + Prt.unit * 1 + Prt.unit * 1.5
                h = k + Sz.Height * 1.2 * (n + 2)
                v = w + Prt.unit * 14
                n2 = h
                .Drawline(pn, w, h, v, n2)
            Next n
            ' Text restarts at the table top, moved down a tenth of a character height so the
            ' heading sits inside the first row.
            CurrentY = k + Sz.Height * 0.1
            Lprint(imgprt, "項" & "　　　　　目", drwFont12, 6)
            Lprint(imgprt, "数　値", drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "層" & "　　　厚", drwFont12, 2.8)
            Lprint(imgprt, "Η", drwFont12, 11)
            Lprint(imgprt, "(m)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.h, 2, 6, 5), drwFont12, 14.5)


            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "土の平均単位体積重量", drwFont12, 2.8)
            Lprint(imgprt, "γteq", drwFont12, 11)
            Psisu(imgprt, "(kN/m^3)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.T_Syu, 2, 6, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "表", drwFont12, 1.5)
            Lprint(imgprt, "特　性　値", drwFont12, 2.8)
            Lprint(imgprt, "Ｔ", drwFont12, 11)

            ' CurrentY is lowered by 0.2 character heights, the 9-point letter is printed, and
            ' CurrentY is raised back, giving a subscript while the unit and value stay on the
            ' row's baseline.
            CurrentY = CurrentY + Sz.Height * 0.2
            Lprint(imgprt, "Ｇ", drwFont9, 11.4)
            CurrentY = CurrentY - Sz.Height * 0.2

            Lprint(imgprt, "(s)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Tg, 3, 7, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "固有周期", drwFont12, 2.8)
            Lprint(imgprt, "Ｔs", drwFont12, 11)
            Lprint(imgprt, "(s)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Ts, 3, 7, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "層", drwFont12, 1.5)
            Lprint(imgprt, "せん断弾性波速度", drwFont12, 2.8)
            Lprint(imgprt, "Ｖ", drwFont12, 11)

            CurrentY = CurrentY + Sz.Height * 0.2
            Lprint(imgprt, "DS", drwFont9, 11.4)
            CurrentY = CurrentY - Sz.Height * 0.2

            Lprint(imgprt, "(m/s)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Vds, 0, 7, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "せん断変形係数", drwFont12, 2.8)
            Lprint(imgprt, "Ｇ", drwFont12, 11)

            CurrentY = CurrentY + Sz.Height * 0.2
            Lprint(imgprt, "S", drwFont9, 11.4)
            CurrentY = CurrentY - Sz.Height * 0.2

            Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTVH(S_data.Gs, 0, 7, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit
            Lprint(imgprt, "地", drwFont12, 1.5)
            ' The three stiffness rows and the 盤 character are printed only when Kozo is not 2,
            ' which lines up with the extra rules drawn when KS is 12.
            If P_Size.Kozo <> 2 Then '地中ボックス以外
                Lprint(imgprt, "地盤の剛性係数（軸方向）", drwFont12, 2.8)
                Lprint(imgprt, "Ｋ1", drwFont12, 11)
                Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
                Lprint(imgprt, DataFMTH(S_data.K1, 0, 7, 5), drwFont12, 14.5)

                CurrentY = CurrentY + Sz.Height * C_unit
                Lprint(imgprt, "　　　〃　　　（軸直角水平方向）", drwFont12, 2.8)
                Lprint(imgprt, "Ｋ2", drwFont12, 11)
                Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
                Lprint(imgprt, DataFMTH(S_data.K2, 0, 7, 5), drwFont12, 14.5)

                CurrentY = CurrentY + Sz.Height * C_unit
                Lprint(imgprt, "盤", drwFont12, 1.5)
                Lprint(imgprt, "　　　〃　　　（軸直角鉛直方向）", drwFont12, 2.8)
                Lprint(imgprt, "Ｋ3", drwFont12, 11)
                Psisu(imgprt, "(kN/m^2)", drwFont12, 12.3)
                Lprint(imgprt, DataFMTH(S_data.K3, 0, 7, 5), drwFont12, 14.5)

                CurrentY = CurrentY + Sz.Height * 1.2

            End If

            Lprint(imgprt, "設計応答速度（レベル１地震動時）", drwFont12, 2.8)
            Lprint(imgprt, "Ｓv", drwFont12, 11)
            Lprint(imgprt, "(m/s)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Sv(0), 3, 7, 5), drwFont12, 14.5)
            CurrentY = CurrentY + Sz.Height * C_unit

            Lprint(imgprt, "設計応答速度（レベル２地震動時）", drwFont12, 2.8)
            Lprint(imgprt, "Ｓv2", drwFont12, 11)
            Lprint(imgprt, "(m/s)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Sv(1), 3, 7, 5), drwFont12, 14.5)
            CurrentY = CurrentY + Sz.Height * 1.1

            Lprint(imgprt, "地表面からカルバート重心までの深さ", drwFont12, 2.8)
            Lprint(imgprt, "Ｚ", drwFont12, 11)
            Lprint(imgprt, "(m)", drwFont12, 12.3)
            Lprint(imgprt, DataFMTH(S_data.Z, 3, 7, 5), drwFont12, 14.5)

            CurrentY = CurrentY + Sz.Height * C_unit

        End With
        ' The pen is created on each call, so it is released here after all lines are drawn.
        pn.Dispose()

    End Sub

End Module
