' The names the main form calls the tagging undo history by (GetPlayerControl() is _taggingUndoManager),
' each passed to the history's own member, and the purge of the selection the edits work on.
Partial Public NotInheritable Class ListViewHistory

    ''' <summary>
    ''' Records the selected rows before an edit, so UndoLastChange can restore them.
    ''' </summary>
    Public Sub RecordUndoValues(ByVal Items As ListView.SelectedListViewItemCollection)
        RecordSelection(Items)
    End Sub

    Public Sub LoadSelection(ByVal Items As ListView.SelectedListViewItemCollection)
        RecordSelection(Items)
    End Sub

    Public Sub ClearUndoValues()
        Reset()
    End Sub

    ''' <summary>
    ''' The number of edits kept for undo; RecordSelection drops the oldest one beyond it.
    ''' </summary>
    Public Sub SetMaxUndoLevels(ByVal levels As Integer)
        SetPendingCount(levels)
    End Sub

    ''' <summary>
    ''' Deselects header rows and rows whose file (column 2) no longer exists, so the edit that
    ''' follows works only on existing files.
    ''' </summary>
    Public Sub PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(ByVal Items As ListView.SelectedListViewItemCollection)
        For Each item As ListViewItem In Items.Cast(Of ListViewItem)().ToList()
            If AppGlobals.MainForm.IsRowHeader(item) OrElse Not IO.File.Exists(item.SubItems(2).Text) Then
                item.Selected = False
            End If
        Next
    End Sub

End Class
