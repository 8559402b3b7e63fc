' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6
' compatibility library), which is not available on this machine. Only the members the
' project's forms call: SetIndex, GetIndex, the default Item and the events they handle,
' raised with the member control as sender.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly members As New Dictionary(Of Short, T)

        Public Event Click As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event TextChanged As EventHandler
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return members(Index)
            End Get
        End Property

        ''' <summary>
        ''' Only Click, KeyDown, KeyPress, Enter, Leave, TextChanged and CheckedChanged are
        ''' forwarded here. The VB6 compatibility arrays also expose the control type's other
        ''' events, such as MouseDown. A member here still raises those events, but the array does
        ''' not pass them on.
        ''' </summary>
        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            members(Index) = o
            Dim c As Control = TryCast(o, Control)
            If c IsNot Nothing Then
                AddHandler c.Click, Sub(s, e) RaiseEvent Click(s, e)
                AddHandler c.KeyDown, Sub(s, e) RaiseEvent KeyDown(s, e)
                AddHandler c.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
                AddHandler c.Enter, Sub(s, e) RaiseEvent Enter(s, e)
                AddHandler c.Leave, Sub(s, e) RaiseEvent Leave(s, e)
                AddHandler c.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
            End If
            Dim m As ToolStripItem = TryCast(o, ToolStripItem)
            If m IsNot Nothing Then AddHandler m.Click, Sub(s, e) RaiseEvent Click(s, e)
            Dim r As RadioButton = TryCast(o, RadioButton)
            If r IsNot Nothing Then AddHandler r.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
            Dim k As CheckBox = TryCast(o, CheckBox)
            If k IsNot Nothing Then AddHandler k.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
        End Sub

        ''' <summary>The index of a member, or -1 for an object that is not one.</summary>
        Public Function GetIndex(ByVal o As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In members
                If Object.Equals(pair.Value, o) Then Return pair.Key
            Next
            Return -1
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits BaseControlArray(Of Panel)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
