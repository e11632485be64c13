''' <summary>
''' Sorts the file list as SortBySize does, by the date in sub-item 2, written dd.MM.yyyy.
''' </summary>
Public Class SortByDate
    Inherits SortBySize

    Public Sub New(ByVal order As SortOrder)
        MyBase.New(order)
    End Sub

    Protected Overrides Function SortKey(ByVal myLV As ListViewItem) As IComparable
        Return Date.ParseExact(myLV.SubItems(2).Text, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
