Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"

#Region "Menu Items"
    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on them follows the field: assigning
    ''' a new menu item detaches those handlers from the old item and attaches them to the new one.
    ''' While a field holds Nothing, its handlers receive no events.
    ''' </summary>
    Friend WithEvents taggingColumnVisibilityTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' None of these fields has an initializer, so each one holds Nothing until some code in the
    ''' class assigns an item to it; reading a property through a field before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents mainFileAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainFileAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' mainFileComputerExplorerMenuItem and mainViewComputerExplorerMenuItem are separate fields,
    ''' so a change to one item's Enabled, Checked or Text is not copied to the other unless code
    ''' sets both.
    ''' </summary>
    Friend WithEvents mainFileComputerExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainFileSaveSelectedFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainFileSaveAllFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainFileClearListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainEditSelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Friend gives every type in the same assembly access to these fields, so code outside the
    ''' form can read, change or replace an item, not only the form's own methods.
    ''' </summary>
    Friend WithEvents mainOptionsAutoClearListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainOptionsHideViewColumnsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainOptionsSetDisplayFontsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainOptionsShowToolTipsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainOptionsAdvancedMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripItem belongs to at most one owner at a time, and adding it to a second Items or
    ''' DropDownItems collection takes it out of the first, so one field cannot put the same item in
    ''' two menus.
    ''' </summary>
    Friend WithEvents mainViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewComputerExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewShowMainPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewAdvancedViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewShowFindAndFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainViewShowAudioPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainSortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainSortDefaultOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpVideoTopicsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpRequestSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpCheckForUpdatesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpRegisterProductMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpRevisionHistoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpSendFeedbackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpOtherProductsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainHelpAboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainPurchaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An item's events reach a Handles clause only through the field that holds the item; an item
    ''' that is built and added to a menu without being assigned to one of these fields needs
    ''' AddHandler instead.
    ''' </summary>
    Friend WithEvents editTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListMultiEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditTitleTrackNumberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditComposersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditGenreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditGroupingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListEditLyricsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents removeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingListRemoveAllTagsMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The order of these declarations has no effect on where items appear in a menu; that order
    ''' comes from the sequence in which items are added to an Items or DropDownItems collection.
    ''' </summary>
    Friend WithEvents taggingListRemoveArtworkMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

#End Region
End Class
