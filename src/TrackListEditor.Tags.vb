' RemoveAllTags, which works on the files directly like ClearFirstTagField.
Partial Public NotInheritable Class TrackListEditor

    ''' <summary>
    ''' Removes every tag from each selected file through TagEditor and empties the row's tag
    ''' columns, so the row shows what the file now holds. The list is not flagged modified.
    ''' </summary>
    Public Sub RemoveAllTags()
        Dim frm As frmMainForm = AppGlobals.MainForm
        For Each item As ListViewItem In lstSelFiles
            If frm.IsRowHeader(item) Then Continue For
            Dim strAudioFileName As String = item.SubItems(frm._taggingFullFileNameColumn.Index).Text
            Dim flAudioFile As New TagEditor(strAudioFileName)
            Try
                flAudioFile.RemoveAllTags()
                For Each col As ColumnHeader In New ColumnHeader() {frm._taggingArtistColumn, frm._taggingAlbumArtistColumn,
                        frm._taggingAlbumColumn, frm._taggingTitleColumn, frm._taggingTrackNumberColumn, frm._taggingYearColumn,
                        frm._taggingDiscNumberColumn, frm._taggingV1GenreColumn, frm._taggingV2GenreColumn, frm._taggingGroupingColumn,
                        frm._taggingComposersColumn, frm._taggingCommentsColumn, frm._taggingHasArtworkColumn, frm._taggingHasLyricsColumn,
                        frm._taggingId3TagVersionColumn}
                    If col IsNot Nothing AndAlso col.Index >= 0 Then item.SubItems(col.Index).Text = String.Empty
                Next
                item.SubItems(frm._taggingStatusColumn.Index).Text = "Tags removed"
            Catch ex As Exception
                item.SubItems(frm._taggingStatusColumn.Index).Text = ex.Message
            Finally
                flAudioFile.Dispose()
                flAudioFile = Nothing
            End Try
        Next
    End Sub

End Class
