' Handles the main form's batch tag edits, clipboard copy and paste, playlist navigation and mixer
' controls. The edit and paste methods follow one path. IsDataGridViewSelection first confirms
' that at least one grid row is selected, and a value is then taken from a dialog or the
' clipboard. Each selected row's file is opened with TagEditor and its tags are written, then the
' grid cells are refreshed and the matching record is updated through _library.UpdateRow, keyed by
' the row's ID cell. The playlist handlers share _selectedIndex, where -1 means no current track;
' they stop playback and reset the old item's colour before moving the index, and
' RefreshNowPlaying advances it when a track has no time left. The position slider's Tag works as
' a flag that the slider handlers set and clear, so refreshes don't overwrite a value the user is
' moving.
Option Explicit On
Option Infer Off

Imports Mp3TagExpress.frmEditTagArtist
Imports Mp3TagExpress.frmEditTagAlbum
Imports Mp3TagExpress.frmEditTagGenre
Imports System.Collections.Generic
Partial Public Class frmMainForm
	Inherits System.Windows.Forms.Form

#Region "Private Methods"

	''' <summary>
	''' Prompts once for an artist and applies it to every selected row: the file tag, the grid
	''' cells and the database record. The dialog is prefilled from the last selected row, and the
	''' form is disposed whether or not the user confirmed.
	''' </summary>
	Private Sub EditArtistForSelection()
		If IsDataGridViewSelection(GetMp3Grid()) Then

			Dim frmEditArtist As New frmEditTagArtist()

			' IsDataGridViewSelection guarantees that Count is at least 1, so this index is at
			' least 0; with three rows selected it is 2.
			Dim iSelectedRowIndex As Integer = GetMp3Grid().SelectedRows.Count - 1

			' Concatenating with String.Empty turns an empty cell (Nothing) into "" instead of
			' passing Nothing to the dialog.
			frmEditArtist.Artist = String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802125)).Value

			frmEditArtist.ShowDialog()

			If (frmEditArtist.FormResult = frmEditTagArtist.DialogOutcome.resOK) Then

				' Set cursor as hourglass.
				Me.Cursor = Cursors.WaitCursor

				Dim iCurrentRowIndex As Integer
				' Walks the selection from the highest index down to 0, so the row that prefilled
				' the dialog is written first.
				For iCurrentRowIndex = GetMp3Grid().SelectedRows.Count - 1 To 0 Step -1

					' Get current MP3 row.
					Dim dgrdvRow As DataGridViewRow = GetMp3Grid().SelectedRows(iCurrentRowIndex)

					' The constructor receives the file path held in the row; ReadTags must run
					' before the Get calls so they compare against the file's current values.
					Dim cMP3 As New TagEditor(CStr(dgrdvRow.Cells(StringDecryptor.DecryptString(493800808)).Value))

					' Open MP3.
					cMP3.ReadTags()
					' Save new artist tag.
					If frmEditArtist.Artist <> cMP3.GetArtist() Then cMP3.SetArtist(frmEditArtist.Artist)
					' Write MP3 tags.
					cMP3.WriteTags()
					' WriteTags runs for every row, even when the artist already matched; only the
					' SetArtist call is skipped. Disposing inside the loop means no TagEditor
					' outlives its row.
					cMP3.Dispose()

					' Write new value to grid.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493802125)).Value = frmEditArtist.Artist

					' Set MP3 "changed" flag.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493800797)).Value = StringDecryptor.DecryptString(493814498)

					' Update MP3 record in database.
					Dim intRecordID As Integer = -1
					' VB array bounds are inclusive, so (1) gives two ColumnValue slots: slot 0
					' carries the new artist, and slot 1 carries the flag column with the same
					' value written to the grid's flag cell.
					Dim m_dbaParameters(1) As SqliteDatabase.ColumnValue

					m_dbaParameters(0).ColumnName = StringDecryptor.DecryptString(493759477)
					m_dbaParameters(0).Value = frmEditArtist.Artist

					m_dbaParameters(1).ColumnName = StringDecryptor.DecryptString(493759442)
					m_dbaParameters(1).Value = StringDecryptor.DecryptString(493814498)

					' The row's ID cell is converted to Long and appended to the condition string,
					' so only the record with that ID is updated; a non-numeric ID cell makes CLng
					' throw.
					Dim lngRowID As Long = CLng(dgrdvRow.Cells(StringDecryptor.DecryptString(493800725)).Value)
					intRecordID = If(_library.UpdateRow(StringDecryptor.DecryptString(493758586), StringDecryptor.DecryptString(493811754) & lngRowID, m_dbaParameters), -1, 0)

				Next iCurrentRowIndex

				' Set cursor as default arrow.
				Me.Cursor = Cursors.Arrow
			End If
			' Reached after both OK and cancel, so the dialog is always disposed before focus
			' returns to the grid.
			frmEditArtist.Dispose()

			' Select grid again and set focus.
			GetMp3Grid().Focus()
		End If
	End Sub

	''' <summary>
	''' Same flow as the artist edit, but carries two genre values: V1Genre is checked against
	''' GetGenre and V2Genre against GetId3v2Genre, and each is set only when it differs.
	''' </summary>
	Private Sub EditGenreForSelection()
		If IsDataGridViewSelection(GetMp3Grid()) Then

			Dim frmEditGenre As New frmEditTagGenre()

			Dim iSelectedRowIndex As Integer = GetMp3Grid().SelectedRows.Count - 1

			' Both genre fields are prefilled from the last selected row; empty cells become "".
			frmEditGenre.V1Genre = String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802057)).Value
			frmEditGenre.V2Genre = String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802085)).Value

			frmEditGenre.ShowDialog()

			If (frmEditGenre.FormResult = frmEditTagGenre.FormResultKind.resOK) Then

				' Set cursor as hourglass.
				Me.Cursor = Cursors.WaitCursor

				Dim iCurrentRowIndex As Integer
				For iCurrentRowIndex = GetMp3Grid().SelectedRows.Count - 1 To 0 Step -1

					' Get current MP3 row.
					Dim dgrdvRow As DataGridViewRow = GetMp3Grid().SelectedRows(iCurrentRowIndex)

					Dim cMP3 As New TagEditor(CStr(dgrdvRow.Cells(StringDecryptor.DecryptString(493800808)).Value))

					' Open MP3.
					cMP3.ReadTags()
					' Save new genre tag.
					If frmEditGenre.V1Genre <> cMP3.GetGenre() Then cMP3.SetId3v1Genre(frmEditGenre.V1Genre)
					' The two checks are independent, so a file may get only one of its genre
					' fields changed, while WriteTags still runs either way.
					If frmEditGenre.V2Genre <> cMP3.GetId3v2Genre() Then cMP3.SetId3v2Genre(frmEditGenre.V2Genre)
					' Write MP3 tags.
					cMP3.WriteTags()
					cMP3.Dispose()

					' Write new value to grid.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493802057)).Value = frmEditGenre.V1Genre
					dgrdvRow.Cells(StringDecryptor.DecryptString(493802085)).Value = frmEditGenre.V2Genre

					' Set MP3 "changed" flag.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493800797)).Value = StringDecryptor.DecryptString(493814498)

					' Update MP3 record in database.
					Dim intRecordID As Integer = -1
					' An upper bound of 2 gives three slots: the two genre columns followed by the
					' flag column.
					Dim m_dbaParameters(2) As SqliteDatabase.ColumnValue

					m_dbaParameters(0).ColumnName = StringDecryptor.DecryptString(493759277)
					m_dbaParameters(0).Value = frmEditGenre.V1Genre

					m_dbaParameters(1).ColumnName = StringDecryptor.DecryptString(493759321)
					m_dbaParameters(1).Value = frmEditGenre.V2Genre

					m_dbaParameters(2).ColumnName = StringDecryptor.DecryptString(493759442)
					m_dbaParameters(2).Value = StringDecryptor.DecryptString(493814498)

					Dim lngRowID As Long = CLng(dgrdvRow.Cells(StringDecryptor.DecryptString(493800725)).Value)
					intRecordID = If(_library.UpdateRow(StringDecryptor.DecryptString(493758586), StringDecryptor.DecryptString(493811754) & lngRowID, m_dbaParameters), -1, 0)

				Next iCurrentRowIndex

				' Set cursor as default arrow.
				Me.Cursor = Cursors.Arrow
			End If
			frmEditGenre.Dispose()

			' Select grid again and set focus.
			GetMp3Grid().Focus()
		End If
	End Sub

	''' <summary>
	''' Copies the trimmed artist of the last selected row to the clipboard as text; when several
	''' rows are selected, only that one value is copied.
	''' </summary>
	Private Sub CopyArtistToClipboard()
		If IsDataGridViewSelection(GetMp3Grid()) Then
			Dim iSelectedRowIndex As Integer = GetMp3Grid().SelectedRows.Count - 1
			' Concatenating with String.Empty turns an empty cell into "", so Trim never receives
			' Nothing.
			Clipboard.SetDataObject(Trim(String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802125)).Value))

			' Select grid again and set focus.
			AppGlobals.MainForm.GetMp3Grid().Focus()
		End If
	End Sub

	''' <summary>
	''' Album counterpart of CopyArtistToClipboard; it reads the album cell of the last selected
	''' row.
	''' </summary>
	Private Sub CopyAlbumToClipboard()
		If IsDataGridViewSelection(GetMp3Grid()) Then
			Dim iSelectedRowIndex As Integer = GetMp3Grid().SelectedRows.Count - 1
			Clipboard.SetDataObject(Trim(String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802152)).Value))

			' Select grid again and set focus.
			AppGlobals.MainForm.GetMp3Grid().Focus()
		End If
	End Sub

	''' <summary>
	''' Applies the clipboard text as the artist of every selected row, without a dialog. Unlike the
	''' edit methods, a file is rewritten only when its artist actually differs, but the grid cell
	''' and database record are updated for every row.
	''' </summary>
	Private Sub PasteArtistFromClipboard()
		If IsDataGridViewSelection(GetMp3Grid()) Then
			Dim clipboardContent As String = String.Empty
			Try
				' Any failure to read the clipboard in the requested format is swallowed and
				' treated as no data.
				clipboardContent = CStr(Clipboard.GetData(StringDecryptor.DecryptString(493762967)))
			Catch ex As Exception
				clipboardContent = String.Empty
			End Try

			' Len returns 0 for both "" and Nothing, so a missing, non-text or empty clipboard all
			' end here with a message, and no rows are touched.
			If Len(clipboardContent) = 0 Then
				MsgBox(StringDecryptor.DecryptString(493762972))
				' Select grid again and set focus.
				GetMp3Grid().Focus()
				Return
			End If

			' Set cursor as hourglass.
			Me.Cursor = Cursors.WaitCursor

			Dim iCurrentRowIndex As Integer
			For iCurrentRowIndex = GetMp3Grid().SelectedRows.Count - 1 To 0 Step -1

				' Get current MP3 row.
				Dim dgrdvRow As DataGridViewRow = GetMp3Grid().SelectedRows(iCurrentRowIndex)

				' Each file is opened and read even if it ends up unchanged, because the
				' comparison needs its current artist.
				Dim cMP3 As New TagEditor(CStr(dgrdvRow.Cells(StringDecryptor.DecryptString(493800808)).Value))

				' Open MP3.
				cMP3.ReadTags()
				' Save new artist tag.
				If clipboardContent <> cMP3.GetArtist() Then
					cMP3.SetArtist(clipboardContent)
					cMP3.WriteTags()
				End If
				cMP3.Dispose()

				' Write new value to grid.
				dgrdvRow.Cells(StringDecryptor.DecryptString(493802125)).Value = clipboardContent

				' Update MP3 record in database.
				Dim intRecordID As Integer = -1
				' Two slots: the artist column and the flag column. The grid's flag cell is not
				' set here; only the database record receives the flag value.
				Dim m_dbaParameters(1) As SqliteDatabase.ColumnValue

				m_dbaParameters(0).ColumnName = StringDecryptor.DecryptString(493759477)
				m_dbaParameters(0).Value = clipboardContent

				m_dbaParameters(1).ColumnName = StringDecryptor.DecryptString(493759442)
				m_dbaParameters(1).Value = StringDecryptor.DecryptString(493814498)

				Dim lngRowID As Long = CLng(dgrdvRow.Cells(StringDecryptor.DecryptString(493800725)).Value)
				intRecordID = If(_library.UpdateRow(StringDecryptor.DecryptString(493758586), StringDecryptor.DecryptString(493811754) & lngRowID, m_dbaParameters), -1, 0)

			Next

			' Set cursor as default arrow.
			Me.Cursor = Cursors.Arrow

			' Select grid again and set focus.
			GetMp3Grid().Focus()
		End If
	End Sub
	''' <summary>
	''' Album counterpart of PasteArtistFromClipboard, using the same clipboard format and
	''' empty-clipboard message; a file is rewritten only when its album differs.
	''' </summary>
	Private Sub PasteAlbumFromClipboard()
		If IsDataGridViewSelection(GetMp3Grid()) Then
			Dim clipboardContent As String = String.Empty
			Try
				clipboardContent = CStr(Clipboard.GetData(StringDecryptor.DecryptString(493762967)))
			Catch ex As Exception
				clipboardContent = String.Empty
			End Try

			If Len(clipboardContent) = 0 Then
				MsgBox(StringDecryptor.DecryptString(493762972))
				' Select grid again and set focus.
				GetMp3Grid().Focus()
				Return
			End If

			' Set cursor as hourglass.
			Me.Cursor = Cursors.WaitCursor

			Dim iCurrentRowIndex As Integer
			For iCurrentRowIndex = GetMp3Grid().SelectedRows.Count - 1 To 0 Step -1

				' Get current MP3 row.
				Dim dgrdvRow As DataGridViewRow = GetMp3Grid().SelectedRows(iCurrentRowIndex)

				Dim cMP3 As New TagEditor(CStr(dgrdvRow.Cells(StringDecryptor.DecryptString(493800808)).Value))

				' Open MP3.
				cMP3.ReadTags()
				' Save new album tag.
				If clipboardContent <> cMP3.GetAlbum() Then
					cMP3.SetAlbum(clipboardContent)
					cMP3.WriteTags()
				End If
				cMP3.Dispose()

				' Write new value to grid.
				dgrdvRow.Cells(StringDecryptor.DecryptString(493802152)).Value = clipboardContent

				' Update MP3 record in database.
				Dim intRecordID As Integer = -1
				Dim m_dbaParameters(1) As SqliteDatabase.ColumnValue

				' Uses the same album column name as EditAlbumForSelection, so both paths update
				' one field.
				m_dbaParameters(0).ColumnName = StringDecryptor.DecryptString(493759254)
				m_dbaParameters(0).Value = clipboardContent

				m_dbaParameters(1).ColumnName = StringDecryptor.DecryptString(493759442)
				m_dbaParameters(1).Value = StringDecryptor.DecryptString(493814498)

				Dim lngRowID As Long = CLng(dgrdvRow.Cells(StringDecryptor.DecryptString(493800725)).Value)
				intRecordID = If(_library.UpdateRow(StringDecryptor.DecryptString(493758586), StringDecryptor.DecryptString(493811754) & lngRowID, m_dbaParameters), -1, 0)

			Next

			' Set cursor as default arrow.
			Me.Cursor = Cursors.Arrow

			' Select grid again and set focus.
			GetMp3Grid().Focus()
		End If
	End Sub

	''' <summary>
	''' Prompts once for an album and a year and applies both to every selected row, with the same
	''' file, grid, flag and database steps as the artist edit.
	''' </summary>
	Private Sub EditAlbumForSelection()
		If IsDataGridViewSelection(GetMp3Grid()) Then

			Dim frmEditAlbum As New frmEditTagAlbum()

			Dim iSelectedRowIndex As Integer = GetMp3Grid().SelectedRows.Count - 1

			frmEditAlbum.Album = String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802152)).Value
			' The year cell's text is converted to UInt32, so an empty or non-numeric year cell
			' throws here, before the dialog is shown.
			frmEditAlbum.Year = CType((String.Empty & GetMp3Grid().SelectedRows(iSelectedRowIndex).Cells(StringDecryptor.DecryptString(493802028)).Value), UInt32)
			' The disc number is always passed as 0 and is neither read back nor written
			' afterward.
			frmEditAlbum.DiscNumber = 0
			frmEditAlbum.ShowDialog()

			If (frmEditAlbum.FormResult = frmEditTagAlbum.EditResult.resOK) Then

				' Set cursor as hourglass.
				Me.Cursor = Cursors.WaitCursor

				Dim iCurrentRowIndex As Integer
				For iCurrentRowIndex = GetMp3Grid().SelectedRows.Count - 1 To 0 Step -1

					' Get current MP3 row.
					Dim dgrdvRow As DataGridViewRow = GetMp3Grid().SelectedRows(iCurrentRowIndex)

					Dim cMP3 As New TagEditor(CStr(dgrdvRow.Cells(StringDecryptor.DecryptString(493800808)).Value))

					' Open MP3.
					cMP3.ReadTags()
					' Save new album tag.
					If frmEditAlbum.Album <> cMP3.GetAlbum() Then cMP3.SetAlbum(frmEditAlbum.Album)
					' Album and year are compared separately, so a row whose album already matches
					' can still get a new year.
					If frmEditAlbum.Year <> cMP3.GetYear() Then cMP3.SetYear(frmEditAlbum.Year)
					' Write MP3 tags.
					cMP3.WriteTags()
					cMP3.Dispose()

					' Write new value to grid.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493802152)).Value = frmEditAlbum.Album
					dgrdvRow.Cells(StringDecryptor.DecryptString(493802028)).Value = frmEditAlbum.Year

					' Set MP3 "changed" flag.
					dgrdvRow.Cells(StringDecryptor.DecryptString(493800797)).Value = StringDecryptor.DecryptString(493814498)

					' Update MP3 record in database.
					Dim intRecordID As Integer = -1
					' Three slots: album, year and the flag column.
					Dim m_dbaParameters(2) As SqliteDatabase.ColumnValue

					m_dbaParameters(0).ColumnName = StringDecryptor.DecryptString(493759254)
					m_dbaParameters(0).Value = frmEditAlbum.Album

					m_dbaParameters(1).ColumnName = StringDecryptor.DecryptString(493759348)
					m_dbaParameters(1).Value = frmEditAlbum.Year

					m_dbaParameters(2).ColumnName = StringDecryptor.DecryptString(493759442)
					m_dbaParameters(2).Value = StringDecryptor.DecryptString(493814498)

					Dim lngRowID As Long = CLng(dgrdvRow.Cells(StringDecryptor.DecryptString(493800725)).Value)
					intRecordID = If(_library.UpdateRow(StringDecryptor.DecryptString(493758586), StringDecryptor.DecryptString(493811754) & lngRowID, m_dbaParameters), -1, 0)

				Next iCurrentRowIndex

				' Set cursor as default arrow.
				Me.Cursor = Cursors.Arrow
			End If
			frmEditAlbum.Dispose()

			' Select grid again and set focus.
			GetMp3Grid().Focus()
		End If
	End Sub

