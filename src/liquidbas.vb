' Checks each soil layer for liquefaction and derives the related counts and displacements, all
' through shared module-level records (Zai, S_data, C_data, H_data, HS_data, T_data,
' Jisin_Renamed) rather than return values. Khc_Calc must run before Calculate_l, since FL_Calc
' reads S_data.Khc. Calculate_l walks the layers below the water level and calls RL_Calc, FL_Calc
' and DE_Calc_1/DE_Calc_2 for each. Calculate_l also clears the displacement arrays, so Smaxa_Calc
' and then Smax_Calc must come after it. Ryudo_Check sets δRyu, which Ryudo_Hcalc and Ryudo_Vcalc
' then read. Index 0 is one evaluation level and index 1 the other; level-1 work happens only when
' LevelFlag = 2. Option Compare Text makes string tests such as SC = "S" ignore case.
Option Compare Text

Module liquidbas
#Region "護岸改良処理"
    '護岸改良処理
    Public Sub Ajust_Kouzou(ByRef level As Short)

        ' Zai.Uo is overwritten with a fixed 50 each call, so any earlier value never reaches the
        ' comparison below.
        Zai.Uo = 50 'm/s
        If Zai.Uo < Zai.Ua(level) Then
            Zai.N_kouzou(level) = 1
        Else

            ' Int rounds toward negative infinity, so Abs(Int(-x)) is the ceiling of x. For
            ' example Uo=50 and Ua=20 gives 2.5, then -2.5, then Int gives -3, so the count is 3.
            ' An exact ratio such as 50/25 gives 2.
            Zai.N_kouzou(level) = Math.Abs(Int(Zai.Uo / Zai.Ua(level) * -1))

        End If

    End Sub
#End Region
#Region "マンニングの粗度係数の推定値選定"
    'マンニングの粗度係数の推定値選定
    Public Sub Ajust_Man(ByRef level As Short)

        ' Cos(0) is 1, so Uo is the plain product. U1 below differs only by the cosine factor at
        ' depth Mdepth, which makes their difference the change across that depth.
        T_data.Uo(level) = 0.20264236728467597 * S_data.Sv(level) * S_data.Ts * Math.Cos(0 / (2 * S_data.h))
        T_data.U1(level) = 0.20264236728467597 * S_data.Sv(level) * S_data.Ts * Math.Cos(3.14159265358979 * Zai.Mdepth / (2 * S_data.h))
        ' T_m is the angle whose tangent is the difference over Mdepth, so Mdepth must be nonzero.
        Jisin_Renamed(level).T_m = Math.Atan(Math.Abs(T_data.Uo(level) - T_data.U1(level)) / Zai.Mdepth)

        If Jisin_Renamed(level).T_m < Jisin_Renamed(level).T_a(1) Then
            Zai.N_Man(level) = 1
        Else
            ' This is the same ceiling trick as in Ajust_Kouzou: the count is the number of T_a(1)
            ' steps needed to cover T_m. T_a(1) is used whatever the level.
            Zai.N_Man(level) = Math.Abs(Int(Jisin_Renamed(level).T_m / Jisin_Renamed(level).T_a(1) * -1))
        End If

    End Sub
#End Region
#Region "水平震度   修正係数,地表面補正係数"
    '水平震度   修正係数,地表面補正係数
    Public Function Khc_Calc()

        ' A Tiki value other than 0, 1 or 2 leaves cZ at whatever it held before.
        Select Case S_data.Tiki
            Case 0
                S_data.cZ = 1.0
            Case 1
                S_data.cZ = 0.85
            Case 2
                S_data.cZ = 0.7
        End Select
        'ステージの算定
        '-------------
        If S_data.Tg < 0.2 Then
            ' The bands are Tg < 0.2 → 1 and 0.2 ≤ Tg < 0.6 → 2. Anything else, including exactly
            ' 0.6, becomes 3.
            S_data.T_type = 1
        ElseIf 0.2 <= S_data.Tg And S_data.Tg < 0.6 Then
            S_data.T_type = 2
        Else
            S_data.T_type = 3
        End If
        '地表面補正係数
        '-------------
        S_data.Khc(0) = 0.15 * S_data.cZ
        ' Khc(1) is written only for LevelFlag = 2, otherwise it keeps its previous value. For
        ' example, with cZ = 0.85, T_type 2 and LiquidType 0, Khc(1) = 0.35·0.85 = 0.2975.
        If LevelFlag = 2 Then
            If LiquidType = 0 Then
                Select Case S_data.T_type
                    Case 1
                        S_data.Khc(1) = 0.3 * S_data.cZ
                    Case 2
                        S_data.Khc(1) = 0.35 * S_data.cZ
                    Case 3
                        S_data.Khc(1) = 0.4 * S_data.cZ
                End Select
            Else
                ' In this branch the factor falls as T_type rises, while in the LiquidType 0
                ' branch it grows.
                Select Case S_data.T_type
                    Case 1
                        S_data.Khc(1) = 0.8 * S_data.cZ
                    Case 2
                        S_data.Khc(1) = 0.7 * S_data.cZ
                    Case 3
                        S_data.Khc(1) = 0.6 * S_data.cZ

                End Select

            End If

        End If


    End Function
