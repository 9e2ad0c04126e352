''' <summary>
''' Sorts ListView rows by parsing one column's text as a date.
''' </summary>
Public NotInheritable Class ListViewDateComparer : Implements IComparer
#Region "Private Fields"

    Private m_colNumber As Integer
    Private m_SortOrder As SortDirection

#End Region


#Region "Enumerations"
    Public Enum SortDirection
        Ascending
        Descending
    End Enum

#End Region

#Region "Constructor"

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortDirection)
        m_colNumber = column_number
        m_SortOrder = sort_order
    End Sub

#End Region

#Region "Sorters"

    ' Compare the items in the appropriate column
    ' for objX and objY.
    Public Function Compare(ByVal objX As Object, ByVal objY As Object) As Integer _
        Implements System.Collections.IComparer.Compare
        '-----------BY DATE-----------------
        ' Get the column values.
        Dim item_x As ListViewItem = CType(objX, ListViewItem)
        Dim item_y As ListViewItem = CType(objY, ListViewItem)

        Dim sngXValue As Integer

        ' Column 0 reads the item Text, which is the first subitem's text. CDate parses with the
        ' current culture; text that is not a date throws InvalidCastException.
        If m_colNumber = 0 Then
            ' Sorting by date i.e first column 

            ' Compare the item values.

            sngXValue = System.DateTime.Compare(CDate(item_x.Text), CDate(item_y.Text))

        Else
            'sorting by other columns

            ' Compare the item values.

            sngXValue = System.DateTime.Compare(CDate(item_x.SubItems(m_colNumber).Text), CDate(item_y.SubItems(m_colNumber).Text))

        End If

        ' Return the result with the appropriate sign.

        If m_SortOrder = SortDirection.Descending Then sngXValue = -sngXValue

        ' Descending only flips the sign; equal dates still return 0.
        Return sngXValue

    End Function

#End Region

End Class
