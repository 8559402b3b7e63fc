' Computes ground constants for a layered soil profile and the centroid of a box-like section,
' then the seismic wavelength and ground displacement amplitude. CalcT_Teisu runs first. It
' derives shear wave speeds and periods for each layer, the site period Ts, the wave speed Vds and
' the shear modulus Gs. When no Sv was entered it fills Sv through Get_Sv_1 and Get_Sv_2, then
' calls Calc_G so that the depth Z can be set. CalcT_hacyou reads Ts, Sv, Z and h, so it must be
' called after CalcT_Teisu. Every result passes through the shared records S_data, T_data, C_data
' and C_Size, not through return values.
Option Compare Text

Module Calc_Tiban

    '---------------------------------------------------
    '　機能：Ｇの計算
    '---------------------------------------------------
    Sub Calc_G()
        Dim areaT1, areaT2, areaT3, areaT4, areaT5 As Object
        Dim posT1, posT2, posWeb As Object

        ' Gh is the area-weighted mean of the part centroids, measured from the T1 face: the T1
        ' plate sits at T1/2, the T2 plate at Ho - T2/2 and the webs at T1 + Hi/2. When Kata = 1
        ' there are two identical webs of thickness T3; otherwise there are three webs, T3, T4 and
        ' T5. For example, with Kata 1, Bo 5, T1 = T2 = 0.5, T3 0.4, Hi 4 and Ho 5, Gh = 20.5 /
        ' 8.2 = 2.5.
        If P_Size.Kata = 1 Then
            areaT1 = (C_Size.Bo * C_Size.T1)
            areaT2 = (C_Size.Bo * C_Size.T2)
            areaT3 = (C_Size.T3 * C_Size.Hi)

            posT1 = C_Size.T1 / 2
            posT2 = C_Size.Ho - C_Size.T2 / 2
            posWeb = C_Size.Hi / 2 + C_Size.T1

            S_data.Gh = (((areaT1 * posT1) + (areaT2 * posT2) + (areaT3 * 2 * posWeb)) / (areaT1 + areaT2 + (areaT3 * 2)))
        Else
            areaT1 = (C_Size.Bo * C_Size.T1)
            areaT2 = (C_Size.Bo * C_Size.T2)
            areaT3 = (C_Size.T3 * C_Size.Hi)
            areaT4 = (C_Size.T4 * C_Size.Hi)
            areaT5 = (C_Size.T5 * C_Size.Hi)

            posT1 = C_Size.T1 / 2
            posT2 = C_Size.Ho - C_Size.T2 / 2
            posWeb = C_Size.Hi / 2 + C_Size.T1

            S_data.Gh = (((areaT1 * posT1) + (areaT2 * posT2) + (areaT3 * posWeb) + (areaT4 * posWeb) + (areaT5 * posWeb)) / (areaT1 + areaT2 + areaT3 + areaT4 + areaT5))

        End If

    End Sub

    '---------------------------------------------------
    '　機能：Ｓv算出
    '---------------------------------------------------
    Sub Get_Sv_1()

        Dim Expo, Coef As Double

        ' Tiki picks one of three curves, and any other value leaves Sv(0) unchanged. Each curve
        ' is flat below Ts 0.1 and above 0.5. Between those periods it is a power law, Sv = Coef *
        ' Ts^Expo, with Expo = log(y2/y1)/log(x2/x1). Anchoring Coef at either end of a segment
        ' gives the same curve.
        Select Case S_data.Tiki

            Case 0
                If S_data.Ts <= 0.1 Then
                    S_data.Sv(0) = 0.0525

                ElseIf S_data.Ts <= 0.25 Then
                    ' For example, on curve 0, Ts 0.25 gives 0.171 from both this segment and the
                    ' next, so the curve has no step at the corner period.
                    Expo = Math.Log(0.171 / 0.0525) / Math.Log(0.25 / 0.1)
                    Coef = 0.0525 / (0.1 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                ElseIf S_data.Ts <= 0.5 Then
                    Expo = Math.Log(0.24 / 0.171) / Math.Log(0.5 / 0.25)
                    Coef = 0.171 / (0.25 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                Else
                    S_data.Sv(0) = 0.24
                End If

            Case 1
                If S_data.Ts <= 0.1 Then
                    S_data.Sv(0) = 0.0446

                ElseIf S_data.Ts <= 0.25 Then
                    Expo = Math.Log(0.145 / 0.0446) / Math.Log(0.25 / 0.1)
                    Coef = 0.0446 / (0.1 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                ElseIf S_data.Ts <= 0.5 Then
                    Expo = Math.Log(0.204 / 0.145) / Math.Log(0.5 / 0.25)
                    Coef = 0.204 / (0.5 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                Else
                    S_data.Sv(0) = 0.204
                End If

            Case 2
                If S_data.Ts <= 0.1 Then
                    S_data.Sv(0) = 0.0368

                ElseIf S_data.Ts <= 0.25 Then
                    Expo = Math.Log(0.12 / 0.0368) / Math.Log(0.25 / 0.1)
                    Coef = 0.12 / (0.25 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                ElseIf S_data.Ts <= 0.5 Then
                    Expo = Math.Log(0.168 / 0.12) / Math.Log(0.5 / 0.25)
                    Coef = 0.168 / (0.5 ^ Expo)
                    S_data.Sv(0) = (Coef * (S_data.Ts ^ Expo))

                Else
                    S_data.Sv(0) = 0.168
                End If
        End Select

    End Sub

    '---------------------------------------------------
    '　機能：Ｓv算出
    '---------------------------------------------------
    Sub Get_Sv_2()
        Dim Expo, Coef As Double

        ' Sv(1) is 0.08 up to Ts 0.1, rises as a power law to 0.8 at Ts 0.7, then stays flat. Here
        ' Expo = log(10)/log(7), about 1.18, so Ts 0.4 gives roughly 0.08 * 4^1.18 ≈ 0.41.
        If S_data.Ts <= 0.1 Then
            S_data.Sv(1) = 0.08

        ElseIf S_data.Ts <= 0.7 Then
            Expo = Math.Log(0.8 / 0.08) / Math.Log(0.7 / 0.1)
            Coef = 0.08 / (0.1 ^ Expo)
            S_data.Sv(1) = (Coef * (S_data.Ts ^ Expo))

        Else
            S_data.Sv(1) = 0.8

        End If

    End Sub


    '-------------------------------------------------------------------------------
    '　機能：波長と地盤変位振幅の計算
    '-------------------------------------------------------------------------------
    Sub CalcT_hacyou()

        T_data.L1 = S_data.Vds * S_data.Ts
        T_data.L2 = S_data.Vbs * S_data.Ts
        ' L is the harmonic mean of the two wavelengths. For example, L1 100 and L2 300 give 2 *
        ' 100 * 300 / 400 = 150.
        T_data.L = DataFcvt(2 * T_data.L1 * T_data.L2 / (T_data.L1 + T_data.L2), 1, 5)

        ' When Kozo = 2, L is kept as it is; any other value scales it by √2.
        If P_Size.Kozo = 2 Then
            T_data.L_dash = DataFcvt(T_data.L, 1, 5)
        Else
            T_data.L_dash = DataFcvt(Math.Sqrt(2) * T_data.L, 1, 5)
        End If

        ' The amplitude falls with depth through cos(πZ/(2h)): Z = 0 gives the full value and Z =
        ' h gives zero. The vertical amplitude is half the horizontal one.
        T_data.Uh(0) = DataFcvt(0.20264236728467597 * S_data.Sv(0) * S_data.Ts * Math.Cos(3.14159265358979 * S_data.Z / (2 * S_data.h)), 4, 5)
        T_data.Uv(0) = DataFcvt(T_data.Uh(0) / 2, 4, 5)

        ' Index 1 is written only when LevelFlag is 2; otherwise Uh(1) and Uv(1) keep their
        ' earlier values.
        If LevelFlag = 2 Then
            T_data.Uh(1) = DataFcvt(0.20264236728467597 * S_data.Sv(1) * S_data.Ts * Math.Cos(3.14159265358979 * S_data.Z / (2 * S_data.h)), 4, 5)
            T_data.Uv(1) = DataFcvt(T_data.Uh(1) / 2, 4, 5)
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '　機能：地盤定数の計算
    '-------------------------------------------------------------------------------
    Sub CalcT_Teisu()

        Dim i As Int16
        Dim Sum As Double

        ' These totals accumulate in the loops below, so they must start from zero on every call.
        Sum = 0
        S_data.h = 0
        S_data.Tg = 0
        S_data.T_Syu = 0

        ' 床版厚さ中心高さと単位重量
        i = 0
        ' h becomes the total thickness, and T_Syu the thickness-weighted mean of rt1. For
        ' example, layers (rt1 18, h 2) and (rt1 20, h 3) give (36 + 60) / 5 = 19.2.
        Do While So_cnt > i
            Sum = Sum + (C_data(i).rt1 * C_data(i).h)
            S_data.h = S_data.h + C_data(i).h
            i = i + 1
        Loop
        S_data.T_Syu = DataFcvt(Sum / S_data.h, 2, 5)   '単位重量

        '固有周期の計算
        i = 0
        Sum = 0
        Do While So_cnt > i
            C_data(i).T_Syu = C_data(i).rt1 * C_data(i).h / S_data.h
            Sum = Sum + C_data(i).h
            i = i + 1
        Loop

        i = 0
        Do While So_cnt > i

            ' n = 0 forces Vs to 50 whatever the soil type. Option Compare Text makes the "C" and
            ' "S" tests match lower case too, and any other SC leaves Vs unchanged. For example,
            ' clay with n 8 gives 200, and sand with n 27 gives 240.
            If C_data(i).n = 0 Then
                C_data(i).Vs = 50

            ElseIf C_data(i).SC = "C" Or C_data(i).SC = "Ｃ" Then
                C_data(i).Vs = 100 * (C_data(i).n ^ (1 / 3))

            ElseIf C_data(i).SC = "S" Or C_data(i).SC = "Ｓ" Then
                C_data(i).Vs = 80 * (C_data(i).n ^ (1 / 3))
            End If

            ' For example, a layer with h 4 and Vs 200 has a period of 0.08; the layer periods are
            ' summed into S_data.Tg below.
            C_data(i).Tg = DataFcvt(4 * C_data(i).h / C_data(i).Vs, 3, 5)
            i = i + 1
        Loop

        i = 0
        Do While So_cnt > i
            S_data.Tg = DataFcvt(S_data.Tg + C_data(i).Tg, 3, 5)
            i = i + 1
        Loop

        S_data.Ts = DataFcvt(S_data.Ta * S_data.Tg, 3, 5)           '固有値

        S_data.Vds = DataFcvt(4 * S_data.h / S_data.Ts, 0, 5)       '伝達速度

        ' Dividing the unit weight by 9.8 turns it into a density for Gs = density * Vds². K1 to
        ' K3 are fixed multiples of Gs, using C1 to C3.
        S_data.Gs = DataFcvt(S_data.T_Syu / 9.8 * (S_data.Vds ^ 2), 3, 5)


        S_data.K1 = T_data.C1 * S_data.Gs
        S_data.K2 = T_data.C2 * S_data.Gs
        S_data.K3 = T_data.C3 * S_data.Gs

        ' When SvChack is 0, Sv comes from the curves; otherwise the existing Sv values are kept.
        If S_data.SvChack = 0 Then '入力なし

            Get_Sv_1()

        End If

        If LevelFlag = 2 Then

            If S_data.SvChack = 0 Then '入力なし
                Get_Sv_2()
            End If

        End If

        ' Z uses the Gh just computed, so Calc_G must run first, and CalcT_hacyou then reads this
        ' Z.
        Calc_G()

        S_data.Z = C_Size.H1 + C_Size.Ho - S_data.Gh

    End Sub


End Module
