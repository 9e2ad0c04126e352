''' <summary>
''' Signals of the disc ripper: rip progress finished, playback finished, the form closing, a track
''' to highlight, and a row update handed to the UI thread.
''' </summary>
Friend Delegate Sub ProgressCompletedHandler()
Friend Delegate Sub PlaybackState()
Friend Delegate Sub EjectState(ByVal sender As Object)
Friend Delegate Sub TrackHighlightHandler(ByVal trackNumber As UInteger)
Friend Delegate Sub ObjectHandler(ByVal data As Object)

''' <summary>
''' The accessors that CdRipperForm.3/.4 and WindowStateKeeper call, mapped onto the control fields
''' created by InitializeComponent (CdRipperForm.Designer.vb), and the wiring of the helper objects.
''' </summary>
Partial Friend NotInheritable Class CdRipperForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised when the window is activated.
    ''' </summary>
    Public Event FormActivated()

    ''' <summary>
    ''' Raised when the window has closed, so that its settings can be read and kept.
    ''' </summary>
    Public Event FormSettingsChanged()

    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        RaiseEvent FormActivated()
    End Sub

    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        RaiseEvent FormSettingsChanged()
    End Sub

#Region " Controls "
    Friend Function GetTrackList() As ReorderListView
        Return TrackList
    End Function

    Friend Function GetTitleColumn() As ColumnHeader
        Return TitleColumn
    End Function

    Friend Function GetArtistColumn() As ColumnHeader
        Return ArtistColumn
    End Function

    Friend Function GetAlbumColumn() As ColumnHeader
        Return AlbumColumn
    End Function

    Friend Function GetStatusLabel() As ToolStripStatusLabel
        Return StatusLabel
    End Function

    Friend Function GetRipButton() As ToolStripDropDownButton
        Return HelpMenuButton
    End Function

    Friend Function GetToolsMenuButton() As ToolStripDropDownButton
        Return ToolsMenuButton
    End Function

    Friend Function GetPresetCombo() As ToolStripComboBox
        Return PresetCombo
    End Function

    Friend Function GetAlbumBox() As TextBox
        Return AlbumBox
    End Function

    Friend Function GetArtistBox() As TextBox
        Return ArtistBox
    End Function

    Friend Function GetTitleBox() As TextBox
        Return TitleBox
    End Function

    Friend Function GetEncodingBox() As ComboBox
        Return EncodingBox
    End Function

    Friend Function GetGenreBox() As ComboBox
        Return GenreBox
    End Function

    Friend Function GetSearchBox() As TextBox
        Return SearchBox
    End Function

    Friend Function GetOutputBox() As TextBox
        Return OutputBox
    End Function

    Friend Function GetTotalTimeTextBox() As TextBox
        Return TotalTimeTextBox
    End Function

    Friend Function GetCdDiscNumberTextBox() As TextBox
        Return CdDiscNumberTextBox
    End Function

    Friend Function GetArtPicture() As PictureBox
        Return ArtPicture
    End Function

    Friend Function GetArtworkViewer() As GradientProgressBar
        Return ArtworkViewer
    End Function

    Friend Function GetCoverGroup() As GroupBox
        Return CoverGroup
    End Function

    Friend Function GetEncoderPlugin() As Yeti.MMedia.Mp3.EditMp3Writer
        Return TagWriter
    End Function

    Friend Function GetFolderBrowserDialog() As FolderBrowserDialog
        Return FolderBrowserDialog
    End Function

    Friend Function GetVolumeTrackBar() As TrackBar
        Return VolumeTrackBar
    End Function

    Friend Function GetTitleLabel() As Label
        Return TitleLabel
    End Function

    Friend Function GetPauseButton() As Button
        Return PlaybackPanel.btnStop
    End Function

    Friend Function GetPaddingCheck() As CheckBox
        Return PaddingCheck
    End Function

    Friend Function GetStripTagCheck() As CheckBox
        Return StripTagCheck
    End Function

    Friend Function GetKeepDateCheck() As CheckBox
        Return KeepDateCheck
    End Function

    Friend Function GetKeepTagCheck() As CheckBox
        Return KeepTagCheck
    End Function

    ''' <summary>
    ''' The track-number prefix for track titles; GetExtraOptionCheck is the keeper's name for it.
    ''' </summary>
    Friend Function GetTrackNumberCheck() As CheckBox
        Return AutoPrefixCheckBox
    End Function

    Friend Function GetExtraOptionCheck() As CheckBox
        Return AutoPrefixCheckBox
    End Function

    Friend Function GetWriteTagCheck() As CheckBox
        Return WriteTagCheck
    End Function

    Friend Function GetCoverCheck() As CheckBox
        Return CoverCheck
    End Function

    Friend Function GetCrcCheck() As CheckBox
        Return CrcCheck
    End Function

    Friend Function GetVbrCheck() As CheckBox
        Return VbrCheck
    End Function

    Friend Function GetLameCheck() As CheckBox
        Return LameCheck
    End Function
#End Region

#Region " Helper objects "
    Friend Function GetCurrentDrive() As Ripper.CDDrive
        Return CurrentDrive
    End Function

    Friend Function GetCdDevice() As DeviceController.CDDevice
        Return CdDevice
    End Function

    Friend Function GetRipTask() As TrackRipper
        Return RipTask
    End Function

    ''' <summary>
    ''' The ripper raises its events on its worker thread: Started and Finished are handed to the UI
    ''' thread here, TrackStarting and TrackCompleted hand themselves over (HighlightTrackAsync,
    ''' AddTrackRowAsync).
    ''' </summary>
    Friend Sub SetRipTask(ByVal value As TrackRipper)
        RipTask = value
        If value IsNot Nothing Then
            AddHandler value.Started, Sub() Me.Invoke(New MethodInvoker(AddressOf StartRipping))
            AddHandler value.TrackStarting, AddressOf HighlightTrackAsync
            AddHandler value.TrackCompleted, Sub(trackNr As UInteger, wavFile As String, mp3File As String, fileCount As Integer, overFlow As Boolean) _
                AddTrackRowAsync(trackNr, wavFile, mp3File, fileCount, overFlow)
            AddHandler value.Finished, Sub() Me.Invoke(New MethodInvoker(AddressOf FinishRipping))
        End If
    End Sub

    Friend Function GetFreeDbLookup() As FreedbClient
        Return FreeDbLookup
    End Function

    Friend Sub SetFreeDbLookup(ByVal value As FreedbClient)
        FreeDbLookup = value
        If value IsNot Nothing Then
            value.AddQueryCompleted(AddressOf ShowReadyStatus)
            value.AddQueryFailed(AddressOf ShowNoDiscStatus)
            value.AddReadCompleted(AddressOf LoadDiscInfo)
            value.AddErrorHandler(AddressOf RefreshDisc)
        End If
    End Sub

    ''' <summary>
    ''' The disc details of the last lookup.
    ''' </summary>
    Friend Function GetDiscInfo() As FreedbClient
        Return FreeDbLookup
    End Function
#End Region

    ''' <summary>
    ''' Marks the playing track's row, or with clearAll clears every mark.
    ''' </summary>
    Private Sub HighlightItem(ByVal item As ListViewItem, ByVal clearAll As Boolean)
        For Each row As ListViewItem In TrackList.Items
            row.BackColor = Color.WhiteSmoke
        Next
        If clearAll OrElse item Is Nothing Then Return
        item.BackColor = Color.PaleTurquoise
        item.Selected = True
        item.EnsureVisible()
    End Sub

    ''' <summary>
    ''' The print button shows the track list (as it is copied to the clipboard) in the print window.
    ''' </summary>
    Private Sub PrintTrackList(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintTrackListButton.Click
        CopyTrackListToClipboard(sender, e)
        If Not GetRipButton().Visible Then Exit Sub
        Dim printForm As New TextPrintForm()
        printForm.SetPreviewFont(TrackList.Font)
        printForm.SetDocumentText(CStr(Clipboard.GetDataObject().GetData(DataFormats.Text)))
        printForm.RenderText(False)
        printForm.ShowDialog(Me)
    End Sub

End Class
