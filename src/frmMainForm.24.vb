' Lookup results are shown and edited in the results list, and the list's check boxes are kept
' under code control. Background callers mark an item as in progress through MarkItemOnUiThread;
' ApplyResultToItem then fills the columns that the option check boxes allow and may start a
' thread for a genre lookup. That thread hands its answer back through Invoke and the shared
' _lookupState field. The context menu handlers remove items and copy or paste tags and cover
' images between items, the clipboard and the preview picture. Wherever Checked is set in code,
' _isFiltered is raised first, because the check handlers otherwise restore the item's earlier
' check state.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class frmMainForm
	Inherits Form

	#Region "Declarations"
	#End Region

	#Region "Process Handler"

	Private Sub MarkItemOnUiThread(ByVal name As String)
		Try
			' Invoke runs MarkItemProcessed on the form's UI thread and blocks until it returns;
			' any exception, such as one thrown once the form's handle is gone, is discarded.
			Me.Invoke(New MarkItemDelegate(AddressOf MarkItemProcessed), name)
		Catch ex As Exception

		End Try
	End Sub

	Private Sub MarkItemProcessed(ByVal name As String)
		' FindItemWithText returns the first item whose text begins with name, so a name that is
		' the prefix of an earlier item's text finds that item instead.
		Dim item As ListViewItem = GetResultsList().FindItemWithText(name)

		If item IsNot Nothing Then
			item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493814808)
			' PaleTurquoise marks the item as being worked on; ApplyResultToItem sets it back to
			' White whether or not the lookup succeeded.
			item.BackColor = Color.PaleTurquoise
		End If

		GetStatusLabel2().Text = StringTable.DecryptString(493814798) & name & StringTable.DecryptString(493758948)
	End Sub

	''' <summary>
	''' Runs on the UI thread. The progress value reaches the progress control even when no item
	''' matches name.
	''' </summary>
	Private Sub ApplyResultToItem(ByVal name As String, ByVal progress As Integer, ByVal result As ItemLookupClient.LookupResult)
		Dim item As ListViewItem = GetResultsList().FindItemWithText(name)

		If item IsNot Nothing Then
			If result.Success Then
				' Raising _isFiltered makes ItemCheckChanging and ItemCheckedChanged return at
				' once, so this check is not reverted.
				_isFiltered = True
				item.Checked = True
				_isFiltered = False

				' All three found sources give the same status text; only failed and unknown
				' sources differ.
				Select Case result.Source
					Case ItemLookupClient.ResultSource.fromConsole
						item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493814845)
					Case ItemLookupClient.ResultSource.fromSearch
						item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493814845)
					Case ItemLookupClient.ResultSource.fromLastfm
						item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493814845)
					Case ItemLookupClient.ResultSource.failed
						item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493815628)
					Case Else
						item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493760198)
				End Select

				' Each option check box controls one column, and an unchecked box leaves that
				' column's existing text alone. Note that ItemId goes into the artist column.
				If GetTenthCheckBox().Checked Then
					item.SubItems(GetAutoLookupArtistColumn().Index).Text = result.ItemId
				End If

				If GetNinthCheckBox().Checked Then
					item.SubItems(GetAutoLookupAlbumColumn().Index).Text = result.Title
				End If

				If GetSeventhCheckBox().Checked Then
					item.SubItems(GetAutoLookupTrackNumberColumn().Index).Text = Utilities.ToStringOrEmpty(result.Number)
				End If

				If GetSixthCheckBox().Checked Then
					item.SubItems(GetAutoLookupTrackTitleColumn().Index).Text = result.Name
				End If

				If GetEighthCheckBox().Checked Then
					Dim yearText As String = String.Empty

					Try
						' CDate throws on text it can't read as a date, and the Catch then blanks
						' the column. For example, a Group of "2004-05-17" gives the year text
						' "2004".
						Dim releaseDate As DateTime = CDate(result.Group)
						Dim releaseYear As Integer = releaseDate.Year
						yearText = releaseYear.ToString()
						item.SubItems(GetAutoLookupYearColumn().Index).Text = yearText
					Catch ex As Exception
						item.SubItems(GetAutoLookupYearColumn().Index).Text = String.Empty
					End Try
				End If

				If GetFifthCheckBox().Checked Then
					item.SubItems(GetAutoLookupGenreColumn().Index).Text = result.Category
				End If

				If GetFourthCheckBox().Checked Then
					' In dontretrieve mode Icon is preferred over ImageLarge, and in retrieve mode
					' ImageSmall over Icon. The chosen image is cloned into Tag. In any other mode
					' both the column and the Tag are left unchanged.
					If GetNavigator().GetSecondaryMode() = ItemLookupClient.SecondaryMode.dontretrieve Then
						If result.Icon IsNot Nothing Then
							' The new artwork text depends on what the column already shows: one
							' particular value is replaced by one string, and anything else by
							' another.
							If item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493759120) Then
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
							Else
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
							End If
							item.Tag = result.Icon.Clone()
						ElseIf result.ImageLarge IsNot Nothing Then
							If item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493759120) Then
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
							Else
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
							End If
							item.Tag = result.ImageLarge.Clone()
						Else
							item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493814825)
						End If
					ElseIf GetNavigator().GetSecondaryMode() = ItemLookupClient.SecondaryMode.retrieve Then
						If result.ImageSmall IsNot Nothing Then
							If item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493759120) Then
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
							Else
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
							End If
							item.Tag = result.ImageSmall.Clone()
						ElseIf result.Icon IsNot Nothing Then
							If item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493759120) Then
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
							Else
								item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
							End If
							item.Tag = result.Icon.Clone()
						Else
							item.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493814825)
						End If
					End If
				End If

				If GetThirdCheckBox().Checked Then
					' RunTagWorker reads this field when it starts on its own thread, and
					' SetWorkerStatus writes into Item later, so the field holds the key, name and
					' item of the latest result that started a worker.
					_lookupState = New ListItemRecord()
					_lookupState.Key = result.ItemId
					_lookupState.Value = result.Name
					_lookupState.Item = item

					Dim worker As New Thread(New ThreadStart(AddressOf RunTagWorker))
					worker.Start()
				End If

				If GetSecondCheckBox().Checked Then
					If result.Options IsNot Nothing AndAlso result.Options.Count > 0 Then
						Dim optionText As String = String.Empty

						' Blank or whitespace-only entries are skipped, and a separator string is
						' appended after each entry that is kept.
						For Each entry As String In result.Options
							If Len(Trim(entry)) > 0 Then
								optionText = optionText & entry & StringTable.DecryptString(493760240)
							End If
						Next

						If Len(Trim(optionText)) > 0 Then
							' Three characters are cut from the end of the joined text before it
							' is written. If every entry was blank, the column keeps its old text.
							optionText = Strings.Left(optionText, Len(optionText) - 3)
							item.SubItems(GetAutoLookupComposersColumn().Index).Text = optionText
						End If
					Else
						item.SubItems(GetAutoLookupComposersColumn().Index).Text = String.Empty
					End If
				End If

				' With the first option unchecked, the list shows check boxes so results can be
				' saved later with the buttons. With it checked, SaveItemTags writes the item at
				' once and the list's check boxes are hidden.
				If Not GetFirstCheckBox().Checked Then
					GetResultsList().CheckBoxes = True
				Else
					SaveItemTags(item)

					If GetResultsList().CheckBoxes Then
						GetResultsList().CheckBoxes = False
					End If
				End If
			Else
				item.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493815628)
			End If

			item.BackColor = Color.White
		End If

		' Set after every result, whether it succeeded or failed and whether or not an item was
		' found.
		GetExtraItem().SetValue(progress)
	End Sub

	''' <summary>
	''' Runs on a worker thread started by ApplyResultToItem. An empty genre produces no UI update,
	''' and exceptions from the lookup or from Invoke are discarded.
	''' </summary>
	Private Sub RunTagWorker()
		Dim lookup As New GenreLookup(_lookupState.Key, _lookupState.Value)

		Try
			lookup.LookupGenre()

			If lookup.Genre().Length > 0 Then
				Me.Invoke(New NameCallback(AddressOf SetWorkerStatus), lookup.Genre())
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub SetWorkerStatus(ByVal text As String)
		If text.Length > 0 Then
			' The worker's genre result goes into the lyrics content column, and the release PUID
			' column gets a fixed string.
			Me._lookupState.Item.SubItems(Me.GetAutoLookupReleasePuidColumn().Index).Text = StringTable.DecryptString(493759120)
			_lookupState.Item.SubItems(GetAutoLookupLyricsContentColumn().Index).Text = text
		End If
	End Sub

	Private Sub ShowBusyStatus()
		Me.GetStatusLabel2().Text = StringTable.DecryptString(493814865)
		' DoEvents lets the label repaint before the caller carries on with work on the UI thread.
		Application.DoEvents()
	End Sub

	''' <summary>
	''' Resets the run UI. The save buttons appear only when the list shows check boxes and the
	''' first option (saving during the run) is off.
	''' </summary>
	Private Sub UpdateProcessingState(ByVal success As Boolean)
		Me.GetFirstButton().Text = StringTable.DecryptString(493805713)

		If Me.GetResultsList().CheckBoxes AndAlso Not Me.GetFirstCheckBox().Checked Then
			GetSecondButton().Visible = True
			GetThirdButton().Visible = True
		End If

		GetExtraItem().SetValue(0)
		GetExtraItem().Visible = False
		GetThirdLabel().Visible = False

		If success Then
			GetStatusLabel2().Text = StringTable.DecryptString(493814861)
		Else
			GetStatusLabel2().Text = StringTable.DecryptString(493814885)
		End If
	End Sub

	#End Region

	#Region "Listview Context Menu"

	''' <summary>
	''' With an empty list the context menu is cancelled, so none of the item actions below run
	''' without items.
	''' </summary>
	Private Sub ContextMenuOpening(ByVal sender As Object, ByVal e As CancelEventArgs)
		If Me.GetResultsList().Items.Count = 0 Then
			e.Cancel = True
		Else
			e.Cancel = False
		End If
	End Sub

	Private Sub RemoveSelectedItems3(ByVal sender As Object, ByVal e As EventArgs)
		' BeginUpdate and EndUpdate hold back repainting until all selected items are removed.
		GetResultsList().BeginUpdate()

		For Each i As ListViewItem In GetResultsList().SelectedItems
			i.Remove()
		Next

		GetResultsList().EndUpdate()

		' Once the list is empty, the buttons, the cover preview and the loaded item count are
		' reset together.
		If GetResultsList().Items.Count = 0 Then
			GetSecondButton().Visible = False
			GetThirdButton().Visible = False

			GetFirstPictureBox().Image = Nothing
			Call AppGlobals.MainForm.GetResultsList().SetItemCount(0)
		End If

		Application.DoEvents()
	End Sub

	Private Sub CopyItemClick(ByVal sender As Object, ByVal e As EventArgs)
		Call Me.CaptureFocusedItem()
	End Sub

	Private Sub PasteTagsClick(ByVal sender As Object, ByVal e As EventArgs)
		Call Me.PasteTagsToSelected()
	End Sub

	''' <summary>
	''' A clone goes to the clipboard, so later changes to the preview image do not alter what was
	''' copied.
	''' </summary>
	Private Sub CopyCoverImageClick(ByVal sender As Object, ByVal e As EventArgs)
		If Me.GetFirstPictureBox().Image Is Nothing Then
			MsgBox(StringTable.DecryptString(493774368))
			Exit Sub
		Else
			Clipboard.SetImage(CType(Me.GetFirstPictureBox().Image.Clone, Image))
		End If
	End Sub

	Private Sub PasteCoverImageClick(ByVal sender As Object, ByVal e As EventArgs)
		Call Me.PasteCoverImage()
	End Sub

	Private Sub MarkSelectedAsPending(ByVal sender As Object, ByVal e As EventArgs)
		GetResultsList().BeginUpdate()

		For Each objItem As ListViewItem In GetResultsList().SelectedItems
			objItem.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493757798)
		Next

		GetResultsList().EndUpdate()
	End Sub

	Private Sub EditSelectedItem2(ByVal sender As Object, ByVal e As EventArgs)
		' Only the first selected item feeds the tag editor. The editor receives its artist and
		' album plus a fixed search query before its form state is restored.
		If Not IsListViewSelection(GetResultsList()) Then
			Exit Sub
		End If

		Dim focusedListViewItem As ListViewItem = GetResultsList().SelectedItems(0)

		GetTagEditor().SetArtistName(focusedListViewItem.SubItems(GetAutoLookupArtistColumn().Index).Text)
		GetTagEditor().SetAlbumTitle(focusedListViewItem.SubItems(GetAutoLookupAlbumColumn().Index).Text)
		GetTagEditor().SetSearchQuery(StringTable.DecryptString(493811468))

		Call GetTagEditor().RestoreFormState()
	End Sub

	''' <summary>
	''' Every item is selected one at a time, with DoEvents after each so the list repaints during
	''' long selections.
	''' </summary>
	Private Sub SelectAllItems2(ByVal sender As Object, ByVal e As EventArgs)
		If GetResultsList().Items.Count = 0 Then
			MsgBox(StringTable.DecryptString(493807624))
		Else
			Dim tmpLI As New ListViewItem

			If GetResultsList().Items.Count > 0 Then
				For Each tmpLI In GetResultsList().Items
					tmpLI.Selected = True
					Application.DoEvents()
				Next
			End If
		End If
	End Sub

	Private Sub CopyCoverImageMenuClick(ByVal sender As Object, ByVal e As EventArgs)
		If Me.GetFirstPictureBox().Image Is Nothing Then
			MsgBox(StringTable.DecryptString(493774368))
			Exit Sub
		Else
			Clipboard.SetImage(CType(Me.GetFirstPictureBox().Image.Clone, Image))
		End If
	End Sub

	''' <summary>
	''' Unlike the Paste Cover menu handler, this one requires a selection first. PasteCoverImage on
	''' its own would still update the preview with nothing selected.
	''' </summary>
	Private Sub PasteCoverImageWithCheck(ByVal sender As Object, ByVal e As EventArgs)
		If Me.GetResultsList().SelectedItems.Count = 0 Then
			MsgBox(StringTable.DecryptString(493815228))
			Exit Sub
		End If

		Call Me.PasteCoverImage()
	End Sub

	Private Sub CaptureFocusedItem()
		' A clone is stored, so later edits to the focused item do not change what
		' PasteTagsToSelected writes.
		_copiedItem = CType(GetResultsList().FocusedItem.Clone(), ListViewItem)
	End Sub

	''' <summary>
	''' Copies the artist, album, year and genre from the captured item into every selected item,
	''' then marks each as changed and checked.
	''' </summary>
	Private Sub PasteTagsToSelected()
		If _copiedItem Is Nothing Then
			MsgBox(StringTable.DecryptString(493815264))
			Exit Sub
		End If

		Dim fResult As Boolean = False

		For Each objItem As ListViewItem In GetResultsList().SelectedItems
			objItem.SubItems(GetAutoLookupArtistColumn().Index).Text = _copiedItem.SubItems(GetAutoLookupArtistColumn().Index).Text
			objItem.SubItems(GetAutoLookupAlbumColumn().Index).Text = _copiedItem.SubItems(GetAutoLookupAlbumColumn().Index).Text
			objItem.SubItems(GetAutoLookupYearColumn().Index).Text = _copiedItem.SubItems(GetAutoLookupYearColumn().Index).Text
			objItem.SubItems(GetAutoLookupGenreColumn().Index).Text = _copiedItem.SubItems(GetAutoLookupGenreColumn().Index).Text

			If _copiedItem.Tag IsNot Nothing Then
				' The Tag object itself is assigned, so all pasted items share one image rather
				' than separate copies.
				objItem.Tag = _copiedItem.Tag

				If CType(objItem.Tag, Image) IsNot Nothing Then
					If objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493759120) Then
						objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
					Else
						objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
					End If
				End If
			End If

			objItem.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493763424)

			Me._isFiltered = True
			objItem.Checked = True
			Me._isFiltered = False

			' fResult becomes True only if at least one item was selected, so the list check boxes
			' and save buttons appear only then.
			fResult = True
		Next

		If fResult Then
			GetResultsList().CheckBoxes = True

			GetSecondButton().Visible = True
			GetThirdButton().Visible = True
		End If
	End Sub

	Friend Sub PasteCoverImage()
		If Clipboard.GetImage Is Nothing Then
			MsgBox(StringTable.DecryptString(493774456))
			Exit Sub
		End If

		' The preview gets its own clone of the clipboard image.
		GetFirstPictureBox().Image = CType(Clipboard.GetImage.Clone, Image)

		Dim fResult As Boolean = False

		For Each objItem As ListViewItem In GetResultsList().SelectedItems
			' > Detect Album Art
			Dim blnWasSet As Boolean = (Not objItem.Tag Is Nothing)

			' Each item gets a separate clone taken from a fresh Clipboard.GetImage call. The
			' status then records whether the item already had a Tag before the paste.
			objItem.Tag = Clipboard.GetImage.Clone
			objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)

			If blnWasSet Then
				objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493762370)
				objItem.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493815182)
			Else
				objItem.SubItems(GetAutoLookupHasArtworkColumn().Index).Text = StringTable.DecryptString(493764129)
				objItem.SubItems(GetStatusColumn().Index).Text = StringTable.DecryptString(493815198)
			End If

			_isFiltered = True
			objItem.Checked = True
			_isFiltered = False

			fResult = True
		Next

		If fResult Then
			GetResultsList().CheckBoxes = True

			GetSecondButton().Visible = True
			GetThirdButton().Visible = True
		End If
	End Sub

	#End Region

	#Region "Event Handlers"

	''' <summary>
	''' Records in _isClosing whether the item was checked before this change. ItemCheckedChanged
	''' then writes that value back, so a check change not wrapped in _isFiltered is undone.
	''' </summary>
	Private Sub ItemCheckChanging(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
		If _isFiltered Then
			Exit Sub
		End If

		_isClosing = CBool(IIf(e.CurrentValue = CheckState.Checked, True, False))
	End Sub

	Private Sub ItemCheckedChanged(ByVal sender As Object, ByVal e As ItemCheckedEventArgs)
		If _isDragging Or _isFiltered Then
			Exit Sub
		End If

		' Setting Checked here raises the check events again. _isDragging stops ItemCheckedChanged
		' from running again, so it cannot recurse. For example, a click that checks an unchecked
		' item first stores False, and the item then ends up unchecked again.
		_isDragging = True
		e.Item.Checked = _isClosing
		_isDragging = False
	End Sub

	Private Sub ListViewMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
		' Only clicks with X between 5 and 15 pixels act, the area of the item's check box. The
		' item under the point is found through CallByName on sender, using a member name kept in
		' StringTable.
		If e.X > 4 AndAlso e.X < 16 Then
			Dim clickedItem As ListViewItem = CType(CallByName(sender, StringTable.DecryptString(493815081), CallType.Get, e.X, e.Y), ListViewItem)

			If clickedItem Is Nothing Then
				Exit Sub
			End If

			GetResultsList().FocusedItem.Selected = False
			clickedItem.Selected = True
			clickedItem.Focused = True

			' The toggle is wrapped in _isFiltered, so the check handlers accept this change
			' instead of reverting it.
			_isFiltered = True

			If clickedItem.Checked Then
				clickedItem.Checked = False
			Else
				clickedItem.Checked = True
			End If

			_isFiltered = False
		End If
	End Sub

	#End Region

End Class
