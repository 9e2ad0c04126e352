' Copies album data between the form's two list views and the lookup panel.
' UpdateSelectedItemDetails writes a SelectionState's album into the selected rows of
' GetPlayListView or GetTagListView, picked by AlbumLookupPanel.DisplayMode. AddSelectedTracks
' copies selected play-list rows into the tag list and reads cover and lyrics from each file.
' ReadSelectedTags searches a cover for each selected play-list row by artist and album. Three of
' these methods store a cover image in a row's Tag and set its artwork column.
' SaveAlbumLookupSettings stores the panel's layout in My.Settings.
Partial Public Class frmMainForm
  Inherits Form

  ' -----------------------------------------------------------------------------
#Region " UpdateSelectedItemDetails proc "

  ''' <summary>
  ''' Runs only when the album has info or a track is chosen. SelectedTrack is 1-based, so 0 means
  ''' no single track: then the album fields go to every selected row, and with MatchTracks the
  ''' album's tracks are handed out to the rows in selection order.
  ''' </summary>
  Private Sub UpdateSelectedItemDetails(ByVal row As SelectionState)
    ' Any display mode but the one compared here targets the play list. The Else branch repeats
    ' the same logic for the tag list with its own columns, and also checks each updated row.
    If AlbumLookupPanel.DisplayMode <> StringDecryptor.DecryptString(493811468) Then
      ' Counts up once per selected row that takes a track in MatchTracks mode, so the first
      ' selected row gets Tracks(0), the second Tracks(1), and so on.
      Dim intImageRowIndex As Integer = 0
      ' With Or both operands are evaluated, so row must not be Nothing here.
      If row.HasAlbumInfo Or row.SelectedTrack > 0 Then

        ' ------- UPDATE THE LIST VIEW ROWS -------------------------------
        If row.MatchTracks Then

          ' Validate the number of entries
          Dim intSelectedItemsCount As Integer = GetPlayListView.SelectedItems.Count
          ' Checked before any row changes, so too many selected rows change nothing. For example,
          ' 3 selected rows against a 2-track album show the message and return; otherwise
          ' intImageRowIndex can never pass Tracks.Count - 1.
          If intSelectedItemsCount > row.Album.Tracks.Count Then
            ' Fixed message text; MsgBox blocks until it is closed.
            MsgBox(StringDecryptor.DecryptString(493811492))
            Return
          End If
        End If

        ' Hands the selected rows to the player control before their cells are rewritten; only the
        ' play-list branch does this.
        GetPlayerControl.RecordSelection(GetPlayListView.SelectedItems)
        ' Every selected row is overwritten, including rows that already held values.
        For Each lsiTrackToUpdate As ListViewItem In GetPlayListView.SelectedItems

          ' One chosen track goes to every selected row. For example, SelectedTrack = 2 reads
          ' Tracks(1) for each of them.
          If row.SelectedTrack > 0 Then
            ' This title and number are written only in the single-track case; the Else branch
            ' leaves them alone unless MatchTracks hands out tracks.
            lsiTrackToUpdate.SubItems(GetTaggingTitleColumn.Index).Text = row.Album.Tracks(row.SelectedTrack - 1).Title
            lsiTrackToUpdate.SubItems(GetTaggingTrackNumberColumn.Index).Text = row.Album.Tracks(row.SelectedTrack - 1).Credit
            lsiTrackToUpdate.SubItems(GetTaggingArtistColumn.Index).Text = row.Album.ArtistName
            lsiTrackToUpdate.SubItems(GetTaggingComposersColumn.Index).Text = row.Album.AlbumTitle
            lsiTrackToUpdate.SubItems(GetTaggingAlbumColumn.Index).Text = row.Album.ReleaseDate
            ' Keeps the first four characters, e.g. a release date "1999-05-01" in Description gives
            ' "1999"; a shorter or Nothing description yields the whole or an empty string.
            lsiTrackToUpdate.SubItems(GetTaggingYearColumn.Index).Text = Strings.Left(row.Album.Description, 4)
            ' The same album value fills both genre columns.
            lsiTrackToUpdate.SubItems(GetTaggingV1GenreColumn.Index).Text = row.Album.Copyright
            lsiTrackToUpdate.SubItems(GetTaggingV2GenreColumn.Index).Text = row.Album.Copyright
          Else
            ' No single track is chosen, so only the album-wide fields are written here.
            lsiTrackToUpdate.SubItems(GetTaggingArtistColumn.Index).Text = row.Album.ArtistName
            lsiTrackToUpdate.SubItems(GetTaggingComposersColumn.Index).Text = row.Album.AlbumTitle
            lsiTrackToUpdate.SubItems(GetTaggingAlbumColumn.Index).Text = row.Album.ReleaseDate
            lsiTrackToUpdate.SubItems(GetTaggingYearColumn.Index).Text = Strings.Left(row.Album.Description, 4)
            lsiTrackToUpdate.SubItems(GetTaggingV1GenreColumn.Index).Text = row.Album.Copyright
            lsiTrackToUpdate.SubItems(GetTaggingV2GenreColumn.Index).Text = row.Album.Copyright

            ' Needs the count check above, which keeps intImageRowIndex within the album's tracks.
            If row.MatchTracks Then
              ' Place the song information to the subitem row for the cell
              lsiTrackToUpdate.SubItems(GetTaggingTitleColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Title
              lsiTrackToUpdate.SubItems(GetTaggingTrackNumberColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Credit
              ' This cell is overwritten by the joined genre list a few lines below.
              lsiTrackToUpdate.SubItems(GetTaggingComposersColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Genres(0)

              ' Builds one string with each genre followed by the fixed separator from the call
              ' below.
              Dim strGenre As String = String.Empty
              For Each strSubGenre As String In row.Album.Tracks(intImageRowIndex).Genres
                strGenre = strGenre & strSubGenre & StringDecryptor.DecryptString(493760240)
              Next
              ' Drops the last three characters of the joined text, which trails the final genre.
              strGenre = Strings.Left(strGenre, Len(strGenre) - 3)
              lsiTrackToUpdate.SubItems(GetTaggingComposersColumn.Index).Text = strGenre

              ' Advances only for rows handled in this branch, so the next selected row gets the
              ' next track.
              intImageRowIndex += 1
            End If
          End If

          ' Update the status icon after the full row refresh
          If Not (row.Album.CoverImage Is Nothing) Then
            ' Sets one fixed value if the artwork cell was empty and a different one if it already
            ' held something, so the cell shows whether a cover existed before.
            lsiTrackToUpdate.SubItems(GetTaggingHasArtworkColumn.Index).Text = If(lsiTrackToUpdate.SubItems(GetTaggingHasArtworkColumn.Index).Text = String.Empty, StringDecryptor.DecryptString(493764129), StringDecryptor.DecryptString(493762370))
            ' The row's Tag holds the cover image itself, and the other methods of this form read
            ' and write it there too.
            lsiTrackToUpdate.Tag = row.Album.CoverImage
          End If
          ' Update the processed status
          lsiTrackToUpdate.SubItems(GetTaggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
          ' Marks the list as modified once per updated row.
          AppGlobals.MainForm.GetPlayListView.SetModified(True)
        Next

        ' Update the picturebox with the album cover
        GetLogoPictureBox.Image = row.Album.CoverImage
        ' The picture box shows the album cover even when it is Nothing, which clears it.
        GetPlayListView.Focus()
      End If
    Else
      ' Tag-list counterpart of the branch above. It uses the AutoLookup columns, has one genre
      ' column, and does not call RecordSelection.
      Dim intImageRowIndex As Integer = 0
      If row.HasAlbumInfo Or row.SelectedTrack > 0 Then

        ' ------- UPDATE THE LIST VIEW ROWS -------------------------------
        If row.MatchTracks Then

          ' Validate the number of entries
          Dim intSelectedItemsCount As Integer = GetTagListView.SelectedItems.Count
          ' Same guard as in the play-list branch, here against the tag list's selection.
          If intSelectedItemsCount > row.Album.Tracks.Count Then
            MsgBox(StringDecryptor.DecryptString(493811492))
            Return
          End If
        End If

        ' Each selected row is rewritten, given the cover, marked with a status and checked.
        For Each lsiTrackToUpdate As ListViewItem In GetTagListView.SelectedItems

          ' Single chosen track, 1-based: SelectedTrack = 1 reads Tracks(0).
          If row.SelectedTrack > 0 Then
            lsiTrackToUpdate.SubItems(GetAutoLookupTrackTitleColumn.Index).Text = row.Album.Tracks(row.SelectedTrack - 1).Title
            lsiTrackToUpdate.SubItems(GetAutoLookupTrackNumberColumn.Index).Text = row.Album.Tracks(row.SelectedTrack - 1).Credit
            lsiTrackToUpdate.SubItems(GetAutoLookupArtistColumn.Index).Text = row.Album.ArtistName
            lsiTrackToUpdate.SubItems(GetAutoLookupComposersColumn.Index).Text = row.Album.AlbumTitle
            lsiTrackToUpdate.SubItems(GetAutoLookupAlbumColumn.Index).Text = row.Album.ReleaseDate
            lsiTrackToUpdate.SubItems(GetAutoLookupYearColumn.Index).Text = Strings.Left(row.Album.Description, 4)
            lsiTrackToUpdate.SubItems(GetAutoLookupGenreColumn.Index).Text = row.Album.Copyright
          Else
            lsiTrackToUpdate.SubItems(GetAutoLookupArtistColumn.Index).Text = row.Album.ArtistName
            lsiTrackToUpdate.SubItems(GetAutoLookupComposersColumn.Index).Text = row.Album.AlbumTitle
            lsiTrackToUpdate.SubItems(GetAutoLookupAlbumColumn.Index).Text = row.Album.ReleaseDate
            lsiTrackToUpdate.SubItems(GetAutoLookupYearColumn.Index).Text = Strings.Left(row.Album.Description, 4)
            lsiTrackToUpdate.SubItems(GetAutoLookupGenreColumn.Index).Text = row.Album.Copyright

            ' Track-by-track matching; it uses intImageRowIndex like the play-list branch.
            If row.MatchTracks Then
              ' Place the song information to the subitem row for the cell
              lsiTrackToUpdate.SubItems(GetAutoLookupTrackTitleColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Title
              lsiTrackToUpdate.SubItems(GetAutoLookupTrackNumberColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Credit
              lsiTrackToUpdate.SubItems(GetAutoLookupComposersColumn.Index).Text = row.Album.Tracks(intImageRowIndex).Genres(0)

              Dim strGenre As String = String.Empty
              For Each strSubGenre As String In row.Album.Tracks(intImageRowIndex).Genres
                strGenre = strGenre & strSubGenre & StringDecryptor.DecryptString(493760240)
              Next
              ' As above, trims the last three characters of the joined genre text.
              strGenre = Strings.Left(strGenre, Len(strGenre) - 3)
              lsiTrackToUpdate.SubItems(GetAutoLookupComposersColumn.Index).Text = strGenre
              intImageRowIndex += 1

            End If
          End If


          ' Update the thumbnail image icon after the full row refresh
          If Not (row.Album.CoverImage Is Nothing) Then
            ' The artwork cell toggles between the same two fixed values as in the play-list
            ' branch.
            lsiTrackToUpdate.SubItems(GetAutoLookupHasArtworkColumn.Index).Text = If(lsiTrackToUpdate.SubItems(GetAutoLookupHasArtworkColumn.Index).Text = String.Empty, StringDecryptor.DecryptString(493764129), StringDecryptor.DecryptString(493762370))
            lsiTrackToUpdate.Tag = row.Album.CoverImage
          End If

          ' Update the processed status for this run
          lsiTrackToUpdate.SubItems(GetAutoLookupStatusColumn.Index).Text = StringDecryptor.DecryptString(493810820)

          ' Check the row
          _isFiltered = True
          ' _isFiltered is true only around this assignment, so it stays true while any ItemCheck
          ' or ItemChecked handler raised by setting Checked runs.
          lsiTrackToUpdate.Checked = True
          _isFiltered = False
          ' After any row is updated, the buttons shown below are made visible.
          GetTagListView.SetModified(True)
          GetSecondButton.Visible = True
          GetUncheckAllButton.Visible = True
        Next

        ' Shows the album cover, or clears the picture box if the cover is Nothing.
        GetFirstPictureBox.Image = row.Album.CoverImage
        GetTagListView.Focus()
      End If
    End If

  End Sub
#End Region 'End region ***** UpdateSelectedItemDetails *****
  ' -----------------------------------------------------------------------------
#Region " SaveAlbumLookupSettings "

  ''' <summary>
  ''' Stores the lookup panel's layout in My.Settings and then calls SaveWindowLayout.
  ''' </summary>
  Private Sub SaveAlbumLookupSettings()
    ' Location and size are stored only in the Normal state, so minimized or maximized bounds
    ' never replace the last normal ones.
    If AlbumLookupPanel.WindowState = FormWindowState.Normal Then
      My.Settings.AlbumLookupFormLocation = AlbumLookupPanel.Location
      My.Settings.AlbumLookupFormSize = AlbumLookupPanel.Size
    End If
    ' The window state is always stored, so a maximized panel can reopen maximized over its saved
    ' normal bounds.
    My.Settings.AlbumLookupWindowState = AlbumLookupPanel.WindowState
    My.Settings.AlbumLookupTrackListSplitterPosition = AlbumLookupPanel.SplitterPosition
    SaveWindowLayout()
  End Sub

