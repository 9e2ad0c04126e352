' Declares the controls of the main form as fields: a menu strip with file and exit items, a
' status strip with a label, a tab control with four tab pages, the tagging panel and toolbar, a
' file list, an artwork picture box and detail labels. Every field is declared WithEvents, so
' Handles clauses anywhere in this partial class can bind to its events. The fields hold no logic
' and set no values here.
Partial Public Class frmMainForm
    Inherits Form

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it detaches any Handles-bound
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents mainMenuStrip As MenuStrip
    Friend WithEvents mainFileMenuItem As ToolStripMenuItem
    Friend WithEvents exitMenuItem As ToolStripMenuItem
    Friend WithEvents statusStrip As StatusStrip
    Friend WithEvents mainStatusLabel As ToolStripStatusLabel
    Friend WithEvents mainTabControl As TabControl
    Friend WithEvents taggingTabPage As TabPage
    Friend WithEvents playlistTabPage As TabPage
    Friend WithEvents audioLibraryTabPage As TabPage
    Friend WithEvents autoLookupTabPage As TabPage
    Friend WithEvents taggingFileDetailsPanel As Panel
    Friend WithEvents taggingToolStrip As ToolStrip
    Friend WithEvents fileTaggingListView As FileListView
    ''' <summary>
    ''' The toolbar buttons are drop-down buttons, so each can hold its own DropDownItems list. Menu
    ''' items such as the add-folder entry are separate WithEvents fields so their Click events can
    ''' be handled apart from the button.
    ''' </summary>
    Friend WithEvents taggingLoadFilesButton As ToolStripDropDownButton
    Friend WithEvents taggingLoadAddFolderMenuItem As ToolStripMenuItem
    Friend WithEvents taggingComputerExplorerButton As ToolStripDropDownButton
    Friend WithEvents taggingSelectAllButton As ToolStripDropDownButton
    Friend WithEvents taggingSaveChangesButton As ToolStripDropDownButton
    Friend WithEvents taggingClearListButton As ToolStripDropDownButton
    ''' <summary>
    ''' Separators are declared WithEvents too, which is legal even though no handler for them
    ''' appears here.
    ''' </summary>
    Friend WithEvents taggingSeparator1 As ToolStripSeparator
    Friend WithEvents taggingTrimButton As ToolStripDropDownButton
    Friend WithEvents taggingEditTagsButton As ToolStripDropDownButton
    Friend WithEvents taggingEditArtistMenuItem As ToolStripMenuItem
    Friend WithEvents taggingReplaceButton As ToolStripDropDownButton
    Friend WithEvents taggingProperCaseButton As ToolStripDropDownButton
    Friend WithEvents taggingProperCaseArtistMenuItem As ToolStripMenuItem
    Friend WithEvents taggingNumberingButton As ToolStripDropDownButton
    Friend WithEvents taggingReNumberTracksMenuItem As ToolStripMenuItem
    Friend WithEvents taggingSeparator2 As ToolStripSeparator
    Friend WithEvents taggingCopyButton As ToolStripDropDownButton
    Friend WithEvents taggingPasteButton As ToolStripDropDownButton
    Friend WithEvents taggingCloneButton As ToolStripDropDownButton
    Friend WithEvents taggingSeparator3 As ToolStripSeparator
    Friend WithEvents taggingRenameFilesButton As ToolStripDropDownButton
    Friend WithEvents taggingMoveFilesButton As ToolStripDropDownButton
    Friend WithEvents taggingCopyFilesButton As ToolStripDropDownButton
    Friend WithEvents taggingDeleteFilesButton As ToolStripDropDownButton
    Friend WithEvents taggingSeparator4 As ToolStripSeparator
    Friend WithEvents taggingInternetButton As ToolStripDropDownButton
    Friend WithEvents taggingArtworkButton As ToolStripDropDownButton
    Friend WithEvents taggingLyricsButton As ToolStripDropDownButton
    Friend WithEvents taggingArtworkPictureBox As PictureBox
    Friend WithEvents albumLabel As Label
    Friend WithEvents artistLabel As Label
    Friend WithEvents timeLabel As Label
    Friend WithEvents titleLabel As Label
    ''' <summary>
    ''' Genre is held in separate v1 and v2 label pairs, each with a matching tag label.
    ''' </summary>
    Friend WithEvents v1GenreLabel As Label
    Friend WithEvents v2GenreLabel As Label
    Friend WithEvents v2GenreTagLabel As Label
    Friend WithEvents v1GenreTagLabel As Label
    Friend WithEvents timeTagLabel As Label
End Class
