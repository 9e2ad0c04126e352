Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents titleTagLabel As System.Windows.Forms.Label

    Friend WithEvents albumTagLabel As System.Windows.Forms.Label

    Friend WithEvents artistTagLabel As System.Windows.Forms.Label

    Friend WithEvents taggingFileNameColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingArtistColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingAlbumColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingTitleColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingTimeColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingV1GenreColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingV2GenreColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents folderBrowserDialog As System.Windows.Forms.FolderBrowserDialog

    Friend WithEvents mainProgressBar As System.Windows.Forms.ToolStripProgressBar

    Friend WithEvents taggingGroupingColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingLoadAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog

    Friend WithEvents taggingEditAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingEditTitleMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingEditComposersMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingEditGenreMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingEditCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingProperCaseAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingProperCaseTitleMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingProperCaseComposersMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingProperCaseGenreMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingProperCaseAllMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingTrackNumberColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingSeriesIdColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingStatusColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingFullFileNameColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingIsRowHeaderColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents mainEditMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mainEditUndoMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mainOptionsMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mainOptionsNoTagsOnlyMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingYearColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingDiscNumberColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingComposersColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingHasArtworkColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingHasLyricsColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingBitRateColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingFrequencyColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingFileDateColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingFileSizeColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents audioPanelTagEditApplyButton As System.Windows.Forms.Button

    Friend WithEvents audioPanelTagEditTextBox As System.Windows.Forms.TextBox

    Friend WithEvents taggingMultiEditCommonTagsMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents taggingBpmColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingId3TagVersionColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents taggingAudioChannelsColumn As System.Windows.Forms.ColumnHeader

    Friend WithEvents mainOptionsShowRowHeadersMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents trackPositionTrackBar As System.Windows.Forms.TrackBar
End Class
