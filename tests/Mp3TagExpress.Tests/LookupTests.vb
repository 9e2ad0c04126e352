' Online lookups: album details and cover through AlbumSearcher/ZuneAlbumLoader, and
' lyrics through GenreLookup/LyricsFetcher (the LyricWiki SOAP proxy and the web search), all
' against the stand-in server stubs/LookupServer (built by .ci/test), started here on a free port
' with data made at run time.
Imports System.Diagnostics
Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Makes the server's data folder, starts stubs/LookupServer on a free port of 127.0.0.1 and points
''' the program's lookup settings at it; Dispose stops the server and restores the settings.
''' </summary>
Public Class LookupServerFixture
    Implements IDisposable

    Public ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "mp3te_lookup_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _server As Process
    Private ReadOnly _oldSettings As New Dictionary(Of String, Object)
    Private Shared ReadOnly SettingNames As String() = {"AlbumCatalogServiceUrl", "LyricsSearchUrl", "Mp3TagExpress_com_wikia_lyrics_LyricWiki"}

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Data, "lyrics"))
        File.WriteAllText(Path.Combine(Data, "lyrics", "Alpha Singer - Song One.txt"), "Counting stars" & vbLf & "above the town")
        Dim album As String = Path.Combine(Data, "albums", "Alpha Singer - First Album")
        Directory.CreateDirectory(album)
        File.WriteAllText(Path.Combine(album, "album.xml"), "<album><artist>Alpha Singer</artist><title>First Album</title><releaseDate>2001-05-01</releaseDate><genre>Pop</genre><copyright>2001 Alpha</copyright><description>d</description><explicit>false</explicit></album>")
        File.WriteAllText(Path.Combine(album, "tracks.txt"), "1" & vbTab & "Song One" & vbTab & "Alpha Singer" & vbTab & "Alpha Singer" & vbTab & "Pop" & vbLf &
                                                          "2" & vbTab & "Song Two" & vbTab & "Alpha Singer" & vbTab & "Alpha Singer" & vbTab & "Pop" & vbLf)
        Using cover As New Bitmap(40, 30)
            cover.Save(Path.Combine(album, "cover.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using

        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' <repo>/tests/Mp3TagExpress.Tests/bin/Debug/net48/<tests dll>
        Dim repo As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(LookupServerFixture).Assembly.Location), "..", "..", "..", "..", ".."))
        Dim exe As String = Path.Combine(repo, "stubs", "LookupServer", "bin", "Debug", "net48", "LookupServer.exe")
        _server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}", exe, Data, port)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server writes its first line once it listens; later lines (one per request) are drained.
        If _server.StandardOutput.ReadLine() Is Nothing Then
            _server.Kill()
            Throw New InvalidOperationException("LookupServer did not start: " & exe)
        End If
        Dim drain As New Threading.Thread(Sub() _server.StandardOutput.ReadToEnd())
        drain.IsBackground = True
        drain.Start()

        Dim base As String = "http://127.0.0.1:" & port & "/"
        Dim values As String() = {base & "albums/", base & "search", base & "lyrics/soap"}
        For i As Integer = 0 To SettingNames.Length - 1
            _oldSettings(SettingNames(i)) = Global.Mp3TagExpress.My.MySettings.Default(SettingNames(i))
            Global.Mp3TagExpress.My.MySettings.Default(SettingNames(i)) = values(i)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name As String In SettingNames
            Global.Mp3TagExpress.My.MySettings.Default(name) = _oldSettings(name)
        Next
        If Not _server.HasExited Then _server.Kill()
        _server.WaitForExit()
        Directory.Delete(Data, True)
    End Sub

End Class

Public Class LookupTests
    Implements IClassFixture(Of LookupServerFixture)

    Public Sub New(ByVal server As LookupServerFixture)
    End Sub

    ''' <summary>
    ''' Batch artwork and the album lookup window search by artist and album: the album is found with
    ''' its tracks and the served cover, its fields stored as AlbumSearcher stores them (title in
    ''' ReleaseDate, genre in AlbumTitle, the release date in Description, whose first four
    ''' characters the main form writes into the year column). An album the catalog lacks is not found.
    ''' </summary>
    <Fact>
    Public Sub AlbumSearchLoadsDetailsTracksAndCover()
        Dim searcher As New AlbumSearcher()
        Assert.True(searcher.SearchAlbums("Alpha Singer", "First Album"))
        Dim album As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
        Assert.True(album.IsAvailable)
        Assert.Equal("Alpha Singer", album.ArtistName)
        Assert.Equal("First Album", album.ReleaseDate)
        Assert.Equal("Pop", album.AlbumTitle)
        Assert.Equal("2001", Strings.Left(album.Description, 4))
        Assert.Equal(New String() {"Song One", "Song Two"}, album.Tracks.Select(Function(t) t.Title).ToArray())
        Assert.Equal("Pop", album.Tracks(1).Genres(0))
        Assert.Equal(New Size(40, 30), album.CoverImage.Size)

        Assert.False(searcher.SearchAlbums("Alpha Singer", "No Such Album"))
        Assert.False(searcher.GetSearchParams().IsAvailable)
        Assert.Null(searcher.GetSearchParams().CoverImage)
    End Sub

    ''' <summary>
    ''' The lyrics window's and batch lyrics' lookup: LyricWiki knows the stored song and not another;
    ''' a song neither LyricWiki nor the web search knows ends with an empty result ("not found").
    ''' For the stored song GetLyrics reaches Encoding.GetEncoding with a hidden name
    ''' (LyricsFetcher.vb), which throws for the stand-in token; the callers catch it.
    ''' </summary>
    <Fact>
    Public Sub LyricsLookupFindsStoredSongAndEndsNotFoundForOthers()
        Using fetcher As New LyricsFetcher()
            Assert.Equal(LyricsFetcher.LyricsStatus.SearchOK, fetcher.CheckSongExists("alpha singer", "Song One"))
            Assert.Equal(LyricsFetcher.LyricsStatus.SearchKO, fetcher.CheckSongExists("Alpha Singer", "No Such Song"))
        End Using

        Dim missing As New GenreLookup("Alpha Singer", "No Such Song")
        missing.LookupGenre()
        Assert.Equal(String.Empty, missing.Genre())

        Assert.Throws(Of ArgumentException)(Sub() Call New GenreLookup("Alpha Singer", "Song One").LookupGenre())
    End Sub

End Class
