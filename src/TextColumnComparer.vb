''' <summary>
''' Orders ListViewItems by one column's text using String.CompareTo, a culture-sensitive
''' comparison, and negates the result for descending order so one comparer serves both directions.
''' Column 0 reads the item's Text, and other columns read SubItems, which must exist on both items.
''' </summary>
Public NotInheritable Class TextColumnComparer
    Implements IComparer

    Private _column As Integer
    Private _sortOrder As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        _column = column
        _sortOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim itemX As ListViewItem = CType(x, ListViewItem)
        Dim itemY As ListViewItem = CType(y, ListViewItem)

        Dim result As Integer
        If _column = 0 Then
            result = itemX.Text.CompareTo(itemY.Text)
        Else
            result = itemX.SubItems(_column).Text.CompareTo(itemY.SubItems(_column).Text)
        End If

        If _sortOrder = SortOrder.Descending Then
            result = -result
        End If
        Return result
    End Function

End Class
