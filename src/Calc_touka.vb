Option Compare Text
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Module Calc_touka

    ''' <summary>
    ''' Returns a root of A·x² + B·x + C = 0, using the + root whenever it is positive. For example,
    ''' A=1, B=−3, C=2 gives kaiB=1, so ans1=(3+1)/2=2 is returned. When A&gt;0 and C&lt;0, as
    ''' Kaitenbane_aft supplies for a positive d1, the product of the roots is negative, so ans1 is
    ''' the single positive root. A negative kaiB makes Sqrt return NaN; the comparison is then
    ''' false and NaN comes back. The ByRef arguments are not modified.
    ''' </summary>
    Public Function houtei_2(ByRef A_data As Double, ByRef B_data As Double, ByRef C_data As Double) As Double
        Dim kaiB As Double = (B_data ^ 2 - 4 * A_data * C_data)
        Dim ans1 As Double = (-B_data + Sqrt(kaiB)) / (2 * A_data)
        Dim ans2 As Double = (-B_data - Sqrt(kaiB)) / (2 * A_data)

        If (ans1 > 0) Then
            houtei_2 = ans1
        Else
            houtei_2 = ans2
        End If
    End Function
    '各種強度計算 ****************************************************************
    Sub Calc_kouzou()
        Dim Flag1 As Short
        ' The concrete area is the outer Bo×Ho minus the inner Bi×Hi. When P_Size.Kata is not 1,
        ' the T4×Hi strip is added back, matching the extra row 4 that Kaitenbane_bef builds in
        ' that case.
        If P_Size.Kata = 1 Then
            Zai.AC = DataFcvt(C_Size.Bo * C_Size.Ho - C_Size.Bi * C_Size.Hi, 4, 5)
        Else
            Zai.AC = DataFcvt(C_Size.Bo * C_Size.Ho - C_Size.Bi * C_Size.Hi + C_Size.T4 * C_Size.Hi, 4, 5)
        End If
        ' Under Option Compare Text, InStr here uses a text comparison. Flag1 is only an index
        ' into PC_def.λ: 0 when PCSYU contains the text, 1 otherwise.
        If 0 <> InStr(PC_def.PCSYU, "丸棒") Then  '"丸棒"があれば0以外決定      
            Flag1 = 0  'γ’の計算で丸を使用
        Else
            Flag1 = 1
        End If

        ' Spt is Spi scaled by exp(−(μ·α + λ·Lp)). With a non-negative exponent the factor lies
        ' between 0 and 1; for example, an exponent of 0.1 gives Spt ≈ 0.905·Spi.
        PC_def.Spt = PC_def.Spi * Exp(-(PC_def.μ * α + PC_def.λ(Flag1) * PC_def.Lp))
        ' LLp is P_Size.L/1000 per interior piece (Nc − 2 of them) plus one end portion, which is
        ' halved when Zai.Kata is nonzero. Example: P_Size.L=2000, Nc=5, C_Size.L=4, B_s=0.5 gives
        ' 6+3.5=9.5 for Kata 0 and 6+1.5=7.5 otherwise. LLp divides Kp below, so it must be
        ' nonzero.
        If Zai.Kata = 0 Then
            PC_def.LLp = (P_Size.L / 1000 * (Zai.Nc - 2)) + (C_Size.L - Zai.B_s) '長さを入れる
        Else
            PC_def.LLp = (P_Size.L / 1000 * (Zai.Nc - 2)) + ((0.5 * C_Size.L) - Zai.B_s) '長さを入れる
        End If

        '強度計算
        Gosei.Kp = DataFcvt(PC_def.Ep * PC_def.AP / 1000 / PC_def.LLp, 1, 5) 'KｐΣの初期値
        ' Np·Kp·LLp equals Np·Ep·AP/1000 apart from the rounding of Kp, so LLp cancels out of both
        ' EA values. Kp keeps its per-LLp form because ToukaG_aft divides by it.
        Gosei.EA(0) = DataFcvt(PC_def.Np * Gosei.Kp * PC_def.LLp + Zai.Ec * 1000 * Zai.AC, 0, 5) '初期EAの設定
        ' Dividing EA by Ec·1000 expresses each stiffness as an equivalent concrete area. Index 0
        ' is tendon plus concrete; index 1 (set below) is the tendon part alone.
        Gosei.A(0) = DataFcvt(Gosei.EA(0) / Zai.Ec / 1000, 6, 5) '初期の断面積の設定
        Gosei.EA(1) = DataFcvt(PC_def.Np * Gosei.Kp * PC_def.LLp, 0, 5) 'NuSE(R)の設定
        Gosei.A(1) = DataFcvt(Gosei.EA(1) / Zai.Ec / 1000, 6, 5) '初期の断面積の設定(鉄筋)

    End Sub

    Sub ToukaG_aft()          '可とう拡販後の計算
        Dim Flag1 As Double
        Dim Mzero As Short
        Dim kaiseki As Short
        Dim Derta_s, CxCos As Double
        Dim P As Double
        Dim Kaiten As Short
        Dim Flag2, Hoshi1 As Short
        Dim Bunbo, Bunsi As Double  '撓み量 変化点を求める計算(式)
        Dim Hoshi2 As Short
        Dim Hoshi3, Gosa As Short '撓み量計算シュミレーション用

        'Ｑ作用時の撓み量計算（距離）**********************************************
        P = 10   '　作用時の荷重　 初期　Q =10
        ' Positions 0 and 3 read their bar data from SpS(0), and positions 1 and 2 read theirs
        ' from SpS(1). Position 3 is only refreshed when P_Size.Kata is 2, and only then is it
        ' compared in pass 0.
        Kaitenbane_aft(C_Size.Ho, 0)
        If P_Size.Kata = 2 Then
            Kaitenbane_aft(C_Size.Ho, 3)
        End If
        Kaitenbane_aft(C_Size.Bo, 1)
        Kaitenbane_aft(C_Size.Bo, 2)

        ' Each pass keeps the smaller Ie of its pair in Flag2 and in SpS(pass).flag. When
        ' P_Size.Kata is 1, pass 0 uses position 0 and leaves SpS(0).flag untouched.
        For Kaiseki = 0 To 1 Step 1    'そり/円、2回 横7つ、計35までの計算　繰り返し 
            If Kaiseki = 0 Then  '1回目(そり)は上の範囲の中の最小
                If P_Size.Kata = 1 Then
                    Flag2 = 0  '上端
                Else
                    If SpS(0).Ie <= SpS(3).Ie Then
                        SpS(0).flag = 0  '上端
                        Flag2 = 0
                    Else
                        SpS(0).flag = 3  '横
                        Flag2 = 3
                    End If
                End If

            Else    '2回目(円)は下の範囲の中の最小
                If SpS(1).Ie <= SpS(2).Ie Then    'Flag2は位置 Ieの値は比較
                    SpS(1).flag = 1  '下端
                    Flag2 = 1
                Else
                    SpS(1).flag = 2  '下端
                    Flag2 = 2
                End If
            End If
            '        撓み量計算シュミレーション考え方１　*************************************************
            '1ミリあたり（Ｐ＝1,I=1の時）の撓み量を計算して最初の撓み量を先に求めておく -> SpS().Seita


            '                              *************************************************

            If Kaiseki = 0 Then  '1回目(そり)は上の範囲の中の最小
                ' Et is P/(Ec·1000·Ie) times a lever arm: the extreme bar distance minus Kai of
                ' the chosen position. T multiplies by n, and Derta divides n out again. This
                ' leaves Derta = Ep·P·arm·AP/(10^6·Ec·Ie·Kp) whenever n is nonzero.
                If Flag2 = 3 Then
                    SpS(Kaiseki).Et = P / (Zai.Ec * 1000 * SpS(Flag2).Ie) * (C_Size.Bo - SpS(Kaiseki).D(0) - SpS(Flag2).Kai)
                    SpS(Kaiseki).T = PC_def.Ep * 1000 * SpS(Kaiseki).Et * SpS(Kaiseki).n(0) * PC_def.AP / 10 ^ 6   'プレストレスによる引張力撓み
                    SpS(Kaiseki).Derta = SpS(Kaiseki).T / (SpS(Kaiseki).n(0) * Gosei.Kp) 'Δがシュミレーションに使えるSp1からSpKinならΔsp1
                Else
                    SpS(Kaiseki).Et = P / (Zai.Ec * 1000 * SpS(Flag2).Ie) * (SpS(Kaiseki).D(SpS(Kaiseki).Pc_Cnt - 1) - SpS(Flag2).Kai)
                    SpS(Kaiseki).T = PC_def.Ep * 1000 * SpS(Kaiseki).Et * SpS(Kaiseki).n(SpS(Kaiseki).Pc_Cnt - 1) * PC_def.AP / 10 ^ 6   'プレストレスによる引張力撓み
                    SpS(Kaiseki).Derta = SpS(Kaiseki).T / (SpS(Kaiseki).n(SpS(Kaiseki).Pc_Cnt - 1) * Gosei.Kp) '*** ミリあたり Δ    
                End If
            Else    '2回目(円)は下の範囲の中の最小            
                If Flag2 = 2 Then
                    SpS(Kaiseki).Et = P / (Zai.Ec * 1000 * SpS(Flag2).Ie) * (SpS(Kaiseki).D(SpS(Kaiseki).Pc_Cnt - 1) - SpS(Flag2).Kai)
                    SpS(Kaiseki).T = PC_def.Ep * 1000 * SpS(Kaiseki).Et * SpS(Kaiseki).n(SpS(Kaiseki).Pc_Cnt - 1) * PC_def.AP / 10 ^ 6   'プレストレスによる引張力撓み
                    SpS(Kaiseki).Derta = SpS(Kaiseki).T / (SpS(Kaiseki).n(SpS(Kaiseki).Pc_Cnt - 1) * Gosei.Kp) 'Δがシュミレーションに使えるSp1からSpKinならΔsp11=25/16　+42/100）　1 +42/100
                Else
                    SpS(Kaiseki).Et = P / (Zai.Ec * 1000 * SpS(Flag2).Ie) * (C_Size.Ho - SpS(Kaiseki).D(0) - SpS(Flag2).Kai)
                    SpS(Kaiseki).T = PC_def.Ep * 1000 * SpS(Kaiseki).Et * SpS(Kaiseki).n(0) * PC_def.AP / 10 ^ 6   'プレストレスによる引張力撓み
                    SpS(Kaiseki).Derta = SpS(Kaiseki).T / (SpS(Kaiseki).n(0) * Gosei.Kp) 'Δがシュミレーションに使えるSp1からSpKinならΔsp1
                End If
            End If

            ' The total Δ is shared equally among the Nc − 1 joints.
            SpS(Kaiseki).Derta_d = SpS(Kaiseki).Derta / (Zai.Nc - 1.0)     ' Is ミリあたりΔ/シュミレーションに使えるSp1&2/C_Size.L

            ' Seita divides by the same arm used for Et, so the arm cancels too: Seita =
            ' P·Ep·AP/(10^6·Ec·Ie·Kp·(Nc−1)). Doubling Ie halves Seita. A zero arm or zero n gives
            ' 0/0, which is NaN.
            If Kaiseki = 0 Then   'ミリあたりΔ/シュミレーションに使えるSp1/C_Size.L　Seita
                If Flag2 = 0 Then '1回目で選ばれた方がcataではない場合
                    SpS(Kaiseki).Seita = SpS(Kaiseki).Derta_d / (SpS(Kaiseki).D(SpS(Kaiseki).Pc_Cnt - 1) - SpS(Flag2).Kai)  'ミリあたりΔ/シュミレーションに使えるSp1/C_Size.L　Seita
                Else
                    SpS(Kaiseki).Seita = SpS(Kaiseki).Derta_d / (C_Size.Bo - SpS(Kaiseki).D(0) - SpS(Flag2).Kai)  'ミリあたりΔ/シュミレーションに使えるSp1/C_Size.L　Seita
                End If
            Else
                If SpS(1).flag = 1 Then  '2回目で選ばれた方がcataでない場合 Is ミリあたりΔ
                    SpS(Kaiseki).Seita = SpS(Kaiseki).Derta_d / (C_Size.Ho - SpS(Kaiseki).D(0) - SpS(Flag2).Kai)   'シュミレーションに使えるSp1/C_Size.L
                ElseIf SpS(1).flag = 2 Then
                    SpS(Kaiseki).Seita = SpS(Kaiseki).Derta_d / (SpS(Kaiseki).D(SpS(Kaiseki).Pc_Cnt - 1) - SpS(Flag2).Kai)   'シュミレーションに使えるSp1/C_Size.L
                End If
            End If

            ' KS = P/Seita, which comes out near 10^6·Ec·Ie·Kp·(Nc−1)/(Ep·AP) and is independent
            ' of P. A Seita that DataFcvt turns into 0 makes KS infinite.
            SpS(Kaiseki).KS = P / DataFcvt(SpS(Kaiseki).Seita, 8, 5) 'はね係数；見かけの集中ばね定数(N/mm)

        Next
        'そりの計算（100）*************************************************************
        Gosei.Derut_c(0) = P * (Zai.Tugite / 2) ^ 2 / (2 * Gosei.EIh(0)) '集中荷重によるそり*****
        ' Kaiten and Mzero are whole-number counts. Example with Tugite/L = 10: Zai.Kata 0 gives
        ' Int(5)=5, and the other case gives Int(11/2)=5; both give Mzero = Fix(2.5) = 2.
        If Zai.Kata = 0 Then
            Kaiten = Int(Zai.Tugite / (2 * C_Size.L)) '継ぎ手数切り捨て
            Mzero = Fix(Kaiten / 2) '零モーメントとなる継ぎ手数

        Else

            Kaiten = Int(((Zai.Tugite / C_Size.L) + 1) / 2)   '継ぎ手数
            Mzero = Fix(Kaiten / 2) '零モーメントとなる継ぎ手数

        End If

        Gosei.Derut_sp(0) = 0
        ' Mod binds looser than /, so this tests (Tugite/L) Mod 2 on Doubles. Only an odd whole
        ' ratio yields 1; a fractional ratio goes to the Else branch.
        If Zai.Kata = 0 Then
            If 1 = (Zai.Tugite / C_Size.L Mod 2) Then '継ぎ手が奇数個
                ' Example with ratio 7: Kaiten=3 and Mzero=1, so the sum is 2L·1000·sin(Seita)
                ' plus the half-length term L·1000·sin(2·Seita).
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））
                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (2 * C_Size.L * 1000 * Sin(SpS(0).Seita * Flag1))  '撓み角=ΔkKuSin
                    Next
                    Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (C_Size.L * 1000 * Sin(SpS(0).Seita * (Mzero + 1)))
                Else

                    For Flag1 = 1 To Mzero + 1 Step 1
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (2 * C_Size.L * 1000 * Sin(SpS(0).Seita * Flag1))  '撓み角=ΔkKuSin

                    Next
                End If
            Else
                ' With an even ratio the angles are offset by half a Seita. For ratio 6 (Kaiten=3,
                ' Mzero=1) this gives 2L·1000·sin(Seita/2) + L·1000·sin(2·Seita).
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））

                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (2 * C_Size.L * 1000 * Sin(SpS(0).Seita * Flag1 - (SpS(0).Seita / 2)))  '撓み角=ΔkKuSin
                    Next
                    Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (C_Size.L * 1000 * Sin(SpS(0).Seita * (Mzero + 1)))
                Else

                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (2 * C_Size.L * 1000 * Sin(SpS(0).Seita * Flag1 - (SpS(0).Seita / 2)))  '撓み角=ΔkKuSin

                    Next
                End If
            End If

        ElseIf Zai.Kata = 1 Then
            ' Here the test is true for an even ratio. The loop from 2 to Mzero is empty when
            ' Mzero < 2; for ratio 4 (Kaiten=2, Mzero=1) the result is just L·1000·sin(Seita).
            If 1 = ((Zai.Tugite / C_Size.L + 1) Mod 2) Then '継ぎ手が奇数個
                For Flag1 = 2 To Mzero
                    Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (Sin(SpS(0).Seita * Flag1))  '撓み角=ΔkKuSin
                Next

                Gosei.Derut_sp(0) = ((C_Size.L * 1000) / 2 * Sin(SpS(0).Seita)) * 2 + (2 * C_Size.L * 1000 * Gosei.Derut_sp(0))
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））

                    Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (C_Size.L * 1000 * Sin((Mzero + 1) * SpS(0).Seita))

                End If
            Else
                ' Example with odd ratio 5 (Kaiten=3, Mzero=1): L·1000/2·sin(Seita/2) +
                ' 2L·1000·sin(1.5·Seita) − L·1000·sin(1.5·Seita). That nets to
                ' L·1000/2·sin(Seita/2) + L·1000·sin(1.5·Seita).
                If 1 = Kaiten Mod 2 Then


                    For Flag1 = 1 To Mzero
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (Sin(SpS(0).Seita * Flag1 + (SpS(0).Seita / 2)))
                    Next
                    Gosei.Derut_sp(0) = ((C_Size.L * 1000) / 2 * Sin(SpS(0).Seita / 2)) + (2 * C_Size.L * 1000 * Gosei.Derut_sp(0))
                    Gosei.Derut_sp(0) = Gosei.Derut_sp(0) - (C_Size.L * 1000 * Sin((SpS(0).Seita / 2) + (Mzero * SpS(0).Seita)))


                Else

                    For Flag1 = 1 To Mzero
                        Gosei.Derut_sp(0) = Gosei.Derut_sp(0) + (Sin(SpS(0).Seita * Flag1 + (SpS(0).Seita / 2)))

                    Next
                    Gosei.Derut_sp(0) = ((C_Size.L * 1000) / 2 * Sin(SpS(0).Seita / 2)) + (2 * C_Size.L * 1000 * Gosei.Derut_sp(0))

                End If
            End If
        End If
        ' The segment sum is built with lengths times 1000, and dividing by 1000 brings it back to
        ' the scale of Derut_c before adding.
        Gosei.HeniH = Gosei.Derut_c(0) + (Gosei.Derut_sp(0) / 1000) '全体の撓み量を設定

        ' Repeats the same rotation sum for index 1 with SpS(1).Seita and EIv(0). In the Zai.Kata
        ' 1 odd-ratio branch the layout differs, but the arithmetic matches the index 0 version.
        Gosei.Derut_c(1) = P * (Zai.Tugite / 2) ^ 2 / (2 * Gosei.EIv(0)) '集中荷重によるそり*****
        Gosei.Derut_sp(1) = 0
        If Zai.Kata = 0 Then
            If 1 = Zai.Tugite / C_Size.L Mod 2 Then '継ぎ手が奇数個
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））
                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (2 * C_Size.L * 1000 * Sin(SpS(1).Seita * Flag1))  '撓み角=ΔkKuSin
                    Next
                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (C_Size.L * 1000 * Sin(SpS(1).Seita * (Mzero + 1)))
                Else

                    For Flag1 = 1 To Mzero + 1 Step 1
                        Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (2 * C_Size.L * 1000 * Sin(SpS(1).Seita * Flag1))  '撓み角=ΔkKuSin

                    Next
                End If
            Else
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））
                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (2 * C_Size.L * 1000 * Sin(SpS(1).Seita * Flag1 - (SpS(1).Seita / 2)))  '撓み角=ΔkKuSin
                    Next
                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (C_Size.L * 1000 * Sin(SpS(1).Seita * (Mzero + 1)))

                Else

                    For Flag1 = 1 To Mzero Step 1
                        Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (2 * C_Size.L * 1000 * Sin(SpS(1).Seita * Flag1 - (SpS(1).Seita / 2)))  '撓み角=ΔkKuSin

                    Next
                End If
            End If
        ElseIf Zai.Kata = 1 Then
            If 1 = ((Zai.Tugite / C_Size.L + 1) Mod 2) Then '継ぎ手が奇数個
                For Flag1 = 2 To Mzero
                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (Sin(SpS(1).Seita * Flag1))  '撓み角=ΔkKuSin
                Next

                Gosei.Derut_sp(1) = ((C_Size.L * 1000) / 2 * Sin(SpS(1).Seita)) * 2 + (2 * C_Size.L * 1000 * Gosei.Derut_sp(1))
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））

                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (C_Size.L * 1000 * Sin((Mzero + 1) * SpS(1).Seita))

                End If
            Else


                For Flag1 = 1 To Mzero
                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) + (Sin(SpS(1).Seita * Flag1 + (SpS(1).Seita / 2)))

                Next
                Gosei.Derut_sp(1) = ((C_Size.L * 1000) / 2 * Sin(SpS(1).Seita / 2)) + (2 * C_Size.L * 1000 * Gosei.Derut_sp(1))
                If 1 = Kaiten Mod 2 Then '継ぎ手数が奇数（モーメントの山谷））
                    Gosei.Derut_sp(1) = Gosei.Derut_sp(1) - (C_Size.L * 1000 * Sin((SpS(1).Seita / 2) + (Mzero * SpS(1).Seita)))

                End If
            End If
        End If
        Gosei.HeniV = Gosei.Derut_c(1) + (Gosei.Derut_sp(1) / 1000) '全体の撓み量を設定

        '*********シュミレーション用撓み量計算式*********
        Gosei.X_data = (Zai.Tugite / 2)
        'そり：上面
        '1カ所の撓み量を計算
        Gosei.IH(1) = DataFcvt((Zai.Tugite ^ 2) * (P * ((2 * Gosei.X_data / Zai.Tugite) - (3 * (Gosei.X_data ^ 2) / (Zai.Tugite ^ 2)) + (Gosei.X_data ^ 3) / (Zai.Tugite ^ 3)) + P * ((Gosei.X_data / Zai.Tugite) - ((Gosei.X_data ^ 3) / (Zai.Tugite ^ 3)))) / (6 * Zai.Ec * 1000 * Gosei.HeniH), 4, 5) '６沖角を求める******
        'そり：下面
        '1カ所の撓み量を計算
        Gosei.IV(1) = DataFcvt((Zai.Tugite ^ 2) * (P * ((2 * Gosei.X_data / Zai.Tugite) - (3 * (Gosei.X_data ^ 2) / (Zai.Tugite ^ 2)) + (Gosei.X_data ^ 3) / (Zai.Tugite ^ 3)) + P * ((Gosei.X_data / Zai.Tugite) - ((Gosei.X_data ^ 3) / (Zai.Tugite ^ 3)))) / (6 * Zai.Ec * 1000 * Gosei.HeniV), 4, 5) '６沖角を求める******

        ' With X_data = Tugite/2, both bracketed terms in IH(1)/IV(1) equal 0.375. That makes
        ' IH(1) = P·Tugite²/(8·Ec·1000·HeniH) before rounding, so this EI reduces to
        ' P·Tugite²/(8·HeniH); a zero deflection would divide by zero.
        Gosei.EIh(1) = Zai.Ec * 1000 * Gosei.IH(1) 'シュミレーション用のEIを求める：上線（一定）
        Gosei.EIv(1) = Zai.Ec * 1000 * Gosei.IV(1) 'シュミレーション用のEIを求める：下線（一定）

    End Sub
    Public Sub ToukaG_bef()
        Dim Flag1, Flag2 As Short
        Flag2 = 0 'catの上
        Kaitenbane_bef(Flag2)
        '可とう管端部断面積の計算
        Gosei.IH(0) = DataFcvt(SpS(0).Ie, 4, 5) '慣性モーメント

        Flag2 = 1 'catの下
        Kaitenbane_bef(Flag2)
        '可とう管端部断面積の計算
        Gosei.IV(0) = DataFcvt(SpS(1).Ie, 4, 5) '慣性モーメント

        Gosei.EIh(0) = Zai.Ec * 1000 * Gosei.IH(0) 'シュミレーション用のEIを求める
        Gosei.EIv(0) = Zai.Ec * 1000 * Gosei.IV(0) 'シュミレーション用のEIを求める

    End Sub
    ''' <summary>
    ''' Solves for a depth Kai at position flag and builds a transformed-section table in
    ''' SpS(flag).t_Array. That table gives the centroid Len_Renamed and the second moment Ie. The
    ''' results live only in SpS(flag); the function's return value is never assigned, so it returns
    ''' 0.
    ''' </summary>
    Public Function Kaitenbane_aft(ByRef Xdata As Double, ByRef flag As Short) As Double
        Dim a, b, c As Double 'abcd:方程式用
        Dim tri As Short 'catの底角度
        Dim flg1, flg2 As Short 'whileの変数
        Dim flg3 As Object
        Dim d1 As Double 'catの底の高さ
        Dim Day As Double  '小さい値状態から求めた高さControl holder
        Dim Day_Juu As Double   '小さい値状態から求めた高さ重なり
        Dim Tugite As Short '接合面の枚数
        Dim Daykari As Double
        Dim itti As Short 'catの一

        Tugite = 0
        ' Positions 0 and 3 take their bar rows (D, n, Pc_Cnt) from SpS(0); positions 1 and 2 take
        ' them from SpS(1).
        If flag = 0 Or flag = 3 Then
            itti = 0
        Else
            itti = 1
        End If
        flg2 = 0 '二番目を見ていく

        d1 = 0
        ' Sums count × distance into d1 and the counts into Tugite. The distance is D for flags 0
        ' and 2, Ho − D for flag 1 and Bo − D for flag 3.
        While SpS(itti).Pc_Cnt > flg2  '小さい値状態から求めた高さ重なり

            If flag = 2 Or flag = 0 Then
                d1 += (SpS(itti).D(flg2) * SpS(itti).n(flg2))
                Tugite += SpS(itti).n(flg2)
            ElseIf flag = 1 Then
                d1 += ((C_Size.Ho - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                Tugite += SpS(itti).n(flg2)
            ElseIf flag = 3 Then
                d1 += ((C_Size.Bo - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                Tugite += SpS(itti).n(flg2)
            End If
            flg2 += 1
        End While

        'cat a,b,cを計算 4,5
        a = DataFcvt(Xdata / 2, 5, 5)
        ' With k = Ep/Ec·AP/10^6, the root y satisfies Xdata·y²/2 = k·Σn·(d − y). Example:
        ' Xdata=2, k=1 and one row with d=4, n=1 gives y² + y − 4 = 0, so y ≈ 1.56.
        b = DataFcvt(PC_def.Ep / Zai.Ec * PC_def.AP / 10 ^ 6 * Tugite, 5, 5)
        c = DataFcvt(-PC_def.Ep / Zai.Ec * PC_def.AP / 10 ^ 6 * d1, 5, 5)

        Day_Juu = houtei_2(a, b, c) '２次方程式

        flg2 = 0
        While SpS(itti).Pc_Cnt > flg2

            ' And binds tighter than Or, so each flag is paired with its own comparison. The loop
            ' stops at the first row whose distance is below the depth.
            If flag = 2 And SpS(itti).D(flg2) < Day_Juu Or flag = 0 And SpS(itti).D(flg2) < Day_Juu Then
                Exit While
            ElseIf flag = 3 And C_Size.Bo - SpS(itti).D(flg2) < Day_Juu Or flag = 1 And C_Size.Ho - SpS(itti).D(flg2) < Day_Juu Then
                Exit While

            End If

            flg2 += 1
        End While
        ' If any row lies inside the depth, the sums are rebuilt once with those rows subtracted
        ' instead of added, and the quadratic is solved again. There is no further iteration.
        If flg2 < SpS(itti).Pc_Cnt Then
            Tugite = 0
            flg2 = 0
            d1 = 0
            While SpS(itti).Pc_Cnt > flg2
                If flag = 2 And SpS(itti).D(flg2) >= Day_Juu Or flag = 0 And SpS(itti).D(flg2) >= Day_Juu Then
                    d1 += ((SpS(itti).D(flg2) * SpS(itti).n(flg2)))
                    Tugite += SpS(itti).n(flg2)
                ElseIf flag = 2 And SpS(itti).D(flg2) < Day_Juu Or flag = 0 And SpS(itti).D(flg2) < Day_Juu Then
                    d1 -= ((SpS(itti).D(flg2) * SpS(itti).n(flg2)))
                    Tugite -= SpS(itti).n(flg2)
                ElseIf flag = 1 And C_Size.Ho - SpS(itti).D(flg2) >= Day_Juu Then
                    d1 += ((C_Size.Ho - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                    Tugite += SpS(itti).n(flg2)
                ElseIf flag = 1 And C_Size.Ho - SpS(itti).D(flg2) < Day_Juu Then
                    d1 -= ((C_Size.Ho - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                    Tugite -= SpS(itti).n(flg2)
                ElseIf flag = 3 And C_Size.Bo - SpS(itti).D(flg2) >= Day_Juu Then
                    d1 += ((C_Size.Bo - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                    Tugite += SpS(itti).n(flg2)
                ElseIf flag = 3 And C_Size.Bo - SpS(itti).D(flg2) < Day_Juu Then
                    d1 -= ((C_Size.Bo - SpS(itti).D(flg2)) * SpS(itti).n(flg2))
                    Tugite -= SpS(itti).n(flg2)
                End If
                flg2 += 1
            End While

            a = DataFcvt(Xdata / 2, 5, 5)
            b = DataFcvt(PC_def.Ep / Zai.Ec * PC_def.AP / 10 ^ 6 * Tugite, 5, 5)
            c = DataFcvt(-PC_def.Ep / Zai.Ec * PC_def.AP / 10 ^ 6 * d1, 5, 5)
            Day_Juu = houtei_2(a, b, c) '２次方程式
        End If

        SpS(flag).Kai = DataFcvt(Day_Juu, 5, 5)

        SpS(flag).A(0) = a   '****シュミレーション用****2次方程式の結果をＡ１～３に代入
        SpS(flag).A(1) = b
        SpS(flag).A(2) = c
        '考え方1の捨てきれずの自分ちょっと変えたVer
        For flg2 = 0 To 35 Step 1

            For flg1 = 0 To 35 Step 1
                SpS(flag).t_Array(flg2, flg1) = 0
            Next flg1
        Next flg2

        ' Columns are area, distance, area×distance, area×distance² and own second moment. Row 0
        ' is the Xdata×Kai block centred at Kai/2, with its own term Xdata·Kai³/12.
        SpS(flag).t_Array(0, 0) = DataFcvt(Xdata * DataFcvt(SpS(flag).Kai, 4, 5), 5, 5)
        SpS(flag).t_Array(0, 1) = DataFcvt(SpS(flag).Kai / 2, 5, 5)
        SpS(flag).t_Array(0, 2) = SpS(flag).t_Array(0, 0) * SpS(flag).t_Array(0, 1)
        SpS(flag).t_Array(0, 3) = SpS(flag).t_Array(0, 2) * SpS(flag).t_Array(0, 1)
        SpS(flag).t_Array(0, 4) = DataFcvt((Xdata * (SpS(flag).Kai ^ 3)) / 12, 5, 5)
        flg3 = 1
        ' Flags 0 and 2 walk the rows forward, flags 1 and 3 walk them backward. Only rows
        ' strictly beyond Kai get an entry, with area k·n, so a row exactly at Kai is left out
        ' here although the refinement counted it with >=.
        If flag <> 1 And flag <> 3 Then 'catじゃないと決まっているor（0:通常 1:catの上 2:catの下 3:catの横）
            For flg2 = 0 To SpS(itti).Pc_Cnt - 1 'これは日本語がおかしい

                If SpS(itti).D(flg2) > SpS(flag).Kai Then
                    SpS(flag).t_Array(flg3, 0) = DataFcvt(PC_def.Ep / Zai.Ec * SpS(itti).n(flg2) * PC_def.AP / 10 ^ 6, 5, 5)
                    SpS(flag).t_Array(flg3, 1) = DataFcvt(SpS(itti).D(flg2), 5, 5)
                    SpS(flag).t_Array(flg3, 2) = SpS(flag).t_Array(flg3, 0) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 3) = SpS(flag).t_Array(flg3, 2) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 4) = 0
                    flg3 += 1
                End If
            Next flg2

        Else
            For flg2 = (SpS(itti).Pc_Cnt - 1) To 0 Step -1
                If flag = 1 And C_Size.Ho - SpS(itti).D(flg2) > SpS(flag).Kai Then
                    SpS(flag).t_Array(flg3, 0) = DataFcvt(PC_def.Ep / Zai.Ec * SpS(itti).n(flg2) * PC_def.AP / 10 ^ 6, 5, 5)
                    SpS(flag).t_Array(flg3, 1) = DataFcvt(C_Size.Ho - SpS(itti).D(flg2), 5, 5)
                    SpS(flag).t_Array(flg3, 2) = SpS(flag).t_Array(flg3, 0) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 3) = SpS(flag).t_Array(flg3, 2) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 4) = 0
                    flg3 += 1
                ElseIf flag = 3 And C_Size.Bo - SpS(itti).D(flg2) > SpS(flag).Kai Then
                    SpS(flag).t_Array(flg3, 0) = DataFcvt(PC_def.Ep / Zai.Ec * SpS(itti).n(flg2) * PC_def.AP / 10 ^ 6, 5, 5)
                    SpS(flag).t_Array(flg3, 1) = DataFcvt(C_Size.Bo - SpS(itti).D(flg2), 5, 5)
                    SpS(flag).t_Array(flg3, 2) = SpS(flag).t_Array(flg3, 0) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 3) = SpS(flag).t_Array(flg3, 2) * SpS(flag).t_Array(flg3, 1)
                    SpS(flag).t_Array(flg3, 4) = 0
                    flg3 += 1
                End If
            Next flg2
        End If
        ' flg3 now indexes the row after the last entry, and that row accumulates the column
        ' totals.
        For flg2 = 0 To flg3 - 1 Step 1

            SpS(flag).t_Array(flg3, 0) = SpS(flag).t_Array(flg3, 0) + DataFcvt(SpS(flag).t_Array(flg2, 0), 5, 5)
            SpS(flag).t_Array(flg3, 1) = SpS(flag).t_Array(flg3, 1) + DataFcvt(SpS(flag).t_Array(flg2, 1), 5, 5)
            SpS(flag).t_Array(flg3, 2) = SpS(flag).t_Array(flg3, 2) + DataFcvt(SpS(flag).t_Array(flg2, 2), 5, 5)
            SpS(flag).t_Array(flg3, 3) = SpS(flag).t_Array(flg3, 3) + DataFcvt(SpS(flag).t_Array(flg2, 3), 5, 5)
            SpS(flag).t_Array(flg3, 4) = SpS(flag).t_Array(flg3, 4) + DataFcvt(SpS(flag).t_Array(flg2, 4), 5, 5)


        Next flg2

        ' Column 1 of the totals becomes the centroid Σ(A·d)/ΣA. Example: areas 10 at distance 1
        ' and 30 at distance 5 give 160/40 = 4.
        SpS(flag).t_Array(flg3, 1) = SpS(flag).t_Array(flg3, 2) / SpS(flag).t_Array(flg3, 0)
        SpS(flag).Len_Renamed = DataFcvt(SpS(flag).t_Array(flg3, 1), 5, 5)


        ' Shifts to the centroid: Ie = ΣA·d² + ΣI0 − ΣA·ȳ².
        SpS(flag).Ie = DataFcvt(SpS(flag).t_Array(flg3, 3) + SpS(flag).t_Array(flg3, 4) - (SpS(flag).t_Array(flg3, 0) * (SpS(flag).t_Array(flg3, 1) ^ 2)), 5, 5)
    End Function

    ''' <summary>
    ''' Builds a table of rectangles for the gross section and returns its second moment in
    ''' SpS(flag).Ie. Columns 0 and 1 are the sides, and column 3 is the centroid distance. As with
    ''' Kaitenbane_aft, the return value is never assigned.
    ''' </summary>
    Public Function Kaitenbane_bef(ByRef flag As Short) As Double
        Dim flg1, flg2 As Short '変数
        Dim Day_Juu As Double   '小さい値状態から求めた高さ重なり
        Dim Flag9(6) As Double
        Dim Flag10(6) As Double
        For flg2 = 0 To 35 Step 1

            For flg1 = 0 To 35 Step 1
                SpS(flag).t_Array(flg2, flg1) = 0
            Next flg1
        Next flg2

        ' For flag 0, distances run across Bo. Column 1 holds each rectangle's side along that
        ' direction, which is the side cubed in its own second moment.
        If flag = 0 Then '上の場合
            SpS(flag).t_Array(0, 0) = C_Size.T1
            SpS(flag).t_Array(0, 1) = C_Size.Bi
            SpS(flag).t_Array(0, 3) = C_Size.Bo / 2

            SpS(flag).t_Array(1, 0) = C_Size.Ho
            SpS(flag).t_Array(1, 1) = C_Size.T3
            SpS(flag).t_Array(1, 3) = C_Size.T3 / 2
            If P_Size.Kata = 1 Then
                SpS(flag).t_Array(2, 0) = C_Size.Ho
                SpS(flag).t_Array(2, 1) = C_Size.T3
                SpS(flag).t_Array(2, 3) = C_Size.Bo - (C_Size.T3 / 2)
            Else

                ' Row 4, the T4 strip, exists only when P_Size.Kata is not 1; the far wall then
                ' uses T5 instead of T3.
                SpS(flag).t_Array(4, 0) = C_Size.Hi   '**************
                SpS(flag).t_Array(4, 1) = C_Size.T4
                SpS(flag).t_Array(4, 3) = C_Size.T3 + C_Size.Bi1 + (C_Size.T4 / 2)
                SpS(flag).t_Array(2, 0) = C_Size.Ho
                SpS(flag).t_Array(2, 1) = C_Size.T5
                SpS(flag).t_Array(2, 3) = C_Size.Bo - (C_Size.T5 / 2)

            End If
            SpS(flag).t_Array(3, 0) = C_Size.T2
            SpS(flag).t_Array(3, 1) = C_Size.Bi
            SpS(flag).t_Array(3, 3) = C_Size.Bo / 2
        Else

            ' Any nonzero flag measures distances up from the T2 face along Ho, with column 1
            ' again the side along that direction.
            SpS(flag).t_Array(0, 0) = C_Size.Bo '*************
            SpS(flag).t_Array(0, 1) = C_Size.T1
            SpS(flag).t_Array(0, 3) = C_Size.Ho - (C_Size.T1 / 2)
            If P_Size.Kata = 1 Then
                SpS(flag).t_Array(1, 0) = C_Size.T3
                SpS(flag).t_Array(1, 1) = C_Size.Hi
                SpS(flag).t_Array(1, 3) = C_Size.Hi / 2 + C_Size.T2
            Else
                SpS(flag).t_Array(1, 0) = C_Size.T5
                SpS(flag).t_Array(1, 1) = C_Size.Hi
                SpS(flag).t_Array(1, 3) = C_Size.Hi / 2 + C_Size.T2

                SpS(flag).t_Array(4, 0) = C_Size.T4
                SpS(flag).t_Array(4, 1) = C_Size.Hi
                SpS(flag).t_Array(4, 3) = C_Size.Hi / 2 + C_Size.T2

            End If
            SpS(flag).t_Array(2, 0) = C_Size.T3
            SpS(flag).t_Array(2, 1) = C_Size.Hi
            SpS(flag).t_Array(2, 3) = C_Size.Hi / 2 + C_Size.T2

            SpS(flag).t_Array(3, 0) = C_Size.Bo
            SpS(flag).t_Array(3, 1) = C_Size.T2
            SpS(flag).t_Array(3, 3) = C_Size.T2 / 2
        End If

        ' Four rows are used, or five with the T4 strip, and row flg2 collects the totals.
        If P_Size.Kata = 1 Then
            flg2 = 4
        Else
            flg2 = 5
        End If
        For flg1 = 0 To flg2 - 1 Step 1
            ' Columns 2, 4 and 5 are area, area×distance and area×distance²; column 6 is
            ' side0·side1³/12.
            SpS(flag).t_Array(flg1, 2) = SpS(flag).t_Array(flg1, 0) * SpS(flag).t_Array(flg1, 1)
            SpS(flag).t_Array(flg1, 4) = SpS(flag).t_Array(flg1, 2) * SpS(flag).t_Array(flg1, 3)
            SpS(flag).t_Array(flg1, 5) = SpS(flag).t_Array(flg1, 3) * SpS(flag).t_Array(flg1, 4)
            SpS(flag).t_Array(flg1, 6) = (SpS(flag).t_Array(flg1, 0) * (SpS(flag).t_Array(flg1, 1) ^ 3)) / 12
        Next flg1

        For flg1 = 0 To flg2 - 1 Step 1
            SpS(flag).t_Array(flg2, 2) = SpS(flag).t_Array(flg2, 2) + SpS(flag).t_Array(flg1, 2)
            SpS(flag).t_Array(flg2, 3) = SpS(flag).t_Array(flg2, 3) + SpS(flag).t_Array(flg1, 3)
            SpS(flag).t_Array(flg2, 4) = SpS(flag).t_Array(flg2, 4) + SpS(flag).t_Array(flg1, 4)
            SpS(flag).t_Array(flg2, 5) = SpS(flag).t_Array(flg2, 5) + SpS(flag).t_Array(flg1, 5)
            SpS(flag).t_Array(flg2, 6) = SpS(flag).t_Array(flg2, 6) + SpS(flag).t_Array(flg1, 6)
        Next flg1

        ' The summed column 3 is only a sum of distances, so it is replaced by the centroid
        ' Σ(A·d)/ΣA before Ie is shifted by ΣA·ȳ².
        SpS(flag).t_Array(flg2, 3) = (SpS(flag).t_Array(flg2, 4) / SpS(flag).t_Array(flg2, 2))
        SpS(flag).Ie = (SpS(flag).t_Array(flg2, 5) + SpS(flag).t_Array(flg2, 6)) - (SpS(flag).t_Array(flg2, 2) * ((SpS(flag).t_Array(flg2, 3)) ^ 2))
    End Function
End Module
