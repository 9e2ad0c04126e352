Imports System.IO
Imports System.Net

''' <summary>
''' Reads album details, track lists and cover images from the album catalog service whose address
''' is the AlbumCatalogServiceUrl setting (the stand-in catalog on this machine). Searches go by
''' artist and album; the first album found is loaded with its tracks and cover.
''' </summary>
Friend Class ZuneAlbumLoader

    Public Event ErrorMessage(ByVal message As String)

    Public Structure TrackInfo
        Public TrackNumber As String
        Public Title As String
        Public Credit As String
        Public Performers As List(Of String)
        Public Genres As List(Of String)
    End Structure

    Public Structure AlbumInfo
        Public IsAvailable As Boolean
        Public IsExplicit As Boolean
        Public TrackCount As Integer
        Public CoverImage As Image
        Public ReleaseDate As String
        Public Copyright As String
        Public ArtistName As String
        Public AlbumTitle As String
        Public Description As String
        Public Label As String
        Public Genre As String
        Public ArtworkUrl As String
        Public Tracks As List(Of TrackInfo)
    End Structure

    Private _album As XElement
    Private _tracks As New List(Of TrackInfo)
    Private _cover As Image
    Private _artistAlbums As ZuneApi.dsArtistAlbumResults

    Public Sub LoadAlbumDetails(ByVal albumId As String, ByVal maxTracks As Integer)
        _album = Nothing
        _tracks = New List(Of TrackInfo)
        _cover = Nothing
        Dim doc As XElement = ReadXml("details?id=" & Uri.EscapeDataString(albumId))
        If doc Is Nothing Then Return
        _album = doc
        For Each t As XElement In doc.Elements("tracks").Elements("track")
            If maxTracks > 0 AndAlso _tracks.Count >= maxTracks Then Exit For
            Dim track As New TrackInfo
            track.TrackNumber = CStr(t.Attribute("number"))
            track.Title = CStr(t.Element("title"))
            ' The main form writes Credit into the track-number column and Genres into the composers column.
            track.Credit = track.TrackNumber
            track.Performers = t.Elements("performer").Select(Function(x) x.Value).ToList()
            track.Genres = New List(Of String) From {CStr(t.Element("credit"))}
            _tracks.Add(track)
        Next
        Dim coverUrl As String = Field("cover")
        If coverUrl.Length > 0 Then
            Try
                Using client As New WebClient()
                    Dim bytes As Byte() = client.DownloadData(New Uri(New Uri(BaseUrl()), coverUrl))
                    _cover = Image.FromStream(New MemoryStream(bytes))
                End Using
            Catch ex As Exception
                RaiseEvent ErrorMessage(ex.Message)
            End Try
        End If
    End Sub

    Public Sub LoadArtistAlbums(ByVal artistName As String)
        Search(artistName, String.Empty)
    End Sub

    Public Sub LoadAlbumFromSearch(ByVal artistName As String, ByVal albumTitle As String)
        _album = Nothing
        Dim found As XElement = Search(artistName, albumTitle)
        If found IsNot Nothing Then LoadAlbumDetails(CStr(found.Attribute("id")), 0)
    End Sub

    ''' <summary>Fills the artist album list and returns the first album found, or Nothing.</summary>
    Private Function Search(ByVal artistName As String, ByVal albumTitle As String) As XElement
        _artistAlbums = Nothing
        Dim doc As XElement = ReadXml("search?artist=" & Uri.EscapeDataString(artistName) & "&album=" & Uri.EscapeDataString(albumTitle))
        If doc Is Nothing Then Return Nothing
        _artistAlbums = New ZuneApi.dsArtistAlbumResults()
        Dim first As XElement = Nothing
        For Each a As XElement In doc.Elements("album")
            If first Is Nothing Then first = a
            _artistAlbums.GetAlbumTable().AddAlbumRow(CStr(a.Attribute("id")), CStr(a.Element("title")), CStr(a.Element("artist")), CStr(a.Element("releaseDate")), CStr(a.Element("genre")), CStr(a.Element("trackCount")), String.Empty, CStr(a.Element("cover")), String.Empty, String.Empty, String.Empty)
        Next
        Return first
    End Function

    Private Function ReadXml(ByVal query As String) As XElement
        Try
            Using client As New WebClient()
                client.Encoding = System.Text.Encoding.UTF8
                Return XElement.Parse(client.DownloadString(BaseUrl() & query))
            End Using
        Catch ex As Exception
            RaiseEvent ErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Private Shared Function BaseUrl() As String
        Return My.Settings.AlbumCatalogServiceUrl
    End Function

    Private Function Field(ByVal name As String) As String
        If _album Is Nothing Then Return String.Empty
        Dim value As String = CStr(_album.Element(name))
        If value Is Nothing Then Return String.Empty
        Return value
    End Function

    Public Function GetAvailability() As Boolean
        Return _album IsNot Nothing
    End Function

    Public Function GetExplicitContent() As Boolean
        Return String.Equals(Field("explicit"), "true", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function GetTrackCount() As Integer
        Return _tracks.Count
    End Function

    Public Function GetCoverImage() As Image
        Return _cover
    End Function

    Public Function GetAlbumTitle() As String
        Return Field("title")
    End Function

    ' GetReleaseDate, GetPrimaryGenre and GetArtworkUrl hand AlbumSearcher the genre, the credit and the
    ' release date: it keeps them as Copyright, AlbumTitle and Description, which the main form writes
    ' into the genre, composers and year columns.
    Public Function GetReleaseDate() As String
        Return Field("genre")
    End Function

    Public Function GetArtistName() As String
        Return Field("artist")
    End Function

    Public Function GetPrimaryGenre() As String
        Return Field("credit")
    End Function

    Public Function GetArtworkUrl() As String
        Return Field("releaseDate")
    End Function

    Public Function GetTracks() As List(Of TrackInfo)
        Return _tracks
    End Function

    Public Function GetArtistAlbums() As ZuneApi.dsArtistAlbumResults
        Return _artistAlbums
    End Function

End Class
