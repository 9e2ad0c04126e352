Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._mainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me._mainFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._exitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._statusStrip = New System.Windows.Forms.StatusStrip()
        Me._mainStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me._mainTabControl = New System.Windows.Forms.TabControl()
        Me._taggingTabPage = New System.Windows.Forms.TabPage()
        Me._playlistTabPage = New System.Windows.Forms.TabPage()
        Me._audioLibraryTabPage = New System.Windows.Forms.TabPage()
        Me._autoLookupTabPage = New System.Windows.Forms.TabPage()
        Me._taggingFileDetailsPanel = New System.Windows.Forms.Panel()
        Me._taggingToolStrip = New System.Windows.Forms.ToolStrip()
        Me._fileTaggingListView = New ReorderableListView()
        Me._taggingLoadFilesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingLoadAddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingComputerExplorerButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingSelectAllButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingSaveChangesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingClearListButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me._taggingTrimButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingEditTagsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingEditArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingReplaceButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingProperCaseButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingProperCaseArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingNumberingButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingReNumberTracksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me._taggingCopyButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingPasteButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingCloneButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me._taggingRenameFilesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingMoveFilesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingCopyFilesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingDeleteFilesButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me._taggingInternetButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingArtworkButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingLyricsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._taggingArtworkPictureBox = New System.Windows.Forms.PictureBox()
        Me._albumLabel = New System.Windows.Forms.Label()
        Me._artistLabel = New System.Windows.Forms.Label()
        Me._timeLabel = New System.Windows.Forms.Label()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me._v1GenreLabel = New System.Windows.Forms.Label()
        Me._v2GenreLabel = New System.Windows.Forms.Label()
        Me._v2GenreTagLabel = New System.Windows.Forms.Label()
        Me._v1GenreTagLabel = New System.Windows.Forms.Label()
        Me._timeTagLabel = New System.Windows.Forms.Label()
        Me._titleTagLabel = New System.Windows.Forms.Label()
        Me._albumTagLabel = New System.Windows.Forms.Label()
        Me._artistTagLabel = New System.Windows.Forms.Label()
        Me._taggingFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingArtistColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingAlbumColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingTitleColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingTimeColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingV1GenreColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingV2GenreColumn = New System.Windows.Forms.ColumnHeader()
        Me._folderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me._mainProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me._taggingGroupingColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingLoadAddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me._taggingEditAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrackNumberColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingSeriesIdColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingStatusColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingFullFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingIsRowHeaderColumn = New System.Windows.Forms.ColumnHeader()
        Me._mainEditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainEditUndoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsNoTagsOnlyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingYearColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingDiscNumberColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingComposersColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingHasArtworkColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingHasLyricsColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingBitRateColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingFrequencyColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingFileDateColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingFileSizeColumn = New System.Windows.Forms.ColumnHeader()
        Me._audioPanelTagEditApplyButton = New System.Windows.Forms.Button()
        Me._audioPanelTagEditTextBox = New System.Windows.Forms.TextBox()
        Me._taggingMultiEditCommonTagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingBpmColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingId3TagVersionColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingAudioChannelsColumn = New System.Windows.Forms.ColumnHeader()
        Me._mainOptionsShowRowHeadersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._trackPositionTrackBar = New System.Windows.Forms.TrackBar()
        Me._playFileTimePosLabel = New System.Windows.Forms.Label()
        Me._playerProgressBar2 = New ProgressBarXp()
        Me._playerProgressBar1 = New ProgressBarXp()
        Me._audioPlaybackVolumeTrackBar = New System.Windows.Forms.TrackBar()
        Me._audioEqualizerControl = New EqualizerPanel()
        Me._fileNameLabel = New System.Windows.Forms.Label()
        Me._playlistPanelTabPage = New System.Windows.Forms.TabPage()
        Me._playlistToolStrip = New System.Windows.Forms.ToolStrip()
        Me._playlistLoadButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._playlistLoadFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistLoadFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistSaveButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._playlistClearButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._playlistRemoveTracksButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._playlistLyricsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioPlaylistListView = New ReorderableListView()
        Me._playerSeriesIdColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerFullFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerArtistColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerAlbumColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerTrackNumberColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerTrackTitleColumn = New System.Windows.Forms.ColumnHeader()
        Me._playerTrackTimeColumn = New System.Windows.Forms.ColumnHeader()
        Me._audioPlaylistPanel = New System.Windows.Forms.Panel()
        Me._playlistFileNameLabel = New System.Windows.Forms.Label()
        Me._playlistEqualizerControl = New EqualizerPanel()
        Me._playlistVolumeTrackBar = New System.Windows.Forms.TrackBar()
        Me._playlistProgressBar1 = New ProgressBarXp()
        Me._playlistProgressBar2 = New ProgressBarXp()
        Me._playlistTimePosLabel = New System.Windows.Forms.Label()
        Me._playlistTrackPositionTrackBar = New System.Windows.Forms.TrackBar()
        Me._playlistTimeTagLabel = New System.Windows.Forms.Label()
        Me._playlistAlbumGenreTagLabel = New System.Windows.Forms.Label()
        Me._playlistArtistTitleTagLabel = New System.Windows.Forms.Label()
        Me._playlistPictureBox = New System.Windows.Forms.PictureBox()
        Me._playerHasLyricsColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._taggingAddToPlaylistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._playlistMoveToTopMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistMoveToBottomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistRemoveTracksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playerCustomEqSettingsColumn = New System.Windows.Forms.ColumnHeader()
        Me._playlistSaveEqSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCommentsColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingPrefixTitleWithTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingAppendTrackNumberToTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPrefixFileNameWithTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingProperCaseFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me._playlistSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistSaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistLoadPlaylistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playlistOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me._taggingEditLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditRemoveAllTagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditRemoveArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditRemoveLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSortSelectedByNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimSpecialCharactersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimTrackNumberFromMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playerControls = New PlaybackControl2()
        Me._playlistControls = New PlaybackControl2()
        Me._playlistVolumePercentLabel = New System.Windows.Forms.Label()
        Me._playlistSecondPictureBox = New System.Windows.Forms.PictureBox()
        Me._playlistShuffleButton = New System.Windows.Forms.Button()
        Me._taggingTrimTrackNumberFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimTrackNumberFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimTrackNumberFromTitleAndFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimArtistFromMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimArtistFromAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimArtistFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimArtistFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimArtistFromAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimAlbumFromMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimAlbumFromArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimAlbumFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimAlbumFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingTrimAlbumFromAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchFilesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me._searchFilesDataSet = New dsAudioLibrary()
        Me._musicLibraryContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._musicLibraryAddToPlaylistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchFilesIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dateAddedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dateModifiedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dateRemovedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._processingStatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._processingErrorColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._fullFileNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._shortPathColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._fileNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._artistColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._albumColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._trackNumColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._titleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._durationColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._yearColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._genreColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._v2GenreColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._fileDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._hashValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._isAlbumArtworkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._v2BpmColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryDataSet = New dsAudioLibrary()
        Me._audioLibraryBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me._audioLibraryIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryToolStrip = New System.Windows.Forms.ToolStrip()
        Me._audioLibraryAddButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioLibraryAddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._audioLibraryAddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._audioLibraryOpenButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioLibraryRefreshButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioLibraryRemoveButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioLibrarySeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me._audioLibraryPlaylistAddButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._audioLibraryRemoveFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneFolderAndFileStructureMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileComputerExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileSaveSelectedFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileSaveAllFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileClearListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainEditSelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsAutoClearListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsHideViewColumnsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsSetDisplayFontsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsShowToolTipsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsAdvancedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewRefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewComputerExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewShowMainPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewAdvancedViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewShowFindAndFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainViewShowAudioPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainSortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainSortDefaultOrderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpVideoTopicsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpRequestSupportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpCheckForUpdatesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpRegisterProductMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpRevisionHistoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpSendFeedbackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpOtherProductsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainHelpAboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainPurchaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._editTagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMultiEditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditTitleTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._removeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRemoveAllTagsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRemoveArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRemoveLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListReplaceTextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._normalizeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListNormalizeAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._numberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListReNumberTracksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPrefixTitleWithTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPrefixFileNameWithTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListAppendTrackNumberToTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListSortByTrackNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me._copyTrackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pasteToMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._cloneMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneFolderAndFileStructureMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneFoldersToArtistAndAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneFolderToArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneFileNameToArtistAndTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneParentFolderToAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCloneInsertArtistIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._renameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._moveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListDeleteFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me._internetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListInternetLookupAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListAddToMusicLookupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToComposersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToYearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListBulkRenameFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameSingleFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameFilesFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameOpenExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMoveFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMoveFolderContainingFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMoveFilesToAlbumFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMoveToQuarantineFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFilesToArtistAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyOpenExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMenuItemA = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMenuItemB = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimArtistFromAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimArtistFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimArtistFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimArtistFromAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMenuItemC = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimAlbumFromArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimAlbumFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimAlbumFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimAlbumFromAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListMenuItemD = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimTrackNumFromTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimTrackNumFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimTrackNumFromTitleAndFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListTrimSpecialCharsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me._mainOptionsSetMaxUndoLevelsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsClearUndoHistoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._optionsButtonGlowEffectMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsSetFontTaggingFileListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsSetFontComputerExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me._artworkCopyToClipboardMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkPasteFromClipboardMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkLoadFromComputerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkSaveToFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._artworkThumbnailCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailLoadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._artworkThumbnailViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._lookupWithMusicBrainzMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryAddToAutoLookupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._fontPickerDialog = New System.Windows.Forms.FontDialog()
        Me._manuallyLookupAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListOpenInExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetBatchLookupArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetBatchLookupLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDevMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDevCreateResourceStringsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDevInspectResourceStringsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupArtworkThumbnailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._autoLookupArtworkThumbnailCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupArtworkThumbnailPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupListView = New ReorderableListView()
        Me._autoLookupFullFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupStatusColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupFileNameColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupArtistColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupAlbumColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupTrackNumberColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupTrackTitleColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupYearColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupGenreColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupHasArtworkColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupHasLyricsColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupComposersColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupTrackPuidColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupReleasePuidColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupLyricsContentColumn = New System.Windows.Forms.ColumnHeader()
        Me._autoLookupGridPanel = New GradientLabelPanel()
        Me._autoLookupOptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me._autoLookupArtworkPanel = New System.Windows.Forms.Panel()
        Me._taggingListRemoveTrackNumbersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRemoveFromListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._playFileTimeLabel = New System.Windows.Forms.Label()
        Me._taggingListRemoveGainPrefixMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryTestUpdatingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryMoveToFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryMoveToArtistFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryMoveToArtistAlbumFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryMultiEditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryEditArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryEditGenreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyFromMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryPasteToMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryPasteToArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryPasteToAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryEditAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryPasteAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameFilesToArtistAlbumTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameFilesToArtistAlbumTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugTestCreditDeductionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListInsertTextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListInsertTextIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListInsertTextIntoFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditInsertMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditInsertIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditInsertIntoFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameFilesToArtistTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameFilesToAlbumTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me._mainOptionsSetSeparationCharactersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me._taggingListRenameFilesToArtistTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameFilesToAlbumTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditInsertArtistIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListInsertArtistIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingAlbumArtistColumn = New System.Windows.Forms.ColumnHeader()
        Me._taggingCopyAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingPasteAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameFilesByNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListRenameFilesWithAutoNumberingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditAppendMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditAppendCustomTextToTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListAppendTextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListAppendCustomTextToTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingAppendTrackNumberToFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainOptionsListBackgroundColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAutoLookupSaveChangesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAutoLookupRemoveFromListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAutoLookupAddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainFileAutoLookupAddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainEditAutoLookupSelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._stripJunkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsStripJunkFromFileNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsStripJunkFromArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsStripJunkFromAlbumArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsStripJunkFromAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainCorrectionsStripJunkFromTrackTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugGetMachineProfileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugTestTrialCheckerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._audioLibraryGridPanel = New GradientLabelPanel()
        Me._libraryCurrentFileNameLabel = New System.Windows.Forms.Label()
        Me._audioLibraryFilterByV2GenreRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryFilterByGenreRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryFilterByTitleRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryFilterByAlbumRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryFilterByArtistRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryFilterByFullFileNameRadioButton = New System.Windows.Forms.RadioButton()
        Me._audioLibraryClearFindButton = New System.Windows.Forms.Button()
        Me._audioLibraryFindTextBox = New System.Windows.Forms.TextBox()
        Me._audioLibraryLabel1 = New System.Windows.Forms.Label()
        Me._audioLibraryDataGridView = New System.Windows.Forms.DataGridView()
        Me._audioLibraryIdGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryDateAddedGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryProcessStatusGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryFullFileNameGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryArtistGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryAlbumGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryTrackNumberGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryTitleGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryDurationGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryYearGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryGenreGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryV2GenreGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryBpmGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryFileDateGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryHashValueGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._audioLibraryCustomEqGridColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._musicLibraryFilterByMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryFilterByArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryFilterByAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryFilterByFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._audioLibraryLocationsComboBox = New System.Windows.Forms.ComboBox()
        Me._musicLibraryAddToTaggingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneFoldersToArtistAndAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneFolderToArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneFileNameToArtistAndTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneFolderToAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingBulkRenameFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameSelectedFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameFilesToMatchTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRenameOpenExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingMoveFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingMoveFolderContainingFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingMoveFilesToAlbumFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingMoveQuarantineFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyFilesToArtistAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCopyOpenExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingCloneInsertArtistIntoTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainRipAudioCdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetLookupAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingSetMp3GainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryPlayFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyToMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryMoveToMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyToFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyToArtistFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._musicLibraryCopyToArtistAlbumFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRefreshButton = New System.Windows.Forms.ToolStripButton()
        Me._bitRateValueLabel = New System.Windows.Forms.Label()
        Me._bitRateLabel = New System.Windows.Forms.Label()
        Me._frequencyValueLabel = New System.Windows.Forms.Label()
        Me._frequencyLabel = New System.Windows.Forms.Label()
        Me._taggingSecondPictureBox = New System.Windows.Forms.PictureBox()
        Me._autoLookupContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._copyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._copyArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pasteAlbumDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._pasteArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._removeItemsFromListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._resetForLookupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._internetAutoLookupTracksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingColumnVisibilityContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._taggingColumnVisibilityFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingColumnVisibilityArtistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingColumnVisibilityAlbumMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingColumnVisibilityTrackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingColumnVisibilityTitleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupArtworkHqRadioButton = New System.Windows.Forms.RadioButton()
        Me._autoLookupArtworkAverageRadioButton = New System.Windows.Forms.RadioButton()
        Me._autoLookupLabel4 = New System.Windows.Forms.Label()
        Me._autoLookupBestGuessRadioButton = New System.Windows.Forms.RadioButton()
        Me._autoLookupLabel3 = New System.Windows.Forms.Label()
        Me._autoLookupDeepScanRadioButton = New System.Windows.Forms.RadioButton()
        Me._autoSaveCheckBox = New System.Windows.Forms.CheckBox()
        Me._autoLookupArtworkPictureBox = New System.Windows.Forms.PictureBox()
        Me._beginLookupButton = New System.Windows.Forms.Button()
        Me._applyChangesButton = New System.Windows.Forms.Button()
        Me._replaceOptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me._replaceComposersCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceLyricsCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceArtworkCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceGenreCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceTrackTitleCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceTrackNumCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceYearCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceAlbumCheckBox = New System.Windows.Forms.CheckBox()
        Me._replaceArtistCheckBox = New System.Windows.Forms.CheckBox()
        Me._autoLookupCurrentProgressLabel = New System.Windows.Forms.Label()
        Me._autoLookupProgressBar = New GradientProgressBar()
        Me._autoLookupToolStrip = New System.Windows.Forms.ToolStrip()
        Me._autoLookupLoadButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._autoLookupAddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupAddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._autoLookupClearListButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._autoLookupRemoveButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._autoLookupSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._autoLookupDisplayLyricsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me._mainFormToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me._musicFpLookupSelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._devMakeRegistrationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListBatchLookupArtworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListBatchLookupLyricsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkLoadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListArtworkRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListEditCommentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopyFromGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListPasteToGroupingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugRestoreSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugTestExceptionHandlerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._mainDebugSizeCustomMsgBoxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingEditRemoveTrackNumbersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingRemoveTrackNumbersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._taggingListCopySeparator = New System.Windows.Forms.ToolStripSeparator()
        Me._mainMenuStrip.SuspendLayout()
        Me._statusStrip.SuspendLayout()
        Me._mainTabControl.SuspendLayout()
        Me._taggingTabPage.SuspendLayout()
        Me._playlistTabPage.SuspendLayout()
        Me._audioLibraryTabPage.SuspendLayout()
        Me._autoLookupTabPage.SuspendLayout()
        Me._taggingFileDetailsPanel.SuspendLayout()
        Me._taggingToolStrip.SuspendLayout()
        Me._playlistPanelTabPage.SuspendLayout()
        Me._playlistToolStrip.SuspendLayout()
        Me._audioPlaylistPanel.SuspendLayout()
        Me._taggingListContextMenu.SuspendLayout()
        Me._playlistContextMenu.SuspendLayout()
        Me._musicLibraryContextMenu.SuspendLayout()
        Me._audioLibraryToolStrip.SuspendLayout()
        Me._artworkThumbnailContextMenu.SuspendLayout()
        Me._autoLookupArtworkThumbnailContextMenu.SuspendLayout()
        Me._autoLookupGridPanel.SuspendLayout()
        Me._autoLookupOptionsGroupBox.SuspendLayout()
        Me._autoLookupArtworkPanel.SuspendLayout()
        Me._audioLibraryGridPanel.SuspendLayout()
        Me._autoLookupContextMenu.SuspendLayout()
        Me._taggingColumnVisibilityContextMenu.SuspendLayout()
        Me._replaceOptionsGroupBox.SuspendLayout()
        Me._autoLookupToolStrip.SuspendLayout()
        CType(Me._taggingArtworkPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._trackPositionTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._audioPlaybackVolumeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._playlistVolumeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._playlistTrackPositionTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._playlistPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._playlistSecondPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._searchFilesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._searchFilesDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._audioLibraryDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._audioLibraryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._audioLibraryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._taggingSecondPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._autoLookupArtworkPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        '_mainMenuStrip
        '
        Me._mainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainFileMenuItem, Me._mainEditMenuItem, Me._mainViewMenuItem, Me._mainOptionsMenuItem, Me._mainCorrectionsMenuItem, Me._mainHelpMenuItem, Me._mainPurchaseMenuItem, Me._mainDebugMenuItem, Me._mainDevMenuItem})
        Me._mainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me._mainMenuStrip.Name = "mainMenuStrip"
        '
        '_mainFileMenuItem
        '
        Me._mainFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainFileAddFilesMenuItem, Me._mainFileAddFolderMenuItem, Me._mainFileComputerExplorerMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainFileSaveSelectedFilesMenuItem, Me._mainFileSaveAllFilesMenuItem, Me._mainFileClearListMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainFileAutoLookupAddFilesMenuItem, Me._mainFileAutoLookupAddFolderMenuItem, Me._mainFileAutoLookupSaveChangesMenuItem, Me._mainFileAutoLookupRemoveFromListMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainRipAudioCdMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._exitMenuItem})
        Me._mainFileMenuItem.Name = "mainFileMenuItem"
        Me._mainFileMenuItem.Text = "&File"
        '
        '_exitMenuItem
        '
        Me._exitMenuItem.Name = "exitMenuItem"
        Me._exitMenuItem.Text = "E&xit"
        '
        '_statusStrip
        '
        Me._statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainStatusLabel, Me._mainProgressBar})
        Me._statusStrip.Name = "statusStrip"
        '
        '_mainStatusLabel
        '
        Me._mainStatusLabel.Spring = True
        Me._mainStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._mainStatusLabel.Name = "mainStatusLabel"
        Me._mainStatusLabel.Text = "Ready"
        '
        '_mainTabControl
        '
        Me._mainTabControl.Controls.Add(Me._taggingTabPage)
        Me._mainTabControl.Controls.Add(Me._playlistTabPage)
        Me._mainTabControl.Controls.Add(Me._audioLibraryTabPage)
        Me._mainTabControl.Controls.Add(Me._autoLookupTabPage)
        Me._mainTabControl.SelectedIndex = 0
        Me._mainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me._mainTabControl.Name = "mainTabControl"
        '
        '_taggingTabPage
        '
        Me._taggingTabPage.Controls.Add(Me._fileTaggingListView)
        Me._taggingTabPage.Controls.Add(Me._taggingFileDetailsPanel)
        Me._taggingTabPage.Controls.Add(Me._taggingToolStrip)
        Me._taggingTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._taggingTabPage.UseVisualStyleBackColor = True
        Me._taggingTabPage.Name = "taggingTabPage"
        Me._taggingTabPage.Text = "Tagging"
        '
        '_playlistTabPage
        '
        Me._playlistTabPage.Controls.Add(Me._audioPlaylistListView)
        Me._playlistTabPage.Controls.Add(Me._audioPlaylistPanel)
        Me._playlistTabPage.Controls.Add(Me._playlistToolStrip)
        Me._playlistTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._playlistTabPage.UseVisualStyleBackColor = True
        Me._playlistTabPage.Name = "playlistTabPage"
        Me._playlistTabPage.Text = "Playlist"
        '
        '_audioLibraryTabPage
        '
        Me._audioLibraryTabPage.Controls.Add(Me._audioLibraryDataGridView)
        Me._audioLibraryTabPage.Controls.Add(Me._audioLibraryGridPanel)
        Me._audioLibraryTabPage.Controls.Add(Me._audioLibraryToolStrip)
        Me._audioLibraryTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._audioLibraryTabPage.UseVisualStyleBackColor = True
        Me._audioLibraryTabPage.Name = "audioLibraryTabPage"
        Me._audioLibraryTabPage.Text = "Audio Library"
        '
        '_autoLookupTabPage
        '
        Me._autoLookupTabPage.Controls.Add(Me._autoLookupListView)
        Me._autoLookupTabPage.Controls.Add(Me._autoLookupOptionsGroupBox)
        Me._autoLookupTabPage.Controls.Add(Me._autoLookupGridPanel)
        Me._autoLookupTabPage.Controls.Add(Me._autoLookupToolStrip)
        Me._autoLookupTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._autoLookupTabPage.UseVisualStyleBackColor = True
        Me._autoLookupTabPage.Name = "autoLookupTabPage"
        Me._autoLookupTabPage.Text = "Auto Lookup"
        '
        '_taggingFileDetailsPanel
        '
        Me._taggingFileDetailsPanel.Controls.Add(Me._taggingArtworkPictureBox)
        Me._taggingFileDetailsPanel.Controls.Add(Me._taggingSecondPictureBox)
        Me._taggingFileDetailsPanel.Controls.Add(Me._artistTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._artistLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._albumTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._albumLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._titleTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._titleLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._timeTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._timeLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._v1GenreTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._v1GenreLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._v2GenreTagLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._v2GenreLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._bitRateLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._bitRateValueLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._frequencyLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._frequencyValueLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._fileNameLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._playerControls)
        Me._taggingFileDetailsPanel.Controls.Add(Me._playFileTimePosLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._playFileTimeLabel)
        Me._taggingFileDetailsPanel.Controls.Add(Me._trackPositionTrackBar)
        Me._taggingFileDetailsPanel.Controls.Add(Me._playerProgressBar1)
        Me._taggingFileDetailsPanel.Controls.Add(Me._playerProgressBar2)
        Me._taggingFileDetailsPanel.Controls.Add(Me._audioPlaybackVolumeTrackBar)
        Me._taggingFileDetailsPanel.Controls.Add(Me._audioPanelTagEditTextBox)
        Me._taggingFileDetailsPanel.Controls.Add(Me._audioPanelTagEditApplyButton)
        Me._taggingFileDetailsPanel.Controls.Add(Me._audioEqualizerControl)
        Me._taggingFileDetailsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._taggingFileDetailsPanel.Size = New System.Drawing.Size(1000, 190)
        Me._taggingFileDetailsPanel.Name = "taggingFileDetailsPanel"
        Me._taggingFileDetailsPanel.TabIndex = 0
        '
        '_taggingToolStrip
        '
        Me._taggingToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingLoadFilesButton, Me._taggingComputerExplorerButton, Me._taggingRefreshButton, Me._taggingSelectAllButton, Me._taggingSaveChangesButton, Me._taggingClearListButton, Me._taggingSeparator1, Me._taggingTrimButton, Me._taggingEditTagsButton, Me._taggingReplaceButton, Me._taggingProperCaseButton, Me._taggingNumberingButton, Me._taggingSeparator2, Me._taggingCopyButton, Me._taggingPasteButton, Me._taggingCloneButton, Me._taggingSeparator3, Me._taggingRenameFilesButton, Me._taggingMoveFilesButton, Me._taggingCopyFilesButton, Me._taggingDeleteFilesButton, Me._taggingSeparator4, Me._taggingInternetButton, Me._taggingArtworkButton, Me._taggingLyricsButton})
        Me._taggingToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me._taggingToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._taggingToolStrip.Name = "taggingToolStrip"
        '
        '_fileTaggingListView
        '
        Me._fileTaggingListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._taggingSeriesIdColumn, Me._taggingIsRowHeaderColumn, Me._taggingFullFileNameColumn, Me._taggingStatusColumn, Me._taggingFileNameColumn, Me._taggingArtistColumn, Me._taggingAlbumArtistColumn, Me._taggingAlbumColumn, Me._taggingTrackNumberColumn, Me._taggingTitleColumn, Me._taggingTimeColumn, Me._taggingV1GenreColumn, Me._taggingV2GenreColumn, Me._taggingGroupingColumn, Me._taggingYearColumn, Me._taggingDiscNumberColumn, Me._taggingComposersColumn, Me._taggingHasArtworkColumn, Me._taggingHasLyricsColumn, Me._taggingBitRateColumn, Me._taggingFrequencyColumn, Me._taggingFileDateColumn, Me._taggingFileSizeColumn, Me._taggingBpmColumn, Me._taggingId3TagVersionColumn, Me._taggingAudioChannelsColumn, Me._taggingCommentsColumn})
        Me._fileTaggingListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._fileTaggingListView.View = System.Windows.Forms.View.Details
        Me._fileTaggingListView.FullRowSelect = True
        Me._fileTaggingListView.HideSelection = False
        Me._fileTaggingListView.AllowDrop = True
        Me._fileTaggingListView.UseCompatibleStateImageBehavior = False
        Me._fileTaggingListView.ContextMenuStrip = Me._taggingListContextMenu
        Me._fileTaggingListView.Name = "fileTaggingListView"
        Me._fileTaggingListView.TabIndex = 1
        '
        '_taggingLoadFilesButton
        '
        Me._taggingLoadFilesButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingLoadAddFilesMenuItem, Me._taggingLoadAddFolderMenuItem})
        Me._taggingLoadFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingLoadFilesButton.Name = "taggingLoadFilesButton"
        Me._taggingLoadFilesButton.Text = "Load"
        '
        '_taggingLoadAddFolderMenuItem
        '
        Me._taggingLoadAddFolderMenuItem.Name = "taggingLoadAddFolderMenuItem"
        Me._taggingLoadAddFolderMenuItem.Text = "Add folder..."
        '
        '_taggingComputerExplorerButton
        '
        Me._taggingComputerExplorerButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingComputerExplorerButton.ShowDropDownArrow = False
        Me._taggingComputerExplorerButton.Name = "taggingComputerExplorerButton"
        Me._taggingComputerExplorerButton.Text = "Computer explorer"
        '
        '_taggingSelectAllButton
        '
        Me._taggingSelectAllButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingSelectAllButton.ShowDropDownArrow = False
        Me._taggingSelectAllButton.Name = "taggingSelectAllButton"
        Me._taggingSelectAllButton.Text = "Select all"
        '
        '_taggingSaveChangesButton
        '
        Me._taggingSaveChangesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingSaveChangesButton.ShowDropDownArrow = False
        Me._taggingSaveChangesButton.Name = "taggingSaveChangesButton"
        Me._taggingSaveChangesButton.Text = "Save changes"
        '
        '_taggingClearListButton
        '
        Me._taggingClearListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingClearListButton.ShowDropDownArrow = False
        Me._taggingClearListButton.Name = "taggingClearListButton"
        Me._taggingClearListButton.Text = "Clear list"
        '
        '_taggingSeparator1
        '
        Me._taggingSeparator1.Name = "taggingSeparator1"
        '
        '_taggingTrimButton
        '
        Me._taggingTrimButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingTrimSpecialCharactersMenuItem, Me._taggingTrimTrackNumberFromMenuItem, Me._taggingTrimArtistFromMenuItem, Me._taggingTrimAlbumFromMenuItem})
        Me._taggingTrimButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingTrimButton.Name = "taggingTrimButton"
        Me._taggingTrimButton.Text = "Trim"
        '
        '_taggingEditTagsButton
        '
        Me._taggingEditTagsButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingMultiEditCommonTagsMenuItem, Me._taggingSeparator5, Me._taggingEditArtistMenuItem, Me._taggingEditAlbumArtistMenuItem, Me._taggingEditAlbumMenuItem, Me._taggingEditTitleMenuItem, Me._taggingEditComposersMenuItem, Me._taggingEditGenreMenuItem, Me._taggingEditCommentsMenuItem, Me._taggingEditGroupingMenuItem, Me._taggingEditLyricsMenuItem, Me._taggingSeparator12, Me._taggingEditInsertMenuItem, Me._taggingEditAppendMenuItem, Me._taggingEditRemoveMenuItem, Me._taggingSeparator13, Me._taggingSetMp3GainMenuItem})
        Me._taggingEditTagsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingEditTagsButton.Name = "taggingEditTagsButton"
        Me._taggingEditTagsButton.Text = "Edit tags"
        '
        '_taggingEditArtistMenuItem
        '
        Me._taggingEditArtistMenuItem.Name = "taggingEditArtistMenuItem"
        Me._taggingEditArtistMenuItem.Text = "Artist"
        '
        '_taggingReplaceButton
        '
        Me._taggingReplaceButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingReplaceButton.ShowDropDownArrow = False
        Me._taggingReplaceButton.Name = "taggingReplaceButton"
        Me._taggingReplaceButton.Text = "Replace"
        '
        '_taggingProperCaseButton
        '
        Me._taggingProperCaseButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingProperCaseArtistMenuItem, Me._taggingProperCaseAlbumMenuItem, Me._taggingProperCaseTitleMenuItem, Me._taggingProperCaseComposersMenuItem, Me._taggingProperCaseGenreMenuItem, Me._taggingProperCaseFileNameMenuItem, Me._taggingProperCaseAllMenuItem})
        Me._taggingProperCaseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingProperCaseButton.Name = "taggingProperCaseButton"
        Me._taggingProperCaseButton.Text = "Proper case"
        '
        '_taggingProperCaseArtistMenuItem
        '
        Me._taggingProperCaseArtistMenuItem.Name = "taggingProperCaseArtistMenuItem"
        Me._taggingProperCaseArtistMenuItem.Text = "Artist"
        '
        '_taggingNumberingButton
        '
        Me._taggingNumberingButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingReNumberTracksMenuItem, Me._taggingPrefixTitleWithTrackNumberMenuItem, Me._taggingAppendTrackNumberToTitleMenuItem, Me._taggingPrefixFileNameWithTrackNumberMenuItem, Me._taggingAppendTrackNumberToFileNameMenuItem, Me._taggingSortSelectedByNumberMenuItem, Me._taggingRemoveTrackNumbersMenuItem})
        Me._taggingNumberingButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingNumberingButton.Name = "taggingNumberingButton"
        Me._taggingNumberingButton.Text = "Numbering"
        '
        '_taggingReNumberTracksMenuItem
        '
        Me._taggingReNumberTracksMenuItem.Name = "taggingReNumberTracksMenuItem"
        Me._taggingReNumberTracksMenuItem.Text = "Re number tracks"
        '
        '_taggingSeparator2
        '
        Me._taggingSeparator2.Name = "taggingSeparator2"
        '
        '_taggingCopyButton
        '
        Me._taggingCopyButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingCopyArtistMenuItem, Me._taggingCopyAlbumArtistMenuItem, Me._taggingCopyComposersMenuItem, Me._taggingCopyAlbumDetailsMenuItem, Me._taggingCopyArtworkMenuItem, Me._taggingCopyAlbumMenuItem, Me._taggingCopyYearMenuItem, Me._taggingCopyGenreMenuItem, Me._taggingCopyTitleMenuItem, Me._taggingCopyFileNameMenuItem, Me._taggingCopyCommentsMenuItem, Me._taggingCopyGroupingMenuItem})
        Me._taggingCopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingCopyButton.Name = "taggingCopyButton"
        Me._taggingCopyButton.Text = "Copy"
        '
        '_taggingPasteButton
        '
        Me._taggingPasteButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingPasteArtistMenuItem, Me._taggingPasteAlbumArtistMenuItem, Me._taggingPasteComposersMenuItem, Me._taggingPasteAlbumDetailsMenuItem, Me._taggingPasteArtworkMenuItem, Me._taggingPasteAlbumMenuItem, Me._taggingPasteYearMenuItem, Me._taggingPasteGenreMenuItem, Me._taggingPasteTitleMenuItem, Me._taggingPasteCommentsMenuItem, Me._taggingPasteGroupingMenuItem})
        Me._taggingPasteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingPasteButton.Name = "taggingPasteButton"
        Me._taggingPasteButton.Text = "Paste"
        '
        '_taggingCloneButton
        '
        Me._taggingCloneButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingCloneFolderAndFileStructureMenuItem, Me._taggingCloneFoldersToArtistAndAlbumMenuItem, Me._taggingCloneFolderToArtistMenuItem, Me._taggingCloneFileNameToArtistAndTitleMenuItem, Me._taggingCloneFolderToAlbumMenuItem, Me._taggingCloneInsertArtistIntoTitleMenuItem})
        Me._taggingCloneButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingCloneButton.Name = "taggingCloneButton"
        Me._taggingCloneButton.Text = "Clone"
        '
        '_taggingSeparator3
        '
        Me._taggingSeparator3.Name = "taggingSeparator3"
        '
        '_taggingRenameFilesButton
        '
        Me._taggingRenameFilesButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingBulkRenameFilesMenuItem, Me._taggingRenameSelectedFileMenuItem, Me._taggingRenameFilesToMatchTitleMenuItem, Me._taggingRenameFilesToArtistAlbumTitleMenuItem, Me._taggingRenameFilesToArtistTitleMenuItem, Me._taggingRenameFilesToAlbumTitleMenuItem, Me._taggingRenameFilesByNumberMenuItem, Me._taggingRenameOpenExplorerMenuItem})
        Me._taggingRenameFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingRenameFilesButton.Name = "taggingRenameFilesButton"
        Me._taggingRenameFilesButton.Text = "Rename"
        '
        '_taggingMoveFilesButton
        '
        Me._taggingMoveFilesButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingMoveFilesMenuItem, Me._taggingMoveFolderContainingFilesMenuItem, Me._taggingMoveFilesToAlbumFolderMenuItem, Me._taggingMoveQuarantineFilesMenuItem})
        Me._taggingMoveFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingMoveFilesButton.Name = "taggingMoveFilesButton"
        Me._taggingMoveFilesButton.Text = "Move files"
        '
        '_taggingCopyFilesButton
        '
        Me._taggingCopyFilesButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingCopyFilesMenuItem, Me._taggingCopyFilesToArtistAlbumMenuItem, Me._taggingCopyOpenExplorerMenuItem})
        Me._taggingCopyFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingCopyFilesButton.Name = "taggingCopyFilesButton"
        Me._taggingCopyFilesButton.Text = "Copy files"
        '
        '_taggingDeleteFilesButton
        '
        Me._taggingDeleteFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingDeleteFilesButton.ShowDropDownArrow = False
        Me._taggingDeleteFilesButton.Name = "taggingDeleteFilesButton"
        Me._taggingDeleteFilesButton.Text = "Delete files"
        '
        '_taggingSeparator4
        '
        Me._taggingSeparator4.Name = "taggingSeparator4"
        '
        '_taggingInternetButton
        '
        Me._taggingInternetButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._internetLookupAlbumMenuItem, Me._internetAutoLookupTracksMenuItem, Me._internetBatchLookupArtworkMenuItem, Me._internetBatchLookupLyricsMenuItem})
        Me._taggingInternetButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingInternetButton.Name = "taggingInternetButton"
        Me._taggingInternetButton.Text = "Internet"
        '
        '_taggingArtworkButton
        '
        Me._taggingArtworkButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._artworkViewMenuItem, Me._artworkCopyToClipboardMenuItem, Me._artworkPasteFromClipboardMenuItem, Me._artworkLoadFromComputerMenuItem, Me._artworkSaveToFolderMenuItem, Me._artworkRemoveMenuItem})
        Me._taggingArtworkButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingArtworkButton.Name = "taggingArtworkButton"
        Me._taggingArtworkButton.Text = "Artwork"
        '
        '_taggingLyricsButton
        '
        Me._taggingLyricsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingLyricsButton.ShowDropDownArrow = False
        Me._taggingLyricsButton.Name = "taggingLyricsButton"
        Me._taggingLyricsButton.Text = "Lyrics"
        '
        '_taggingArtworkPictureBox
        '
        Me._taggingArtworkPictureBox.Location = New System.Drawing.Point(8, 8)
        Me._taggingArtworkPictureBox.Size = New System.Drawing.Size(110, 110)
        Me._taggingArtworkPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._taggingArtworkPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._taggingArtworkPictureBox.ContextMenuStrip = Me._artworkThumbnailContextMenu
        Me._taggingArtworkPictureBox.Name = "taggingArtworkPictureBox"
        Me._taggingArtworkPictureBox.TabIndex = 2
        '
        '_albumLabel
        '
        Me._albumLabel.Location = New System.Drawing.Point(210, 30)
        Me._albumLabel.Size = New System.Drawing.Size(300, 18)
        Me._albumLabel.AutoEllipsis = True
        Me._albumLabel.Name = "albumLabel"
        Me._albumLabel.Text = ""
        Me._albumLabel.TabIndex = 3
        '
        '_artistLabel
        '
        Me._artistLabel.Location = New System.Drawing.Point(210, 8)
        Me._artistLabel.Size = New System.Drawing.Size(300, 18)
        Me._artistLabel.AutoEllipsis = True
        Me._artistLabel.Name = "artistLabel"
        Me._artistLabel.Text = ""
        Me._artistLabel.TabIndex = 4
        '
        '_timeLabel
        '
        Me._timeLabel.Location = New System.Drawing.Point(210, 74)
        Me._timeLabel.Size = New System.Drawing.Size(300, 18)
        Me._timeLabel.AutoEllipsis = True
        Me._timeLabel.Name = "timeLabel"
        Me._timeLabel.Text = ""
        Me._timeLabel.TabIndex = 5
        '
        '_titleLabel
        '
        Me._titleLabel.Location = New System.Drawing.Point(210, 52)
        Me._titleLabel.Size = New System.Drawing.Size(300, 18)
        Me._titleLabel.AutoEllipsis = True
        Me._titleLabel.Name = "titleLabel"
        Me._titleLabel.Text = ""
        Me._titleLabel.TabIndex = 6
        '
        '_v1GenreLabel
        '
        Me._v1GenreLabel.Location = New System.Drawing.Point(210, 96)
        Me._v1GenreLabel.Size = New System.Drawing.Size(300, 18)
        Me._v1GenreLabel.AutoEllipsis = True
        Me._v1GenreLabel.Name = "v1GenreLabel"
        Me._v1GenreLabel.Text = ""
        Me._v1GenreLabel.TabIndex = 7
        '
        '_v2GenreLabel
        '
        Me._v2GenreLabel.Location = New System.Drawing.Point(210, 118)
        Me._v2GenreLabel.Size = New System.Drawing.Size(300, 18)
        Me._v2GenreLabel.AutoEllipsis = True
        Me._v2GenreLabel.Name = "v2GenreLabel"
        Me._v2GenreLabel.Text = ""
        Me._v2GenreLabel.TabIndex = 8
        '
        '_v2GenreTagLabel
        '
        Me._v2GenreTagLabel.Location = New System.Drawing.Point(128, 118)
        Me._v2GenreTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._v2GenreTagLabel.Name = "v2GenreTagLabel"
        Me._v2GenreTagLabel.Text = "Genre (v2):"
        Me._v2GenreTagLabel.TabIndex = 9
        '
        '_v1GenreTagLabel
        '
        Me._v1GenreTagLabel.Location = New System.Drawing.Point(128, 96)
        Me._v1GenreTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._v1GenreTagLabel.Name = "v1GenreTagLabel"
        Me._v1GenreTagLabel.Text = "Genre (v1):"
        Me._v1GenreTagLabel.TabIndex = 10
        '
        '_timeTagLabel
        '
        Me._timeTagLabel.Location = New System.Drawing.Point(128, 74)
        Me._timeTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._timeTagLabel.Name = "timeTagLabel"
        Me._timeTagLabel.Text = "Time:"
        Me._timeTagLabel.TabIndex = 11
        '
        '_titleTagLabel
        '
        Me._titleTagLabel.Location = New System.Drawing.Point(128, 52)
        Me._titleTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._titleTagLabel.Name = "titleTagLabel"
        Me._titleTagLabel.Text = "Title:"
        Me._titleTagLabel.TabIndex = 12
        '
        '_albumTagLabel
        '
        Me._albumTagLabel.Location = New System.Drawing.Point(128, 30)
        Me._albumTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._albumTagLabel.Name = "albumTagLabel"
        Me._albumTagLabel.Text = "Album:"
        Me._albumTagLabel.TabIndex = 13
        '
        '_artistTagLabel
        '
        Me._artistTagLabel.Location = New System.Drawing.Point(128, 8)
        Me._artistTagLabel.Size = New System.Drawing.Size(80, 18)
        Me._artistTagLabel.Name = "artistTagLabel"
        Me._artistTagLabel.Text = "Artist:"
        Me._artistTagLabel.TabIndex = 14
        '
        '_taggingFileNameColumn
        '
        Me._taggingFileNameColumn.Width = 200
        Me._taggingFileNameColumn.Name = "taggingFileNameColumn"
        Me._taggingFileNameColumn.Text = "File name"
        '
        '_taggingArtistColumn
        '
        Me._taggingArtistColumn.Width = 200
        Me._taggingArtistColumn.Name = "taggingArtistColumn"
        Me._taggingArtistColumn.Text = "Artist"
        '
        '_taggingAlbumColumn
        '
        Me._taggingAlbumColumn.Width = 200
        Me._taggingAlbumColumn.Name = "taggingAlbumColumn"
        Me._taggingAlbumColumn.Text = "Album"
        '
        '_taggingTitleColumn
        '
        Me._taggingTitleColumn.Width = 200
        Me._taggingTitleColumn.Name = "taggingTitleColumn"
        Me._taggingTitleColumn.Text = "Title"
        '
        '_taggingTimeColumn
        '
        Me._taggingTimeColumn.Width = 80
        Me._taggingTimeColumn.Name = "taggingTimeColumn"
        Me._taggingTimeColumn.Text = "Time"
        '
        '_taggingV1GenreColumn
        '
        Me._taggingV1GenreColumn.Width = 80
        Me._taggingV1GenreColumn.Name = "taggingV1GenreColumn"
        Me._taggingV1GenreColumn.Text = "Genre (v1)"
        '
        '_taggingV2GenreColumn
        '
        Me._taggingV2GenreColumn.Width = 80
        Me._taggingV2GenreColumn.Name = "taggingV2GenreColumn"
        Me._taggingV2GenreColumn.Text = "Genre (v2)"
        '
        '_folderBrowserDialog
        '
        '
        '_mainProgressBar
        '
        Me._mainProgressBar.Size = New System.Drawing.Size(200, 16)
        Me._mainProgressBar.Visible = False
        Me._mainProgressBar.Name = "mainProgressBar"
        '
        '_taggingGroupingColumn
        '
        Me._taggingGroupingColumn.Width = 80
        Me._taggingGroupingColumn.Name = "taggingGroupingColumn"
        Me._taggingGroupingColumn.Text = "Grouping"
        '
        '_taggingLoadAddFilesMenuItem
        '
        Me._taggingLoadAddFilesMenuItem.Name = "taggingLoadAddFilesMenuItem"
        Me._taggingLoadAddFilesMenuItem.Text = "Add files..."
        '
        '_openFileDialog
        '
        Me._openFileDialog.Multiselect = True
        '
        '_taggingEditAlbumMenuItem
        '
        Me._taggingEditAlbumMenuItem.Name = "taggingEditAlbumMenuItem"
        Me._taggingEditAlbumMenuItem.Text = "Album"
        '
        '_taggingEditTitleMenuItem
        '
        Me._taggingEditTitleMenuItem.Name = "taggingEditTitleMenuItem"
        Me._taggingEditTitleMenuItem.Text = "Title"
        '
        '_taggingEditComposersMenuItem
        '
        Me._taggingEditComposersMenuItem.Name = "taggingEditComposersMenuItem"
        Me._taggingEditComposersMenuItem.Text = "Composers"
        '
        '_taggingEditGenreMenuItem
        '
        Me._taggingEditGenreMenuItem.Name = "taggingEditGenreMenuItem"
        Me._taggingEditGenreMenuItem.Text = "Genre"
        '
        '_taggingEditCommentsMenuItem
        '
        Me._taggingEditCommentsMenuItem.Name = "taggingEditCommentsMenuItem"
        Me._taggingEditCommentsMenuItem.Text = "Comments"
        '
        '_taggingProperCaseAlbumMenuItem
        '
        Me._taggingProperCaseAlbumMenuItem.Name = "taggingProperCaseAlbumMenuItem"
        Me._taggingProperCaseAlbumMenuItem.Text = "Album"
        '
        '_taggingProperCaseTitleMenuItem
        '
        Me._taggingProperCaseTitleMenuItem.Name = "taggingProperCaseTitleMenuItem"
        Me._taggingProperCaseTitleMenuItem.Text = "Title"
        '
        '_taggingProperCaseComposersMenuItem
        '
        Me._taggingProperCaseComposersMenuItem.Name = "taggingProperCaseComposersMenuItem"
        Me._taggingProperCaseComposersMenuItem.Text = "Composers"
        '
        '_taggingProperCaseGenreMenuItem
        '
        Me._taggingProperCaseGenreMenuItem.Name = "taggingProperCaseGenreMenuItem"
        Me._taggingProperCaseGenreMenuItem.Text = "Genre"
        '
        '_taggingProperCaseAllMenuItem
        '
        Me._taggingProperCaseAllMenuItem.Name = "taggingProperCaseAllMenuItem"
        Me._taggingProperCaseAllMenuItem.Text = "All"
        '
        '_taggingTrackNumberColumn
        '
        Me._taggingTrackNumberColumn.Width = 80
        Me._taggingTrackNumberColumn.Name = "taggingTrackNumberColumn"
        Me._taggingTrackNumberColumn.Text = "Track number"
        '
        '_taggingSeriesIdColumn
        '
        Me._taggingSeriesIdColumn.Width = 50
        Me._taggingSeriesIdColumn.Name = "taggingSeriesIdColumn"
        Me._taggingSeriesIdColumn.Text = "#"
        '
        '_taggingStatusColumn
        '
        Me._taggingStatusColumn.Width = 80
        Me._taggingStatusColumn.Name = "taggingStatusColumn"
        Me._taggingStatusColumn.Text = "Status"
        '
        '_taggingFullFileNameColumn
        '
        Me._taggingFullFileNameColumn.Width = 200
        Me._taggingFullFileNameColumn.Name = "taggingFullFileNameColumn"
        Me._taggingFullFileNameColumn.Text = "Full file name"
        '
        '_taggingIsRowHeaderColumn
        '
        Me._taggingIsRowHeaderColumn.Width = 0
        Me._taggingIsRowHeaderColumn.Name = "taggingIsRowHeaderColumn"
        Me._taggingIsRowHeaderColumn.Text = "Header"
        '
        '_mainEditMenuItem
        '
        Me._mainEditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainEditUndoMenuItem, Me._mainEditSelectAllMenuItem, Me._mainEditAutoLookupSelectAllMenuItem, Me._musicFpLookupSelectAllMenuItem})
        Me._mainEditMenuItem.Name = "mainEditMenuItem"
        Me._mainEditMenuItem.Text = "&Edit"
        '
        '_mainEditUndoMenuItem
        '
        Me._mainEditUndoMenuItem.Name = "mainEditUndoMenuItem"
        Me._mainEditUndoMenuItem.Text = "Undo"
        '
        '_mainOptionsMenuItem
        '
        Me._mainOptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainOptionsNoTagsOnlyMenuItem, Me._mainOptionsAutoClearListMenuItem, Me._mainOptionsShowRowHeadersMenuItem, Me._mainOptionsHideViewColumnsMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainOptionsSetDisplayFontsMenuItem, Me._mainOptionsListBackgroundColorMenuItem, Me._mainOptionsShowToolTipsMenuItem, Me._optionsButtonGlowEffectMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainOptionsSetMaxUndoLevelsMenuItem, Me._mainOptionsClearUndoHistoryMenuItem, Me._mainOptionsSetSeparationCharactersMenuItem, Me._mainOptionsAdvancedMenuItem})
        Me._mainOptionsMenuItem.Name = "mainOptionsMenuItem"
        Me._mainOptionsMenuItem.Text = "&Options"
        '
        '_mainOptionsNoTagsOnlyMenuItem
        '
        Me._mainOptionsNoTagsOnlyMenuItem.Name = "mainOptionsNoTagsOnlyMenuItem"
        Me._mainOptionsNoTagsOnlyMenuItem.Text = "No tags only"
        '
        '_taggingYearColumn
        '
        Me._taggingYearColumn.Width = 80
        Me._taggingYearColumn.Name = "taggingYearColumn"
        Me._taggingYearColumn.Text = "Year"
        '
        '_taggingDiscNumberColumn
        '
        Me._taggingDiscNumberColumn.Width = 80
        Me._taggingDiscNumberColumn.Name = "taggingDiscNumberColumn"
        Me._taggingDiscNumberColumn.Text = "Disc number"
        '
        '_taggingComposersColumn
        '
        Me._taggingComposersColumn.Width = 80
        Me._taggingComposersColumn.Name = "taggingComposersColumn"
        Me._taggingComposersColumn.Text = "Composers"
        '
        '_taggingHasArtworkColumn
        '
        Me._taggingHasArtworkColumn.Width = 80
        Me._taggingHasArtworkColumn.Name = "taggingHasArtworkColumn"
        Me._taggingHasArtworkColumn.Text = "Has artwork"
        '
        '_taggingHasLyricsColumn
        '
        Me._taggingHasLyricsColumn.Width = 80
        Me._taggingHasLyricsColumn.Name = "taggingHasLyricsColumn"
        Me._taggingHasLyricsColumn.Text = "Has lyrics"
        '
        '_taggingBitRateColumn
        '
        Me._taggingBitRateColumn.Width = 80
        Me._taggingBitRateColumn.Name = "taggingBitRateColumn"
        Me._taggingBitRateColumn.Text = "Bit rate"
        '
        '_taggingFrequencyColumn
        '
        Me._taggingFrequencyColumn.Width = 80
        Me._taggingFrequencyColumn.Name = "taggingFrequencyColumn"
        Me._taggingFrequencyColumn.Text = "Frequency"
        '
        '_taggingFileDateColumn
        '
        Me._taggingFileDateColumn.Width = 80
        Me._taggingFileDateColumn.Name = "taggingFileDateColumn"
        Me._taggingFileDateColumn.Text = "File date"
        '
        '_taggingFileSizeColumn
        '
        Me._taggingFileSizeColumn.Width = 80
        Me._taggingFileSizeColumn.Name = "taggingFileSizeColumn"
        Me._taggingFileSizeColumn.Text = "File size"
        '
        '_audioPanelTagEditApplyButton
        '
        Me._audioPanelTagEditApplyButton.Location = New System.Drawing.Point(746, 148)
        Me._audioPanelTagEditApplyButton.Size = New System.Drawing.Size(75, 24)
        Me._audioPanelTagEditApplyButton.UseVisualStyleBackColor = True
        Me._audioPanelTagEditApplyButton.Name = "audioPanelTagEditApplyButton"
        Me._audioPanelTagEditApplyButton.Text = "Apply"
        Me._audioPanelTagEditApplyButton.TabIndex = 15
        '
        '_audioPanelTagEditTextBox
        '
        Me._audioPanelTagEditTextBox.Location = New System.Drawing.Point(520, 150)
        Me._audioPanelTagEditTextBox.Size = New System.Drawing.Size(220, 20)
        Me._audioPanelTagEditTextBox.Name = "audioPanelTagEditTextBox"
        Me._audioPanelTagEditTextBox.TabIndex = 16
        '
        '_taggingMultiEditCommonTagsMenuItem
        '
        Me._taggingMultiEditCommonTagsMenuItem.Name = "taggingMultiEditCommonTagsMenuItem"
        Me._taggingMultiEditCommonTagsMenuItem.Text = "Multi edit common tags"
        '
        '_taggingBpmColumn
        '
        Me._taggingBpmColumn.Width = 80
        Me._taggingBpmColumn.Name = "taggingBpmColumn"
        Me._taggingBpmColumn.Text = "BPM"
        '
        '_taggingId3TagVersionColumn
        '
        Me._taggingId3TagVersionColumn.Width = 80
        Me._taggingId3TagVersionColumn.Name = "taggingId3TagVersionColumn"
        Me._taggingId3TagVersionColumn.Text = "Tags"
        '
        '_taggingAudioChannelsColumn
        '
        Me._taggingAudioChannelsColumn.Width = 80
        Me._taggingAudioChannelsColumn.Name = "taggingAudioChannelsColumn"
        Me._taggingAudioChannelsColumn.Text = "Audio channels"
        '
        '_mainOptionsShowRowHeadersMenuItem
        '
        Me._mainOptionsShowRowHeadersMenuItem.Name = "mainOptionsShowRowHeadersMenuItem"
        Me._mainOptionsShowRowHeadersMenuItem.Text = "Show row headers"
        '
        '_trackPositionTrackBar
        '
        Me._trackPositionTrackBar.Location = New System.Drawing.Point(520, 56)
        Me._trackPositionTrackBar.Size = New System.Drawing.Size(300, 45)
        Me._trackPositionTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me._trackPositionTrackBar.Name = "trackPositionTrackBar"
        Me._trackPositionTrackBar.TabIndex = 17
        '
        '_playFileTimePosLabel
        '
        Me._playFileTimePosLabel.Location = New System.Drawing.Point(660, 32)
        Me._playFileTimePosLabel.Size = New System.Drawing.Size(60, 18)
        Me._playFileTimePosLabel.Name = "playFileTimePosLabel"
        Me._playFileTimePosLabel.Text = ""
        Me._playFileTimePosLabel.TabIndex = 18
        '
        '_playerProgressBar2
        '
        Me._playerProgressBar2.Location = New System.Drawing.Point(520, 114)
        Me._playerProgressBar2.Size = New System.Drawing.Size(140, 10)
        Me._playerProgressBar2.Name = "playerProgressBar2"
        Me._playerProgressBar2.TabIndex = 19
        '
        '_playerProgressBar1
        '
        Me._playerProgressBar1.Location = New System.Drawing.Point(520, 100)
        Me._playerProgressBar1.Size = New System.Drawing.Size(140, 10)
        Me._playerProgressBar1.Name = "playerProgressBar1"
        Me._playerProgressBar1.TabIndex = 20
        '
        '_audioPlaybackVolumeTrackBar
        '
        Me._audioPlaybackVolumeTrackBar.Location = New System.Drawing.Point(670, 98)
        Me._audioPlaybackVolumeTrackBar.Size = New System.Drawing.Size(150, 45)
        Me._audioPlaybackVolumeTrackBar.Maximum = 100
        Me._audioPlaybackVolumeTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me._audioPlaybackVolumeTrackBar.Name = "audioPlaybackVolumeTrackBar"
        Me._audioPlaybackVolumeTrackBar.TabIndex = 21
        '
        '_audioEqualizerControl
        '
        Me._audioEqualizerControl.Location = New System.Drawing.Point(830, 8)
        Me._audioEqualizerControl.Name = "audioEqualizerControl"
        Me._audioEqualizerControl.TabIndex = 22
        '
        '_fileNameLabel
        '
        Me._fileNameLabel.Location = New System.Drawing.Point(520, 8)
        Me._fileNameLabel.Size = New System.Drawing.Size(400, 18)
        Me._fileNameLabel.AutoEllipsis = True
        Me._fileNameLabel.Name = "fileNameLabel"
        Me._fileNameLabel.Text = ""
        Me._fileNameLabel.TabIndex = 23
        '
        '_playlistPanelTabPage
        '
        Me._playlistPanelTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._playlistPanelTabPage.UseVisualStyleBackColor = True
        Me._playlistPanelTabPage.Name = "playlistPanelTabPage"
        Me._playlistPanelTabPage.Text = "Player"
        '
        '_playlistToolStrip
        '
        Me._playlistToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._playlistLoadButton, Me._playlistSaveButton, Me._playlistClearButton, Me._playlistRemoveTracksButton, Me._playlistLyricsButton})
        Me._playlistToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me._playlistToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._playlistToolStrip.Name = "playlistToolStrip"
        '
        '_playlistLoadButton
        '
        Me._playlistLoadButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._playlistLoadFilesMenuItem, Me._playlistLoadFolderMenuItem, Me._playlistLoadPlaylistMenuItem})
        Me._playlistLoadButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._playlistLoadButton.Name = "playlistLoadButton"
        Me._playlistLoadButton.Text = "Load"
        '
        '_playlistLoadFilesMenuItem
        '
        Me._playlistLoadFilesMenuItem.Name = "playlistLoadFilesMenuItem"
        Me._playlistLoadFilesMenuItem.Text = "Files"
        '
        '_playlistLoadFolderMenuItem
        '
        Me._playlistLoadFolderMenuItem.Name = "playlistLoadFolderMenuItem"
        Me._playlistLoadFolderMenuItem.Text = "Folder"
        '
        '_playlistSaveButton
        '
        Me._playlistSaveButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._playlistSaveMenuItem, Me._playlistSaveAsMenuItem})
        Me._playlistSaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._playlistSaveButton.Name = "playlistSaveButton"
        Me._playlistSaveButton.Text = "Save"
        '
        '_playlistClearButton
        '
        Me._playlistClearButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._playlistClearButton.ShowDropDownArrow = False
        Me._playlistClearButton.Name = "playlistClearButton"
        Me._playlistClearButton.Text = "Clear"
        '
        '_playlistRemoveTracksButton
        '
        Me._playlistRemoveTracksButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._playlistRemoveTracksButton.ShowDropDownArrow = False
        Me._playlistRemoveTracksButton.Name = "playlistRemoveTracksButton"
        Me._playlistRemoveTracksButton.Text = "Remove tracks"
        '
        '_playlistLyricsButton
        '
        Me._playlistLyricsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._playlistLyricsButton.ShowDropDownArrow = False
        Me._playlistLyricsButton.Name = "playlistLyricsButton"
        Me._playlistLyricsButton.Text = "Lyrics"
        '
        '_audioPlaylistListView
        '
        Me._audioPlaylistListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._playerSeriesIdColumn, Me._playerFullFileNameColumn, Me._playerFileNameColumn, Me._playerArtistColumn, Me._playerAlbumColumn, Me._playerTrackNumberColumn, Me._playerTrackTitleColumn, Me._playerTrackTimeColumn, Me._playerHasLyricsColumn, Me._playerCustomEqSettingsColumn})
        Me._audioPlaylistListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._audioPlaylistListView.View = System.Windows.Forms.View.Details
        Me._audioPlaylistListView.FullRowSelect = True
        Me._audioPlaylistListView.HideSelection = False
        Me._audioPlaylistListView.AllowDrop = True
        Me._audioPlaylistListView.UseCompatibleStateImageBehavior = False
        Me._audioPlaylistListView.ContextMenuStrip = Me._playlistContextMenu
        Me._audioPlaylistListView.Name = "audioPlaylistListView"
        Me._audioPlaylistListView.TabIndex = 24
        '
        '_playerSeriesIdColumn
        '
        Me._playerSeriesIdColumn.Width = 40
        Me._playerSeriesIdColumn.Name = "playerSeriesIdColumn"
        Me._playerSeriesIdColumn.Text = "#"
        '
        '_playerFullFileNameColumn
        '
        Me._playerFullFileNameColumn.Width = 200
        Me._playerFullFileNameColumn.Name = "playerFullFileNameColumn"
        Me._playerFullFileNameColumn.Text = "Full file name"
        '
        '_playerFileNameColumn
        '
        Me._playerFileNameColumn.Width = 200
        Me._playerFileNameColumn.Name = "playerFileNameColumn"
        Me._playerFileNameColumn.Text = "File name"
        '
        '_playerArtistColumn
        '
        Me._playerArtistColumn.Width = 200
        Me._playerArtistColumn.Name = "playerArtistColumn"
        Me._playerArtistColumn.Text = "Artist"
        '
        '_playerAlbumColumn
        '
        Me._playerAlbumColumn.Width = 200
        Me._playerAlbumColumn.Name = "playerAlbumColumn"
        Me._playerAlbumColumn.Text = "Album"
        '
        '_playerTrackNumberColumn
        '
        Me._playerTrackNumberColumn.Width = 80
        Me._playerTrackNumberColumn.Name = "playerTrackNumberColumn"
        Me._playerTrackNumberColumn.Text = "Track number"
        '
        '_playerTrackTitleColumn
        '
        Me._playerTrackTitleColumn.Width = 200
        Me._playerTrackTitleColumn.Name = "playerTrackTitleColumn"
        Me._playerTrackTitleColumn.Text = "Track title"
        '
        '_playerTrackTimeColumn
        '
        Me._playerTrackTimeColumn.Width = 80
        Me._playerTrackTimeColumn.Name = "playerTrackTimeColumn"
        Me._playerTrackTimeColumn.Text = "Time"
        '
        '_audioPlaylistPanel
        '
        Me._audioPlaylistPanel.Controls.Add(Me._playlistPictureBox)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistSecondPictureBox)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistArtistTitleTagLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistAlbumGenreTagLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistTimeTagLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistFileNameLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistControls)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistShuffleButton)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistTrackPositionTrackBar)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistTimePosLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistProgressBar1)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistProgressBar2)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistVolumeTrackBar)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistVolumePercentLabel)
        Me._audioPlaylistPanel.Controls.Add(Me._playlistEqualizerControl)
        Me._audioPlaylistPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._audioPlaylistPanel.Size = New System.Drawing.Size(1000, 190)
        Me._audioPlaylistPanel.Name = "audioPlaylistPanel"
        Me._audioPlaylistPanel.TabIndex = 25
        '
        '_playlistFileNameLabel
        '
        Me._playlistFileNameLabel.Location = New System.Drawing.Point(128, 74)
        Me._playlistFileNameLabel.Size = New System.Drawing.Size(380, 18)
        Me._playlistFileNameLabel.AutoEllipsis = True
        Me._playlistFileNameLabel.Name = "playlistFileNameLabel"
        Me._playlistFileNameLabel.Text = ""
        Me._playlistFileNameLabel.TabIndex = 26
        '
        '_playlistEqualizerControl
        '
        Me._playlistEqualizerControl.Location = New System.Drawing.Point(830, 8)
        Me._playlistEqualizerControl.Name = "playlistEqualizerControl"
        Me._playlistEqualizerControl.TabIndex = 27
        '
        '_playlistVolumeTrackBar
        '
        Me._playlistVolumeTrackBar.Location = New System.Drawing.Point(520, 112)
        Me._playlistVolumeTrackBar.Size = New System.Drawing.Size(150, 45)
        Me._playlistVolumeTrackBar.Maximum = 100
        Me._playlistVolumeTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me._playlistVolumeTrackBar.Name = "playlistVolumeTrackBar"
        Me._playlistVolumeTrackBar.TabIndex = 28
        '
        '_playlistProgressBar1
        '
        Me._playlistProgressBar1.Location = New System.Drawing.Point(520, 80)
        Me._playlistProgressBar1.Size = New System.Drawing.Size(140, 10)
        Me._playlistProgressBar1.Name = "playlistProgressBar1"
        Me._playlistProgressBar1.TabIndex = 29
        '
        '_playlistProgressBar2
        '
        Me._playlistProgressBar2.Location = New System.Drawing.Point(520, 94)
        Me._playlistProgressBar2.Size = New System.Drawing.Size(140, 10)
        Me._playlistProgressBar2.Name = "playlistProgressBar2"
        Me._playlistProgressBar2.TabIndex = 30
        '
        '_playlistTimePosLabel
        '
        Me._playlistTimePosLabel.Location = New System.Drawing.Point(520, 56)
        Me._playlistTimePosLabel.Size = New System.Drawing.Size(120, 18)
        Me._playlistTimePosLabel.Name = "playlistTimePosLabel"
        Me._playlistTimePosLabel.Text = ""
        Me._playlistTimePosLabel.TabIndex = 31
        '
        '_playlistTrackPositionTrackBar
        '
        Me._playlistTrackPositionTrackBar.Location = New System.Drawing.Point(520, 8)
        Me._playlistTrackPositionTrackBar.Size = New System.Drawing.Size(300, 45)
        Me._playlistTrackPositionTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me._playlistTrackPositionTrackBar.Name = "playlistTrackPositionTrackBar"
        Me._playlistTrackPositionTrackBar.TabIndex = 32
        '
        '_playlistTimeTagLabel
        '
        Me._playlistTimeTagLabel.Location = New System.Drawing.Point(128, 52)
        Me._playlistTimeTagLabel.Size = New System.Drawing.Size(380, 18)
        Me._playlistTimeTagLabel.AutoEllipsis = True
        Me._playlistTimeTagLabel.Name = "playlistTimeTagLabel"
        Me._playlistTimeTagLabel.Text = ""
        Me._playlistTimeTagLabel.TabIndex = 33
        '
        '_playlistAlbumGenreTagLabel
        '
        Me._playlistAlbumGenreTagLabel.Location = New System.Drawing.Point(128, 30)
        Me._playlistAlbumGenreTagLabel.Size = New System.Drawing.Size(380, 18)
        Me._playlistAlbumGenreTagLabel.AutoEllipsis = True
        Me._playlistAlbumGenreTagLabel.Name = "playlistAlbumGenreTagLabel"
        Me._playlistAlbumGenreTagLabel.Text = ""
        Me._playlistAlbumGenreTagLabel.TabIndex = 34
        '
        '_playlistArtistTitleTagLabel
        '
        Me._playlistArtistTitleTagLabel.Location = New System.Drawing.Point(128, 8)
        Me._playlistArtistTitleTagLabel.Size = New System.Drawing.Size(380, 18)
        Me._playlistArtistTitleTagLabel.AutoEllipsis = True
        Me._playlistArtistTitleTagLabel.Name = "playlistArtistTitleTagLabel"
        Me._playlistArtistTitleTagLabel.Text = ""
        Me._playlistArtistTitleTagLabel.TabIndex = 35
        '
        '_playlistPictureBox
        '
        Me._playlistPictureBox.Location = New System.Drawing.Point(8, 8)
        Me._playlistPictureBox.Size = New System.Drawing.Size(110, 110)
        Me._playlistPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._playlistPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._playlistPictureBox.Name = "playlistPictureBox"
        Me._playlistPictureBox.TabIndex = 36
        '
        '_playerHasLyricsColumn
        '
        Me._playerHasLyricsColumn.Width = 80
        Me._playerHasLyricsColumn.Name = "playerHasLyricsColumn"
        Me._playerHasLyricsColumn.Text = "Has lyrics"
        '
        '_taggingListContextMenu
        '
        Me._taggingListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingAddToPlaylistMenuItem, Me._taggingListSeparator7, Me._editTagsMenuItem, Me._removeMenuItem, Me._taggingListReplaceTextMenuItem, Me._taggingListMenuItemA, Me._normalizeMenuItem, Me._numberMenuItem, Me._taggingListSeparator9, Me._copyTrackMenuItem, Me._pasteToMenuItem, Me._cloneMenuItem, Me._taggingListSeparator10, Me._renameMenuItem, Me._moveMenuItem, Me._copyFilesMenuItem, Me._taggingListDeleteFilesMenuItem, Me._taggingListCopySeparator, Me._taggingListOpenInExplorerMenuItem, Me._taggingListSeparator11, Me._internetMenuItem, Me._taggingListArtworkMenuItem, Me._taggingListLyricsMenuItem})
        Me._taggingListContextMenu.Name = "taggingListContextMenu"
        '
        '_taggingAddToPlaylistMenuItem
        '
        Me._taggingAddToPlaylistMenuItem.Name = "taggingAddToPlaylistMenuItem"
        Me._taggingAddToPlaylistMenuItem.Text = "Add to playlist"
        '
        '_playlistContextMenu
        '
        Me._playlistContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._playlistMoveToTopMenuItem, Me._playlistMoveToBottomMenuItem, Me._playlistRemoveTracksMenuItem, Me._playlistSaveEqSettingsMenuItem})
        Me._playlistContextMenu.Name = "playlistContextMenu"
        '
        '_playlistMoveToTopMenuItem
        '
        Me._playlistMoveToTopMenuItem.Name = "playlistMoveToTopMenuItem"
        Me._playlistMoveToTopMenuItem.Text = "Move to top"
        '
        '_playlistMoveToBottomMenuItem
        '
        Me._playlistMoveToBottomMenuItem.Name = "playlistMoveToBottomMenuItem"
        Me._playlistMoveToBottomMenuItem.Text = "Move to bottom"
        '
        '_playlistRemoveTracksMenuItem
        '
        Me._playlistRemoveTracksMenuItem.Name = "playlistRemoveTracksMenuItem"
        Me._playlistRemoveTracksMenuItem.Text = "Remove tracks"
        '
        '_playerCustomEqSettingsColumn
        '
        Me._playerCustomEqSettingsColumn.Width = 80
        Me._playerCustomEqSettingsColumn.Name = "playerCustomEqSettingsColumn"
        Me._playerCustomEqSettingsColumn.Text = "Custom EQ"
        '
        '_playlistSaveEqSettingsMenuItem
        '
        Me._playlistSaveEqSettingsMenuItem.Name = "playlistSaveEqSettingsMenuItem"
        Me._playlistSaveEqSettingsMenuItem.Text = "EQ settings"
        '
        '_taggingCommentsColumn
        '
        Me._taggingCommentsColumn.Width = 80
        Me._taggingCommentsColumn.Name = "taggingCommentsColumn"
        Me._taggingCommentsColumn.Text = "Comments"
        '
        '_taggingPrefixTitleWithTrackNumberMenuItem
        '
        Me._taggingPrefixTitleWithTrackNumberMenuItem.Name = "taggingPrefixTitleWithTrackNumberMenuItem"
        Me._taggingPrefixTitleWithTrackNumberMenuItem.Text = "Prefix title with track number"
        '
        '_taggingAppendTrackNumberToTitleMenuItem
        '
        Me._taggingAppendTrackNumberToTitleMenuItem.Name = "taggingAppendTrackNumberToTitleMenuItem"
        Me._taggingAppendTrackNumberToTitleMenuItem.Text = "Append track number to title"
        '
        '_taggingPrefixFileNameWithTrackNumberMenuItem
        '
        Me._taggingPrefixFileNameWithTrackNumberMenuItem.Name = "taggingPrefixFileNameWithTrackNumberMenuItem"
        Me._taggingPrefixFileNameWithTrackNumberMenuItem.Text = "Prefix file name with track number"
        '
        '_taggingProperCaseFileNameMenuItem
        '
        Me._taggingProperCaseFileNameMenuItem.Name = "taggingProperCaseFileNameMenuItem"
        Me._taggingProperCaseFileNameMenuItem.Text = "File name"
        '
        '_taggingSeparator5
        '
        Me._taggingSeparator5.Name = "taggingSeparator5"
        '
        '_playlistSaveMenuItem
        '
        Me._playlistSaveMenuItem.Name = "playlistSaveMenuItem"
        Me._playlistSaveMenuItem.Text = "Save"
        '
        '_playlistSaveAsMenuItem
        '
        Me._playlistSaveAsMenuItem.Name = "playlistSaveAsMenuItem"
        Me._playlistSaveAsMenuItem.Text = "As"
        '
        '_playlistLoadPlaylistMenuItem
        '
        Me._playlistLoadPlaylistMenuItem.Name = "playlistLoadPlaylistMenuItem"
        Me._playlistLoadPlaylistMenuItem.Text = "Playlist"
        '
        '_playlistOpenFileDialog
        '
        '
        '_taggingEditLyricsMenuItem
        '
        Me._taggingEditLyricsMenuItem.Name = "taggingEditLyricsMenuItem"
        Me._taggingEditLyricsMenuItem.Text = "Lyrics"
        '
        '_taggingEditRemoveMenuItem
        '
        Me._taggingEditRemoveMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingEditRemoveAllTagsMenuItem, Me._taggingEditRemoveArtworkMenuItem, Me._taggingEditRemoveLyricsMenuItem, Me._taggingEditRemoveTrackNumbersMenuItem})
        Me._taggingEditRemoveMenuItem.Name = "taggingEditRemoveMenuItem"
        Me._taggingEditRemoveMenuItem.Text = "Remove"
        '
        '_taggingEditRemoveAllTagsMenuItem
        '
        Me._taggingEditRemoveAllTagsMenuItem.Name = "taggingEditRemoveAllTagsMenuItem"
        Me._taggingEditRemoveAllTagsMenuItem.Text = "Remove all tags"
        '
        '_taggingEditRemoveArtworkMenuItem
        '
        Me._taggingEditRemoveArtworkMenuItem.Name = "taggingEditRemoveArtworkMenuItem"
        Me._taggingEditRemoveArtworkMenuItem.Text = "Remove artwork"
        '
        '_taggingEditRemoveLyricsMenuItem
        '
        Me._taggingEditRemoveLyricsMenuItem.Name = "taggingEditRemoveLyricsMenuItem"
        Me._taggingEditRemoveLyricsMenuItem.Text = "Remove lyrics"
        '
        '_taggingSortSelectedByNumberMenuItem
        '
        Me._taggingSortSelectedByNumberMenuItem.Name = "taggingSortSelectedByNumberMenuItem"
        Me._taggingSortSelectedByNumberMenuItem.Text = "Sort selected by number"
        '
        '_taggingCopyArtistMenuItem
        '
        Me._taggingCopyArtistMenuItem.Name = "taggingCopyArtistMenuItem"
        Me._taggingCopyArtistMenuItem.Text = "Artist"
        '
        '_taggingCopyComposersMenuItem
        '
        Me._taggingCopyComposersMenuItem.Name = "taggingCopyComposersMenuItem"
        Me._taggingCopyComposersMenuItem.Text = "Composers"
        '
        '_taggingCopyAlbumDetailsMenuItem
        '
        Me._taggingCopyAlbumDetailsMenuItem.Name = "taggingCopyAlbumDetailsMenuItem"
        Me._taggingCopyAlbumDetailsMenuItem.Text = "Album details"
        '
        '_taggingCopyArtworkMenuItem
        '
        Me._taggingCopyArtworkMenuItem.Name = "taggingCopyArtworkMenuItem"
        Me._taggingCopyArtworkMenuItem.Text = "Artwork"
        '
        '_taggingCopyAlbumMenuItem
        '
        Me._taggingCopyAlbumMenuItem.Name = "taggingCopyAlbumMenuItem"
        Me._taggingCopyAlbumMenuItem.Text = "Album"
        '
        '_taggingCopyYearMenuItem
        '
        Me._taggingCopyYearMenuItem.Name = "taggingCopyYearMenuItem"
        Me._taggingCopyYearMenuItem.Text = "Year"
        '
        '_taggingCopyGenreMenuItem
        '
        Me._taggingCopyGenreMenuItem.Name = "taggingCopyGenreMenuItem"
        Me._taggingCopyGenreMenuItem.Text = "Genre"
        '
        '_taggingCopyTitleMenuItem
        '
        Me._taggingCopyTitleMenuItem.Name = "taggingCopyTitleMenuItem"
        Me._taggingCopyTitleMenuItem.Text = "Title"
        '
        '_taggingCopyFileNameMenuItem
        '
        Me._taggingCopyFileNameMenuItem.Name = "taggingCopyFileNameMenuItem"
        Me._taggingCopyFileNameMenuItem.Text = "File name"
        '
        '_taggingPasteArtistMenuItem
        '
        Me._taggingPasteArtistMenuItem.Name = "taggingPasteArtistMenuItem"
        Me._taggingPasteArtistMenuItem.Text = "Artist"
        '
        '_taggingPasteComposersMenuItem
        '
        Me._taggingPasteComposersMenuItem.Name = "taggingPasteComposersMenuItem"
        Me._taggingPasteComposersMenuItem.Text = "Composers"
        '
        '_taggingPasteAlbumDetailsMenuItem
        '
        Me._taggingPasteAlbumDetailsMenuItem.Name = "taggingPasteAlbumDetailsMenuItem"
        Me._taggingPasteAlbumDetailsMenuItem.Text = "Album details"
        '
        '_taggingPasteArtworkMenuItem
        '
        Me._taggingPasteArtworkMenuItem.Name = "taggingPasteArtworkMenuItem"
        Me._taggingPasteArtworkMenuItem.Text = "Artwork"
        '
        '_taggingPasteAlbumMenuItem
        '
        Me._taggingPasteAlbumMenuItem.Name = "taggingPasteAlbumMenuItem"
        Me._taggingPasteAlbumMenuItem.Text = "Album"
        '
        '_taggingPasteYearMenuItem
        '
        Me._taggingPasteYearMenuItem.Name = "taggingPasteYearMenuItem"
        Me._taggingPasteYearMenuItem.Text = "Year"
        '
        '_taggingPasteGenreMenuItem
        '
        Me._taggingPasteGenreMenuItem.Name = "taggingPasteGenreMenuItem"
        Me._taggingPasteGenreMenuItem.Text = "Genre"
        '
        '_taggingPasteTitleMenuItem
        '
        Me._taggingPasteTitleMenuItem.Name = "taggingPasteTitleMenuItem"
        Me._taggingPasteTitleMenuItem.Text = "Title"
        '
        '_taggingTrimSpecialCharactersMenuItem
        '
        Me._taggingTrimSpecialCharactersMenuItem.Name = "taggingTrimSpecialCharactersMenuItem"
        Me._taggingTrimSpecialCharactersMenuItem.Text = "Special characters"
        '
        '_taggingTrimTrackNumberFromMenuItem
        '
        Me._taggingTrimTrackNumberFromMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingTrimTrackNumberFromTitleMenuItem, Me._taggingTrimTrackNumberFromFileNameMenuItem, Me._taggingTrimTrackNumberFromTitleAndFileNameMenuItem})
        Me._taggingTrimTrackNumberFromMenuItem.Name = "taggingTrimTrackNumberFromMenuItem"
        Me._taggingTrimTrackNumberFromMenuItem.Text = "Track number from"
        '
        '_taggingCopyCommentsMenuItem
        '
        Me._taggingCopyCommentsMenuItem.Name = "taggingCopyCommentsMenuItem"
        Me._taggingCopyCommentsMenuItem.Text = "Comments"
        '
        '_taggingPasteCommentsMenuItem
        '
        Me._taggingPasteCommentsMenuItem.Name = "taggingPasteCommentsMenuItem"
        Me._taggingPasteCommentsMenuItem.Text = "Comments"
        '
        '_taggingEditGroupingMenuItem
        '
        Me._taggingEditGroupingMenuItem.Name = "taggingEditGroupingMenuItem"
        Me._taggingEditGroupingMenuItem.Text = "Grouping"
        '
        '_playerControls
        '
        Me._playerControls.Location = New System.Drawing.Point(520, 30)
        Me._playerControls.Name = "playerControls"
        Me._playerControls.TabIndex = 37
        '
        '_playlistControls
        '
        Me._playlistControls.Location = New System.Drawing.Point(128, 100)
        Me._playlistControls.Name = "playlistControls"
        Me._playlistControls.TabIndex = 38
        '
        '_playlistVolumePercentLabel
        '
        Me._playlistVolumePercentLabel.Location = New System.Drawing.Point(676, 116)
        Me._playlistVolumePercentLabel.Size = New System.Drawing.Size(60, 18)
        Me._playlistVolumePercentLabel.Name = "playlistVolumePercentLabel"
        Me._playlistVolumePercentLabel.Text = ""
        Me._playlistVolumePercentLabel.TabIndex = 39
        '
        '_playlistSecondPictureBox
        '
        Me._playlistSecondPictureBox.Location = New System.Drawing.Point(8, 124)
        Me._playlistSecondPictureBox.Size = New System.Drawing.Size(56, 56)
        Me._playlistSecondPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._playlistSecondPictureBox.Name = "playlistSecondPictureBox"
        Me._playlistSecondPictureBox.TabIndex = 40
        '
        '_playlistShuffleButton
        '
        Me._playlistShuffleButton.Location = New System.Drawing.Point(260, 98)
        Me._playlistShuffleButton.Size = New System.Drawing.Size(75, 24)
        Me._playlistShuffleButton.UseVisualStyleBackColor = True
        Me._playlistShuffleButton.Name = "playlistShuffleButton"
        Me._playlistShuffleButton.Text = "Shuffle"
        Me._playlistShuffleButton.TabIndex = 41
        '
        '_taggingTrimTrackNumberFromTitleMenuItem
        '
        Me._taggingTrimTrackNumberFromTitleMenuItem.Name = "taggingTrimTrackNumberFromTitleMenuItem"
        Me._taggingTrimTrackNumberFromTitleMenuItem.Text = "Track number from title"
        '
        '_taggingTrimTrackNumberFromFileNameMenuItem
        '
        Me._taggingTrimTrackNumberFromFileNameMenuItem.Name = "taggingTrimTrackNumberFromFileNameMenuItem"
        Me._taggingTrimTrackNumberFromFileNameMenuItem.Text = "Track number from file name"
        '
        '_taggingTrimTrackNumberFromTitleAndFileNameMenuItem
        '
        Me._taggingTrimTrackNumberFromTitleAndFileNameMenuItem.Name = "taggingTrimTrackNumberFromTitleAndFileNameMenuItem"
        Me._taggingTrimTrackNumberFromTitleAndFileNameMenuItem.Text = "Track number from title and file name"
        '
        '_taggingTrimArtistFromMenuItem
        '
        Me._taggingTrimArtistFromMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingTrimArtistFromAlbumMenuItem, Me._taggingTrimArtistFromTitleMenuItem, Me._taggingTrimArtistFromFileNameMenuItem, Me._taggingTrimArtistFromAllMenuItem})
        Me._taggingTrimArtistFromMenuItem.Name = "taggingTrimArtistFromMenuItem"
        Me._taggingTrimArtistFromMenuItem.Text = "Artist from"
        '
        '_taggingTrimArtistFromAlbumMenuItem
        '
        Me._taggingTrimArtistFromAlbumMenuItem.Name = "taggingTrimArtistFromAlbumMenuItem"
        Me._taggingTrimArtistFromAlbumMenuItem.Text = "Artist from album"
        '
        '_taggingTrimArtistFromTitleMenuItem
        '
        Me._taggingTrimArtistFromTitleMenuItem.Name = "taggingTrimArtistFromTitleMenuItem"
        Me._taggingTrimArtistFromTitleMenuItem.Text = "Artist from title"
        '
        '_taggingTrimArtistFromFileNameMenuItem
        '
        Me._taggingTrimArtistFromFileNameMenuItem.Name = "taggingTrimArtistFromFileNameMenuItem"
        Me._taggingTrimArtistFromFileNameMenuItem.Text = "Artist from file name"
        '
        '_taggingTrimArtistFromAllMenuItem
        '
        Me._taggingTrimArtistFromAllMenuItem.Name = "taggingTrimArtistFromAllMenuItem"
        Me._taggingTrimArtistFromAllMenuItem.Text = "Artist from all"
        '
        '_taggingTrimAlbumFromMenuItem
        '
        Me._taggingTrimAlbumFromMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingTrimAlbumFromArtistMenuItem, Me._taggingTrimAlbumFromTitleMenuItem, Me._taggingTrimAlbumFromFileNameMenuItem, Me._taggingTrimAlbumFromAllMenuItem})
        Me._taggingTrimAlbumFromMenuItem.Name = "taggingTrimAlbumFromMenuItem"
        Me._taggingTrimAlbumFromMenuItem.Text = "Album from"
        '
        '_taggingTrimAlbumFromArtistMenuItem
        '
        Me._taggingTrimAlbumFromArtistMenuItem.Name = "taggingTrimAlbumFromArtistMenuItem"
        Me._taggingTrimAlbumFromArtistMenuItem.Text = "Album from artist"
        '
        '_taggingTrimAlbumFromTitleMenuItem
        '
        Me._taggingTrimAlbumFromTitleMenuItem.Name = "taggingTrimAlbumFromTitleMenuItem"
        Me._taggingTrimAlbumFromTitleMenuItem.Text = "Album from title"
        '
        '_taggingTrimAlbumFromFileNameMenuItem
        '
        Me._taggingTrimAlbumFromFileNameMenuItem.Name = "taggingTrimAlbumFromFileNameMenuItem"
        Me._taggingTrimAlbumFromFileNameMenuItem.Text = "Album from file name"
        '
        '_taggingTrimAlbumFromAllMenuItem
        '
        Me._taggingTrimAlbumFromAllMenuItem.Name = "taggingTrimAlbumFromAllMenuItem"
        Me._taggingTrimAlbumFromAllMenuItem.Text = "Album from all"
        '
        '_searchFilesBindingSource
        '
        Me._searchFilesBindingSource.DataMember = "dtAudioLibrary"
        Me._searchFilesBindingSource.DataSource = Me._searchFilesDataSet
        '
        '_searchFilesDataSet
        '
        Me._searchFilesDataSet.DataSetName = "dsAudioLibrary"
        Me._searchFilesDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '_musicLibraryContextMenu
        '
        Me._musicLibraryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryAddToPlaylistMenuItem, Me._musicLibraryAddToTaggingMenuItem, Me._musicLibraryAddToAutoLookupMenuItem, Me._musicLibraryPlayFileMenuItem, Me._musicLibraryMultiEditMenuItem, Me._musicLibraryEditArtistMenuItem, Me._musicLibraryEditAlbumMenuItem, Me._musicLibraryEditGenreMenuItem, Me._musicLibraryCopyFromMenuItem, Me._musicLibraryPasteToMenuItem, Me._musicLibraryFilterByMenuItem, Me._musicLibraryMoveToMenuItem, Me._musicLibraryCopyToMenuItem, Me._audioLibraryRemoveFilesMenuItem, Me._musicLibraryTestUpdatingMenuItem})
        Me._musicLibraryContextMenu.Name = "musicLibraryContextMenu"
        '
        '_musicLibraryAddToPlaylistMenuItem
        '
        Me._musicLibraryAddToPlaylistMenuItem.Name = "musicLibraryAddToPlaylistMenuItem"
        Me._musicLibraryAddToPlaylistMenuItem.Text = "Add to playlist"
        '
        '_searchFilesIdColumn
        '
        Me._searchFilesIdColumn.DataPropertyName = "AudioLibraryID"
        Me._searchFilesIdColumn.HeaderText = "Search files id"
        Me._searchFilesIdColumn.ReadOnly = True
        Me._searchFilesIdColumn.Name = "searchFilesIdColumn"
        '
        '_dateAddedColumn
        '
        Me._dateAddedColumn.DataPropertyName = "DTStampAdded"
        Me._dateAddedColumn.HeaderText = "Date added"
        Me._dateAddedColumn.ReadOnly = True
        Me._dateAddedColumn.Name = "dateAddedColumn"
        '
        '_dateModifiedColumn
        '
        Me._dateModifiedColumn.HeaderText = "Date modified"
        Me._dateModifiedColumn.ReadOnly = True
        Me._dateModifiedColumn.Name = "dateModifiedColumn"
        '
        '_dateRemovedColumn
        '
        Me._dateRemovedColumn.HeaderText = "Date removed"
        Me._dateRemovedColumn.ReadOnly = True
        Me._dateRemovedColumn.Name = "dateRemovedColumn"
        '
        '_processingStatusColumn
        '
        Me._processingStatusColumn.DataPropertyName = "ProcessStatus"
        Me._processingStatusColumn.HeaderText = "Processing status"
        Me._processingStatusColumn.ReadOnly = True
        Me._processingStatusColumn.Name = "processingStatusColumn"
        '
        '_processingErrorColumn
        '
        Me._processingErrorColumn.HeaderText = "Processing error"
        Me._processingErrorColumn.ReadOnly = True
        Me._processingErrorColumn.Name = "processingErrorColumn"
        '
        '_fullFileNameColumn
        '
        Me._fullFileNameColumn.DataPropertyName = "FullFileName"
        Me._fullFileNameColumn.HeaderText = "Full file name"
        Me._fullFileNameColumn.ReadOnly = True
        Me._fullFileNameColumn.Name = "fullFileNameColumn"
        '
        '_shortPathColumn
        '
        Me._shortPathColumn.HeaderText = "Short path"
        Me._shortPathColumn.ReadOnly = True
        Me._shortPathColumn.Name = "shortPathColumn"
        '
        '_fileNameColumn
        '
        Me._fileNameColumn.DataPropertyName = "FileName"
        Me._fileNameColumn.HeaderText = "File name"
        Me._fileNameColumn.ReadOnly = True
        Me._fileNameColumn.Name = "fileNameColumn"
        '
        '_artistColumn
        '
        Me._artistColumn.DataPropertyName = "Artist"
        Me._artistColumn.HeaderText = "Artist"
        Me._artistColumn.ReadOnly = True
        Me._artistColumn.Name = "artistColumn"
        '
        '_albumColumn
        '
        Me._albumColumn.DataPropertyName = "Album"
        Me._albumColumn.HeaderText = "Album"
        Me._albumColumn.ReadOnly = True
        Me._albumColumn.Name = "albumColumn"
        '
        '_trackNumColumn
        '
        Me._trackNumColumn.DataPropertyName = "TrackNumber"
        Me._trackNumColumn.HeaderText = "Track num"
        Me._trackNumColumn.ReadOnly = True
        Me._trackNumColumn.Name = "trackNumColumn"
        '
        '_titleColumn
        '
        Me._titleColumn.DataPropertyName = "Title"
        Me._titleColumn.HeaderText = "Title"
        Me._titleColumn.ReadOnly = True
        Me._titleColumn.Name = "titleColumn"
        '
        '_durationColumn
        '
        Me._durationColumn.DataPropertyName = "Duration"
        Me._durationColumn.HeaderText = "Duration"
        Me._durationColumn.ReadOnly = True
        Me._durationColumn.Name = "durationColumn"
        '
        '_yearColumn
        '
        Me._yearColumn.DataPropertyName = "Year"
        Me._yearColumn.HeaderText = "Year"
        Me._yearColumn.ReadOnly = True
        Me._yearColumn.Name = "yearColumn"
        '
        '_genreColumn
        '
        Me._genreColumn.DataPropertyName = "Genre"
        Me._genreColumn.HeaderText = "Genre"
        Me._genreColumn.ReadOnly = True
        Me._genreColumn.Name = "genreColumn"
        '
        '_v2GenreColumn
        '
        Me._v2GenreColumn.DataPropertyName = "V2Genre"
        Me._v2GenreColumn.HeaderText = "V2 genre"
        Me._v2GenreColumn.ReadOnly = True
        Me._v2GenreColumn.Name = "v2GenreColumn"
        '
        '_fileDateColumn
        '
        Me._fileDateColumn.DataPropertyName = "FileDate"
        Me._fileDateColumn.HeaderText = "File date"
        Me._fileDateColumn.ReadOnly = True
        Me._fileDateColumn.Name = "fileDateColumn"
        '
        '_hashValueColumn
        '
        Me._hashValueColumn.DataPropertyName = "HashValue"
        Me._hashValueColumn.HeaderText = "Hash value"
        Me._hashValueColumn.ReadOnly = True
        Me._hashValueColumn.Name = "hashValueColumn"
        '
        '_isAlbumArtworkColumn
        '
        Me._isAlbumArtworkColumn.HeaderText = "Is album artwork"
        Me._isAlbumArtworkColumn.ReadOnly = True
        Me._isAlbumArtworkColumn.Name = "isAlbumArtworkColumn"
        '
        '_v2BpmColumn
        '
        Me._v2BpmColumn.DataPropertyName = "BPM"
        Me._v2BpmColumn.HeaderText = "V2 BPM"
        Me._v2BpmColumn.ReadOnly = True
        Me._v2BpmColumn.Name = "v2BpmColumn"
        '
        '_audioLibraryDataSet
        '
        Me._audioLibraryDataSet.DataSetName = "dsAudioLibrary"
        Me._audioLibraryDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '_audioLibraryBindingSource
        '
        Me._audioLibraryBindingSource.DataMember = "dtAudioLibrary"
        Me._audioLibraryBindingSource.DataSource = Me._audioLibraryDataSet
        '
        '_audioLibraryIdColumn
        '
        Me._audioLibraryIdColumn.DataPropertyName = "AudioLibraryID"
        Me._audioLibraryIdColumn.HeaderText = "Id"
        Me._audioLibraryIdColumn.ReadOnly = True
        Me._audioLibraryIdColumn.Name = "audioLibraryIdColumn"
        '
        '_audioLibraryToolStrip
        '
        Me._audioLibraryToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._audioLibraryOpenButton, Me._audioLibraryAddButton, Me._audioLibraryRefreshButton, Me._audioLibraryRemoveButton, Me._audioLibrarySeparator6, Me._audioLibraryPlaylistAddButton})
        Me._audioLibraryToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me._audioLibraryToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._audioLibraryToolStrip.Name = "audioLibraryToolStrip"
        '
        '_audioLibraryAddButton
        '
        Me._audioLibraryAddButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._audioLibraryAddFolderMenuItem, Me._audioLibraryAddFilesMenuItem})
        Me._audioLibraryAddButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._audioLibraryAddButton.Name = "audioLibraryAddButton"
        Me._audioLibraryAddButton.Text = "Add"
        '
        '_audioLibraryAddFolderMenuItem
        '
        Me._audioLibraryAddFolderMenuItem.Name = "audioLibraryAddFolderMenuItem"
        Me._audioLibraryAddFolderMenuItem.Text = "Add folder"
        '
        '_audioLibraryAddFilesMenuItem
        '
        Me._audioLibraryAddFilesMenuItem.Name = "audioLibraryAddFilesMenuItem"
        Me._audioLibraryAddFilesMenuItem.Text = "Add files"
        '
        '_audioLibraryOpenButton
        '
        Me._audioLibraryOpenButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._audioLibraryOpenButton.ShowDropDownArrow = False
        Me._audioLibraryOpenButton.Name = "audioLibraryOpenButton"
        '
        '_audioLibraryRefreshButton
        '
        Me._audioLibraryRefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._audioLibraryRefreshButton.ShowDropDownArrow = False
        Me._audioLibraryRefreshButton.Name = "audioLibraryRefreshButton"
        Me._audioLibraryRefreshButton.Text = "Refresh"
        '
        '_audioLibraryRemoveButton
        '
        Me._audioLibraryRemoveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._audioLibraryRemoveButton.ShowDropDownArrow = False
        Me._audioLibraryRemoveButton.Name = "audioLibraryRemoveButton"
        Me._audioLibraryRemoveButton.Text = "Remove"
        '
        '_audioLibrarySeparator6
        '
        Me._audioLibrarySeparator6.Name = "audioLibrarySeparator6"
        '
        '_audioLibraryPlaylistAddButton
        '
        Me._audioLibraryPlaylistAddButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._audioLibraryPlaylistAddButton.ShowDropDownArrow = False
        Me._audioLibraryPlaylistAddButton.Name = "audioLibraryPlaylistAddButton"
        Me._audioLibraryPlaylistAddButton.Text = "Playlist add"
        '
        '_audioLibraryRemoveFilesMenuItem
        '
        Me._audioLibraryRemoveFilesMenuItem.Name = "audioLibraryRemoveFilesMenuItem"
        Me._audioLibraryRemoveFilesMenuItem.Text = "Remove files"
        '
        '_taggingCloneFolderAndFileStructureMenuItem
        '
        Me._taggingCloneFolderAndFileStructureMenuItem.Name = "taggingCloneFolderAndFileStructureMenuItem"
        Me._taggingCloneFolderAndFileStructureMenuItem.Text = "Folder and file structure"
        '
        '_mainFileAddFolderMenuItem
        '
        Me._mainFileAddFolderMenuItem.Name = "mainFileAddFolderMenuItem"
        Me._mainFileAddFolderMenuItem.Text = "Add folder..."
        '
        '_mainFileAddFilesMenuItem
        '
        Me._mainFileAddFilesMenuItem.Name = "mainFileAddFilesMenuItem"
        Me._mainFileAddFilesMenuItem.Text = "Add files..."
        '
        '_mainFileComputerExplorerMenuItem
        '
        Me._mainFileComputerExplorerMenuItem.Name = "mainFileComputerExplorerMenuItem"
        Me._mainFileComputerExplorerMenuItem.Text = "Computer explorer"
        '
        '_mainFileSaveSelectedFilesMenuItem
        '
        Me._mainFileSaveSelectedFilesMenuItem.Name = "mainFileSaveSelectedFilesMenuItem"
        Me._mainFileSaveSelectedFilesMenuItem.Text = "Save selected files"
        '
        '_mainFileSaveAllFilesMenuItem
        '
        Me._mainFileSaveAllFilesMenuItem.Name = "mainFileSaveAllFilesMenuItem"
        Me._mainFileSaveAllFilesMenuItem.Text = "Save all files"
        '
        '_mainFileClearListMenuItem
        '
        Me._mainFileClearListMenuItem.Name = "mainFileClearListMenuItem"
        Me._mainFileClearListMenuItem.Text = "Clear list"
        '
        '_mainEditSelectAllMenuItem
        '
        Me._mainEditSelectAllMenuItem.Name = "mainEditSelectAllMenuItem"
        Me._mainEditSelectAllMenuItem.Text = "Select all"
        '
        '_mainOptionsAutoClearListMenuItem
        '
        Me._mainOptionsAutoClearListMenuItem.Name = "mainOptionsAutoClearListMenuItem"
        Me._mainOptionsAutoClearListMenuItem.Text = "Auto clear list"
        '
        '_mainOptionsHideViewColumnsMenuItem
        '
        Me._mainOptionsHideViewColumnsMenuItem.Name = "mainOptionsHideViewColumnsMenuItem"
        Me._mainOptionsHideViewColumnsMenuItem.Text = "Hide view columns"
        '
        '_mainOptionsSetDisplayFontsMenuItem
        '
        Me._mainOptionsSetDisplayFontsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainOptionsSetFontTaggingFileListMenuItem, Me._mainOptionsSetFontComputerExplorerMenuItem})
        Me._mainOptionsSetDisplayFontsMenuItem.Name = "mainOptionsSetDisplayFontsMenuItem"
        Me._mainOptionsSetDisplayFontsMenuItem.Text = "Set display fonts"
        '
        '_mainOptionsShowToolTipsMenuItem
        '
        Me._mainOptionsShowToolTipsMenuItem.Name = "mainOptionsShowToolTipsMenuItem"
        Me._mainOptionsShowToolTipsMenuItem.Text = "Show tool tips"
        '
        '_mainOptionsAdvancedMenuItem
        '
        Me._mainOptionsAdvancedMenuItem.Name = "mainOptionsAdvancedMenuItem"
        Me._mainOptionsAdvancedMenuItem.Text = "Advanced"
        '
        '_mainViewMenuItem
        '
        Me._mainViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainViewRefreshMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainViewLyricsMenuItem, Me._mainViewArtworkMenuItem, Me._mainViewComputerExplorerMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainViewShowMainPanelMenuItem, Me._mainViewAdvancedViewMenuItem, Me._mainViewShowFindAndFolderMenuItem, Me._mainViewShowAudioPanelMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainSortMenuItem})
        Me._mainViewMenuItem.Name = "mainViewMenuItem"
        Me._mainViewMenuItem.Text = "&View"
        '
        '_mainViewRefreshMenuItem
        '
        Me._mainViewRefreshMenuItem.Name = "mainViewRefreshMenuItem"
        Me._mainViewRefreshMenuItem.Text = "Refresh"
        '
        '_mainViewLyricsMenuItem
        '
        Me._mainViewLyricsMenuItem.Name = "mainViewLyricsMenuItem"
        Me._mainViewLyricsMenuItem.Text = "Lyrics"
        '
        '_mainViewArtworkMenuItem
        '
        Me._mainViewArtworkMenuItem.Name = "mainViewArtworkMenuItem"
        Me._mainViewArtworkMenuItem.Text = "Artwork"
        '
        '_mainViewComputerExplorerMenuItem
        '
        Me._mainViewComputerExplorerMenuItem.Name = "mainViewComputerExplorerMenuItem"
        Me._mainViewComputerExplorerMenuItem.Text = "Computer explorer"
        '
        '_mainViewShowMainPanelMenuItem
        '
        Me._mainViewShowMainPanelMenuItem.Name = "mainViewShowMainPanelMenuItem"
        Me._mainViewShowMainPanelMenuItem.Text = "Main panel"
        '
        '_mainViewAdvancedViewMenuItem
        '
        Me._mainViewAdvancedViewMenuItem.Name = "mainViewAdvancedViewMenuItem"
        Me._mainViewAdvancedViewMenuItem.Text = "Advanced view"
        '
        '_mainViewShowFindAndFolderMenuItem
        '
        Me._mainViewShowFindAndFolderMenuItem.Name = "mainViewShowFindAndFolderMenuItem"
        Me._mainViewShowFindAndFolderMenuItem.Text = "Find and folder"
        '
        '_mainViewShowAudioPanelMenuItem
        '
        Me._mainViewShowAudioPanelMenuItem.Name = "mainViewShowAudioPanelMenuItem"
        Me._mainViewShowAudioPanelMenuItem.Text = "Audio panel"
        '
        '_mainSortMenuItem
        '
        Me._mainSortMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainSortDefaultOrderMenuItem})
        Me._mainSortMenuItem.Name = "mainSortMenuItem"
        Me._mainSortMenuItem.Text = "Sort"
        '
        '_mainSortDefaultOrderMenuItem
        '
        Me._mainSortDefaultOrderMenuItem.Name = "mainSortDefaultOrderMenuItem"
        Me._mainSortDefaultOrderMenuItem.Text = "Default order"
        '
        '_mainHelpMenuItem
        '
        Me._mainHelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainHelpVideoTopicsMenuItem, Me._mainHelpRequestSupportMenuItem, Me._mainHelpSendFeedbackMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainHelpCheckForUpdatesMenuItem, Me._mainHelpRegisterProductMenuItem, Me._mainHelpRevisionHistoryMenuItem, Me._mainHelpOtherProductsMenuItem, New System.Windows.Forms.ToolStripSeparator(), Me._mainHelpAboutMenuItem})
        Me._mainHelpMenuItem.Name = "mainHelpMenuItem"
        Me._mainHelpMenuItem.Text = "&Help"
        '
        '_mainHelpVideoTopicsMenuItem
        '
        Me._mainHelpVideoTopicsMenuItem.Name = "mainHelpVideoTopicsMenuItem"
        Me._mainHelpVideoTopicsMenuItem.Text = "Video topics"
        '
        '_mainHelpRequestSupportMenuItem
        '
        Me._mainHelpRequestSupportMenuItem.Name = "mainHelpRequestSupportMenuItem"
        Me._mainHelpRequestSupportMenuItem.Text = "Request support"
        '
        '_mainHelpCheckForUpdatesMenuItem
        '
        Me._mainHelpCheckForUpdatesMenuItem.Name = "mainHelpCheckForUpdatesMenuItem"
        Me._mainHelpCheckForUpdatesMenuItem.Text = "Check for updates"
        '
        '_mainHelpRegisterProductMenuItem
        '
        Me._mainHelpRegisterProductMenuItem.Name = "mainHelpRegisterProductMenuItem"
        Me._mainHelpRegisterProductMenuItem.Text = "Register product"
        '
        '_mainHelpRevisionHistoryMenuItem
        '
        Me._mainHelpRevisionHistoryMenuItem.Name = "mainHelpRevisionHistoryMenuItem"
        Me._mainHelpRevisionHistoryMenuItem.Text = "Revision history"
        '
        '_mainHelpSendFeedbackMenuItem
        '
        Me._mainHelpSendFeedbackMenuItem.Name = "mainHelpSendFeedbackMenuItem"
        Me._mainHelpSendFeedbackMenuItem.Text = "Send feedback"
        '
        '_mainHelpOtherProductsMenuItem
        '
        Me._mainHelpOtherProductsMenuItem.Name = "mainHelpOtherProductsMenuItem"
        Me._mainHelpOtherProductsMenuItem.Text = "Other products"
        '
        '_mainHelpAboutMenuItem
        '
        Me._mainHelpAboutMenuItem.Name = "mainHelpAboutMenuItem"
        Me._mainHelpAboutMenuItem.Text = "About"
        '
        '_mainPurchaseMenuItem
        '
        Me._mainPurchaseMenuItem.Name = "mainPurchaseMenuItem"
        Me._mainPurchaseMenuItem.Text = "&Purchase"
        '
        '_editTagsMenuItem
        '
        Me._editTagsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListMultiEditMenuItem, Me._taggingListEditArtistMenuItem, Me._taggingListEditAlbumArtistMenuItem, Me._taggingListEditAlbumMenuItem, Me._taggingListEditTitleTrackNumberMenuItem, Me._taggingListEditComposersMenuItem, Me._taggingListEditGenreMenuItem, Me._taggingListEditCommentsMenuItem, Me._taggingListEditGroupingMenuItem, Me._taggingListEditLyricsMenuItem, Me._taggingListInsertTextMenuItem, Me._taggingListAppendTextMenuItem})
        Me._editTagsMenuItem.Name = "editTagsMenuItem"
        Me._editTagsMenuItem.Text = "Edit tags"
        '
        '_taggingListMultiEditMenuItem
        '
        Me._taggingListMultiEditMenuItem.Name = "taggingListMultiEditMenuItem"
        Me._taggingListMultiEditMenuItem.Text = "Multi edit"
        '
        '_taggingListEditArtistMenuItem
        '
        Me._taggingListEditArtistMenuItem.Name = "taggingListEditArtistMenuItem"
        Me._taggingListEditArtistMenuItem.Text = "Edit artist"
        '
        '_taggingListEditAlbumMenuItem
        '
        Me._taggingListEditAlbumMenuItem.Name = "taggingListEditAlbumMenuItem"
        Me._taggingListEditAlbumMenuItem.Text = "Edit album"
        '
        '_taggingListEditTitleTrackNumberMenuItem
        '
        Me._taggingListEditTitleTrackNumberMenuItem.Name = "taggingListEditTitleTrackNumberMenuItem"
        Me._taggingListEditTitleTrackNumberMenuItem.Text = "Edit title track number"
        '
        '_taggingListEditComposersMenuItem
        '
        Me._taggingListEditComposersMenuItem.Name = "taggingListEditComposersMenuItem"
        Me._taggingListEditComposersMenuItem.Text = "Edit composers"
        '
        '_taggingListEditGenreMenuItem
        '
        Me._taggingListEditGenreMenuItem.Name = "taggingListEditGenreMenuItem"
        Me._taggingListEditGenreMenuItem.Text = "Edit genre"
        '
        '_taggingListEditGroupingMenuItem
        '
        Me._taggingListEditGroupingMenuItem.Name = "taggingListEditGroupingMenuItem"
        Me._taggingListEditGroupingMenuItem.Text = "Edit grouping"
        '
        '_taggingListEditLyricsMenuItem
        '
        Me._taggingListEditLyricsMenuItem.Name = "taggingListEditLyricsMenuItem"
        Me._taggingListEditLyricsMenuItem.Text = "Edit lyrics"
        '
        '_removeMenuItem
        '
        Me._removeMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListRemoveAllTagsMenuItem, Me._taggingListRemoveArtworkMenuItem, Me._taggingListRemoveLyricsMenuItem, Me._taggingListRemoveTrackNumbersMenuItem, Me._taggingListRemoveGainPrefixMenuItem, Me._taggingListRemoveFromListMenuItem})
        Me._removeMenuItem.Name = "removeMenuItem"
        Me._removeMenuItem.Text = "Remove"
        '
        '_taggingListRemoveAllTagsMenuItem
        '
        Me._taggingListRemoveAllTagsMenuItem.Name = "taggingListRemoveAllTagsMenuItem"
        Me._taggingListRemoveAllTagsMenuItem.Text = "Remove all tags"
        '
        '_taggingListRemoveArtworkMenuItem
        '
        Me._taggingListRemoveArtworkMenuItem.Name = "taggingListRemoveArtworkMenuItem"
        Me._taggingListRemoveArtworkMenuItem.Text = "Remove artwork"
        '
        '_taggingListRemoveLyricsMenuItem
        '
        Me._taggingListRemoveLyricsMenuItem.Name = "taggingListRemoveLyricsMenuItem"
        Me._taggingListRemoveLyricsMenuItem.Text = "Remove lyrics"
        '
        '_taggingListReplaceTextMenuItem
        '
        Me._taggingListReplaceTextMenuItem.Name = "taggingListReplaceTextMenuItem"
        Me._taggingListReplaceTextMenuItem.Text = "Replace text"
        '
        '_normalizeMenuItem
        '
        Me._normalizeMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListNormalizeArtistMenuItem, Me._taggingListNormalizeAlbumMenuItem, Me._taggingListNormalizeTitleMenuItem, Me._taggingListNormalizeComposersMenuItem, Me._taggingListNormalizeGenreMenuItem, Me._taggingListNormalizeFileNameMenuItem, Me._taggingListNormalizeAllMenuItem})
        Me._normalizeMenuItem.Name = "normalizeMenuItem"
        Me._normalizeMenuItem.Text = "Proper case"
        '
        '_taggingListNormalizeArtistMenuItem
        '
        Me._taggingListNormalizeArtistMenuItem.Name = "taggingListNormalizeArtistMenuItem"
        Me._taggingListNormalizeArtistMenuItem.Text = "Artist"
        '
        '_taggingListNormalizeAlbumMenuItem
        '
        Me._taggingListNormalizeAlbumMenuItem.Name = "taggingListNormalizeAlbumMenuItem"
        Me._taggingListNormalizeAlbumMenuItem.Text = "Album"
        '
        '_taggingListNormalizeTitleMenuItem
        '
        Me._taggingListNormalizeTitleMenuItem.Name = "taggingListNormalizeTitleMenuItem"
        Me._taggingListNormalizeTitleMenuItem.Text = "Title"
        '
        '_taggingListNormalizeComposersMenuItem
        '
        Me._taggingListNormalizeComposersMenuItem.Name = "taggingListNormalizeComposersMenuItem"
        Me._taggingListNormalizeComposersMenuItem.Text = "Composers"
        '
        '_taggingListNormalizeGenreMenuItem
        '
        Me._taggingListNormalizeGenreMenuItem.Name = "taggingListNormalizeGenreMenuItem"
        Me._taggingListNormalizeGenreMenuItem.Text = "Genre"
        '
        '_taggingListNormalizeFileNameMenuItem
        '
        Me._taggingListNormalizeFileNameMenuItem.Name = "taggingListNormalizeFileNameMenuItem"
        Me._taggingListNormalizeFileNameMenuItem.Text = "File name"
        '
        '_taggingListNormalizeAllMenuItem
        '
        Me._taggingListNormalizeAllMenuItem.Name = "taggingListNormalizeAllMenuItem"
        Me._taggingListNormalizeAllMenuItem.Text = "All"
        '
        '_numberMenuItem
        '
        Me._numberMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListReNumberTracksMenuItem, Me._taggingListPrefixTitleWithTrackNumberMenuItem, Me._taggingListPrefixFileNameWithTrackNumberMenuItem, Me._taggingListAppendTrackNumberToTitleMenuItem, Me._taggingListSortByTrackNumberMenuItem})
        Me._numberMenuItem.Name = "numberMenuItem"
        Me._numberMenuItem.Text = "Numbering"
        '
        '_taggingListReNumberTracksMenuItem
        '
        Me._taggingListReNumberTracksMenuItem.Name = "taggingListReNumberTracksMenuItem"
        Me._taggingListReNumberTracksMenuItem.Text = "Re number tracks"
        '
        '_taggingListPrefixTitleWithTrackNumberMenuItem
        '
        Me._taggingListPrefixTitleWithTrackNumberMenuItem.Name = "taggingListPrefixTitleWithTrackNumberMenuItem"
        Me._taggingListPrefixTitleWithTrackNumberMenuItem.Text = "Prefix title with track number"
        '
        '_taggingListPrefixFileNameWithTrackNumberMenuItem
        '
        Me._taggingListPrefixFileNameWithTrackNumberMenuItem.Name = "taggingListPrefixFileNameWithTrackNumberMenuItem"
        Me._taggingListPrefixFileNameWithTrackNumberMenuItem.Text = "Prefix file name with track number"
        '
        '_taggingListAppendTrackNumberToTitleMenuItem
        '
        Me._taggingListAppendTrackNumberToTitleMenuItem.Name = "taggingListAppendTrackNumberToTitleMenuItem"
        Me._taggingListAppendTrackNumberToTitleMenuItem.Text = "Append track number to title"
        '
        '_taggingListSortByTrackNumberMenuItem
        '
        Me._taggingListSortByTrackNumberMenuItem.Name = "taggingListSortByTrackNumberMenuItem"
        Me._taggingListSortByTrackNumberMenuItem.Text = "Sort by track number"
        '
        '_taggingListSeparator9
        '
        Me._taggingListSeparator9.Name = "taggingListSeparator9"
        '
        '_copyTrackMenuItem
        '
        Me._copyTrackMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListCopyFromArtistMenuItem, Me._taggingListCopyFromAlbumArtistMenuItem, Me._taggingListCopyFromComposersMenuItem, Me._taggingListCopyFromAlbumDetailsMenuItem, Me._taggingListCopyFromArtworkMenuItem, Me._taggingListCopyFromAlbumMenuItem, Me._taggingListCopyFromYearMenuItem, Me._taggingListCopyFromGenreMenuItem, Me._taggingListCopyFromTitleMenuItem, Me._taggingListCopyFromFileNameMenuItem, Me._taggingListCopyFromCommentsMenuItem, Me._taggingListCopyFromGroupingMenuItem})
        Me._copyTrackMenuItem.Name = "copyTrackMenuItem"
        Me._copyTrackMenuItem.Text = "Copy from track"
        '
        '_pasteToMenuItem
        '
        Me._pasteToMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListPasteToArtistMenuItem, Me._taggingListPasteToAlbumArtistMenuItem, Me._taggingListPasteToComposersMenuItem, Me._taggingListPasteToAlbumDetailsMenuItem, Me._taggingListPasteToArtworkMenuItem, Me._taggingListPasteToAlbumMenuItem, Me._taggingListPasteToYearMenuItem, Me._taggingListPasteToGenreMenuItem, Me._taggingListPasteToTitleMenuItem, Me._taggingListPasteToCommentsMenuItem, Me._taggingListPasteToGroupingMenuItem})
        Me._pasteToMenuItem.Name = "pasteToMenuItem"
        Me._pasteToMenuItem.Text = "Paste to tracks"
        '
        '_cloneMenuItem
        '
        Me._cloneMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListCloneFolderAndFileStructureMenuItem, Me._taggingListCloneFoldersToArtistAndAlbumMenuItem, Me._taggingListCloneFolderToArtistMenuItem, Me._taggingListCloneFileNameToArtistAndTitleMenuItem, Me._taggingListCloneParentFolderToAlbumMenuItem, Me._taggingListCloneInsertArtistIntoTitleMenuItem})
        Me._cloneMenuItem.Name = "cloneMenuItem"
        Me._cloneMenuItem.Text = "Clone"
        '
        '_taggingListCloneFolderAndFileStructureMenuItem
        '
        Me._taggingListCloneFolderAndFileStructureMenuItem.Name = "taggingListCloneFolderAndFileStructureMenuItem"
        Me._taggingListCloneFolderAndFileStructureMenuItem.Text = "Clone folder and file structure"
        '
        '_taggingListCloneFoldersToArtistAndAlbumMenuItem
        '
        Me._taggingListCloneFoldersToArtistAndAlbumMenuItem.Name = "taggingListCloneFoldersToArtistAndAlbumMenuItem"
        Me._taggingListCloneFoldersToArtistAndAlbumMenuItem.Text = "Clone folders to artist and album"
        '
        '_taggingListCloneFolderToArtistMenuItem
        '
        Me._taggingListCloneFolderToArtistMenuItem.Name = "taggingListCloneFolderToArtistMenuItem"
        Me._taggingListCloneFolderToArtistMenuItem.Text = "Clone folder to artist"
        '
        '_taggingListCloneFileNameToArtistAndTitleMenuItem
        '
        Me._taggingListCloneFileNameToArtistAndTitleMenuItem.Name = "taggingListCloneFileNameToArtistAndTitleMenuItem"
        Me._taggingListCloneFileNameToArtistAndTitleMenuItem.Text = "Clone file name to artist and title"
        '
        '_taggingListCloneParentFolderToAlbumMenuItem
        '
        Me._taggingListCloneParentFolderToAlbumMenuItem.Name = "taggingListCloneParentFolderToAlbumMenuItem"
        Me._taggingListCloneParentFolderToAlbumMenuItem.Text = "Clone parent folder to album"
        '
        '_taggingListCloneInsertArtistIntoTitleMenuItem
        '
        Me._taggingListCloneInsertArtistIntoTitleMenuItem.Name = "taggingListCloneInsertArtistIntoTitleMenuItem"
        Me._taggingListCloneInsertArtistIntoTitleMenuItem.Text = "Clone insert artist into title"
        '
        '_taggingListSeparator10
        '
        Me._taggingListSeparator10.Name = "taggingListSeparator10"
        '
        '_renameMenuItem
        '
        Me._renameMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListBulkRenameFilesMenuItem, Me._taggingListRenameSingleFileMenuItem, Me._taggingListRenameFilesFromTitleMenuItem, Me._taggingListRenameFilesToArtistAlbumTitleMenuItem, Me._taggingListRenameFilesToArtistTitleMenuItem, Me._taggingListRenameFilesToAlbumTitleMenuItem, Me._taggingListRenameFilesWithAutoNumberingMenuItem, Me._taggingListRenameOpenExplorerMenuItem})
        Me._renameMenuItem.Name = "renameMenuItem"
        Me._renameMenuItem.Text = "Rename files"
        '
        '_moveMenuItem
        '
        Me._moveMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListMoveFilesMenuItem, Me._taggingListMoveFolderContainingFilesMenuItem, Me._taggingListMoveFilesToAlbumFolderMenuItem, Me._taggingListMoveToQuarantineFolderMenuItem})
        Me._moveMenuItem.Name = "moveMenuItem"
        Me._moveMenuItem.Text = "Move files"
        '
        '_copyFilesMenuItem
        '
        Me._copyFilesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListCopyFilesMenuItem, Me._taggingListCopyFilesToArtistAlbumMenuItem, Me._taggingListCopyOpenExplorerMenuItem})
        Me._copyFilesMenuItem.Name = "copyFilesMenuItem"
        Me._copyFilesMenuItem.Text = "Copy files"
        '
        '_taggingListDeleteFilesMenuItem
        '
        Me._taggingListDeleteFilesMenuItem.Name = "taggingListDeleteFilesMenuItem"
        Me._taggingListDeleteFilesMenuItem.Text = "Delete files"
        '
        '_taggingListSeparator11
        '
        Me._taggingListSeparator11.Name = "taggingListSeparator11"
        '
        '_internetMenuItem
        '
        Me._internetMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListInternetLookupAlbumMenuItem, Me._taggingListAddToMusicLookupMenuItem, Me._taggingListBatchLookupArtworkMenuItem, Me._taggingListBatchLookupLyricsMenuItem})
        Me._internetMenuItem.Name = "internetMenuItem"
        Me._internetMenuItem.Text = "Internet"
        '
        '_taggingListInternetLookupAlbumMenuItem
        '
        Me._taggingListInternetLookupAlbumMenuItem.Name = "taggingListInternetLookupAlbumMenuItem"
        Me._taggingListInternetLookupAlbumMenuItem.Text = "Internet lookup album"
        '
        '_taggingListAddToMusicLookupMenuItem
        '
        Me._taggingListAddToMusicLookupMenuItem.Name = "taggingListAddToMusicLookupMenuItem"
        Me._taggingListAddToMusicLookupMenuItem.Text = "Add to music lookup"
        '
        '_taggingListArtworkMenuItem
        '
        Me._taggingListArtworkMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListArtworkViewMenuItem, Me._taggingListArtworkCopyMenuItem, Me._taggingListArtworkPasteMenuItem, Me._taggingListArtworkLoadMenuItem, Me._taggingListArtworkSaveMenuItem, Me._taggingListArtworkRemoveMenuItem})
        Me._taggingListArtworkMenuItem.Name = "taggingListArtworkMenuItem"
        Me._taggingListArtworkMenuItem.Text = "Artwork"
        '
        '_taggingListLyricsMenuItem
        '
        Me._taggingListLyricsMenuItem.Name = "taggingListLyricsMenuItem"
        Me._taggingListLyricsMenuItem.Text = "Lyrics"
        '
        '_taggingListCopyFromArtistMenuItem
        '
        Me._taggingListCopyFromArtistMenuItem.Name = "taggingListCopyFromArtistMenuItem"
        Me._taggingListCopyFromArtistMenuItem.Text = "Artist"
        '
        '_taggingListCopyFromComposersMenuItem
        '
        Me._taggingListCopyFromComposersMenuItem.Name = "taggingListCopyFromComposersMenuItem"
        Me._taggingListCopyFromComposersMenuItem.Text = "Composers"
        '
        '_taggingListCopyFromAlbumDetailsMenuItem
        '
        Me._taggingListCopyFromAlbumDetailsMenuItem.Name = "taggingListCopyFromAlbumDetailsMenuItem"
        Me._taggingListCopyFromAlbumDetailsMenuItem.Text = "Album details"
        '
        '_taggingListCopyFromArtworkMenuItem
        '
        Me._taggingListCopyFromArtworkMenuItem.Name = "taggingListCopyFromArtworkMenuItem"
        Me._taggingListCopyFromArtworkMenuItem.Text = "Artwork"
        '
        '_taggingListCopyFromAlbumMenuItem
        '
        Me._taggingListCopyFromAlbumMenuItem.Name = "taggingListCopyFromAlbumMenuItem"
        Me._taggingListCopyFromAlbumMenuItem.Text = "Album"
        '
        '_taggingListCopyFromYearMenuItem
        '
        Me._taggingListCopyFromYearMenuItem.Name = "taggingListCopyFromYearMenuItem"
        Me._taggingListCopyFromYearMenuItem.Text = "Year"
        '
        '_taggingListCopyFromGenreMenuItem
        '
        Me._taggingListCopyFromGenreMenuItem.Name = "taggingListCopyFromGenreMenuItem"
        Me._taggingListCopyFromGenreMenuItem.Text = "Genre"
        '
        '_taggingListCopyFromTitleMenuItem
        '
        Me._taggingListCopyFromTitleMenuItem.Name = "taggingListCopyFromTitleMenuItem"
        Me._taggingListCopyFromTitleMenuItem.Text = "Title"
        '
        '_taggingListCopyFromFileNameMenuItem
        '
        Me._taggingListCopyFromFileNameMenuItem.Name = "taggingListCopyFromFileNameMenuItem"
        Me._taggingListCopyFromFileNameMenuItem.Text = "File name"
        '
        '_taggingListCopyFromCommentsMenuItem
        '
        Me._taggingListCopyFromCommentsMenuItem.Name = "taggingListCopyFromCommentsMenuItem"
        Me._taggingListCopyFromCommentsMenuItem.Text = "Comments"
        '
        '_taggingListPasteToArtistMenuItem
        '
        Me._taggingListPasteToArtistMenuItem.Name = "taggingListPasteToArtistMenuItem"
        Me._taggingListPasteToArtistMenuItem.Text = "Artist"
        '
        '_taggingListPasteToComposersMenuItem
        '
        Me._taggingListPasteToComposersMenuItem.Name = "taggingListPasteToComposersMenuItem"
        Me._taggingListPasteToComposersMenuItem.Text = "Composers"
        '
        '_taggingListPasteToAlbumDetailsMenuItem
        '
        Me._taggingListPasteToAlbumDetailsMenuItem.Name = "taggingListPasteToAlbumDetailsMenuItem"
        Me._taggingListPasteToAlbumDetailsMenuItem.Text = "Album details"
        '
        '_taggingListPasteToArtworkMenuItem
        '
        Me._taggingListPasteToArtworkMenuItem.Name = "taggingListPasteToArtworkMenuItem"
        Me._taggingListPasteToArtworkMenuItem.Text = "Artwork"
        '
        '_taggingListPasteToAlbumMenuItem
        '
        Me._taggingListPasteToAlbumMenuItem.Name = "taggingListPasteToAlbumMenuItem"
        Me._taggingListPasteToAlbumMenuItem.Text = "Album"
        '
        '_taggingListPasteToYearMenuItem
        '
        Me._taggingListPasteToYearMenuItem.Name = "taggingListPasteToYearMenuItem"
        Me._taggingListPasteToYearMenuItem.Text = "Year"
        '
        '_taggingListPasteToGenreMenuItem
        '
        Me._taggingListPasteToGenreMenuItem.Name = "taggingListPasteToGenreMenuItem"
        Me._taggingListPasteToGenreMenuItem.Text = "Genre"
        '
        '_taggingListPasteToTitleMenuItem
        '
        Me._taggingListPasteToTitleMenuItem.Name = "taggingListPasteToTitleMenuItem"
        Me._taggingListPasteToTitleMenuItem.Text = "Title"
        '
        '_taggingListPasteToCommentsMenuItem
        '
        Me._taggingListPasteToCommentsMenuItem.Name = "taggingListPasteToCommentsMenuItem"
        Me._taggingListPasteToCommentsMenuItem.Text = "Comments"
        '
        '_taggingListBulkRenameFilesMenuItem
        '
        Me._taggingListBulkRenameFilesMenuItem.Name = "taggingListBulkRenameFilesMenuItem"
        Me._taggingListBulkRenameFilesMenuItem.Text = "Bulk rename files"
        '
        '_taggingListRenameSingleFileMenuItem
        '
        Me._taggingListRenameSingleFileMenuItem.Name = "taggingListRenameSingleFileMenuItem"
        Me._taggingListRenameSingleFileMenuItem.Text = "Rename single file"
        '
        '_taggingListRenameFilesFromTitleMenuItem
        '
        Me._taggingListRenameFilesFromTitleMenuItem.Name = "taggingListRenameFilesFromTitleMenuItem"
        Me._taggingListRenameFilesFromTitleMenuItem.Text = "Rename files from title"
        '
        '_taggingListRenameOpenExplorerMenuItem
        '
        Me._taggingListRenameOpenExplorerMenuItem.Name = "taggingListRenameOpenExplorerMenuItem"
        Me._taggingListRenameOpenExplorerMenuItem.Text = "Rename open explorer"
        '
        '_taggingListMoveFilesMenuItem
        '
        Me._taggingListMoveFilesMenuItem.Name = "taggingListMoveFilesMenuItem"
        Me._taggingListMoveFilesMenuItem.Text = "Move files"
        '
        '_taggingListMoveFolderContainingFilesMenuItem
        '
        Me._taggingListMoveFolderContainingFilesMenuItem.Name = "taggingListMoveFolderContainingFilesMenuItem"
        Me._taggingListMoveFolderContainingFilesMenuItem.Text = "Move folder containing files"
        '
        '_taggingListMoveFilesToAlbumFolderMenuItem
        '
        Me._taggingListMoveFilesToAlbumFolderMenuItem.Name = "taggingListMoveFilesToAlbumFolderMenuItem"
        Me._taggingListMoveFilesToAlbumFolderMenuItem.Text = "Move files to album folder"
        '
        '_taggingListMoveToQuarantineFolderMenuItem
        '
        Me._taggingListMoveToQuarantineFolderMenuItem.Name = "taggingListMoveToQuarantineFolderMenuItem"
        Me._taggingListMoveToQuarantineFolderMenuItem.Text = "Move to quarantine folder"
        '
        '_taggingListCopyFilesMenuItem
        '
        Me._taggingListCopyFilesMenuItem.Name = "taggingListCopyFilesMenuItem"
        Me._taggingListCopyFilesMenuItem.Text = "Copy files"
        '
        '_taggingListCopyFilesToArtistAlbumMenuItem
        '
        Me._taggingListCopyFilesToArtistAlbumMenuItem.Name = "taggingListCopyFilesToArtistAlbumMenuItem"
        Me._taggingListCopyFilesToArtistAlbumMenuItem.Text = "To artist album"
        '
        '_taggingListCopyOpenExplorerMenuItem
        '
        Me._taggingListCopyOpenExplorerMenuItem.Name = "taggingListCopyOpenExplorerMenuItem"
        Me._taggingListCopyOpenExplorerMenuItem.Text = "Copy open explorer"
        '
        '_taggingListMenuItemA
        '
        Me._taggingListMenuItemA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListTrimSpecialCharsMenuItem, Me._taggingListMenuItemB, Me._taggingListMenuItemC, Me._taggingListMenuItemD})
        Me._taggingListMenuItemA.Name = "taggingListMenuItemA"
        Me._taggingListMenuItemA.Text = "Trim"
        '
        '_taggingListMenuItemB
        '
        Me._taggingListMenuItemB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListTrimArtistFromAlbumMenuItem, Me._taggingListTrimArtistFromTitleMenuItem, Me._taggingListTrimArtistFromFileNameMenuItem, Me._taggingListTrimArtistFromAllMenuItem})
        Me._taggingListMenuItemB.Name = "taggingListMenuItemB"
        Me._taggingListMenuItemB.Text = "Trim artist from"
        '
        '_taggingListTrimArtistFromAlbumMenuItem
        '
        Me._taggingListTrimArtistFromAlbumMenuItem.Name = "taggingListTrimArtistFromAlbumMenuItem"
        Me._taggingListTrimArtistFromAlbumMenuItem.Text = "Trim artist from album"
        '
        '_taggingListTrimArtistFromTitleMenuItem
        '
        Me._taggingListTrimArtistFromTitleMenuItem.Name = "taggingListTrimArtistFromTitleMenuItem"
        Me._taggingListTrimArtistFromTitleMenuItem.Text = "Trim artist from title"
        '
        '_taggingListTrimArtistFromFileNameMenuItem
        '
        Me._taggingListTrimArtistFromFileNameMenuItem.Name = "taggingListTrimArtistFromFileNameMenuItem"
        Me._taggingListTrimArtistFromFileNameMenuItem.Text = "Trim artist from file name"
        '
        '_taggingListTrimArtistFromAllMenuItem
        '
        Me._taggingListTrimArtistFromAllMenuItem.Name = "taggingListTrimArtistFromAllMenuItem"
        Me._taggingListTrimArtistFromAllMenuItem.Text = "Trim artist from all"
        '
        '_taggingListMenuItemC
        '
        Me._taggingListMenuItemC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListTrimAlbumFromArtistMenuItem, Me._taggingListTrimAlbumFromTitleMenuItem, Me._taggingListTrimAlbumFromFileNameMenuItem, Me._taggingListTrimAlbumFromAllMenuItem})
        Me._taggingListMenuItemC.Name = "taggingListMenuItemC"
        Me._taggingListMenuItemC.Text = "Trim album from"
        '
        '_taggingListTrimAlbumFromArtistMenuItem
        '
        Me._taggingListTrimAlbumFromArtistMenuItem.Name = "taggingListTrimAlbumFromArtistMenuItem"
        Me._taggingListTrimAlbumFromArtistMenuItem.Text = "Trim album from artist"
        '
        '_taggingListTrimAlbumFromTitleMenuItem
        '
        Me._taggingListTrimAlbumFromTitleMenuItem.Name = "taggingListTrimAlbumFromTitleMenuItem"
        Me._taggingListTrimAlbumFromTitleMenuItem.Text = "Trim album from title"
        '
        '_taggingListTrimAlbumFromFileNameMenuItem
        '
        Me._taggingListTrimAlbumFromFileNameMenuItem.Name = "taggingListTrimAlbumFromFileNameMenuItem"
        Me._taggingListTrimAlbumFromFileNameMenuItem.Text = "Trim album from file name"
        '
        '_taggingListTrimAlbumFromAllMenuItem
        '
        Me._taggingListTrimAlbumFromAllMenuItem.Name = "taggingListTrimAlbumFromAllMenuItem"
        Me._taggingListTrimAlbumFromAllMenuItem.Text = "Trim album from all"
        '
        '_taggingListMenuItemD
        '
        Me._taggingListMenuItemD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListTrimTrackNumFromTitleMenuItem, Me._taggingListTrimTrackNumFromFileNameMenuItem, Me._taggingListTrimTrackNumFromTitleAndFileNameMenuItem})
        Me._taggingListMenuItemD.Name = "taggingListMenuItemD"
        Me._taggingListMenuItemD.Text = "Trim track number from"
        '
        '_taggingListTrimTrackNumFromTitleMenuItem
        '
        Me._taggingListTrimTrackNumFromTitleMenuItem.Name = "taggingListTrimTrackNumFromTitleMenuItem"
        Me._taggingListTrimTrackNumFromTitleMenuItem.Text = "Trim track num from title"
        '
        '_taggingListTrimTrackNumFromFileNameMenuItem
        '
        Me._taggingListTrimTrackNumFromFileNameMenuItem.Name = "taggingListTrimTrackNumFromFileNameMenuItem"
        Me._taggingListTrimTrackNumFromFileNameMenuItem.Text = "Trim track num from file name"
        '
        '_taggingListTrimTrackNumFromTitleAndFileNameMenuItem
        '
        Me._taggingListTrimTrackNumFromTitleAndFileNameMenuItem.Name = "taggingListTrimTrackNumFromTitleAndFileNameMenuItem"
        Me._taggingListTrimTrackNumFromTitleAndFileNameMenuItem.Text = "Trim track num from title and file name"
        '
        '_taggingListTrimSpecialCharsMenuItem
        '
        Me._taggingListTrimSpecialCharsMenuItem.Name = "taggingListTrimSpecialCharsMenuItem"
        Me._taggingListTrimSpecialCharsMenuItem.Text = "Trim special chars"
        '
        '_taggingListSeparator7
        '
        Me._taggingListSeparator7.Name = "taggingListSeparator7"
        '
        '_mainOptionsSetMaxUndoLevelsMenuItem
        '
        Me._mainOptionsSetMaxUndoLevelsMenuItem.Name = "mainOptionsSetMaxUndoLevelsMenuItem"
        Me._mainOptionsSetMaxUndoLevelsMenuItem.Text = "Set max undo levels"
        '
        '_mainOptionsClearUndoHistoryMenuItem
        '
        Me._mainOptionsClearUndoHistoryMenuItem.Name = "mainOptionsClearUndoHistoryMenuItem"
        Me._mainOptionsClearUndoHistoryMenuItem.Text = "Clear undo history"
        '
        '_optionsButtonGlowEffectMenuItem
        '
        Me._optionsButtonGlowEffectMenuItem.Name = "optionsButtonGlowEffectMenuItem"
        Me._optionsButtonGlowEffectMenuItem.Text = "Button glow effect"
        '
        '_mainOptionsSetFontTaggingFileListMenuItem
        '
        Me._mainOptionsSetFontTaggingFileListMenuItem.Name = "mainOptionsSetFontTaggingFileListMenuItem"
        Me._mainOptionsSetFontTaggingFileListMenuItem.Text = "Tagging file list"
        '
        '_mainOptionsSetFontComputerExplorerMenuItem
        '
        Me._mainOptionsSetFontComputerExplorerMenuItem.Name = "mainOptionsSetFontComputerExplorerMenuItem"
        Me._mainOptionsSetFontComputerExplorerMenuItem.Text = "Computer explorer"
        '
        '_artworkOpenFileDialog
        '
        '
        '_artworkCopyToClipboardMenuItem
        '
        Me._artworkCopyToClipboardMenuItem.Name = "artworkCopyToClipboardMenuItem"
        Me._artworkCopyToClipboardMenuItem.Text = "Copy to clipboard"
        '
        '_artworkPasteFromClipboardMenuItem
        '
        Me._artworkPasteFromClipboardMenuItem.Name = "artworkPasteFromClipboardMenuItem"
        Me._artworkPasteFromClipboardMenuItem.Text = "Paste from clipboard"
        '
        '_artworkLoadFromComputerMenuItem
        '
        Me._artworkLoadFromComputerMenuItem.Name = "artworkLoadFromComputerMenuItem"
        Me._artworkLoadFromComputerMenuItem.Text = "Load from computer"
        '
        '_artworkSaveToFolderMenuItem
        '
        Me._artworkSaveToFolderMenuItem.Name = "artworkSaveToFolderMenuItem"
        Me._artworkSaveToFolderMenuItem.Text = "Save to folder"
        '
        '_artworkRemoveMenuItem
        '
        Me._artworkRemoveMenuItem.Name = "artworkRemoveMenuItem"
        Me._artworkRemoveMenuItem.Text = "Remove"
        '
        '_artworkViewMenuItem
        '
        Me._artworkViewMenuItem.Name = "artworkViewMenuItem"
        Me._artworkViewMenuItem.Text = "View"
        '
        '_artworkThumbnailContextMenu
        '
        Me._artworkThumbnailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._artworkThumbnailViewMenuItem, Me._artworkThumbnailCopyMenuItem, Me._artworkThumbnailPasteMenuItem, Me._artworkThumbnailLoadMenuItem, Me._artworkThumbnailSaveMenuItem, Me._artworkThumbnailRemoveMenuItem})
        Me._artworkThumbnailContextMenu.Name = "artworkThumbnailContextMenu"
        '
        '_artworkThumbnailCopyMenuItem
        '
        Me._artworkThumbnailCopyMenuItem.Name = "artworkThumbnailCopyMenuItem"
        Me._artworkThumbnailCopyMenuItem.Text = "Copy"
        '
        '_artworkThumbnailPasteMenuItem
        '
        Me._artworkThumbnailPasteMenuItem.Name = "artworkThumbnailPasteMenuItem"
        Me._artworkThumbnailPasteMenuItem.Text = "Paste"
        '
        '_artworkThumbnailLoadMenuItem
        '
        Me._artworkThumbnailLoadMenuItem.Name = "artworkThumbnailLoadMenuItem"
        Me._artworkThumbnailLoadMenuItem.Text = "Load"
        '
        '_artworkThumbnailSaveMenuItem
        '
        Me._artworkThumbnailSaveMenuItem.Name = "artworkThumbnailSaveMenuItem"
        Me._artworkThumbnailSaveMenuItem.Text = "Save"
        '
        '_artworkThumbnailRemoveMenuItem
        '
        Me._artworkThumbnailRemoveMenuItem.Name = "artworkThumbnailRemoveMenuItem"
        Me._artworkThumbnailRemoveMenuItem.Text = "Remove"
        '
        '_artworkThumbnailViewMenuItem
        '
        Me._artworkThumbnailViewMenuItem.Name = "artworkThumbnailViewMenuItem"
        Me._artworkThumbnailViewMenuItem.Text = "View"
        '
        '_lookupWithMusicBrainzMenuItem
        '
        Me._lookupWithMusicBrainzMenuItem.Name = "lookupWithMusicBrainzMenuItem"
        Me._lookupWithMusicBrainzMenuItem.Text = "Lookup with MusicBrainz"
        '
        '_musicLibraryAddToAutoLookupMenuItem
        '
        Me._musicLibraryAddToAutoLookupMenuItem.Name = "musicLibraryAddToAutoLookupMenuItem"
        Me._musicLibraryAddToAutoLookupMenuItem.Text = "Add to auto lookup"
        '
        '_fontPickerDialog
        '
        '
        '_manuallyLookupAlbumMenuItem
        '
        Me._manuallyLookupAlbumMenuItem.Name = "manuallyLookupAlbumMenuItem"
        Me._manuallyLookupAlbumMenuItem.Text = "Manually lookup album"
        '
        '_taggingCopyGroupingMenuItem
        '
        Me._taggingCopyGroupingMenuItem.Name = "taggingCopyGroupingMenuItem"
        Me._taggingCopyGroupingMenuItem.Text = "Grouping"
        '
        '_taggingPasteGroupingMenuItem
        '
        Me._taggingPasteGroupingMenuItem.Name = "taggingPasteGroupingMenuItem"
        Me._taggingPasteGroupingMenuItem.Text = "Grouping"
        '
        '_taggingListOpenInExplorerMenuItem
        '
        Me._taggingListOpenInExplorerMenuItem.Name = "taggingListOpenInExplorerMenuItem"
        Me._taggingListOpenInExplorerMenuItem.Text = "Open in explorer"
        '
        '_internetBatchLookupArtworkMenuItem
        '
        Me._internetBatchLookupArtworkMenuItem.Name = "internetBatchLookupArtworkMenuItem"
        Me._internetBatchLookupArtworkMenuItem.Text = "Batch lookup artwork"
        '
        '_internetBatchLookupLyricsMenuItem
        '
        Me._internetBatchLookupLyricsMenuItem.Name = "internetBatchLookupLyricsMenuItem"
        Me._internetBatchLookupLyricsMenuItem.Text = "Batch lookup lyrics"
        '
        '_mainDevMenuItem
        '
        Me._mainDevMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainDevCreateResourceStringsMenuItem, Me._mainDevInspectResourceStringsMenuItem})
        Me._mainDevMenuItem.Visible = False
        Me._mainDevMenuItem.Name = "mainDevMenuItem"
        Me._mainDevMenuItem.Text = "De&veloper"
        '
        '_mainDevCreateResourceStringsMenuItem
        '
        Me._mainDevCreateResourceStringsMenuItem.Name = "mainDevCreateResourceStringsMenuItem"
        Me._mainDevCreateResourceStringsMenuItem.Text = "Create resource strings"
        '
        '_mainDevInspectResourceStringsMenuItem
        '
        Me._mainDevInspectResourceStringsMenuItem.Name = "mainDevInspectResourceStringsMenuItem"
        Me._mainDevInspectResourceStringsMenuItem.Text = "Inspect resource strings"
        '
        '_autoLookupArtworkThumbnailContextMenu
        '
        Me._autoLookupArtworkThumbnailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._autoLookupArtworkThumbnailCopyMenuItem, Me._autoLookupArtworkThumbnailPasteMenuItem})
        Me._autoLookupArtworkThumbnailContextMenu.Name = "autoLookupArtworkThumbnailContextMenu"
        '
        '_autoLookupArtworkThumbnailCopyMenuItem
        '
        Me._autoLookupArtworkThumbnailCopyMenuItem.Name = "autoLookupArtworkThumbnailCopyMenuItem"
        Me._autoLookupArtworkThumbnailCopyMenuItem.Text = "Copy"
        '
        '_autoLookupArtworkThumbnailPasteMenuItem
        '
        Me._autoLookupArtworkThumbnailPasteMenuItem.Name = "autoLookupArtworkThumbnailPasteMenuItem"
        Me._autoLookupArtworkThumbnailPasteMenuItem.Text = "Paste"
        '
        '_autoLookupListView
        '
        Me._autoLookupListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._autoLookupFullFileNameColumn, Me._autoLookupStatusColumn, Me._autoLookupFileNameColumn, Me._autoLookupArtistColumn, Me._autoLookupAlbumColumn, Me._autoLookupTrackNumberColumn, Me._autoLookupTrackTitleColumn, Me._autoLookupYearColumn, Me._autoLookupGenreColumn, Me._autoLookupHasArtworkColumn, Me._autoLookupHasLyricsColumn, Me._autoLookupComposersColumn, Me._autoLookupTrackPuidColumn, Me._autoLookupReleasePuidColumn, Me._autoLookupLyricsContentColumn})
        Me._autoLookupListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._autoLookupListView.View = System.Windows.Forms.View.Details
        Me._autoLookupListView.FullRowSelect = True
        Me._autoLookupListView.HideSelection = False
        Me._autoLookupListView.AllowDrop = True
        Me._autoLookupListView.CheckBoxes = True
        Me._autoLookupListView.UseCompatibleStateImageBehavior = False
        Me._autoLookupListView.ContextMenuStrip = Me._autoLookupContextMenu
        Me._autoLookupListView.Name = "autoLookupListView"
        Me._autoLookupListView.TabIndex = 42
        '
        '_autoLookupFullFileNameColumn
        '
        Me._autoLookupFullFileNameColumn.Width = 200
        Me._autoLookupFullFileNameColumn.Name = "autoLookupFullFileNameColumn"
        Me._autoLookupFullFileNameColumn.Text = "Full file name"
        '
        '_autoLookupStatusColumn
        '
        Me._autoLookupStatusColumn.Width = 80
        Me._autoLookupStatusColumn.Name = "autoLookupStatusColumn"
        Me._autoLookupStatusColumn.Text = "Status"
        '
        '_autoLookupFileNameColumn
        '
        Me._autoLookupFileNameColumn.Width = 200
        Me._autoLookupFileNameColumn.Name = "autoLookupFileNameColumn"
        Me._autoLookupFileNameColumn.Text = "File name"
        '
        '_autoLookupArtistColumn
        '
        Me._autoLookupArtistColumn.Width = 200
        Me._autoLookupArtistColumn.Name = "autoLookupArtistColumn"
        Me._autoLookupArtistColumn.Text = "Artist"
        '
        '_autoLookupAlbumColumn
        '
        Me._autoLookupAlbumColumn.Width = 200
        Me._autoLookupAlbumColumn.Name = "autoLookupAlbumColumn"
        Me._autoLookupAlbumColumn.Text = "Album"
        '
        '_autoLookupTrackNumberColumn
        '
        Me._autoLookupTrackNumberColumn.Width = 80
        Me._autoLookupTrackNumberColumn.Name = "autoLookupTrackNumberColumn"
        Me._autoLookupTrackNumberColumn.Text = "Track number"
        '
        '_autoLookupTrackTitleColumn
        '
        Me._autoLookupTrackTitleColumn.Width = 200
        Me._autoLookupTrackTitleColumn.Name = "autoLookupTrackTitleColumn"
        Me._autoLookupTrackTitleColumn.Text = "Track title"
        '
        '_autoLookupYearColumn
        '
        Me._autoLookupYearColumn.Width = 80
        Me._autoLookupYearColumn.Name = "autoLookupYearColumn"
        Me._autoLookupYearColumn.Text = "Year"
        '
        '_autoLookupGenreColumn
        '
        Me._autoLookupGenreColumn.Width = 80
        Me._autoLookupGenreColumn.Name = "autoLookupGenreColumn"
        Me._autoLookupGenreColumn.Text = "Genre"
        '
        '_autoLookupHasArtworkColumn
        '
        Me._autoLookupHasArtworkColumn.Width = 80
        Me._autoLookupHasArtworkColumn.Name = "autoLookupHasArtworkColumn"
        Me._autoLookupHasArtworkColumn.Text = "Has artwork"
        '
        '_autoLookupHasLyricsColumn
        '
        Me._autoLookupHasLyricsColumn.Width = 80
        Me._autoLookupHasLyricsColumn.Name = "autoLookupHasLyricsColumn"
        Me._autoLookupHasLyricsColumn.Text = "Has lyrics"
        '
        '_autoLookupComposersColumn
        '
        Me._autoLookupComposersColumn.Width = 80
        Me._autoLookupComposersColumn.Name = "autoLookupComposersColumn"
        Me._autoLookupComposersColumn.Text = "Composers"
        '
        '_autoLookupTrackPuidColumn
        '
        Me._autoLookupTrackPuidColumn.Width = 80
        Me._autoLookupTrackPuidColumn.Name = "autoLookupTrackPuidColumn"
        Me._autoLookupTrackPuidColumn.Text = "Track PUID"
        '
        '_autoLookupReleasePuidColumn
        '
        Me._autoLookupReleasePuidColumn.Width = 80
        Me._autoLookupReleasePuidColumn.Name = "autoLookupReleasePuidColumn"
        Me._autoLookupReleasePuidColumn.Text = "Release PUID"
        '
        '_autoLookupLyricsContentColumn
        '
        Me._autoLookupLyricsContentColumn.Width = 80
        Me._autoLookupLyricsContentColumn.Name = "autoLookupLyricsContentColumn"
        Me._autoLookupLyricsContentColumn.Text = "Lyrics content"
        '
        '_autoLookupGridPanel
        '
        Me._autoLookupGridPanel.Controls.Add(Me._autoLookupCurrentProgressLabel)
        Me._autoLookupGridPanel.Controls.Add(Me._autoLookupProgressBar)
        Me._autoLookupGridPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me._autoLookupGridPanel.Size = New System.Drawing.Size(1000, 40)
        Me._autoLookupGridPanel.Name = "autoLookupGridPanel"
        Me._autoLookupGridPanel.TabIndex = 43
        '
        '_autoLookupOptionsGroupBox
        '
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._autoLookupLabel3)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._autoLookupBestGuessRadioButton)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._autoLookupDeepScanRadioButton)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._autoSaveCheckBox)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._replaceOptionsGroupBox)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._beginLookupButton)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._applyChangesButton)
        Me._autoLookupOptionsGroupBox.Controls.Add(Me._autoLookupArtworkPanel)
        Me._autoLookupOptionsGroupBox.Dock = System.Windows.Forms.DockStyle.Right
        Me._autoLookupOptionsGroupBox.Size = New System.Drawing.Size(270, 500)
        Me._autoLookupOptionsGroupBox.Name = "autoLookupOptionsGroupBox"
        Me._autoLookupOptionsGroupBox.Text = "Lookup options"
        Me._autoLookupOptionsGroupBox.TabIndex = 44
        '
        '_autoLookupArtworkPanel
        '
        Me._autoLookupArtworkPanel.Controls.Add(Me._autoLookupLabel4)
        Me._autoLookupArtworkPanel.Controls.Add(Me._autoLookupArtworkAverageRadioButton)
        Me._autoLookupArtworkPanel.Controls.Add(Me._autoLookupArtworkHqRadioButton)
        Me._autoLookupArtworkPanel.Controls.Add(Me._autoLookupArtworkPictureBox)
        Me._autoLookupArtworkPanel.Location = New System.Drawing.Point(10, 282)
        Me._autoLookupArtworkPanel.Size = New System.Drawing.Size(250, 200)
        Me._autoLookupArtworkPanel.Name = "autoLookupArtworkPanel"
        Me._autoLookupArtworkPanel.TabIndex = 45
        '
        '_taggingListRemoveTrackNumbersMenuItem
        '
        Me._taggingListRemoveTrackNumbersMenuItem.Name = "taggingListRemoveTrackNumbersMenuItem"
        Me._taggingListRemoveTrackNumbersMenuItem.Text = "Remove track numbers"
        '
        '_taggingListRemoveFromListMenuItem
        '
        Me._taggingListRemoveFromListMenuItem.Name = "taggingListRemoveFromListMenuItem"
        Me._taggingListRemoveFromListMenuItem.Text = "Remove from list"
        '
        '_playFileTimeLabel
        '
        Me._playFileTimeLabel.Location = New System.Drawing.Point(725, 32)
        Me._playFileTimeLabel.Size = New System.Drawing.Size(60, 18)
        Me._playFileTimeLabel.Name = "playFileTimeLabel"
        Me._playFileTimeLabel.Text = ""
        Me._playFileTimeLabel.TabIndex = 46
        '
        '_taggingListRemoveGainPrefixMenuItem
        '
        Me._taggingListRemoveGainPrefixMenuItem.Name = "taggingListRemoveGainPrefixMenuItem"
        Me._taggingListRemoveGainPrefixMenuItem.Text = "Remove gain prefix"
        '
        '_musicLibraryTestUpdatingMenuItem
        '
        Me._musicLibraryTestUpdatingMenuItem.Name = "musicLibraryTestUpdatingMenuItem"
        Me._musicLibraryTestUpdatingMenuItem.Text = "Test updating"
        '
        '_musicLibraryMoveToFolderMenuItem
        '
        Me._musicLibraryMoveToFolderMenuItem.Name = "musicLibraryMoveToFolderMenuItem"
        Me._musicLibraryMoveToFolderMenuItem.Text = "Folder"
        '
        '_musicLibraryMoveToArtistFolderMenuItem
        '
        Me._musicLibraryMoveToArtistFolderMenuItem.Name = "musicLibraryMoveToArtistFolderMenuItem"
        Me._musicLibraryMoveToArtistFolderMenuItem.Text = "Artist folder"
        '
        '_musicLibraryMoveToArtistAlbumFolderMenuItem
        '
        Me._musicLibraryMoveToArtistAlbumFolderMenuItem.Name = "musicLibraryMoveToArtistAlbumFolderMenuItem"
        Me._musicLibraryMoveToArtistAlbumFolderMenuItem.Text = "Artist album folder"
        '
        '_musicLibraryMultiEditMenuItem
        '
        Me._musicLibraryMultiEditMenuItem.Name = "musicLibraryMultiEditMenuItem"
        Me._musicLibraryMultiEditMenuItem.Text = "Multi edit"
        '
        '_musicLibraryEditArtistMenuItem
        '
        Me._musicLibraryEditArtistMenuItem.Name = "musicLibraryEditArtistMenuItem"
        Me._musicLibraryEditArtistMenuItem.Text = "Edit artist"
        '
        '_musicLibraryEditGenreMenuItem
        '
        Me._musicLibraryEditGenreMenuItem.Name = "musicLibraryEditGenreMenuItem"
        Me._musicLibraryEditGenreMenuItem.Text = "Edit genre"
        '
        '_musicLibraryCopyFromMenuItem
        '
        Me._musicLibraryCopyFromMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryCopyArtistMenuItem, Me._musicLibraryCopyAlbumMenuItem, Me._musicLibraryCopyAlbumDetailsMenuItem})
        Me._musicLibraryCopyFromMenuItem.Name = "musicLibraryCopyFromMenuItem"
        Me._musicLibraryCopyFromMenuItem.Text = "Copy from"
        '
        '_musicLibraryCopyArtistMenuItem
        '
        Me._musicLibraryCopyArtistMenuItem.Name = "musicLibraryCopyArtistMenuItem"
        Me._musicLibraryCopyArtistMenuItem.Text = "Copy artist"
        '
        '_musicLibraryPasteToMenuItem
        '
        Me._musicLibraryPasteToMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryPasteToArtistMenuItem, Me._musicLibraryPasteToAlbumMenuItem, Me._musicLibraryPasteAlbumDetailsMenuItem})
        Me._musicLibraryPasteToMenuItem.Name = "musicLibraryPasteToMenuItem"
        Me._musicLibraryPasteToMenuItem.Text = "Paste to"
        '
        '_musicLibraryPasteToArtistMenuItem
        '
        Me._musicLibraryPasteToArtistMenuItem.Name = "musicLibraryPasteToArtistMenuItem"
        Me._musicLibraryPasteToArtistMenuItem.Text = "Paste to artist"
        '
        '_musicLibraryCopyAlbumMenuItem
        '
        Me._musicLibraryCopyAlbumMenuItem.Name = "musicLibraryCopyAlbumMenuItem"
        Me._musicLibraryCopyAlbumMenuItem.Text = "Copy album"
        '
        '_musicLibraryPasteToAlbumMenuItem
        '
        Me._musicLibraryPasteToAlbumMenuItem.Name = "musicLibraryPasteToAlbumMenuItem"
        Me._musicLibraryPasteToAlbumMenuItem.Text = "Paste to album"
        '
        '_musicLibraryCopyAlbumDetailsMenuItem
        '
        Me._musicLibraryCopyAlbumDetailsMenuItem.Name = "musicLibraryCopyAlbumDetailsMenuItem"
        Me._musicLibraryCopyAlbumDetailsMenuItem.Text = "Copy album details"
        '
        '_musicLibraryEditAlbumMenuItem
        '
        Me._musicLibraryEditAlbumMenuItem.Name = "musicLibraryEditAlbumMenuItem"
        Me._musicLibraryEditAlbumMenuItem.Text = "Edit album"
        '
        '_musicLibraryPasteAlbumDetailsMenuItem
        '
        Me._musicLibraryPasteAlbumDetailsMenuItem.Name = "musicLibraryPasteAlbumDetailsMenuItem"
        Me._musicLibraryPasteAlbumDetailsMenuItem.Text = "Paste album details"
        '
        '_taggingRenameFilesToArtistAlbumTitleMenuItem
        '
        Me._taggingRenameFilesToArtistAlbumTitleMenuItem.Name = "taggingRenameFilesToArtistAlbumTitleMenuItem"
        Me._taggingRenameFilesToArtistAlbumTitleMenuItem.Text = "Files to artist album title"
        '
        '_taggingListRenameFilesToArtistAlbumTitleMenuItem
        '
        Me._taggingListRenameFilesToArtistAlbumTitleMenuItem.Name = "taggingListRenameFilesToArtistAlbumTitleMenuItem"
        Me._taggingListRenameFilesToArtistAlbumTitleMenuItem.Text = "Rename files to artist album title"
        '
        '_mainDebugTestCreditDeductionMenuItem
        '
        Me._mainDebugTestCreditDeductionMenuItem.Name = "mainDebugTestCreditDeductionMenuItem"
        Me._mainDebugTestCreditDeductionMenuItem.Text = "Test credit deduction"
        '
        '_taggingListInsertTextMenuItem
        '
        Me._taggingListInsertTextMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListInsertTextIntoTitleMenuItem, Me._taggingListInsertTextIntoFileNameMenuItem, Me._taggingListInsertArtistIntoTitleMenuItem})
        Me._taggingListInsertTextMenuItem.Name = "taggingListInsertTextMenuItem"
        Me._taggingListInsertTextMenuItem.Text = "Insert text"
        '
        '_taggingListInsertTextIntoTitleMenuItem
        '
        Me._taggingListInsertTextIntoTitleMenuItem.Name = "taggingListInsertTextIntoTitleMenuItem"
        Me._taggingListInsertTextIntoTitleMenuItem.Text = "Insert text into title"
        '
        '_taggingListInsertTextIntoFileNameMenuItem
        '
        Me._taggingListInsertTextIntoFileNameMenuItem.Name = "taggingListInsertTextIntoFileNameMenuItem"
        Me._taggingListInsertTextIntoFileNameMenuItem.Text = "Insert text into file name"
        '
        '_taggingEditInsertMenuItem
        '
        Me._taggingEditInsertMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingEditInsertIntoTitleMenuItem, Me._taggingEditInsertIntoFileNameMenuItem, Me._taggingEditInsertArtistIntoTitleMenuItem})
        Me._taggingEditInsertMenuItem.Name = "taggingEditInsertMenuItem"
        Me._taggingEditInsertMenuItem.Text = "Insert"
        '
        '_taggingEditInsertIntoTitleMenuItem
        '
        Me._taggingEditInsertIntoTitleMenuItem.Name = "taggingEditInsertIntoTitleMenuItem"
        Me._taggingEditInsertIntoTitleMenuItem.Text = "Insert into title"
        '
        '_taggingEditInsertIntoFileNameMenuItem
        '
        Me._taggingEditInsertIntoFileNameMenuItem.Name = "taggingEditInsertIntoFileNameMenuItem"
        Me._taggingEditInsertIntoFileNameMenuItem.Text = "Insert into file name"
        '
        '_taggingRenameFilesToArtistTitleMenuItem
        '
        Me._taggingRenameFilesToArtistTitleMenuItem.Name = "taggingRenameFilesToArtistTitleMenuItem"
        Me._taggingRenameFilesToArtistTitleMenuItem.Text = "Files to artist title"
        '
        '_taggingRenameFilesToAlbumTitleMenuItem
        '
        Me._taggingRenameFilesToAlbumTitleMenuItem.Name = "taggingRenameFilesToAlbumTitleMenuItem"
        Me._taggingRenameFilesToAlbumTitleMenuItem.Text = "Files to album title"
        '
        '_taggingSeparator12
        '
        Me._taggingSeparator12.Name = "taggingSeparator12"
        '
        '_mainOptionsSetSeparationCharactersMenuItem
        '
        Me._mainOptionsSetSeparationCharactersMenuItem.Name = "mainOptionsSetSeparationCharactersMenuItem"
        Me._mainOptionsSetSeparationCharactersMenuItem.Text = "Set separation characters"
        '
        '_taggingSeparator13
        '
        Me._taggingSeparator13.Name = "taggingSeparator13"
        '
        '_taggingListRenameFilesToArtistTitleMenuItem
        '
        Me._taggingListRenameFilesToArtistTitleMenuItem.Name = "taggingListRenameFilesToArtistTitleMenuItem"
        Me._taggingListRenameFilesToArtistTitleMenuItem.Text = "Rename files to artist title"
        '
        '_taggingListRenameFilesToAlbumTitleMenuItem
        '
        Me._taggingListRenameFilesToAlbumTitleMenuItem.Name = "taggingListRenameFilesToAlbumTitleMenuItem"
        Me._taggingListRenameFilesToAlbumTitleMenuItem.Text = "Rename files to album title"
        '
        '_taggingEditInsertArtistIntoTitleMenuItem
        '
        Me._taggingEditInsertArtistIntoTitleMenuItem.Name = "taggingEditInsertArtistIntoTitleMenuItem"
        Me._taggingEditInsertArtistIntoTitleMenuItem.Text = "Insert artist into title"
        '
        '_taggingListInsertArtistIntoTitleMenuItem
        '
        Me._taggingListInsertArtistIntoTitleMenuItem.Name = "taggingListInsertArtistIntoTitleMenuItem"
        Me._taggingListInsertArtistIntoTitleMenuItem.Text = "Insert artist into title"
        '
        '_taggingAlbumArtistColumn
        '
        Me._taggingAlbumArtistColumn.Width = 200
        Me._taggingAlbumArtistColumn.Name = "taggingAlbumArtistColumn"
        Me._taggingAlbumArtistColumn.Text = "Album artist"
        '
        '_taggingCopyAlbumArtistMenuItem
        '
        Me._taggingCopyAlbumArtistMenuItem.Name = "taggingCopyAlbumArtistMenuItem"
        Me._taggingCopyAlbumArtistMenuItem.Text = "Album artist"
        '
        '_taggingPasteAlbumArtistMenuItem
        '
        Me._taggingPasteAlbumArtistMenuItem.Name = "taggingPasteAlbumArtistMenuItem"
        Me._taggingPasteAlbumArtistMenuItem.Text = "Album artist"
        '
        '_taggingListCopyFromAlbumArtistMenuItem
        '
        Me._taggingListCopyFromAlbumArtistMenuItem.Name = "taggingListCopyFromAlbumArtistMenuItem"
        Me._taggingListCopyFromAlbumArtistMenuItem.Text = "Album artist"
        '
        '_taggingListPasteToAlbumArtistMenuItem
        '
        Me._taggingListPasteToAlbumArtistMenuItem.Name = "taggingListPasteToAlbumArtistMenuItem"
        Me._taggingListPasteToAlbumArtistMenuItem.Text = "Album artist"
        '
        '_taggingRenameFilesByNumberMenuItem
        '
        Me._taggingRenameFilesByNumberMenuItem.Name = "taggingRenameFilesByNumberMenuItem"
        Me._taggingRenameFilesByNumberMenuItem.Text = "Files by number"
        '
        '_taggingListRenameFilesWithAutoNumberingMenuItem
        '
        Me._taggingListRenameFilesWithAutoNumberingMenuItem.Name = "taggingListRenameFilesWithAutoNumberingMenuItem"
        Me._taggingListRenameFilesWithAutoNumberingMenuItem.Text = "Rename files with auto numbering"
        '
        '_taggingEditAppendMenuItem
        '
        Me._taggingEditAppendMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingEditAppendCustomTextToTitleMenuItem})
        Me._taggingEditAppendMenuItem.Name = "taggingEditAppendMenuItem"
        Me._taggingEditAppendMenuItem.Text = "Append"
        '
        '_taggingEditAppendCustomTextToTitleMenuItem
        '
        Me._taggingEditAppendCustomTextToTitleMenuItem.Name = "taggingEditAppendCustomTextToTitleMenuItem"
        Me._taggingEditAppendCustomTextToTitleMenuItem.Text = "Append custom text to title"
        '
        '_taggingListAppendTextMenuItem
        '
        Me._taggingListAppendTextMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingListAppendCustomTextToTitleMenuItem})
        Me._taggingListAppendTextMenuItem.Name = "taggingListAppendTextMenuItem"
        Me._taggingListAppendTextMenuItem.Text = "Append text"
        '
        '_taggingListAppendCustomTextToTitleMenuItem
        '
        Me._taggingListAppendCustomTextToTitleMenuItem.Name = "taggingListAppendCustomTextToTitleMenuItem"
        Me._taggingListAppendCustomTextToTitleMenuItem.Text = "Append custom text to title"
        '
        '_taggingAppendTrackNumberToFileNameMenuItem
        '
        Me._taggingAppendTrackNumberToFileNameMenuItem.Name = "taggingAppendTrackNumberToFileNameMenuItem"
        Me._taggingAppendTrackNumberToFileNameMenuItem.Text = "Append track number to file name"
        '
        '_mainOptionsListBackgroundColorMenuItem
        '
        Me._mainOptionsListBackgroundColorMenuItem.Name = "mainOptionsListBackgroundColorMenuItem"
        Me._mainOptionsListBackgroundColorMenuItem.Text = "List background color"
        '
        '_taggingEditAlbumArtistMenuItem
        '
        Me._taggingEditAlbumArtistMenuItem.Name = "taggingEditAlbumArtistMenuItem"
        Me._taggingEditAlbumArtistMenuItem.Text = "Album artist"
        '
        '_taggingListEditAlbumArtistMenuItem
        '
        Me._taggingListEditAlbumArtistMenuItem.Name = "taggingListEditAlbumArtistMenuItem"
        Me._taggingListEditAlbumArtistMenuItem.Text = "Edit album artist"
        '
        '_mainFileAutoLookupSaveChangesMenuItem
        '
        Me._mainFileAutoLookupSaveChangesMenuItem.Name = "mainFileAutoLookupSaveChangesMenuItem"
        Me._mainFileAutoLookupSaveChangesMenuItem.Text = "Auto Lookup: save changes"
        '
        '_mainFileAutoLookupRemoveFromListMenuItem
        '
        Me._mainFileAutoLookupRemoveFromListMenuItem.Name = "mainFileAutoLookupRemoveFromListMenuItem"
        Me._mainFileAutoLookupRemoveFromListMenuItem.Text = "Auto Lookup: remove from list"
        '
        '_mainFileAutoLookupAddFilesMenuItem
        '
        Me._mainFileAutoLookupAddFilesMenuItem.Name = "mainFileAutoLookupAddFilesMenuItem"
        Me._mainFileAutoLookupAddFilesMenuItem.Text = "Auto Lookup: add files..."
        '
        '_mainFileAutoLookupAddFolderMenuItem
        '
        Me._mainFileAutoLookupAddFolderMenuItem.Name = "mainFileAutoLookupAddFolderMenuItem"
        Me._mainFileAutoLookupAddFolderMenuItem.Text = "Auto Lookup: add folder..."
        '
        '_mainEditAutoLookupSelectAllMenuItem
        '
        Me._mainEditAutoLookupSelectAllMenuItem.Name = "mainEditAutoLookupSelectAllMenuItem"
        Me._mainEditAutoLookupSelectAllMenuItem.Text = "Select all (Auto Lookup)"
        '
        '_mainCorrectionsMenuItem
        '
        Me._mainCorrectionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stripJunkMenuItem})
        Me._mainCorrectionsMenuItem.Name = "mainCorrectionsMenuItem"
        Me._mainCorrectionsMenuItem.Text = "&Corrections"
        '
        '_stripJunkMenuItem
        '
        Me._stripJunkMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainCorrectionsStripJunkFromFileNameMenuItem, Me._mainCorrectionsStripJunkFromArtistMenuItem, Me._mainCorrectionsStripJunkFromAlbumArtistMenuItem, Me._mainCorrectionsStripJunkFromAlbumMenuItem, Me._mainCorrectionsStripJunkFromTrackTitleMenuItem})
        Me._stripJunkMenuItem.Name = "stripJunkMenuItem"
        Me._stripJunkMenuItem.Text = "Strip junk"
        '
        '_mainCorrectionsStripJunkFromFileNameMenuItem
        '
        Me._mainCorrectionsStripJunkFromFileNameMenuItem.Name = "mainCorrectionsStripJunkFromFileNameMenuItem"
        Me._mainCorrectionsStripJunkFromFileNameMenuItem.Text = "File name"
        '
        '_mainCorrectionsStripJunkFromArtistMenuItem
        '
        Me._mainCorrectionsStripJunkFromArtistMenuItem.Name = "mainCorrectionsStripJunkFromArtistMenuItem"
        Me._mainCorrectionsStripJunkFromArtistMenuItem.Text = "Artist"
        '
        '_mainCorrectionsStripJunkFromAlbumArtistMenuItem
        '
        Me._mainCorrectionsStripJunkFromAlbumArtistMenuItem.Name = "mainCorrectionsStripJunkFromAlbumArtistMenuItem"
        Me._mainCorrectionsStripJunkFromAlbumArtistMenuItem.Text = "Album artist"
        '
        '_mainCorrectionsStripJunkFromAlbumMenuItem
        '
        Me._mainCorrectionsStripJunkFromAlbumMenuItem.Name = "mainCorrectionsStripJunkFromAlbumMenuItem"
        Me._mainCorrectionsStripJunkFromAlbumMenuItem.Text = "Album"
        '
        '_mainCorrectionsStripJunkFromTrackTitleMenuItem
        '
        Me._mainCorrectionsStripJunkFromTrackTitleMenuItem.Name = "mainCorrectionsStripJunkFromTrackTitleMenuItem"
        Me._mainCorrectionsStripJunkFromTrackTitleMenuItem.Text = "Track title"
        '
        '_mainDebugGetMachineProfileMenuItem
        '
        Me._mainDebugGetMachineProfileMenuItem.Name = "mainDebugGetMachineProfileMenuItem"
        Me._mainDebugGetMachineProfileMenuItem.Text = "Get machine profile"
        '
        '_mainDebugTestTrialCheckerMenuItem
        '
        Me._mainDebugTestTrialCheckerMenuItem.Name = "mainDebugTestTrialCheckerMenuItem"
        Me._mainDebugTestTrialCheckerMenuItem.Text = "Test trial checker"
        '
        '_audioLibraryGridPanel
        '
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryLabel1)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFindTextBox)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryClearFindButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryLocationsComboBox)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByArtistRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByAlbumRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByTitleRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByGenreRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByV2GenreRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._audioLibraryFilterByFullFileNameRadioButton)
        Me._audioLibraryGridPanel.Controls.Add(Me._libraryCurrentFileNameLabel)
        Me._audioLibraryGridPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me._audioLibraryGridPanel.Size = New System.Drawing.Size(1000, 82)
        Me._audioLibraryGridPanel.Name = "audioLibraryGridPanel"
        Me._audioLibraryGridPanel.TabIndex = 47
        '
        '_libraryCurrentFileNameLabel
        '
        Me._libraryCurrentFileNameLabel.Location = New System.Drawing.Point(6, 60)
        Me._libraryCurrentFileNameLabel.Size = New System.Drawing.Size(700, 18)
        Me._libraryCurrentFileNameLabel.AutoEllipsis = True
        Me._libraryCurrentFileNameLabel.Name = "libraryCurrentFileNameLabel"
        Me._libraryCurrentFileNameLabel.Text = ""
        Me._libraryCurrentFileNameLabel.TabIndex = 48
        '
        '_audioLibraryFilterByV2GenreRadioButton
        '
        Me._audioLibraryFilterByV2GenreRadioButton.Location = New System.Drawing.Point(446, 34)
        Me._audioLibraryFilterByV2GenreRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByV2GenreRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByV2GenreRadioButton.Name = "audioLibraryFilterByV2GenreRadioButton"
        Me._audioLibraryFilterByV2GenreRadioButton.Text = "V2 genre"
        Me._audioLibraryFilterByV2GenreRadioButton.TabIndex = 49
        '
        '_audioLibraryFilterByGenreRadioButton
        '
        Me._audioLibraryFilterByGenreRadioButton.Location = New System.Drawing.Point(336, 34)
        Me._audioLibraryFilterByGenreRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByGenreRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByGenreRadioButton.Name = "audioLibraryFilterByGenreRadioButton"
        Me._audioLibraryFilterByGenreRadioButton.Text = "Genre"
        Me._audioLibraryFilterByGenreRadioButton.TabIndex = 50
        '
        '_audioLibraryFilterByTitleRadioButton
        '
        Me._audioLibraryFilterByTitleRadioButton.Location = New System.Drawing.Point(226, 34)
        Me._audioLibraryFilterByTitleRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByTitleRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByTitleRadioButton.Name = "audioLibraryFilterByTitleRadioButton"
        Me._audioLibraryFilterByTitleRadioButton.Text = "Title"
        Me._audioLibraryFilterByTitleRadioButton.TabIndex = 51
        '
        '_audioLibraryFilterByAlbumRadioButton
        '
        Me._audioLibraryFilterByAlbumRadioButton.Location = New System.Drawing.Point(116, 34)
        Me._audioLibraryFilterByAlbumRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByAlbumRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByAlbumRadioButton.Name = "audioLibraryFilterByAlbumRadioButton"
        Me._audioLibraryFilterByAlbumRadioButton.Text = "Album"
        Me._audioLibraryFilterByAlbumRadioButton.TabIndex = 52
        '
        '_audioLibraryFilterByArtistRadioButton
        '
        Me._audioLibraryFilterByArtistRadioButton.Location = New System.Drawing.Point(6, 34)
        Me._audioLibraryFilterByArtistRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByArtistRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByArtistRadioButton.Checked = True
        Me._audioLibraryFilterByArtistRadioButton.Name = "audioLibraryFilterByArtistRadioButton"
        Me._audioLibraryFilterByArtistRadioButton.Text = "Artist"
        Me._audioLibraryFilterByArtistRadioButton.TabIndex = 53
        '
        '_audioLibraryFilterByFullFileNameRadioButton
        '
        Me._audioLibraryFilterByFullFileNameRadioButton.Location = New System.Drawing.Point(556, 34)
        Me._audioLibraryFilterByFullFileNameRadioButton.Size = New System.Drawing.Size(105, 20)
        Me._audioLibraryFilterByFullFileNameRadioButton.UseVisualStyleBackColor = True
        Me._audioLibraryFilterByFullFileNameRadioButton.Name = "audioLibraryFilterByFullFileNameRadioButton"
        Me._audioLibraryFilterByFullFileNameRadioButton.Text = "Full file name"
        Me._audioLibraryFilterByFullFileNameRadioButton.TabIndex = 54
        '
        '_audioLibraryClearFindButton
        '
        Me._audioLibraryClearFindButton.Location = New System.Drawing.Point(316, 4)
        Me._audioLibraryClearFindButton.Size = New System.Drawing.Size(60, 24)
        Me._audioLibraryClearFindButton.UseVisualStyleBackColor = True
        Me._audioLibraryClearFindButton.Name = "audioLibraryClearFindButton"
        Me._audioLibraryClearFindButton.Text = "Clear"
        Me._audioLibraryClearFindButton.TabIndex = 55
        '
        '_audioLibraryFindTextBox
        '
        Me._audioLibraryFindTextBox.Location = New System.Drawing.Point(50, 6)
        Me._audioLibraryFindTextBox.Size = New System.Drawing.Size(260, 20)
        Me._audioLibraryFindTextBox.Name = "audioLibraryFindTextBox"
        Me._audioLibraryFindTextBox.TabIndex = 56
        '
        '_audioLibraryLabel1
        '
        Me._audioLibraryLabel1.Location = New System.Drawing.Point(6, 9)
        Me._audioLibraryLabel1.Size = New System.Drawing.Size(40, 18)
        Me._audioLibraryLabel1.Name = "audioLibraryLabel1"
        Me._audioLibraryLabel1.Text = "Find:"
        Me._audioLibraryLabel1.TabIndex = 57
        '
        '_audioLibraryDataGridView
        '
        Me._audioLibraryDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._audioLibraryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._audioLibraryIdGridColumn, Me._audioLibraryDateAddedGridColumn, Me._audioLibraryProcessStatusGridColumn, Me._audioLibraryFullFileNameGridColumn, Me._audioLibraryArtistGridColumn, Me._audioLibraryAlbumGridColumn, Me._audioLibraryTrackNumberGridColumn, Me._audioLibraryTitleGridColumn, Me._audioLibraryDurationGridColumn, Me._audioLibraryYearGridColumn, Me._audioLibraryGenreGridColumn, Me._audioLibraryV2GenreGridColumn, Me._audioLibraryBpmGridColumn, Me._audioLibraryFileDateGridColumn, Me._audioLibraryHashValueGridColumn, Me._audioLibraryCustomEqGridColumn})
        Me._audioLibraryDataGridView.DataSource = Me._audioLibraryBindingSource
        Me._audioLibraryDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._audioLibraryDataGridView.AllowUserToAddRows = False
        Me._audioLibraryDataGridView.AllowUserToDeleteRows = False
        Me._audioLibraryDataGridView.ReadOnly = True
        Me._audioLibraryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me._audioLibraryDataGridView.ContextMenuStrip = Me._musicLibraryContextMenu
        Me._audioLibraryDataGridView.RowHeadersVisible = False
        Me._audioLibraryDataGridView.Name = "audioLibraryDataGridView"
        Me._audioLibraryDataGridView.TabIndex = 58
        '
        '_audioLibraryIdGridColumn
        '
        Me._audioLibraryIdGridColumn.DataPropertyName = "AudioLibraryID"
        Me._audioLibraryIdGridColumn.HeaderText = "ID"
        Me._audioLibraryIdGridColumn.ReadOnly = True
        Me._audioLibraryIdGridColumn.Name = "audioLibraryIdGridColumn"
        '
        '_audioLibraryDateAddedGridColumn
        '
        Me._audioLibraryDateAddedGridColumn.DataPropertyName = "DTStampAdded"
        Me._audioLibraryDateAddedGridColumn.HeaderText = "Date added"
        Me._audioLibraryDateAddedGridColumn.ReadOnly = True
        Me._audioLibraryDateAddedGridColumn.Name = "audioLibraryDateAddedGridColumn"
        '
        '_audioLibraryProcessStatusGridColumn
        '
        Me._audioLibraryProcessStatusGridColumn.DataPropertyName = "ProcessStatus"
        Me._audioLibraryProcessStatusGridColumn.HeaderText = "Process status"
        Me._audioLibraryProcessStatusGridColumn.ReadOnly = True
        Me._audioLibraryProcessStatusGridColumn.Name = "audioLibraryProcessStatusGridColumn"
        '
        '_audioLibraryFullFileNameGridColumn
        '
        Me._audioLibraryFullFileNameGridColumn.DataPropertyName = "FullFileName"
        Me._audioLibraryFullFileNameGridColumn.HeaderText = "Full file name"
        Me._audioLibraryFullFileNameGridColumn.ReadOnly = True
        Me._audioLibraryFullFileNameGridColumn.Name = "audioLibraryFullFileNameGridColumn"
        '
        '_audioLibraryArtistGridColumn
        '
        Me._audioLibraryArtistGridColumn.DataPropertyName = "Artist"
        Me._audioLibraryArtistGridColumn.HeaderText = "Artist"
        Me._audioLibraryArtistGridColumn.ReadOnly = True
        Me._audioLibraryArtistGridColumn.Name = "audioLibraryArtistGridColumn"
        '
        '_audioLibraryAlbumGridColumn
        '
        Me._audioLibraryAlbumGridColumn.DataPropertyName = "Album"
        Me._audioLibraryAlbumGridColumn.HeaderText = "Album"
        Me._audioLibraryAlbumGridColumn.ReadOnly = True
        Me._audioLibraryAlbumGridColumn.Name = "audioLibraryAlbumGridColumn"
        '
        '_audioLibraryTrackNumberGridColumn
        '
        Me._audioLibraryTrackNumberGridColumn.DataPropertyName = "TrackNumber"
        Me._audioLibraryTrackNumberGridColumn.HeaderText = "Track number"
        Me._audioLibraryTrackNumberGridColumn.ReadOnly = True
        Me._audioLibraryTrackNumberGridColumn.Name = "audioLibraryTrackNumberGridColumn"
        '
        '_audioLibraryTitleGridColumn
        '
        Me._audioLibraryTitleGridColumn.DataPropertyName = "Title"
        Me._audioLibraryTitleGridColumn.HeaderText = "Title"
        Me._audioLibraryTitleGridColumn.ReadOnly = True
        Me._audioLibraryTitleGridColumn.Name = "audioLibraryTitleGridColumn"
        '
        '_audioLibraryDurationGridColumn
        '
        Me._audioLibraryDurationGridColumn.DataPropertyName = "Duration"
        Me._audioLibraryDurationGridColumn.HeaderText = "Duration"
        Me._audioLibraryDurationGridColumn.ReadOnly = True
        Me._audioLibraryDurationGridColumn.Name = "audioLibraryDurationGridColumn"
        '
        '_audioLibraryYearGridColumn
        '
        Me._audioLibraryYearGridColumn.DataPropertyName = "Year"
        Me._audioLibraryYearGridColumn.HeaderText = "Year"
        Me._audioLibraryYearGridColumn.ReadOnly = True
        Me._audioLibraryYearGridColumn.Name = "audioLibraryYearGridColumn"
        '
        '_audioLibraryGenreGridColumn
        '
        Me._audioLibraryGenreGridColumn.DataPropertyName = "Genre"
        Me._audioLibraryGenreGridColumn.HeaderText = "Genre"
        Me._audioLibraryGenreGridColumn.ReadOnly = True
        Me._audioLibraryGenreGridColumn.Name = "audioLibraryGenreGridColumn"
        '
        '_audioLibraryV2GenreGridColumn
        '
        Me._audioLibraryV2GenreGridColumn.DataPropertyName = "V2Genre"
        Me._audioLibraryV2GenreGridColumn.HeaderText = "Genre (v2)"
        Me._audioLibraryV2GenreGridColumn.ReadOnly = True
        Me._audioLibraryV2GenreGridColumn.Name = "audioLibraryV2GenreGridColumn"
        '
        '_audioLibraryBpmGridColumn
        '
        Me._audioLibraryBpmGridColumn.DataPropertyName = "BPM"
        Me._audioLibraryBpmGridColumn.HeaderText = "BPM"
        Me._audioLibraryBpmGridColumn.ReadOnly = True
        Me._audioLibraryBpmGridColumn.Name = "audioLibraryBpmGridColumn"
        '
        '_audioLibraryFileDateGridColumn
        '
        Me._audioLibraryFileDateGridColumn.DataPropertyName = "FileDate"
        Me._audioLibraryFileDateGridColumn.HeaderText = "File date"
        Me._audioLibraryFileDateGridColumn.ReadOnly = True
        Me._audioLibraryFileDateGridColumn.Name = "audioLibraryFileDateGridColumn"
        '
        '_audioLibraryHashValueGridColumn
        '
        Me._audioLibraryHashValueGridColumn.DataPropertyName = "HashValue"
        Me._audioLibraryHashValueGridColumn.HeaderText = "Hash value"
        Me._audioLibraryHashValueGridColumn.ReadOnly = True
        Me._audioLibraryHashValueGridColumn.Name = "audioLibraryHashValueGridColumn"
        '
        '_audioLibraryCustomEqGridColumn
        '
        Me._audioLibraryCustomEqGridColumn.DataPropertyName = "CustomEQ"
        Me._audioLibraryCustomEqGridColumn.HeaderText = "Custom EQ"
        Me._audioLibraryCustomEqGridColumn.ReadOnly = True
        Me._audioLibraryCustomEqGridColumn.Name = "audioLibraryCustomEqGridColumn"
        '
        '_musicLibraryFilterByMenuItem
        '
        Me._musicLibraryFilterByMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryFilterByArtistMenuItem, Me._musicLibraryFilterByAlbumMenuItem, Me._musicLibraryFilterByFolderMenuItem})
        Me._musicLibraryFilterByMenuItem.Name = "musicLibraryFilterByMenuItem"
        Me._musicLibraryFilterByMenuItem.Text = "Filter by"
        '
        '_musicLibraryFilterByArtistMenuItem
        '
        Me._musicLibraryFilterByArtistMenuItem.Name = "musicLibraryFilterByArtistMenuItem"
        Me._musicLibraryFilterByArtistMenuItem.Text = "Artist"
        '
        '_musicLibraryFilterByAlbumMenuItem
        '
        Me._musicLibraryFilterByAlbumMenuItem.Name = "musicLibraryFilterByAlbumMenuItem"
        Me._musicLibraryFilterByAlbumMenuItem.Text = "Album"
        '
        '_musicLibraryFilterByFolderMenuItem
        '
        Me._musicLibraryFilterByFolderMenuItem.Name = "musicLibraryFilterByFolderMenuItem"
        Me._musicLibraryFilterByFolderMenuItem.Text = "Folder"
        '
        '_audioLibraryLocationsComboBox
        '
        Me._audioLibraryLocationsComboBox.Location = New System.Drawing.Point(390, 6)
        Me._audioLibraryLocationsComboBox.Size = New System.Drawing.Size(320, 21)
        Me._audioLibraryLocationsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._audioLibraryLocationsComboBox.Name = "audioLibraryLocationsComboBox"
        Me._audioLibraryLocationsComboBox.TabIndex = 59
        '
        '_musicLibraryAddToTaggingMenuItem
        '
        Me._musicLibraryAddToTaggingMenuItem.Name = "musicLibraryAddToTaggingMenuItem"
        Me._musicLibraryAddToTaggingMenuItem.Text = "Add to tagging"
        '
        '_taggingCloneFoldersToArtistAndAlbumMenuItem
        '
        Me._taggingCloneFoldersToArtistAndAlbumMenuItem.Name = "taggingCloneFoldersToArtistAndAlbumMenuItem"
        Me._taggingCloneFoldersToArtistAndAlbumMenuItem.Text = "Folders to artist and album"
        '
        '_taggingCloneFolderToArtistMenuItem
        '
        Me._taggingCloneFolderToArtistMenuItem.Name = "taggingCloneFolderToArtistMenuItem"
        Me._taggingCloneFolderToArtistMenuItem.Text = "Folder to artist"
        '
        '_taggingCloneFileNameToArtistAndTitleMenuItem
        '
        Me._taggingCloneFileNameToArtistAndTitleMenuItem.Name = "taggingCloneFileNameToArtistAndTitleMenuItem"
        Me._taggingCloneFileNameToArtistAndTitleMenuItem.Text = "File name to artist and title"
        '
        '_taggingCloneFolderToAlbumMenuItem
        '
        Me._taggingCloneFolderToAlbumMenuItem.Name = "taggingCloneFolderToAlbumMenuItem"
        Me._taggingCloneFolderToAlbumMenuItem.Text = "Folder to album"
        '
        '_taggingBulkRenameFilesMenuItem
        '
        Me._taggingBulkRenameFilesMenuItem.Name = "taggingBulkRenameFilesMenuItem"
        Me._taggingBulkRenameFilesMenuItem.Text = "Bulk rename files"
        '
        '_taggingRenameSelectedFileMenuItem
        '
        Me._taggingRenameSelectedFileMenuItem.Name = "taggingRenameSelectedFileMenuItem"
        Me._taggingRenameSelectedFileMenuItem.Text = "Selected file"
        '
        '_taggingRenameFilesToMatchTitleMenuItem
        '
        Me._taggingRenameFilesToMatchTitleMenuItem.Name = "taggingRenameFilesToMatchTitleMenuItem"
        Me._taggingRenameFilesToMatchTitleMenuItem.Text = "Files to match title"
        '
        '_taggingRenameOpenExplorerMenuItem
        '
        Me._taggingRenameOpenExplorerMenuItem.Name = "taggingRenameOpenExplorerMenuItem"
        Me._taggingRenameOpenExplorerMenuItem.Text = "Open explorer"
        '
        '_taggingMoveFilesMenuItem
        '
        Me._taggingMoveFilesMenuItem.Name = "taggingMoveFilesMenuItem"
        Me._taggingMoveFilesMenuItem.Text = "Files"
        '
        '_taggingMoveFolderContainingFilesMenuItem
        '
        Me._taggingMoveFolderContainingFilesMenuItem.Name = "taggingMoveFolderContainingFilesMenuItem"
        Me._taggingMoveFolderContainingFilesMenuItem.Text = "Folder containing files"
        '
        '_taggingMoveFilesToAlbumFolderMenuItem
        '
        Me._taggingMoveFilesToAlbumFolderMenuItem.Name = "taggingMoveFilesToAlbumFolderMenuItem"
        Me._taggingMoveFilesToAlbumFolderMenuItem.Text = "Files to album folder"
        '
        '_taggingMoveQuarantineFilesMenuItem
        '
        Me._taggingMoveQuarantineFilesMenuItem.Name = "taggingMoveQuarantineFilesMenuItem"
        Me._taggingMoveQuarantineFilesMenuItem.Text = "Quarantine files"
        '
        '_taggingCopyFilesMenuItem
        '
        Me._taggingCopyFilesMenuItem.Name = "taggingCopyFilesMenuItem"
        Me._taggingCopyFilesMenuItem.Text = "Files"
        '
        '_taggingCopyFilesToArtistAlbumMenuItem
        '
        Me._taggingCopyFilesToArtistAlbumMenuItem.Name = "taggingCopyFilesToArtistAlbumMenuItem"
        Me._taggingCopyFilesToArtistAlbumMenuItem.Text = "Files to artist album"
        '
        '_taggingCopyOpenExplorerMenuItem
        '
        Me._taggingCopyOpenExplorerMenuItem.Name = "taggingCopyOpenExplorerMenuItem"
        Me._taggingCopyOpenExplorerMenuItem.Text = "Open explorer"
        '
        '_taggingCloneInsertArtistIntoTitleMenuItem
        '
        Me._taggingCloneInsertArtistIntoTitleMenuItem.Name = "taggingCloneInsertArtistIntoTitleMenuItem"
        Me._taggingCloneInsertArtistIntoTitleMenuItem.Text = "Insert artist into title"
        '
        '_mainRipAudioCdMenuItem
        '
        Me._mainRipAudioCdMenuItem.Name = "mainRipAudioCdMenuItem"
        Me._mainRipAudioCdMenuItem.Text = "Rip audio CD..."
        '
        '_internetLookupAlbumMenuItem
        '
        Me._internetLookupAlbumMenuItem.Name = "internetLookupAlbumMenuItem"
        Me._internetLookupAlbumMenuItem.Text = "Lookup album"
        '
        '_taggingSetMp3GainMenuItem
        '
        Me._taggingSetMp3GainMenuItem.Name = "taggingSetMp3GainMenuItem"
        Me._taggingSetMp3GainMenuItem.Text = "Set MP3 gain"
        '
        '_musicLibraryPlayFileMenuItem
        '
        Me._musicLibraryPlayFileMenuItem.Name = "musicLibraryPlayFileMenuItem"
        Me._musicLibraryPlayFileMenuItem.Text = "Play file"
        '
        '_musicLibraryCopyToMenuItem
        '
        Me._musicLibraryCopyToMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryCopyToFolderMenuItem, Me._musicLibraryCopyToArtistFolderMenuItem, Me._musicLibraryCopyToArtistAlbumFolderMenuItem})
        Me._musicLibraryCopyToMenuItem.Name = "musicLibraryCopyToMenuItem"
        Me._musicLibraryCopyToMenuItem.Text = "Copy to"
        '
        '_musicLibraryMoveToMenuItem
        '
        Me._musicLibraryMoveToMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._musicLibraryMoveToFolderMenuItem, Me._musicLibraryMoveToArtistFolderMenuItem, Me._musicLibraryMoveToArtistAlbumFolderMenuItem})
        Me._musicLibraryMoveToMenuItem.Name = "musicLibraryMoveToMenuItem"
        Me._musicLibraryMoveToMenuItem.Text = "Move to"
        '
        '_musicLibraryCopyToFolderMenuItem
        '
        Me._musicLibraryCopyToFolderMenuItem.Name = "musicLibraryCopyToFolderMenuItem"
        Me._musicLibraryCopyToFolderMenuItem.Text = "Folder"
        '
        '_musicLibraryCopyToArtistFolderMenuItem
        '
        Me._musicLibraryCopyToArtistFolderMenuItem.Name = "musicLibraryCopyToArtistFolderMenuItem"
        Me._musicLibraryCopyToArtistFolderMenuItem.Text = "Artist folder"
        '
        '_musicLibraryCopyToArtistAlbumFolderMenuItem
        '
        Me._musicLibraryCopyToArtistAlbumFolderMenuItem.Name = "musicLibraryCopyToArtistAlbumFolderMenuItem"
        Me._musicLibraryCopyToArtistAlbumFolderMenuItem.Text = "Artist album folder"
        '
        '_taggingRefreshButton
        '
        Me._taggingRefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._taggingRefreshButton.Name = "taggingRefreshButton"
        Me._taggingRefreshButton.Text = "Reload"
        '
        '_bitRateValueLabel
        '
        Me._bitRateValueLabel.Location = New System.Drawing.Point(210, 140)
        Me._bitRateValueLabel.Size = New System.Drawing.Size(300, 18)
        Me._bitRateValueLabel.AutoEllipsis = True
        Me._bitRateValueLabel.Name = "bitRateValueLabel"
        Me._bitRateValueLabel.Text = ""
        Me._bitRateValueLabel.TabIndex = 60
        '
        '_bitRateLabel
        '
        Me._bitRateLabel.Location = New System.Drawing.Point(128, 140)
        Me._bitRateLabel.Size = New System.Drawing.Size(80, 18)
        Me._bitRateLabel.Name = "bitRateLabel"
        Me._bitRateLabel.Text = "Bit rate:"
        Me._bitRateLabel.TabIndex = 61
        '
        '_frequencyValueLabel
        '
        Me._frequencyValueLabel.Location = New System.Drawing.Point(210, 162)
        Me._frequencyValueLabel.Size = New System.Drawing.Size(300, 18)
        Me._frequencyValueLabel.AutoEllipsis = True
        Me._frequencyValueLabel.Name = "frequencyValueLabel"
        Me._frequencyValueLabel.Text = ""
        Me._frequencyValueLabel.TabIndex = 62
        '
        '_frequencyLabel
        '
        Me._frequencyLabel.Location = New System.Drawing.Point(128, 162)
        Me._frequencyLabel.Size = New System.Drawing.Size(80, 18)
        Me._frequencyLabel.Name = "frequencyLabel"
        Me._frequencyLabel.Text = "Frequency:"
        Me._frequencyLabel.TabIndex = 63
        '
        '_taggingSecondPictureBox
        '
        Me._taggingSecondPictureBox.Location = New System.Drawing.Point(8, 124)
        Me._taggingSecondPictureBox.Size = New System.Drawing.Size(56, 56)
        Me._taggingSecondPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._taggingSecondPictureBox.Name = "taggingSecondPictureBox"
        Me._taggingSecondPictureBox.TabIndex = 64
        '
        '_autoLookupContextMenu
        '
        Me._autoLookupContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._copyMenuItem, Me._pasteMenuItem, Me._removeItemsFromListMenuItem, Me._resetForLookupMenuItem, Me._manuallyLookupAlbumMenuItem, Me._lookupWithMusicBrainzMenuItem})
        Me._autoLookupContextMenu.Name = "autoLookupContextMenu"
        '
        '_copyMenuItem
        '
        Me._copyMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._copyAlbumDetailsMenuItem, Me._copyArtworkMenuItem})
        Me._copyMenuItem.Name = "copyMenuItem"
        Me._copyMenuItem.Text = "Copy"
        '
        '_copyAlbumDetailsMenuItem
        '
        Me._copyAlbumDetailsMenuItem.Name = "copyAlbumDetailsMenuItem"
        Me._copyAlbumDetailsMenuItem.Text = "Album details"
        '
        '_copyArtworkMenuItem
        '
        Me._copyArtworkMenuItem.Name = "copyArtworkMenuItem"
        Me._copyArtworkMenuItem.Text = "Artwork"
        '
        '_pasteMenuItem
        '
        Me._pasteMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._pasteAlbumDetailsMenuItem, Me._pasteArtworkMenuItem})
        Me._pasteMenuItem.Name = "pasteMenuItem"
        Me._pasteMenuItem.Text = "Paste"
        '
        '_pasteAlbumDetailsMenuItem
        '
        Me._pasteAlbumDetailsMenuItem.Name = "pasteAlbumDetailsMenuItem"
        Me._pasteAlbumDetailsMenuItem.Text = "Album details"
        '
        '_pasteArtworkMenuItem
        '
        Me._pasteArtworkMenuItem.Name = "pasteArtworkMenuItem"
        Me._pasteArtworkMenuItem.Text = "Artwork"
        '
        '_removeItemsFromListMenuItem
        '
        Me._removeItemsFromListMenuItem.Name = "removeItemsFromListMenuItem"
        Me._removeItemsFromListMenuItem.Text = "Remove items from list"
        '
        '_resetForLookupMenuItem
        '
        Me._resetForLookupMenuItem.Name = "resetForLookupMenuItem"
        Me._resetForLookupMenuItem.Text = "Reset for lookup"
        '
        '_internetAutoLookupTracksMenuItem
        '
        Me._internetAutoLookupTracksMenuItem.Name = "internetAutoLookupTracksMenuItem"
        Me._internetAutoLookupTracksMenuItem.Text = "Auto lookup tracks"
        '
        '_taggingColumnVisibilityContextMenu
        '
        Me._taggingColumnVisibilityContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._taggingColumnVisibilityFileMenuItem, Me._taggingColumnVisibilityArtistMenuItem, Me._taggingColumnVisibilityAlbumMenuItem, Me._taggingColumnVisibilityTrackMenuItem, Me._taggingColumnVisibilityTitleMenuItem})
        Me._taggingColumnVisibilityContextMenu.Name = "taggingColumnVisibilityContextMenu"
        '
        '_taggingColumnVisibilityFileMenuItem
        '
        Me._taggingColumnVisibilityFileMenuItem.Name = "taggingColumnVisibilityFileMenuItem"
        Me._taggingColumnVisibilityFileMenuItem.Text = "File"
        '
        '_taggingColumnVisibilityArtistMenuItem
        '
        Me._taggingColumnVisibilityArtistMenuItem.Name = "taggingColumnVisibilityArtistMenuItem"
        Me._taggingColumnVisibilityArtistMenuItem.Text = "Artist"
        '
        '_taggingColumnVisibilityAlbumMenuItem
        '
        Me._taggingColumnVisibilityAlbumMenuItem.Name = "taggingColumnVisibilityAlbumMenuItem"
        Me._taggingColumnVisibilityAlbumMenuItem.Text = "Album"
        '
        '_taggingColumnVisibilityTrackMenuItem
        '
        Me._taggingColumnVisibilityTrackMenuItem.Name = "taggingColumnVisibilityTrackMenuItem"
        Me._taggingColumnVisibilityTrackMenuItem.Text = "Track"
        '
        '_taggingColumnVisibilityTitleMenuItem
        '
        Me._taggingColumnVisibilityTitleMenuItem.Name = "taggingColumnVisibilityTitleMenuItem"
        Me._taggingColumnVisibilityTitleMenuItem.Text = "Title"
        '
        '_autoLookupArtworkHqRadioButton
        '
        Me._autoLookupArtworkHqRadioButton.Location = New System.Drawing.Point(122, 22)
        Me._autoLookupArtworkHqRadioButton.Size = New System.Drawing.Size(120, 20)
        Me._autoLookupArtworkHqRadioButton.UseVisualStyleBackColor = True
        Me._autoLookupArtworkHqRadioButton.Name = "autoLookupArtworkHqRadioButton"
        Me._autoLookupArtworkHqRadioButton.Text = "High quality"
        Me._autoLookupArtworkHqRadioButton.TabIndex = 65
        '
        '_autoLookupArtworkAverageRadioButton
        '
        Me._autoLookupArtworkAverageRadioButton.Location = New System.Drawing.Point(0, 22)
        Me._autoLookupArtworkAverageRadioButton.Size = New System.Drawing.Size(120, 20)
        Me._autoLookupArtworkAverageRadioButton.Checked = True
        Me._autoLookupArtworkAverageRadioButton.UseVisualStyleBackColor = True
        Me._autoLookupArtworkAverageRadioButton.Name = "autoLookupArtworkAverageRadioButton"
        Me._autoLookupArtworkAverageRadioButton.Text = "Average"
        Me._autoLookupArtworkAverageRadioButton.TabIndex = 66
        '
        '_autoLookupLabel4
        '
        Me._autoLookupLabel4.Location = New System.Drawing.Point(0, 2)
        Me._autoLookupLabel4.Size = New System.Drawing.Size(240, 18)
        Me._autoLookupLabel4.Name = "autoLookupLabel4"
        Me._autoLookupLabel4.Text = "Artwork quality:"
        Me._autoLookupLabel4.TabIndex = 67
        '
        '_autoLookupBestGuessRadioButton
        '
        Me._autoLookupBestGuessRadioButton.Location = New System.Drawing.Point(10, 40)
        Me._autoLookupBestGuessRadioButton.Size = New System.Drawing.Size(240, 20)
        Me._autoLookupBestGuessRadioButton.Checked = True
        Me._autoLookupBestGuessRadioButton.UseVisualStyleBackColor = True
        Me._autoLookupBestGuessRadioButton.Name = "autoLookupBestGuessRadioButton"
        Me._autoLookupBestGuessRadioButton.Text = "Best guess"
        Me._autoLookupBestGuessRadioButton.TabIndex = 68
        '
        '_autoLookupLabel3
        '
        Me._autoLookupLabel3.Location = New System.Drawing.Point(10, 20)
        Me._autoLookupLabel3.Size = New System.Drawing.Size(240, 18)
        Me._autoLookupLabel3.Name = "autoLookupLabel3"
        Me._autoLookupLabel3.Text = "Lookup mode:"
        Me._autoLookupLabel3.TabIndex = 69
        '
        '_autoLookupDeepScanRadioButton
        '
        Me._autoLookupDeepScanRadioButton.Location = New System.Drawing.Point(10, 62)
        Me._autoLookupDeepScanRadioButton.Size = New System.Drawing.Size(240, 20)
        Me._autoLookupDeepScanRadioButton.UseVisualStyleBackColor = True
        Me._autoLookupDeepScanRadioButton.Name = "autoLookupDeepScanRadioButton"
        Me._autoLookupDeepScanRadioButton.Text = "Deep scan"
        Me._autoLookupDeepScanRadioButton.TabIndex = 70
        '
        '_autoSaveCheckBox
        '
        Me._autoSaveCheckBox.Location = New System.Drawing.Point(10, 88)
        Me._autoSaveCheckBox.Size = New System.Drawing.Size(240, 20)
        Me._autoSaveCheckBox.UseVisualStyleBackColor = True
        Me._autoSaveCheckBox.Name = "autoSaveCheckBox"
        Me._autoSaveCheckBox.Text = "Save automatically"
        Me._autoSaveCheckBox.TabIndex = 71
        '
        '_autoLookupArtworkPictureBox
        '
        Me._autoLookupArtworkPictureBox.Location = New System.Drawing.Point(0, 48)
        Me._autoLookupArtworkPictureBox.Size = New System.Drawing.Size(150, 150)
        Me._autoLookupArtworkPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._autoLookupArtworkPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._autoLookupArtworkPictureBox.ContextMenuStrip = Me._autoLookupArtworkThumbnailContextMenu
        Me._autoLookupArtworkPictureBox.Name = "autoLookupArtworkPictureBox"
        Me._autoLookupArtworkPictureBox.TabIndex = 72
        '
        '_beginLookupButton
        '
        Me._beginLookupButton.Location = New System.Drawing.Point(10, 248)
        Me._beginLookupButton.Size = New System.Drawing.Size(120, 26)
        Me._beginLookupButton.UseVisualStyleBackColor = True
        Me._beginLookupButton.Name = "beginLookupButton"
        Me._beginLookupButton.Text = "Begin lookup"
        Me._beginLookupButton.TabIndex = 73
        '
        '_applyChangesButton
        '
        Me._applyChangesButton.Location = New System.Drawing.Point(138, 248)
        Me._applyChangesButton.Size = New System.Drawing.Size(120, 26)
        Me._applyChangesButton.UseVisualStyleBackColor = True
        Me._applyChangesButton.Name = "applyChangesButton"
        Me._applyChangesButton.Text = "Apply changes"
        Me._applyChangesButton.TabIndex = 74
        '
        '_replaceOptionsGroupBox
        '
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceArtistCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceAlbumCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceYearCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceTrackNumCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceTrackTitleCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceGenreCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceArtworkCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceLyricsCheckBox)
        Me._replaceOptionsGroupBox.Controls.Add(Me._replaceComposersCheckBox)
        Me._replaceOptionsGroupBox.Location = New System.Drawing.Point(10, 112)
        Me._replaceOptionsGroupBox.Size = New System.Drawing.Size(250, 130)
        Me._replaceOptionsGroupBox.Name = "replaceOptionsGroupBox"
        Me._replaceOptionsGroupBox.Text = "Replace"
        Me._replaceOptionsGroupBox.TabIndex = 75
        '
        '_replaceComposersCheckBox
        '
        Me._replaceComposersCheckBox.Location = New System.Drawing.Point(8, 104)
        Me._replaceComposersCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceComposersCheckBox.Checked = True
        Me._replaceComposersCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceComposersCheckBox.UseVisualStyleBackColor = True
        Me._replaceComposersCheckBox.Name = "replaceComposersCheckBox"
        Me._replaceComposersCheckBox.Text = "Composers"
        Me._replaceComposersCheckBox.TabIndex = 76
        '
        '_replaceLyricsCheckBox
        '
        Me._replaceLyricsCheckBox.Location = New System.Drawing.Point(128, 83)
        Me._replaceLyricsCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceLyricsCheckBox.Checked = True
        Me._replaceLyricsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceLyricsCheckBox.UseVisualStyleBackColor = True
        Me._replaceLyricsCheckBox.Name = "replaceLyricsCheckBox"
        Me._replaceLyricsCheckBox.Text = "Lyrics"
        Me._replaceLyricsCheckBox.TabIndex = 77
        '
        '_replaceArtworkCheckBox
        '
        Me._replaceArtworkCheckBox.Location = New System.Drawing.Point(8, 83)
        Me._replaceArtworkCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceArtworkCheckBox.Checked = True
        Me._replaceArtworkCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceArtworkCheckBox.UseVisualStyleBackColor = True
        Me._replaceArtworkCheckBox.Name = "replaceArtworkCheckBox"
        Me._replaceArtworkCheckBox.Text = "Artwork"
        Me._replaceArtworkCheckBox.TabIndex = 78
        '
        '_replaceGenreCheckBox
        '
        Me._replaceGenreCheckBox.Location = New System.Drawing.Point(128, 62)
        Me._replaceGenreCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceGenreCheckBox.Checked = True
        Me._replaceGenreCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceGenreCheckBox.UseVisualStyleBackColor = True
        Me._replaceGenreCheckBox.Name = "replaceGenreCheckBox"
        Me._replaceGenreCheckBox.Text = "Genre"
        Me._replaceGenreCheckBox.TabIndex = 79
        '
        '_replaceTrackTitleCheckBox
        '
        Me._replaceTrackTitleCheckBox.Location = New System.Drawing.Point(8, 62)
        Me._replaceTrackTitleCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceTrackTitleCheckBox.Checked = True
        Me._replaceTrackTitleCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceTrackTitleCheckBox.UseVisualStyleBackColor = True
        Me._replaceTrackTitleCheckBox.Name = "replaceTrackTitleCheckBox"
        Me._replaceTrackTitleCheckBox.Text = "Track title"
        Me._replaceTrackTitleCheckBox.TabIndex = 80
        '
        '_replaceTrackNumCheckBox
        '
        Me._replaceTrackNumCheckBox.Location = New System.Drawing.Point(128, 41)
        Me._replaceTrackNumCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceTrackNumCheckBox.Checked = True
        Me._replaceTrackNumCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceTrackNumCheckBox.UseVisualStyleBackColor = True
        Me._replaceTrackNumCheckBox.Name = "replaceTrackNumCheckBox"
        Me._replaceTrackNumCheckBox.Text = "Track num"
        Me._replaceTrackNumCheckBox.TabIndex = 81
        '
        '_replaceYearCheckBox
        '
        Me._replaceYearCheckBox.Location = New System.Drawing.Point(8, 41)
        Me._replaceYearCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceYearCheckBox.Checked = True
        Me._replaceYearCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceYearCheckBox.UseVisualStyleBackColor = True
        Me._replaceYearCheckBox.Name = "replaceYearCheckBox"
        Me._replaceYearCheckBox.Text = "Year"
        Me._replaceYearCheckBox.TabIndex = 82
        '
        '_replaceAlbumCheckBox
        '
        Me._replaceAlbumCheckBox.Location = New System.Drawing.Point(128, 20)
        Me._replaceAlbumCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceAlbumCheckBox.Checked = True
        Me._replaceAlbumCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceAlbumCheckBox.UseVisualStyleBackColor = True
        Me._replaceAlbumCheckBox.Name = "replaceAlbumCheckBox"
        Me._replaceAlbumCheckBox.Text = "Album"
        Me._replaceAlbumCheckBox.TabIndex = 83
        '
        '_replaceArtistCheckBox
        '
        Me._replaceArtistCheckBox.Location = New System.Drawing.Point(8, 20)
        Me._replaceArtistCheckBox.Size = New System.Drawing.Size(115, 20)
        Me._replaceArtistCheckBox.Checked = True
        Me._replaceArtistCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._replaceArtistCheckBox.UseVisualStyleBackColor = True
        Me._replaceArtistCheckBox.Name = "replaceArtistCheckBox"
        Me._replaceArtistCheckBox.Text = "Artist"
        Me._replaceArtistCheckBox.TabIndex = 84
        '
        '_autoLookupCurrentProgressLabel
        '
        Me._autoLookupCurrentProgressLabel.Location = New System.Drawing.Point(6, 2)
        Me._autoLookupCurrentProgressLabel.Size = New System.Drawing.Size(600, 16)
        Me._autoLookupCurrentProgressLabel.AutoEllipsis = True
        Me._autoLookupCurrentProgressLabel.Name = "autoLookupCurrentProgressLabel"
        Me._autoLookupCurrentProgressLabel.Text = ""
        Me._autoLookupCurrentProgressLabel.TabIndex = 85
        '
        '_autoLookupProgressBar
        '
        Me._autoLookupProgressBar.Location = New System.Drawing.Point(6, 20)
        Me._autoLookupProgressBar.Size = New System.Drawing.Size(400, 14)
        Me._autoLookupProgressBar.Name = "autoLookupProgressBar"
        Me._autoLookupProgressBar.TabIndex = 86
        '
        '_autoLookupToolStrip
        '
        Me._autoLookupToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._autoLookupLoadButton, Me._autoLookupClearListButton, Me._autoLookupRemoveButton, Me._autoLookupSeparator8, Me._autoLookupDisplayLyricsButton})
        Me._autoLookupToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me._autoLookupToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._autoLookupToolStrip.Name = "autoLookupToolStrip"
        '
        '_autoLookupLoadButton
        '
        Me._autoLookupLoadButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._autoLookupAddFolderMenuItem, Me._autoLookupAddFilesMenuItem})
        Me._autoLookupLoadButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._autoLookupLoadButton.Name = "autoLookupLoadButton"
        Me._autoLookupLoadButton.Text = "Load"
        '
        '_autoLookupAddFolderMenuItem
        '
        Me._autoLookupAddFolderMenuItem.Name = "autoLookupAddFolderMenuItem"
        Me._autoLookupAddFolderMenuItem.Text = "Add folder"
        '
        '_autoLookupAddFilesMenuItem
        '
        Me._autoLookupAddFilesMenuItem.Name = "autoLookupAddFilesMenuItem"
        Me._autoLookupAddFilesMenuItem.Text = "Add files"
        '
        '_autoLookupClearListButton
        '
        Me._autoLookupClearListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._autoLookupClearListButton.ShowDropDownArrow = False
        Me._autoLookupClearListButton.Name = "autoLookupClearListButton"
        Me._autoLookupClearListButton.Text = "Clear list"
        '
        '_autoLookupRemoveButton
        '
        Me._autoLookupRemoveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._autoLookupRemoveButton.ShowDropDownArrow = False
        Me._autoLookupRemoveButton.Name = "autoLookupRemoveButton"
        Me._autoLookupRemoveButton.Text = "Remove"
        '
        '_autoLookupSeparator8
        '
        Me._autoLookupSeparator8.Name = "autoLookupSeparator8"
        '
        '_autoLookupDisplayLyricsButton
        '
        Me._autoLookupDisplayLyricsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me._autoLookupDisplayLyricsButton.ShowDropDownArrow = False
        Me._autoLookupDisplayLyricsButton.Name = "autoLookupDisplayLyricsButton"
        Me._autoLookupDisplayLyricsButton.Text = "Lyrics"
        '
        '_mainFormToolTip
        '
        '
        '_musicFpLookupSelectAllMenuItem
        '
        Me._musicFpLookupSelectAllMenuItem.Name = "musicFpLookupSelectAllMenuItem"
        Me._musicFpLookupSelectAllMenuItem.Text = "Select all (fingerprint lookup)"
        '
        '_devMakeRegistrationMenuItem
        '
        Me._devMakeRegistrationMenuItem.Name = "devMakeRegistrationMenuItem"
        Me._devMakeRegistrationMenuItem.Text = "Make registration"
        '
        '_taggingListBatchLookupArtworkMenuItem
        '
        Me._taggingListBatchLookupArtworkMenuItem.Name = "taggingListBatchLookupArtworkMenuItem"
        Me._taggingListBatchLookupArtworkMenuItem.Text = "Batch lookup artwork"
        '
        '_taggingListBatchLookupLyricsMenuItem
        '
        Me._taggingListBatchLookupLyricsMenuItem.Name = "taggingListBatchLookupLyricsMenuItem"
        Me._taggingListBatchLookupLyricsMenuItem.Text = "Batch lookup lyrics"
        '
        '_taggingListArtworkViewMenuItem
        '
        Me._taggingListArtworkViewMenuItem.Name = "taggingListArtworkViewMenuItem"
        Me._taggingListArtworkViewMenuItem.Text = "Artwork view"
        '
        '_taggingListArtworkCopyMenuItem
        '
        Me._taggingListArtworkCopyMenuItem.Name = "taggingListArtworkCopyMenuItem"
        Me._taggingListArtworkCopyMenuItem.Text = "Artwork copy"
        '
        '_taggingListArtworkPasteMenuItem
        '
        Me._taggingListArtworkPasteMenuItem.Name = "taggingListArtworkPasteMenuItem"
        Me._taggingListArtworkPasteMenuItem.Text = "Artwork paste"
        '
        '_taggingListArtworkLoadMenuItem
        '
        Me._taggingListArtworkLoadMenuItem.Name = "taggingListArtworkLoadMenuItem"
        Me._taggingListArtworkLoadMenuItem.Text = "Artwork load"
        '
        '_taggingListArtworkSaveMenuItem
        '
        Me._taggingListArtworkSaveMenuItem.Name = "taggingListArtworkSaveMenuItem"
        Me._taggingListArtworkSaveMenuItem.Text = "Artwork save"
        '
        '_taggingListArtworkRemoveMenuItem
        '
        Me._taggingListArtworkRemoveMenuItem.Name = "taggingListArtworkRemoveMenuItem"
        Me._taggingListArtworkRemoveMenuItem.Text = "Artwork remove"
        '
        '_taggingListEditCommentsMenuItem
        '
        Me._taggingListEditCommentsMenuItem.Name = "taggingListEditCommentsMenuItem"
        Me._taggingListEditCommentsMenuItem.Text = "Edit comments"
        '
        '_taggingListCopyFromGroupingMenuItem
        '
        Me._taggingListCopyFromGroupingMenuItem.Name = "taggingListCopyFromGroupingMenuItem"
        Me._taggingListCopyFromGroupingMenuItem.Text = "Grouping"
        '
        '_taggingListPasteToGroupingMenuItem
        '
        Me._taggingListPasteToGroupingMenuItem.Name = "taggingListPasteToGroupingMenuItem"
        Me._taggingListPasteToGroupingMenuItem.Text = "Grouping"
        '
        '_mainDebugMenuItem
        '
        Me._mainDebugMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mainDebugRestoreSettingsMenuItem, Me._mainDebugTestExceptionHandlerMenuItem, Me._mainDebugSizeCustomMsgBoxMenuItem, Me._mainDebugTestCreditDeductionMenuItem, Me._mainDebugGetMachineProfileMenuItem, Me._mainDebugTestTrialCheckerMenuItem, Me._devMakeRegistrationMenuItem})
        Me._mainDebugMenuItem.Visible = False
        Me._mainDebugMenuItem.Name = "mainDebugMenuItem"
        Me._mainDebugMenuItem.Text = "De&bug"
        '
        '_mainDebugRestoreSettingsMenuItem
        '
        Me._mainDebugRestoreSettingsMenuItem.Name = "mainDebugRestoreSettingsMenuItem"
        Me._mainDebugRestoreSettingsMenuItem.Text = "Restore settings"
        '
        '_mainDebugTestExceptionHandlerMenuItem
        '
        Me._mainDebugTestExceptionHandlerMenuItem.Name = "mainDebugTestExceptionHandlerMenuItem"
        Me._mainDebugTestExceptionHandlerMenuItem.Text = "Test exception handler"
        '
        '_mainDebugSizeCustomMsgBoxMenuItem
        '
        Me._mainDebugSizeCustomMsgBoxMenuItem.Name = "mainDebugSizeCustomMsgBoxMenuItem"
        Me._mainDebugSizeCustomMsgBoxMenuItem.Text = "Size custom msg box"
        '
        '_taggingEditRemoveTrackNumbersMenuItem
        '
        Me._taggingEditRemoveTrackNumbersMenuItem.Name = "taggingEditRemoveTrackNumbersMenuItem"
        Me._taggingEditRemoveTrackNumbersMenuItem.Text = "Remove track numbers"
        '
        '_taggingRemoveTrackNumbersMenuItem
        '
        Me._taggingRemoveTrackNumbersMenuItem.Name = "taggingRemoveTrackNumbersMenuItem"
        Me._taggingRemoveTrackNumbersMenuItem.Text = "Remove track numbers"
        '
        '_taggingListCopySeparator
        '
        Me._taggingListCopySeparator.Name = "taggingListCopySeparator"
        '
        'frmMainForm
        '
        Me._audioLibraryOpenButton.Text = StringDecryptor.DecryptString(493802833)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 780)
        Me.Controls.Add(Me._mainTabControl)
        Me.Controls.Add(Me._statusStrip)
        Me.Controls.Add(Me._mainMenuStrip)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me._mainMenuStrip
        Me.Name = "frmMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mp3TagExpress"
        CType(Me._autoLookupArtworkPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._taggingSecondPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._audioLibraryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._audioLibraryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._audioLibraryDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._searchFilesDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._searchFilesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._playlistSecondPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._playlistPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._playlistTrackPositionTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._playlistVolumeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._audioPlaybackVolumeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._trackPositionTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._taggingArtworkPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me._autoLookupToolStrip.ResumeLayout(False)
        Me._autoLookupToolStrip.PerformLayout()
        Me._replaceOptionsGroupBox.ResumeLayout(False)
        Me._replaceOptionsGroupBox.PerformLayout()
        Me._taggingColumnVisibilityContextMenu.ResumeLayout(False)
        Me._autoLookupContextMenu.ResumeLayout(False)
        Me._audioLibraryGridPanel.ResumeLayout(False)
        Me._audioLibraryGridPanel.PerformLayout()
        Me._autoLookupArtworkPanel.ResumeLayout(False)
        Me._autoLookupArtworkPanel.PerformLayout()
        Me._autoLookupOptionsGroupBox.ResumeLayout(False)
        Me._autoLookupOptionsGroupBox.PerformLayout()
        Me._autoLookupGridPanel.ResumeLayout(False)
        Me._autoLookupGridPanel.PerformLayout()
        Me._autoLookupArtworkThumbnailContextMenu.ResumeLayout(False)
        Me._artworkThumbnailContextMenu.ResumeLayout(False)
        Me._audioLibraryToolStrip.ResumeLayout(False)
        Me._audioLibraryToolStrip.PerformLayout()
        Me._musicLibraryContextMenu.ResumeLayout(False)
        Me._playlistContextMenu.ResumeLayout(False)
        Me._taggingListContextMenu.ResumeLayout(False)
        Me._audioPlaylistPanel.ResumeLayout(False)
        Me._audioPlaylistPanel.PerformLayout()
        Me._playlistToolStrip.ResumeLayout(False)
        Me._playlistToolStrip.PerformLayout()
        Me._playlistPanelTabPage.ResumeLayout(False)
        Me._playlistPanelTabPage.PerformLayout()
        Me._taggingToolStrip.ResumeLayout(False)
        Me._taggingToolStrip.PerformLayout()
        Me._taggingFileDetailsPanel.ResumeLayout(False)
        Me._taggingFileDetailsPanel.PerformLayout()
        Me._autoLookupTabPage.ResumeLayout(False)
        Me._autoLookupTabPage.PerformLayout()
        Me._audioLibraryTabPage.ResumeLayout(False)
        Me._audioLibraryTabPage.PerformLayout()
        Me._playlistTabPage.ResumeLayout(False)
        Me._playlistTabPage.PerformLayout()
        Me._taggingTabPage.ResumeLayout(False)
        Me._taggingTabPage.PerformLayout()
        Me._mainTabControl.ResumeLayout(False)
        Me._statusStrip.ResumeLayout(False)
        Me._statusStrip.PerformLayout()
        Me._mainMenuStrip.ResumeLayout(False)
        Me._mainMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
        WireControlEvents()
    End Sub

End Class
