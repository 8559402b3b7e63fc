Imports System.IO

''' <summary>
''' A design entered through the program's own input dialogs, as a user types it, then
''' calculated as 計算実行 does.
''' </summary>
Module Designs
    ''' <summary>
    ''' Lets window messages queued by Show or by a click be handled on this thread before the next
    ''' step touches the form.
    ''' </summary>
    Private Sub Pump()
        For k = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Shows the dialog modeless, lets fill set its boxes, then presses 設定.</summary>
    Private Sub Confirm(ByVal f As Form, ByVal fill As Action, ByVal ok As Button)
        f.Show()
        Pump()
        ' fill runs after the form is shown and pumped, so the values it types replace whatever
        ' the form put in its boxes on showing.
        fill()
        ok.PerformClick()
        Pump()
        ' A dialog that accepts 設定 is no longer visible afterwards. If it still is, the input was
        ' refused, and the failure message names the dialog by its caption.
        Assert.False(f.Visible, f.Text & " did not accept the input")
    End Sub

    ''' <summary>
    ''' Level 1 or 2, liquefaction on or off, one or two cells, the product line of
    ''' KatouBox.ini (KATOU or IB), and the N value of the sand that may liquefy.
    ''' </summary>
    Public Sub EnterDesign(Optional ByVal level As Short = 1, Optional ByVal liquid As Boolean = False,
                           Optional ByVal cells As Short = 1, Optional ByVal line As String = "KATOU",
                           Optional ByVal sandN As Integer = 4)
        ' KatouBox.ini holds only two lines, KatouBox and the product line, while Start and its
        ' INI_LOAD run. The Finally block puts the shipped text back even when Start's assertion
        ' fails, so the next test reads the original file.
        Dim ini As String = Path.Combine(Dir, "KatouBox.ini")
        Dim shipped As String = File.ReadAllText(ini)
        File.WriteAllText(ini, "KatouBox" & vbCrLf & line & vbCrLf)
        Try
            Start()
        Finally
            File.WriteAllText(ini, shipped)
        End Try
        ' For the IB line, the liquefaction options, the liquefaction soil form, Join1Dlg,
        ' Join2Dlg and Joken3Dlg are all skipped, so liquid and sandN have no effect there.
        Dim ib As Boolean = (line = "IB")
        Dim j0 = Forms.joken0DLg
        Confirm(j0, Sub()
                        ' Level 1 checks Opt_lvl(0) and level 2 checks Opt_lvl(1).
                        j0.Opt_lvl(level - 1).Checked = True
                        If ib Then Return
                        ' Opt_eki(0) is chosen when liquid is set and Opt_eki(1) when it is not.
                        ' chkList(0) and Opt_ekitype(0) are checked only with liquid.
                        j0.Opt_eki(If(liquid, 0, 1)).Checked = True
                        j0.chkList(0).Checked = liquid
                        j0.Opt_ekitype(0).Checked = liquid
                    End Sub, j0.cmdOK)
        Dim j1 = Forms.joken1DLg
        Confirm(j1, Sub()
                        j1.TxtEarth(0).Text = "1.5"
                        j1.TxtEarth(3).Text = "0"
                        j1.optW(1).Checked = True
                        j1.TxtEarth(1).Text = "1.0"
                    End Sub, j1.cmdOK)
        ' Any design other than a non-IB liquefaction one gets the plain 土質柱状図: 3 m of sandy silt
        ' over 5 m of gravel.
        If liquid And Not ib Then
            Dim soil = Forms.土質柱状図液状化
            Confirm(soil, Sub()
                              soil.txt層数.Text = "2"
                              ' Layer 0 is 6 m of fine sand with N = sandN, and layer 1 is 4 m of
                              ' gravel with N = 30. CalcTests expects the default 4 to liquefy at
                              ' level 1 and 8 not to.
                              For i = 0 To 1
                                  soil.txt層区分(i).Text = If(i = 0, "細砂", "砂礫")
                                  soil.txt記号(i).Text = "S"
                                  soil.txt層厚(i).Text = If(i = 0, "6.00", "4.00")
                                  soil.txtN値(i).Text = If(i = 0, CStr(sandN), "30")
                                  soil.txtγ1(i).Text = "18.0"
                                  soil.txtγ2(i).Text = "19.0"
                                  soil.txtγ3(i).Text = "9.0"
                                  soil.txt細粒(i).Text = "10"
                                  soil.Txt平均(i).Text = If(i = 0, "0.2", "2.0")
                                  soil.Txt10(i).Text = "0.1"
                              Next
                          End Sub, soil.cmdOK)
        Else
            Dim soil = Forms.土質柱状図
            Confirm(soil, Sub()
                              soil.txt層数.Text = "2"
                              soil.txt層区分(0).Text = "砂質シルト" : soil.txt記号(0).Text = "C"
                              soil.txt層厚(0).Text = "3.00" : soil.txtγ1(0).Text = "18.0" : soil.txtN値(0).Text = "5"
                              soil.txt層区分(1).Text = "砂礫" : soil.txt記号(1).Text = "S"
                              soil.txt層厚(1).Text = "5.00" : soil.txtγ1(1).Text = "20.0" : soil.txtN値(1).Text = "30"
                          End Sub, soil.cmdOK)
        End If
        Dim j2 = Forms.Joken2Dlg
        Confirm(j2, Sub()
                        j2.Opt_ren(cells - 1).Checked = True
                        ' The eleven sizes fill TxtSize(0) to TxtSize(10) in order.
                        Dim sizes = {"2000", "1500", "1500", "2000", "250", "250", "300", "300", "250", "300", "150"}
                        For i = 0 To 10
                            j2.TxtSize(i).Text = sizes(i)
                        Next
                        ' The array holds pairs of box index and text: TxtZai(0) gets 10,
                        ' TxtZai(2) gets 30, and so on up to TxtZai(12), which gets 30. That is
                        ' seven boxes in all; the rest keep what the dialog showed.
                        Dim zai = {0, "10", 2, "30", 4, "60", 19, "50", 20, "100", 5, "15", 12, "30"}
                        For i = 0 To zai.Length - 1 Step 2
                            j2.TxtZai(zai(i)).Text = zai(i + 1)
                        Next
                        ' The bend angles follow from the pull-out allowances on leaving their boxes.
                        j2.TxtZai(5).Focus() : j2.TxtZai(12).Focus() : j2.TxtZai(19).Focus()
                    End Sub, j2.cmdOK)
        If Not ib Then
            Dim p1 = Forms.Join1Dlg
            Confirm(p1, Sub()
                            p1.txtLp.Text = "20"
                            ' SelectedIndex 1 is the second entry of the steel list, whatever that
                            ' entry holds.
                            p1.cboPcSyu.SelectedIndex = 1
                        End Sub, p1.cmdOk)
            Dim p2 = Forms.Join2Dlg
            ' cmdCalc is pressed as the fill step, so the layout it computes is in place before 設定
            ' accepts it.
            Confirm(p2, Sub() p2.cmdCalc.PerformClick(), p2.cmdOK)
        End If
        If liquid And Not ib Then
            Dim j3 = Forms.Joken3Dlg
            ' Only liquefaction designs reach Joken3Dlg, where Txtliquid(0) is set to 20.
            Confirm(j3, Sub() j3.Txtliquid(0).Text = "20", j3.cmdOK)
        End If
        ' The 計算実行 menu is asserted enabled first. A design the program would not let a user
        ' calculate therefore fails here rather than inside Calculate.
        Assert.True(Forms.StartMain.mnuCalc.Enabled)
        Calculate()
    End Sub
End Module
