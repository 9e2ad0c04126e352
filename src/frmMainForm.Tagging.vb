Imports System.IO

' Tagging-tab work that the main form calls: adding files and folders to the tagging list,
' writing a row's edited fields back to its file, and sorting the list by a column.
Partial Public Class frmMainForm

    ''' <summary>
    ''' Sort order of the last column sorted by ListViewColumnSorter; a second click on the same
    ''' column reverses it.
    ''' </summary>
    Private _taggingSortOrder As SortOrder = SortOrder.None

    ''' <summary>
    ''' Add files: the file dialog's choice goes through FileLoader into the tagging list (the same
    ''' worker as OpenFiles).
    ''' </summary>
    Private Sub AddFilesToList()
        OpenFiles()
    End Sub

    ''' <summary>
    ''' Add folder: every MP3 file in the chosen folder and its subfolders is read through
    ''' FileLoader and added to the tagging list. Files that fail to load are listed afterwards in
    ''' frmFileLoadException. The trial cap is applied by FileLoader.Search.
    ''' </summary>
    Private Sub AddFolderToList()
        If _folderBrowserDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim strFolder As String = _folderBrowserDialog.SelectedPath
        If strFolder.Length = 0 OrElse Not Directory.Exists(strFolder) Then Exit Sub

        Try
            SetStatus("Loading " & strFolder & " ...", True)
            ' The loader reports to the form as the other loads do; OnPlaylistLoaded adds its rows,
            ' shows the count or the trial cap text and disposes it.
            SetViewController(New FileLoader(_fileTaggingListView, strFolder, "*.mp3", True, False, False))
            GetViewController().Search()
        Catch ex As Exception
            SetStatus(ex.Message, False)
        End Try

        If AppGlobals._sharedState.GetCount() > 0 Then
            Dim frmErrors As New frmFileLoadException
            frmErrors.ExceptionList = AppGlobals._sharedState.GetExceptions()
            frmErrors.ShowDialog()
            frmErrors.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes the row's tag columns into its file through TagEditor and returns True when the file
    ''' was written. The row's status column then shows the loaded state again, so a later save
    ''' skips the row; on failure it shows the error.
    ''' </summary>
    Private Function TagWriter(ByVal row As ListViewItem) As Boolean
        Dim strPath As String = row.SubItems(_taggingFullFileNameColumn.Index).Text
        Dim editor As New TagEditor(strPath)
        Try
            editor.ReadTags()
            If editor.GetErrorMessage().Length > 0 Then
                row.SubItems(_taggingStatusColumn.Index).Text = editor.GetErrorMessage()
                Return False
            End If

            editor.SetArtist(row.SubItems(_taggingArtistColumn.Index).Text)
            editor.SetAlbumArtist(row.SubItems(_taggingAlbumArtistColumn.Index).Text)
            editor.SetAlbum(row.SubItems(_taggingAlbumColumn.Index).Text)
            editor.SetTitle(row.SubItems(_taggingTitleColumn.Index).Text)
            editor.SetTrack(CUInt(Utilities.ParseNumber(row.SubItems(_taggingTrackNumberColumn.Index).Text)))
            editor.SetYear(CUInt(Utilities.ParseNumber(row.SubItems(_taggingYearColumn.Index).Text)))
            editor.SetDisc(CUInt(Utilities.ParseNumber(row.SubItems(_taggingDiscNumberColumn.Index).Text)))
            editor.SetGenre(row.SubItems(_taggingV2GenreColumn.Index).Text)
            editor.SetId3v1Genre(row.SubItems(_taggingV1GenreColumn.Index).Text)
            editor.SetComment(row.SubItems(_taggingCommentsColumn.Index).Text)
            editor.SetComposer(row.SubItems(_taggingComposersColumn.Index).Text)
            editor.SetGrouping(row.SubItems(_taggingGroupingColumn.Index).Text)
            editor.WriteTags()
            editor.Dispose()
            ' A picture pasted onto the row (ListViewClipboard.SetImageToSelection) waits in its Tag
            ' and is embedded after the text fields.
            If TypeOf row.Tag Is Image Then
                Dim strError As String = MediaHelpers.EmbedAlbumArt(strPath, CType(row.Tag, Image))
                If strError.Length > 0 Then
                    row.SubItems(_taggingStatusColumn.Index).Text = strError
                    Return False
                End If
                row.Tag = Nothing
            End If

            row.SubItems(_taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493758860)
            Application.DoEvents()
            Return True
        Catch ex As Exception
            row.SubItems(_taggingStatusColumn.Index).Text = ex.Message
            Return False
        Finally
            editor.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sorts lv by the text of column intColumn. A click on the column sorted last reverses the
    ''' order when blnToggle is set; otherwise the order is ascending, or descending with
    ''' blnDescending. blnDate compares the column as dates (DateColumnComparer) instead of text.
    ''' </summary>
    Private Sub ListViewColumnSorter(ByVal lv As ListView, ByVal intColumn As Integer, ByVal blnDescending As Boolean, ByVal blnToggle As Boolean, ByVal blnDate As Boolean)
        Dim order As SortOrder = If(blnDescending, SortOrder.Descending, SortOrder.Ascending)
        If blnToggle AndAlso intColumn = _lastTrackIndex AndAlso _taggingSortOrder = SortOrder.Ascending Then
            order = SortOrder.Descending
        End If
        _taggingSortOrder = order

        If blnDate Then
            lv.ListViewItemSorter = New DateColumnComparer(intColumn, order)
        Else
            lv.ListViewItemSorter = New TextColumnComparer(intColumn, order)
        End If
        lv.Sort()
    End Sub

End Class
