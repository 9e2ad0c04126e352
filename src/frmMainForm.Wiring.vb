Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connects the form's control handlers to the controls that InitializeComponent creates. Each
    ''' handler is attached to the control whose event it was written for; a menu item, toolbar item
    ''' and context-menu item that do one job reach the same worker. The form's own events
    ''' (Load, Shown, FormClosing, KeyPress) use Handles clauses, and helper objects are wired where
    ''' they are created.
    ''' </summary>
    Private Sub WireControlEvents()

        ' File menu (frmMainForm.9 / .22)
        AddHandler Me._mainFileAddFilesMenuItem.Click, AddressOf HandleExitCommand
        AddHandler Me._mainFileAddFolderMenuItem.Click, AddressOf HandleSaveCommand
        AddHandler Me._mainFileComputerExplorerMenuItem.Click, AddressOf HandleRefreshCommand
        AddHandler Me._mainFileSaveSelectedFilesMenuItem.Click, AddressOf HandleCopyCommand
        AddHandler Me._mainFileSaveAllFilesMenuItem.Click, AddressOf HandleFindCommand
        AddHandler Me._mainFileClearListMenuItem.Click, AddressOf ClearTaggingList
        AddHandler Me._mainFileAutoLookupAddFilesMenuItem.Click, AddressOf HandleReloadCommand
        AddHandler Me._mainFileAutoLookupSaveChangesMenuItem.Click, AddressOf HandleSortCommand
        AddHandler Me._mainFileAutoLookupRemoveFromListMenuItem.Click, AddressOf RemoveSelectedItems
        AddHandler Me._mainRipAudioCdMenuItem.Click, AddressOf OnViewRefresh
        AddHandler Me._exitMenuItem.Click, AddressOf CloseMainForm

        ' Edit menu
        AddHandler Me._mainEditUndoMenuItem.Click, AddressOf ApplyTagsToSelection
        AddHandler Me._mainEditSelectAllMenuItem.Click, AddressOf HandleFocusCommand
        AddHandler Me._mainEditAutoLookupSelectAllMenuItem.Click, AddressOf SelectAllItems2
        AddHandler Me._musicFpLookupSelectAllMenuItem.Click, AddressOf SelectAllItems

        ' View menu
        AddHandler Me._mainViewRefreshMenuItem.Click, AddressOf HandleStatusCommand
        AddHandler Me._mainViewLyricsMenuItem.Click, AddressOf OpenSelectedTrackItem
        AddHandler Me._mainViewArtworkMenuItem.Click, AddressOf HandleTrimCommand
        AddHandler Me._mainViewComputerExplorerMenuItem.Click, AddressOf HandleEditCommand
        AddHandler Me._mainViewShowAudioPanelMenuItem.Click, AddressOf HandleMoveCommand
        AddHandler Me._mainSortDefaultOrderMenuItem.Click, AddressOf HandleCompareCommand

        ' Options menu
        AddHandler Me._mainOptionsNoTagsOnlyMenuItem.Click, AddressOf ToggleFileList
        AddHandler Me._mainOptionsShowRowHeadersMenuItem.Click, AddressOf TogglePreview
        AddHandler Me._mainOptionsAutoClearListMenuItem.Click, AddressOf ToggleHeaderBar
        AddHandler Me._mainOptionsHideViewColumnsMenuItem.Click, AddressOf HandleLookupCommand
        AddHandler Me._mainOptionsShowToolTipsMenuItem.Click, AddressOf ToggleToolTips
        AddHandler Me._mainOptionsSetSeparationCharactersMenuItem.Click, AddressOf ShowSeparatorCharsDialog
        AddHandler Me._mainOptionsListBackgroundColorMenuItem.Click, AddressOf ShowListViewColorsDialog
        AddHandler Me._mainOptionsSetFontTaggingFileListMenuItem.Click, AddressOf ChooseListViewFont
        AddHandler Me._mainOptionsSetMaxUndoLevelsMenuItem.Click, AddressOf ShowMaxUndoLevelsDialog
        AddHandler Me._mainOptionsSetFontComputerExplorerMenuItem.Click, AddressOf ChooseControlFont
        AddHandler Me._fontPickerDialog.Apply, AddressOf ApplyFontFromDialog

        ' Help menu
        AddHandler Me._mainHelpVideoTopicsMenuItem.Click, AddressOf OpenHelpLink
        AddHandler Me._mainHelpRevisionHistoryMenuItem.Click, AddressOf OpenProjectLink
        AddHandler Me._mainHelpCheckForUpdatesMenuItem.Click, AddressOf HandleExportCommand
        AddHandler Me._mainHelpRegisterProductMenuItem.Click, AddressOf HandleImportCommand
        AddHandler Me._mainHelpRequestSupportMenuItem.Click, AddressOf OpenSupportLink
        AddHandler Me._mainPurchaseMenuItem.Click, AddressOf OpenDonationLink
        AddHandler Me._mainHelpSendFeedbackMenuItem.Click, AddressOf HandleNoOpClick
        AddHandler Me._mainHelpAboutMenuItem.Click, AddressOf ShowAboutDialog
        AddHandler Me._mainHelpOtherProductsMenuItem.Click, AddressOf OpenHomepageLink

        ' Tagging list
        AddHandler Me._fileTaggingListView.SelectedIndexChanged, AddressOf ShowSelectedTrackDetails
        AddHandler Me._fileTaggingListView.DoubleClick, AddressOf BeginSelectedTrackProcessing
        AddHandler Me._fileTaggingListView.KeyDown, AddressOf OnListKeyDown
        AddHandler Me._fileTaggingListView.ColumnClick, AddressOf OnColumnClick
        AddHandler Me._taggingListContextMenu.Opening, AddressOf CancelCloseWhenListEmpty
        AddHandler Me._audioPanelTagEditTextBox.TextChanged, AddressOf ShowDetailsPanel
        AddHandler Me._audioPanelTagEditApplyButton.Click, AddressOf HideDetailsPanel
        AddHandler Me._taggingArtworkPictureBox.DoubleClick, AddressOf ProcessSelection
        AddHandler Me._trackPositionTrackBar.Scroll, AddressOf UpdateStatusOnCheck
        AddHandler Me._trackPositionTrackBar.MouseUp, AddressOf OnMouseUpToggle
        AddHandler Me._audioPlaybackVolumeTrackBar.ValueChanged, AddressOf OnNumericValueChanged

        ' Tagging toolbar (frmMainForm.9 second half)
        AddHandler Me._taggingLoadAddFilesMenuItem.Click, AddressOf HandleUndoCommand
        AddHandler Me._taggingLoadAddFolderMenuItem.Click, AddressOf HandleSaveCommand
        AddHandler Me._taggingComputerExplorerButton.Click, AddressOf HandleRedoCommand
        AddHandler Me._taggingSelectAllButton.Click, AddressOf HandleListFocusCommand
        AddHandler Me._taggingSaveChangesButton.Click, AddressOf HandleSelectCommand
        AddHandler Me._taggingRefreshButton.Click, AddressOf HandleSettingsCommand
        AddHandler Me._taggingClearListButton.Click, AddressOf ClearListWithConfirmation
        AddHandler Me._taggingEditArtistMenuItem.Click, AddressOf HandlePasteCommand
        AddHandler Me._taggingEditAlbumArtistMenuItem.Click, AddressOf HandleCutCommand
        AddHandler Me._taggingEditAlbumMenuItem.Click, AddressOf HandleZoomInCommand
        AddHandler Me._taggingEditTitleMenuItem.Click, AddressOf HandleZoomOutCommand
        AddHandler Me._taggingEditComposersMenuItem.Click, AddressOf HandleResetCommand
        AddHandler Me._taggingEditGenreMenuItem.Click, AddressOf HandleApplyCommand
        AddHandler Me._taggingEditCommentsMenuItem.Click, AddressOf HandleDiscardCommand
        AddHandler Me._taggingMultiEditCommonTagsMenuItem.Click, AddressOf HandleNextCommand
        AddHandler Me._taggingEditGroupingMenuItem.Click, AddressOf HandlePreviousCommand
        AddHandler Me._taggingEditInsertArtistIntoTitleMenuItem.Click, AddressOf HandleNumberingCommand
        AddHandler Me._taggingEditInsertIntoTitleMenuItem.Click, AddressOf HandleCaseCommand
        AddHandler Me._taggingEditInsertIntoFileNameMenuItem.Click, AddressOf HandleCleanupCommand
        AddHandler Me._taggingEditAppendCustomTextToTitleMenuItem.Click, AddressOf HandleDeleteCommand

        ' Tagging toolbar drop-downs (frmMainForm.10)
        AddHandler Me._taggingEditLyricsMenuItem.Click, AddressOf HandleTrackSelection
        AddHandler Me._taggingEditRemoveAllTagsMenuItem.Click, AddressOf OnRefreshTracksClick
        AddHandler Me._taggingEditRemoveArtworkMenuItem.Click, AddressOf OnEditRemoveArtworkClick
        AddHandler Me._taggingEditRemoveLyricsMenuItem.Click, AddressOf OnSaveTagsClick
        AddHandler Me._taggingEditRemoveTrackNumbersMenuItem.Click, AddressOf OnAddFilesClick
        AddHandler Me._taggingTrimArtistFromAlbumMenuItem.Click, AddressOf OnRemoveFilesClick
        AddHandler Me._taggingTrimArtistFromTitleMenuItem.Click, AddressOf OnSelectAllClick
        AddHandler Me._taggingTrimArtistFromFileNameMenuItem.Click, AddressOf OnClearListClick
        AddHandler Me._taggingTrimArtistFromAllMenuItem.Click, AddressOf OnMoveUpClick
        AddHandler Me._taggingTrimAlbumFromArtistMenuItem.Click, AddressOf OnMoveDownClick
        AddHandler Me._taggingTrimAlbumFromTitleMenuItem.Click, AddressOf OnSortByTitleClick
        AddHandler Me._taggingTrimAlbumFromFileNameMenuItem.Click, AddressOf OnSortByArtistClick
        AddHandler Me._taggingTrimAlbumFromAllMenuItem.Click, AddressOf OnSortByAlbumClick
        AddHandler Me._taggingTrimTrackNumberFromTitleMenuItem.Click, AddressOf OnFindDuplicatesClick
        AddHandler Me._taggingTrimTrackNumberFromFileNameMenuItem.Click, AddressOf OnExportPlaylistClick
        AddHandler Me._taggingTrimTrackNumberFromTitleAndFileNameMenuItem.Click, AddressOf OnImportPlaylistClick
        AddHandler Me._taggingTrimSpecialCharactersMenuItem.Click, AddressOf OnRenameFilesClick
        AddHandler Me._taggingReplaceButton.Click, AddressOf OnNormalizeTagsClick
        AddHandler Me._taggingProperCaseArtistMenuItem.Click, AddressOf OnCopyTagsClick
        AddHandler Me._taggingProperCaseAlbumMenuItem.Click, AddressOf OnPasteTagsClick
        AddHandler Me._taggingProperCaseTitleMenuItem.Click, AddressOf OnUndoChangeClick
        AddHandler Me._taggingProperCaseComposersMenuItem.Click, AddressOf OnRedoChangeClick
        AddHandler Me._taggingProperCaseGenreMenuItem.Click, AddressOf OnOpenSettingsClick
        AddHandler Me._taggingProperCaseFileNameMenuItem.Click, AddressOf OnCloseFormClick
        AddHandler Me._taggingProperCaseAllMenuItem.Click, AddressOf OnShowAboutClick
        AddHandler Me._taggingReNumberTracksMenuItem.Click, AddressOf OnCheckUpdatesClick
        AddHandler Me._taggingPrefixTitleWithTrackNumberMenuItem.Click, AddressOf OnReloadLibraryClick
        AddHandler Me._taggingPrefixFileNameWithTrackNumberMenuItem.Click, AddressOf OnWebLookupClick
        AddHandler Me._taggingAppendTrackNumberToTitleMenuItem.Click, AddressOf OnFetchCoverClick
        AddHandler Me._taggingAppendTrackNumberToFileNameMenuItem.Click, AddressOf OnEmbedArtworkClick
        AddHandler Me._taggingSortSelectedByNumberMenuItem.Click, AddressOf HandleMultiSelectFocus
        AddHandler Me._taggingRemoveTrackNumbersMenuItem.Click, AddressOf OnRefreshViewClick
        AddHandler Me._taggingCopyArtistMenuItem.Click, AddressOf OnStopScanClick
        AddHandler Me._taggingCopyAlbumArtistMenuItem.Click, AddressOf OnPlayTrackClick
        AddHandler Me._taggingCopyComposersMenuItem.Click, AddressOf OnPauseClick
        AddHandler Me._taggingCopyAlbumDetailsMenuItem.Click, AddressOf OnNextTrackClick
        AddHandler Me._taggingCopyArtworkMenuItem.Click, AddressOf OnPreviousTrackClick
        AddHandler Me._taggingCopyAlbumMenuItem.Click, AddressOf OnShuffleToggleClick
        AddHandler Me._taggingCopyYearMenuItem.Click, AddressOf OnRepeatToggleClick
        AddHandler Me._taggingCopyGenreMenuItem.Click, AddressOf OnVolumeChangeClick
        AddHandler Me._taggingCopyTitleMenuItem.Click, AddressOf OnMuteClick
        AddHandler Me._taggingCopyFileNameMenuItem.Click, AddressOf OnSeekClick
        AddHandler Me._taggingCopyCommentsMenuItem.Click, AddressOf OnBatchRenameClick
        AddHandler Me._taggingCopyGroupingMenuItem.Click, AddressOf OnSplitAlbumClick
        AddHandler Me._taggingPasteArtistMenuItem.Click, AddressOf OnMergeAlbumClick
        AddHandler Me._taggingPasteAlbumArtistMenuItem.Click, AddressOf OnTagPresetClick
        AddHandler Me._taggingPasteComposersMenuItem.Click, AddressOf OnFilterClick
        AddHandler Me._taggingPasteAlbumDetailsMenuItem.Click, AddressOf OnGenreEditClick
        AddHandler Me._taggingPasteArtworkMenuItem.Click, AddressOf OnYearEditClick
        AddHandler Me._taggingPasteAlbumMenuItem.Click, AddressOf OnTrackNumberClick
        AddHandler Me._taggingPasteYearMenuItem.Click, AddressOf OnDiscNumberClick
        AddHandler Me._taggingPasteGenreMenuItem.Click, AddressOf OnCommentEditClick
        AddHandler Me._taggingPasteTitleMenuItem.Click, AddressOf OnLyricsClick
        AddHandler Me._taggingPasteCommentsMenuItem.Click, AddressOf OnCaseConvertClick
        AddHandler Me._taggingPasteGroupingMenuItem.Click, AddressOf OnFolderScanClick
        AddHandler Me._taggingCloneFolderAndFileStructureMenuItem.Click, AddressOf OnLogViewClick
        AddHandler Me._taggingCloneFoldersToArtistAndAlbumMenuItem.Click, AddressOf OnBlankPanelResize
        AddHandler Me._taggingCloneFolderToArtistMenuItem.Click, AddressOf OnBlankPanelPaint
        AddHandler Me._taggingCloneFileNameToArtistAndTitleMenuItem.Click, AddressOf OnExportTagsClick
        AddHandler Me._taggingCloneFolderToAlbumMenuItem.Click, AddressOf OnImportTagsClick
        AddHandler Me._taggingCloneInsertArtistIntoTitleMenuItem.Click, AddressOf OnCleanupClick
        AddHandler Me._taggingBulkRenameFilesMenuItem.Click, AddressOf OnSearchByTextClick
        AddHandler Me._taggingRenameSelectedFileMenuItem.Click, AddressOf OnResetFiltersClick
        AddHandler Me._taggingRenameFilesToMatchTitleMenuItem.Click, AddressOf OnApplyFiltersClick
        AddHandler Me._taggingRenameFilesByNumberMenuItem.Click, AddressOf OnSetProgressClick
        AddHandler Me._taggingRenameOpenExplorerMenuItem.Click, AddressOf OnBlankTimerTick
        AddHandler Me._taggingRenameFilesToArtistTitleMenuItem.Click, AddressOf OnDeleteSelectedClick
        AddHandler Me._taggingRenameFilesToAlbumTitleMenuItem.Click, AddressOf OnUpdateStatusClick
        AddHandler Me._taggingRenameFilesToArtistAlbumTitleMenuItem.Click, AddressOf OnLoadArtworkClick
        AddHandler Me._taggingMoveFilesMenuItem.Click, AddressOf OnSaveArtworkClick
        AddHandler Me._taggingMoveFolderContainingFilesMenuItem.Click, AddressOf OnCancelOperationClick
        AddHandler Me._taggingMoveFilesToAlbumFolderMenuItem.Click, AddressOf OnRetryOperationClick
        AddHandler Me._taggingMoveQuarantineFilesMenuItem.Click, AddressOf OnBlankFormShown
        AddHandler Me._taggingCopyFilesMenuItem.Click, AddressOf OnOpenFolderClick
        AddHandler Me._taggingCopyFilesToArtistAlbumMenuItem.Click, AddressOf OnCloseFolderClick
        AddHandler Me._taggingCopyOpenExplorerMenuItem.Click, AddressOf OnBlankDrawLeave
        AddHandler Me._taggingDeleteFilesButton.Click, AddressOf OnShowPreviewClick
        AddHandler Me._internetLookupAlbumMenuItem.Click, AddressOf OnTrackInfoClick
        AddHandler Me._internetAutoLookupTracksMenuItem.Click, AddressOf OnBackupTagsClick
        AddHandler Me._internetBatchLookupArtworkMenuItem.Click, AddressOf OnRestoreTagsClick
        AddHandler Me._internetBatchLookupLyricsMenuItem.Click, AddressOf OnVerifyTagsClick
        AddHandler Me._artworkViewMenuItem.Click, AddressOf OnToggleArtworkPanelClick
        AddHandler Me._artworkCopyToClipboardMenuItem.Click, AddressOf OnApplyArtworkClick
        AddHandler Me._artworkPasteFromClipboardMenuItem.Click, AddressOf OnPreviewArtworkClick
        AddHandler Me._artworkLoadFromComputerMenuItem.Click, AddressOf OnCaptureArtworkClick
        AddHandler Me._artworkSaveToFolderMenuItem.Click, AddressOf OnExportArtworkClick
        AddHandler Me._artworkRemoveMenuItem.Click, AddressOf OnRemoveArtworkClick
        AddHandler Me._taggingLyricsButton.Click, AddressOf OnMoveSelectedClick

        ' Tagging list context menu (frmMainForm.17)
        AddHandler Me._taggingListMultiEditMenuItem.Click, AddressOf OnCommand01Click
        AddHandler Me._taggingListEditArtistMenuItem.Click, AddressOf OnCommand02Click
        AddHandler Me._taggingListEditAlbumArtistMenuItem.Click, AddressOf OnCommand03Click
        AddHandler Me._taggingListEditAlbumMenuItem.Click, AddressOf OnCommand04Click
        AddHandler Me._taggingListEditTitleTrackNumberMenuItem.Click, AddressOf OnCommand05Click
        AddHandler Me._taggingListEditComposersMenuItem.Click, AddressOf OnCommand06Click
        AddHandler Me._taggingListEditGenreMenuItem.Click, AddressOf OnCommand07Click
        AddHandler Me._taggingListEditGroupingMenuItem.Click, AddressOf OnCommand08Click
        AddHandler Me._taggingListEditCommentsMenuItem.Click, AddressOf OnCommand09Click
        AddHandler Me._taggingListInsertArtistIntoTitleMenuItem.Click, AddressOf OnCommand10Click
        AddHandler Me._taggingListInsertTextIntoTitleMenuItem.Click, AddressOf OnCommand11Click
        AddHandler Me._taggingListInsertTextIntoFileNameMenuItem.Click, AddressOf OnCommand12Click
        AddHandler Me._taggingListAppendCustomTextToTitleMenuItem.Click, AddressOf OnCommand13Click
        AddHandler Me._taggingListEditLyricsMenuItem.Click, AddressOf EditSelectedItem
        AddHandler Me._taggingListLyricsMenuItem.Click, AddressOf EditSelectedItem
        AddHandler Me._taggingListRemoveAllTagsMenuItem.Click, AddressOf OnCommand14Click
        AddHandler Me._taggingListRemoveArtworkMenuItem.Click, AddressOf RemoveArtworkClick
        AddHandler Me._taggingListRemoveLyricsMenuItem.Click, AddressOf OnCommand15Click
        AddHandler Me._taggingListRemoveTrackNumbersMenuItem.Click, AddressOf OnCommand16Click
        AddHandler Me._taggingListTrimArtistFromAlbumMenuItem.Click, AddressOf OnCommand17Click
        AddHandler Me._taggingListTrimArtistFromTitleMenuItem.Click, AddressOf OnCommand18Click
        AddHandler Me._taggingListTrimArtistFromFileNameMenuItem.Click, AddressOf OnCommand19Click
        AddHandler Me._taggingListTrimArtistFromAllMenuItem.Click, AddressOf OnCommand20Click
        AddHandler Me._taggingListTrimAlbumFromArtistMenuItem.Click, AddressOf OnCommand21Click
        AddHandler Me._taggingListTrimAlbumFromTitleMenuItem.Click, AddressOf OnCommand22Click
        AddHandler Me._taggingListTrimAlbumFromFileNameMenuItem.Click, AddressOf OnCommand23Click
        AddHandler Me._taggingListTrimAlbumFromAllMenuItem.Click, AddressOf OnCommand24Click
        AddHandler Me._taggingListTrimTrackNumFromTitleMenuItem.Click, AddressOf OnCommand25Click
        AddHandler Me._taggingListTrimTrackNumFromFileNameMenuItem.Click, AddressOf OnCommand26Click
        AddHandler Me._taggingListTrimTrackNumFromTitleAndFileNameMenuItem.Click, AddressOf OnCommand27Click
        AddHandler Me._taggingListTrimSpecialCharsMenuItem.Click, AddressOf OnCommand28Click
        AddHandler Me._taggingListReplaceTextMenuItem.Click, AddressOf OnCommand29Click
        AddHandler Me._taggingListNormalizeArtistMenuItem.Click, AddressOf OnCommand30Click
        AddHandler Me._taggingListNormalizeAlbumMenuItem.Click, AddressOf OnCommand31Click
        AddHandler Me._taggingListNormalizeTitleMenuItem.Click, AddressOf OnCommand32Click
        AddHandler Me._taggingListNormalizeComposersMenuItem.Click, AddressOf OnCommand33Click
        AddHandler Me._taggingListNormalizeGenreMenuItem.Click, AddressOf OnCommand34Click
        AddHandler Me._taggingListNormalizeFileNameMenuItem.Click, AddressOf OnCommand35Click
        AddHandler Me._taggingListNormalizeAllMenuItem.Click, AddressOf OnCommand36Click
        AddHandler Me._taggingListReNumberTracksMenuItem.Click, AddressOf OnCommand37Click
        AddHandler Me._taggingListPrefixTitleWithTrackNumberMenuItem.Click, AddressOf OnCommand38Click
        AddHandler Me._taggingListPrefixFileNameWithTrackNumberMenuItem.Click, AddressOf OnCommand39Click
        AddHandler Me._taggingListAppendTrackNumberToTitleMenuItem.Click, AddressOf OnCommand40Click
        AddHandler Me._taggingListSortByTrackNumberMenuItem.Click, AddressOf HandleMultiSelectFocus
        AddHandler Me._copyTrackMenuItem.Click, AddressOf OnEmptyHandler01
        AddHandler Me._taggingListCopyFromArtistMenuItem.Click, AddressOf OnCommand41Click
        AddHandler Me._taggingListCopyFromAlbumArtistMenuItem.Click, AddressOf OnCommand42Click
        AddHandler Me._taggingListCopyFromComposersMenuItem.Click, AddressOf OnCommand43Click
        AddHandler Me._taggingListCopyFromAlbumDetailsMenuItem.Click, AddressOf OnCommand44Click
        AddHandler Me._taggingListCopyFromArtworkMenuItem.Click, AddressOf OnCommand45Click
        AddHandler Me._taggingListCopyFromAlbumMenuItem.Click, AddressOf OnCommand46Click
        AddHandler Me._taggingListCopyFromYearMenuItem.Click, AddressOf OnCommand47Click
        AddHandler Me._taggingListCopyFromGenreMenuItem.Click, AddressOf OnCommand48Click
        AddHandler Me._taggingListCopyFromTitleMenuItem.Click, AddressOf OnCommand49Click
        AddHandler Me._taggingListCopyFromFileNameMenuItem.Click, AddressOf OnCommand50Click
        AddHandler Me._taggingListCopyFromCommentsMenuItem.Click, AddressOf OnCommand51Click
        AddHandler Me._taggingListCopyFromGroupingMenuItem.Click, AddressOf OnCommand52Click
        AddHandler Me._taggingListPasteToArtistMenuItem.Click, AddressOf OnCommand53Click
        AddHandler Me._taggingListPasteToAlbumArtistMenuItem.Click, AddressOf OnCommand54Click
        AddHandler Me._taggingListPasteToComposersMenuItem.Click, AddressOf OnCommand55Click
        AddHandler Me._taggingListPasteToAlbumDetailsMenuItem.Click, AddressOf OnCommand56Click
        AddHandler Me._taggingListPasteToArtworkMenuItem.Click, AddressOf OnCommand57Click
        AddHandler Me._taggingListPasteToAlbumMenuItem.Click, AddressOf OnCommand58Click
        AddHandler Me._taggingListPasteToYearMenuItem.Click, AddressOf OnCommand59Click
        AddHandler Me._taggingListPasteToGenreMenuItem.Click, AddressOf OnCommand60Click
        AddHandler Me._taggingListPasteToTitleMenuItem.Click, AddressOf OnCommand61Click
        AddHandler Me._taggingListPasteToCommentsMenuItem.Click, AddressOf OnCommand62Click
        AddHandler Me._taggingListPasteToGroupingMenuItem.Click, AddressOf OnCommand63Click
        AddHandler Me._taggingListCloneFolderAndFileStructureMenuItem.Click, AddressOf OnCommand64Click
        AddHandler Me._taggingListCloneFoldersToArtistAndAlbumMenuItem.Click, AddressOf OnEmptyHandler02
        AddHandler Me._taggingListCloneFolderToArtistMenuItem.Click, AddressOf OnEmptyHandler03
        AddHandler Me._taggingListCloneFileNameToArtistAndTitleMenuItem.Click, AddressOf OnCommand65Click
        AddHandler Me._taggingListCloneParentFolderToAlbumMenuItem.Click, AddressOf OnCommand66Click
        AddHandler Me._taggingListCloneInsertArtistIntoTitleMenuItem.Click, AddressOf OnCommand67Click
        AddHandler Me._taggingListBulkRenameFilesMenuItem.Click, AddressOf OnCommand68Click
        AddHandler Me._taggingListRenameSingleFileMenuItem.Click, AddressOf OnCommand69Click
        AddHandler Me._taggingListRenameFilesFromTitleMenuItem.Click, AddressOf OnCommand70Click
        AddHandler Me._taggingListRenameFilesWithAutoNumberingMenuItem.Click, AddressOf OnCommand71Click
        AddHandler Me._taggingListRenameOpenExplorerMenuItem.Click, AddressOf OnEmptyHandler04
        AddHandler Me._taggingListRenameFilesToArtistTitleMenuItem.Click, AddressOf OnCommand72Click
        AddHandler Me._taggingListRenameFilesToAlbumTitleMenuItem.Click, AddressOf OnCommand73Click
        AddHandler Me._taggingListRenameFilesToArtistAlbumTitleMenuItem.Click, AddressOf OnCommand74Click
        AddHandler Me._taggingListMoveFilesMenuItem.Click, AddressOf OnCommand75Click
        AddHandler Me._taggingListMoveFolderContainingFilesMenuItem.Click, AddressOf OnCommand76Click
        AddHandler Me._taggingListMoveFilesToAlbumFolderMenuItem.Click, AddressOf OnCommand77Click
        AddHandler Me._taggingListMoveToQuarantineFolderMenuItem.Click, AddressOf OnEmptyHandler05
        AddHandler Me._taggingListCopyFilesMenuItem.Click, AddressOf OnCommand78Click
        AddHandler Me._taggingListCopyFilesToArtistAlbumMenuItem.Click, AddressOf OnCommand79Click
        AddHandler Me._taggingListCopyOpenExplorerMenuItem.Click, AddressOf OnEmptyHandler06
        AddHandler Me._taggingListDeleteFilesMenuItem.Click, AddressOf OnCommand80Click
        AddHandler Me._taggingListOpenInExplorerMenuItem.Click, AddressOf OpenSelectedItemPath
        AddHandler Me._taggingListInternetLookupAlbumMenuItem.Click, AddressOf OnCommand81Click
        AddHandler Me._taggingListAddToMusicLookupMenuItem.Click, AddressOf OnCommand82Click
        AddHandler Me._taggingListBatchLookupArtworkMenuItem.Click, AddressOf OnCommand83Click
        AddHandler Me._taggingListBatchLookupLyricsMenuItem.Click, AddressOf OnCommand84Click
        AddHandler Me._taggingListArtworkMenuItem.Click, AddressOf OnEmptyHandler07
        AddHandler Me._taggingListArtworkViewMenuItem.Click, AddressOf OnCommand85Click
        AddHandler Me._taggingListArtworkCopyMenuItem.Click, AddressOf OnCommand86Click
        AddHandler Me._taggingListArtworkPasteMenuItem.Click, AddressOf OnCommand87Click
        AddHandler Me._taggingListArtworkLoadMenuItem.Click, AddressOf LoadArtworkPreview
        AddHandler Me._taggingListArtworkSaveMenuItem.Click, AddressOf SaveArtworkToSelection
        AddHandler Me._taggingListArtworkRemoveMenuItem.Click, AddressOf OnCommand88Click
        AddHandler Me._pasteToMenuItem.Click, AddressOf OnEmptyHandler08
        AddHandler Me._taggingSetMp3GainMenuItem.Click, AddressOf OnCommand89Click
        AddHandler Me._taggingListRemoveGainPrefixMenuItem.Click, AddressOf ExportSelectedItems
        AddHandler Me._taggingListRemoveFromListMenuItem.Click, AddressOf OnCommand90Click
        AddHandler Me._taggingAddToPlaylistMenuItem.Click, AddressOf CopySelectedItems

        ' Artwork thumbnail context menu (frmMainForm.17 / .18)
        AddHandler Me._artworkThumbnailViewMenuItem.Click, AddressOf OnCommand91Click
        AddHandler Me._artworkThumbnailCopyMenuItem.Click, AddressOf OnCommand92Click
        AddHandler Me._artworkThumbnailPasteMenuItem.Click, AddressOf OnCommand93Click
        AddHandler Me._artworkThumbnailLoadMenuItem.Click, AddressOf LoadArtworkFromSelection
        AddHandler Me._artworkThumbnailSaveMenuItem.Click, AddressOf ExportArtwork
        AddHandler Me._artworkThumbnailRemoveMenuItem.Click, AddressOf RemoveArtwork

        ' Playlist tab (frmMainForm.11 / .21 / .22)
        AddHandler Me._audioPlaylistListView.DragEnter, AddressOf ListViewPlayLists_DragEnter
        AddHandler Me._audioPlaylistListView.KeyDown, AddressOf OnPlaylistKeyDown
        AddHandler Me._audioPlaylistListView.DoubleClick, AddressOf OnPlaylistItemSelected
        AddHandler Me._playlistLoadButton.Click, AddressOf OnEmptyClickOne
        AddHandler Me._playlistSaveButton.Click, AddressOf OnEmptyClickTwo
        AddHandler Me._playlistLoadPlaylistMenuItem.Click, AddressOf BrowseForFiles
        AddHandler Me._playlistSaveMenuItem.Click, AddressOf ClearAllTags
        AddHandler Me._playlistSaveAsMenuItem.Click, AddressOf OpenSavePlaylistDialog
        AddHandler Me._playlistClearButton.Click, AddressOf ClearPlaylist
        AddHandler Me._playlistRemoveTracksButton.Click, AddressOf RemoveSelectedItems2
        AddHandler Me._playlistMoveToTopMenuItem.Click, AddressOf MoveSelectedItemsUp
        AddHandler Me._playlistMoveToBottomMenuItem.Click, AddressOf MoveSelectedItemsToEnd
        AddHandler Me._playlistRemoveTracksMenuItem.Click, AddressOf RemoveSelectedItems2
        AddHandler Me._playlistSaveEqSettingsMenuItem.Click, AddressOf HandleReloadEvent
        AddHandler Me._playlistVolumeTrackBar.ValueChanged, AddressOf ShowTrackNumber
        AddHandler Me._playlistTrackPositionTrackBar.Scroll, AddressOf OnAutoSaveChecked
        AddHandler Me._playlistTrackPositionTrackBar.MouseUp, AddressOf OnAutoSaveUnchecked

        ' Audio Library tab (frmMainForm.18 / .19 / .20)
        AddHandler Me._audioLibraryOpenButton.Click, AddressOf OnLoadLibraryClick
        AddHandler Me._audioLibraryAddButton.Click, AddressOf OnNoOpClick
        AddHandler Me._audioLibraryAddFolderMenuItem.Click, AddressOf OnLibraryAddFolderClick
        AddHandler Me._audioLibraryRefreshButton.Click, AddressOf OnRefreshLibraryLocationsClick
        AddHandler Me._audioLibraryRemoveButton.Click, AddressOf OnEditSelectedClick
        AddHandler Me._audioLibraryRemoveFilesMenuItem.Click, AddressOf OnSaveAllClick
        AddHandler Me._audioLibraryPlaylistAddButton.Click, AddressOf OnSaveSelectedClick
        AddHandler Me._audioLibraryFindTextBox.TextChanged, AddressOf OnSearchTextChanged
        AddHandler Me._audioLibraryFilterByArtistRadioButton.CheckedChanged, AddressOf OnFilterArtistClick
        AddHandler Me._audioLibraryFilterByAlbumRadioButton.CheckedChanged, AddressOf OnFilterAlbumClick
        AddHandler Me._audioLibraryFilterByGenreRadioButton.CheckedChanged, AddressOf OnFilterGenreClick
        AddHandler Me._audioLibraryFilterByV2GenreRadioButton.CheckedChanged, AddressOf OnFilterYearClick
        AddHandler Me._audioLibraryFilterByTitleRadioButton.CheckedChanged, AddressOf OnFilterTitleClick
        AddHandler Me._audioLibraryFilterByFullFileNameRadioButton.CheckedChanged, AddressOf OnFilterFolderClick
        AddHandler Me._audioLibraryClearFindButton.Click, AddressOf OnClearSearchClick
        AddHandler Me._audioLibraryDataGridView.SelectionChanged, AddressOf OnRowSelectionChanged
        AddHandler Me._musicLibraryAddToPlaylistMenuItem.Click, AddressOf OnRefreshClick
        AddHandler Me._musicLibraryAddToTaggingMenuItem.Click, AddressOf OnResetClick
        AddHandler Me._musicLibraryMoveToFolderMenuItem.Click, AddressOf OnImportFolderClick
        AddHandler Me._musicLibraryMoveToArtistFolderMenuItem.Click, AddressOf OnImportFromLastFileClick
        AddHandler Me._musicLibraryMoveToArtistAlbumFolderMenuItem.Click, AddressOf OnImportTagsClick2
        AddHandler Me._musicLibraryCopyToFolderMenuItem.Click, AddressOf BrowseAndSaveSelection
        AddHandler Me._musicLibraryCopyToArtistFolderMenuItem.Click, AddressOf CreateSubfolderAndSave
        AddHandler Me._musicLibraryCopyToArtistAlbumFolderMenuItem.Click, AddressOf CreateNestedFolderAndSave
        AddHandler Me._musicLibraryPlayFileMenuItem.Click, AddressOf PreviewSelectedFile
        AddHandler Me._musicLibraryPasteAlbumDetailsMenuItem.Click, AddressOf ApplyRowToSelected
        AddHandler Me._musicLibraryMultiEditMenuItem.Click, AddressOf OnEditTagsMenuClick
        AddHandler Me._musicLibraryEditArtistMenuItem.Click, AddressOf OnSecondMenuClick
        AddHandler Me._musicLibraryEditGenreMenuItem.Click, AddressOf OnThirdMenuClick
        AddHandler Me._musicLibraryCopyArtistMenuItem.Click, AddressOf OnFourthMenuClick
        AddHandler Me._musicLibraryPasteToArtistMenuItem.Click, AddressOf OnFifthMenuClick
        AddHandler Me._musicLibraryCopyAlbumMenuItem.Click, AddressOf OnSixthMenuClick
        AddHandler Me._musicLibraryPasteToAlbumMenuItem.Click, AddressOf OnSeventhMenuClick
        AddHandler Me._musicLibraryEditAlbumMenuItem.Click, AddressOf OnEighthMenuClick

        ' Auto Lookup tab (frmMainForm.12 / .23 / .24)
        AddHandler Me._autoLookupAddFilesMenuItem.Click, AddressOf HandleReloadCommand
        AddHandler Me._autoLookupClearListButton.Click, AddressOf ClearTrackList
        AddHandler Me._autoLookupRemoveButton.Click, AddressOf RemoveSelectedTracks
        AddHandler Me._autoLookupDisplayLyricsButton.Click, AddressOf ShowLyrics
        AddHandler Me._beginLookupButton.Click, AddressOf LookupMusicInfo
        AddHandler Me._applyChangesButton.Click, AddressOf OnApplyCheckedClick
        AddHandler Me._autoLookupListView.SelectedIndexChanged, AddressOf UpdateArtworkPreview
        AddHandler Me._autoLookupListView.ItemCheck, AddressOf ItemCheckChanging
        AddHandler Me._autoLookupListView.ItemChecked, AddressOf ItemCheckedChanged
        AddHandler Me._autoLookupListView.MouseDown, AddressOf ListViewMouseDown
        AddHandler Me._autoLookupArtworkPictureBox.DoubleClick, AddressOf ShowArtworkViewer
        AddHandler Me._autoLookupContextMenu.Opening, AddressOf ContextMenuOpening
        AddHandler Me._removeItemsFromListMenuItem.Click, AddressOf RemoveSelectedItems3
        AddHandler Me._copyAlbumDetailsMenuItem.Click, AddressOf CopyItemClick
        AddHandler Me._pasteAlbumDetailsMenuItem.Click, AddressOf PasteTagsClick
        AddHandler Me._copyArtworkMenuItem.Click, AddressOf CopyCoverImageClick
        AddHandler Me._pasteArtworkMenuItem.Click, AddressOf PasteCoverImageClick
        AddHandler Me._resetForLookupMenuItem.Click, AddressOf MarkSelectedAsPending
        AddHandler Me._manuallyLookupAlbumMenuItem.Click, AddressOf EditSelectedItem2
        AddHandler Me._autoLookupArtworkThumbnailCopyMenuItem.Click, AddressOf CopyCoverImageMenuClick
        AddHandler Me._autoLookupArtworkThumbnailPasteMenuItem.Click, AddressOf PasteCoverImageWithCheck
    End Sub

End Class
