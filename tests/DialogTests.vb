Imports System.IO

''' <summary>
''' Each test calls Start first, so it begins from fresh defaults files and reset global data, not
''' from what an earlier test left.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub CancelInOpenOrSaveAsLeavesDataAndFileAlone()
        Start()
        ' Both files are deleted first, so a file left by an earlier run cannot make the Exists
        ' check or the Open pass.
        Dim saved = Path.Combine(Dir, "saved.dat"), other = Path.Combine(Dir, "other.dat")
        File.Delete(saved)
        File.Delete(other)
        CloseFile(saved)
        ' 1234 marks the data in memory: a cancelled Open must leave it, and Filename, unchanged.
        P_Size.Hi = 1234
        With Forms.StartMain
            .Filename = saved
            .CMDialog1Open.FileName = saved
            ' Closing cancels the file dialog that the menu item opens. Items 1 and 2 are used as
            ' Open and Save As, as the asserts after each show.
            Closing(AddressOf .mnuFileItem(1).PerformClick)
            Assert.Equal(1234.0, P_Size.Hi)
            Assert.Equal(saved, .Filename)
            .CMDialog1Save.FileName = other
            Closing(AddressOf .mnuFileItem(2).PerformClick)
            Assert.False(File.Exists(other))
        End With
    End Sub

    <Fact>
    Public Sub RecentFileEntryOpensItsFile()
        Start()
        Dim f = Path.Combine(Dir, "recent.dat")
        File.Delete(f)
        P_Size.Hi = 2000
        With Forms.StartMain
            .Filename = f
            ' Item 3 is clicked with Hi at 2000 and Filename set to f. Hi is then set to 1, so
            ' only reopening f through the last File menu entry can bring 2000 back.
            .mnuFileItem(3).PerformClick()
            P_Size.Hi = 1
            .mnuFile.DropDownItems(.mnuFile.DropDownItems.Count - 1).PerformClick()
            Assert.Equal(2000.0, P_Size.Hi)
            Assert.Equal(f, .Filename)
            Assert.EndsWith("    " & f, .Text)
        End With
    End Sub

    <Fact>
    Public Sub AddedSteelRowIsSavedWithItsXValues()
        Start()
        P_Size.Kata = 1 : P_Size.Bi = 2000 : P_Size.Hi = 2400 : P_Size.T1 = 300 : P_Size.T2 = 300 : P_Size.T3 = 300
        Ydata_Cnt = 2
        For i = 0 To 1
            ' These are two existing rows with first values 0.35 and 2.25 (1 × 1.9 + 0.35). Each
            ' has the two X values 0.3 and 2.3.
            PCXY_data(i).D(0) = i * 1.9 + 0.35
            PCXY_data(i).D(1) = 0.3
            PCXY_data(i).D(2) = 2.3
            PCXY_data(i).X_Cnt = 2
        Next
        With Forms.Join2Dlg
            .Show()
            .Txt_xy(0).Text = "1.0" : .Txt_xy(1).Text = "0.5" : .Txt_xy(2).Text = "1.0" : .Txt_xy(3).Text = "1.5"
            .cmdAdd.PerformClick()
            .cmdOK.PerformClick()
        End With
        ' The row entered with 1.0 first is expected at index 1, between 0.35 and 2.25, with its
        ' three X values. The old second row moves to index 2, still with X_Cnt 2.
        Assert.Equal({1.0, 0.5, 1.0, 1.5}, PCXY_data(1).D.Take(4))
        Assert.Equal(3S, PCXY_data(1).X_Cnt)
        Assert.Equal(2S, PCXY_data(2).X_Cnt)
    End Sub

    <Fact>
    Public Sub AddedSoilLeavesTheOtherSoilsHiddenValues()
        Start()
        ' Copied before the add, so after reloading each old soil can be matched by Skbun and its
        ' rt2, D_50 and FC compared.
        Dim before = SoData.Take(SysSo_Cnt).ToArray()
        With Forms.SYSEarth
            .Show()
            .Txt_sou(0).Text = "追加土" : .Txt_sou(1).Text = "16.2"
            .cmdAdd.PerformClick()
            .cmdOK.PerformClick()
        End With
        ' Reloaded, so the check is on what 設定 saved, not on the arrays the dialog edited.
        SysLoadData()
        Assert.Equal(before.Length + 1, SysSo_Cnt)
        For Each s In before
            Dim a = SoData.First(Function(x) x.Skbun = s.Skbun)
            Assert.Equal({s.rt2, s.D_50, s.FC}, {a.rt2, a.D_50, a.FC})
        Next
    End Sub

    <Fact>
    Public Sub SteelDefaultsSetWithoutEditKeepEveryRow()
        Start()
        ' Each row becomes one string and the strings are sorted, so only which rows exist is
        ' compared, not their order.
        Dim rows = Function() SYS_PC_Renamed.Take(SYSPC_Cnt).Select(Function(r) r.PCSYU & r.Biko & "/" & r.Kei & "/" & r.AP & "/" & r.Ep).OrderBy(Function(r) r).ToArray()
        Dim before = rows()
        Forms.Sys1Dlg.Show()
        Forms.Sys1Dlg.cmdOK.PerformClick()
        SysLoadData()
        Assert.Equal(before, rows())
    End Sub

    ''' <summary>ＰＣ鋼材既定値: 追加 with an empty strength box asks for it and adds no row.</summary>
    <Fact>
    Public Sub SteelRowWithEmptyStrengthIsNotAdded()
        Start()
        With Forms.Sys1Dlg
            .Show()
            Dim rows = .ListView1.Items.Count
            .TxtS1(0).Text = "新鋼材" : .TxtS1(1).Text = "N" : .TxtS1(2).Text = ""
            ' Closing cancels the message asking for the strength; the list's item count must not
            ' change.
            Closing(AddressOf .cmdAdd.PerformClick)
            Assert.Equal(rows, .ListView1.Items.Count)
            ' The dialog stays open after the refused add, so it is closed here.
            .Close()
        End With
    End Sub
End Class