#End Region
#Region "液状化数  液状化の判定"
    Public Sub Calculate_l()

        '液状化安全率
        '-----------
        Dim s As Double
        Dim i As Short, j As Short, k As Short

        ' Indices 0 through So_cnt are reset, so C_data needs So_cnt+1 entries. FL = -1 marks a
        ' layer as not evaluated, and the FL > 0 tests elsewhere rely on this.
        For i = 0 To So_cnt
            For k = 0 To 1
                C_data(i).FL(k) = -1
                C_data(i).Jiquid(k) = 0
                C_data(i).DE(k) = 0
            Next
        Next
        Jisin_Renamed(0).liquid_h = 0
        Jisin_Renamed(1).liquid_h = 0
        For k = 0 To 1
            ' ReDim gives three fresh zeroed entries, which discards any results from Smaxa_Calc
            ' or Smax_Calc run before this call.
            ReDim Jisin_Renamed(k).smax_Out(2), Jisin_Renamed(k).δsmaxa(2), Jisin_Renamed(k).δsmax(2)
        Next
        s = 0
        ' s builds up layer tops until the layer holding the water level hw is found. That layer's
        ' Depth is the midpoint between hw and its bottom. For example, with thicknesses 2 and 3
        ' and hw=3.5, the second layer gets Depth 3.5+(5-3.5)/2 = 4.25 and Eki_cnt=1.
        For i = 0 To So_cnt - 1
            If S_data.hw < (s + C_data(i).h) Then
                C_data(i).Depth = S_data.hw + ((s + C_data(i).h) - S_data.hw) / 2
                Eki_cnt = i
                Exit For
            Else
                s = s + C_data(i).h
            End If
        Next
        i = Eki_cnt
        Do While i < So_cnt
            If i > Eki_cnt Then
                ' s holds the current layer's top here, so Depth is the layer's midpoint.
                C_data(i).Depth = s + C_data(i).h / 2
            End If
            If s > 20 Then
                i = So_cnt
            End If
            ' Only sand layers (half- or full-width S) with D_50 ≤ 10, D_10 ≤ 1, FC ≤ 35 or Ip ≤
            ' 15, and hw ≤ 10 are evaluated. Every other layer keeps FL = -1 for both levels.
            If (C_data(i).SC = "S" Or C_data(i).SC = "Ｓ") And C_data(i).D_50 <= 10 And C_data(i).D_10 <= 1 And (C_data(i).FC <= 35 Or S_data.Ip <= 15) And S_data.hw <= 10 Then
                ' RL_Calc must come first because FL_Calc reads the RL, σv and σv_d values it
                ' stores.
                Call RL_Calc(i, C_data(i).Depth)
                'レベル1液状化判定
                '-----------------
                j = 0
                Call FL_Calc(i, j)
                ' A layer counts as liquefied when FL is in (0, 1]. Its thickness adds to
                ' liquid_h, which Ryudo_Check later tests.
                If C_data(i).FL(j) <= 1 And C_data(i).FL(j) > 0 Then
                    C_data(i).Jiquid(j) = 1
                    Jisin_Renamed(j).liquid_h = Jisin_Renamed(j).liquid_h + C_data(i).h

                    Call DE_Calc_1(i, C_data(i).Depth)

                    ' FL_C is FL scaled by the reduction factor that DE_Calc_1 picked from the FL
                    ' band, depth and R.
                    C_data(i).FL_C(j) = C_data(i).FL(j) * C_data(i).DE(j)
                End If
                'レベル2液状化判定
                '-----------------
                If LevelFlag = 2 Then
                    j = 1
                    Call FL_Calc(i, j)
                    If C_data(i).FL(j) <= 1 And C_data(i).FL(j) > 0 Then
                        C_data(i).Jiquid(j) = 1
                        Jisin_Renamed(j).liquid_h = Jisin_Renamed(j).liquid_h + C_data(i).h

                        Call DE_Calc_2(i, C_data(i).Depth)

                        C_data(i).FL_C(j) = C_data(i).FL(j) * C_data(i).DE(j)
                    End If
                End If
            Else
                C_data(i).FL(0) = -1
                C_data(i).FL(1) = -1
            End If
            If i > Eki_cnt Then
                ' Below the water-level layer, Depth+h/2 is the bottom of the current layer. In
                ' the water-level layer, s was its top, so adding h also gives its bottom.
                s = C_data(i).Depth + C_data(i).h / 2
            Else
                s = s + C_data(i).h
            End If
            ' Layers whose top is at or below 19.95 are not evaluated; setting i to So_cnt makes
            ' the next increment end the loop.
            If s >= 19.95 Then
                i = So_cnt
            End If
            i = i + 1
        Loop

    End Sub
