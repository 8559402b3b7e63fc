Imports System.Reflection

Public Class InputTests
    ''' <summary>
    ''' 製品形状: a pull-out allowance typed into its box (index 5 at level 1, 12 at level 2)
    ''' gives the allowable bend angles 2・sin⁻¹(ua / 2B) and 2・sin⁻¹(ua / 2H), which 設定 stores.
    ''' B is the outer width of the cells just ticked, whatever the last 設定 stored.
    ''' </summary>
    <Theory>
    <InlineData(1, 0.33055, 0.66111)>
    <InlineData(2, 0.19757, 0.39514)>
    Public Sub PullOutAllowanceGivesAllowableBendAngles(ByVal cells As Short, ByVal θh1 As Double, ByVal θh2 As Double)
        EnterDesign(2, cells:=cells, line:="IB")
        ' B = 2000 + 2 × 300 or 2000 + 1500 + 300 + 250 + 300, H = 1500 + 250 + 250; ua 15 at
        ' level 1 and 30 at level 2.
        Assert.Equal(θh1 * PAI / 180, Inro.θha_rad(0), 12)
        Assert.Equal(0.42972 * PAI / 180, Inro.θva_rad(0), 12)
        Assert.Equal(θh2 * PAI / 180, Inro.θha_rad(1), 12)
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
        ' 取消 puts back the level the option changed.
        j0.Opt_lvl(1).Checked = True
        j0.cmdCancel.PerformClick()
        Assert.Equal(1S, LevelFlag)
    End Sub

    ''' <summary>
    ''' 土質柱状図 (both forms): the class and symbol picked in row 1's combos stay in row 1 when
    ''' the focus moves on, with one Leave a move as Mono raises them.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SoilClassAndSymbolStayInTheirRow(ByVal liquid As Boolean)
        Start()
        So_cnt = 2
        Dim f As Object = If(liquid, CObj(Forms.土質柱状図液状化), Forms.土質柱状図)
        f.Show()
        f.txt層区分(0).Focus()
        f.cmb_souno.Text = "砂質シルト"
        f.txt層厚(0).Focus()
        f.txt記号(0).Focus()
        f.cmbkigo.SelectedIndex = 1
        f.txt層区分(1).Focus()
        Dim row = {f.txt層区分(0).Visible, f.txt記号(0).Visible, f.txt層区分(0).Text, f.txt記号(0).Text}
        f.Close()
        Assert.Equal({True, True, "砂質シルト", "C"}, row)
    End Sub

    ''' <summary>製品形状: 設定 refused by a level-2 check leaves the three rubber grades as they are.</summary>
    <Fact>
    Public Sub RefusedSettingKeepsTheRubberGrades()
        EnterDesign(2)
        Dim j2 = Forms.Joken2Dlg
        j2.Show()
        j2.TxtZai(3).Text = "0"
        For k = 1 To 2
            Closing(AddressOf j2.cmdOK.PerformClick)
        Next
        Dim grades = j2.cbogomu.Items.Count
        j2.Close()
        Assert.Equal(3, grades)
    End Sub

    ''' <summary>
    ''' 縦締条件: a new tendon span gives 設定 its effective stress, the one Enter in the span box
    ''' gives.
    ''' </summary>
    <Fact>
    Public Sub TendonSpanGivesItsEffectiveStressWithoutEnter()
        EnterDesign()
        Dim first = PC_def.Spe
        Dim stored = New List(Of Double)
        For Each enter In {False, True}
            Dim p1 = Forms.Join1Dlg
            p1.Show()
            p1.txtLp.Text = "40"
            If enter Then GetType(Join1Dlg).GetMethod("txtLp_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p1, {p1.txtLp, New KeyEventArgs(Keys.Enter)})
            p1.cmdOk.PerformClick()
            stored.Add(PC_def.Spe)
        Next
        Assert.True(stored(0) < first)
        Assert.Equal(stored(1), stored(0))
    End Sub

    ''' <summary>
    ''' 鋼材配置: 計算 places the rows from the distance typed, and 取消 leaves the saved rows and
    ''' distance as they were.
    ''' </summary>
    <Fact>
    Public Sub CalculatedRowsAreSavedOnlyBySetting()
        EnterDesign()
        Dim saved = {PCXY_data(0).D(0), PCXY_data(1).D(0), P_Size.C_dist}
        Dim p2 = Forms.Join2Dlg
        p2.Show()
        p2.Txt_xy(11).Text = CStr(P_Size.C_dist + 100)
        p2.cmdCalc.PerformClick()
        Dim shown = CDbl(p2.ListViewXY.Items(0).Text)
        p2.cmdCancel.PerformClick()
        Assert.NotEqual(saved(0), shown)
        Assert.Equal(saved, {PCXY_data(0).D(0), PCXY_data(1).D(0), P_Size.C_dist})
    End Sub

    ''' <summary>
    ''' 製品形状 設定 with nothing changed keeps the result and the bend angles in degrees,
    ''' minutes and seconds. A pasted size with a trailing letter is stored as the number the
    ''' checks read.
    ''' </summary>
    <Fact>
    Public Sub UnchangedSettingKeepsTheResult()
        EnterDesign(2, line:="IB")
        Forms.Joken2Dlg.Show()
        Forms.Joken2Dlg.cmdOK.PerformClick()
        Assert.Equal(1S, Calcflag)
        Assert.Equal({0S, 19S, 50S}, {Inro.θha(0, 0), Inro.θha(1, 0), Inro.θha(2, 0)})
        Assert.Equal({0S, 39S, 40S}, {Inro.θha(0, 1), Inro.θha(1, 1), Inro.θha(2, 1)})
        Dim j2 = Forms.Joken2Dlg
        j2.Show()
        Closing(Sub() j2.TxtSize(4).Text = "300a")
        j2.cmdOK.PerformClick()
        Assert.Equal(300.0, P_Size.T1)
    End Sub
End Class
