Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's state is global, so the tests run one at a time. Each begins where
''' StartMain_Load goes on after its hardware-lock check, which always refuses here.
''' </summary>
Module Behind
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>The program's default form instances.</summary>
    Public ReadOnly Property Forms As 可とう拡販用.My.MyProject.MyForms
        Get
            Return 可とう拡販用.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The steps of StartMain_Load after Hasp_Check, as on a first start: the defaults files
    ''' are written anew.
    ''' </summary>
    Public Sub Start()
        File.Delete(Path.Combine(Dir, "jtsn_sys.fil"))
        File.Delete(Path.Combine(Dir, "jtsn_sysPC.fil"))
        Ekijo = 1
        SysLoadData()
        BeginPage = 0
        EndPage = 36
        LastPage = EndPage
        Numcopies = 1
        InputDatainit()
        For i = 0 To 4
            Jflag(i) = 0
        Next
        PCFlag(0) = 0
        PCFlag(1) = 0
        Calcflag = 0
        Assert.Equal(0, INI_LOAD())
        If kata_hantei = "IB" Then P_Size.Kozo = 2
        SelectMenu()
    End Sub

    ''' <summary>Runs act while a timer cancels each window it opens, as a user would.</summary>
    Public Sub Closing(ByVal act As Action)
        Dim before = System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For i = System.Windows.Forms.Application.OpenForms.Count - 1 To 0 Step -1
                                   If Not before.Contains(System.Windows.Forms.Application.OpenForms(i)) Then System.Windows.Forms.Application.OpenForms(i).DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub
End Module
