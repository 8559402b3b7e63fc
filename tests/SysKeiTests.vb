Imports System.IO

Public Class SysKeiTests
    <Fact>
    Public Sub RoundBarAddedInSysKeiIsSavedReadBackAndOfferedInJoin1Dlg()
        ' With no system file, Start writes the defaults afresh, so Sys_Kei opens with exactly the
        ' default rows.
        File.Delete(Path.Combine(Dir, "jtsn_sysPC.fil"))
        Start()
        Dim listed As Integer
        ' Runs when CmdKei shows Sys_Kei: it counts the rows already listed, then adds a 14.5 bar
        ' and confirms.
        AddHandler Forms.Sys_Kei.Shown, Sub()
                                            listed = Forms.Sys_Kei.ListView1.Items.Count
                                            Forms.Sys_Kei.TxtKei(0).Text = "14.5"
                                            Forms.Sys_Kei.TxtKei(1).Text = "165.13"
                                            Forms.Sys_Kei.cmdAdd.PerformClick()
                                            Forms.Sys_Kei.cmdOK.PerformClick()
                                        End Sub
        Forms.Sys1Dlg.Show()
        ' A click on a 丸棒 row is what enables 丸棒径設定.
        Forms.Sys1Dlg.ListView1.FindItemWithText("丸棒").Selected = True
        ' Setting Selected raises no click, so OnClick is invoked directly.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.Sys1Dlg.ListView1, {EventArgs.Empty})
        Forms.Sys1Dlg.CmdKei.PerformClick()
        Forms.Sys1Dlg.cmdOK.PerformClick()
        Assert.Equal(10, listed)

        ' The next start reads the defaults back.
        SysKei_Cnt = 0
        ' The bar count is zeroed before this reload, so 14.5 in cboKei can only come from the
        ' saved file.
        SysLoadData()
        Forms.Join1Dlg.Show()
        Forms.Join1Dlg.cboPcSyu.SelectedIndex = Forms.Join1Dlg.cboPcSyu.FindString("丸棒")
        Assert.True(Forms.Join1Dlg.cboKei.Items.Contains("14.5"))
        Forms.Join1Dlg.Close()
        ' Deleted again so later tests start from the defaults.
        File.Delete(Path.Combine(Dir, "jtsn_sysPC.fil"))
    End Sub
End Class
