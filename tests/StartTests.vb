Imports System.IO

Public Class StartTests
    <Fact>
    Public Sub LockRefuses()
        ' The hardware lock is expected to refuse here, giving -1.
        Assert.Equal(-1, Hasp_Check())
    End Sub

    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndTheNextReadsThem()
        Start()
        Assert.Equal("KATOU", kata_hantei)
        Assert.True(File.Exists(Path.Combine(Dir, "jtsn_sysPC.fil")))
        ' These values are zeroed first, so after SysLoadData they can only be 3, 60 and 0.004 if
        ' they were read from the file the first start wrote.
        SysGomu_cnt = 0
        SysZai_Renamed(2).Ua = 0
        PC_def.λ(1) = 0
        SysLoadData()
        Assert.Equal(3, SysGomu_cnt)
        Assert.Equal(60.0, SysZai_Renamed(2).Ua)
        Assert.Equal(0.004, PC_def.λ(1))
        Assert.True(Forms.StartMain.mnuJoken.Enabled)
        Assert.False(Forms.StartMain.mnuCalc.Enabled)
    End Sub
End Class