#End Region
#Region "変化点の土地柄計算"
    Public Sub Henka_Calc()
        Dim TSyu_sum, hsum As Double
        Dim i As Short

        TSyu_sum = 0
        HS_data.h = 0
        HS_data.Tg = 0
        HS_data.T_Syu = 0
        HS_data.Ta = S_data.Ta
        i = 0
        Do While HSo_cnt > i
            ' Accumulates rt1 weighted by thickness, so T_Syu below is the thickness-weighted mean
            ' of rt1 over all HSo_cnt layers.
            TSyu_sum = TSyu_sum + H_data(i).rt1 * H_data(i).h
            HS_data.h = HS_data.h + H_data(i).h
            i = i + 1
        Loop
        HS_data.T_Syu = DataFcvt(TSyu_sum / HS_data.h, 2, 5)
        i = 0
        hsum = 0
        Do While HSo_cnt > i
            H_data(i).T_Syu = H_data(i).rt1 * H_data(i).h / HS_data.h
            hsum = hsum + H_data(i).h
            i = i + 1
        Loop
        i = 0
        Do While HSo_cnt > i
            ' Vs is 50 when n is 0, 100·n^(1/3) for clay and 80·n^(1/3) for sand. Another SC
            ' leaves Vs unchanged. For example, sand with n=8 gives 80·2 = 160.
            If H_data(i).n = 0 Then
                H_data(i).Vs = 50
            ElseIf H_data(i).SC = "C" Or H_data(i).SC = "Ｃ" Then
                H_data(i).Vs = 100 * H_data(i).n ^ (1 / 3)
            ElseIf H_data(i).SC = "S" Or H_data(i).SC = "Ｓ" Then
                H_data(i).Vs = 80 * H_data(i).n ^ (1 / 3)
            End If
            ' Tg for each layer is 4h/Vs. A 5 m sand layer with Vs 160 gives 4·5/160 = 0.125.
            H_data(i).Tg = 4 * H_data(i).h / (H_data(i).Vs)
            i = i + 1
        Loop
        i = 0
        Do While HSo_cnt > i
            ' The layer Tg values are summed, with DataFcvt applied to the running total at each
            ' step.
            HS_data.Tg = DataFcvt(HS_data.Tg + H_data(i).Tg, 3, 5)
            i = i + 1
        Loop
        HS_data.Ts = DataFcvt(HS_data.Ta * HS_data.Tg, 3, 5)
        ' HenTs is the absolute gap between S_data.Ts and the Ts just derived from H_data.
        T_data.HenTs = Math.Abs(S_data.Ts - HS_data.Ts)

    End Sub
