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
        Dim myResult As Integer = SortKey(CType(x, ListViewItem)).CompareTo(SortKey(CType(y, ListViewItem)))
        If myOrder = SortOrder.Descending Then Return -myResult
        Return myResult
    End Function

    Protected Overridable Function SortKey(ByVal myLV As ListViewItem) As IComparable
        Return Long.Parse(myLV.SubItems(1).Text)
    End Function
End Class
