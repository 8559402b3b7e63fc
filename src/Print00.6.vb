' Writes part of a calculation report to either the printer graphics g_p or the other target g_f,
' chosen by whether imgPrt equals "Printer". Horiz_Danmen lays out the neutral-axis equation, the
' quadratic and its root Xh, then calls Print_4H and prints yc and Ie. It reads these values from
' Define.SpS, Define.PC_def, Define.Zai and Define.C_Size. Print_Furo draws a heading and a
' template bitmap. All routines share the module's CurrentX and CurrentY cursor, and Psisu is the
' helper that draws "^" exponents from a given horizontal position.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO
Partial Module Print00


    ''' <summary>
    ''' flag 0 lists the terms in stored order with distances D(i); any other value lists them in
    ''' reverse with distances mirrored as Bo − D(i). flag also indexes SpS for the coefficients,
    ''' Kai, yc and Ie printed after the equation.
    ''' </summary>
    Public Sub Horiz_Danmen(ByVal imgPrt As String, ByRef flag As Short)

        'p*********************************
        '* Horiz_Danmen(imgPrt As String, flag As Integer)
        '*
        '*  機能    : 片壁構造の縦方向の断面チェック計算書
        '*
        '*  pram    : imgPrt： プリンター（出力）の指定
        '         ：     -1  ：  印刷の出力（相対による)
        '*             -2   :   画面表示の出力（相対による）
        '*             flag　 : 0:①の壁
        '                       1:②の壁
        '*  戻り値  : なし
        '*
        '*  機能説明:縦方向の断面チェック計算書(土中方向の壁面)を作成する
        '*  備考    :
        '*
        '*********************************

        Dim unit, temp_Renamed, tmp_Renamed As Double
        Dim i, n, sheetno As Short
        Dim keta As Short
        Dim g As Object

        Dim drwFont As Font
        Dim size As SizeF

        'ワーク変数の初期化 
        size = New SizeF
        'プリンターによって処理を選択
        If imgPrt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        With g.Graphics
            ' The width and height of one full-width character in drwFont12 act as local units.
            ' temp_Renamed, the height, is the line pitch for every CurrentY step below, for
            ' example 1.2 lines between wrapped terms.
            size = .MeasureString("あ", drwFont12)

            '１mmの大きさを求める
            unit = size.Width
            temp_Renamed = size.Height

            ' Kata = 2 adds the side heading here (① left wall for flag 0, ② right wall otherwise)
            ' and, further down, prints yc and Ie for the side.
            If Define.P_Size.Kata = 2 Then
                If flag = 0 Then
                    Lprint(imgPrt, "     ① 左側壁が圧縮側の場合", drwFont12, 1.0#)
                Else
                    Lprint(imgPrt, "     " & "② 右側壁が圧縮側の場合", drwFont12, 1.0#)
                End If
                CurrentY = CurrentY + size.Height * 1
            End If
            sheetno = 0

            ' Ep×1000 is placed over Ec×1000 after the left-hand side. When keta is nonzero after
            ' a DataF_10 call, Data10_Str writes keta at a column that differs between printer and
            ' screen (8.9 vs 8.3, 11.8 vs 11.2), so both layouts line up.
            Lprint(imgPrt, DataFMT(Define.C_Size.Ho, 3, 6, 5) & "Ｘ・(Ｘ－Ｘ／2)＝" _
                           & DataFMT(DataF_10(Define.PC_def.Ep * 1000.0#, keta), 1, 4, 5), drwFont12, 2.5)
            If keta <> 0 Then
                If imgPrt = "Printer" Then
                    Data10_Str(imgPrt, keta, 8.9)
                Else
                    Data10_Str(imgPrt, keta, 8.3)
                End If
            End If
            If imgPrt = "Printer" Then
                Lprint(imgPrt, "／(" & DataFMT(DataF_10(Define.Zai.Ec * 1000.0#, keta), 2, 4, 5), drwFont12, 10.0#)
                If keta <> 0 Then
                    Data10_Str(imgPrt, keta, 11.8)
                End If
                Cprint(imgPrt, ")×｛", drwFont12, 13.0#)
            Else
                Lprint(imgPrt, "／(" & DataFMT(DataF_10(Define.Zai.Ec * 1000.0#, keta), 2, 4, 5), drwFont12, 9.4)
                If keta <> 0 Then
                    Data10_Str(imgPrt, keta, 11.2)
                End If
                Cprint(imgPrt, ")×｛", drwFont12, 12.4)
            End If

            ' printflag counts the terms already written. The first term gets no "＋"; an odd count
            ' starts a new line indented at 4.0 with "＋"; an even count appends "＋" on the same
            ' line. With five terms, term 0 sits on the opening line, and terms 1–2 and 3–4 are
            ' paired on the next two lines.
            If flag = 0 Then
                i = 0
                Define.printflag = 0
                Do While i <= Define.SpS(sheetno).Pc_Cnt - 1
                    'セパレータによって改行を入れる
                    If Define.printflag = 0 Then
                    ElseIf Define.printflag Mod 2 = 1 Then
                        CurrentY = CurrentY + temp_Renamed * 1.2
                        Cprint(imgPrt, "＋", drwFont12, 4.0#)
                    Else
                        Cprint(imgPrt, "＋", drwFont12)
                    End If
                    If Define.SpS(sheetno).Pc_Cnt > i Then
                        Cprint(imgPrt, Trim(Str(Define.SpS(sheetno).n(i))) + "×", drwFont12)
                    End If

                    '距離の処理
                    If Define.SpS(sheetno).D(i) >= Define.SpS(sheetno).Kai Then
                        ' The bracket form depends on Kai. A distance D(i) at or beyond Kai prints
                        ' as (D−X), and a smaller one prints as (X−D), so with X = Kai the bracket
                        ' value is never negative.
                        Cprint(imgPrt, DataFMT(Define.PC_def.AP / 1000000.0#, 7, 10, 5) & "×(" _
                                          & DataFMT(Define.SpS(sheetno).D(i), 3, 8, 5) + "－Ｘ)｝", drwFont12)
                    Else
                        Cprint(imgPrt, DataFMT(Define.PC_def.AP / 1000000.0#, 7, 10, 5) & "×(Ｘ－" _
                                                & DataFMT(Define.SpS(sheetno).D(i), 3, 8, 5) + ")｝", drwFont12)
                    End If
                    Define.printflag = Define.printflag + 1
                    i = i + 1
                Loop
            Else
                ' This branch walks SpS(0) from its last term down to index 0, still using sheetno
                ' 0. Each distance is measured from the opposite face as Bo − D(i); for example,
                ' Bo = 0.5 and D = 0.1 give 0.4, which is then compared with Kai.
                i = Define.SpS(sheetno).Pc_Cnt - 1
                Define.printflag = 0
                Do While i >= 0
                    'セパレータによって改行を入れる
                    If Define.printflag = 0 Then
                    ElseIf Define.printflag Mod 2 = 1 Then
                        CurrentY = CurrentY + temp_Renamed * 1.2
                        Cprint(imgPrt, "＋", drwFont12, 4.0#)
                    Else
                        Cprint(imgPrt, "＋", drwFont12)
                    End If
                    If Define.SpS(sheetno).Pc_Cnt > i Then
                        Cprint(imgPrt, Trim(Str(Define.SpS(sheetno).n(i))) + "×", drwFont12)
                    End If
                    Cprint(imgPrt, DataFMT(Define.PC_def.AP / 1000000.0#, 7, 10, 5) + "×(", drwFont12)
                    '距離の処理
                    If Define.C_Size.Bo - Define.SpS(sheetno).D(i) >= Define.SpS(sheetno).Kai Then
                        Cprint(imgPrt, DataFMT(Define.C_Size.Bo - Define.SpS(sheetno).D(i), 3, 8, 5) _
                                          + "－Ｘ)｝", drwFont12)
                    Else
                        Cprint(imgPrt, "Ｘ－" + DataFMT(Define.C_Size.Bo - Define.SpS(sheetno).D(i), 3, 8, 5) _
                                          + ")｝", drwFont12)
                    End If
                    Define.printflag = Define.printflag + 1
                    i = i - 1
                Loop
            End If
            CurrentY = CurrentY + temp_Renamed * 1.5
            ' A(2) is printed through Math.Abs after a literal "－", so the constant always shows
            ' as subtracted whatever its stored sign. Psisu draws the "^2" as a small exponent.
            Psisu(imgPrt, DataFMT(Define.SpS(flag).A(0), 3, 6, 5) + "Ｘ^2＋" _
                          + DataFMT(Define.SpS(flag).A(1), 4, 7, 5) + "Ｘ－" + DataFMT(Math.Abs(Define.SpS(flag).A(2)), 4, 7, 5) _
                          + "＝0 より Ｘを求めると、", drwFont12, 2.5)
            CurrentY = CurrentY + temp_Renamed * 1.2
            ' Xh comes from SpS(flag).Kai, the same field the bracket forms above are compared
            ' against.
            Lprint(imgPrt, "Ｘh＝" + DataFMT(Define.SpS(flag).Kai, 4, 7, 5) + " m となり、", drwFont12, 2.5)
            CurrentY = CurrentY + temp_Renamed * 2
            Lprint(imgPrt, "次に断面２次モーメント Ｉe を求めると、", drwFont12, 2)
            CurrentY = CurrentY + temp_Renamed * 1.5

            ' Print_4H writes the Ie working for this flag. Only half a line is added before the
            ' yc and Ie result.
            Print_4H(imgPrt, flag)
            CurrentY = CurrentY + temp_Renamed * 0.5
            If Define.P_Size.Kata = 2 Then
                Psisu(imgPrt, "ｙc＝" + DataFMT(Define.SpS(flag).Len_Renamed, 5, 8, 5) + " m  Ｉe＝" _
                              + DataFMT(Define.SpS(flag).Ie, 5, 8, 5) + " m^4", drwFont12, 4.0#)
                ' With flag = 3, a closing statement picks the governing side from SpS(0).flag (0
                ' means the left wall). It then repeats yc and Ie from that SpS entry and leaves
                ' four lines of space.
                If flag = 3 Then
                    CurrentY = CurrentY + temp_Renamed * 2
                    If Define.SpS(0).flag = 0 Then
                        Lprint(imgPrt, "①の左側壁のコンクリートを圧縮断面になる方を作用して、以下検討を行う。", drwFont12, 2.0#)
                    Else
                        Lprint(imgPrt, "②の右側壁", drwFont12, 2.0#)
                    End If
                    CurrentY = CurrentY + temp_Renamed * 1.2
                    Psisu(imgPrt, "故に、ｙc＝" + DataFMT(Define.SpS(Define.SpS(0).flag).Len_Renamed, 5, 8, 5) + " m  Ｉe＝" _
                                    + DataFMT(Define.SpS(Define.SpS(0).flag).Ie, 5, 8, 5) + " m^4 となる。", drwFont12, 2.0#)
                    CurrentY = CurrentY + temp_Renamed * 2
                    CurrentY = CurrentY + temp_Renamed * 2
                End If
            Else
                ' Without Kata = 2, no per-side values are shown; only the governing yc and Ie
                ' from SpS(SpS(0).flag) are printed.
                Psisu(imgPrt, "故に、ｙc＝" + DataFMT(Define.SpS(Define.SpS(0).flag).Len_Renamed, 5, 8, 5) + " m  Ｉe＝" _
                           + DataFMT(Define.SpS(Define.SpS(0).flag).Ie, 5, 8, 5) + " m^4 となる。", drwFont12, 2.0#)
            End If
        End With
    End Sub
    '
    '
    Sub Print_Furo(ByVal imgPrt As String)

        Dim drwFont As Font
        Dim temp_Renamed As Double
        Dim g As Object


        Dim size As SizeF

        'ワーク変数の初期化
        size = New SizeF


        Dim foreColor As Pen = New Pen(Brushes.Black)
        If imgPrt = "Printer" Then
            g = g_p
        Else
            g = g_f
        End If
        Dim gr As Image
        With g.Graphics

            Call Lprint(imgPrt, " 1-6 応答変位法による縦方向耐震設計手順", drwFont12, 1.0#)

            '１行ノ大きさ
            CurrentY = CurrentY + Define.Prt.unit * 1

            ' The bitmap is loaded from template\IMG under the application directory, drawn at the
            ' cursor at its own pixel size, and disposed. CurrentY is not advanced past the image
            ' here.
            gr = ImageFromFile(My.Application.Info.DirectoryPath + "\template\IMG\Print_Furo_1.bmp")
            .DrawImage(gr, CurrentX, CurrentY, gr.Width, gr.Height)
            gr.Dispose()

        End With
        foreColor.Dispose()
    End Sub
    '
    Public Sub Psisu(ByRef imgprt As String, ByRef Buf As String, ByRef pVFont As Font, ByRef sx As Double)
        '*********************************
        '*　　　Psisu(Buf As String, pVFont As vFont, Optional sx As Variant, )
        '*
        '*  機能    : 分数出力関数
        '*
        '*
        '*  機能説明: 指定された書式に従って指数データによる分数を印字する。
        '*
        '*  Pram    : buf          指数データ
        '*          Font    分数書式
        '*          sx      水平位置（指定されない場合カレントYY位置）
        '*  Return  :      なし
        '*  備考    : データーは「＾」を上下に用いて表現する
        '*
        '*********************************
        Dim i As Short
        Dim g As Object
        Dim size As SizeF

        'ワーク変数の初期化 
        size = New SizeF
        'プリンターによって処理を選択
        If imgprt = "Printer" Then
            ' Because of Option Compare Text, this test ignores case, so "printer" also selects
            ' g_p.
            g = g_p
        Else
            g = g_f
        End If
        With g.Graphics
            ' sx counts Prt.unit steps from LMARGIN. CurrentY is never changed here, so the whole
            ' string stays on the current line.
            CurrentX = LMARGIN + Define.Prt.unit * sx
            ' Buf is ByRef and is shortened on each pass up to the character after each "^". For
            ' example, "Ｘ^2＋1.5Ｘ" draws "Ｘ" and a small "2", then leaves "＋1.5Ｘ", which has no "^"
            ' and is drawn whole before the loop ends. A "^" at the very end draws an empty
            ' exponent and leaves Buf empty, so nothing further is drawn.
            Do While 1
                ' Only the single character after each ^ is drawn in drwFont6 as an exponent, so
                ' "m^4" gives m and then a small 4. CurrentX moves by the width of the text before
                ' the ^, measured in drwFont12, and then by the width of the exponent.
                i = InStr(1, Buf, "^", CompareMethod.Text)
                If i = 0 Then
                    If Buf <> "" Then
                        .DrawString(Buf, pVFont, Brushes.Black, CurrentX, CurrentY)
                    End If
                    Exit Do
                End If
                .DrawString(Mid(Buf, 1, i - 1), pVFont, Brushes.Black, CurrentX, CurrentY)
                size = .MeasureString(Mid(Buf, 1, i - 1), drwFont12)
                CurrentX = CurrentX + size.Width
                .DrawString(Mid(Buf, i + 1, 1), drwFont6, Brushes.Black, CurrentX, CurrentY)
                size = .MeasureString(Mid(Buf, i + 1, 1), drwFont6)
                CurrentX = CurrentX + size.Width
                Buf = Mid(Buf, i + 2)
            Loop
        End With
    End Sub

End Module
