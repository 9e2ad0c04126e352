''' <summary>
''' The album lookup window that AlbumLookupPresenter owns: searches the album catalog by artist and
''' album (AlbumSearcher), shows the album's tracks and cover, and hands the chosen album back
''' through FormReady_CB. FormStart_CB reports the window's state before it closes.
''' </summary>
Friend Class SelectionState
    Inherits System.Windows.Forms.Form

    Public Event FormReady_CB(ByVal sender As SelectionState)
    Public Event FormStart_CB(ByVal sender As SelectionState)

    Friend WithEvents tabMain As New TabControl()
    Friend WithEvents tpAlbum As New TabPage("Album")
    Friend WithEvents tpOptions As New TabPage("Options")
    Friend WithEvents lblArtist As New Label()
    Friend WithEvents txtArtist As New TextBox()
    Friend WithEvents lblAlbum As New Label()
    Friend WithEvents txtAlbum As New TextBox()
    Friend WithEvents btnSearch As New Button()
    Friend WithEvents splitMain As New SplitContainer()
    Friend WithEvents lvTracks As New ListView()
    Friend WithEvents picCover As New PictureBox()
    Friend WithEvents chkMatchTracks As New CheckBox()
    Friend WithEvents chkSetTagsToFiles As New CheckBox()
    Friend WithEvents btnApply As New Button()
    Friend WithEvents btnClose As New Button()
    Friend WithEvents lblStatus As New Label()

    Private _album As ZuneAlbumLoader.AlbumInfo
    Private _hasAlbumInfo As Boolean
    Private _selectedTrack As Integer
    Private _displayMode As String = String.Empty
    Private _isStoringState As Boolean

    Public Sub New()
        Me.Text = "Album Lookup"
        Me.StartPosition = FormStartPosition.Manual
        Me.Size = New Size(560, 460)
        Me.MinimumSize = New Size(420, 360)

        lblArtist.Text = "Artist:" : lblArtist.SetBounds(4, 8, 50, 20)
        txtArtist.SetBounds(56, 4, 170, 22)
        lblAlbum.Text = "Album:" : lblAlbum.SetBounds(234, 8, 50, 20)
        txtAlbum.SetBounds(286, 4, 150, 22)
        btnSearch.Text = "Search" : btnSearch.SetBounds(444, 3, 75, 24)
        Dim searchPanel As New Panel()
        searchPanel.Height = 32
        searchPanel.Dock = DockStyle.Top
        searchPanel.Controls.AddRange(New Control() {lblArtist, txtArtist, lblAlbum, txtAlbum, btnSearch})

        splitMain.Dock = DockStyle.Fill
        splitMain.Orientation = Orientation.Vertical
        lvTracks.View = View.Details
        lvTracks.FullRowSelect = True
        lvTracks.HideSelection = False
        lvTracks.Dock = DockStyle.Fill
        lvTracks.Columns.Add("#", 35)
        lvTracks.Columns.Add("Title", 200)
        lvTracks.Columns.Add("Credit", 120)
        picCover.Dock = DockStyle.Fill
        picCover.SizeMode = PictureBoxSizeMode.Zoom
        splitMain.Panel1.Controls.Add(lvTracks)
        splitMain.Panel2.Controls.Add(picCover)
        ' The filling control goes in first so the docked search row keeps its place above it.
        tpAlbum.Controls.Add(splitMain)
        tpAlbum.Controls.Add(searchPanel)

        chkMatchTracks.Text = "Match album tracks to the selected rows in order" : chkMatchTracks.SetBounds(12, 12, 400, 22)
        chkSetTagsToFiles.Text = "Set tags to files" : chkSetTagsToFiles.SetBounds(12, 40, 400, 22)
        tpOptions.Controls.AddRange(New Control() {chkMatchTracks, chkSetTagsToFiles})

        tabMain.TabPages.AddRange(New TabPage() {tpAlbum, tpOptions})
        tabMain.Dock = DockStyle.Fill

        Dim buttonPanel As New Panel()
        buttonPanel.Height = 36
        buttonPanel.Dock = DockStyle.Bottom
        lblStatus.SetBounds(8, 10, 300, 20)
        btnApply.Text = "Apply" : btnApply.SetBounds(360, 5, 80, 26)
        btnApply.Enabled = False
        btnClose.Text = "Close" : btnClose.SetBounds(448, 5, 80, 26)
        buttonPanel.Controls.AddRange(New Control() {lblStatus, btnApply, btnClose})
        AddHandler buttonPanel.Resize, Sub()
                                           btnClose.Left = buttonPanel.Width - btnClose.Width - 8
                                           btnApply.Left = btnClose.Left - btnApply.Width - 8
                                       End Sub

        Me.Controls.Add(tabMain)
        Me.Controls.Add(buttonPanel)
        Me.AcceptButton = btnSearch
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
                lvTracks.Items.Add(New ListViewItem(New String() {track.TrackNumber, track.Title, track.Credit}))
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