#End Region
#Region " 水際からの距離e"
    Public Function DE_Calc_2(ByRef i As Short, ByRef Depth As Double)

        ' DE is picked from a table keyed on the FL third (≤1/3, ≤2/3, ≤1), depth within 0–10, and
        ' R(1) ≤ 0.3. For example, FL=0.5, Depth=4 and R=0.25 give 1/3. When FL > 1 DE is left
        ' unchanged; Calculate_l only calls this for FL ≤ 1.
        If C_data(i).FL(1) <= 1 / 3 Then
            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(1) <= 0.3 Then
                    C_data(i).DE(1) = 0
                Else
                    C_data(i).DE(1) = 1 / 6
                End If
            Else
                C_data(i).DE(1) = 1 / 3
            End If

        ElseIf C_data(i).FL(1) <= 2 / 3 Then

            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(1) <= 0.3 Then
                    C_data(i).DE(1) = 1 / 3
                Else
                    C_data(i).DE(1) = 2 / 3
                End If
            Else
                C_data(i).DE(1) = 2 / 3
            End If

        ElseIf C_data(i).FL(1) <= 1 Then

            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(1) <= 0.3 Then
                    C_data(i).DE(1) = 2 / 3
                Else
                    C_data(i).DE(1) = 1
                End If
            Else
                C_data(i).DE(1) = 1
            End If
        Else

        End If

    End Function
    ''' <summary>
    ''' This is the same layout as DE_Calc_2 but with level-0 values, which are higher in the first
    ''' two bands. When FL is above 2/3, DE is 1 in every case.
    ''' </summary>
    Public Function DE_Calc_1(ByRef i As Short, ByRef Depth As Double)

        If C_data(i).FL(0) <= 1 / 3 Then
            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(0) <= 0.3 Then
                    C_data(i).DE(0) = 1 / 6
                Else
                    C_data(i).DE(0) = 1 / 3
                End If
            Else
                C_data(i).DE(0) = 2 / 3
            End If

        ElseIf C_data(i).FL(0) <= 2 / 3 Then

            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(0) <= 0.3 Then
                    C_data(i).DE(0) = 2 / 3
                Else
                    C_data(i).DE(0) = 1
                End If
            Else
                C_data(i).DE(0) = 1
            End If

        ElseIf C_data(i).FL(0) <= 1 Then

            If 0 <= Depth And Depth <= 10 Then
                If C_data(i).R(0) <= 0.3 Then
                    C_data(i).DE(0) = 1
                Else
                    C_data(i).DE(0) = 1
                End If
            Else
                C_data(i).DE(0) = 1
            End If
        Else

        End If

    End Function
#End Region
#Region "液状化安全率FL"
    Public Function FL_Calc(ByRef i As Short, ByRef level As Short)
        C_data(i).Cw(level) = 1
        ' For level 0 Cw stays 1. For level 1 it grows with RL between 0.1 and 0.4, for example
        ' RL=0.2 gives 3.3·0.2+0.67 = 1.33, and is capped at 2.
        If level = 1 Then
            If C_data(i).RL <= 0.1 Then
                C_data(i).Cw(level) = 1.0
            ElseIf C_data(i).RL <= 0.4 Then
                C_data(i).Cw(level) = 3.3 * C_data(i).RL + 0.67
            Else
                C_data(i).Cw(level) = 2.0
            End If
        End If

        ' γd falls by 0.015 per unit of depth, so a Depth of 10 gives 0.85.
        C_data(i).γd(level) = 1.0 - 0.015 * C_data(i).Depth
        C_data(i).L(level) = C_data(i).γd(level) * S_data.Khc(level) * C_data(i).σv / C_data(i).σv_d

        C_data(i).R(level) = C_data(i).Cw(level) * C_data(i).RL
        ' FL is the ratio of strength R to load L. Values at or below 1 are treated as liquefying
        ' by the callers.
        C_data(i).FL(level) = C_data(i).R(level) / C_data(i).L(level)

    End Function
