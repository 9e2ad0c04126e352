''' <summary>
''' Sorts ListViewItems by converting one column's text to dates with CDate and comparing them, so
''' the order is chronological rather than alphabetical. Blank cells are ordered by comparing the
''' two blank flags, where False comes before True. Descending order negates the result, so blanks
''' then come first.
''' </summary>
Public NotInheritable Class DateColumnComparer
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

        ' The column must exist on both items. Blank rows are equal to each other and sort after
        ' dated rows in ascending order.
        Dim blankX As Boolean = itemX.SubItems(_column).Text = String.Empty
        Dim blankY As Boolean = itemY.SubItems(_column).Text = String.Empty

        Dim result As Integer
        If blankX Or blankY Then
            result = blankX.CompareTo(blankY)
        ElseIf _column = 0 Then
            ' Column 0 uses the item's own Text. A non-blank cell that CDate cannot convert makes
            ' Compare throw.
            result = DateTime.Compare(CDate(itemX.Text), CDate(itemY.Text))
        Else
            result = DateTime.Compare(CDate(itemX.SubItems(_column).Text), CDate(itemY.SubItems(_column).Text))
        End If

        If _sortOrder = SortOrder.Descending Then
            result = -result
        End If
        Return result
    End Function

End Class