#End Region ' SaveAlbumLookupSettings
  ' -----------------------------------------------------------------------------
#Region " AddSelectedTracks "

  ''' <summary>
  ''' Adds only rows that are not header rows and whose full file name is not already in the tag
  ''' list. The count of added rows goes to the second status label.
  ''' </summary>
  Private Sub AddSelectedTracks()
    ' Returns silently when there is no app state, the trial mode limits file loads, and the tag
    ' list already holds FileLoadLimits(1) files or more.
    If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm.GetTagListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
      Return
    End If
    Dim intAddedCount As Integer = 0
    If Not IsListViewSelection(GetPlayListView) Then
      Return
    End If
    SetStatus(StringDecryptor.DecryptString(493810871), True)

    For Each lsiSourceTrack As ListViewItem In GetPlayListView.SelectedItems
      If IsRowHeader(lsiSourceTrack) Then
        Continue For
      End If

      ' FindItemWithText matches an item whose text starts with the given string; column 0 of the
      ' tag list holds the full file name, so an existing match skips this row.
      Dim lsiExistingTrack As ListViewItem = GetTagListView.FindItemWithText(lsiSourceTrack.SubItems(GetTaggingFullFileNameColumn.Index).Text)
      If lsiExistingTrack IsNot Nothing Then
        Continue For
      End If

      ' One slot per tag-list column, with every slot an empty string to begin with; slot 0
      ' becomes the item text and slot i becomes subitem i.
      Dim aryValues(AppGlobals.MainForm.GetTagListView.Columns.Count - 1) As Object
      For intIndex As Integer = 0 To AppGlobals.MainForm.GetTagListView.Columns.Count - 1
        aryValues(intIndex) = String.Empty
      Next

      aryValues(0) = lsiSourceTrack.SubItems(GetTaggingFullFileNameColumn.Index).Text
      aryValues(AppGlobals.MainForm.GetAutoLookupStatusColumn.Index) = StringDecryptor.DecryptString(493757798)
      aryValues(AppGlobals.MainForm.GetAutoLookupFileNameColumn.Index) = lsiSourceTrack.SubItems(GetTaggingFileNameColumn.Index).Text
      aryValues(AppGlobals.MainForm.GetAutoLookupArtistColumn.Index) = lsiSourceTrack.SubItems(GetTaggingArtistColumn.Index).Text
      aryValues(AppGlobals.MainForm.GetAutoLookupAlbumColumn.Index) = lsiSourceTrack.SubItems(GetTaggingAlbumColumn.Index).Text
      ' The source cell text is copied as is; ToString changes nothing on a string.
      aryValues(AppGlobals.MainForm.GetAutoLookupTrackNumberColumn.Index) = lsiSourceTrack.SubItems(GetTaggingTrackNumberColumn.Index).Text.ToString()
      aryValues(AppGlobals.MainForm.GetAutoLookupTrackTitleColumn.Index) = lsiSourceTrack.SubItems(GetTaggingTitleColumn.Index).Text
      aryValues(AppGlobals.MainForm.GetAutoLookupYearColumn.Index) = lsiSourceTrack.SubItems(GetTaggingYearColumn.Index).Text.ToString()
      aryValues(AppGlobals.MainForm.GetAutoLookupGenreColumn.Index) = lsiSourceTrack.SubItems(GetTaggingV1GenreColumn.Index).Text
      ' The artwork flag is copied only when it equals this one marker value; any other value
      ' leaves the new cell empty.
      If lsiSourceTrack.SubItems(GetTaggingHasArtworkColumn.Index).Text = StringDecryptor.DecryptString(493759120) Then
        aryValues(AppGlobals.MainForm.GetAutoLookupHasArtworkColumn.Index) = StringDecryptor.DecryptString(493759120)
      Else
        aryValues(AppGlobals.MainForm.GetAutoLookupHasArtworkColumn.Index) = String.Empty
      End If
      ' The lyrics flag is taken from the source's disc-number column and uses the same marker
      ' value.
      If lsiSourceTrack.SubItems(GetTaggingDiscNumberColumn.Index).Text = StringDecryptor.DecryptString(493759120) Then
        aryValues(AppGlobals.MainForm.GetAutoLookupHasLyricsColumn.Index) = StringDecryptor.DecryptString(493759120)
      Else
        aryValues(AppGlobals.MainForm.GetAutoLookupHasLyricsColumn.Index) = String.Empty
      End If
      aryValues(AppGlobals.MainForm.GetAutoLookupComposersColumn.Index) = lsiSourceTrack.SubItems(GetTaggingComposersColumn.Index).Text
      ' Lookup IDs and lyrics content start empty; lyrics may be filled from the file below.
      aryValues(AppGlobals.MainForm.GetAutoLookupReleasePuidColumn.Index) = String.Empty
      aryValues(AppGlobals.MainForm.GetAutoLookupTrackPuidColumn.Index) = String.Empty
      aryValues(AppGlobals.MainForm.GetAutoLookupLyricsContentColumn.Index) = String.Empty

      Dim lsiNewTrack As New ListViewItem()
      lsiNewTrack.Text = DirectCast(aryValues(0), String)
      ' Adds subitems in column order, so each AutoLookup column index lines up with its value.
      For intIndex As Integer = 1 To aryValues.Length - 1
        lsiNewTrack.SubItems.Add(aryValues(intIndex))
      Next

      Try
        ' The file is opened only when the row is flagged as having artwork.
        If lsiSourceTrack.SubItems(GetTaggingHasArtworkColumn.Index).Text = StringDecryptor.DecryptString(493759120) Then
          ' Declared before the inner Try so that Finally can dispose whatever was created.
          Dim objTagEditor As TagEditor = Nothing
          Try
            objTagEditor = New TagEditor(lsiSourceTrack.SubItems(GetTaggingFullFileNameColumn.Index).Text)
            objTagEditor.ReadTags()
            objTagEditor.LoadCover()
            ' The new row's Tag gets the cover read from the file, as UpdateSelectedItemDetails
            ' expects.
            lsiNewTrack.Tag = objTagEditor.GetCover()
            ' Lyrics content is read only when the lyrics marker is also set.
            If lsiSourceTrack.SubItems(GetTaggingDiscNumberColumn.Index).Text = StringDecryptor.DecryptString(493759120) Then
              lsiNewTrack.SubItems(AppGlobals.MainForm.GetAutoLookupLyricsContentColumn.Index).Text = objTagEditor.GetLyrics()
            End If
          Catch ex As Exception
            ' A failed read clears the artwork flag but still adds the row, without cover or
            ' lyrics.
            lsiNewTrack.SubItems(AppGlobals.MainForm.GetAutoLookupHasArtworkColumn.Index).Text = String.Empty
          Finally
            If objTagEditor IsNot Nothing Then
              objTagEditor.Dispose()
            End If
            objTagEditor = Nothing
          End Try
        End If
        ' Any failure while adding is swallowed, so that row is neither added nor counted.
        GetTagListView.Items.Add(lsiNewTrack)
        ' FileCount is the count the trial-limit check at the top compares against.
        GetTagListView.FileCount = GetTagListView.FileCount + 1
        intAddedCount += 1
      Catch ex As Exception
      End Try
      aryValues = Nothing
    Next

    SetStatus(String.Empty, False)
    ' The added count is followed by fixed text; rows skipped as headers, duplicates or failures
    ' are not counted.
    GetStatusLabel2.Text = intAddedCount.ToString() & StringDecryptor.DecryptString(493810881)
    ' Lets the status labels repaint before control returns.
    Application.DoEvents()
  End Sub

