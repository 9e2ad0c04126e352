Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents taggingAppendTrackNumberToTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPrefixFileNameWithTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingProperCaseFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents playlistSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents playlistSaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents playlistLoadPlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents playlistOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents taggingEditLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingEditRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingEditRemoveAllTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingEditRemoveArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingEditRemoveLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingSortSelectedByNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteAlbumDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteYearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimSpecialCharactersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimTrackNumberFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingCopyCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingPasteCommentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingEditGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents playerControls As PlaybackControl2
    Friend WithEvents playlistControls As PlaybackControl2
    Friend WithEvents playlistVolumePercentLabel As System.Windows.Forms.Label
    Friend WithEvents playlistSecondPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents playlistShuffleButton As System.Windows.Forms.Button
    Friend WithEvents taggingTrimTrackNumberFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimTrackNumberFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimTrackNumberFromTitleAndFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
