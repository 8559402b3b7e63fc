Public Class InputTests
    ''' <summary>
    ''' 製品形状: a pull-out allowance typed into its box (index 5 at level 1, 12 at level 2)
    ''' gives the allowable bend angles 2・sin⁻¹(ua / 2B) and 2・sin⁻¹(ua / 2H), which 設定 stores.
    ''' </summary>
    <Fact>
    Public Sub PullOutAllowanceGivesAllowableBendAngles()
        EnterDesign(2, line:="IB")
        ' B = 2000 + 2 × 300, H = 1500 + 250 + 250; ua 15 at level 1 and 30 at level 2.
        Assert.Equal(0.33055 * PAI / 180, Inro.θha_rad(0), 12)
        Assert.Equal(0.42972 * PAI / 180, Inro.θva_rad(0), 12)
        Assert.Equal(0.66111 * PAI / 180, Inro.θha_rad(1), 12)
        Assert.Equal(0.85944 * PAI / 180, Inro.θva_rad(1), 12)
    End Sub

    ''' <summary>設定 stores each angle as whole degrees, minutes and seconds.</summary>
    <Fact>
    Public Sub BendAnglesAreStoredInDegreesMinutesAndSeconds()
        EnterDesign(2, line:="IB")
        ' 0.33055° is 0°19′49.98″: 19 whole minutes, the seconds rounded to 50.
        Assert.Equal({0S, 19S, 50S}, {Inro.θha(0, 0), Inro.θha(1, 0), Inro.θha(2, 0)})
        Assert.Equal({0S, 25S, 47S}, {Inro.θva(0, 0), Inro.θva(1, 0), Inro.θva(2, 0)})
        ' 0.66111° is 0°39′39.996″.
        Assert.Equal({0S, 39S, 40S}, {Inro.θha(0, 1), Inro.θha(1, 1), Inro.θha(2, 1)})
    End Sub

    ''' <summary>Option buttons of a control array reach their dialog's CheckedChanged handler.</summary>
    <Fact>
    Public Sub LevelTwoOptionShowsTheLevelTwoFields()
        Start()
        Dim j0 = Forms.joken0DLg
        j0.Show()
        j0.Opt_eki(0).Checked = True
        j0.Opt_lvl(1).Checked = True
        Assert.True(j0.frmLVL2.Visible)
        Assert.Equal(2S, LevelFlag)
        j0.Opt_lvl(0).Checked = True
        Assert.False(j0.frmLVL2.Visible)
        j0.Close()
    End Sub
End Class