#End Region
#Region "液状化強度比"
    Public Function RL_Calc(ByRef i As Short, ByRef Depth As Double)

        ' Above hw the unit weight rt1 applies, and below it rt2 (total) or rt2_d (effective).
        ' Calculate_l only passes depths below hw.
        C_data(i).σv = C_data(i).rt1 * S_data.hw + C_data(i).rt2 * (Depth - S_data.hw)  '全上載荷重
        C_data(i).σv_d = C_data(i).rt1 * S_data.hw + C_data(i).rt2_d * (Depth - S_data.hw)  '有効上載荷重
        If C_data(i).D_50 < 2 Then
            'D50<2mmの時
            ' Na=C1・N1+C2
            ' C1 C2について
            '      FC=0~10   C1=1   C2=0
            '    FC=10~60   C1=(FC+40)/50   C2=(FC-10)/18
            '    FC=60~      C1=FC/20-1   C2=(FC-10)/18
            If 0 <= C_data(i).FC And C_data(i).FC < 10 Then
                C_data(i).C1 = 1
            ElseIf C_data(i).FC < 60 Then
                C_data(i).C1 = (C_data(i).FC + 40) / 50
            ElseIf 60 <= C_data(i).FC Then
                C_data(i).C1 = (C_data(i).FC / 20) - 1
            End If
            If 0 <= C_data(i).FC And C_data(i).FC < 10 Then
                C_data(i).C2 = 0
            ElseIf 10 <= C_data(i).FC Then
                C_data(i).C2 = (C_data(i).FC - 10) / 18
            End If
            ' N1 scales n by 170/(σv_d+70), so σv_d = 100 leaves N1 = n.
            C_data(i).N1 = (170 * C_data(i).n / (C_data(i).σv_d + 70))
            C_data(i).Na = C_data(i).C1 * C_data(i).N1 + C_data(i).C2
        Else
            'D50≧2mmの時
            ' N1= n
            '  Na=(1-0.36Log10(D50/2))N1
            C_data(i).N1 = C_data(i).n
            C_data(i).Na = (1 - 0.36 * Log10(C_data(i).D_50 / 2)) * C_data(i).N1
        End If
        '強度比は
        If C_data(i).Na < 14 Then
            C_data(i).RL = 0.0882 * System.Math.Sqrt(C_data(i).Na / 1.7)
        Else
            C_data(i).RL = 0.0882 * System.Math.Sqrt((C_data(i).Na) / 1.7) + 0.0000016 * (((C_data(i).Na) - 14) ^ 4.5)
        End If

    End Function
    Public Function Log10(ByRef X)
        ' The base-10 log is computed as the ratio of natural logs. X must be positive; D_50/2
        ' here is at least 1.
        Log10 = Math.Log(X) / Math.Log(10)
    End Function
