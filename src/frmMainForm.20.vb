' Acts on rows selected in the search results grid: it writes shared tag values into each selected
' file through TagEditor, mirrors them into the grid cells and the library database via
' _library.UpdateRow, and copies selected rows into list views. Several methods change the
' database, then clear and refill the dataset from GetAudioLibrary02 and pass it back through
' SetAudioLibrary02 so the bound views show the new state. _currentLibraryRow, set elsewhere, is
' the source row whose tag values ApplyRowToSelected copies onto the selection. ApplyFolderFilter
' builds a binding-source Filter expression from a folder name and the checked filter option.
Partial Public Class frmMainForm
	Inherits Form

	''' <summary>
	''' Copies the five tag values of _currentLibraryRow onto every selected search result. For each
	''' row it updates the file's tags first, then the grid cells, then the database row keyed by
	''' the row's id cell. When no current row is set, it only shows a message and changes nothing.
	''' </summary>
	Private Sub ApplyRowToSelected(a As Object, e As EventArgs)

		If _currentLibraryRow Is Nothing Then
			MsgBox(StringTable.DecryptString(493813660))

		Else

			'throwaway action... i need to verify the grid is available to use....
			If IsDataGridViewSelection(GetSearchResultsGrid()) = False Then Exit Sub

			' The wait cursor stays up for the whole loop and is set back to the arrow after the
			' last row.
			Me.Cursor = Cursors.WaitCursor

			Dim intLoopCt As Integer

			' Walks the selection from the last index down to 0, so three selected rows are
			' visited as 2, 1, 0.
			For intLoopCt = (GetSearchResultsGrid().SelectedRows.Count - 1) To 0 Step -1

				Dim activeRow As DataGridViewRow = GetSearchResultsGrid().SelectedRows(intLoopCt)

				'these are the edited tags
				Dim strArtist As String
				Dim strAlbum As String
				Dim lngYear As String
				Dim strV1Tag As String
				Dim strV2Tag As String

				' Prefixing String.Empty with & turns a Nothing or DBNull cell into "", so the
				' comparisons below never see a null. The source row does not change inside the
				' loop, so these five values are the same on every pass.
				strArtist = String.Empty & _currentLibraryRow.Cells(StringTable.DecryptString(493802125)).Value
				strAlbum = String.Empty & _currentLibraryRow.Cells(StringTable.DecryptString(493802152)).Value
				lngYear = String.Empty & _currentLibraryRow.Cells(StringTable.DecryptString(493802028)).Value
				strV1Tag = String.Empty & _currentLibraryRow.Cells(StringTable.DecryptString(493802057)).Value
				strV2Tag = String.Empty & _currentLibraryRow.Cells(StringTable.DecryptString(493802085)).Value

				'Parse the active row
				Dim objSearch As New TagEditor(CStr(activeRow.Cells(StringTable.DecryptString(493800808)).Value))
				' ReadTags has to run before the getters so that each comparison sees the file's
				' current value; a setter is called only when the value differs, and matching
				' fields are left untouched.
				objSearch.ReadTags()

				'if the tag needs to be upated in library, asssign new values here
				If strArtist <> objSearch.GetArtist() Then
					objSearch.SetArtist(strArtist)
				End If

				If strAlbum <> objSearch.GetAlbum() Then
					objSearch.SetAlbum(strAlbum)
				End If

				If lngYear <> objSearch.GetYear() Then
					objSearch.SetYear(lngYear)
				End If

				If strV1Tag <> objSearch.GetGenre() Then
					' The v1 genre is compared against GetGenre but written through SetId3v1Genre,
					' while the v2 genre uses its own getter and setter pair.
					objSearch.SetId3v1Genre(strV1Tag)
				End If

				If strV2Tag <> objSearch.GetId3v2Genre() Then
					objSearch.SetId3v2Genre(strV2Tag)
				End If

				' WriteTags saves whatever setters ran, and Dispose then releases this file's
				' editor before the next row opens another one.
				objSearch.WriteTags()
				objSearch.Dispose()

				'      updage my grid with new values
				activeRow.Cells(StringTable.DecryptString(493802125)).Value = strArtist
				activeRow.Cells(StringTable.DecryptString(493802152)).Value = strAlbum
				activeRow.Cells(StringTable.DecryptString(493802028)).Value = lngYear
				activeRow.Cells(StringTable.DecryptString(493802057)).Value = strV1Tag
				activeRow.Cells(StringTable.DecryptString(493802085)).Value = strV2Tag
				' The status cell gets the same StringTable value that is written to the sixth
				' database column below, so the grid and the stored row agree.
				activeRow.Cells(StringTable.DecryptString(493800797)).Value = StringTable.DecryptString(493813701)

				Dim lngAffectedCt As Integer = -1
				' Dim efields(5) makes six elements, indices 0 to 5: five tag columns plus one
				' status column.
				Dim efields(5) As SqliteDatabase.ColumnValue

				efields(0).ColumnName = StringTable.DecryptString(493759477)
				efields(0).Value = strArtist
				efields(1).ColumnName = StringTable.DecryptString(493759254)
				efields(1).Value = strAlbum
				efields(2).ColumnName = StringTable.DecryptString(493759348)
				efields(2).Value = lngYear
				efields(3).ColumnName = StringTable.DecryptString(493759277)
				efields(3).Value = strV1Tag
				efields(4).ColumnName = StringTable.DecryptString(493759321)
				efields(4).Value = strV2Tag
				efields(5).ColumnName = StringTable.DecryptString(493759442)
				efields(5).Value = StringTable.DecryptString(493813701)

				' The where clause is a StringTable prefix followed by the row's id cell passed
				' through CLng, so the id cell must hold a value CLng can convert or the loop
				' throws at this row.
				lngAffectedCt = _library.UpdateRow(StringTable.DecryptString(493758586), StringTable.DecryptString(493811754) & CLng(activeRow.Cells(StringTable.DecryptString(493800725)).Value), efields)

			Next


			Me.Cursor = Cursors.Arrow

		End If

	End Sub

	''' <summary>
	''' This handler and the seven that follow ignore their arguments and each forwards to a single
	''' helper.
	''' </summary>
	Private Sub OnEditTagsMenuClick(a As Object, e As EventArgs)
		EditSelectedTags()
	End Sub

	Private Sub OnSecondMenuClick(a As Object, e As EventArgs)
		EditArtistForSelection()
	End Sub

	Private Sub OnThirdMenuClick(a As Object, e As EventArgs)
		EditGenreForSelection()
	End Sub

	Private Sub OnFourthMenuClick(a As Object, e As EventArgs)
		CopyArtistToClipboard()
	End Sub

	Private Sub OnFifthMenuClick(a As Object, e As EventArgs)
		PasteArtistFromClipboard()
	End Sub

	Private Sub OnSixthMenuClick(a As Object, e As EventArgs)
		CopyAlbumToClipboard()
	End Sub

	Private Sub OnSeventhMenuClick(a As Object, e As EventArgs)
		PasteAlbumFromClipboard()
	End Sub

	Private Sub OnEighthMenuClick(a As Object, e As EventArgs)
		EditAlbumForSelection()
	End Sub

	''' <summary>
	''' Simulates a click on the folder view's refresh button, so whatever handler that button has
	''' is what runs.
	''' </summary>
	Private Sub OnRefreshClick()
		GetFolderView().GetRefreshButton().PerformClick()
	End Sub

	''' <summary>
	''' The six options are tested in order, so if several are checked the first one wins. Each
	''' builds the filter as a StringTable prefix, then the folder passed through
	''' Utilities.ReplaceEscapes, then a common suffix. If no option is checked, the empty string
	''' clears any existing filter.
	''' </summary>
	Private Sub ApplyFolderFilter(strFolder As String)

		Dim strFilter As String

		Try
			strFilter = String.Empty

			If GetFilterOption1().Checked Then
				strFilter = StringTable.DecryptString(493813752) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			ElseIf GetFilterOption2().Checked Then
				strFilter = StringTable.DecryptString(493813532) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			ElseIf GetFilterOption3().Checked Then
				strFilter = StringTable.DecryptString(493813559) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			ElseIf GetFilterOption4().Checked Then
				strFilter = StringTable.DecryptString(493813547) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			ElseIf GetFilterOption5().Checked Then
				strFilter = StringTable.DecryptString(493813599) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			ElseIf GetFilterOption6().Checked Then
				strFilter = StringTable.DecryptString(493813619) & Utilities.ReplaceEscapes(strFolder) & StringTable.DecryptString(493813525)
			End If

			' An expression the binding source cannot parse throws here. The catch does not
			' rethrow; it writes a status message built around the last character of the filter
			' input box text.
			GetBindingSource02().Filter = strFilter

		Catch ex As Exception
			GetStatusLabel2().Text = StringTable.DecryptString(493813605) & Strings.Right(GetFilterInputBox().Text, 1) & StringTable.DecryptString(493748640)
		End Try

	End Sub

	''' <summary>
	''' Adds one ListViewItem per selected grid row to the file list, shows the number added, and
	''' leaves the grid itself unchanged.
	''' </summary>
	Private Sub FillListViewFromSelection()
		IsDataGridViewSelection(GetSearchResultsGrid())

		Dim intSuccess As Integer = 0
		Dim bolFileCopied As Boolean = False


		For intLoopCt As Integer = GetSearchResultsGrid().SelectedRows.Count - 1 To 0 Step -1

			'if the row isselected then add a copy to the listview
			If GetSearchResultsGrid().SelectedRows(intLoopCt).Selected = True Then

				'update counter
				intSuccess = intSuccess + 1

				Dim lstItem As ListViewItem
				lstItem = New ListViewItem
				lstItem.Text = String.Empty
				' GetFileName keeps only the last part of the stored path, so this column holds
				' the bare file name.
				lstItem.SubItems.Add(IO.Path.GetFileName(GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493800808)).Value))
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802125)).Value)
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802152)).Value)
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802180)).Value)
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802218)).Value)
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802035)).Value)
				' The blank subitem keeps the column that follows in its fixed position.
				lstItem.SubItems.Add(String.Empty)
				lstItem.SubItems.Add(String.Empty & GetSearchResultsGrid().SelectedRows(intLoopCt).Cells(StringTable.DecryptString(493802259)).Value)
				GetFileList().Items.Add(lstItem)
				' The item just added is last in the collection, so Count - 1 picks it out for
				' colouring.
				GetFileList().Items(GetFileList().Items.Count - 1).BackColor = Color.DimGray
				GetFileList().Items(GetFileList().Items.Count - 1).ForeColor = Color.WhiteSmoke


			End If


		Next

		'led the user know now many they selected
		GetStatusLabel2().Text = intSuccess.ToString & StringTable.DecryptString(493812877)

	End Sub

	''' <summary>
	''' After a Yes/No confirmation, this runs one ExecuteScalar command per selected row, built
	''' from a StringTable prefix and the row's id, and then reloads the dataset. The count reported
	''' is the number of commands issued, not the number of database rows affected.
	''' </summary>
	Private Sub RemoveSelectedFromLibrary()

		Dim eintMsgBoxResult As MsgBoxResult = MsgBox(StringTable.DecryptString(493812945), vbYesNo, StringTable.DecryptString(493812764))


		If eintMsgBoxResult = vbNo Then Exit Sub
		Dim intLoopCt As Int32 = 0
		Dim intDeleteCt As Integer = 0
		Dim bolResult As Boolean = False


		Me.Cursor = Cursors.WaitCursor

		GetStatusLabel2().Text = StringTable.DecryptString(493812796)
		' DoEvents lets the status label repaint before the loop below holds the UI thread.
		System.Windows.Forms.Application.DoEvents()

		For Each lrow As DataGridViewRow In GetSearchResultsGrid().SelectedRows

			Dim lobjResult As Object = Nothing

			'update the db
			lobjResult = _library.ExecuteScalar(StringTable.DecryptString(493812804) & CLng(lrow.Cells(StringTable.DecryptString(493800725)).Value))
			intLoopCt = intLoopCt + 1
		Next

		'clear my dataset which will update the listview
		GetAudioLibrary02().Clear()
		'grab all the records again
		Dim dsLibrary As DataSet = GetAudioLibrary02()
		' The dataset is cleared and then refilled in the same object, and the cast back to
		' dsAudioLibrary requires that object to be of that type.
		_library.FillDataSet(dsLibrary, StringTable.DecryptString(493812192), StringTable.DecryptString(493768519))
		SetAudioLibrary02(CType(dsLibrary, dsAudioLibrary))

		Me.Cursor = Cursors.Arrow

		GetStatusLabel2().Text = intLoopCt.ToString & StringTable.DecryptString(493813151)
		System.Windows.Forms.Application.DoEvents()


	End Sub


	''' <summary>
	''' Works like RemoveSelectedFromLibrary, but it first requires a grid selection, and for each
	''' row it sets one column to True through UpdateRow instead of running a command.
	''' </summary>
	Private Sub ClearSelectedTags()

		If Not IsDataGridViewSelection(GetSearchResultsGrid()) Then Exit Sub
		Dim eintMsgBoxResult As MsgBoxResult = MsgBox(StringTable.DecryptString(493813178), vbYesNo, StringTable.DecryptString(493813220))


		If eintMsgBoxResult = vbNo Then Exit Sub
		Dim intLoopCt As Int32 = 0
		Dim intDeleteCt As Integer = 0
		Dim bolResult As Boolean = False

		Me.Cursor = Cursors.WaitCursor

		GetStatusLabel2().Text = StringTable.DecryptString(493813003)
		System.Windows.Forms.Application.DoEvents()

		For Each lrow As DataGridViewRow In GetSearchResultsGrid().SelectedRows


			Dim efields() As SqliteDatabase.ColumnValue = Nothing

			' This is a one-element array at index 0, so UpdateRow receives exactly one column for
			' each row.
			efields = New SqliteDatabase.ColumnValue(0) {}
			efields(0).ColumnName = StringTable.DecryptString(493813074)
			efields(0).Value = True


			'update the db
			_library.UpdateRow(StringTable.DecryptString(493758586), StringTable.DecryptString(493813063) & CLng(lrow.Cells(StringTable.DecryptString(493800725)).Value), efields)

			intLoopCt = intLoopCt + 1
		Next

		'clear my dataset which will update the listview
		GetAudioLibrary02().Clear()
		'grab all the records again
		Dim dsLibrary As DataSet = GetAudioLibrary02()
		_library.FillDataSet(dsLibrary, StringTable.DecryptString(493812192), StringTable.DecryptString(493768519))
		SetAudioLibrary02(CType(dsLibrary, dsAudioLibrary))

		Me.Cursor = Cursors.Arrow

		GetStatusLabel2().Text = intLoopCt.ToString & StringTable.DecryptString(493813119)
		System.Windows.Forms.Application.DoEvents()

	End Sub

	''' <summary>
	''' Appends one media list item per selected row. Each item holds the path as its text, a fixed
	''' StringTable value, the file name and six cell values, then cover and lyrics indicators read
	''' from the file, then four blank subitems.
	''' </summary>
	Private Sub FillTagListView()
		'add selected files to the media player listview

		Dim intAddedCt As Integer = 0
		Dim intLoopCt As Integer = 0
		Dim bolResult As Boolean = False


		For intLoopCt = GetSearchResultsGrid().SelectedRows.Count - 1 To 0 Step -1

			Dim activeRow As DataGridViewRow = GetSearchResultsGrid().SelectedRows(intLoopCt)

			intAddedCt = intAddedCt + 1

			Dim lstItem As ListViewItem
			lstItem = New ListViewItem

			lstItem.Text = CStr(activeRow.Cells(StringTable.DecryptString(493800808)).Value)

			lstItem.SubItems.Add(StringTable.DecryptString(493757798))
			lstItem.SubItems.Add(Utilities.GetFileNameFromPath(CStr(activeRow.Cells(StringTable.DecryptString(493800808)).Value)))

			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802125)).Value) 'Artist
			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802152)).Value) 'Album
			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802180)).Value)
			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802218)).Value)
			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802028)).Value) 'Year
			lstItem.SubItems.Add(String.Empty & activeRow.Cells(StringTable.DecryptString(493802057)).Value)

			Dim pAlbumArt As TagEditor = Nothing

			Try
				' If opening or reading the file throws, the catch adds two empty subitems in
				' place of the indicators, so every item keeps the same column count.
				pAlbumArt = New TagEditor(CStr(activeRow.Cells(StringTable.DecryptString(493800808)).Value))
				pAlbumArt.ReadTags()
				pAlbumArt.LoadCover()

				' The cover image itself is kept in the item's Tag, and the indicator column only
				' marks that a cover exists.
				If Not pAlbumArt.GetCover() Is Nothing Then
					lstItem.Tag = pAlbumArt.GetCover()
					lstItem.SubItems.Add(StringTable.DecryptString(493759120))
				Else
					lstItem.SubItems.Add(String.Empty)
				End If

				' The lyrics indicator is set only when GetLyrics returns a non-empty string.
				If pAlbumArt.GetLyrics().Length > 0 Then
					lstItem.SubItems.Add(StringTable.DecryptString(493759120))
				Else
					lstItem.SubItems.Add(String.Empty)
				End If

			Catch ex As Exception
				lstItem.SubItems.Add(String.Empty)
				lstItem.SubItems.Add(String.Empty)
			Finally
				pAlbumArt.Dispose()
				pAlbumArt = Nothing
			End Try

			' These four blank subitems fill out the trailing columns of each item.
			lstItem.SubItems.Add(String.Empty)
			lstItem.SubItems.Add(String.Empty)
			lstItem.SubItems.Add(String.Empty)
			lstItem.SubItems.Add(String.Empty)


			GetMediaFileList().Items.Add(lstItem)

		Next

		GetStatusLabel2().Text = intAddedCt.ToString & StringTable.DecryptString(493814425)

	End Sub

	''' <summary>
	''' Runs one fixed scalar command against the library, then clears and refills the dataset the
	''' same way the remove and clear methods do, with status messages before and after.
	''' </summary>
	Private Sub ReloadLibrary()

		Me.Cursor = Cursors.WaitCursor
		GetStatusLabel2().Text = StringTable.DecryptString(493814462)
		System.Windows.Forms.Application.DoEvents()

		Dim lobjReturn As Object = _library.ExecuteScalar(StringTable.DecryptString(493814480))

		GetAudioLibrary02().Clear()
		Dim dsLibrary As DataSet = GetAudioLibrary02()
		_library.FillDataSet(dsLibrary, StringTable.DecryptString(493812192), StringTable.DecryptString(493768519))
		SetAudioLibrary02(CType(dsLibrary, dsAudioLibrary))

		Me.Cursor = Cursors.Arrow

		GetStatusLabel2().Text = StringTable.DecryptString(493814513)

		System.Windows.Forms.Application.DoEvents()

	End Sub

	''' <summary>
	''' Opens the multi-edit dialog prefilled from one selected row. When the dialog returns the
	''' group result, it applies the edited values to every selected file, grid row and database
	''' row, in the same steps ApplyRowToSelected uses.
	''' </summary>
	Private Sub EditSelectedTags()


		'tag edit
		'check if grid is populated

		If IsDataGridViewSelection(GetSearchResultsGrid()) = False Then Exit Sub

		Dim lfrmEditTagMulti As New frmEditTagMulti

		'get last file in list for best defaults
		Dim intLastItemInList As Integer = GetSearchResultsGrid().SelectedRows.Count - 1

		lfrmEditTagMulti.Artist = String.Empty & GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493802125)).Value
		lfrmEditTagMulti.Album = String.Empty & GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493802152)).Value
		lfrmEditTagMulti.Year = String.Empty & GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493802028)).Value
		lfrmEditTagMulti.V1Genre = String.Empty & GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493802057)).Value
		lfrmEditTagMulti.V2Genre = String.Empty & GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493802085)).Value
		' ParentFolder is the last segment of the directory that holds the file named in the path
		' cell.
		lfrmEditTagMulti.ParentFolder = Utilities.GetLastPathSegment(Utilities.GetDirectoryPath(CStr(GetSearchResultsGrid().SelectedRows(intLastItemInList).Cells(StringTable.DecryptString(493800808)).Value)))

		' ShowDialog blocks until the dialog closes, and only after that is FormResult read.
		lfrmEditTagMulti.ShowDialog()

		' Any other result skips all writing, but the dialog is still disposed and the grid
		' refocused below.
		If lfrmEditTagMulti.FormResult = frmEditTagMulti.EditResult.blnProcess_Changes_To_Group Then

			'loop through all selected size and update grid
			Me.Cursor = Cursors.WaitCursor

			For intLoopCt As Integer = (GetSearchResultsGrid().SelectedRows.Count - 1) To 0 Step -1

				Dim activeRow As DataGridViewRow = GetSearchResultsGrid().SelectedRows(intLoopCt)

				Dim objSearch As New TagEditor(CStr(activeRow.Cells(StringTable.DecryptString(493800808)).Value))
				objSearch.ReadTags()

				If lfrmEditTagMulti.Artist <> objSearch.GetArtist() Then
					objSearch.SetArtist(lfrmEditTagMulti.Artist)
				End If

				If lfrmEditTagMulti.Album <> objSearch.GetAlbum() Then
					objSearch.SetAlbum(lfrmEditTagMulti.Album)
				End If

				'if the year has changed, set new year
				If lfrmEditTagMulti.Year <> objSearch.GetYear() Then
					objSearch.SetYear(lfrmEditTagMulti.Year)
				End If

				If lfrmEditTagMulti.V1Genre <> objSearch.GetGenre() Then
					objSearch.SetId3v1Genre(lfrmEditTagMulti.V1Genre)
				End If

				If lfrmEditTagMulti.V2Genre <> objSearch.GetId3v2Genre() Then
					objSearch.SetId3v2Genre(lfrmEditTagMulti.V2Genre)
				End If
				objSearch.WriteTags()
				objSearch.Dispose()

				'      updage my grid with new values
				activeRow.Cells(StringTable.DecryptString(493802125)).Value = lfrmEditTagMulti.Artist
				activeRow.Cells(StringTable.DecryptString(493802152)).Value = lfrmEditTagMulti.Album
				activeRow.Cells(StringTable.DecryptString(493802028)).Value = lfrmEditTagMulti.Year
				activeRow.Cells(StringTable.DecryptString(493802057)).Value = lfrmEditTagMulti.V1Genre
				activeRow.Cells(StringTable.DecryptString(493802085)).Value = lfrmEditTagMulti.V2Genre
				' This status value comes from a different StringTable entry than the one
				' ApplyRowToSelected writes, and it is repeated in efields(5) so the grid and the
				' database match.
				activeRow.Cells(StringTable.DecryptString(493800797)).Value = StringTable.DecryptString(493814498)


				Dim lngAffectedCt As Integer = -1
				Dim efields(5) As SqliteDatabase.ColumnValue

				efields(0).ColumnName = StringTable.DecryptString(493759477)
				efields(0).Value = lfrmEditTagMulti.Artist
				efields(1).ColumnName = StringTable.DecryptString(493759254)
				efields(1).Value = lfrmEditTagMulti.Album
				efields(2).ColumnName = StringTable.DecryptString(493759348)
				efields(2).Value = lfrmEditTagMulti.Year
				efields(3).ColumnName = StringTable.DecryptString(493759277)
				efields(3).Value = lfrmEditTagMulti.V1Genre
				efields(4).ColumnName = StringTable.DecryptString(493759321)
				efields(4).Value = lfrmEditTagMulti.V2Genre
				efields(5).ColumnName = StringTable.DecryptString(493759442)
				efields(5).Value = StringTable.DecryptString(493814498)

				lngAffectedCt = _library.UpdateRow(StringTable.DecryptString(493758586), StringTable.DecryptString(493811754) & CLng(activeRow.Cells(StringTable.DecryptString(493800725)).Value), efields)

			Next


			Me.Cursor = Cursors.Arrow

		End If

		' Both branches reach this point, so the dialog is released and focus goes back to the
		' grid whether or not changes were applied.
		lfrmEditTagMulti.Dispose()
		GetSearchResultsGrid().Focus()

	End Sub


End Class
