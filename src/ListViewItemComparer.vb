''' <summary>
''' Orders ListViewItem objects by the text of one subitem column, fixed at construction, using
''' String.Compare. Each argument must be a ListViewItem that has that column index, or the cast or
''' the SubItems lookup throws.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    Private _column As Integer
    '列番号を指定してインスタンスを初期化
    Public Sub New(ByVal col As Integer)
        _column = col
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) _
            As Integer Implements System.Collections.IComparer.Compare
        Dim result As Integer
        Dim itemx As ListViewItem = CType(x, ListViewItem)
        Dim itemy As ListViewItem = CType(y, ListViewItem)
        '指定された列の値を比較する
        result = String.Compare(itemx.SubItems(_column).Text, _
            itemy.SubItems(_column).Text)

        Return result
    End Function
End Class
