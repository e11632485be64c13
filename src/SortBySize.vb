''' <summary>
''' Sorts the file list by the size in sub-item 1, as a number; Descending turns the order round.
''' </summary>
Public Class SortBySize
    Implements IComparer

    Private ReadOnly myOrder As SortOrder

    Public Sub New(ByVal order As SortOrder)
        myOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim myResult As Integer = Long.Parse(CType(x, ListViewItem).SubItems(1).Text).CompareTo(Long.Parse(CType(y, ListViewItem).SubItems(1).Text))
        If myOrder = SortOrder.Descending Then Return -myResult
        Return myResult
    End Function
End Class
