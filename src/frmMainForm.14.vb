' Shortcut actions for the play list view, each acting on the rows currently selected. Most follow
' one pattern: leave when nothing is selected, snapshot the selection through RecordUndoValues on
' the player control, then hand the work to one of two helpers. The first helper is
' _statusReporter, which pastes a value into the rows. The second is a short-lived TrackListEditor
' built over the SelectedItems collection, which edits fields or renames, moves or copies files.
' The rename dialogs take the snapshot only after the user confirms, and the four folder actions
' share one folder browser and keep the last chosen folder in Settings.FourthText.
Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Listview Shortcut Functions"

    ''' <summary>
    ''' Each SetStatusForSelection action follows the same order: exit quietly on an empty
    ''' selection, call RecordUndoValues with the selection, paste one fixed value, then return focus to the
    ''' list.
    ''' </summary>
    Private Sub SetStatusForSelectionFirst()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        ' Recording first means the values captured are the ones the rows hold before the paste
        ' changes them.
        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493759477))

        ' Returning focus here lets the next shortcut act on the list again without a click.
        GetPlayListView().Focus()

    End Sub

    Private Sub ShowSingleOrMultipleStatus()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        ' With three rows selected intCount is 3, so PasteIntoRows runs. With one row the fixed
        ' value is pasted. A count of 0 would skip both pastes after the undo snapshot was already
        ' taken.
        Dim intCount As Integer = ListViewSelectionItemCount(GetPlayListView())

        If intCount = 1 Then
            _statusReporter.PasteValues(StringDecryptor.DecryptString(493759456))
        ElseIf intCount > 1 Then
            _statusReporter.PasteIntoRows()
        End If

        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionSecond()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493763061))

        GetPlayListView().Focus()

    End Sub

    Private Sub PasteClipboardImage()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        ' Clipboard.GetImage returns Nothing when the clipboard holds no image, so the user is
        ' told before any tag is touched. Unlike the pastes around it, this action takes no undo
        ' snapshot.
        If Clipboard.GetImage Is Nothing = True Then
            MsgBox("Please Copy an Image to the clipboard and try again. ")
            Exit Sub
        End If

        Try
            ' The tag write comes first; if it throws, the assignment below is skipped and the
            ' picture box keeps its previous image.
            _statusReporter.SetImageToSelection()
            ' Clone gives the picture box its own Image object rather than the one just read from
            ' the clipboard.
            GetLogoPictureBox().Image = CType(Clipboard.GetImage.Clone, System.Drawing.Image)

        Catch ex As Exception
            MsgBox("Error writing cover to file tag. " & ex.Message)
        End Try

        ' Reached on success and after a caught error alike, so focus always returns to the list
        ' once an image was on the clipboard.
        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionThird()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493759254))

        GetPlayListView().Focus()

    End Sub

    Private Sub ConfirmAndSetStatusByName()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        ' The paste runs only when the stored text matches the value being pasted, and otherwise
        ' the message is shown and RecordUndoValues is never called.
        If _statusReporter.GetStoredText() <> StringDecryptor.DecryptString(493759348) Then
            MsgBox(StringDecryptor.DecryptString(493809977))
            Exit Sub
        End If

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493759348))

        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionFourth()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493759277))

        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionFifth()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteSequentially()

        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionSixth()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493758526))

        GetPlayListView().Focus()

    End Sub

    Private Sub ValidateStatusAndSet()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        ' When GetAnchorItem returns Nothing, the method leaves before the undo snapshot, so
        ' ApplyAnchorToSelection only runs with an anchor present.
        If _statusReporter.GetAnchorItem() Is Nothing Then
            MsgBox(StringDecryptor.DecryptString(493810035))
            Exit Sub
        End If

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.ApplyAnchorToSelection()

        GetPlayListView().Focus()

    End Sub

    Private Sub SetStatusForSelectionSeventh()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        _statusReporter.PasteValues(StringDecryptor.DecryptString(493759307))

        GetPlayListView().Focus()

    End Sub

    Private Sub ApplyCaseOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        ' A fresh TrackListEditor wraps the live SelectedItems collection for this single call.
        ' Setting st to Nothing afterwards only drops the local reference.
        Dim st As New TrackListEditor(lst)
        ' Unlike the paste actions, these editor actions do not move focus back to the list when
        ' they finish.
        st.SplitPathIntoFields(True, True, True)
        st = Nothing

    End Sub

    Private Sub ApplyFormatOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.ParseLeadingNumbers()
        st = Nothing

    End Sub

    Private Sub ApplyStyleOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.FillFolderNameField()
        st = Nothing

    End Sub

    Private Sub ApplyTrimOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.FormatTrackNumbers()
        st = Nothing

    End Sub

    Private Sub BulkRenameSelectedFiles(ByVal p_strFileName As String)

        ' The count is checked directly instead of through IsListViewSelection, so a single
        ' selected row is refused as well as none.
        If GetPlayListView().SelectedItems.Count < 2 Then
            MsgBox("At least 2 files must be selected.")
            Exit Sub
        End If

        ' Only the first selected row supplies the folder shown in the dialog, while the rename
        ' below works over the whole selection.
        Dim strFilePath As String = Utilities.GetDirectoryPath(GetPlayListView().SelectedItems.Item(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)

        Dim frm As New frmBulkRenameFiles()

        ' Len gives 0 for both an empty string and Nothing, so either one falls back to the first
        ' row's file name.
        If Len(p_strFileName) > 0 Then
            frm.OrgFilename = p_strFileName
        Else
            frm.OrgFilename = Utilities.GetFileNameFromPath(GetPlayListView().SelectedItems.Item(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)
        End If

        frm.FilePath = strFilePath
        frm.SelectedItemsCount = GetPlayListView().SelectedItems.Count
        frm.ShowDialog()

        ' Any other dialog result leaves the files and the undo history untouched, and the status
        ' text is never set.
        If frm.FormResult = frmBulkRenameFiles.BulkRenameResult.ReNameResults Then

            SetStatus("Renaming Files ", True)

            ' The dialog's choices are copied into locals before the snapshot, then passed
            ' unchanged to RenameSequentially.
            Dim strNewFileName As String = frm.NewFileName
            Dim blnAppendMode As Boolean = frm.AppendMode
            Dim strDigitMask As String = frm.DigitMask
            Dim strMaskSeparator As String = frm.MaskSeparator
            Dim iNumberStep As Integer = frm.NumberStep

            ' RecordUndoValues runs only after the user confirms, just before the files are renamed.
            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
            Dim st As New TrackListEditor(lst)
            st.RenameSequentially(strDigitMask, iNumberStep, blnAppendMode, strMaskSeparator, strNewFileName)
            st = Nothing

            ' Clearing the status here pairs with the SetStatus call above; both happen only on
            ' the confirmed path.
            SetStatus(String.Empty, False)

        End If

    End Sub

    ''' <summary>
    ''' This is a dialog box for renaming the first selected file
    ''' </summary>
    Private Sub RenameSelectedFile()

        ' Zero rows is refused; with one or more, only the first row's file name seeds the dialog.
        If GetPlayListView().SelectedItems.Count = 0 Then
            MsgBox("No Files Selected for Renaming. Please Try Again.")
            Exit Sub
        End If

        Dim frm As New frmRenameFile()
        frm.FileName = Utilities.GetFileNameFromPath(GetPlayListView().SelectedItems.Item(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)

        ' Apply (or a confirmed move or close) renames the file of the row the dialog shows.
        AddHandler frm.CommitFileRenameToListViewItem, Sub(index As Integer) RenameRowFile(GetPlayListView().Items(index), frm.FileName)

        ' The handler reads frm.FileName when the event fires, so it renames to whatever name the
        ' dialog holds at that moment, not the one set before ShowDialog.
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Renames the row's file on disk to strNewFileName and points the row at it.
    ''' </summary>
    Private Sub RenameRowFile(ByVal lstItem As ListViewItem, ByVal strNewFileName As String)

        ' The stored full path is split into folder and name so both the source and the target
        ' path can be rebuilt with a backslash separator.
        Dim strFilePath As String = Utilities.GetDirectoryPath(lstItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        Dim strName As String = Utilities.GetFileNameFromPath(lstItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)

        ' The undo snapshot covers the selected rows and is taken before the move.
        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Try

            ' When GetFilePath matches strName, the list control is stopped before the file is
            ' moved.
            If GetListControl().GetFilePath() = strName Then
                GetListControl().Stop()
            End If

            Dim fiOrg As New FileInfo(strFilePath & "\" & strName)
            ' FileInfo.MoveTo throws if the source is missing or the target already exists. The
            ' Catch then writes the message into the status column, and the path columns keep
            ' their old values.
            fiOrg.MoveTo(strFilePath & "\" & strNewFileName)

            ' The row's columns change only after MoveTo has succeeded.
            lstItem.SubItems(GetTaggingFullFileNameColumn().Index).Text = strFilePath & "\" & Trim(strNewFileName)
            lstItem.SubItems(GetTaggingFileNameColumn().Index).Text = Trim(strNewFileName)
            lstItem.SubItems(GetTaggingStatusColumn().Index).Text = "Renamed"

        Catch ex As Exception

            lstItem.SubItems(GetTaggingStatusColumn().Index).Text = "Error: " & ex.Message

        End Try

    End Sub

    Private Sub ApplyCompactOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.RenameWithIndexPrefix()
        st = Nothing

    End Sub

    ''' <summary>
    ''' This renames selected files with a number value
    ''' </summary>
    Private Sub RenameFilesWithNumbering(ByVal p_intNumber As Integer)

        If GetPlayListView().SelectedItems.Count < 2 Then
            MsgBox("At least 2 files must be selected.")
            Exit Sub
        End If

        Dim frm As New frmRenameFilesWithNumber()

        frm.ShowDialog()

        If frm.FormResult = frmRenameFilesWithNumber.RenameDialogResult.ReNameResults Then

            SetStatus("Renaming Files ", True)

            ' The dialog's StartingValue becomes the seed passed to RenumberFiles, together with a
            ' second argument of 0.
            Dim IntSeedValue As Integer = frm.StartingValue

            GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

            Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
            Dim st As New TrackListEditor(lst)
            st.RenumberFiles(IntSeedValue, 0)
            st = Nothing

            SetStatus(String.Empty, False)

        End If

    End Sub

    Private Sub ApplyPadOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.RenameWithTrackPrefix()
        st = Nothing

    End Sub

    Private Sub ApplyReplaceOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.RenameWithGroupPrefix()
        st = Nothing

    End Sub

    Private Sub ApplyInsertOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().RecordUndoValues(GetPlayListView().SelectedItems)

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        st.RenameWithFullPrefix()
        st = Nothing

    End Sub

    ''' <summary>
    ''' Moves Selected Files to a user defined directory. 
    ''' </summary>
    Private Sub ChooseFolderForFirstAction()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        ' Settings.FourthText holds the last folder chosen by any of the four folder actions, and
        ' it preselects that folder in the shared browser.
        If Settings.FourthText.Length > 0 Then
            GetFolderBrowser().SelectedPath = Settings.FourthText
        End If

        Dim dlgResults As Windows.Forms.DialogResult = GetFolderBrowser().ShowDialog

        ' Cancel clears SelectedPath so the shared browser does not open on this folder next time,
        ' but the stored setting keeps its value.
        If dlgResults = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowser().SelectedPath = String.Empty
            Exit Sub
        Else
            ' An OK with an empty path does nothing. Otherwise the folder is saved to the setting
            ' before the move starts.
            If GetFolderBrowser().SelectedPath.Length > 0 Then
                Settings.FourthText = GetFolderBrowser().SelectedPath
                Me.Cursor = Cursors.WaitCursor
                GetStatusLabel2().Text = "Moving Files to Folder: " & GetFolderBrowser().SelectedPath & " "

                ' No undo snapshot is taken before files are moved to the folder.
                Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
                Dim st As New TrackListEditor(lst)
                st.MoveFilesToFolder(GetFolderBrowser().SelectedPath)
                st = Nothing

                Me.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    Private Sub ChooseFolderForSecondAction()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        If Settings.FourthText.Length > 0 Then
            GetFolderBrowser().SelectedPath = Settings.FourthText
        End If

        Dim dlgResults As Windows.Forms.DialogResult = GetFolderBrowser().ShowDialog

        If dlgResults = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowser().SelectedPath = String.Empty
            Exit Sub
        Else
            If GetFolderBrowser().SelectedPath.Length > 0 Then
                Settings.FourthText = GetFolderBrowser().SelectedPath
                Me.Cursor = Cursors.WaitCursor
                ' The status label gets a fixed prefix followed by the chosen path.
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493811698) & GetFolderBrowser().SelectedPath & " "

                Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
                Dim st As New TrackListEditor(lst)
                ' Same flow as the file move above, but the editor's MoveFoldersToFolder is called
                ' with the chosen path.
                st.MoveFoldersToFolder(GetFolderBrowser().SelectedPath)
                st = Nothing

                Me.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    Private Sub ApplyRemoveOptionsToSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim st As New TrackListEditor(lst)
        ' Like the folder actions, this editor call runs without an undo snapshot.
        st.MoveFilesIntoSubfolders()
        st = Nothing

    End Sub

    ''' <summary>
    ''' Copies Selected Files to a user defined directory. 
    ''' </summary>
    Private Sub ChooseFolderForThirdAction()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        If Settings.FourthText.Length > 0 Then
            GetFolderBrowser().SelectedPath = Settings.FourthText
        End If

        Dim dlgResults As Windows.Forms.DialogResult = GetFolderBrowser().ShowDialog

        If dlgResults = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowser().SelectedPath = String.Empty
            Exit Sub
        Else
            If GetFolderBrowser().SelectedPath.Length > 0 Then
                Settings.FourthText = GetFolderBrowser().SelectedPath
                Me.Cursor = Cursors.WaitCursor
                ' The folder choice is stored the same way as for the moves, so a later move opens
                ' on the folder used for this copy.
                GetStatusLabel2().Text = "Copying to Folder: " & GetFolderBrowser().SelectedPath & " "

                Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
                Dim st As New TrackListEditor(lst)
                st.CopyFilesToFolder(GetFolderBrowser().SelectedPath)
                st = Nothing

                Me.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    Private Sub ChooseFolderForFourthAction()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        If Settings.FourthText.Length > 0 Then
            GetFolderBrowser().SelectedPath = Settings.FourthText
        End If

        Dim dlgResults As Windows.Forms.DialogResult = GetFolderBrowser().ShowDialog

        If dlgResults = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowser().SelectedPath = String.Empty
            Exit Sub
        Else
            If GetFolderBrowser().SelectedPath.Length > 0 Then
                Settings.FourthText = GetFolderBrowser().SelectedPath
                Me.Cursor = Cursors.WaitCursor
                ' The status text is the same as the plain copy; only the editor call differs,
                ' using CopyFilesToFolderWithTags.
                GetStatusLabel2().Text = "Copying to Folder: " & GetFolderBrowser().SelectedPath & " "

                Dim lst As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
                Dim st As New TrackListEditor(lst)
                st.CopyFilesToFolderWithTags(GetFolderBrowser().SelectedPath)
                st = Nothing

                Me.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    Private Sub DownloadTextContent()

        Dim client As System.Net.WebClient

        Try
            ' Any exception from creating the client or from DownloadString is caught and ignored,
            ' so a failed request shows nothing to the user.
            client = New System.Net.WebClient()
            Dim strContent As String = client.DownloadString(StringDecryptor.DecryptString(493811695))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ApplyTagsFromSelection()

        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub
        ' A closed window has disposed its presenter, so a new one is made from the stored settings.
        If GetBrowser().IsDisposed() Then LoadAlbumLookupSettings()

        ' Only the first selected item is used, and columns two and three are passed to the album lookup
        ' (artist, album) before its window is shown.
        Dim lstItem As ListViewItem = GetPlayListView().SelectedItems.Item(0)

        ' The artist and album columns of that first row are read by their column indexes, so the
        ' column order in the view does not matter.
        GetBrowser().SetArtistName(lstItem.SubItems(GetTaggingArtistColumn().Index).Text)
        GetBrowser().SetAlbumTitle(lstItem.SubItems(GetTaggingAlbumColumn().Index).Text)
        ' RestoreFormState runs after both values are set, so they are already in place when it is
        ' called.
        GetBrowser().RestoreFormState()

    End Sub

#End Region

End Class