#End Region
    Public Sub Ryudo_Check(ByRef level As Short)
        ' Ryu stays 0 only when no layer liquefied and Rsya < 5; in that case δRyu keeps its
        ' previous value.
        Jisin_Renamed(level).Ryu = 0

        If Jisin_Renamed(level).liquid_h > 0 Then
            'Zaiブロックの流動予想幅を求める
            '--------------------
            If Zai.Riti <= 100 Then
                ' The width is a fixed share of Rlen, for example Rlen 50 with Riti 80 gives 0.75.
                Jisin_Renamed(level).δRyu = 0.015 * Zai.Rlen
                Jisin_Renamed(level).Ryu = 1
            Else
                Jisin_Renamed(level).δRyu = 0.012 * Zai.Rlen
                Jisin_Renamed(level).Ryu = 1
            End If
        Else
            If Zai.Rsya >= 5 Then
                Jisin_Renamed(level).δRyu = 0.013000000000000001 * Zai.Rlen
                Jisin_Renamed(level).Ryu = 1
            End If

        End If

    End Sub
    Public Sub Ryudo_Hcalc(ByRef level As Short)
        Dim Hsa As Double
        Dim i, j As Short, k, l, cnt As Short

        ' The division count is at least 3. i is half the intervals and j half of i. The sums
        ' below add tangents of whole multiples of T_a(0) for an even count and half-offset
        ' multiples for an odd one. For example, a count of 9 gives i=4 and j=2, so Hsa =
        ' 2·(tan(T_a/2) + tan(3T_a/2)).
        Jisin_Renamed(level).Ryukato(0) = DataFcvt((Zai.Rlen / Zai.Tugite), 0, 9) + 1
        If Jisin_Renamed(level).Ryukato(0) < 3 Then Jisin_Renamed(level).Ryukato(0) = 3

        i = Int((Jisin_Renamed(level).Ryukato(0) - 1) / 2)
        j = Fix(i / 2)
        Hsa = 0
        If 0 = (Jisin_Renamed(level).Ryukato(0) Mod 2) Then
            If 1 = (i Mod 2) Then
                For k = 1 To j + 1
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * k)
                Next
            Else
                For k = 1 To j
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * k)
                Next
            End If
            For k = 1 To j
                Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * k)
            Next
        Else
            If 1 = (i Mod 2) Then
                For k = 1 To j + 1
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (k - 1) + Jisin_Renamed(level).T_a(0) / 2)
                Next
            Else
                For k = 1 To j
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (k - 1) + Jisin_Renamed(level).T_a(0) / 2)
                Next
            End If
            For k = 1 To j
                Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (k - 1) + Jisin_Renamed(level).T_a(0) / 2)
            Next
        End If
        Jisin_Renamed(level).δRyua(0) = Zai.Tugite * Hsa
        '/*kari */
        Jisin_Renamed(level).Ryukan = Zai.Rlen / (Jisin_Renamed(level).Ryukato(0) - 1)
        '/*kari */
        k = Jisin_Renamed(level).Ryukato(0)
        Jisin_Renamed(level).δRyua(2) = Jisin_Renamed(level).δRyua(0)
        Jisin_Renamed(level).Ryukato(2) = 0
        i = 0
        ' While the required width δRyu exceeds the allowable δRyua(2), j moves forward to the
        ' next index where the recomputed count k changes, or to Nc-1. The tangent sum is then
        ' rebuilt for that k. If the loop never runs, Ryukato(2) stays 0.
        While (Jisin_Renamed(level).δRyu > Jisin_Renamed(level).δRyua(2) And i + 1 < Zai.Nc - 1)
            l = k
            For j = i + 1 To Zai.Nc - 1
                k = DataFcvt((Zai.Rlen / (Zai.Tugite - C_Size.L * j)), 0, 9) + 1 '(x軸上  例１）
                If k <> l Or j = Zai.Nc - 1 Then
                    i = j
                    Exit For
                End If
            Next
            '------- ここから下は、Himax のサブルーチン   Kats.Bas  SUB Jisin_Shori内
            j = Int((k - 1) / 2)   ' j : 振り子の円弧長の間隔数･･･(Nc(17)-1)/2
            cnt = Fix(j / 2) 'cnt : 増減点の数 第１象限円弧長の上部にあるブロック数の半分
            Hsa = 0
            If 0 = (Jisin_Renamed(level).Ryukato(0) Mod 2) Then     '振り子分割数が偶数（この場合ありえない）
                If 1 = (j Mod 2) Then
                    For l = 1 To cnt + 1
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * l)
                    Next
                Else
                    For l = 1 To cnt
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * l)
                    Next
                End If
                For l = 1 To cnt
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * l)
                Next
            Else
                If 1 = (j Mod 2) Then
                    For l = 1 To cnt + 1
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (l - 1) + Jisin_Renamed(level).T_a(0) / 2)
                    Next
                Else
                    For l = 1 To cnt
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (l - 1) + Jisin_Renamed(level).T_a(0) / 2)
                    Next
                End If
                For l = 1 To cnt
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(0) * (l - 1) + Jisin_Renamed(level).T_a(0) / 2)
                Next
            End If
            Ryucnt = i
            ' Ryucnt keeps the index reached, and the allowable width uses Tugite shortened by
            ' C_Size.L times that index.
            Jisin_Renamed(level).δRyua(2) = (Zai.Tugite - C_Size.L * Ryucnt + 1) * Hsa
            Jisin_Renamed(level).Ryukato(2) = k
            Jisin_Renamed(level).Ryukan = Zai.Rlen / (Jisin_Renamed(level).Ryukato(2) - 1)
        End While

    End Sub
    Public Sub Ryudo_Vcalc(ByRef level As Short)

        ' The count is the ceiling of δRyu·1000/Ua(level), with a minimum of 2, and is then raised
        ' to an even number. For example, 750/300 = 2.5 gives 3, which becomes 4.
        If Jisin_Renamed(level).δRyu * 1000 < Zai.Ua(level) Then
            Jisin_Renamed(level).Ryukato(1) = 2
        Else
            Jisin_Renamed(level).Ryukato(1) = Math.Abs(Int(Jisin_Renamed(level).δRyu * 1000 / Zai.Ua(level) * -1))
        End If
        If 0 <> (Jisin_Renamed(level).Ryukato(1) Mod 2) Then
            Jisin_Renamed(level).Ryukato(1) = Jisin_Renamed(level).Ryukato(1) + 1
        End If

    End Sub

