''' <summary>
''' Sorts the file list by the date in sub-item 2, written dd.MM.yyyy; Descending turns the order round.
''' </summary>
Public Class SortByDate
    Implements IComparer

    Private ReadOnly myOrder As SortOrder

    Public Sub New(ByVal order As SortOrder)
        myOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim myResult As Integer = ParseDate(CType(x, ListViewItem)).CompareTo(ParseDate(CType(y, ListViewItem)))
        If myOrder = SortOrder.Descending Then Return -myResult
        Return myResult
    End Function

    Private Function ParseDate(ByVal myLV As ListViewItem) As Date
        Return Date.ParseExact(myLV.SubItems(2).Text, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
