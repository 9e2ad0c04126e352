' What the tagging list (_fileTaggingListView) is asked by FileLoader, FileScanner2, TrackListEditor and the main
' form: the count of file rows loaded (the trial cap reads it) and whether edits wait to be saved.
Partial Public NotInheritable Class ReorderableListView

    Private _hasSavedBatch As Boolean = False

    ''' <summary>
    ''' File rows added by the loaders; folder marker rows are not counted. The count is the
    ''' class's anchorIndex, which the clear-list paths reset with SetAnchorIndex(0).
    ''' </summary>
    Public Property FileCount() As Integer
        Get
            Return anchorIndex
        End Get
        Set(ByVal value As Integer)
            anchorIndex = value
        End Set
    End Property

    Public Function GetItemCount() As Integer
        Return anchorIndex
    End Function

    Public Sub SetItemCount(ByVal value As Integer)
        anchorIndex = value
    End Sub

    Public Function baw() As Integer
        Return anchorIndex
    End Function

    Public Sub bax(ByVal value As Integer)
        anchorIndex = value
    End Sub

    Public Sub UpdateItemsMenu(ByVal value As Integer)
        anchorIndex = value
    End Sub

    ''' <summary>
    ''' True while rows hold edits not yet written to their files.
    ''' </summary>
    Public Function HasSavedBatch() As Boolean
        Return _hasSavedBatch
    End Function

    Public Sub UpdateSavedBatch(ByVal value As Boolean)
        _hasSavedBatch = value
    End Sub

    Public Sub SetModified(ByVal value As Boolean)
        _hasSavedBatch = value
    End Sub

End Class