#Region "最大変位"
    Public Function Smax_Calc(ByRef level As Short)
        Dim i As Short

        ' Each liquefied layer adds 5% of its thickness, so liquefied layers of 2 and 3 give 0.25.
        ' smax_Out is 1 only when this exceeds the allowable value from Smaxa_Calc.
        If Liquidlist(0) = 1 Then
            Jisin_Renamed(level).δsmax(0) = 0
            For i = 0 To So_cnt - 1
                If C_data(i).Jiquid(level) = 1 Then
                    ' Entries of δsmax_s for layers that did not liquefy are not cleared here.
                    Jisin_Renamed(level).δsmax_s(0, i) = C_data(i).h * 0.05
                    Jisin_Renamed(level).δsmax(0) = Jisin_Renamed(level).δsmax(0) + C_data(i).h * 0.05
                End If
            Next
            If Jisin_Renamed(level).δsmax(0) > Jisin_Renamed(level).δsmaxa(0) Then
                Jisin_Renamed(level).smax_Out(0) = 1
            Else
                Jisin_Renamed(level).smax_Out(0) = 0
            End If
        End If
        If Liquidlist(1) = 1 Then
            Jisin_Renamed(level).δsmax(1) = 0
            ' All layers from 0 to So_cnt - 1 are checked.
            ' Layers with FL=-1 are excluded by the > 0 test.
            For i = 0 To So_cnt - 1
                If C_data(i).FL(level) <= 1 And C_data(i).FL(level) > 0 Then
                    Jisin_Renamed(level).δsmax_s(1, i) = C_data(i).h * 0.05
                    Jisin_Renamed(level).δsmax(1) = Jisin_Renamed(level).δsmax(1) + C_data(i).h * 0.05
                End If
            Next
            If Jisin_Renamed(level).δsmax(1) > Jisin_Renamed(level).δsmaxa(1) Then
                Jisin_Renamed(level).smax_Out(1) = 1
            Else
                Jisin_Renamed(level).smax_Out(1) = 0
            End If
        End If

    End Function
#End Region
    Public Function Smaxa_Calc(ByRef level As Short)
        Dim Hsa As Double
        Dim i As Short, j As Short, k As Short

        If Liquidlist(0) = 1 Then
            ' The count comes from Mlen/Tugite, and the tangents are summed as in Ryudo_Hcalc but
            ' with T_a(1). For example, a count of 4 gives i=1 and j=0, so Hsa = tan(T_a(1)).
            Zai.N_l(0) = DataFcvt((Zai.Mlen / Zai.Tugite), 0, 9) + 1
            i = Int((Zai.N_l(0) - 1) / 2)
            j = Fix(i / 2)
            Hsa = 0
            If 0 = (Zai.N_l(0) Mod 2) Then
                If 1 = (i Mod 2) Then
                    For k = 1 To j + 1
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * k)
                    Next
                ElseIf j = 0 Then
                    Hsa = Math.Tan(Jisin_Renamed(level).T_a(1))
                Else
                    For k = 1 To j
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * k)
                    Next
                End If
                For k = 1 To j
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * k)
                Next
            Else
                If 1 = (i Mod 2) Then
                    For k = 1 To j + 1
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * (k - 1) + Jisin_Renamed(level).T_a(1) / 2)
                    Next
                Else
                    For k = 1 To j
                        Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * (k - 1) + Jisin_Renamed(level).T_a(1) / 2)
                    Next
                End If
                For k = 1 To j
                    Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * (k - 1) + Jisin_Renamed(level).T_a(1) / 2)
                Next
            End If
            Jisin_Renamed(level).δsmaxa(0) = Zai.Tugite * Hsa
        End If
        If Liquidlist(1) = 1 Then
            Zai.N_l(1) = DataFcvt((Zai.Blen / Zai.Tugite), 0, 9) + 1
            Hsa = 0
            ' Every whole multiple from 1 to N_l(1)-1 adds a term, so a count of 3 gives
            ' tan(T_a)+tan(2T_a).
            For k = 1 To Zai.N_l(1) - 1
                Hsa = Hsa + Math.Tan(Jisin_Renamed(level).T_a(1) * k)
            Next
            Jisin_Renamed(level).δsmaxa(1) = Zai.Tugite * Hsa
        End If


    End Function


End Module
