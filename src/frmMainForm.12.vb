' Runs the main form's commands for loading files, selecting rows, saving, reloading and editing
' tags in the play list view. OpenFiles and OpenFolder pass the names chosen in the open dialog to
' a loader or scanner controller. They add that controller's ListViewItems to a list view and
' report either the count or a trial limit message in the status label. SaveAllTags and
' SaveSelectedTags send rows through TagWriter and call UpdateSavedBatch(False) once something was
' written; ReloadTags asks the user before discarding that batch state. Each edit command seeds a
' dialog from the first selected row, records undo values, then applies the dialog's values to
' every selected row through a TrackListEditor ending in ApplyPendingEdits.
Imports TagLib
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security
Imports System.Data.SQLite

Partial Public Class frmMainForm
    Inherits Form

#Region " Variables"

#End Region

#Region "Private Subs"
    ''' <summary>
    ''' Empties the play list view in two ways, clearing its Items and resetting its item count to
    ''' zero, then clears the tag fields with False.
    ''' </summary>
    Friend Sub ResetTagList()
        GetPlayListView().Items.Clear()

        AppGlobals.MainForm.GetPlayListView().SetItemCount(0)
        ClearTagFields(False)
    End Sub
    ''' <summary>
    ''' Writes the message to the second status label and switches the main form cursor between wait
    ''' and arrow. DoEvents lets the label and cursor repaint before a long loop on the UI thread
    ''' starts.
    ''' </summary>
    Friend Sub SetStatus(ByVal newMessage As String, ByVal isBusy As Boolean)
        AppGlobals.MainForm.GetStatusLabel2().Text = newMessage

        If isBusy Then
            AppGlobals.MainForm.Cursor = Cursors.WaitCursor
        Else
            AppGlobals.MainForm.Cursor = Cursors.Arrow
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' On Cancel the dialog's stored file name is cleared so the next ShowDialog starts without a
    ''' leftover selection.
    ''' </summary>
    Private Sub OpenFiles()
        Dim myResult As Windows.Forms.DialogResult
        Dim myDatagridCount As Integer

        myResult = GetFileOpenDialog().ShowDialog

        If myResult = Windows.Forms.DialogResult.Cancel Then
            GetFileOpenDialog().FileName = String.Empty
            Exit Sub
        End If

        If GetFileOpenDialog().FileNames.Length > 0 Then
            ' A new FileLoader built from the chosen names and Options.FirstFlag becomes the view
            ' controller. Its GetItems list is converted to a ListViewItem array so the play list
            ' view can take all rows in one AddRange.
            SetViewController(New FileLoader(GetFileOpenDialog().FileNames, Options.FirstFlag))
            GetPlayListView().Items.AddRange(CType(GetViewController().GetItems().ToArray(GetType(ListViewItem)), ListViewItem()))

            ' The trial message replaces the count only when no app state is set, the trial mode
            ' is the file load limit and the list holds at least FileLoadLimits(1) rows. For
            ' example, with a limit of 50 and 50 or more rows, the limit is shown instead of the
            ' processed count.
            If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm.GetPlayListView().GetItemCount() >= AppGlobals._paths.FileLoadLimits(1) Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493809448) + AppGlobals._paths.FileLoadLimits(1).ToString + StringDecryptor.DecryptString(493809474)
            Else
                GetStatusLabel2().Text = GetViewController().GetProcessedCount().ToString + StringDecryptor.DecryptString(493809528)
            End If

            ' When shared state holds entries after loading, the user is offered a report. On Yes
            ' it is saved into the data folder, and that same path is then passed to
            ' RunAsAdministrator.
            If AppGlobals._sharedState.GetCount() > 0 Then
                myDatagridCount = AppGlobals._sharedState.GetCount()
                If MsgBox(myDatagridCount.ToString + StringDecryptor.DecryptString(493808802), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808870)) = MsgBoxResult.Yes Then
                    AppGlobals._sharedState.SaveReport(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                    Utilities.RunAsAdministrator(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as OpenFiles, but builds a FileScanner2 as the playlist controller
    ''' and fills the file list view instead of the play list view, so the trial check counts that
    ''' view's Items.
    ''' </summary>
    Private Sub OpenFolder()
        Dim myResult As Windows.Forms.DialogResult
        Dim myDatagridCount As Integer

        myResult = GetFileOpenDialog().ShowDialog

        If myResult = Windows.Forms.DialogResult.Cancel Then
            GetFileOpenDialog().FileName = String.Empty
            Exit Sub
        End If
        If GetFileOpenDialog().FileNames.Length > 0 Then
            SetPlaylistController(New FileScanner2(GetFileOpenDialog().FileNames, Options.FirstFlag))
            GetFileListView().Items.AddRange(CType(GetPlaylistController().GetItems().ToArray(GetType(ListViewItem)), ListViewItem()))

            If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm.GetFileListView().Items.Count >= AppGlobals._paths.FileLoadLimits(1) Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493809448) + AppGlobals._paths.FileLoadLimits(1).ToString + StringDecryptor.DecryptString(493809474)
            Else
                GetStatusLabel2().Text = GetPlaylistController().GetLoadedCount().ToString + StringDecryptor.DecryptString(493809528)
            End If

            If AppGlobals._sharedState.GetCount() > 0 Then
                myDatagridCount = AppGlobals._sharedState.GetCount()

                If MsgBox(myDatagridCount.ToString + StringDecryptor.DecryptString(493808802), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808870)) = MsgBoxResult.Yes Then
                    AppGlobals._sharedState.SaveReport(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                    Utilities.RunAsAdministrator(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Selects every non-header row of the play list view; on an empty list it shows a message and
    ''' changes nothing.
    ''' </summary>
    Private Sub SelectAllItems()

        If GetPlayListView().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493809101), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' State.FirstFlag stays True for the whole loop and is reset only afterwards, so code
        ' reading it while the selection changes sees a bulk select in progress.
        State.FirstFlag = True

        Me.Cursor = Cursors.WaitCursor

        Dim roweditor As New ListViewItem

        If GetPlayListView().Items.Count > 0 Then

            For Each roweditor In GetPlayListView().Items
                If Not IsRowHeader(roweditor) Then
                    roweditor.Selected = True
                End If
                ' DoEvents runs once per row so the form keeps responding on long lists, which
                ' also lets other UI events run in the middle of the loop.
                Application.DoEvents()
            Next
        End If
        Me.Cursor = Cursors.Arrow
        State.FirstFlag = False
    End Sub

    ''' <summary>
    ''' Returns how many rows TagWriter reported as written. On an empty list it shows a message and
    ''' returns the Integer default of 0.
    ''' </summary>
    Friend Function SaveAllTags() As Integer
        If GetPlayListView().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493808907), MsgBoxStyle.OkOnly)
            Exit Function
        End If

        Call SetStatus(StringDecryptor.DecryptString(493808984), True)

        ' The first pass counts only rows the second pass will process: it skips header rows and
        ' rows whose status text equals either of two skip values, so the progress bar Maximum
        ' equals the number of steps.
        Dim myCounter As Integer = 0
        For Each row As ListViewItem In GetPlayListView().Items
            If Not IsRowHeader(row) Then
                If row.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493758860) Or row.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493809019) Then
                    Continue For
                End If
                myCounter += 1
            End If
        Next

        GetProgressBar().Maximum = myCounter
        GetProgressBar().Visible = True

        Dim myFinalTagCount As Integer = 0
        Dim myProgress As Integer = 0
        For Each row As ListViewItem In GetPlayListView().Items

            If Not IsRowHeader(row) Then

                If row.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493758860) OrElse row.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493809019) Then
                    Continue For
                End If

                ' Dir$ returns an empty string when no file matches, so a zero length means the
                ' file is missing. That row gets a status text instead of a write but still
                ' advances the progress.
                If Len(Dir$(row.SubItems(GetTaggingFullFileNameColumn().Index).Text, FileAttribute.Normal)) > 0 Then ' file exists
                    If TagWriter(row) Then
                        myFinalTagCount += 1
                    End If
                Else
                    row.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493808999)
                    Application.DoEvents()
                End If

                ' Progress counts every processed row, written or not. With 3 eligible rows and
                ' one missing file, the bar still reaches 3 while the returned count is 2.
                myProgress += 1

                ' A ProgressBar throws ArgumentOutOfRangeException when Value falls outside
                ' Minimum to Maximum.
                Try
                    GetProgressBar().Value = myProgress
                    Application.DoEvents()
                Catch ex As Exception
                    'Suppress Errors
                End Try

            End If

        Next

        ' The saved batch state changes only if at least one tag was written; it is left alone
        ' when every write failed or was skipped.
        If myFinalTagCount > 0 Then
            AppGlobals.MainForm.GetPlayListView().UpdateSavedBatch(False)
        End If

        GetProgressBar().Visible = False

        Call SetStatus(myFinalTagCount.ToString + StringDecryptor.DecryptString(493810181), False)

        GetPlayListView().Focus()

        Return myFinalTagCount
    End Function

    ''' <summary>
    ''' Writes tags for the selected non-header rows only. Unlike SaveAllTags, it skips on just one
    ''' status value, does not check that the file exists and shows no progress bar.
    ''' </summary>
    Private Sub SaveSelectedTags()

        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myCount As Integer = 0

        Call SetStatus(StringDecryptor.DecryptString(493810236), True)

        For Each selectRow As ListViewItem In GetPlayListView().SelectedItems
            If Not IsRowHeader(selectRow) Then
                If selectRow.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493758860) Then
                    Continue For
                End If
                If TagWriter(selectRow) Then
                    myCount += 1
                End If
            End If
        Next

        If myCount > 0 Then
            AppGlobals.MainForm.GetPlayListView().UpdateSavedBatch(False)
        End If

        Call SetStatus((myCount.ToString + StringDecryptor.DecryptString(493810181)), False)

        GetPlayListView().Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the play list through FileLoader.ReloadFromListView, then tries to put focus back
    ''' on the row that had it.
    ''' </summary>
    Private Sub ReloadTags()
        Select Case GetPlayListView().Items.Count
            Case 0
                MsgBox(StringDecryptor.DecryptString(493810249), MsgBoxStyle.OkOnly)
                Exit Sub

            Case Else
                ' When the list has a saved batch, the user must confirm. No leaves everything as
                ' it is; Yes resets the batch state and clears the player control's undo values
                ' before the reload.
                If AppGlobals.MainForm.GetPlayListView().HasSavedBatch() Then

                    If MsgBox(StringDecryptor.DecryptString(493810566), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    AppGlobals.MainForm.GetPlayListView().UpdateSavedBatch(False)
                    GetPlayerControl().ClearUndoValues()

                End If

        End Select

        If GetPlayListView().FocusedItem IsNot Nothing Then
            ' A clone of the focused item is kept in _lastFocusedItem so its column texts remain
            ' available after the reload replaces the rows.
            _lastFocusedItem = CType(GetPlayListView().FocusedItem.Clone, ListViewItem)
        End If

        Dim newTagList As FileLoader = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493810483)
            Application.DoEvents()

            newTagList = New FileLoader()
            newTagList.ReloadFromListView()

            GetStatusLabel2().Text = StringDecryptor.DecryptString(493810473)

            If Not _lastFocusedItem Is Nothing Then
                Dim myListViewItem As ListViewItem
                ' The row is looked up by the text of its series id column.
                ' FindItemWithText(String) searches item and subitem text by prefix, so the first
                ' row whose text starts with that value wins; when nothing matches, focus is not
                ' restored.
                myListViewItem = GetPlayListView().FindItemWithText(_lastFocusedItem.SubItems(GetTaggingSeriesIdColumn().Index).Text)
                If Not myListViewItem Is Nothing Then
                    Me.ActiveControl = GetPlayListView()
                    GetPlayListView().FocusedItem = myListViewItem
                    myListViewItem.Selected = True
                End If
            End If

        Catch ex As Exception
            ' Any failure during the reload is shown in the status label with the exception
            ' message instead of being raised.
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493810499) + ex.Message
        Finally
            ' The Finally block disposes the loader and restores the arrow cursor whether or not
            ' the reload succeeded.
            newTagList.Dispose()
            newTagList = Nothing
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Opens the multi-field dialog seeded from the first selected row. On Accepted it records undo
    ''' values for the whole selection, then writes the dialog's values to every selected row.
    ''' </summary>
    Private Sub EditMultipleTags()
        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        SetMultiEditWindow(New frmEditTagMulti)

        GetMultiEditWindow().Artist = GetPlayListView().SelectedItems(0).SubItems(GetTaggingArtistColumn().Index).Text
        GetMultiEditWindow().AlbumArtist = GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumArtistColumn().Index).Text
        GetMultiEditWindow().Album = GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumColumn().Index).Text
        ' Year and disc number pass through Utilities.ParseNumber before the UInteger conversion,
        ' so the column text is turned into a number first.
        GetMultiEditWindow().Year = CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingYearColumn().Index).Text), UInteger)
        GetMultiEditWindow().DiscNumber = CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingDiscNumberColumn().Index).Text), UInteger)
        GetMultiEditWindow().V1Genre = GetPlayListView().SelectedItems(0).SubItems(GetTaggingV1GenreColumn().Index).Text
        GetMultiEditWindow().V2Genre = GetPlayListView().SelectedItems(0).SubItems(GetTaggingV2GenreColumn().Index).Text
        ' The parent folder value is the last segment of the directory that holds the first
        ' selected file.
        GetMultiEditWindow().ParentFolder = Utilities.GetLastPathSegment(Utilities.GetDirectoryPath(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text))

        ' Navigational editing, and with it the track number and title, is enabled only when
        ' exactly one row is selected. With several rows, those per-track fields are neither
        ' seeded nor applied.
        If GetPlayListView().SelectedItems.Count = 1 Then
            GetMultiEditWindow().IsNavigationalEditingEnabled = True

            ' Track number text that cannot convert to UInteger, such as an empty cell, falls back
            ' to 0.
            Try
                GetMultiEditWindow().TrackNumber = CType(GetPlayListView().SelectedItems(0).SubItems(GetTaggingTrackNumberColumn().Index).Text, UInteger)
            Catch ex As Exception
                GetMultiEditWindow().TrackNumber = 0
            End Try

            GetMultiEditWindow().TrackTitle = GetPlayListView().SelectedItems(0).SubItems(GetTaggingTitleColumn().Index).Text

        ElseIf GetPlayListView().SelectedItems.Count > 1 Then

            GetMultiEditWindow().IsNavigationalEditingEnabled = False

        End If

        GetMultiEditWindow().Grouping = GetPlayListView().SelectedItems(0).SubItems(GetTaggingGroupingColumn().Index).Text
        GetMultiEditWindow().Composers = GetPlayListView().SelectedItems(0).SubItems(GetTaggingComposersColumn().Index).Text

        GetMultiEditWindow().ShowDialog()

        ' Undo values are recorded for the selection before any setter runs, and ApplyPendingEdits
        ' is the last call made on the editor.
        If GetMultiEditWindow().FormResult = frmEditTagMulti.EditResult.Accepted Then
            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            With New TrackListEditor(GetPlayListView().SelectedItems)
                .SetArtist(GetMultiEditWindow().Artist)
                .SetAlbum(GetMultiEditWindow().AlbumArtist)
                .SetTitle(GetMultiEditWindow().Album)
                .SetDiscNumber(GetMultiEditWindow().Year)
                .SetTrackNumber(GetMultiEditWindow().DiscNumber)
                .SetComposer(GetMultiEditWindow().V1Genre)
                .SetAlbumArtist(GetMultiEditWindow().V2Genre)
                .SetCopyright(GetMultiEditWindow().Grouping)

                ' The three remaining fields are passed on only when navigational editing was
                ' enabled, which means a single selected row.
                If GetMultiEditWindow().IsNavigationalEditingEnabled Then
                    .SetYear(GetMultiEditWindow().TrackNumber)
                    .SetGenre(GetMultiEditWindow().TrackTitle)
                    .SetComment(GetMultiEditWindow().Composers)
                End If

                .ApplyPendingEdits()
            End With
        End If

        GetMultiEditWindow().Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Applies the multi edit window's current values to the selected rows with the same setter
    ''' calls and undo recording as EditMultipleTags. It therefore needs GetMultiEditWindow to
    ''' return a window that has not been disposed.
    ''' </summary>
    Private Sub ApplyEditedTags(ByVal index As Integer)
        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        With New TrackListEditor(GetPlayListView().SelectedItems)
            .SetArtist(GetMultiEditWindow().Artist)
            .SetAlbum(GetMultiEditWindow().AlbumArtist)
            .SetTitle(GetMultiEditWindow().Album)
            .SetDiscNumber(GetMultiEditWindow().Year)
            .SetTrackNumber(GetMultiEditWindow().DiscNumber)
            .SetComposer(GetMultiEditWindow().V1Genre)
            .SetAlbumArtist(GetMultiEditWindow().V2Genre)
            .SetCopyright(GetMultiEditWindow().Grouping)

            If GetMultiEditWindow().IsNavigationalEditingEnabled Then
                .SetYear(GetMultiEditWindow().TrackNumber)
                .SetGenre(GetMultiEditWindow().TrackTitle)
                .SetComment(GetMultiEditWindow().Composers)
            End If

            .ApplyPendingEdits()
        End With
    End Sub

    ''' <summary>
    ''' Seeds the dialog with the first selected row's artist and album artist. On Accepted it
    ''' applies both to every selected row after recording undo values, even when neither value
    ''' changed.
    ''' </summary>
    Private Sub EditArtistTags()

        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTagArtist As New frmEditTagArtist

        myFrmTagArtist.Artist = GetPlayListView().SelectedItems(0).SubItems(GetTaggingArtistColumn().Index).Text
        myFrmTagArtist.AlbumArtist = GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumArtistColumn().Index).Text
        myFrmTagArtist.ShowDialog()

        If myFrmTagArtist.FormResult = frmEditTagArtist.DialogOutcome.Accepted Then
            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            With New TrackListEditor(GetPlayListView().SelectedItems)
                .SetArtist(myFrmTagArtist.Artist)
                .SetAlbum(myFrmTagArtist.AlbumArtist)
                .ApplyPendingEdits()
            End With
        End If

        myFrmTagArtist.Dispose()

        GetPlayListView().Focus()

    End Sub

    ''' <summary>
    ''' Same flow for the album artist column alone, which is also applied on Accepted without
    ''' comparing it to the current value.
    ''' </summary>
    Private Sub EditAlbumArtistTags()
        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTagArtist As New frmEditTagAlbumArtist
        myFrmTagArtist.AlbumArtist = GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumArtistColumn().Index).Text
        myFrmTagArtist.ShowDialog()

        If myFrmTagArtist.FormResult = frmEditTagAlbumArtist.AlbumArtistEditResult.Accepted Then
            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            With New TrackListEditor(GetPlayListView().SelectedItems)
                .SetAlbum(myFrmTagArtist.AlbumArtist)
                .ApplyPendingEdits()
            End With

        End If

        myFrmTagArtist.Dispose()

        GetPlayListView().Focus()

    End Sub

    ''' <summary>
    ''' Seeds album, year and disc number from the first selected row, with year and disc number
    ''' parsed the same way as in EditMultipleTags.
    ''' </summary>
    Private Sub EditAlbumTags()

        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTag As New frmEditTagAlbum
        myFrmTag.Album = GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumColumn().Index).Text
        myFrmTag.Year = CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingYearColumn().Index).Text), UInteger)
        myFrmTag.DiscNumber = CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingDiscNumberColumn().Index).Text), UInteger)

        myFrmTag.ShowDialog()

        If myFrmTag.FormResult = frmEditTagAlbum.EditResult.Accepted Then
            ' Undo values are recorded and edits applied only if at least one of the three values
            ' differs from the first selected row. For example, a Year cell parsing to 1999 and a
            ' dialog year of 1999 count as unchanged. Only the first row is compared, so when it
            ' already matches, the other selected rows stay as they are.
            If myFrmTag.Album <> GetPlayListView().SelectedItems(0).SubItems(GetTaggingAlbumColumn().Index).Text Or
                 myFrmTag.Year <> CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingYearColumn().Index).Text), UInteger) Or
                 myFrmTag.DiscNumber <> CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingDiscNumberColumn().Index).Text), UInteger) Then
                GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

                With New TrackListEditor(GetPlayListView().SelectedItems)
                    .SetTitle(myFrmTag.Album)
                    .SetDiscNumber(myFrmTag.Year)
                    .SetTrackNumber(myFrmTag.DiscNumber)
                    .ApplyPendingEdits()
                End With
            End If
        End If

        myFrmTag.Dispose()

        GetPlayListView().Focus()

    End Sub

    ''' <summary>
    ''' Seeds title and track number from the first selected row, with the track number parsed
    ''' through Utilities.ParseNumber.
    ''' </summary>
    Private Sub EditTrackTitleTags()
        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTag As New frmEditTagTrackTitle
        myFrmTag.TrackTitle = GetPlayListView().SelectedItems(0).SubItems(GetTaggingTitleColumn().Index).Text
        myFrmTag.TrackNumber = CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingTrackNumberColumn().Index).Text), UInteger)

        myFrmTag.ShowDialog()

        If myFrmTag.FormResult = frmEditTagTrackTitle.EditResult.Accepted Then
            ' The edit is applied only when the title or parsed track number differs from the
            ' first selected row; rows other than the first are never compared.
            If myFrmTag.TrackTitle <> GetPlayListView().SelectedItems(0).SubItems(GetTaggingTitleColumn().Index).Text Or
                 myFrmTag.TrackNumber <> CType(Utilities.ParseNumber(GetPlayListView().SelectedItems(0).SubItems(GetTaggingTrackNumberColumn().Index).Text), UInteger) Then
                GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

                With New TrackListEditor(GetPlayListView().SelectedItems)
                    .SetGenre(myFrmTag.TrackTitle)
                    .SetYear(myFrmTag.TrackNumber)
                    .ApplyPendingEdits()
                End With
            End If
        End If

        myFrmTag.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Seeds the composers text from the first selected row and applies it only when the dialog's
    ''' value differs from that row's text.
    ''' </summary>
    Private Sub EditComposersTags()
        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTag As New frmEditTagComposers
        myFrmTag.Composers = GetPlayListView().SelectedItems(0).SubItems(GetTaggingComposersColumn().Index).Text
        myFrmTag.ShowDialog()

        If myFrmTag.FormResult = frmEditTagComposers.DialogOutcome.Accepted Then
            If myFrmTag.Composers <> GetPlayListView().SelectedItems(0).SubItems(GetTaggingComposersColumn().Index).Text Then
                GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

                With New TrackListEditor(GetPlayListView().SelectedItems)
                    .SetComment(myFrmTag.Composers)
                    .ApplyPendingEdits()
                End With

            End If
        End If

        myFrmTag.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Seeds both genre columns, V1 and V2, from the first selected row. Like the artist editor, it
    ''' records undo values and applies on Accepted without checking for a change.
    ''' </summary>
    Private Sub EditGenreTags()
        If Not IsListViewSelection(GetPlayListView()) Then
            Exit Sub
        End If

        Dim myFrmTag As New frmEditTagGenre

        myFrmTag.V1Genre = GetPlayListView().SelectedItems(0).SubItems(GetTaggingV1GenreColumn().Index).Text
        myFrmTag.V2Genre = GetPlayListView().SelectedItems(0).SubItems(GetTaggingV2GenreColumn().Index).Text

        myFrmTag.ShowDialog()

        If myFrmTag.FormResult = frmEditTagGenre.FormResultKind.Accepted Then
            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            With New TrackListEditor(GetPlayListView().SelectedItems)
                .SetComposer(myFrmTag.V1Genre)
                .SetAlbumArtist(myFrmTag.V2Genre)
                .ApplyPendingEdits()
            End With
        End If

        myFrmTag.Dispose()

        GetPlayListView().Focus()
    End Sub

#End Region

End Class
