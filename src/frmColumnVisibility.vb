''' <summary>
''' Dialog with one checkbox row per column of the tagging file list. The row's first text is the
''' name of its visibility setting, and its Tag holds the name of its width setting.
''' </summary>
Public Class frmColumnVisibility

    ''' <summary>
    ''' Reads each checkbox by position, so item order in the designer (0 = Status through 23 =
    ''' Comments) must match the order here; inserting or moving an item shifts every later setting.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Each assignment below only changes the in-memory settings object; nothing reaches
        ' storage until the Save call after the last one. Indexes run from 0 to 23, so the list
        ' must hold at least 24 rows. With fewer, Items(n) throws before Save. Flags already
        ' assigned are then changed in memory but not saved, and no column width is changed.
        My.Settings.colTaggingListViewVisibleStatus = ListViewDisplayColumns.Items(0).Checked
        ' Rows are matched by index only, never by their text. Renaming a row's caption in the
        ' designer changes nothing here, but reordering rows silently swaps which setting each
        ' tick lands in.
        My.Settings.colTaggingListViewVisibleFileName = ListViewDisplayColumns.Items(1).Checked
        My.Settings.colTaggingListViewVisibleHasArtwork = ListViewDisplayColumns.Items(2).Checked
        My.Settings.colTaggingListViewVisibleArtist = ListViewDisplayColumns.Items(3).Checked
        My.Settings.colTaggingListViewVisibleAlbumArtist = ListViewDisplayColumns.Items(4).Checked
        My.Settings.colTaggingListViewVisibleComposers = ListViewDisplayColumns.Items(5).Checked
        My.Settings.colTaggingListViewVisibleAlbum = ListViewDisplayColumns.Items(6).Checked
        My.Settings.colTaggingListViewVisibleDiscNumber = ListViewDisplayColumns.Items(7).Checked
        My.Settings.colTaggingListViewVisibleTrackNumber = ListViewDisplayColumns.Items(8).Checked
        My.Settings.colTaggingListViewVisibleTitle = ListViewDisplayColumns.Items(9).Checked
        My.Settings.colTaggingListViewVisibleTime = ListViewDisplayColumns.Items(10).Checked
        My.Settings.colTaggingListViewVisibleHasLyrics = ListViewDisplayColumns.Items(11).Checked
        My.Settings.colTaggingListViewVisibleYear = ListViewDisplayColumns.Items(12).Checked
        My.Settings.colTaggingListViewVisibleV1Genre = ListViewDisplayColumns.Items(13).Checked
        My.Settings.colTaggingListViewVisibleV2Genre = ListViewDisplayColumns.Items(14).Checked
        My.Settings.colTaggingListViewVisibleGrouping = ListViewDisplayColumns.Items(15).Checked
        My.Settings.colTaggingListViewVisibleBPM = ListViewDisplayColumns.Items(16).Checked
        My.Settings.colTaggingListViewVisibleID3TagVer = ListViewDisplayColumns.Items(17).Checked
        My.Settings.colTaggingListViewVisibleBitRate = ListViewDisplayColumns.Items(18).Checked
        My.Settings.colTaggingListViewVisibleFrequency = ListViewDisplayColumns.Items(19).Checked
        My.Settings.colTaggingListViewVisibleChannels = ListViewDisplayColumns.Items(20).Checked
        My.Settings.colTaggingListViewVisibleFileDate = ListViewDisplayColumns.Items(21).Checked
        My.Settings.colTaggingListViewVisibleFileSize = ListViewDisplayColumns.Items(22).Checked
        My.Settings.colTaggingListViewVisibleComments = ListViewDisplayColumns.Items(23).Checked
        ' Settings are saved before any column is touched, so the choices persist even if a width
        ' update below fails partway.
        My.Settings.Save()
        ' A hidden column keeps its place in the tagging list with zero width, so the list's
        ' column indexes are the same whether it is shown or hidden.
        If My.Settings.colTaggingListViewVisibleStatus = False Then
            ' The width is set directly on the column objects held by MainForm. The tagging list
            ' therefore reflects the new choice as soon as Apply runs, without rebuilding its
            ' columns or items.
            MainForm._taggingStatusColumn.Width = 0
        Else
            ' The width setting is only read here, never written, so hiding a column keeps its
            ' remembered width. For example, a saved width of 150 gives 0 when unticked and 150
            ' again when ticked. If the saved width is 0, the column stays invisible even when
            ' ticked.
            MainForm._taggingStatusColumn.Width = My.Settings.colTaggingListViewWidthStatus
        End If
        ' Every remaining block repeats the same pattern: a visibility flag chooses between 0 and
        ' the stored width setting of the same column. Adding a column means adding a row at the
        ' next index, a line in Apply and in Load, and a block like this one.
        If My.Settings.colTaggingListViewVisibleFileName = False Then
            MainForm._taggingFileNameColumn.Width = 0
        Else
            MainForm._taggingFileNameColumn.Width = My.Settings.colTaggingListViewWidthFileName
        End If
        If My.Settings.colTaggingListViewVisibleHasArtwork = False Then
            MainForm._taggingHasArtworkColumn.Width = 0
        Else
            MainForm._taggingHasArtworkColumn.Width = My.Settings.colTaggingListViewWidthHasArtwork
        End If
        If My.Settings.colTaggingListViewVisibleArtist = False Then
            MainForm._taggingArtistColumn.Width = 0
        Else
            MainForm._taggingArtistColumn.Width = My.Settings.colTaggingListViewWidthArtist
        End If
        If My.Settings.colTaggingListViewVisibleAlbumArtist = False Then
            MainForm._taggingAlbumArtistColumn.Width = 0
        Else
            MainForm._taggingAlbumArtistColumn.Width = My.Settings.colTaggingListViewWidthAlbumArtist
        End If
        If My.Settings.colTaggingListViewVisibleComposers = False Then
            MainForm._taggingComposersColumn.Width = 0
        Else
            MainForm._taggingComposersColumn.Width = My.Settings.colTaggingListViewWidthComposers
        End If
        If My.Settings.colTaggingListViewVisibleAlbum = False Then
            MainForm._taggingAlbumColumn.Width = 0
        Else
            MainForm._taggingAlbumColumn.Width = My.Settings.colTaggingListViewWidthAlbum
        End If
        ' The disc and track number columns are controlled separately, so either can be hidden
        ' without affecting the other's width or position.
        If My.Settings.colTaggingListViewVisibleDiscNumber = False Then
            MainForm._taggingDiscNumberColumn.Width = 0
        Else
            MainForm._taggingDiscNumberColumn.Width = My.Settings.colTaggingListViewWidthDiscNumber
        End If
        If My.Settings.colTaggingListViewVisibleTrackNumber = False Then
            MainForm._taggingTrackNumberColumn.Width = 0
        Else
            MainForm._taggingTrackNumberColumn.Width = My.Settings.colTaggingListViewWidthTrackNumber
        End If
        If My.Settings.colTaggingListViewVisibleTitle = False Then
            MainForm._taggingTitleColumn.Width = 0
        Else
            MainForm._taggingTitleColumn.Width = My.Settings.colTaggingListViewWidthTitle
        End If
        If My.Settings.colTaggingListViewVisibleTime = False Then
            MainForm._taggingTimeColumn.Width = 0
        Else
            MainForm._taggingTimeColumn.Width = My.Settings.colTaggingListViewWidthTime
        End If
        If My.Settings.colTaggingListViewVisibleHasLyrics = False Then
            MainForm._taggingHasLyricsColumn.Width = 0
        Else
            MainForm._taggingHasLyricsColumn.Width = My.Settings.colTaggingListViewWidthHasLyrics
        End If
        If My.Settings.colTaggingListViewVisibleYear = False Then
            MainForm._taggingYearColumn.Width = 0
        Else
            MainForm._taggingYearColumn.Width = My.Settings.colTaggingListViewWidthYear
        End If
        ' The V1 and V2 genre columns have separate flags and width settings. Hiding one leaves
        ' the other's stored width in use.
        If My.Settings.colTaggingListViewVisibleV1Genre = False Then
            MainForm._taggingV1GenreColumn.Width = 0
        Else
            MainForm._taggingV1GenreColumn.Width = My.Settings.colTaggingListViewWidthV1Genre
        End If
        If My.Settings.colTaggingListViewVisibleV2Genre = False Then
            MainForm._taggingV2GenreColumn.Width = 0
        Else
            MainForm._taggingV2GenreColumn.Width = My.Settings.colTaggingListViewWidthV2Genre
        End If
        If My.Settings.colTaggingListViewVisibleGrouping = False Then
            MainForm._taggingGroupingColumn.Width = 0
        Else
            MainForm._taggingGroupingColumn.Width = My.Settings.colTaggingListViewWidthGrouping
        End If
        ' The column member is named Bpm, but the settings are named BPM. The pairing here is what
        ' links them, so a rename must keep both sides matched by hand.
        If My.Settings.colTaggingListViewVisibleBPM = False Then
            MainForm._taggingBpmColumn.Width = 0
        Else
            MainForm._taggingBpmColumn.Width = My.Settings.colTaggingListViewWidthBPM
        End If
        ' The column member is called Id3TagVersion, while its settings use ID3TagVer. The two
        ' names differ only in spelling, and this block is where they are paired.
        If My.Settings.colTaggingListViewVisibleID3TagVer = False Then
            MainForm._taggingId3TagVersionColumn.Width = 0
        Else
            MainForm._taggingId3TagVersionColumn.Width = My.Settings.colTaggingListViewWidthID3TagVer
        End If
        If My.Settings.colTaggingListViewVisibleBitRate = False Then
            MainForm._taggingBitRateColumn.Width = 0
        Else
            MainForm._taggingBitRateColumn.Width = My.Settings.colTaggingListViewWidthBitRate
        End If
        If My.Settings.colTaggingListViewVisibleFrequency = False Then
            MainForm._taggingFrequencyColumn.Width = 0
        Else
            MainForm._taggingFrequencyColumn.Width = My.Settings.colTaggingListViewWidthFrequency
        End If
        ' The column member is named AudioChannels, while its settings are named Channels. The
        ' pairing rests on this block, not on matching names.
        If My.Settings.colTaggingListViewVisibleChannels = False Then
            MainForm._taggingAudioChannelsColumn.Width = 0
        Else
            MainForm._taggingAudioChannelsColumn.Width = My.Settings.colTaggingListViewWidthChannels
        End If
        If My.Settings.colTaggingListViewVisibleFileDate = False Then
            MainForm._taggingFileDateColumn.Width = 0
        Else
            MainForm._taggingFileDateColumn.Width = My.Settings.colTaggingListViewWidthFileDate
        End If
        If My.Settings.colTaggingListViewVisibleFileSize = False Then
            MainForm._taggingFileSizeColumn.Width = 0
        Else
            MainForm._taggingFileSizeColumn.Width = My.Settings.colTaggingListViewWidthFileSize
        End If
        ' This is the last block and matches row 23, the final index read above. A column whose
        ' block is missing keeps whatever width it already had, whatever its tick says.
        If My.Settings.colTaggingListViewVisibleComments = False Then
            MainForm._taggingCommentsColumn.Width = 0
        Else
            MainForm._taggingCommentsColumn.Width = My.Settings.colTaggingListViewWidthComments
        End If
    End Sub

    ''' <summary>
    ''' Copies each stored visibility flag onto the checkbox at the same index used by Apply, so the
    ''' two methods must list the settings in the same order.
    ''' </summary>
    Private Sub frmColumnVisibility_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load copies the flags in the same index order that Apply reads them. If the two lists
        ' disagree, opening the dialog and pressing Apply with no changes moves flags between
        ' columns. For example, if index 3 were loaded from AlbumArtist here but Apply still wrote
        ' index 3 to Artist, Artist would take AlbumArtist's saved flag.
        ListViewDisplayColumns.Items(0).Checked = My.Settings.colTaggingListViewVisibleStatus
        ' Only the ticks are set here. The dialog never reads or shows the width settings, so
        ' widths can only be changed elsewhere.
        ListViewDisplayColumns.Items(1).Checked = My.Settings.colTaggingListViewVisibleFileName
        ListViewDisplayColumns.Items(2).Checked = My.Settings.colTaggingListViewVisibleHasArtwork
        ListViewDisplayColumns.Items(3).Checked = My.Settings.colTaggingListViewVisibleArtist
        ListViewDisplayColumns.Items(4).Checked = My.Settings.colTaggingListViewVisibleAlbumArtist
        ListViewDisplayColumns.Items(5).Checked = My.Settings.colTaggingListViewVisibleComposers
        ListViewDisplayColumns.Items(6).Checked = My.Settings.colTaggingListViewVisibleAlbum
        ListViewDisplayColumns.Items(7).Checked = My.Settings.colTaggingListViewVisibleDiscNumber
        ListViewDisplayColumns.Items(8).Checked = My.Settings.colTaggingListViewVisibleTrackNumber
        ListViewDisplayColumns.Items(9).Checked = My.Settings.colTaggingListViewVisibleTitle
        ListViewDisplayColumns.Items(10).Checked = My.Settings.colTaggingListViewVisibleTime
        ListViewDisplayColumns.Items(11).Checked = My.Settings.colTaggingListViewVisibleHasLyrics
        ListViewDisplayColumns.Items(12).Checked = My.Settings.colTaggingListViewVisibleYear
        ListViewDisplayColumns.Items(13).Checked = My.Settings.colTaggingListViewVisibleV1Genre
        ListViewDisplayColumns.Items(14).Checked = My.Settings.colTaggingListViewVisibleV2Genre
        ListViewDisplayColumns.Items(15).Checked = My.Settings.colTaggingListViewVisibleGrouping
        ListViewDisplayColumns.Items(16).Checked = My.Settings.colTaggingListViewVisibleBPM
        ListViewDisplayColumns.Items(17).Checked = My.Settings.colTaggingListViewVisibleID3TagVer
        ListViewDisplayColumns.Items(18).Checked = My.Settings.colTaggingListViewVisibleBitRate
        ListViewDisplayColumns.Items(19).Checked = My.Settings.colTaggingListViewVisibleFrequency
        ListViewDisplayColumns.Items(20).Checked = My.Settings.colTaggingListViewVisibleChannels
        ListViewDisplayColumns.Items(21).Checked = My.Settings.colTaggingListViewVisibleFileDate
        ListViewDisplayColumns.Items(22).Checked = My.Settings.colTaggingListViewVisibleFileSize
        ' Index 23 is the last row this dialog fills. Any row added after it in the designer keeps
        ' its designer default tick, and Apply ignores it.
        ListViewDisplayColumns.Items(23).Checked = My.Settings.colTaggingListViewVisibleComments
    End Sub

    ''' <summary>
    ''' Closes without writing any setting, so ticks changed since the last Apply are lost. Values
    ''' saved by an earlier Apply stay as they are.
    ''' </summary>
    Private Sub frmColumnVisibility_Cancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only Apply changes the tagging list's column widths, and Cancel does not restore them.
        ' Widths set by an earlier Apply in the same session remain in place after this dialog
        ' closes.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Walks the whole control tree below ctrl, depth-first, and sets UseVisualStyleBackColor on
    ''' every Button found at any depth. The ctrl passed in is not checked itself, only its
    ''' descendants. For example, with form, then panel, then button, the form's loop reaches the
    ''' panel, the recursive call on the panel reaches the button, and the button's flag is set.
    ''' </summary>
    Private Sub SetButtonStyles(ctrl As Control, bSet As Boolean)
        ' The loop variable is typed as Control so that any child can be visited. A cast is needed
        ' only once the child is known to be a Button.
        Dim tempCtrl As Windows.Forms.Control
        'RECURSIVELY CHANGE BUTTON STYLES
        For Each tempCtrl In ctrl.Controls
            ' The recursion runs before the type test, so controls nested inside a Button are also
            ' visited. Depth is limited only by how deeply the controls are nested.
            SetButtonStyles(tempCtrl, bSet)
            If TypeOf tempCtrl Is Button Then
                ' With True, the button's background is painted by the current visual style. With
                ' False, its own BackColor is used instead. The same bSet value is applied to
                ' every button in the tree.
                CType(tempCtrl, Button).UseVisualStyleBackColor = bSet
            End If
        Next
    End Sub
End Class
