' The main form's methods reach its controls and helper objects through these accessors. Each one
' maps onto a field of frmMainForm.vb; the Set accessors of helper objects also attach the form's
' handlers to the new object's events.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend Function GetPlayListView() As ReorderableListView
        Return _fileTaggingListView
    End Function

    Friend Sub SetPlayListView(ByVal value As ReorderableListView)
        _fileTaggingListView = value
    End Sub

    Friend Function GetMainFileList() As ReorderableListView
        Return _fileTaggingListView
    End Function

    Friend Function GetFileListView() As ReorderableListView
        Return _autoLookupListView
    End Function

    Friend Function GetTagListView() As ReorderableListView
        Return _autoLookupListView
    End Function

    Friend Function GetLookupListView() As ReorderableListView
        Return _autoLookupListView
    End Function

    Friend Function GetResultsList() As ReorderableListView
        Return _autoLookupListView
    End Function

    Friend Function GetTrackListView() As ReorderableListView
        Return _audioPlaylistListView
    End Function

    Friend Function GetFileList() As ReorderableListView
        Return _audioPlaylistListView
    End Function

    Friend Function GetMediaFileList() As ReorderableListView
        Return _audioPlaylistListView
    End Function

    Friend Function GetTaggingSeriesIdColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingSeriesIdColumn
    End Function

    Friend Function GetArtistColumnHeader() As System.Windows.Forms.ColumnHeader
        Return _taggingSeriesIdColumn
    End Function

    Friend Function GetTaggingIsRowHeaderColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingIsRowHeaderColumn
    End Function

    Friend Function GetTaggingFullFileNameColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingFullFileNameColumn
    End Function

    Friend Function GetTaggingStatusColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingStatusColumn
    End Function

    Friend Function GetTaggingFileNameColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingFileNameColumn
    End Function

    Friend Function GetTaggingArtistColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingArtistColumn
    End Function

    Friend Function GetTaggingAlbumArtistColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingAlbumArtistColumn
    End Function

    Friend Function GetTaggingAlbumColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingAlbumColumn
    End Function

    Friend Function GetTaggingTrackNumberColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingTrackNumberColumn
    End Function

    Friend Function GetTaggingTitleColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingTitleColumn
    End Function

    Friend Function GetTaggingTimeColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingTimeColumn
    End Function

    Friend Function GetTaggingV1GenreColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingV1GenreColumn
    End Function

    Friend Function GetTaggingV2GenreColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingV2GenreColumn
    End Function

    Friend Function GetTaggingGroupingColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingGroupingColumn
    End Function

    Friend Function GetTaggingYearColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingYearColumn
    End Function

    Friend Function GetTaggingDiscNumberColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingDiscNumberColumn
    End Function

    Friend Function GetTaggingComposersColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingComposersColumn
    End Function

    Friend Function GetTaggingHasArtworkColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingHasArtworkColumn
    End Function

    Friend Function GetTaggingHasLyricsColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingHasLyricsColumn
    End Function

    Friend Function GetTaggingBitRateColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingBitRateColumn
    End Function

    Friend Function GetTaggingCommentsColumn() As System.Windows.Forms.ColumnHeader
        Return _taggingCommentsColumn
    End Function

    Friend Function GetEqualizerColumn() As System.Windows.Forms.ColumnHeader
        Return _playerCustomEqSettingsColumn
    End Function

    Friend Function GetArtistColumn() As System.Windows.Forms.ColumnHeader
        Return _playerFullFileNameColumn
    End Function

    Friend Function GetAutoLookupFullFileNameColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupFullFileNameColumn
    End Function

    Friend Function GetAutoLookupStatusColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupStatusColumn
    End Function

    Friend Function GetAutoLookupFileNameColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupFileNameColumn
    End Function

    Friend Function GetAutoLookupArtistColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupArtistColumn
    End Function

    Friend Function GetAutoLookupAlbumColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupAlbumColumn
    End Function

    Friend Function GetAutoLookupTrackNumberColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupTrackNumberColumn
    End Function

    Friend Function GetAutoLookupTrackTitleColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupTrackTitleColumn
    End Function

    Friend Function GetAutoLookupYearColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupYearColumn
    End Function

    Friend Function GetAutoLookupGenreColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupGenreColumn
    End Function

    Friend Function GetAutoLookupHasArtworkColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupHasArtworkColumn
    End Function

    Friend Function GetAutoLookupHasLyricsColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupHasLyricsColumn
    End Function

    Friend Function GetAutoLookupComposersColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupComposersColumn
    End Function

    Friend Function GetAutoLookupTrackPuidColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupTrackPuidColumn
    End Function

    Friend Function GetAutoLookupReleasePuidColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupReleasePuidColumn
    End Function

    Friend Function GetAutoLookupLyricsContentColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupLyricsContentColumn
    End Function

    Friend Function GetStatusColumn() As System.Windows.Forms.ColumnHeader
        Return _autoLookupStatusColumn
    End Function

    Friend Function GetPlayerControl() As ListViewHistory
        Return _taggingUndoManager
    End Function

    Friend Sub SetPlayerControl(ByVal value As ListViewHistory)
        _taggingUndoManager = value
    End Sub

    Friend Function GetListControl() As AudioPlayer
        Return _audioFilePlayer
    End Function

    Friend Sub SetListControl(ByVal value As AudioPlayer)
        _audioFilePlayer = value
        If value Is Nothing Then Return
        AddHandler value.PlaybackEnded, AddressOf RefreshDisplayFields
        AddHandler value.ErrorOccurred, AddressOf ShowMessage
    End Sub

    Friend Function GetSearchControl() As AudioPlayer
        Return _audioPlaylistPlayer
    End Function

    Friend Sub SetSearchControl(ByVal value As AudioPlayer)
        _audioPlaylistPlayer = value
        If value Is Nothing Then Return
        AddHandler value.PlaybackEnded, AddressOf RefreshNowPlaying
        AddHandler value.ErrorOccurred, AddressOf SetStatusMessage
    End Sub

    Friend Function GetTreeControl() As GenreCatalog
        Return _genreCatalog
    End Function

    Friend Sub SetTreeControl(ByVal value As GenreCatalog)
        _genreCatalog = value
    End Sub

    Friend Function GetViewController() As FileLoader
        Return _taggingListLoader
    End Function

    Friend Sub SetViewController(ByVal value As FileLoader)
        _taggingListLoader = value
        If value Is Nothing Then Return
        AddHandler value.Progress, AddressOf SetProgressMaximumAsync
        AddHandler value.FileProcessed, AddressOf UpdateProgressAsync
        AddHandler value.Completed, AddressOf SetBusyStateAsync
    End Sub

    Friend Function GetPlaylistController() As FileScanner2
        Return _autoLookupFileLoader
    End Function

    Friend Sub SetPlaylistController(ByVal value As FileScanner2)
        _autoLookupFileLoader = value
        If value Is Nothing Then Return
        value.AddTotalCountHandler(AddressOf PostProgressMaximum)
        value.AddFileFoundHandler(AddressOf PostProgressUpdate)
        value.AddCompletedHandler(AddressOf PostLoadRequest)
    End Sub

    Friend Function GetListEditor() As FileTransfer
        Return _fileManipulator
    End Function

    Friend Sub SetListEditor(ByVal value As FileTransfer)
        _fileManipulator = value
        If value Is Nothing Then Return
        AddHandler value.FileCopied, AddressOf OnProgressUpdate
        AddHandler value.FileMoved, AddressOf UpdateRowAfterWrite
        AddHandler value.CopyCompleted, AddressOf RestoreDefaultCursor
        AddHandler value.MoveCompleted, AddressOf OnIdleProcessing
    End Sub

    Friend Function GetTracker() As WindowStateKeeper
        Return _discRipper
    End Function

    Friend Sub SetTracker(ByVal value As WindowStateKeeper)
        _discRipper = value
        If value Is Nothing Then Return
        value.AddStateLoadedHandler(AddressOf OnDiscRipperClosing)
    End Sub

    Friend Function GetBrowser() As AlbumLookupPresenter
        Return _albumLookupService
    End Function

    Friend Sub SetBrowser(ByVal value As AlbumLookupPresenter)
        _albumLookupService = value
        If value Is Nothing Then Return
        AddHandler value.FormReady, AddressOf UpdateSelectedItemDetails
        AddHandler value.StateSaved, AddressOf SaveAlbumLookupSettings
    End Sub

    Friend Function GetTagEditor() As AlbumLookupPresenter
        Return _albumLookupService
    End Function

    Friend Function GetNavigator() As ItemLookupClient
        Return _musicLookupBroker
    End Function

    Friend Sub SetNavigator(ByVal value As ItemLookupClient)
        _musicLookupBroker = value
        If value Is Nothing Then Return
        value.AddItemHandler(AddressOf MarkItemOnUiThread)
        value.AddProgressHandler(AddressOf OnLookupProgress)
        value.AddCompletedHandler(AddressOf OnLookupCompleted)
    End Sub

    Friend Function GetProgressControl() As AudioPlayerHost
        Return _audioEngine
    End Function

    Friend Sub SetProgressControl(ByVal value As AudioPlayerHost)
        _audioEngine = value
    End Sub

    Friend Function GetScanner() As ResultsDialog
        Return _mp3GainAdjuster
    End Function

    Friend Sub SetScanner(ByVal value As ResultsDialog)
        _mp3GainAdjuster = value
    End Sub

    Friend Function GetFileExplorer() As FileExplorer
        Return _fileExplorerForm
    End Function

    Friend Sub SetFileExplorer(ByVal value As FileExplorer)
        _fileExplorerForm = value
    End Sub

    Friend Function GetLyricsWindow() As frmLyrics
        Return _lyricsForm
    End Function

    Friend Sub SetLyricsWindow(ByVal value As frmLyrics)
        _lyricsForm = value
    End Sub

    Friend Function GetArtworkWindow() As frmArtworkViewer
        Return _artworkViewerForm
    End Function

    Friend Sub SetArtworkWindow(ByVal value As frmArtworkViewer)
        _artworkViewerForm = value
    End Sub

    Friend Function GetMultiEditWindow() As frmEditTagMulti
        Return _editTagMultiForm
    End Function

    Friend Sub SetMultiEditWindow(ByVal value As frmEditTagMulti)
        _editTagMultiForm = value
        AddHandler value.CommitChangesToListViewItem, AddressOf ApplyEditedTags
    End Sub

    Friend Function GetAudioLibrary02() As dsAudioLibrary
        Return _audioLibraryDataSet
    End Function

    Friend Sub SetAudioLibrary02(ByVal value As dsAudioLibrary)
        _audioLibraryDataSet = value
    End Sub

    Friend Function GetBindingSource02() As System.Windows.Forms.BindingSource
        Return _audioLibraryBindingSource
    End Function

    Friend Function GetCommandSet() As EqualizerPanel
        Return _audioEqualizerControl
    End Function

    Friend Function GetTagCommandSet() As EqualizerPanel
        Return _playlistEqualizerControl
    End Function

    Friend Function GetTagSourcePrimary() As PlaybackControl2
        Return _playerControls
    End Function

    Friend Function GetTagSourceSecondary() As PlaybackControl2
        Return _playlistControls
    End Function

    Friend Function GetTagWriter() As ProgressBarXp
        Return _playerProgressBar1
    End Function

    Friend Function GetTagReader() As ProgressBarXp
        Return _playerProgressBar2
    End Function

    Friend Function GetWriterBackup() As ProgressBarXp
        Return _playlistProgressBar1
    End Function

    Friend Function GetReaderBackup() As ProgressBarXp
        Return _playlistProgressBar2
    End Function

    Friend Function GetStatusLabel2() As System.Windows.Forms.ToolStripStatusLabel
        Return _mainStatusLabel
    End Function

    Friend Function GetProgressBar() As System.Windows.Forms.ToolStripProgressBar
        Return _mainProgressBar
    End Function

    Friend Function GetExtraItem() As GradientProgressBar
        Return _autoLookupProgressBar
    End Function

    Friend Function GetFolderBrowser() As System.Windows.Forms.FolderBrowserDialog
        Return _folderBrowserDialog
    End Function

    Friend Function GetFileOpenDialog() As System.Windows.Forms.OpenFileDialog
        Return _openFileDialog
    End Function

    Friend Function GetSourceFileDialog() As System.Windows.Forms.OpenFileDialog
        Return _openFileDialog
    End Function

    Friend Function GetTagFileDialog() As System.Windows.Forms.OpenFileDialog
        Return _artworkOpenFileDialog
    End Function

    Friend Function GetFontChooser() As System.Windows.Forms.FontDialog
        Return _fontPickerDialog
    End Function

    Friend Function GetMainTabControl() As System.Windows.Forms.TabControl
        Return _mainTabControl
    End Function

    Friend Function GetFirstTabPage() As System.Windows.Forms.TabPage
        Return _taggingTabPage
    End Function

    Friend Function GetSecondTabPage() As System.Windows.Forms.TabPage
        Return _audioLibraryTabPage
    End Function

    Friend Function GetThirdTabPage() As System.Windows.Forms.TabPage
        Return _autoLookupTabPage
    End Function

    Friend Function GetFourthTabPage() As System.Windows.Forms.TabPage
        Return _playlistPanelTabPage
    End Function

    Friend Function GetMainTab() As System.Windows.Forms.TabPage
        Return _playlistTabPage
    End Function

    Friend Function GetContentPanel2() As System.Windows.Forms.Panel
        Return _taggingFileDetailsPanel
    End Function

    Friend Function GetLabelThree() As System.Windows.Forms.Label
        Return _artistTagLabel
    End Function

    Friend Function GetLabelTwo() As System.Windows.Forms.Label
        Return _albumTagLabel
    End Function

    Friend Function GetLabelOne() As System.Windows.Forms.Label
        Return _titleTagLabel
    End Function

    Friend Function GetDurationLabel2() As System.Windows.Forms.Label
        Return _timeTagLabel
    End Function

    Friend Function GetBitrateLabel() As System.Windows.Forms.Label
        Return _v1GenreTagLabel
    End Function

    Friend Function GetCommentLabel() As System.Windows.Forms.Label
        Return _v2GenreTagLabel
    End Function

    Friend Function GetLabel26() As Label
        Return _bitRateValueLabel
    End Function

    Friend Function GetLabel28() As Label
        Return _frequencyValueLabel
    End Function

    Friend Function GetTitleLabel() As System.Windows.Forms.Label
        Return _playFileTimePosLabel
    End Function

    Friend Function GetFilePathLabel() As System.Windows.Forms.Label
        Return _fileNameLabel
    End Function

    Friend Function GetLabel01() As System.Windows.Forms.Label
        Return _playFileTimeLabel
    End Function

    Friend Function GetPositionTrackBar() As System.Windows.Forms.TrackBar
        Return _trackPositionTrackBar
    End Function

    Friend Function GetTrackPositionBar() As System.Windows.Forms.TrackBar
        Return _trackPositionTrackBar
    End Function

    Friend Function GetVolumeSlider() As System.Windows.Forms.TrackBar
        Return _audioPlaybackVolumeTrackBar
    End Function

    Friend Function GetVolumeFader() As System.Windows.Forms.TrackBar
        Return _audioPlaybackVolumeTrackBar
    End Function

    Friend Function GetPositionSlider() As System.Windows.Forms.TrackBar
        Return _playlistTrackPositionTrackBar
    End Function

    Friend Function GetTimeLabel() As System.Windows.Forms.Label
        Return _playlistTimePosLabel
    End Function

    Friend Function GetElapsedLabel() As System.Windows.Forms.Label
        Return _playlistTimeTagLabel
    End Function

    Friend Function GetProgressTrackBar() As System.Windows.Forms.TrackBar
        Return _playlistVolumeTrackBar
    End Function

    Friend Function GetSongLabel() As System.Windows.Forms.Label
        Return _playlistArtistTitleTagLabel
    End Function

    Friend Function GetDurationLabel() As System.Windows.Forms.Label
        Return _playlistAlbumGenreTagLabel
    End Function

    Friend Function GetPathLabel() As System.Windows.Forms.Label
        Return _playlistFileNameLabel
    End Function

    Friend Function GetCoverPicture() As System.Windows.Forms.PictureBox
        Return _playlistPictureBox
    End Function

    Friend Function GetFocusButton() As System.Windows.Forms.Button
        Return _playlistShuffleButton
    End Function

    Friend Function GetLogoPictureBox() As System.Windows.Forms.PictureBox
        Return _taggingArtworkPictureBox
    End Function

    Friend Function GetFirstPictureBox() As System.Windows.Forms.PictureBox
        Return _autoLookupArtworkPictureBox
    End Function

    Friend Function GetFirstButton() As System.Windows.Forms.Button
        Return _beginLookupButton
    End Function

    Friend Function GetSecondButton() As System.Windows.Forms.Button
        Return _applyChangesButton
    End Function

    Friend Function GetThirdButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _autoLookupRemoveButton
    End Function

    Friend Function GetUncheckAllButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _autoLookupClearListButton
    End Function

    Friend Function GetThirdLabel() As System.Windows.Forms.Label
        Return _autoLookupCurrentProgressLabel
    End Function

    Friend Function GetOptionsGroup() As System.Windows.Forms.GroupBox
        Return _autoLookupOptionsGroupBox
    End Function

    Friend Function GetLeftPanel() As System.Windows.Forms.Panel
        Return _autoLookupArtworkPanel
    End Function

    Friend Function GetMainButton() As System.Windows.Forms.Button
        Return _audioPanelTagEditApplyButton
    End Function

    Friend Function GetTextInput() As System.Windows.Forms.TextBox
        Return _audioPanelTagEditTextBox
    End Function

    Friend Function GetFirstCheckBox() As System.Windows.Forms.CheckBox
        Return _autoSaveCheckBox
    End Function

    Friend Function GetSecondCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceComposersCheckBox
    End Function

    Friend Function GetThirdCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceLyricsCheckBox
    End Function

    Friend Function GetFourthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceArtworkCheckBox
    End Function

    Friend Function GetFifthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceGenreCheckBox
    End Function

    Friend Function GetSixthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceTrackTitleCheckBox
    End Function

    Friend Function GetSeventhCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceTrackNumCheckBox
    End Function

    Friend Function GetEighthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceYearCheckBox
    End Function

    Friend Function GetNinthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceAlbumCheckBox
    End Function

    Friend Function GetTenthCheckBox() As System.Windows.Forms.CheckBox
        Return _replaceArtistCheckBox
    End Function

    Friend Function GetFirstRadioButton() As System.Windows.Forms.RadioButton
        Return _autoLookupDeepScanRadioButton
    End Function

    Friend Function GetSecondRadioButton() As System.Windows.Forms.RadioButton
        Return _autoLookupBestGuessRadioButton
    End Function

    Friend Function GetThirdRadioButton() As System.Windows.Forms.RadioButton
        Return _autoLookupArtworkAverageRadioButton
    End Function

    Friend Function GetFourthRadioButton() As System.Windows.Forms.RadioButton
        Return _autoLookupArtworkHqRadioButton
    End Function

    Friend Function GetMp3Grid() As System.Windows.Forms.DataGridView
        Return _audioLibraryDataGridView
    End Function

    Friend Function GetSearchResultsGrid() As System.Windows.Forms.DataGridView
        Return _audioLibraryDataGridView
    End Function

    Friend Function GetFileGrid() As System.Windows.Forms.DataGridView
        Return _audioLibraryDataGridView
    End Function

    Friend Function GetPathTextBox() As System.Windows.Forms.Label
        Return _libraryCurrentFileNameLabel
    End Function

    Friend Function GetFilterInputBox() As System.Windows.Forms.TextBox
        Return _audioLibraryFindTextBox
    End Function

    Friend Function GetFilterOption1() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByFullFileNameRadioButton
    End Function

    Friend Function GetFilterOption2() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByArtistRadioButton
    End Function

    Friend Function GetFilterOption3() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByAlbumRadioButton
    End Function

    Friend Function GetFilterOption4() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByTitleRadioButton
    End Function

    Friend Function GetFilterOption5() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByGenreRadioButton
    End Function

    Friend Function GetFilterOption6() As System.Windows.Forms.RadioButton
        Return _audioLibraryFilterByV2GenreRadioButton
    End Function

    Friend Function GetDropDownButton02() As System.Windows.Forms.ToolStripDropDownButton
        Return _audioLibraryOpenButton
    End Function

    Friend Function GetDropDownButton03() As System.Windows.Forms.ToolStripDropDownButton
        Return _audioLibraryRefreshButton
    End Function

    Friend Function GetFirstToolTip() As System.Windows.Forms.ToolTip
        Return _mainFormToolTip
    End Function

    Friend Function GetRulesAddItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAddFolderMenuItem
    End Function

    Friend Function GetClickItem01() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileComputerExplorerMenuItem
    End Function

    Friend Function GetClickItem02() As System.Windows.Forms.ToolStripMenuItem
        Return _exitMenuItem
    End Function

    Friend Function GetClickItem03() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileSaveSelectedFilesMenuItem
    End Function

    Friend Function GetClickItem04() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileSaveAllFilesMenuItem
    End Function

    Friend Function GetClickItem05() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAddFilesMenuItem
    End Function

    Friend Function GetClickItem06() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileClearListMenuItem
    End Function

    Friend Function GetClickItem07() As System.Windows.Forms.ToolStripMenuItem
        Return _mainEditSelectAllMenuItem
    End Function

    Friend Function GetMultiPanelButton() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAutoLookupSaveChangesMenuItem
    End Function

    Friend Function GetTemplateSeparator() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAutoLookupRemoveFromListMenuItem
    End Function

    Friend Function GetSingleTemplateItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAutoLookupAddFilesMenuItem
    End Function

    Friend Function GetAutoTemplateItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainFileAutoLookupAddFolderMenuItem
    End Function

    Friend Function GetRulesSeparatorItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainEditAutoLookupSelectAllMenuItem
    End Function

    Friend Function GetHelpMenuItem() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingComputerExplorerButton
    End Function

    Friend Function GetActionMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainEditUndoMenuItem
    End Function

    Friend Function GetMenuItemThirteen() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsHideViewColumnsMenuItem
    End Function

    Friend Function GetClickItem08() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsAutoClearListMenuItem
    End Function

    Friend Function GetMenuItemFifteen() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsNoTagsOnlyMenuItem
    End Function

    Friend Function GetMenuItemSeventeen() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsShowRowHeadersMenuItem
    End Function

    Friend Function GetClickItem09() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsSetDisplayFontsMenuItem
    End Function

    Friend Function GetClickItem11() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsShowToolTipsMenuItem
    End Function

    Friend Function GetMenuItem394() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsAdvancedMenuItem
    End Function

    Friend Function GetMenuItem164() As System.Windows.Forms.ToolStripMenuItem
        Return _mainOptionsSetMaxUndoLevelsMenuItem
    End Function

    Friend Function GetClickItem14() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewRefreshMenuItem
    End Function

    Friend Function GetClickItem15() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewLyricsMenuItem
    End Function

    Friend Function GetClickItem16() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewArtworkMenuItem
    End Function

    Friend Function GetClickItem17() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewShowMainPanelMenuItem
    End Function

    Friend Function GetClickItem21() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewShowAudioPanelMenuItem
    End Function

    Friend Function GetClickItem23() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewAdvancedViewMenuItem
    End Function

    Friend Function GetClickItem24() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewShowFindAndFolderMenuItem
    End Function

    Friend Function GetClickItem27() As System.Windows.Forms.ToolStripMenuItem
        Return _mainViewComputerExplorerMenuItem
    End Function

    Friend Function GetClickItem28() As System.Windows.Forms.ToolStripMenuItem
        Return _mainSortDefaultOrderMenuItem
    End Function

    Friend Function GetClickItem29() As System.Windows.Forms.ToolStripMenuItem
        Return _mainHelpVideoTopicsMenuItem
    End Function

    Friend Function GetClickItem30() As System.Windows.Forms.ToolStripMenuItem
        Return _mainHelpAboutMenuItem
    End Function

    Friend Function GetClickItem32() As System.Windows.Forms.ToolStripMenuItem
        Return _mainHelpCheckForUpdatesMenuItem
    End Function

    Friend Function GetClickItem33() As System.Windows.Forms.ToolStripMenuItem
        Return _mainHelpRegisterProductMenuItem
    End Function

    Friend Function GetSixteenthMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainDevMenuItem
    End Function

    Friend Function GetRemoveMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainDebugMenuItem
    End Function

    Friend Function GetProxyMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return _mainDevInspectResourceStringsMenuItem
    End Function

    Friend Function GetOpenDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingLoadFilesButton
    End Function

    Friend Function GetSaveDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingSaveChangesButton
    End Function

    Friend Function GetExportDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingClearListButton
    End Function

    Friend Function GetImportDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingComputerExplorerButton
    End Function

    Friend Function GetToolButton25() As ToolStripButton
        Return _taggingRefreshButton
    End Function

    Friend Function GetToolsDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingSelectAllButton
    End Function

    Friend Function GetRenameDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingRenameFilesButton
    End Function

    Friend Function GetScanDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingInternetButton
    End Function

    Friend Function GetReloadDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingNumberingButton
    End Function

    Friend Function GetSortDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingProperCaseButton
    End Function

    Friend Function GetFilterDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingTrimButton
    End Function

    Friend Function GetExtraDropDownButton1() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingEditTagsButton
    End Function

    Friend Function GetCopyDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingCopyButton
    End Function

    Friend Function GetPasteDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingPasteButton
    End Function

    Friend Function GetMoveDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingMoveFilesButton
    End Function

    Friend Function GetDeleteDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingDeleteFilesButton
    End Function

    Friend Function GetUndoDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingCloneButton
    End Function

    Friend Function GetRedoDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingCopyFilesButton
    End Function

    Friend Function GetSelectDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingReplaceButton
    End Function

    Friend Function GetExtraDropDownButton2() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingArtworkButton
    End Function

    Friend Function GetRefreshDropDownButton() As System.Windows.Forms.ToolStripDropDownButton
        Return _taggingLyricsButton
    End Function

    Friend Function GetStatusLabel() As System.Windows.Forms.Label
        Return _playlistVolumePercentLabel
    End Function

    Friend Function GetVolumeTrackBar() As System.Windows.Forms.TrackBar
        Return _audioPlaybackVolumeTrackBar
    End Function

    Friend Function GetFolderView() As FileExplorer
        Return _fileExplorerForm
    End Function

    ''' <summary>
    ''' The equalizer panels and player buttons raise their events only through their Add* methods,
    ''' so the form's handlers are attached once the controls exist.
    ''' </summary>
    Private Sub WireAudioPanels(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _audioEqualizerControl.AddBand1Changed(AddressOf OnTrackBar1Scroll)
        _audioEqualizerControl.AddBand2Changed(AddressOf OnTrackBar2Scroll)
        _audioEqualizerControl.AddBand3Changed(AddressOf OnTrackBar3Scroll)
        _audioEqualizerControl.AddBand4Changed(AddressOf OnTrackBar4Scroll)
        _audioEqualizerControl.AddBand5Changed(AddressOf OnTrackBar5Scroll)
        _audioEqualizerControl.AddBand6Changed(AddressOf OnTrackBar6Scroll)
        _audioEqualizerControl.AddBand7Changed(AddressOf OnTrackBar7Scroll)
        _audioEqualizerControl.AddBand8Changed(AddressOf OnTrackBar8Scroll)
        _audioEqualizerControl.AddBand9Changed(AddressOf OnTrackBar9Scroll)
        _audioEqualizerControl.AddBand10Changed(AddressOf OnTrackBar10Scroll)
        _audioEqualizerControl.AddMasterGainChanged(AddressOf OnTrackBar11Scroll)
        _audioEqualizerControl.AddEqEnabledChanged(AddressOf OnCheckBoxChanged)

        _playlistEqualizerControl.AddBand1Changed(AddressOf OnSliderOneChanged)
        _playlistEqualizerControl.AddBand2Changed(AddressOf OnSliderTwoChanged)
        _playlistEqualizerControl.AddBand3Changed(AddressOf OnSliderThreeChanged)
        _playlistEqualizerControl.AddBand4Changed(AddressOf OnSliderFourChanged)
        _playlistEqualizerControl.AddBand5Changed(AddressOf OnSliderFiveChanged)
        _playlistEqualizerControl.AddBand6Changed(AddressOf OnSliderSixChanged)
        _playlistEqualizerControl.AddBand7Changed(AddressOf OnSliderSevenChanged)
        _playlistEqualizerControl.AddBand8Changed(AddressOf OnSliderEightChanged)
        _playlistEqualizerControl.AddBand9Changed(AddressOf OnSliderNineChanged)
        _playlistEqualizerControl.AddBand10Changed(AddressOf OnSliderTenChanged)
        _playlistEqualizerControl.AddMasterGainChanged(AddressOf OnSliderElevenChanged)
        _playlistEqualizerControl.AddEqEnabledChanged(AddressOf OnCheckBoxStateChanged)
        _playlistEqualizerControl.AddSavePlaylistClicked(AddressOf ReloadTagList)

        ' The tagging tab's handlers take Object (frmMainForm.16), the playlist tab's take Button
        ' (frmMainForm.22); the lambdas pick the Object overloads.
        _playerControls.AddPlayClicked(Sub(b As Button) TogglePlayback(CObj(b)))
        _playerControls.AddStopClicked(Sub(b As Button) StopPlayback(CObj(b)))
        _playerControls.AddNextClicked(Sub(b As Button) SelectNextItem(CObj(b)))
        _playerControls.AddPreviousClicked(Sub(b As Button) SelectPreviousItem(CObj(b)))

        _playlistControls.AddPlayClicked(AddressOf TogglePlayback)
        _playlistControls.AddStopClicked(AddressOf ClearSelection)
        _playlistControls.AddNextClicked(AddressOf SelectNextItem)
        _playlistControls.AddPreviousClicked(AddressOf SelectPreviousItem)
    End Sub

    ' MainFormSettings rewrites these captions with the separator setting; the main window shows
    ' no such boxes, so they are plain objects that only hold the captions.
    Friend GroupBoxEditTagArtist As New GroupBox() With {.Text = "Artist - Title"}
    Friend GroupBoxAlbumArtist As New GroupBox() With {.Text = "Album artist - Album"}
    Friend GroupBoxEditTagAlbum As New GroupBox() With {.Text = "Album - Year"}
    Friend GroupBoxNewArtistBandTag As New GroupBox()
    Friend GroupBoxReplaceArtistTag As New GroupBox() With {.Text = "Replace artist - Title"}
    Friend GroupBoxTrackName As New GroupBox() With {.Text = "Track - Name"}

End Class
