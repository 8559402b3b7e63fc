Public Class CalcTests
    ''' <summary>計算実行 for the IB line: pull-out amounts and bend angles, index 1 only at level 2.</summary>
    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub IBCalculationGivesPullOutAndBendAngles(ByVal level As Short)
        EnterDesign(level, line:="IB")
        For i = 0 To 1
            Dim k As Double = If(i < level, 1, 0)
            Dim εh As Double = PAI / T_data.L_dash * T_data.Uh(i)
            Dim εv As Double = PAI / T_data.L_dash * T_data.Uv(i)
            Assert.Equal(k * εh, Inro.εgdh(i), 12)
            Assert.Equal(k * εv, Inro.εgdv(i), 12)
            Assert.Equal(k * εh * C_Size.L * 1000, Inro.δh(i), 9)
            Assert.Equal(k * εv * C_Size.L * 1000, Inro.δv(i), 9)
            Assert.Equal(k * (2 * PAI / S_data.Ts) ^ 2 * T_data.Uh(i) / S_data.Vds ^ 2 * C_Size.L, Inro.θh_rad(i), 12)
            Assert.Equal(k * (2 * PAI / S_data.Ts) ^ 2 * T_data.Uv(i) / S_data.Vds ^ 2 * C_Size.L, Inro.θv_rad(i), 12)
        Next
        Assert.True(Inro.δh(level - 1) > 0)
        Assert.Equal(15.0, Inro.δa(0))
    End Sub

    ''' <summary>
    ''' Level 2 with liquefaction: the level-1 pull-out check follows level 1's liquefied depth,
    ''' not level 2's.
    ''' </summary>
    <Fact>
    Public Sub LevelOnePullOutCheckFollowsLevelOneLiquefaction()
        EnterDesign(2, True, sandN:=8)
        Assert.Equal(0.0, Jisin_Renamed(0).liquid_h)
        Assert.True(Jisin_Renamed(1).δsmaxa(0) > 0)
        Assert.Equal(0.0, Jisin_Renamed(0).δsmaxa(0))

        EnterDesign(2, True, sandN:=4)
        Assert.True(Jisin_Renamed(0).liquid_h > 0)
        Assert.True(Jisin_Renamed(0).δsmaxa(0) > 0)
        Assert.True(Jisin_Renamed(0).δsmax(0) > 0)
    End Sub

    ''' <summary>
    ''' 計算実行 again after 土質柱状図 lowers, then raises, the gravel's N value: with both layers
    ''' liquefied the settlement grows, and once the gravel holds again it is that of the start.
    ''' Then the sand raised to 8 no longer liquefies at level 1, whose settlement, allowance and
    ''' verdict become those of a fresh start.
    ''' </summary>
    <Fact>
    Public Sub RecalculationAfterRaisedNValueDropsTheLayerNoLongerLiquefied()
        EnterDesign(2, True, sandN:=4)
        Dim fresh = Jisin_Renamed(1).δsmax(0)
        Dim recalculate = Sub(layer As Integer, n As String)
                              Dim soil = Forms.土質柱状図液状化
                              soil.Show()
                              soil.txtN値(layer).Text = n
                              soil.cmdOK.PerformClick()
                              Calculate()
                          End Sub
        recalculate(1, "4")
        Assert.True(Jisin_Renamed(1).δsmax(0) > fresh)
        recalculate(1, "30")
        Assert.Equal(fresh, Jisin_Renamed(1).δsmax(0))
        Assert.True(Jisin_Renamed(0).δsmax(0) > 0)
        recalculate(0, "8")
        Assert.Equal({0.0, 0.0, 0.0, 0.0}, {Jisin_Renamed(0).δsmax(0), Jisin_Renamed(0).δsmaxa(0), Jisin_Renamed(0).smax_Out(0), C_data(0).DE(0)})
    End Sub

    ''' <summary>
    ''' 液状化後の沈下 case 2 (Blen) sums 5% of every layer with 0 < FL ≤ 1, the top layer too.
    ''' </summary>
    <Fact>
    Public Sub CaseTwoSettlementCountsTheTopLayer()
        EnterDesign(1, True)
        Dim j0 = Forms.joken0DLg
        j0.Show()
        j0.chkList(1).Checked = True
        j0.cmdOK.PerformClick()
        Dim j3 = Forms.Joken3Dlg
        j3.Show()
        j3.Txtliquid(1).Text = "20"
        j3.cmdOK.PerformClick()
        Calculate()
        ' The 6 m sand on top liquefies; the gravel below is not assessed.
        Assert.Equal(6.0 * 0.05, Jisin_Renamed(0).δsmax(1), 12)
    End Sub

    ''' <summary>
    ''' 計算実行 again: the joint rotation per unit load divides the opening by the lever arm of the
    ''' weaker face chosen in this run, here the top one, whose arm differs from the side's once a
    ''' tendon row is added off centre.
    ''' </summary>
    <Fact>
    Public Sub RecalculatedRotationUsesTheWeakerFacesLeverArm()
        EnterDesign()
        Dim p2 = Forms.Join2Dlg
        p2.Show()
        p2.Txt_xy(0).Text = "1.000" : p2.Txt_xy(1).Text = "2.500"
        p2.cmdAdd.PerformClick()
        p2.cmdOK.PerformClick()
        Calculate()
        Calculate()
        Assert.Equal(0S, SpS(0).flag)
        Assert.Equal(SpS(0).Derta_d / (SpS(0).D(SpS(0).Pc_Cnt - 1) - SpS(0).Kai), SpS(0).Seita, 15)
    End Sub
End Class
