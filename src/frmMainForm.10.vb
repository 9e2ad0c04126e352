' Wires the main form's menu and button events to tag, status, artwork and file-renaming methods,
' and provides helpers that marshal progress and busy-state updates onto the form's UI thread.
' Most click handlers only forward to one parameterless method, so behaviour and validation live
' in those callees. A few handlers check the playlist first, requiring items, a selection, or at
' least two selected rows. The artwork handlers use the logo picture box as their image source and
' track the separate artwork window through the checked state of one menu item. The async helpers
' pass an object array through Invoke and the receiving methods unpack it by index, so argument
' order must match on both sides.
Imports System.CodeDom.Compiler
Imports Bass.Net
Imports NAudio
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The empty-list check comes first because an empty list also has no selection. Checking the
    ''' list first gives the more specific message. Only the first selected item is used, and it
    ''' passes the sub-item text in the column given by GetTaggingFullFileNameColumn.
    ''' </summary>
    Private Sub HandleTrackSelection(ByVal sender As Object, ByVal e As System.EventArgs)

        If GetPlayListView().Items.Count = 0 Then
            MsgBox(StringTable.DecryptString(493808012))
            Exit Sub
        End If

        If GetPlayListView().SelectedItems.Count = 0 Then
            MsgBox(StringTable.DecryptString(493808123))
            Exit Sub
        End If

        ' The same checks, lookup and call appear in OnMoveSelectedClick, so the two handlers must
        ' be changed together to keep behaving alike.
        ShowLyricsForTrack(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)

    End Sub

    ''' <summary>
    ''' Most handlers from here on only forward the click to one tag, status or file method and do
    ''' no checks of their own. Any validation or message comes from the callee.
    ''' </summary>
    Private Sub OnRefreshTracksClick(ByVal sender As Object, ByVal e As System.EventArgs)

        RemoveAllTagsWithAdvisory()

    End Sub


    ''' <summary>
    ''' EditRemoveArtwork is also reached from OnRemoveArtworkClick, so both click paths share its
    ''' behaviour.
    ''' </summary>
    Private Sub OnEditRemoveArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        EditRemoveArtwork()
    End Sub

    Private Sub OnSaveTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveLyricsWithAdvisory()
    End Sub

    ''' <summary>
    ''' ApplyTagActionB is also called from OnRefreshViewClick, so these two handlers run identical
    ''' code.
    ''' </summary>
    Private Sub OnAddFilesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionB()
    End Sub

    Private Sub OnRemoveFilesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagL()
    End Sub

    Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagM()
    End Sub

    Private Sub OnClearListClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagN()
    End Sub

    Private Sub OnMoveUpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagO()
    End Sub

    Private Sub OnMoveDownClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagP()
    End Sub

    Private Sub OnSortByTitleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagQ()
    End Sub

    Private Sub OnSortByArtistClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagR()
    End Sub

    Private Sub OnSortByAlbumClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagS()
    End Sub

    Private Sub OnFindDuplicatesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseOne()
    End Sub

    Private Sub OnExportPlaylistClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseTwo
    End Sub

    Private Sub OnImportPlaylistClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseTen()
    End Sub


    Private Sub OnRenameFilesClick(ByVal sender As Object, ByVal e As System.EventArgs)

        TrimSpecialChars()

    End Sub

    Private Sub OnNormalizeTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ReplaceTextInTags()

    End Sub

    Private Sub OnCopyTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ApplyTagPresetOne()

    End Sub

    Private Sub OnPasteTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetTwo()
    End Sub

    Private Sub OnUndoChangeClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetThree()

    End Sub

    Private Sub OnRedoChangeClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetFour()
    End Sub

    Private Sub OnOpenSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetFive()
    End Sub

    Private Sub OnCloseFormClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetNine()
    End Sub

    Private Sub OnShowAboutClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetTen()

    End Sub

    Private Sub OnCheckUpdatesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionX()
    End Sub

    Private Sub OnReloadLibraryClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionY()
    End Sub

    Private Sub OnWebLookupClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionZ()
    End Sub

    Private Sub OnFetchCoverClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionA()
    End Sub

    Private Sub OnEmbedArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowNotAvailableMessage()
    End Sub

    Private Sub HandleMultiSelectFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Fewer than two selected rows, including none, stops here with a message. A single
        ' selected row is not enough to run the action.
        If GetPlayListView().SelectedItems.Count < 2 Then
            MsgBox(StringTable.DecryptString(493809635))
            Exit Sub
        End If

        RunParameterlessTagAction()
        ' After RunParameterlessTagAction returns, focus goes back to the playlist so keyboard
        ' work continues there.
        GetPlayListView().Focus()

    End Sub

    Private Sub OnRefreshViewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionB()
    End Sub

    Private Sub OnStopScanClick(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateSelectionStatus()
    End Sub

    Private Sub OnPlayTrackClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionOne()
    End Sub

    Private Sub OnPauseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionTwo()
    End Sub

    Private Sub OnNextTrackClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionThree()
    End Sub

    ''' <summary>
    ''' CopyArtworkToClipboard is also the target of OnApplyArtworkClick, so a change to it affects
    ''' both handlers.
    ''' </summary>
    Private Sub OnPreviousTrackClick(ByVal sender As Object, ByVal e As System.EventArgs)
        CopyArtworkToClipboard()
    End Sub

    Private Sub OnShuffleToggleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionFive()
    End Sub

    Private Sub OnRepeatToggleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionSix()
    End Sub


    Private Sub OnVolumeChangeClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionSeven()
    End Sub

    Private Sub OnMuteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionEight()
    End Sub

    Private Sub OnSeekClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionNine()
    End Sub

    Private Sub OnBatchRenameClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionTen()
    End Sub

    Private Sub OnSplitAlbumClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionEleven()
    End Sub

    Private Sub OnMergeAlbumClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFirst()
    End Sub

    Private Sub OnTagPresetClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowSingleOrMultipleStatus()
    End Sub

    Private Sub OnFilterClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSecond()
    End Sub

    Private Sub OnGenreEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ValidateStatusAndSet()
    End Sub

    ''' <summary>
    ''' PasteClipboardImage is also called from OnPreviewArtworkClick.
    ''' </summary>
    Private Sub OnYearEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PasteClipboardImage()
    End Sub

    Private Sub OnTrackNumberClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionThird()
    End Sub

    Private Sub OnDiscNumberClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConfirmAndSetStatusByName()

    End Sub

    Private Sub OnCommentEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFourth()

    End Sub

    Private Sub OnLyricsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFifth()
    End Sub

    Private Sub OnCaseConvertClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSixth()
    End Sub

    Private Sub OnFolderScanClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSeventh()
    End Sub

    Private Sub OnLogViewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyCaseOptionsToSelection()
    End Sub

    ''' <summary>
    ''' Empty body, so resize events routed here have no effect.
    ''' </summary>
    Private Sub OnBlankPanelResize(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Empty body; painting is left entirely to the default handling.
    ''' </summary>
    Private Sub OnBlankPanelPaint(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnExportTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyFormatOptionsToSelection()
    End Sub

    Private Sub OnImportTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStyleOptionsToSelection()
    End Sub

    Private Sub OnCleanupClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTrimOptionsToSelection()
    End Sub

    ''' <summary>
    ''' BulkRenameSelectedFiles gets a fixed literal argument from this handler rather than any user
    ''' input.
    ''' </summary>
    Private Sub OnSearchByTextClick(ByVal sender As Object, ByVal e As System.EventArgs)
        BulkRenameSelectedFiles("")
    End Sub

    Private Sub OnResetFiltersClick(ByVal sender As Object, ByVal e As System.EventArgs)
        RenameSelectedFile()
    End Sub

    Private Sub OnApplyFiltersClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyCompactOptionsToSelection()
    End Sub

    Private Sub OnSetProgressClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A fixed 0 is passed on every click, so any other value would have to come from another
        ' caller.
        RenameFilesWithNumbering(0)

    End Sub

    ''' <summary>
    ''' Empty body, so the timer ticking does nothing here.
    ''' </summary>
    Private Sub OnBlankTimerTick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnDeleteSelectedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyPadOptionsToSelection()
    End Sub

    Private Sub OnUpdateStatusClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyReplaceOptionsToSelection()
    End Sub

    Private Sub OnLoadArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyInsertOptionsToSelection()
    End Sub

    Private Sub OnSaveArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForFirstAction()
    End Sub

    Private Sub OnCancelOperationClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForSecondAction()
    End Sub

    Private Sub OnRetryOperationClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyRemoveOptionsToSelection()
    End Sub

    ''' <summary>
    ''' Empty body; showing the form runs no extra step from this handler.
    ''' </summary>
    Private Sub OnBlankFormShown(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnOpenFolderClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForThirdAction()
    End Sub

    Private Sub OnCloseFolderClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForFourthAction()
    End Sub

    ''' <summary>
    ''' Empty body, so the leave event has no effect.
    ''' </summary>
    Private Sub OnBlankDrawLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnShowPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        DeleteSelectedFiles()
    End Sub

    Private Sub OnTrackInfoClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagsFromSelection()
    End Sub

    Private Sub OnBackupTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AddSelectedTracks()
    End Sub

    Private Sub OnRestoreTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ReadSelectedTags()
    End Sub

    Private Sub OnVerifyTagsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        FetchLyricsForSelection()
    End Sub

    Private Sub OnToggleArtworkPanelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ToggleArtworkWindow()
    End Sub

    Private Sub OnApplyArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        CopyArtworkToClipboard()
    End Sub

    Private Sub OnPreviewArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PasteClipboardImage()
    End Sub

    Private Sub OnCaptureArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim artwork As Image
        artwork = BrowseArtwork()
    End Sub

    Private Sub OnExportArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Without an image there is nothing to save, so the message is shown and SaveArtwork is
        ' never called.
        If GetLogoPictureBox().Image Is Nothing Then

            MsgBox(StringTable.DecryptString(493774782))
            Exit Sub

        End If

        ' The save goes through the form held by AppGlobals.MainForm rather than Me.
        AppGlobals.MainForm.SaveArtwork(GetLogoPictureBox())

    End Sub

    Private Sub OnRemoveArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)

        EditRemoveArtwork()
    End Sub

    Private Sub ToggleArtworkWindow()

        ' The menu item's checked state is the record of whether the artwork window is open.
        ' Unchecked opens the window; checked closes it.
        If GetClickItem16().Checked = False Then
            ' Both branches hand over the logo image as it stands, so a missing logo opens the
            ' window with no artwork instead of keeping an older image.
            If GetLogoPictureBox().Image IsNot Nothing Then
                GetArtworkWindow().ArtworkImage = GetLogoPictureBox().Image
            Else
                GetArtworkWindow().ArtworkImage = Nothing
            End If
            GetArtworkWindow().Show()
            GetClickItem16().Checked = True

        Else
            ' Preferences are saved before Close, while the window still exists, because a shown,
            ' non-modal form is disposed by Close.
            GetArtworkWindow().SavePreferences()
            GetArtworkWindow().Close()
            GetClickItem16().Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Same checks as HandleTrackSelection: an empty list and then a missing selection each show
    ''' their own message before ShowLyricsForTrack is reached.
    ''' </summary>
    Private Sub OnMoveSelectedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetPlayListView().Items.Count = 0 Then
            MsgBox(StringTable.DecryptString(493808012))
            Exit Sub
        End If

        If GetPlayListView().SelectedItems.Count = 0 Then
            MsgBox(StringTable.DecryptString(493808123))
            Exit Sub
        End If

        ShowLyricsForTrack(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)

    End Sub

    Private Sub SetProgressMaximumAsync(ByVal maximum As Integer)
        Try
            ' Invoke runs SetProgressMaximum on the thread that owns the form and waits for it to
            ' finish. If the call fails, for example because the form's handle no longer exists,
            ' the exception is swallowed and DoEvents lets pending messages run; the maximum is
            ' then left unset.
            Invoke(New IntCallback(AddressOf SetProgressMaximum), New Object() {maximum})
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub

    Friend Sub SetProgressMaximum(ByVal maximum As Integer)

        ' The bar becomes visible here, so setting the maximum is what first shows progress to the
        ' user. The maximum should be set before values arrive through UpdateProgressValue,
        ' because ProgressBar.Value outside Minimum..Maximum throws; with Maximum 10, a value of
        ' 11 fails.
        Me.GetProgressBar().Visible = True
        Me.GetProgressBar().Maximum = maximum

    End Sub

    Private Sub UpdateProgressAsync(ByVal value As Integer, ByVal text As String)
        Try
            ' Value and text are wrapped in an inner array so the delegate receives one argument.
            ' UpdateProgressValue reads index 0 as the bar value and index 1 as the label text. An
            ' exception inside UpdateProgressValue comes back through Invoke and is caught here,
            ' so an out-of-range value just leaves the bar and label unchanged.
            Invoke(New ProgressHandler(AddressOf UpdateProgressValue), New Object() {New Object() {value, text}})
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' args is untyped and read by index through late binding, so it must be the two-element array
    ''' built by UpdateProgressAsync.
    ''' </summary>
    Friend Sub UpdateProgressValue(ByVal args)
        Me.GetProgressBar().Value = args(0)
        ' The label shows a decrypted prefix followed by the caller's text.
        Me.GetStatusLabel2().Text = StringTable.DecryptString(493809464) & args(1)
    End Sub

    Private Sub SetBusyStateAsync(ByVal busy As Boolean, ByVal value As Integer, ByVal showProgress As Boolean)
        ' Unlike the other async helpers, this call has no Try, so a failed Invoke propagates to
        ' the caller. busy, value and showProgress travel to OnPlaylistLoaded as one inner array,
        ' in that order.
        Invoke(New BusyStateCallback(AddressOf OnPlaylistLoaded), New Object() {New Object() {busy, value, showProgress}})
    End Sub

End Class