#End Region ' AddSelectedTracks
  ' -----------------------------------------------------------------------------
#Region " ReadSelectedTags "

  ''' <summary>
  ''' Searches online album data for each selected play-list row and stores a found cover in the
  ''' row. A progress window lets the user cancel between rows.
  ''' </summary>
  Private Sub ReadSelectedTags()
    If Not IsListViewSelection(GetPlayListView) Then
      Return
    End If
    AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493810707), True)
    Dim intProcessedCount As Integer = 0
    Dim frmProgressWindow As New frmProgress()
    frmProgressWindow.TaskTitle = StringDecryptor.DecryptString(493810745)
    ' The maximum is the full selection count, so the bar reaches its end even when rows are
    ' skipped.
    frmProgressWindow.Maximum = GetPlayListView.SelectedItems.Count
    frmProgressWindow.StartPosition = FormStartPosition.CenterScreen
    frmProgressWindow.Show()
    ' Lets the progress window paint before the first search blocks the thread.
    Application.DoEvents()

    For Each lsiTrack As ListViewItem In GetPlayListView.SelectedItems
      ' Cancel is read once per row, so it takes effect only after the current search ends.
      If frmProgressWindow.IsCancelled Then
        Exit For
      End If

      If Not AppGlobals.MainForm.IsRowHeader(lsiTrack) Then
        Dim strArtist As String = lsiTrack.SubItems(GetTaggingArtistColumn.Index).Text
        Dim strAlbum As String = lsiTrack.SubItems(GetTaggingAlbumColumn.Index).Text
        Dim strFileName As String = lsiTrack.SubItems(GetTaggingFullFileNameColumn.Index).Text
        ' Only rows with both artist and album set are searched; other rows just advance the
        ' progress.
        If Len(strArtist) > 0 AndAlso Len(strAlbum) > 0 Then
          frmProgressWindow.ProgressMsg = StringDecryptor.DecryptString(493810774) & strFileName & StringDecryptor.DecryptString(493758948)
          GetStatusLabel2.Text = StringDecryptor.DecryptString(493810774) & strFileName & StringDecryptor.DecryptString(493758948)
          Application.DoEvents()
          ' A new searcher for each row; its results are read back through GetSearchParams.
          Dim objSearcher As New AlbumSearcher()
          objSearcher.SearchAlbums(strArtist, strAlbum)
          If objSearcher.GetSearchParams.IsAvailable AndAlso objSearcher.GetSearchParams.CoverImage IsNot Nothing Then
            ' Stores a clone of the found cover in the row's Tag.
            lsiTrack.Tag = objSearcher.GetSearchParams.CoverImage.Clone()
            ' Same toggle as in UpdateSelectedItemDetails: one value if the artwork cell was
            ' empty, another if it already held a value.
            If lsiTrack.SubItems(GetTaggingHasArtworkColumn.Index).Text = String.Empty Then
              lsiTrack.SubItems(GetTaggingHasArtworkColumn.Index).Text = StringDecryptor.DecryptString(493764129)
            Else
              lsiTrack.SubItems(GetTaggingHasArtworkColumn.Index).Text = StringDecryptor.DecryptString(493762370)
            End If
            ' Status is set only for rows where a cover was found.
            lsiTrack.SubItems(GetTaggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            Application.DoEvents()
          End If
        End If
      End If

      ' Counts every row visited, header rows and skipped rows included.
      intProcessedCount += 1
      frmProgressWindow.Value = intProcessedCount
      ' Pumps messages so the progress bar repaints and a cancel click can be seen on the next
      ' row.
      Application.DoEvents()
    Next

    ' Closed both after the last row and after a cancel.
    frmProgressWindow.Close()
    AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493810800), False)
    GetPlayListView.Focus()
  End Sub

#End Region ' ReadSelectedTags
  ' -----------------------------------------------------------------------------

End Class
