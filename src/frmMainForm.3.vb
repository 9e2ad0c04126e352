Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field here is declared WithEvents, so a Handles clause naming one stays bound to
    ''' whichever object the field holds at that moment. Assigning a new menu item to the field
    ''' moves the handler onto it, and assigning Nothing detaches it.
    ''' </summary>
    Friend WithEvents taggingTrimArtistFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimArtistFromAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimArtistFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimArtistFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimArtistFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimAlbumFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimAlbumFromArtistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimAlbumFromTitleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimAlbumFromFileNameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents taggingTrimAlbumFromAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a separate field from audioLibraryBindingSource, so a Handles clause written for one
    ''' of them never fires for the object held by the other.
    ''' </summary>
    Friend WithEvents searchFilesBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' This has the same typed dataset class as audioLibraryDataSet but is its own field. A
    ''' Handles clause written for one field never fires for the other.
    ''' </summary>
    Friend WithEvents searchFilesDataSet As dsAudioLibrary
    ''' <summary>
    ''' A ContextMenuStrip raises Opening before it appears, and a handler on that event can stop it
    ''' from showing by setting Cancel on the CancelEventArgs it receives.
    ''' </summary>
    Friend WithEvents musicLibraryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents musicLibraryAddToPlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Text box columns show and edit every cell value as text, and non-string values such as dates
    ''' go through the cell style's Format string before they are displayed.
    ''' </summary>
    Friend WithEvents searchFilesIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dateAddedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dateModifiedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dateRemovedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents processingStatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents processingErrorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fullFileNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shortPathColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fileNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents artistColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents albumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trackNumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents titleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents durationColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents yearColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents genreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents v2GenreColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fileDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hashValueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a text box column rather than a check box column, so any value it holds, a boolean
    ''' included, is shown as text.
    ''' </summary>
    Friend WithEvents isAlbumArtworkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents v2BpmColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Code that changes this field does not touch searchFilesDataSet, even though both are
    ''' declared as dsAudioLibrary.
    ''' </summary>
    Friend WithEvents audioLibraryDataSet As dsAudioLibrary
    Friend WithEvents audioLibraryBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' This column and searchFilesIdColumn are separate column objects, and a DataGridView column
    ''' can belong to only one grid's Columns collection at a time.
    ''' </summary>
    Friend WithEvents audioLibraryIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents audioLibraryToolStrip As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Clicking a ToolStripDropDownButton opens its DropDownItems, and the items in that list, such
    ''' as the two below, raise their own Click events.
    ''' </summary>
    Friend WithEvents audioLibraryAddButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents audioLibraryAddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents audioLibraryAddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents audioLibraryOpenButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents audioLibraryRefreshButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents audioLibraryRemoveButton As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider between neighbouring toolbar items.
    ''' </summary>
    Friend WithEvents audioLibrarySeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents audioLibraryPlaylistAddButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents audioLibraryRemoveFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like the tagging items declared above, this menu item is declared WithEvents, so any handler
    ''' bound to it follows whatever object the field holds.
    ''' </summary>
    Friend WithEvents taggingCloneFoldersToArtistAndAlbumMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
