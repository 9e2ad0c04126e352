<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components. Disposing an IContainer disposes every component
    ''' that was added to it, so any component added here is released with the form.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field below can be the target of a Handles clause. Assigning a new instance
    ''' moves those handlers to the new object, and assigning Nothing detaches them. Replacing one
    ''' of these controls at run time therefore rewires its events without AddHandler.
    ''' </summary>
    Friend WithEvents _mainMenuStrip As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Clicking a top-level item opens its DropDownItems. The entries under it, such as
    ''' _exitMenuItem and the _mainFile… items, are separate ToolStripMenuItem fields tied to it
    ''' only through that collection. A ToolStripItem has a single owner, so adding one of them to
    ''' another menu's collection takes it out of this one; it is not shown in both places.
    ''' </summary>
    Friend WithEvents _mainFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Calling Close from a menu handler raises FormClosing, just as the window's close box does,
    ''' and setting e.Cancel there keeps the form open. A check placed in FormClosing therefore
    ''' covers both routes. Application.Exit also raises FormClosing for each open form, and a
    ''' cancel there stops the exit.
    ''' </summary>
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Items lay out in Items order, and a ToolStripStatusLabel with Spring set takes whatever
    ''' width the other items leave. The strip and its items belong to the UI thread. A status or
    ''' progress update coming from another thread has to pass through Invoke or BeginInvoke before
    ''' it sets Text or Value.
    ''' </summary>
    Friend WithEvents _statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents _mainStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' SelectedIndex follows the order of TabPages, not the order these fields are declared in, and
    ''' it is -1 only while no page exists. Setting Visible or calling Hide on a TabPage does not
    ''' remove its tab header. A page is hidden by removing it from TabPages and shown again by
    ''' inserting it back at the index it had.
    ''' </summary>
    Friend WithEvents _mainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _taggingTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Controls on a page the user has not opened yet may still have no window handle, because tab
    ''' page contents are created when first shown. Invoke and BeginInvoke on such a control fail
    ''' until IsHandleCreated is True. Calling them through the form, whose handle exists once it is
    ''' shown, avoids that.
    ''' </summary>
    Friend WithEvents _playlistTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _audioLibraryTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TabControl.Selecting is raised before a switch to another page and can cancel it through
    ''' e.Cancel. SelectedIndexChanged follows only after the switch has happened, so a check that
    ''' must keep the user on the current page belongs in Selecting.
    ''' </summary>
    Friend WithEvents _autoLookupTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _taggingFileDetailsPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ToolStrip draws its items in Items order, separators included. Each _taggingSeparatorN
    ''' takes an index slot and shifts the position of every item after it. When the strip is
    ''' narrower than its items, the ones whose Overflow setting allows it move to the overflow
    ''' drop-down, and the rest are not shown at all.
    ''' </summary>
    Friend WithEvents _taggingToolStrip As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Three separate ReorderableListView instances are used, one each for tagging, playlist and
    ''' lookup. Items cannot move between them without cloning.
    ''' </summary>
    Friend WithEvents _fileTaggingListView As ReorderableListView
    ''' <summary>
    ''' A ToolStripDropDownButton raises its own Click when pressed, and it also opens its drop-down
    ''' when DropDownItems is not empty. A handler on the button therefore runs before the user
    ''' picks a sub-item. The chosen sub-item then raises its own Click afterwards as a separate
    ''' event.
    ''' </summary>
    Friend WithEvents _taggingLoadFilesButton As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' This item and _mainFileAddFolderMenuItem are distinct objects, because a ToolStripItem can
    ''' sit in only one collection. Text, Enabled or Checked set on one is not seen on the other, so
    ''' keeping the two in step means setting both. One handler can still serve both by naming each
    ''' in its Handles clause.
    ''' </summary>
    Friend WithEvents _taggingLoadAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingComputerExplorerButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingSelectAllButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingSaveChangesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingClearListButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _taggingTrimButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingEditTagsButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingEditArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingReplaceButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingProperCaseButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingProperCaseArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingNumberingButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingReNumberTracksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _taggingCopyButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingPasteButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingCloneButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _taggingRenameFilesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingMoveFilesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingCopyFilesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingDeleteFilesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _taggingInternetButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingArtworkButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _taggingLyricsButton As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Assigning Image does not dispose the Image it replaces. An Image made with Image.FromFile
    ''' keeps its source file locked until that Image is disposed, so a file shown here cannot be
    ''' renamed, moved or deleted while its Image is alive. Disposing the old Image after it has
    ''' been replaced releases the file.
    ''' </summary>
    Friend WithEvents _taggingArtworkPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' With AutoSize on, a Label widens to fit its Text on one line and can run past neighbouring
    ''' controls. With AutoSize off, longer text is clipped at the label's width, and AutoEllipsis
    ''' marks the cut with an ellipsis.
    ''' </summary>
    Friend WithEvents _albumLabel As System.Windows.Forms.Label
    Friend WithEvents _artistLabel As System.Windows.Forms.Label
    Friend WithEvents _timeLabel As System.Windows.Forms.Label
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _v1GenreLabel As System.Windows.Forms.Label
    Friend WithEvents _v2GenreLabel As System.Windows.Forms.Label
    Friend WithEvents _v2GenreTagLabel As System.Windows.Forms.Label
    Friend WithEvents _v1GenreTagLabel As System.Windows.Forms.Label
    Friend WithEvents _timeTagLabel As System.Windows.Forms.Label
    Friend WithEvents _titleTagLabel As System.Windows.Forms.Label
    Friend WithEvents _albumTagLabel As System.Windows.Forms.Label
    Friend WithEvents _artistTagLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' In a ListView, a subitem index matches the column's position in Columns, and subitem 0 is
    ''' the item text. Inserting, removing or reordering a column here shifts every subitem index
    ''' that code reads by position.
    ''' </summary>
    Friend WithEvents _taggingFileNameColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' When the user drags headers to new places, only DisplayIndex changes. Index, and the subitem
    ''' position that holds this column's value, stay fixed, so values are found through Index and
    ''' not through the order seen on screen. For example, a header added second and then dragged to
    ''' first place still has Index 1.
    ''' </summary>
    Friend WithEvents _taggingArtistColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingAlbumColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingTitleColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Width accepts -1 to size the column to its longest entry and -2 to size it to the header
    ''' text; for the last column, -2 fills the remaining width. Reading Width afterwards returns
    ''' the resulting pixel count, not the special value.
    ''' </summary>
    Friend WithEvents _taggingTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingV1GenreColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ListViewItem can carry fewer SubItems than the list has columns. Reading SubItems(i) with
    ''' i past SubItems.Count - 1 throws ArgumentOutOfRangeException. With eight columns, an item
    ''' built with six subitems fails for indexes 6 and 7, even though those cells show as blank.
    ''' </summary>
    Friend WithEvents _taggingV2GenreColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The dialog instances are reused, so SelectedPath and FileName keep their last values between
    ''' ShowDialog calls.
    ''' </summary>
    Friend WithEvents _folderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' ProgressBar.Value must stay within Minimum..Maximum. A value outside that range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents _mainProgressBar As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' Declaration order here says nothing about where a column sits. This header was declared
    ''' after several others but may be anywhere in Columns. Its Index, not its place among these
    ''' fields, decides which subitem holds its value.
    ''' </summary>
    Friend WithEvents _taggingGroupingColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingLoadAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' FileName and Filter carry over from one ShowDialog call to the next on this instance.
    ''' </summary>
    Friend WithEvents _openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _taggingEditAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting the list's Sorting property orders items by their Text, the subitem-0 value,
    ''' compared as strings. Sorting on this column needs a ListViewItemSorter. A sorter that
    ''' compares text gives 1, 10, 11, 2, while one that parses to numbers first gives 1, 2, 10, 11.
    ''' Integer.Parse throws on empty or non-numeric text, so such values need a rule of their own.
    ''' </summary>
    Friend WithEvents _taggingTrackNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingSeriesIdColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingStatusColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A column kept at Width 0 stays in Columns and keeps its subitem index, so a value can travel
    ''' with each item without being shown. The user can still drag a zero-width column open by its
    ''' header edge unless the list's ColumnWidthChanging event is cancelled for it.
    ''' </summary>
    Friend WithEvents _taggingFullFileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingIsRowHeaderColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _mainEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Enabled on a menu item is a plain property that nothing refreshes on its own, so whatever
    ''' changes the undo history has to set it. While the item is disabled, its ShortcutKeys do not
    ''' invoke it either.
    ''' </summary>
    Friend WithEvents _mainEditUndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' If CheckOnClick is set, Checked has already been toggled when Click runs; if not, the Click
    ''' handler has to flip Checked itself. The menu does not store Checked anywhere. An option that
    ''' must last across runs has to be saved and read back by code.
    ''' </summary>
    Friend WithEvents _mainOptionsNoTagsOnlyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingYearColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingDiscNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingComposersColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingHasArtworkColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingHasLyricsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingBitRateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingFrequencyColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingFileDateColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Sizes held as subitem text sort as text unless a sorter converts them. With a text comparer,
    ''' "900 KB" comes after "12 MB" because '9' is greater than '1', so a size sorter has to
    ''' compare byte counts instead.
    ''' </summary>
    Friend WithEvents _taggingFileSizeColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Enter in a TextBox clicks a Button only when that Button is assigned to the form's
    ''' AcceptButton property. Otherwise, Enter in _audioPanelTagEditTextBox does not reach this
    ''' button's Click.
    ''' </summary>
    Friend WithEvents _audioPanelTagEditApplyButton As System.Windows.Forms.Button
    ''' <summary>
    ''' With Multiline off, Enter in this box does not add a line; it arrives only as KeyDown and
    ''' KeyPress. MaxLength limits what the user can type or paste, but it does not limit Text
    ''' assigned from code.
    ''' </summary>
    Friend WithEvents _audioPanelTagEditTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _taggingMultiEditCommonTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingBpmColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingId3TagVersionColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingAudioChannelsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _mainOptionsShowRowHeadersMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TrackBar.Value must lie within Minimum..Maximum, or setting it throws
    ''' ArgumentOutOfRangeException. This applies to every TrackBar on the form, and positions
    ''' derived from track length have to be clamped first.
    ''' </summary>
    Friend WithEvents _trackPositionTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents _playFileTimePosLabel As System.Windows.Forms.Label
    Friend WithEvents _playerProgressBar2 As ProgressBarXp
    Friend WithEvents _playerProgressBar1 As ProgressBarXp
    ''' <summary>
    ''' Same range rule as the position TrackBar. A volume computed outside Minimum..Maximum throws
    ''' when it is assigned.
    ''' </summary>
    Friend WithEvents _audioPlaybackVolumeTrackBar As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' The tagging tab equalizer. The playlist tab has its own EqualizerPanel, and settings on one
    ''' do not appear on the other.
    ''' </summary>
    Friend WithEvents _audioEqualizerControl As EqualizerPanel
    ''' <summary>
    ''' While UseMnemonic is True, the default, Label text treats '&amp;' as a mnemonic marker. A
    ''' file name such as "A&amp;B.mp3" then displays as "AB.mp3" with the B underlined, unless the
    ''' '&amp;' is doubled or UseMnemonic is turned off. The same holds for _playlistFileNameLabel
    ''' and _libraryCurrentFileNameLabel.
    ''' </summary>
    Friend WithEvents _fileNameLabel As System.Windows.Forms.Label
    Friend WithEvents _playlistPanelTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _playlistToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _playlistLoadButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _playlistLoadFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playlistLoadFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playlistSaveButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _playlistClearButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _playlistRemoveTracksButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _playlistLyricsButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioPlaylistListView As ReorderableListView
    Friend WithEvents _playerSeriesIdColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerFullFileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerFileNameColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These _player… headers are separate objects from the _tagging… ones, because a ColumnHeader
    ''' belongs to one list. The artist value can therefore sit at a different subitem index in the
    ''' playlist than in the tagging list. Code that copies values between the two lists needs each
    ''' list's own index.
    ''' </summary>
    Friend WithEvents _playerArtistColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerAlbumColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerTrackNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerTrackTitleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playerTrackTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _audioPlaylistPanel As System.Windows.Forms.Panel
    Friend WithEvents _playlistFileNameLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Independent of _audioEqualizerControl.
    ''' </summary>
    Friend WithEvents _playlistEqualizerControl As EqualizerPanel
    ''' <summary>
    ''' Arrow keys move the thumb by SmallChange, while PageUp, PageDown or a click on the track
    ''' move it by LargeChange. Each of these raises Scroll and ValueChanged, and Value stays
    ''' clamped to Minimum..Maximum.
    ''' </summary>
    Friend WithEvents _playlistVolumeTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents _playlistProgressBar1 As ProgressBarXp
    Friend WithEvents _playlistProgressBar2 As ProgressBarXp
    Friend WithEvents _playlistTimePosLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Scroll is raised only by user action, while ValueChanged is raised by any change, including
    ''' Value set from code. A ValueChanged handler that seeks playback therefore also runs each
    ''' time code moves the thumb to follow the track; a Scroll handler does not.
    ''' </summary>
    Friend WithEvents _playlistTrackPositionTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents _playlistTimeTagLabel As System.Windows.Forms.Label
    Friend WithEvents _playlistAlbumGenreTagLabel As System.Windows.Forms.Label
    Friend WithEvents _playlistArtistTitleTagLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' SizeMode decides how artwork of any size fits. Zoom keeps the aspect ratio inside the box,
    ''' StretchImage fills the box and distorts the image, and Normal draws from the top-left corner
    ''' and clips the rest.
    ''' </summary>
    Friend WithEvents _playlistPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _playerHasLyricsColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ContextMenuStrip shows for any control whose ContextMenuStrip points to it. SourceControl
    ''' tells which control opened it.
    ''' </summary>
    Friend WithEvents _taggingListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _taggingAddToPlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Opening is raised before the strip appears, and setting e.Cancel there stops it from
    ''' showing, for example when nothing is selected. Enabled values set during Opening reflect the
    ''' selection at that moment. They are not updated if the selection changes while the menu is
    ''' open.
    ''' </summary>
    Friend WithEvents _playlistContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Moving a ListViewItem means removing it and inserting it again, and between those steps its
    ''' Index reads -1. While the list has a Sorting order or a ListViewItemSorter, Insert ignores
    ''' the requested position and places the item by sort order. A move to top then has no visible
    ''' effect.
    ''' </summary>
    Friend WithEvents _playlistMoveToTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playlistMoveToBottomMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The playlist toolbar's _playlistRemoveTracksButton and this context item are separate
    ''' objects. Enabled set on one is not reflected on the other.
    ''' </summary>
    Friend WithEvents _playlistRemoveTracksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playerCustomEqSettingsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _playlistSaveEqSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCommentsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingPrefixTitleWithTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingAppendTrackNumberToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPrefixFileNameWithTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingProperCaseFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _playlistSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playlistSaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playlistLoadPlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separate from _openFileDialog. Its filter and last file name are kept apart from the tagging
    ''' dialog's.
    ''' </summary>
    Friend WithEvents _playlistOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _taggingEditLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditRemoveAllTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditRemoveArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditRemoveLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingSortSelectedByNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimSpecialCharactersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimTrackNumberFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Two PlaybackControl2 instances, one per tab. A single handler can serve both by listing both
    ''' in its Handles clause.
    ''' </summary>
    Friend WithEvents _playerControls As PlaybackControl2
    Friend WithEvents _playlistControls As PlaybackControl2
    Friend WithEvents _playlistVolumePercentLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Image object can be shown by more than one PictureBox. Disposing it while another
    ''' box still displays it makes that box fail on its next repaint. An Image can be disposed only
    ''' after every box showing it has been given a different one.
    ''' </summary>
    Friend WithEvents _playlistSecondPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Click is raised by the mouse, by Space while the button has focus, and by Enter if the
    ''' button is the form's AcceptButton. PerformClick raises it from code, but only when the
    ''' button can be selected, that is, when it is visible and enabled.
    ''' </summary>
    Friend WithEvents _playlistShuffleButton As System.Windows.Forms.Button
    Friend WithEvents _taggingTrimTrackNumberFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimTrackNumberFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimTrackNumberFromTitleAndFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A parent item with DropDownItems opens its submenu on hover, but clicking the parent still
    ''' raises its own Click. A handler attached to the parent runs in addition to the Click of
    ''' whichever child is picked afterwards, not instead of it.
    ''' </summary>
    Friend WithEvents _taggingTrimArtistFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimArtistFromAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimArtistFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimArtistFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimArtistFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimAlbumFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimAlbumFromArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimAlbumFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimAlbumFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingTrimAlbumFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Filter and Sort on a BindingSource shape only its own view. Filtering here leaves
    ''' _audioLibraryBindingSource and its grid unchanged.
    ''' </summary>
    Friend WithEvents _searchFilesBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A separate dsAudioLibrary instance from _audioLibraryDataSet. Rows, filters and changes in
    ''' one are not seen in the other unless they are copied across.
    ''' </summary>
    Friend WithEvents _searchFilesDataSet As dsAudioLibrary
    ''' <summary>
    ''' A right-click in a DataGridView opens this menu without making the row under the pointer
    ''' current or selected. If a command has to act on that row, the row must be found through
    ''' HitTest or CellMouseDown and made current first. Otherwise the command sees the previous
    ''' CurrentRow.
    ''' </summary>
    Friend WithEvents _musicLibraryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _musicLibraryAddToPlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A DataGridViewColumn can belong to only one DataGridView at a time. Adding a column that
    ''' another grid already holds throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents _searchFilesIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A header-click sort on a bound column sorts the underlying view by the DataColumn's type.
    ''' Dates therefore order by time and numbers by value when the table column is typed that way.
    ''' A table column typed String sorts as text, whatever it holds.
    ''' </summary>
    Friend WithEvents _dateAddedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _dateModifiedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _dateRemovedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _processingStatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _processingErrorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _fullFileNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _shortPathColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _fileNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _artistColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _albumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _trackNumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _titleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DefaultCellStyle.Format applies only to values that implement IFormattable. A duration
    ''' stored as a number of seconds shows as that number, for example 245, unless CellFormatting
    ''' converts it. 245 seconds is 4 minutes and 5 seconds, which would display as 4:05 only after
    ''' such a conversion.
    ''' </summary>
    Friend WithEvents _durationColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yearColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _genreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _v2GenreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _fileDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _hashValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _isAlbumArtworkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _v2BpmColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Independent of _searchFilesDataSet. Changes accepted or rejected here do not touch rows held
    ''' in that DataSet.
    ''' </summary>
    Friend WithEvents _audioLibraryDataSet As dsAudioLibrary
    ''' <summary>
    ''' Position and Current follow the row selected in whatever grid binds to this source. When the
    ''' list is empty, Current is Nothing and Position is -1.
    ''' </summary>
    Friend WithEvents _audioLibraryBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Cells(name) looks up a DataGridViewColumn by its Name, which can differ from its
    ''' DataPropertyName. Reading a cell by a table field name that is not also the column's Name
    ''' throws ArgumentException.
    ''' </summary>
    Friend WithEvents _audioLibraryIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _audioLibraryAddButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioLibraryAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _audioLibraryAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _audioLibraryOpenButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioLibraryRefreshButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioLibraryRemoveButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioLibrarySeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _audioLibraryPlaylistAddButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents _audioLibraryRemoveFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCloneFolderAndFileStructureMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileComputerExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileSaveSelectedFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileSaveAllFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileClearListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainEditSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsAutoClearListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsHideViewColumnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsSetDisplayFontsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsShowToolTipsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsAdvancedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewComputerExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewShowMainPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewAdvancedViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewShowFindAndFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainViewShowAudioPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainSortMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' After a sort, the list keeps no record of the order in which items were added, and setting
    ''' Sorting back to None does not reorder anything. Returning to the original order needs a
    ''' sorter that compares a stored sequence value for each item.
    ''' </summary>
    Friend WithEvents _mainSortDefaultOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpVideoTopicsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpRequestSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpCheckForUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpRegisterProductMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpRevisionHistoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpSendFeedbackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpOtherProductsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainHelpAboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainPurchaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMultiEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This item mirrors the toolbar's _taggingEditArtistMenuItem as a separate object, in the same
    ''' two-object arrangement as the load-folder items. The other _taggingList… items paired with
    ''' toolbar items work the same way, so each pair needs Enabled and Text set on both objects.
    ''' </summary>
    Friend WithEvents _taggingListEditArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditTitleTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _removeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRemoveAllTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRemoveArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRemoveLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListReplaceTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _normalizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListNormalizeAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _numberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListReNumberTracksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPrefixTitleWithTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPrefixFileNameWithTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListAppendTrackNumberToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListSortByTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _copyTrackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _pasteToMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _cloneMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneFolderAndFileStructureMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneFoldersToArtistAndAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneFolderToArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneFileNameToArtistAndTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneParentFolderToAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCloneInsertArtistIntoTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _renameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _moveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _copyFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListDeleteFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _internetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListInternetLookupAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListAddToMusicLookupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListBulkRenameFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameSingleFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameFilesFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameOpenExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMoveFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMoveFolderContainingFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMoveFilesToAlbumFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMoveToQuarantineFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFilesToArtistAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyOpenExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMenuItemA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMenuItemB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimArtistFromAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimArtistFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimArtistFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimArtistFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMenuItemC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimAlbumFromArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimAlbumFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimAlbumFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimAlbumFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListMenuItemD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimTrackNumFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimTrackNumFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimTrackNumFromTitleAndFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListTrimSpecialCharsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _mainOptionsSetMaxUndoLevelsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsClearUndoHistoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsButtonGlowEffectMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Setting the FontDialog's Font before ShowDialog preselects a face and size. After Cancel,
    ''' the dialog's Font still holds whatever it held before, so a value is taken from it only when
    ''' ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents _mainOptionsSetFontTaggingFileListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainOptionsSetFontComputerExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separate from the other open dialogs, so artwork picks do not change their last folder or
    ''' filter.
    ''' </summary>
    Friend WithEvents _artworkOpenFileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Clipboard calls need a single-threaded apartment thread. Clipboard.SetImage called from a
    ''' worker thread throws ThreadStateException, so copying artwork has to run on the UI thread.
    ''' </summary>
    Friend WithEvents _artworkCopyToClipboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Clipboard.GetImage returns Nothing when the clipboard holds no bitmap, for example after
    ''' text was copied. A paste has to handle Nothing before it uses the result.
    ''' </summary>
    Friend WithEvents _artworkPasteFromClipboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkLoadFromComputerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkSaveToFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shared by the artwork picture boxes that reference it. SourceControl identifies the box that
    ''' was clicked.
    ''' </summary>
    Friend WithEvents _artworkThumbnailContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _artworkThumbnailCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkThumbnailPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkThumbnailLoadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkThumbnailSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkThumbnailRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _artworkThumbnailViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _lookupWithMusicBrainzMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryAddToAutoLookupMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The same FontDialog serves each font setting. Its Font property still holds the previous
    ''' choice when it is shown again.
    ''' </summary>
    Friend WithEvents _fontPickerDialog As System.Windows.Forms.FontDialog
    Friend WithEvents _manuallyLookupAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingCopyGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListOpenInExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetBatchLookupArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _internetBatchLookupLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDevMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDevCreateResourceStringsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDevInspectResourceStringsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _autoLookupArtworkThumbnailContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _autoLookupArtworkThumbnailCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _autoLookupArtworkThumbnailPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _autoLookupListView As ReorderableListView
    Friend WithEvents _autoLookupFullFileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupStatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupFileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupArtistColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupAlbumColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupTrackNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupTrackTitleColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupYearColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupGenreColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupHasArtworkColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupHasLyricsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupComposersColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupTrackPuidColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupReleasePuidColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ListView cell shows one line, so multi-line text such as lyrics appears cut off or run
    ''' together. The subitem's Text still holds the full string, line breaks included, for code
    ''' that reads it.
    ''' </summary>
    Friend WithEvents _autoLookupLyricsContentColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _autoLookupGridPanel As GradientLabelPanel
    Friend WithEvents _autoLookupOptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _autoLookupArtworkPanel As System.Windows.Forms.Panel
    Friend WithEvents _taggingListRemoveTrackNumbersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRemoveFromListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _playFileTimeLabel As System.Windows.Forms.Label
    Friend WithEvents _taggingListRemoveGainPrefixMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryTestUpdatingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryMoveToFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryMoveToArtistFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryMoveToArtistAlbumFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryMultiEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryEditArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryEditGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryCopyFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryCopyArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryPasteToMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryPasteToArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryCopyAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryPasteToAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryCopyAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryEditAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryPasteAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingRenameFilesToArtistAlbumTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameFilesToArtistAlbumTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDebugTestCreditDeductionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListInsertTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListInsertTextIntoTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListInsertTextIntoFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditInsertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditInsertIntoTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditInsertIntoFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingRenameFilesToArtistTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingRenameFilesToAlbumTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _mainOptionsSetSeparationCharactersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _taggingListRenameFilesToArtistTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameFilesToAlbumTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditInsertArtistIntoTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListInsertArtistIntoTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A column added to a list after items already exist shows blank cells for those items until
    ''' each one is given a matching subitem. Reading that subitem before then throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents _taggingAlbumArtistColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _taggingCopyAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingPasteAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListCopyFromAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListPasteToAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingRenameFilesByNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListRenameFilesWithAutoNumberingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditAppendMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditAppendCustomTextToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListAppendTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListAppendCustomTextToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingAppendTrackNumberToFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' BackColor on a ListView colours every item that has no colour of its own. An item whose
    ''' BackColor was set explicitly keeps that colour when the list's colour changes.
    ''' </summary>
    Friend WithEvents _mainOptionsListBackgroundColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingEditAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _taggingListEditAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAutoLookupSaveChangesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAutoLookupRemoveFromListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAutoLookupAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainFileAutoLookupAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainEditAutoLookupSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _stripJunkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsStripJunkFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsStripJunkFromArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsStripJunkFromAlbumArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsStripJunkFromAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainCorrectionsStripJunkFromTrackTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDebugGetMachineProfileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainDebugTestTrialCheckerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _audioLibraryGridPanel As GradientLabelPanel
    Friend WithEvents _libraryCurrentFileNameLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck in the same parent uncheck one another. Switching from one to
    ''' another raises CheckedChanged twice: first on the button losing its check, then on the one
    ''' gaining it. A handler shared by all of them runs twice per switch unless it acts only when
    ''' the sender's Checked is True.
    ''' </summary>
    Friend WithEvents _audioLibraryFilterByV2GenreRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _audioLibraryFilterByGenreRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _audioLibraryFilterByTitleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _audioLibraryFilterByAlbumRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _audioLibraryFilterByArtistRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _audioLibraryFilterByFullFileNameRadioButton As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Clearing _audioLibraryFindTextBox.Text from code raises that box's TextChanged. Any work
    ''' tied to that event runs once more, this time with an empty string.
    ''' </summary>
    Friend WithEvents _audioLibraryClearFindButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox raises TextChanged on every keystroke, including when Text is set in code.
    ''' </summary>
    Friend WithEvents _audioLibraryFindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _audioLibraryLabel1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The columns declared next are this grid's own instances. A bound column shows data only
    ''' while its DataPropertyName matches a column in the bound table.
    ''' </summary>
    Friend WithEvents _audioLibraryDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' With AutoGenerateColumns True, the default, binding DataSource adds a column for each table
    ''' field that no existing column names in its DataPropertyName. A field left out of the
    ''' declared columns can therefore still appear in the grid as an extra column.
    ''' </summary>
    Friend WithEvents _audioLibraryIdGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryDateAddedGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A column hidden with Visible = False keeps its cells in every row. Its values can still be
    ''' read from a row even though the user cannot see them.
    ''' </summary>
    Friend WithEvents _audioLibraryProcessStatusGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryFullFileNameGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryArtistGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryAlbumGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryTrackNumberGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryTitleGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryDurationGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryYearGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryGenreGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryV2GenreGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryBpmGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryFileDateGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryHashValueGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _audioLibraryCustomEqGridColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _musicLibraryFilterByMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' BindingSource.Filter uses DataColumn expression syntax, in which a string literal sits in
    ''' single quotes and any quote inside it is doubled. An artist value Rock 'n' Roll has to be
    ''' written as 'Rock ''n'' Roll'. Left as is, the expression fails to parse and setting Filter
    ''' throws.
    ''' </summary>
    Friend WithEvents _musicLibraryFilterByArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _musicLibraryFilterByAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' In a LIKE expression, * and % are wildcards, and a character inside brackets is taken
    ''' literally. A folder path written into such a pattern needs each [ turned into [[] and each *
    ''' or % bracketed. Wildcards are accepted only at the start or end of the pattern; one in the
    ''' middle makes the expression throw.
    ''' </summary>
    Friend WithEvents _musicLibraryFilterByFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SelectedIndexChanged is raised when SelectedIndex changes from code as well as from the
    ''' user. With DropDownStyle DropDown the user can also type text that matches no entry, which
    ''' leaves SelectedIndex at -1 while Text is not empty. Items holds Object values, so each one
    ''' needs a cast or ToString.
    ''' </summary>
    Friend WithEvents _audioLibraryLocationsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _musicLibraryAddToTaggingMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These Font fields are replaced by plain assignment. Assigning a new Font does not dispose
    ''' the old one, and Font holds a GDI handle until it is disposed.
    ''' </summary>
    Friend ListViewFont As System.Drawing.Font
    ''' <summary>
    ''' A control whose Font is set to Nothing falls back to its parent's font. Assigning one of
    ''' these fields to a control before the field has been set leaves that control with the
    ''' inherited font and raises no error.
    ''' </summary>
    Friend BrowserFont As System.Drawing.Font
    Friend LyricsFont As System.Drawing.Font
    Friend AutoLookupFont As System.Drawing.Font
    ''' <summary>
    ''' This field is separate from the ActiveControl property the form inherits. The framework
    ''' updates that property as focus moves but does not touch this field. A control held here can
    ''' also be disposed later, and IsDisposed tells whether it is still usable.
    ''' </summary>
    Private _activeControl As System.Windows.Forms.Control
    ''' <summary>
    ''' Holding a ListViewItem keeps the object alive after it leaves its list. Once removed, its
    ''' ListView is Nothing and its Index is -1, so code that reads the index must allow for -1.
    ''' </summary>
    Private _lastFocusedItem As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' Separate from State. Setting one of the two busy indicators does not update the other.
    ''' </summary>
    Private _isBusy As Boolean
    ''' <summary>
    ''' Independent of _isBusy. Callers have to keep the two consistent themselves.
    ''' </summary>
    Friend State As BusyState
    ''' <summary>
    ''' Options and Settings are Friend, so any code in the assembly can replace either object. Code
    ''' that copied a reference before such a replacement keeps working with the old object and does
    ''' not see later changes.
    ''' </summary>
    Friend Options As TagOptions
    Friend Settings As AppSettings
    ''' <summary>
    ''' Boolean fields start False, so a freshly constructed form reports no pending changes until
    ''' this is set.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' An Integer field starts at 0, which is also the first valid list index. Nothing in this
    ''' declaration separates "no track yet" from "first track".
    ''' </summary>
    Private _lastTrackIndex As Integer
    ''' <summary>
    ''' The helper objects from here down are WithEvents, so their events reach Handles methods on
    ''' this form. Reassigning one detaches the handlers from the old instance, and that instance
    ''' stops reporting to the form.
    ''' </summary>
    Friend WithEvents _taggingListLoader As FileLoader
    Friend WithEvents _autoLookupFileLoader As FileScanner2
    Friend WithEvents _audioLibraryLoader As FileScanner
    Friend WithEvents _taggingUndoManager As ListViewHistory
    Friend WithEvents _genreCatalog As GenreCatalog
    ''' <summary>
    ''' The tagging tab player. It is a separate AudioPlayer instance from _audioPlaylistPlayer, so
    ''' position, volume and state are not shared between them.
    ''' </summary>
    Friend WithEvents _audioFilePlayer As AudioPlayer
    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can attach to it. Its events, if any, need
    ''' AddHandler.
    ''' </summary>
    Private _statusReporter As ListViewClipboard
    Friend WithEvents _audioEngine As AudioPlayerHost
    ''' <summary>
    ''' If these fields hold forms shown with Show, closing such a form disposes it while the field
    ''' still refers to it. A later Show on that reference throws ObjectDisposedException, so
    ''' IsDisposed decides whether a new instance is needed. The Handles links stay on the disposed
    ''' instance until the field is reassigned.
    ''' </summary>
    Friend WithEvents _fileExplorerForm As FileExplorer
    Friend WithEvents _lyricsForm As frmLyrics
    Friend WithEvents _artworkViewerForm As frmArtworkViewer
    Friend WithEvents _editTagMultiForm As frmEditTagMulti
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until they are assigned.
    ''' </summary>
    Private _libraryPath As String
    ''' <summary>
    ''' Private and not WithEvents. The form receives no events from it through Handles clauses.
    ''' </summary>
    Private _library As SqliteDatabase
    ''' <summary>
    ''' Starts as Nothing. The same holds for _currentAlbum and _currentTitle.
    ''' </summary>
    Private _currentArtist As String
    Private _currentAlbum As String
    Private _currentTitle As String
    Friend WithEvents _fileManipulator As FileTransfer
    ''' <summary>
    ''' A row reference can go stale when the grid is re-bound or its rows are cleared. A detached
    ''' row has DataGridView = Nothing and Index = -1.
    ''' </summary>
    Private _currentLibraryRow As System.Windows.Forms.DataGridViewRow
    ''' <summary>
    ''' A non-generic ArrayList whose elements are typed Object, so each read needs a cast. The
    ''' field stays Nothing until a list is assigned to it.
    ''' </summary>
    Private _locationsToRefresh As System.Collections.ArrayList
    ''' <summary>
    ''' The playlist tab player, independent of _audioFilePlayer.
    ''' </summary>
    Friend WithEvents _audioPlaylistPlayer As AudioPlayer
    ''' <summary>
    ''' Starts at 0, the same as the first item's index, until it is assigned.
    ''' </summary>
    Private _selectedIndex As Integer
    Friend WithEvents _discRipper As WindowStateKeeper
    Friend WithEvents _albumLookupService As AlbumLookupPresenter
    Friend WithEvents _musicLookupBroker As ItemLookupClient
    ''' <summary>
    ''' A ListViewItem can sit in only one ListView. Adding this same instance to another list
    ''' throws ArgumentException, so it has to be cloned or removed from its list first.
    ''' </summary>
    Private _copiedItem As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' This flag starts False. If it is set when a drag begins, it has to be cleared on each way
    ''' the drag can end, including a drop outside the control and a cancelled DoDragDrop. Otherwise
    ''' later mouse moves are taken as part of a drag that has already finished.
    ''' </summary>
    Private _isDragging As Boolean
    ''' <summary>
    ''' Nothing ties this flag to the Filter of either BindingSource. A filter set or cleared
    ''' without updating this flag, or the flag changed without the filter, leaves the two
    ''' disagreeing.
    ''' </summary>
    Private _isFiltered As Boolean
    ''' <summary>
    ''' Independent of _closeRequested. Each starts False and changes only where it is assigned.
    ''' </summary>
    Private _isClosing As Boolean
    ''' <summary>
    ''' Whether this field starts as Nothing or as a zeroed value depends on whether ListItemRecord
    ''' is a class or a structure. If it is a structure, assigning it copies the value, and changes
    ''' made to the copy do not reach this field.
    ''' </summary>
    Private _lookupState As ListItemRecord
    Friend WithEvents _mp3GainAdjuster As ResultsDialog
    ''' <summary>
    ''' Starts False and is a separate flag from _isClosing.
    ''' </summary>
    Private _closeRequested As Boolean
    Friend WithEvents _appUpdater As UpdateChecker

End Class