#End Region

#Region "Checks"

	''' <summary>
	''' Shared guard for the grid actions. When no row is selected it shows a message and returns
	''' False, so after a True result SelectedRows(Count - 1) is a valid index.
	''' </summary>
	Public Function IsDataGridViewSelection(ByVal p_dgrdvDataGridView As DataGridView) As Boolean

		If p_dgrdvDataGridView.SelectedRows.Count = 0 Then
			MsgBox(StringDecryptor.DecryptString(493812279))
			Return False
		End If

		Return True

	End Function

#End Region

#Region "ToolStripMenu"

#Region "File"

	Private Sub OnEmptyClickOne(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	Private Sub OnEmptyClickTwo(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	''' <summary>
	''' Opens the source file dialog in the default music folder and loads only the first chosen
	''' file as a playlist, even when several are selected.
	''' </summary>
	Private Sub BrowseForFiles(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim strFilename As String = String.Empty

		' Set initial directory
		GetSourceFileDialog().InitialDirectory = AppGlobals._paths.GetDefaultMusicPath()

		' Show the dialog
		Dim dlgResult As System.Windows.Forms.DialogResult = GetSourceFileDialog().ShowDialog()

		' On cancel the dialog's FileName is cleared, so the old name isn't carried into the next
		' call.
		If dlgResult = Windows.Forms.DialogResult.Cancel Then
			' User clicked Cancel
			GetSourceFileDialog().FileName = String.Empty
			Exit Sub
		End If

		' Make sure there is at least one file selected
		If GetSourceFileDialog().FileNames.Length > 0 Then
			' Get first filename
			strFilename = GetSourceFileDialog().FileNames(0)

			' Load the playlist
			LoadPlaylist(strFilename)
		End If
	End Sub

	''' <summary>
	''' Calls SavePlaylist with an empty string under a wait cursor, then sets a fixed message in
	''' the second status label.
	''' </summary>
	Private Sub ClearAllTags(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.Cursor = Cursors.WaitCursor

		Me.SavePlaylist(String.Empty)

		Me.Cursor = Cursors.Arrow

		GetStatusLabel2().Text = StringDecryptor.DecryptString(493814293)
	End Sub

#End Region

#Region "Playlist"

	Private Sub OpenSavePlaylistDialog(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim frmArt As New frmSavePlaylist()
		Call frmArt.ShowDialog()
	End Sub

	''' <summary>
	''' Resets _selectedIndex to -1, the value the playlist handlers read as "no current track", so
	''' they don't index into the emptied list.
	''' </summary>
	Private Sub ClearPlaylist(ByVal sender As Object, ByVal e As System.EventArgs)
		GetFileList().Items.Clear()
		_selectedIndex = -1
	End Sub

	Private Sub OnEmptyClickThree(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub

	Private Sub OnEmptyClickFour(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

#End Region

#End Region

#Region "Lines added for playlist controlling & event handlers"

	''' <summary>
	''' Delete removes the selected items while keeping _selectedIndex on the same track; Enter
	''' stops any current track and starts the focused one.
	''' </summary>
	Private Sub OnPlaylistKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If e.KeyCode = Keys.Delete Then
			' BeginUpdate and EndUpdate suspend redrawing of the list while several items are
			' removed.
			GetFileList().BeginUpdate()
			Dim itemDelete As ListViewItem
			For Each itemDelete In GetFileList().SelectedItems
				' Each removed item below the current index shifts it down by one: with the
				' current track at 4, deleting item 2 leaves it at 3.
				If itemDelete.Index < _selectedIndex Then _selectedIndex -= 1
				itemDelete.Remove()
			Next
			' Clamps the index after removals. If the current track was the last of 3 items and is
			' deleted, index 2 becomes 1, and an emptied list gives -1.
			_selectedIndex = Math.Min(_selectedIndex, GetFileList().Items.Count - 1)
			GetFileList().EndUpdate()
			' Marking the key as handled stops the list's default processing of Delete.
			e.Handled = True
		ElseIf e.KeyCode = Keys.Enter Then
			' Reset background color of playing track.
			If _selectedIndex <> -1 Then
				' The old current track is stopped and its highlight reset to DimGray before the
				' index moves.
				GetSearchControl().Stop()
				GetFileList().Items(_selectedIndex).BackColor = System.Drawing.Color.DimGray
			End If
			' Which song is selected.
			Try
				' If reading the focused item fails, the exception is ignored and the previous
				' index is kept.
				_selectedIndex = GetFileList().FocusedItem.Index
			Catch ex As Exception

			End Try

			' Start playing the selected track.
			If LoadTagsForItem(GetFileList().Items(_selectedIndex)) Then
				' The playing state is set only when LoadTagsForItem reports success.
				GetTagSourceSecondary().SetPlaying(True)
			End If

		End If

	End Sub

	''' <summary>
	''' Selection counterpart of the Enter key. It stops the current track, moves _selectedIndex to
	''' the focused item and loads its tags, but does not call SetPlaying. There is no Try here, so
	''' FocusedItem must be set.
	''' </summary>
	Private Sub OnPlaylistItemSelected(ByVal sender As Object, ByVal e As System.EventArgs)

		If _selectedIndex <> -1 Then
			' Which song is selected? Reset background color of playing track.
			GetSearchControl().Stop()
			GetFileList().Items(_selectedIndex).BackColor = System.Drawing.Color.DimGray
		End If

		_selectedIndex = GetFileList().FocusedItem.Index

		' Load the selected track.
		LoadTagsForItem(GetFileList().Items(_selectedIndex))

	End Sub


	''' <summary>
	''' Refreshes the remaining-time label, position slider and level meters from the playback
	''' control, and advances to the next playlist item when the current one has no time left.
	''' </summary>
	Private Sub RefreshNowPlaying()

		' A position of 0 skips the whole refresh, including the end-of-track check below.
		If GetSearchControl().GetPositionSeconds() = 0 Then Return

		GetTimeLabel().Text = Utilities.FormatSeconds(GetSearchControl().GetRemainingSeconds(), String.Empty)

		' Tag is True between OnAutoSaveChecked and OnAutoSaveUnchecked, and during that time the
		' slider is not moved by the refresh. The slider's Value holds seconds, matching
		' GetPositionSeconds.
		If Not GetPositionSlider().Tag Then
			GetPositionSlider().Value = GetSearchControl().GetPositionSeconds()
		End If

		' Left and right channel levels feed two separate meters.
		GetWriterBackup().SetLevel(GetSearchControl().GetLeftLevel())
		GetReaderBackup().SetLevel(GetSearchControl().GetRightLevel())

		If GetSearchControl().GetRemainingSeconds() = 0 Then
			' The MP3 just finished or has stopped, play next MP3. Grab next item from playlist and set us to play it.
			If _selectedIndex + 1 < GetFileList().Items.Count Then
				GetFileList().Items(_selectedIndex).BackColor = System.Drawing.Color.DimGray
				_selectedIndex = _selectedIndex + 1

				If LoadTagsForItem(GetFileList().Items(_selectedIndex)) Then
					GetTagSourceSecondary().SetPlaying(True)
				End If
			Else
				GetStatusLabel2().Text = StringDecryptor.DecryptString(493814287)
			End If

		End If

	End Sub

	''' <summary>
	''' Puts a fixed prefix in front of the message in the second status label.
	''' </summary>
	Private Sub SetStatusMessage(ByVal strMessage As String)
		GetStatusLabel2().Text = StringDecryptor.DecryptString(493760228) & strMessage
	End Sub


#End Region

#Region "Event Handlers"

	'
	' Mixing Board functions and event handlers
	'
	Private Sub ShowTrackNumber(ByVal sender As Object, ByVal e As System.EventArgs)
		' Set volume.
		GetSearchControl().SetVolume(GetProgressTrackBar().Value)
		' Shows the volume read back from the playback control, not the slider value, followed by
		' a fixed suffix.
		GetStatusLabel().Text = GetSearchControl().GetVolume().ToString() & StringDecryptor.DecryptString(493808622)
	End Sub

	''' <summary>
	''' The slider handlers map one-based getters to zero-based bands: slider one drives band 0 from
	''' GetBand1Value, and slider ten drives band 9 from GetBand10Value. The TrackBar parameter is
	''' not used.
	''' </summary>
	Private Sub OnSliderOneChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand0Gain(GetTagCommandSet().GetBand1Value())
	End Sub

	Private Sub OnSliderTwoChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand1Gain(GetTagCommandSet().GetBand2Value())
	End Sub

	Private Sub OnSliderThreeChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand2Gain(GetTagCommandSet().GetBand3Value())
	End Sub

	Private Sub OnSliderFourChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand3Gain(GetTagCommandSet().GetBand4Value())
	End Sub

	Private Sub OnSliderFiveChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand4Gain(GetTagCommandSet().GetBand5Value())
	End Sub

	Private Sub OnSliderSixChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand5Gain(GetTagCommandSet().GetBand6Value())
	End Sub

	Private Sub OnSliderSevenChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand6Gain(GetTagCommandSet().GetBand7Value())
	End Sub

	Private Sub OnSliderEightChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand7Gain(GetTagCommandSet().GetBand8Value())
	End Sub

	Private Sub OnSliderNineChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand8Gain(GetTagCommandSet().GetBand9Value())
	End Sub

	Private Sub OnSliderTenChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetBand9Gain(GetTagCommandSet().GetBand10Value())
	End Sub

	''' <summary>
	''' The eleventh slider sets the preamp from the master gain rather than a band.
	''' </summary>
	Private Sub OnSliderElevenChanged(ByVal x As System.Windows.Forms.TrackBar)
		GetSearchControl().SetPreamp(GetTagCommandSet().GetMasterGain())
	End Sub

	''' <summary>
	''' When GetListControl reports IsBassInitialized, sets the position slider's Tag to True so
	''' RefreshNowPlaying stops moving it, and previews the slider position in the time label.
	''' </summary>
	Private Sub OnAutoSaveChecked(ByVal sender As Object, ByVal e As System.EventArgs)
		If GetListControl().IsBassInitialized() Then
			GetPositionSlider().Tag = True
			GetTimeLabel().Text = Utilities.FormatSeconds(GetPositionSlider().Value, String.Empty)
		End If
	End Sub

	''' <summary>
	''' Counterpart of OnAutoSaveChecked: clears the Tag so refreshes resume, then seeks playback to
	''' the slider's value in seconds.
	''' </summary>
	Private Sub OnAutoSaveUnchecked(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		If GetListControl().IsBassInitialized() Then
			GetPositionSlider().Tag = False
			GetSearchControl().Seek(GetPositionSlider().Value)
		End If
	End Sub

	Private Sub OnCheckBoxStateChanged(ByVal x As System.Windows.Forms.CheckBox)
		' The checkbox state directly enables or disables the equalizer.
		GetSearchControl().SetEqualizerEnabled(x.Checked)
	End Sub


#End Region

End Class
