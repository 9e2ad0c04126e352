''' <summary>
''' The album lookup window that AlbumLookupPresenter owns: searches the album catalog by artist and
''' album (AlbumSearcher), shows the album's tracks and cover, and hands the chosen album back
''' through FormReady_CB. FormStart_CB reports the window's state before it closes.
''' </summary>
Friend Class SelectionState
    Inherits System.Windows.Forms.Form

    Public Event FormReady_CB(ByVal sender As SelectionState)
    Public Event FormStart_CB(ByVal sender As SelectionState)

    Private _album As ZuneAlbumLoader.AlbumInfo
    Private _hasAlbumInfo As Boolean
    Private _selectedTrack As Integer
    Private _displayMode As String = String.Empty
    Private _isStoringState As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "State read and set by the presenter and the main form"
    Public Property SetTagsToFilesChecked As Boolean
        Get
            Return chkSetTagsToFiles.Checked
        End Get
        Set(ByVal value As Boolean)
            chkSetTagsToFiles.Checked = value
        End Set
    End Property

    Public Property SelectedTabIndex As Integer
        Get
            Return tabMain.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            If value >= 0 AndAlso value < tabMain.TabCount Then tabMain.SelectedIndex = value
        End Set
    End Property

    Public Property WindowSize As Size
        Get
            Return Me.Size
        End Get
        Set(ByVal value As Size)
            Me.Size = value
        End Set
    End Property

    Public Property WindowLocation As Point
        Get
            Return Me.Location
        End Get
        Set(ByVal value As Point)
            Me.Location = value
        End Set
    End Property

    ''' <summary>When set, the window reports its state (FormStart_CB) before it closes.</summary>
    Public Property IsStoringState As Boolean
        Get
            Return _isStoringState
        End Get
        Set(ByVal value As Boolean)
            _isStoringState = value
        End Set
    End Property

    Public Property ArtistName As String
        Get
            Return txtArtist.Text
        End Get
        Set(ByVal value As String)
            txtArtist.Text = value
        End Set
    End Property

    Public Property AlbumTitle As String
        Get
            Return txtAlbum.Text
        End Get
        Set(ByVal value As String)
            txtAlbum.Text = value
        End Set
    End Property

    Public Property DisplayMode As String
        Get
            Return _displayMode
        End Get
        Set(ByVal value As String)
            _displayMode = value
        End Set
    End Property

    Public Property SplitterPosition As Integer
        Get
            Return splitMain.SplitterDistance
        End Get
        Set(ByVal value As Integer)
            If value > splitMain.Panel1MinSize AndAlso value < splitMain.Width - splitMain.Panel2MinSize Then splitMain.SplitterDistance = value
        End Set
    End Property

    Public ReadOnly Property HasAlbumInfo As Boolean
        Get
            Return _hasAlbumInfo
        End Get
    End Property

    ''' <summary>1-based number of the one track chosen, 0 when the whole album applies.</summary>
    Public ReadOnly Property SelectedTrack As Integer
        Get
            Return _selectedTrack
        End Get
    End Property

    Public ReadOnly Property MatchTracks As Boolean
        Get
            Return chkMatchTracks.Checked
        End Get
    End Property

    Public ReadOnly Property Album As ZuneAlbumLoader.AlbumInfo
        Get
            Return _album
        End Get
    End Property
#End Region

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        lvTracks.Items.Clear()
        picCover.Image = Nothing
        _hasAlbumInfo = False
        btnApply.Enabled = False
        lblStatus.Text = "Searching..."
        Application.DoEvents()

        Dim searcher As New AlbumSearcher()
        If searcher.SearchAlbums(Trim(txtArtist.Text), Trim(txtAlbum.Text)) Then
            _album = searcher.GetSearchParams()
            _hasAlbumInfo = True
            For Each track As ZuneAlbumLoader.TrackInfo In _album.Tracks
                lvTracks.Items.Add(New ListViewItem(New String() {track.TrackNumber, track.Title, track.Genres(0)}))
            Next
            picCover.Image = _album.CoverImage
            lblStatus.Text = _album.ArtistName & ": " & _album.Tracks.Count & " tracks"
            btnApply.Enabled = True
        Else
            lblStatus.Text = "Album not found."
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click
        ' One highlighted track (and no track matching) applies that track to every selected row.
        If lvTracks.SelectedIndices.Count = 1 AndAlso Not chkMatchTracks.Checked Then
            _selectedTrack = lvTracks.SelectedIndices(0) + 1
        Else
            _selectedTrack = 0
        End If
        RaiseEvent FormReady_CB(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SelectionState_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If _isStoringState Then RaiseEvent FormStart_CB(Me)
    End Sub

End Class
