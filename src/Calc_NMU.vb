' Checks a jointed member against earthquake ground displacements. Calculate runs the steps in
' order. For one structure type it only computes joint pull-out and bend angles (nukidasi).
' Otherwise it builds joint coefficients (CheckInit, C_Calc, Cx_Calc), then checks axial force
' (N_Check), bending (M_Check) and shear (U_Check), each compared with an allowable value and
' stored as a 0/1 out flag. All steps share the module-level records Keisu, Jisin_Renamed, Gosei,
' T_data, Zai and C_Size, so each step reads what an earlier one wrote. Hsin, Hcos and Arcsin are
' math helpers that the checks call.
Option Compare Text

Imports System.Math

Module Calc_NMU

    ''' <summary>
    ''' Returns the arcsine in radians as Atan(X/√(1−X²)). For X = 0.5 the quotient is 0.5774 and
    ''' Atan gives 0.5236, which is π/6. At X = 1 the quotient is +Infinity and Atan returns π/2.
    ''' For |X| &gt; 1 the square root is NaN, so the result is NaN.
    ''' </summary>
    Public Function Arcsin(ByRef X As Double) As Double

        Arcsin = Atan(X / Sqrt(-X * X + 1))

    End Function


    ''' <summary>
    ''' Runs the whole design calculation and sets Calcflag = 1 when it finishes on either branch.
    ''' Within the check branch the order is fixed: coefficients first, then N_Check before M_Check
    ''' and U_Check, because N_Check writes N_out, Pe and Pa, which the other two read.
    ''' </summary>
    Public Sub Calculate()


        ' These three calls run before the branch on Kozo, so both branches see their results.
        Calcdata_Chang()

        CalcT_Teisu()
        CalcT_hacyou()

        '建築研究所
        If P_Size.Kozo = 2 Then
            ' For structure type 2 only the pull-out and bend-angle results are produced; none of
            ' the coefficient or force checks below run.
            nukidasi()
        Else

            Call Calc_kouzou()
            Call ToukaG_bef()
            Call ToukaG_aft()

            ' Must run before Cx_Calc, which reads Keisu.γ, γ_d, μ and μ_d.
            Call CheckInit()

            ' i is passed ByRef to every call below and is set again before each call. Index 0 and
            ' 1 select the two stiffness sets, or level 1 and level 2 for the checks.
            Dim i As Short
            i = 0
            ' C_Calc fills λ1..λ3 for both index sets, and Cx_Calc needs them. Both sets must
            ' exist before N_Check, because N_out may later select set 1.
            Call C_Calc(i)
            i = 1
            Call C_Calc(i)

            i = 0
            Call Cx_Calc(i)
            i = 1
            ' For index 1 Cx_Calc sets Cx1..Cx3 to 1 and recomputes α1(1); P_ReCalc uses α1(1).
            Call Cx_Calc(i)

            i = 0

            Call N_Check(i)   '軸力チェック
            Call M_Check(i)   '曲げチェック
            Call U_Check(i)   'せん断チェック

            ' The level-2 checks run only when LevelFlag = 2, so the index-1 entries of
            ' Jisin_Renamed stay unset otherwise.
            If LevelFlag = 2 Then
                i = 1
                Call N_Check(i)   '軸力チェック
                Call M_Check(i)   '曲げチェック
                Call U_Check(i)   'せん断チェック
            End If

            '液状化解析チェック

            If Ekijo = 1 Then

                Call Khc_Calc()

                ' This path needs both the flag and a nonzero S_data.hw.
                If LiquidFlag = 1 And S_data.hw <> 0 Then

                    Call Calculate_l()
                    'ここから
                    If Jisin_Renamed(0).liquid_h > 0 Then
                        ' Each level is processed only when its liquid_h is positive, and level 2
                        ' additionally needs LevelFlag = 2.
                        i = 0
                        Call Smaxa_Calc(i)
                        Call Smax_Calc(i)

                    End If
                    If LevelFlag = 2 And Jisin_Renamed(1).liquid_h > 0 Then
                        i = 1
                        Call Smaxa_Calc(i)
                        Call Smax_Calc(i)


                    End If

                End If

                ' This part is evaluated only at level 2, index 1.
                If RyudoFlag = 1 And LevelFlag = 2 Then

                    i = 1

                    Call Ryudo_Check(i)

                    If Zai.R_h = 1 Then
                        Call Ryudo_Hcalc(i)
                    End If

                    If Zai.R_v = 1 Then
                        Call Ryudo_Vcalc(i)
                    End If

                End If

                ' Level 1 is always adjusted here; level 2 only when LevelFlag = 2.
                i = 0
                Call Ajust_Kouzou(i)


                If LevelFlag = 2 Then
                    i = 1
                    Call Ajust_Kouzou(i)
                End If

                If ManFlag = 1 Then
                    i = 0
                    Call Ajust_Man(i)
                    If LevelFlag = 2 Then
                        i = 1
                        Call Ajust_Man(i)
                    End If
                End If

                If TibanFlag = 1 Then
                    Call Henka_Calc()
                End If

            End If

        End If

        Calcflag = 1


    End Sub


    Public Sub CheckInit()

        ' Ratios of the joint spacing Tugite to the lengths L and L_dash; μ is half of γ. For
        ' example, Tugite = 5 and L = 100 give γ = 0.05 and μ = 0.025. A zero L or L_dash divides
        ' by zero.
        Keisu.γ = DataFcvt(Zai.Tugite / T_data.L, 4, 5)
        Keisu.γ_d = DataFcvt(Zai.Tugite / T_data.L_dash, 4, 5)
        Keisu.μ = DataFcvt(Zai.Tugite / 2 / T_data.L, 4, 5)
        Keisu.μ_d = DataFcvt(Zai.Tugite / 2 / T_data.L_dash, 4, 5)

    End Sub

    ''' <summary>
    ''' Computes the axial force from the horizontal and vertical displacements with stiffness set
    ''' 0. When the reduced force P_d(0) reaches the prestress force Pe, it sets N_out = 1 and
    ''' recomputes with set 1; otherwise it copies set 0 into slot 1. N_out then picks the slot used
    ''' here and in M_Check and U_Check.
    ''' </summary>
    Public Sub N_Check(ByRef level As Short) '軸力チェック（2008.10.14 ここから）

        Jisin_Renamed(level).Ph(0) = DataFcvt(Keisu.α1(0) * Keisu.Cx1(0) * (PI * Gosei.EA(0)) / T_data.L * T_data.Uh(level), 3, 5)
        Jisin_Renamed(level).Pv_Renamed(0) = DataFcvt(Keisu.α1(0) * Keisu.Cx1(0) * (PI * Gosei.EA(0)) / T_data.L * (T_data.Uh(level) + T_data.Uv(level)) / 2, 3, 5)

        ' Combines the two components as √(2Ph² + 2Pv²). Before DataFcvt, Ph = 3 and Pv = 4 give
        ' √50 = 7.071, and the 1/√2 factor on the next line brings this to 5.0.
        Jisin_Renamed(level).P(0) = DataFcvt(Sqrt(2 * Jisin_Renamed(level).Ph(0) ^ 2 + 2 * Jisin_Renamed(level).Pv_Renamed(0) ^ 2), 3, 5)
        Jisin_Renamed(level).P_d(0) = DataFcvt(DataFcvt(1 / Sqrt(2), 4, 5) * Jisin_Renamed(level).P(0), 3, 5)

        If level = 0 Then
            ' Pe is Spe·AP/1000·Np on both levels.
            Jisin_Renamed(level).Pe = PC_def.Spe * PC_def.AP / 1000 * PC_def.Np
        Else
            Jisin_Renamed(level).Pe = PC_def.Spe * PC_def.AP / 1000 * PC_def.Np
        End If

        ' The equality case also counts as exceeding Pe.
        If Jisin_Renamed(level).P_d(0) >= Jisin_Renamed(level).Pe Then
            Jisin_Renamed(level).N_out = 1

            Call P_ReCalc(level)

        Else
            Jisin_Renamed(level).N_out = 0
            Jisin_Renamed(level).Ph(1) = Jisin_Renamed(level).Ph(0)
            Jisin_Renamed(level).Pv_Renamed(1) = Jisin_Renamed(level).Pv_Renamed(0)
            Jisin_Renamed(level).P(1) = Jisin_Renamed(level).P(0)
            Jisin_Renamed(level).P_d(1) = Jisin_Renamed(level).P_d(0)
        End If

        ' Tensile force per strand: the governing P_d plus Pe, divided by the strand count Np.
        Jisin_Renamed(level).Tn = (Jisin_Renamed(level).P_d(Jisin_Renamed(level).N_out) + Jisin_Renamed(level).Pe) / PC_def.Np

        If level = 0 Then
            ' Level 1 allows 0.9 of the yield-based force Spy·AP/1000; level 2 allows the full
            ' value. M_Check compares against this Pa as well.
            Jisin_Renamed(level).Pa = 0.9 * PC_def.Spy * PC_def.AP / 1000
        Else
            Jisin_Renamed(level).Pa = PC_def.Spy * PC_def.AP / 1000
        End If


        If Jisin_Renamed(level).Tn < Jisin_Renamed(level).Pa Then
            Jisin_Renamed(level).PC_Out = 0
        Else
            Jisin_Renamed(level).PC_Out = 1
        End If

        ' Spreads the governing force over Kp·Np·(Nc−1). Nc = 1 or a zero Kp divides by zero.
        Jisin_Renamed(level).W = Jisin_Renamed(level).P_d(Jisin_Renamed(level).N_out) / (Gosei.Kp * PC_def.Np * (Zai.Nc - 1))

        ' W is multiplied by 1000 before being compared with Zai.Wa; the same scaling is used for
        ' U in U_Check and for Wbh and Wbv in M_Check.
        If Jisin_Renamed(level).W * 1000 < Zai.Wa(level) Then
            Jisin_Renamed(level).W_Out = 0
        Else
            Jisin_Renamed(level).W_Out = 1
        End If

    End Sub

    ''' <summary>
    ''' Requires N_Check to have run for this level, because every coefficient is indexed by
    ''' Jisin_Renamed(level).N_out.
    ''' </summary>
    Public Sub U_Check(ByRef level As Short) 'せん断チェック

        '縦横地震力が作用するときの設計用地震力
        Jisin_Renamed(level).Ua = DataFcvt(DataFcvt(1 / Sqrt(2), 4, 5) * T_data.Uh(level), 3, 5)
        ' Scales the reduced horizontal displacement by α11 and then Ca, both taken from the
        ' stiffness set chosen in N_Check.
        Jisin_Renamed(level).Uo = DataFcvt(Keisu.α11(Jisin_Renamed(level).N_out) * Jisin_Renamed(level).Ua, 3, 5)

        Jisin_Renamed(level).U = Jisin_Renamed(level).Uo * Keisu.Ca(Jisin_Renamed(level).N_out)

        If Jisin_Renamed(level).U * 1000 < Zai.Ua(level) Then
            Jisin_Renamed(level).U_Out = 0
        Else
            Jisin_Renamed(level).U_Out = 1
        End If

        'ねじれ考慮した場合
        Jisin_Renamed(level).Vo(0) = DataFcvt(Keisu.α2(Jisin_Renamed(level).N_out) * T_data.Uh(level), 4, 5)
        ' Torsion check, horizontal: displacement times α2, converted to an angle with 2π/L, then
        ' scaled by Crh. The result is compared with the allowable angle 2·asin(Ua/(2·Bo·1000)).
        Jisin_Renamed(level).T_o(0) = DataFcvt(Jisin_Renamed(level).Vo(0) * 2 * PI / T_data.L, 5, 5)
        Jisin_Renamed(level).T(0) = Jisin_Renamed(level).T_o(0) * Keisu.Crh(Jisin_Renamed(level).N_out)
        ' Zai.Ua(level) serves both as the shear allowable above and as the pull-out length here.
        ' An argument above 1 makes Arcsin return NaN, and a comparison with NaN is false, so the
        ' flag becomes 1.
        Jisin_Renamed(level).T_a(0) = 2 * Arcsin(Zai.Ua(level) / 2 / (C_Size.Bo * 1000))

        If Jisin_Renamed(level).T(0) < Jisin_Renamed(level).T_a(0) Then
            Jisin_Renamed(level).UT_Out(0) = 0
        Else
            Jisin_Renamed(level).UT_Out(0) = 1
        End If

        ' Vertical counterpart, using α3, Uv, Crv and the height Ho in place of Bo.
        Jisin_Renamed(level).Vo(1) = DataFcvt(Keisu.α3(Jisin_Renamed(level).N_out) * T_data.Uv(level), 4, 5)
        Jisin_Renamed(level).T_o(1) = DataFcvt(Jisin_Renamed(level).Vo(1) * 2 * PI / T_data.L, 5, 5)
        Jisin_Renamed(level).T(1) = Jisin_Renamed(level).T_o(1) * Keisu.Crv(Jisin_Renamed(level).N_out)
        Jisin_Renamed(level).T_a(1) = 2 * Arcsin(Zai.Ua(level) / 2 / (C_Size.Ho * 1000))

        If Jisin_Renamed(level).T(1) < Jisin_Renamed(level).T_a(1) Then
            Jisin_Renamed(level).UT_Out(1) = 0
        Else
            Jisin_Renamed(level).UT_Out(1) = 1
        End If


    End Sub

    ''' <summary>
    ''' Bending check for each direction. The moment is α·Cx·π²·EI/L²·U, reduced by 1/√2. It is
    ''' converted to a strand force through the lever arm Y, then compared with Pa (PC flags) and,
    ''' as a crack width, with Wa (W flags). Pe and Pa must already be set by N_Check.
    ''' </summary>
    Public Sub M_Check(ByRef level As Short) '曲げチェック
        ' Cx2 and Cx3 are 1 for set 1, so when N_out = 1 the moment omits the Cx reduction.
        Jisin_Renamed(level).Mh = DataFcvt(Keisu.α2(Jisin_Renamed(level).N_out) * Keisu.Cx2(Jisin_Renamed(level).N_out) * (PI ^ 2 * Gosei.EIh(Jisin_Renamed(level).N_out)) / T_data.L ^ 2 * T_data.Uh(level), 3, 5)
        Jisin_Renamed(level).Mv = DataFcvt(Keisu.α3(Jisin_Renamed(level).N_out) * Keisu.Cx3(Jisin_Renamed(level).N_out) * (PI ^ 2 * Gosei.EIv(Jisin_Renamed(level).N_out)) / T_data.L ^ 2 * T_data.Uv(level), 3, 5)

        Jisin_Renamed(level).Mh_d = DataFcvt(DataFcvt(1 / Sqrt(2), 4, 5) * Jisin_Renamed(level).Mh, 3, 5)
        Jisin_Renamed(level).Mv_d = DataFcvt(DataFcvt(1 / Sqrt(2), 4, 5) * Jisin_Renamed(level).Mv, 3, 5)

        ' Lever arm: outer width minus the D(0) entry of SpS(0) and the Len entry after DataFcvt.
        Jisin_Renamed(level).Yth = C_Size.Bo - SpS(0).D(0) - DataFcvt(SpS(0).Len_Renamed, 3, 5)
        Jisin_Renamed(level).Ytv = C_Size.Ho - SpS(1).D(0) - DataFcvt(SpS(1).Len_Renamed, 3, 5)

        ' Strand force from bending: moment times lever arm times Ep·1000·AP/10⁶, divided by the
        ' flexural stiffness of the chosen set.
        Jisin_Renamed(level).Th_d = DataFcvt(Jisin_Renamed(level).Mh_d * Jisin_Renamed(level).Yth * PC_def.Ep * 1000 * PC_def.AP / 1000000 / Gosei.EIh(Jisin_Renamed(level).N_out), 3, 5)
        ' Adds each strand's share of the prestress, Pe/Np, in the same way as Tn in N_Check.
        Jisin_Renamed(level).Tbh = Jisin_Renamed(level).Th_d + Jisin_Renamed(level).Pe / PC_def.Np
        If Jisin_Renamed(level).Tbh < Jisin_Renamed(level).Pa Then
            Jisin_Renamed(level).PCh_Out = 0
        Else
            Jisin_Renamed(level).PCh_Out = 1
        End If

        Jisin_Renamed(level).Tv_d = DataFcvt(Jisin_Renamed(level).Mv_d * Jisin_Renamed(level).Ytv * PC_def.Ep * 1000 * PC_def.AP / 1000000 / Gosei.EIv(Jisin_Renamed(level).N_out), 3, 5)
        Jisin_Renamed(level).Tbv = Jisin_Renamed(level).Tv_d + Jisin_Renamed(level).Pe / PC_def.Np

        If Jisin_Renamed(level).Tbv < Jisin_Renamed(level).Pa Then
            Jisin_Renamed(level).PCv_Out = 0
        Else
            Jisin_Renamed(level).PCv_Out = 1
        End If

        ' Crack width from the bending force, scaled by (Bo − Len)/Yth and divided by Kp·(Nc−1).
        Jisin_Renamed(level).Wbh = Jisin_Renamed(level).Th_d * (C_Size.Bo - DataFcvt(SpS(0).Len_Renamed, 3, 5)) / (Gosei.Kp * (Zai.Nc - 1) * Jisin_Renamed(level).Yth)
        If Jisin_Renamed(level).Wbh * 1000 < Zai.Wa(level) Then
            Jisin_Renamed(level).Wh_Out = 0
        Else
            Jisin_Renamed(level).Wh_Out = 1
        End If

        Jisin_Renamed(level).Wbv = Jisin_Renamed(level).Tv_d * (C_Size.Ho - DataFcvt(SpS(1).Len_Renamed, 3, 5)) / (Gosei.Kp * (Zai.Nc - 1) * Jisin_Renamed(level).Ytv)
        If Jisin_Renamed(level).Wbv * 1000 < Zai.Wa(level) Then
            Jisin_Renamed(level).Wv_Out = 0
        Else
            Jisin_Renamed(level).Wv_Out = 1
        End If

    End Sub

    ''' <summary>
    ''' Builds the set-X coefficients from the ground springs K1..K3 and the set-X stiffnesses.
    ''' Cx_Calc reads λ1..λ3, and U_Check and M_Check read α11, Ca, Crh and Crv.
    ''' </summary>
    Public Sub C_Calc(ByRef X As Short)
        ' λ1 is a square root, while λ2 and λ3 use Sqrt twice, which gives the fourth root of
        ' K/EI.
        Keisu.λ1(X) = DataFcvt(Sqrt(S_data.K1 / Gosei.EA(X)), 4, 5)
        Keisu.λ2(X) = DataFcvt(Sqrt(Sqrt(S_data.K2 / Gosei.EIh(X))), 4, 5)
        Keisu.λ3(X) = DataFcvt(Sqrt(Sqrt(S_data.K3 / Gosei.EIv(X))), 4, 5)
        ' β1 is the nondimensional joint spacing for axial springs, using Ec·1000·A in place of
        ' EA.
        Keisu.β1(X) = Sqrt(S_data.K1 / (Zai.Ec * 1000 * Gosei.A(X))) * Zai.Tugite


        ' γ1 and γ2 do not depend on X, so both calls write the same values.
        Keisu.γ1 = 2 * PI * Zai.Tugite / T_data.L_dash
        Keisu.α1(X) = DataFcvt(1 / (1 + (2 * PI / (Keisu.λ1(X) * T_data.L_dash)) ^ 2), 4, 5)
        Keisu.α11(X) = DataFcvt(1 / (1 + (Keisu.γ1 / Keisu.β1(X)) ^ 2), 4, 5)
        ' Ca = 2γ1·|cosh β1 − cos γ1|/(β1·sinh β1). β1 = 0 divides by zero.
        Keisu.Ca(X) = DataFcvt(2 * Keisu.γ1 * Abs(Hcos(Keisu.β1(X)) - Cos(Keisu.γ1)) / (Keisu.β1(X) * Hsin(Keisu.β1(X))), 3, 5)

        ' β2 is the fourth root of K2/(4·EIh), multiplied by Tugite.
        Keisu.β2(X) = DataFcvt(((S_data.K2 / (4 * Gosei.EIh(X))) ^ (1 / 4)) * Zai.Tugite, 4, 5)
        Keisu.γ2 = DataFcvt(2 * PI * Zai.Tugite / T_data.L, 4, 5)

        ' ξ2h..ξ7h are sin/cos and sinh/cosh products of β2; only ξ2h, ξ3h, ξ5h and ξ7h feed Crh.
        Keisu.ξ2h(X) = 1 / 2 * (Sin(Keisu.β2(X)) * Hcos(Keisu.β2(X)) + Cos(Keisu.β2(X)) * Hsin(Keisu.β2(X)))
        Keisu.ξ3h(X) = 1 / 2 * (Sin(Keisu.β2(X)) * Hsin(Keisu.β2(X)))
        Keisu.ξ4h(X) = 1 / 4 * (Sin(Keisu.β2(X)) * Hcos(Keisu.β2(X)) - Cos(Keisu.β2(X)) * Hsin(Keisu.β2(X)))
        Keisu.ξ5h(X) = 1 / 2 * (Hsin(Keisu.β2(X)) ^ 2 - Sin(Keisu.β2(X)) ^ 2)
        Keisu.ξ6h(X) = (1 / 8) * (Hsin(2 * Keisu.β2(X)) - Sin(2 * Keisu.β2(X)))
        Keisu.ξ7h(X) = (1 / 4) * (Hsin(2 * Keisu.β2(X)) + Sin(2 * Keisu.β2(X)))



        Keisu.Crh(X) = DataFcvt(2 / Keisu.ξ5h(X) * Keisu.γ2 / Keisu.β2(X) * Abs(Keisu.ξ2h(X) * Cos(Keisu.γ2) + Keisu.γ2 * Keisu.ξ3h(X) * Sin(Keisu.γ2) / Keisu.β2(X) - Keisu.ξ7h(X)), 3, 5)

        ' Vertical counterpart of the β2 block, using K3 and EIv.
        Keisu.β3(X) = DataFcvt(((S_data.K3 / (4 * Gosei.EIv(X))) ^ (1 / 4)) * Zai.Tugite, 4, 5)
        Keisu.ξ2v(X) = 1 / 2 * (Sin(Keisu.β3(X)) * Hcos(Keisu.β3(X)) + Cos(Keisu.β3(X)) * Hsin(Keisu.β3(X)))
        Keisu.ξ3v(X) = 1 / 2 * (Sin(Keisu.β3(X)) * Hsin(Keisu.β3(X)))
        Keisu.ξ4v(X) = 1 / 4 * (Sin(Keisu.β3(X)) * Hcos(Keisu.β3(X)) - Cos(Keisu.β3(X)) * Hsin(Keisu.β3(X)))
        Keisu.ξ5v(X) = 1 / 2 * (Hsin(Keisu.β3(X)) ^ 2 - Sin(Keisu.β3(X)) ^ 2)
        Keisu.ξ6v(X) = (1 / 8) * (Hsin(2 * Keisu.β3(X)) - Sin(2 * Keisu.β3(X)))
        Keisu.ξ7v(X) = (1 / 4) * (Hsin(2 * Keisu.β3(X)) + Sin(2 * Keisu.β3(X)))
        Keisu.Crv(X) = DataFcvt(2 / Keisu.ξ5v(X) * Keisu.γ2 / Keisu.β3(X) * Abs(Keisu.ξ2v(X) * Cos(Keisu.γ2) + Keisu.γ2 * Keisu.ξ3v(X) * Sin(Keisu.γ2) / Keisu.β3(X) - Keisu.ξ7v(X)), 3, 5)


        'Ｃ7.表7-1

    End Sub

    ''' <summary>
    ''' Called only from N_Check when P_d(0) ≥ Pe. It recomputes the axial force into slot 1 with
    ''' α1(1) and Ec·1000·A(1), without a Cx1 factor.
    ''' </summary>
    Public Sub P_ReCalc(ByRef level As Short) '軸力チェック　P>PEの場合
        Jisin_Renamed(level).Ph(1) = DataFcvt(Keisu.α1(1) * (PI * Zai.Ec * 1000 * Gosei.A(1)) / T_data.L * T_data.Uh(level), 3, 5)
        Jisin_Renamed(level).Pv_Renamed(1) = DataFcvt(Keisu.α1(1) * (PI * Zai.Ec * 1000 * Gosei.A(1)) / T_data.L * (T_data.Uh(level) + T_data.Uv(level)) / 2, 3, 5)

        Jisin_Renamed(level).P(1) = DataFcvt(Sqrt(2 * Jisin_Renamed(level).Ph(1) ^ 2 + 2 * Jisin_Renamed(level).Pv_Renamed(1) ^ 2), 3, 5)
        Jisin_Renamed(level).P_d(1) = DataFcvt(DataFcvt(1 / Sqrt(2), 4, 5) * Jisin_Renamed(level).P(1), 3, 5)

    End Sub

    ''' <summary>
    ''' Computes the α reduction factors and, for set 0 only, the Cx factors from the joint ratios
    ''' γ, γ_d, μ and μ_d. CheckInit and C_Calc must have run first.
    ''' </summary>
    Public Sub Cx_Calc(ByRef X As Short)

        Keisu.α1(X) = DataFcvt(1 / (1 + (2 * PI / (Keisu.λ1(X) * T_data.L_dash)) ^ 2), 4, 5)
        ' α2 and α3 use the fourth power of 2π/(λL); α1 uses the square.
        Keisu.α2(X) = DataFcvt(1 / (1 + (2 * PI / (Keisu.λ2(X) * T_data.L)) ^ 4), 4, 5)
        Keisu.α3(X) = DataFcvt(1 / (1 + (2 * PI / (Keisu.λ3(X) * T_data.L)) ^ 4), 4, 5)

        ' Fai_1 and Fai_2 combine exponentials and sinh of γ_d·λ1·L' and μ_d·λ1·L'; Cx1 is their
        ' magnitude.
        Keisu.Fai_1(X) = DataFcvt((Exp(-Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash) - Cos(2 * PI * Keisu.γ_d)) * Exp(Keisu.μ_d * Keisu.λ1(X) * T_data.L_dash) - (Exp(Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash) - Cos(2 * PI * Keisu.γ_d)) * Exp(-Keisu.μ_d * Keisu.λ1(X) * T_data.L_dash) + 2 * Hsin(Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash) * Cos(2 * PI * Keisu.μ_d), 4, 5)

        Keisu.Fai_2(X) = DataFcvt(2 * Sin(2 * PI * Keisu.γ_d) * Hsin(Keisu.μ_d * Keisu.λ1(X) * T_data.L_dash) - 2 * Sin(2 * PI * Keisu.μ_d) * Hsin(Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash), 4, 5)

        βh(X) = DataFcvt((S_data.K2 / (4 * Gosei.EIh(X))) ^ (1 / 4), 4, 5)
        βv(X) = DataFcvt((S_data.K3 / (4 * Gosei.EIv(X))) ^ (1 / 4), 4, 5)

        ' Because γ = Tugite/L, the argument γ·βh·L is βh·Tugite, apart from DataFcvt.
        C1h(X) = DataFcvt(Sin(Keisu.γ * βh(X) * T_data.L) * Hsin(Keisu.γ * βh(X) * T_data.L), 4, 5)
        C2h(X) = DataFcvt(Sin(Keisu.γ * βh(X) * T_data.L) * Hcos(Keisu.γ * βh(X) * T_data.L), 4, 5)
        C3h(X) = DataFcvt(Cos(Keisu.γ * βh(X) * T_data.L) * Hsin(Keisu.γ * βh(X) * T_data.L), 4, 5)
        C4h(X) = DataFcvt(Cos(Keisu.γ * βh(X) * T_data.L) * Hcos(Keisu.γ * βh(X) * T_data.L), 4, 5)

        ' The E terms use μ, so their argument is half that of the C terms.
        E1h(X) = DataFcvt(Sin(Keisu.μ * βh(X) * T_data.L) * Hsin(Keisu.μ * βh(X) * T_data.L), 4, 5)
        E2h(X) = DataFcvt(Sin(Keisu.μ * βh(X) * T_data.L) * Hcos(Keisu.μ * βh(X) * T_data.L), 4, 5)
        E3h(X) = DataFcvt(Cos(Keisu.μ * βh(X) * T_data.L) * Hsin(Keisu.μ * βh(X) * T_data.L), 4, 5)
        E4h(X) = DataFcvt(Cos(Keisu.μ * βh(X) * T_data.L) * Hcos(Keisu.μ * βh(X) * T_data.L), 4, 5)

        C1v(X) = DataFcvt(Sin(Keisu.γ * βv(X) * T_data.L) * Hsin(Keisu.γ * βv(X) * T_data.L), 4, 5)
        C2v(X) = DataFcvt(Sin(Keisu.γ * βv(X) * T_data.L) * Hcos(Keisu.γ * βv(X) * T_data.L), 4, 5)
        C3v(X) = DataFcvt(Cos(Keisu.γ * βv(X) * T_data.L) * Hsin(Keisu.γ * βv(X) * T_data.L), 4, 5)
        C4v(X) = DataFcvt(Cos(Keisu.γ * βv(X) * T_data.L) * Hcos(Keisu.γ * βv(X) * T_data.L), 4, 5)

        E1v(X) = DataFcvt(Sin(Keisu.μ * βv(X) * T_data.L) * Hsin(Keisu.μ * βv(X) * T_data.L), 4, 5)
        E2v(X) = DataFcvt(Sin(Keisu.μ * βv(X) * T_data.L) * Hcos(Keisu.μ * βv(X) * T_data.L), 4, 5)
        E3v(X) = DataFcvt(Cos(Keisu.μ * βv(X) * T_data.L) * Hsin(Keisu.μ * βv(X) * T_data.L), 4, 5)
        E4v(X) = DataFcvt(Cos(Keisu.μ * βv(X) * T_data.L) * Hcos(Keisu.μ * βv(X) * T_data.L), 4, 5)

        Δh(X) = DataFcvt((C3h(X) + C2h(X)) * (C3h(X) - C2h(X)) + 2 * C1h(X) ^ 2, 6, 5)
        Δv(X) = DataFcvt((C3v(X) + C2v(X)) * (C3v(X) - C2v(X)) + 2 * C1v(X) ^ 2, 6, 5)

        ' Each F term divides by Δh. A zero Tugite makes every C term and Δh zero, so this divides
        ' by zero.
        F1h(X) = DataFcvt(1 / Δh(X) * ((C1h(X) * (C4h(X) - C1h(X)) - C3h(X) * (C3h(X) + C2h(X)) - C1h(X) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βh(X) / T_data.L + (C3h(X) + C2h(X)) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F2h(X) = DataFcvt(1 / Δh(X) * (C1h(X) * (C3h(X) - C2h(X)) - C4h(X) * (C3h(X) + C2h(X)) + (C3h(X) + C2h(X)) * Cos(2 * PI * Keisu.γ) + C1h(X) * 2 * PI / βh(X) / T_data.L * Sin(2 * PI * Keisu.γ)), 4, 5)
        F3h(X) = DataFcvt(1 / Δh(X) * ((C1h(X) * (C4h(X) + C1h(X)) - C2h(X) * (C3h(X) + C2h(X)) - C1h(X) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βh(X) / T_data.L + (C3h(X) + C2h(X)) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F4h(X) = DataFcvt(1 / Δh(X) * ((C3h(X) * (C4h(X) + C1h(X)) - C2h(X) * (C4h(X) - C1h(X)) + (C2h(X) - C3h(X)) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βh(X) / T_data.L - 2 * C1h(X) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F5h(X) = DataFcvt(1 / Δh(X) * ((C3h(X) - C2h(X)) ^ 2 + 2 * C1h(X) * C4h(X) - 2 * C1h(X) * Cos(2 * PI * Keisu.γ) - (C2h(X) - C3h(X)) * 2 * PI / βh(X) / T_data.L * Sin(2 * PI * Keisu.γ)), 4, 5)

        F1v(X) = DataFcvt(1 / Δv(X) * ((C1v(X) * (C4v(X) - C1v(X)) - C3v(X) * (C3v(X) + C2v(X)) - C1v(X) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βv(X) / T_data.L + (C3v(X) + C2v(X)) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F2v(X) = DataFcvt(1 / Δv(X) * (C1v(X) * (C3v(X) - C2v(X)) - C4v(X) * (C3v(X) + C2v(X)) + (C3v(X) + C2v(X)) * Cos(2 * PI * Keisu.γ) + C1v(X) * 2 * PI / βv(X) / T_data.L * Sin(2 * PI * Keisu.γ)), 4, 5)
        F3v(X) = DataFcvt(1 / Δv(X) * ((C1v(X) * (C4v(X) + C1v(X)) - C2v(X) * (C3v(X) + C2v(X)) - C1v(X) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βv(X) / T_data.L + (C3v(X) + C2v(X)) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F4v(X) = DataFcvt(1 / Δv(X) * ((C3v(X) * (C4v(X) + C1v(X)) - C2v(X) * (C4v(X) - C1v(X)) + (C2v(X) - C3v(X)) * Cos(2 * PI * Keisu.γ)) * 2 * PI / βv(X) / T_data.L - 2 * C1v(X) * Sin(2 * PI * Keisu.γ)), 4, 5)
        F5v(X) = DataFcvt(1 / Δv(X) * ((C3v(X) - C2v(X)) ^ 2 + 2 * C1v(X) * C4v(X) - 2 * C1v(X) * Cos(2 * PI * Keisu.γ) - (C2v(X) - C3v(X)) * 2 * PI / βv(X) / T_data.L * Sin(2 * PI * Keisu.γ)), 4, 5)

        φ3h(X) = DataFcvt(F3h(X) * E3h(X) - F1h(X) * E2h(X) - F4h(X) * E1h(X) - Sin(2 * PI * Keisu.μ), 4, 5)
        φ4h(X) = DataFcvt(E4h(X) + F2h(X) * E3h(X) - F2h(X) * E2h(X) - F5h(X) * E1h(X) - Cos(2 * PI * Keisu.μ), 4, 5)

        φ3v(X) = DataFcvt(F3v(X) * E3v(X) - F1v(X) * E2v(X) - F4v(X) * E1v(X) - Sin(2 * PI * Keisu.μ), 4, 5)
        φ4v(X) = DataFcvt(E4v(X) + F2v(X) * E3v(X) - F2v(X) * E2v(X) - F5v(X) * E1v(X) - Cos(2 * PI * Keisu.μ), 4, 5)


        '  Ｃ7.23 1

        If X = 0 Then
            ' The denominator is e^x − e^−x with x = γ_d·λ1·L', which is zero when that product is
            ' zero.
            Keisu.Cx1(X) = DataFcvt(Sqrt(Keisu.Fai_1(X) ^ 2 + Keisu.Fai_2(X) ^ 2) / (Exp(Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash) - Exp(-Keisu.γ_d * Keisu.λ1(X) * T_data.L_dash)), 4, 5)
            Keisu.Cx2(X) = DataFcvt(Sqrt(φ3h(X) ^ 2 + φ4h(X) ^ 2), 4, 5)
            Keisu.Cx3(X) = DataFcvt(Sqrt(φ3v(X) ^ 2 + φ4v(X) ^ 2), 4, 5)
        Else
            ' Set 1 applies no Cx reduction.
            Keisu.Cx1(X) = 1
            Keisu.Cx2(X) = 1
            Keisu.Cx3(X) = 1
        End If

    End Sub

    ''' <summary>
    ''' Hyperbolic sine that splits large arguments to keep Exp within range.
    ''' </summary>
    Function Hsin(ByRef X As Double) As Double

        Dim A As Double

        ' 709.782712893 is the largest argument Exp takes without overflowing to infinity; below
        ' it the direct formula is used.
        If X <= 709.782712893 Then
            Hsin = (Exp(X) - Exp(-X)) / 2
            Exit Function
        End If
        ' Finds the smallest integer A ≥ 2 with X/A within range. X = 1500 gives A = 3, since 750
        ' is too large and 500 is not.
        A = 2
        Do While X / A > 709.782712893
            A = A + 1
        Loop

        ' Exp(X/A) is converted to Single before being raised to the power A.
        Hsin = ((CSng(Exp(X / A)) ^ A) - (Exp(-X / A) ^ A)) / 2

    End Function

    ''' <summary>
    ''' Hyperbolic cosine, split the same way as Hsin.
    ''' </summary>
    Function Hcos(ByRef X As Double) As Double

        Dim A As Double

        If X <= 709.782712893 Then
            Hcos = (Exp(X) + Exp(-X)) / 2
            Exit Function
        End If
        A = 2
        Do While X / A > 709.782712893
            A = A + 1
        Loop

        Hcos = ((Exp(X / A) ^ A) + (Exp(-X / A) ^ A)) / 2

    End Function

    ''' <summary>
    ''' 許容屈曲角 θha (水平) と θva (鉛直) を度で求める。B, H は外幅と外高 (mm)、δa は
    ''' 屈曲角に対する抜出し許容量 (mm)。θ = 2・sin⁻¹(δa / 2B)
    ''' </summary>
    Public Sub Calc_Ua(ByVal B As Double, ByVal H As Double, ByVal δa As Double, ByRef θha As Double, ByRef θva As Double)
        θha = 2.0# * Arcsin(δa / (2.0# * B)) * 180.0# / PAI
        θva = 2.0# * Arcsin(δa / (2.0# * H)) * 180.0# / PAI
    End Sub

    ''' <summary>
    ''' ラジアンの角を度・分・秒の整数に分ける。秒は丸め、60 秒は分へ、60 分は度へ繰り上げる。
    ''' </summary>
    Public Sub Change_rad(ByVal rad As Double, ByRef deg As Short, ByRef min As Short, ByRef sec As Short)
        ' PAI is used as π here.
        Dim d As Double = rad * 180.0# / PAI
        Dim m As Double
        ' Int rounds down, so for a negative angle the degree part is the next lower integer.
        deg = Int(d)
        m = (d - deg) * 60.0#
        min = Int(m)
        ' Math.Round rounds halves to even. For 1 rad, d = 57.2958, deg = 57, m = 17.7468, min =
        ' 17 and sec = Round(44.81) = 45.
        sec = Math.Round((m - min) * 60.0#)
        ' A seconds value of 59.6 rounds to 60, so it carries into the minutes; the minute carry
        ' on the next line can then carry into the degrees.
        If sec = 60 Then sec = 0 : min = min + 1
        If min = 60 Then min = 0 : deg = deg + 1
    End Sub

    ''' <summary>
    ''' 抜出し量と屈曲角 (Kozo = 2)。レベル1 (i = 0) と、LevelFlag = 2 ではレベル2 (i = 1) も。
    ''' εgd = π / L'・U, δ = εgd・L×10³ (mm), θ = (2π / Ts)²・U / Vds²・L (rad)
    ''' </summary>
    Public Sub nukidasi()
        Dim i As Short
        ' IIf gives an upper bound of 1 only when LevelFlag = 2; otherwise the loop runs once.
        For i = 0 To IIf(LevelFlag = 2, 1, 0)
            ' The strain uses L_dash, while the pull-out on the following lines uses C_Size.L. For
            ' example, Uh = 0.1 and L_dash = 100 give 0.00314, and with C_Size.L = 5 that becomes
            ' 15.7 mm.
            Inro.εgdh(i) = PAI / T_data.L_dash * T_data.Uh(i)
            Inro.εgdv(i) = PAI / T_data.L_dash * T_data.Uv(i)
            Inro.δh(i) = Inro.εgdh(i) * C_Size.L * 1000.0#
            Inro.δv(i) = Inro.εgdv(i) * C_Size.L * 1000.0#
            ' The bend angle divides by Ts² and Vds², so a zero value for either divides by zero.
            Inro.θh_rad(i) = (2.0# * PAI / S_data.Ts) ^ 2 * T_data.Uh(i) / S_data.Vds ^ 2 * C_Size.L
            Inro.θv_rad(i) = (2.0# * PAI / S_data.Ts) ^ 2 * T_data.Uv(i) / S_data.Vds ^ 2 * C_Size.L
        Next
    End Sub

End Module
