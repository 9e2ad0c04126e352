' Edit-menu and clipboard handlers for the main form's play list view; each one acts on the
' current selection. Nearly every edit handler follows the same path: check the selection with
' IsListViewSelection, optionally show a modal dialog, prune the selected items with
' PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection, build a TrackListEditor over
' SelectedItems, call one editor operation, and then return focus to the list. Two form fields,
' _isDirty and _isBusy, carry dialog choices from one invocation to the next. Three advisory flags
' in SettingsHolder.Settings decide whether a confirmation dialog appears before a destructive
' removal. The clipboard handlers first record a stored text on _statusReporter and then call one
' of its copy methods.
Option Strict On
Option Explicit On
Option Infer Off

Partial Public Class frmMainForm
    Inherits Form

#Region " Private Declarations "

#End Region

#Region " Edit Menu Handlers "

    ''' <summary>
    ''' Seeds the dialog from the comments column of the first selected item only. The editor,
    ''' however, is built over the whole SelectedItems collection, so with three rows selected the
    ''' text of row one is shown and the result is written to all three. Nothing is written when the
    ''' dialog is not confirmed with OK.
    ''' </summary>
    Private Sub EditTagComments()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmEditComments As New frmEditTagComments
        vFrmEditComments.Comments = GetPlayListView().SelectedItems(0).SubItems(GetTaggingCommentsColumn().Index).Text

        vFrmEditComments.ShowDialog()

        If vFrmEditComments.FormResult = frmEditTagComments.EditResult.OK Then
            ' The list view text is read again rather than cached, so confirming with OK on
            ' unchanged text skips the purge and the write entirely.
            If vFrmEditComments.Comments <> CStr(GetPlayListView().SelectedItems(0).SubItems(GetTaggingCommentsColumn().Index).Text) Then
                ' The purge runs before the editor is constructed, so the editor is built from the
                ' selection as it stands after pruning; the same order holds in every handler that
                ' purges.
                GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

                Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

                ' The edited comment text is passed to SetLyrics, and ApplyPendingEdits follows
                ' it; EditTagGrouping uses the same setter-then-apply pair.
                lvEditor.SetLyrics(vFrmEditComments.Comments)
                lvEditor.ApplyPendingEdits()
                lvEditor = Nothing
            End If
        End If

        ' Forms shown with ShowDialog are not disposed when they close, so each handler disposes
        ' its dialog itself once the result has been read.
        vFrmEditComments.Dispose()

        GetPlayListView().Focus()
    End Sub

    Private Sub ApplyTagsWithFirstOptions()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmInsertText As New InsertTextDialog(InsertTextDialog.InsertMode.Copyright)
        ' Restores the radio choice from the last confirmed run, so the dialog reopens in the
        ' state the user left it.
        vFrmInsertText.SetSavedRadioChoice(_isDirty)
        vFrmInsertText.ShowDialog()

        ' Cancel and NoItemSelected are treated alike: the dialog is disposed and the handler
        ' exits before any edit, leaving _isDirty at its previous value. Because Or does not
        ' short-circuit, GetResult is called twice.
        If vFrmInsertText.GetResult() = InsertTextDialog.CloseAction.Cancel Or vFrmInsertText.GetResult() = InsertTextDialog.CloseAction.NoItemSelected Then vFrmInsertText.Dispose() : Exit Sub
        ' The radio choice is saved only after a confirmed close, and the saved value is also what
        ' gets passed to ApplyNumberedNames below.
        _isDirty = vFrmInsertText.GetSavedRadioChoice()

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        Dim vDelimitedValed As String = String.Empty
        ' With the separator option on, SharedState.SharedValue is placed after the inserted text,
        ' so an inserted value X becomes X followed by that separator.
        If vFrmInsertText.GetUseSeparator() = True Then
            vDelimitedValed = vFrmInsertText.GetInsertedValue() & SharedState.SharedValue

        Else
            vDelimitedValed = vFrmInsertText.GetInsertedValue()
        End If

        lvEditor.ApplyNumberedNames(_isDirty, vDelimitedValed)
        lvEditor = Nothing

        vFrmInsertText.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Same flow as ApplyTagsWithFirstOptions, but in EncodedBy mode, without restoring or saving a
    ''' radio choice, and with the result sent to PrependFileNameText.
    ''' </summary>
    Private Sub ApplyTagsWithSecondOptions()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmInsertText As New InsertTextDialog(InsertTextDialog.InsertMode.EncodedBy)
        vFrmInsertText.ShowDialog()

        If vFrmInsertText.GetResult() = InsertTextDialog.CloseAction.Cancel Or vFrmInsertText.GetResult() = InsertTextDialog.CloseAction.NoItemSelected Then vFrmInsertText.Dispose() : Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        Dim vDelimitedValed As String = String.Empty
        ' The separator goes after the inserted value here as well, keeping it between the new
        ' text and whatever follows it.
        If vFrmInsertText.GetUseSeparator() = True Then
            vDelimitedValed = vFrmInsertText.GetInsertedValue() & SharedState.SharedValue

        Else
            vDelimitedValed = vFrmInsertText.GetInsertedValue()
        End If

        lvEditor.PrependFileNameText(vDelimitedValed)
        lvEditor = Nothing

        vFrmInsertText.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Uses the append dialog instead of the insert dialog and sends the result to AppendToGenre;
    ''' cancelling or having no selection exits before any edit.
    ''' </summary>
    Private Sub ApplyTagPrefixOrSuffix()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmAppendText As New AppendTextForm(AppendTextForm.AppendMode.EncodedBy)

        vFrmAppendText.ShowDialog()

        If vFrmAppendText.GetOutcome() = AppendTextForm.DialogOutcome.Cancel Or vFrmAppendText.GetOutcome() = AppendTextForm.DialogOutcome.NoItemSelected Then vFrmAppendText.Dispose() : Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        Dim vDelimitedValed As String = String.Empty
        ' The order is reversed compared with the insert handlers: the separator comes first and
        ' the appended value after it, so an appended value Y becomes the separator followed by Y.
        If vFrmAppendText.GetUseSeparator() = True Then
            vDelimitedValed = SharedState.SharedValue & vFrmAppendText.GetAppendedValue()

        Else
            vDelimitedValed = vFrmAppendText.GetAppendedValue()
        End If

        lvEditor.AppendToGenre(vDelimitedValed)
        lvEditor = Nothing

        vFrmAppendText.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Mirrors EditTagComments, but uses the grouping column and the grouping dialog, and writes
    ''' through SetCopyright.
    ''' </summary>
    Private Sub EditTagGrouping()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmEditTagGrouping As New frmEditTagGrouping
        ' The grouping text comes from the column at GetTaggingGroupingColumn's index on the first
        ' selected item.
        vFrmEditTagGrouping.Grouping = CStr(GetPlayListView().SelectedItems(0).SubItems(GetTaggingGroupingColumn().Index).Text)

        vFrmEditTagGrouping.ShowDialog()

        If vFrmEditTagGrouping.FormResult = frmEditTagGrouping.DialogOutcome.OK Then
            ' As with comments, only a confirmed change that differs from the first selected
            ' item's current text triggers the purge and the edit.
            If vFrmEditTagGrouping.Grouping <> CStr(GetPlayListView().SelectedItems(0).SubItems(GetTaggingGroupingColumn().Index).Text) Then
                GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

                Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

                lvEditor.SetCopyright(vFrmEditTagGrouping.Grouping)
                lvEditor.ApplyPendingEdits()
                lvEditor = Nothing
            End If
        End If

        vFrmEditTagGrouping.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' The confirmation gate starts with vProceed as False; only a Yes answer, or the advisory
    ''' being switched off, lets RemoveAllTags run.
    ''' </summary>
    Private Sub RemoveAllTagsWithAdvisory()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vProceed As Boolean = False

        If SettingsHolder.Settings().AdvisoryRemoveAllTags = True Then
            ' The two dialog strings are decrypted from numeric keys at run time; the final False
            ' is passed through to ConfirmDialog unchanged.
            Dim vFRMMessageCheck As New ConfirmDialog( _
                                    StringDecryptor.DecryptString(493810557), _
                                    StringDecryptor.DecryptString(493809890), False)
            ' The design size is set before ShowDialog; each advisory handler uses its own width
            ' and the same height of 160.
            vFRMMessageCheck.SetDesignWidth(450)
            vFRMMessageCheck.SetDesignHeight(160)
            vFRMMessageCheck.ShowDialog()

            If vFRMMessageCheck.GetResult() = ConfirmChoice.Yes Then
                vProceed = True
            End If

            ' The don't-show-again box is read whatever the answer was. A user who ticks it and
            ' answers No gets no removal this time, but every later call skips the dialog and
            ' removes straight away.
            If vFRMMessageCheck.GetDontShowAgainChecked() = True Then
                SettingsHolder.Settings().AdvisoryRemoveAllTags = False
                ' Saving right away persists the switched-off advisory even if the application
                ' exits before any other settings write.
                SettingsHolder.Settings().Save()
            End If
            vFRMMessageCheck.Dispose()
        Else
            vProceed = True
        End If

        If vProceed = True Then
            ' No purge runs in this handler, so the editor is built directly from SelectedItems as
            ' they are.
            Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

            lvEditor.RemoveAllTags()
            lvEditor = Nothing
        End If

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Same confirmation gate as RemoveAllTagsWithAdvisory, keyed on AdvisoryRemoveLyrics; once
    ''' confirmed it calls ClearSecondTagField.
    ''' </summary>
    Private Sub RemoveLyricsWithAdvisory()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vProceed As Boolean = False

        If SettingsHolder.Settings().AdvisoryRemoveLyrics = True Then
            Dim vFRMMessageCheck As New ConfirmDialog( _
                StringDecryptor.DecryptString(493809684), _
                StringDecryptor.DecryptString(493809783), False)
            vFRMMessageCheck.SetDesignWidth(320)
            vFRMMessageCheck.SetDesignHeight(160)
            vFRMMessageCheck.ShowDialog()

            If vFRMMessageCheck.GetResult() = ConfirmChoice.Yes Then
                vProceed = True
            End If

            ' As above, ticking the box switches the advisory off and saves it, independent of
            ' whether the answer was Yes.
            If vFRMMessageCheck.GetDontShowAgainChecked() = True Then
                SettingsHolder.Settings().AdvisoryRemoveLyrics = False
                SettingsHolder.Settings().Save()
            End If
            vFRMMessageCheck.Dispose()
        Else
            vProceed = True
        End If

        If vProceed = True Then
            Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

            lvEditor.ClearSecondTagField()
            lvEditor = Nothing
        End If

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Public, unlike the other edit handlers. It uses the same gate keyed on
    ''' AdvisoryRemoveArtwork, calls ClearFirstTagField and then clears the logo picture box image.
    ''' </summary>
    Public Sub EditRemoveArtwork()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vProceed As Boolean = False
        If SettingsHolder.Settings().AdvisoryRemoveArtwork = True Then
            Dim vFRMMessageCheck As New ConfirmDialog( _
                StringDecryptor.DecryptString(493809771), _
                StringDecryptor.DecryptString(493773149), False)
            vFRMMessageCheck.SetDesignWidth(325)
            vFRMMessageCheck.SetDesignHeight(160)
            vFRMMessageCheck.ShowDialog()

            If vFRMMessageCheck.GetResult() = ConfirmChoice.Yes Then
                vProceed = True
            End If

            If vFRMMessageCheck.GetDontShowAgainChecked() = True Then
                SettingsHolder.Settings().AdvisoryRemoveArtwork = False
                SettingsHolder.Settings().Save()
            End If
            vFRMMessageCheck.Dispose()
        Else
            vProceed = True
        End If

        If vProceed = True Then
            Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

            ' The preview is cleared only when the removal actually runs; a declined confirmation
            ' leaves both the tags and the picture untouched.
            lvEditor.ClearFirstTagField()
            lvEditor = Nothing

            ' Also remove it from preview picture
            GetLogoPictureBox().Image = Nothing
        End If

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' The three case handlers differ only in the CaseMode they pass: Title, FileName or All. None
    ''' of them shows a dialog or moves focus back to the list.
    ''' </summary>
    Private Sub ConvertTagCaseOne()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyCaseRule(TrackListEditor.CaseMode.Title)
        lvEditor = Nothing
    End Sub

    Private Sub ConvertTagCaseTwo()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyCaseRule(TrackListEditor.CaseMode.FileName)
        lvEditor = Nothing
    End Sub

    Private Sub ConvertTagCaseTen()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyCaseRule(TrackListEditor.CaseMode.All)
        lvEditor = Nothing
    End Sub

    ''' <summary>
    ''' ApplyTagFlagL through ApplyTagFlagS each pass True to a different TrackListEditor reformat
    ''' or reorder method; the rest of their flow is identical.
    ''' </summary>
    Private Sub ApplyTagFlagL()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatArtistNames(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagM()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatAlbumNames(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagN()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        ' Calls ReorderArticleTitles, where its neighbours call reformat methods.
        lvEditor.ReorderArticleTitles(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagO()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatAllTagFields(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagP()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatArtistAndAlbum(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagQ()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatAlbumAndTitle(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagR()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        ' Calls ReorderArticleAlbums, the album counterpart of the call in ApplyTagFlagN.
        lvEditor.ReorderArticleAlbums(True)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagFlagS()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ReformatAllTagFieldsAlt(True)
        lvEditor = Nothing
    End Sub

    ''' <summary>
    ''' Only an OK result leads to the purge and to ApplyReplaceRules; any other result just
    ''' disposes the dialog.
    ''' </summary>
    Private Sub TrimSpecialChars()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmTrimSpecialCharct As New frmTrimSpecialChars

        vFrmTrimSpecialCharct.ShowDialog()

        If vFrmTrimSpecialCharct.FormResult = frmTrimSpecialChars.TrimResult.OK Then
            GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

            Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

            ' The dialog object itself is passed to the editor, so it has to stay undisposed until
            ' this call returns, which is why Dispose comes after the If block.
            lvEditor.ApplyReplaceRules(vFrmTrimSpecialCharct)
            lvEditor = Nothing
        End If
        vFrmTrimSpecialCharct.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Performs find-and-replace across the selected tracks, limited to the fields the dialog
    ''' enables.
    ''' </summary>
    Private Sub ReplaceTextInTags()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vFrmReplaceText As New frmReplaceText()

        ' _isBusy holds the first-occurrence-only choice between runs; it seeds the dialog here
        ' and is overwritten only after an OK close.
        vFrmReplaceText.ReplaceFirstOccurrenceOnly = _isBusy

        vFrmReplaceText.ShowDialog()

        If vFrmReplaceText.FormResult = frmReplaceText.ReplaceOutcome.OK Then
            _isBusy = vFrmReplaceText.ReplaceFirstOccurrenceOnly

            GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

            Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

            ' All seven arguments come from the dialog: the search and replacement text, four
            ' field switches for artist, album, title and file name, and the first-occurrence
            ' flag.
            lvEditor.ApplyFindReplace _
                (vFrmReplaceText.OrgText, _
                vFrmReplaceText.NewText, _
                vFrmReplaceText.ApplyToArtist, _
                vFrmReplaceText.ApplyToAlbum, _
                vFrmReplaceText.ApplyToTitle, _
                vFrmReplaceText.ApplyToFileName, _
                vFrmReplaceText.ReplaceFirstOccurrenceOnly)
            lvEditor = Nothing
        End If
        vFrmReplaceText.Dispose()

        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' The preset handlers differ only in the TextCaseField passed: Artist, Title, Genre, Comment,
    ''' AlbumArtist, FileName or All.
    ''' </summary>
    Private Sub ApplyTagPresetOne()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.Artist)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetTwo()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.Title)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetThree()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.Genre)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetFour()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.Comment)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetFive()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.AlbumArtist)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetNine()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.FileName)
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagPresetTen()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ApplyTextCaseToFields(TrackListEditor.TextCaseField.All)
        lvEditor = Nothing
    End Sub

    ''' <summary>
    ''' ApplyTagActionX, Y, Z, A and B each purge the selection and then run one parameterless
    ''' editor method over the selected items.
    ''' </summary>
    Private Sub ApplyTagActionX()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.NumberRows()
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagActionY()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.NumberTracksByPosition()
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagActionZ()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.PrefixFileNamesWithNumber()
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagActionA()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.RenumberByFolder()
        lvEditor = Nothing
    End Sub

    ''' <summary>
    ''' Shows a single decrypted message with only an OK button.
    ''' </summary>
    Private Sub ShowNotAvailableMessage()
        MsgBox(StringDecryptor.DecryptString(493810117), MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Unlike every other handler in this file, it skips the selection check and builds
    ''' TrackListEditor with no arguments before calling SortByTrackNumber.
    ''' </summary>
    Private Sub RunParameterlessTagAction()
        Dim lvEditor As New TrackListEditor()

        lvEditor.SortByTrackNumber()
        lvEditor = Nothing
    End Sub

    Private Sub ApplyTagActionB()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        GetPlayerControl().PurgeNonExistentOrInvalidItemsFromSelectedItemsCollection(GetPlayListView().SelectedItems)

        Dim lvEditor As New TrackListEditor(GetPlayListView().SelectedItems)

        lvEditor.ClearTrackNumbers()
        lvEditor = Nothing
    End Sub

#End Region

#Region " Clipboard Handlers "

    ''' <summary>
    ''' Chooses the action by selection count. For one item it records and copies a cell using the
    ''' same decrypted string; for more than one it calls CopyPrimaryColumn; for a count of zero or
    ''' less it only moves focus.
    ''' </summary>
    Private Sub UpdateSelectionStatus()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim vSelectedCount As Integer = ListViewSelectionItemCount(GetPlayListView())
        If vSelectedCount = 1 Then
            _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759477))
            _statusReporter.CopyCell(StringDecryptor.DecryptString(493759477))
        ElseIf vSelectedCount > 1 Then
            _statusReporter.CopyPrimaryColumn()
        End If

        ' Focus is returned through AppGlobals.MainForm instead of the local GetPlayListView call
        ' used in the edit handlers.
        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' The clipboard handlers set the stored text before the copy call. Several of them pass the
    ''' same decrypted string to both SetStoredText and CopyCell, so the two always agree.
    ''' </summary>
    Private Sub ApplyStatusActionOne()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759456))
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493759456))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionTwo()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493763061))
        ' This handler uses CopySplitValues, which takes no argument, after setting the stored
        ' text.
        _statusReporter.CopySplitValues()

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionThree()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493810148))
        ' CaptureFocusedItem is used here in place of a copy call; the stored text is still set
        ' first.
        _statusReporter.CaptureFocusedItem()

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' The stored text is set before the image check, so it is recorded even when there is no
    ''' artwork to copy.
    ''' </summary>
    Private Sub CopyArtworkToClipboard()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493785495))

        ' With no preview image, a message is shown and the handler returns before the clipboard
        ' is touched and without refocusing the list.
        If GetLogoPictureBox().Image Is Nothing Then
            MsgBox(StringDecryptor.DecryptString(493774368), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Image.Clone gives the clipboard its own Image object, separate from the one the picture
        ' box keeps showing.
        Clipboard.SetImage(CType(GetLogoPictureBox().Image.Clone(), Image))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionFive()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759254))
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493759254))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionSix()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759348))
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493759348))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionSeven()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759277))
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493759277))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionEight()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759280))
        ' CopyColumnValues takes no argument, unlike the CopyCell calls around it.
        _statusReporter.CopyColumnValues()

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionNine()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493768557))
        ' CopyItemText follows the same record-then-copy order as the other clipboard handlers.
        _statusReporter.CopyItemText()

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionTen()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493758526))
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493758526))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

    Private Sub ApplyStatusActionEleven()
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        _statusReporter.SetStoredText(StringDecryptor.DecryptString(493759307))
        ' Same record-then-copy pattern as the other cell handlers, using its own decrypted key
        ' for both calls.
        _statusReporter.CopyCell(StringDecryptor.DecryptString(493759307))

        AppGlobals.MainForm.GetPlayListView().Focus()
    End Sub

#End Region

End Class
