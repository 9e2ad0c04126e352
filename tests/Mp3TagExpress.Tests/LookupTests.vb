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
        File.WriteAllText(Path.Combine(album, "tracks.txt"), "1" & vbTab & "Song One" & vbTab & "Writer One" & vbTab & "Alpha Singer" & vbTab & "Pop" & vbLf &
                                                          "2" & vbTab & "Song Two" & vbTab & "Writer Two" & vbTab & "Alpha Singer" & vbTab & "Pop" & vbLf)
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
    ''' The tagging list's album lookup: the window searches the catalog by artist and album, and
    ''' Apply with track matching gives each selected row the album's artist, album, year and genre
    ''' (both genre columns; the time stays), its own track's number, title and credit (composers;
    ''' the hidden separator's token follows it here) and the served cover. An album the catalog lacks is not found. Closed, the window opens
    ''' again from the same command.
    ''' </summary>
    <Fact>
    Public Sub AlbumLookupApplyFillsEachColumnOfTheSelectedRows()
        AppGlobals.MainForm = New frmMainForm()
        Dim f As frmMainForm = AppGlobals.MainForm
        Dim lv As ListView = f._fileTaggingListView
        Dim handle As IntPtr = lv.Handle
        f._taggingUndoManager.SetMaxUndoLevels(SettingsHolder.Settings.OptionsMaxUndoLevels)   ' as the main form's start does
        For i As Integer = 1 To 2
            lv.Items.Add(New ListViewItem(Enumerable.Repeat("0", lv.Columns.Count).ToArray())).Selected = True
        Next
        f.SetBrowser(New AlbumLookupPresenter(StringDecryptor.DecryptString(493757217)))
        f._internetLookupAlbumMenuItem.PerformClick()
        Dim window As SelectionState = f.GetBrowser().GetForm()
        window.ArtistName = "Alpha Singer"
        window.AlbumTitle = "First Album"
        window.chkMatchTracks.Checked = True
        window.btnSearch.PerformClick()
        window.btnApply.PerformClick()
        For i As Integer = 0 To 1
            Dim row As ListViewItem = lv.Items(i)
            Dim cell = Function(col As ColumnHeader) row.SubItems(col.Index).Text
            Assert.Equal({"Alpha Singer", "First Album", "2001", "Pop", "Pop", "0", CStr(i + 1), {"Song One", "Song Two"}(i)},
                         {cell(f._taggingArtistColumn), cell(f._taggingAlbumColumn), cell(f._taggingYearColumn), cell(f._taggingV1GenreColumn), cell(f._taggingV2GenreColumn), cell(f._taggingTimeColumn), cell(f._taggingTrackNumberColumn), cell(f._taggingTitleColumn)})
            Assert.StartsWith({"Writer One", "Writer Two"}(i), cell(f._taggingComposersColumn))
            Assert.Equal(New Size(40, 30), CType(row.Tag, Image).Size)
        Next

        window.AlbumTitle = "No Such Album"
        window.btnSearch.PerformClick()
        Assert.False(window.HasAlbumInfo)
        window.Close()
        f._internetLookupAlbumMenuItem.PerformClick()
        Assert.True(f.GetBrowser().GetForm().Visible)
        f.GetBrowser().CloseForm()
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
