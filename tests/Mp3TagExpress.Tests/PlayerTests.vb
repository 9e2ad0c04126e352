' The audio players through the program's own AudioPlayer, and the MP3 gain conversion
' through Mp3Converter, on MP3 files made at run time with Debian's sox and lame.
Imports System.Diagnostics
Imports System.Reflection

Public Class PlayerTests

    Private Shared Sub Run(ByVal exe As String, ByVal args As String)
        Dim p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .CreateNoWindow = True})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    Private Shared Function MakeMp3(ByVal seconds As Integer) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mp3te_player_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim wav As String = Path.Combine(dir, "t.wav")
        Dim mp3 As String = Path.Combine(dir, "t.mp3")
        Run("sox", "-n -r 44100 -c 2 -b 16 """ & wav & """ synth " & seconds.ToString() & " sine 440 vol 0.5")
        Run("lame", "--quiet -b 128 --tt ""Gain Song"" """ & wav & """ """ & mp3 & """")
        File.Delete(wav)
        Return mp3
    End Function

    ''' <summary>RMS of an MP3's 16-bit samples, decoded with lame --decode.</summary>
    Private Shared Function Rms(ByVal mp3 As String) As Double
        Dim wav As String = mp3 & ".dec.wav"
        Run("lame", "--quiet --decode """ & mp3 & """ """ & wav & """")
        Dim data As Byte() = File.ReadAllBytes(wav)
        Dim sum As Double = 0
        Dim n As Integer = 0
        For i As Integer = 44 To data.Length - 2 Step 2
            Dim v As Double = BitConverter.ToInt16(data, i) / 32768.0
            sum += v * v
            n += 1
        Next
        Return Math.Sqrt(sum / n)
    End Function

    ''' <summary>The player's position and meters come from its WinForms timer, so the test pumps messages.</summary>
    Private Shared Sub Pump(ByVal milliseconds As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>A button's click as the mouse raises it (PerformClick needs the form on screen).</summary>
    Private Shared Sub Click(ByVal b As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The tagging player's job: play a file (length known, position and meters moving), pause freezes the
    ''' position, resume and seek move it, the end reports 0 remaining, stop clears the meters.
    ''' </summary>
    <Fact>
    Public Sub PlayerPlaysPausesSeeksEndsAndStops()
        Dim player As New AudioPlayer()
        Dim refreshes As Integer = 0
        AddHandler player.PlaybackEnded, Sub() refreshes += 1
        player.SetVolume(50)
        player.SetFilePath(MakeMp3(3))
        player.Play(0)
        Assert.True(player.IsPlaying())
        Assert.Equal(3, player.GetLengthSeconds())

        Pump(1200)
        Assert.Equal(1, player.GetPositionSeconds())
        Assert.Equal(2, player.GetRemainingSeconds())
        Assert.True(player.GetLeftLevel() > 0)
        Assert.True(refreshes > 0)

        player.TogglePause()
        Assert.True(player.IsPaused())
        Dim frozen As Integer = player.GetPositionSeconds()
        Pump(1100)
        Assert.Equal(frozen, player.GetPositionSeconds())

        player.TogglePause()
        Assert.False(player.IsPaused())
        player.Seek(2)
        Pump(400)
        Assert.Equal(2, player.GetPositionSeconds())

        Pump(1000)
        Assert.Equal(0, player.GetRemainingSeconds())
        Assert.Equal(0, player.GetLeftLevel())

        player.Stop()
        Assert.False(player.IsPaused())
        Assert.Equal(0, player.GetRightLevel())
    End Sub

    ''' <summary>
    ''' The library's preview (frmMainForm.18 PreviewSelectedFile): the host opens its pop-up player on the
    ''' file, plays it with a moving position, and closing it raises CloseRequested.
    ''' </summary>
    <Fact>
    Public Sub PreviewPlayerOpensPlaysAndCloses()
        Dim host As New AudioPlayerHost(StringDecryptor.DecryptString(493757217))
        Dim closed As Boolean = False
        AddHandler host.CloseRequested, Sub(h) closed = True
        host.SetTrackName(MakeMp3(3))
        host.LoadAndShow()
        host.Play()
        Pump(1200)
        Dim window As FormAudioPlayerUI = Application.OpenForms.OfType(Of FormAudioPlayerUI)().Single()
        Assert.Equal("t.mp3", window.Text)
        Assert.Equal(3, window.tbPosition.Maximum)
        Assert.Equal(1, window.tbPosition.Value)
        host.CloseWindow()
        Assert.True(closed)
        Assert.Empty(Application.OpenForms.OfType(Of FormAudioPlayerUI)())
    End Sub

    ''' <summary>
    ''' The gain job's conversion: ConvertFile at volume 0.5 writes the prefixed MP3 beside the source with
    ''' about half the level and the source's tags, and removes its intermediate WAV.
    ''' </summary>
    <Fact>
    Public Sub GainConversionHalvesTheVolumeAndKeepsTheTags()
        Dim src As String = MakeMp3(2)
        Dim wav As String = src & ".tmp.wav"
        Assert.True(New Mp3Converter().ConvertFile(src, wav, 0.5F, 128))
        Dim outFile As String = Utilities.GetDirectoryPath(src) & StringDecryptor.DecryptString(493813771) & Utilities.GetFileNameFromPath(src)
        Assert.True(File.Exists(outFile))
        Assert.False(File.Exists(wav))
        Assert.InRange(Rms(outFile) / Rms(src), 0.4, 0.6)
        Using tagged As TagLib.File = TagLib.File.Create(outFile)
            Assert.Equal("Gain Song", tagged.Tag.Title)
        End Using
    End Sub

    ''' <summary>
    ''' Playlist > Save > As: frmSavePlaylist writes the playlist list's rows, in order, to the playlists
    ''' folder under the name typed plus the playlist extension. (Loading back goes through LoadPlaylist,
    ''' whose CallByName names are hidden, so the file is read here with the same BinaryFormatter.)
    ''' </summary>
    <Fact>
    Public Sub SavePlaylistDialogWritesThePlaylistRows()
        AppGlobals._paths = New AppPaths()
        AppGlobals.MainForm = New frmMainForm()
        AppGlobals.MainForm._audioPlaylistListView.Items.Add(New ListViewItem(New String() {"1", "/music/b.mp3", "Artist B"}))
        AppGlobals.MainForm._audioPlaylistListView.Items.Add(New ListViewItem(New String() {"2", "/music/a.mp3", "Artist A"}))
        Dim name As String = "t" & Guid.NewGuid().ToString("N")

        Dim dialog As New frmSavePlaylist()
        dialog.PlaylistName = name
        dialog.Show()
        dialog.btnOk.PerformClick()

        Dim saved As String = AppGlobals._paths.GetPlaylistFolder() & StringDecryptor.DecryptString(493748849) & name & StringDecryptor.DecryptString(493819571)
        Dim rows As ArrayList
        Using fs As New FileStream(saved, FileMode.Open)
            rows = CType(New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs), ArrayList)
        End Using
        File.Delete(saved)
        Assert.Equal(New String() {"/music/b.mp3", "/music/a.mp3"}, rows.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text).ToArray())
        Assert.Equal("Artist A", CType(rows(1), ListViewItem).SubItems(2).Text)
    End Sub

    ''' <summary>
    ''' The playlist tab's Save with an empty list and no saved playlist yet raises nothing and leaves
    ''' no playlist file.
    ''' </summary>
    <Fact>
    Public Sub SaveOfAnEmptyPlaylistWithNoSavedFileRaisesNothing()
        AppGlobals._paths = New AppPaths()
        AppGlobals.MainForm = New frmMainForm()
        Dim saved As String = AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493814772)
        File.Delete(saved)
        AppGlobals.MainForm._playlistSaveMenuItem.PerformClick()
        Assert.False(File.Exists(saved))
    End Sub

    ''' <summary>
    ''' The equalizer switched on before any track is open (as the settings do at start): each track Play
    ''' opens carries the ten EQ effects with the bands' gains scaled by the preamp.
    ''' </summary>
    <Fact>
    Public Sub EqualizerSwitchedOnBeforePlayReachesEachNewTrack()
        Dim player As New AudioPlayer()
        player.SetEqualizerEnabled(True)
        player.SetPreamp(5)
        player.SetBand0Gain(6)
        player.SetBand9Gain(-4)
        Dim channelField As FieldInfo = GetType(AudioPlayer).GetField("m_lngChannel", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each mp3 As String In {MakeMp3(2), MakeMp3(2)}
            player.SetFilePath(mp3)
            player.Play(0)
            Dim effects = Un4seen.Bass.Bass.GetChannel(CInt(channelField.GetValue(player))).Effects.Values.Cast(Of Un4seen.BassLib21.Bass.BASS_FXPARAMEQ)()
            Assert.Equal(New Single() {3, 0, 0, 0, 0, 0, 0, 0, 0, -2}, effects.OrderBy(Function(fx) fx.fCenter).Select(Function(fx) fx.fGain).ToArray())
        Next
        player.Stop()
    End Sub

    ''' <summary>
    ''' The playlist tab: while a track plays, Remove tracks on an earlier row and then Stop and Play raise
    ''' nothing and play the same track again; after Clear, Next, Stop and Play raise nothing either.
    ''' </summary>
    <Fact>
    Public Sub PlaylistStopAndPlayAfterRowsAreRemovedOrCleared()
        AppGlobals._paths = New AppPaths()
        AppGlobals.MainForm = New frmMainForm()
        Dim f As frmMainForm = AppGlobals.MainForm
        ' The playback buttons are wired when the form loads.
        GetType(frmMainForm).GetMethod("WireAudioPanels", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, EventArgs.Empty})
        Dim lv As ListView = f._audioPlaylistListView
        Dim handle As IntPtr = lv.Handle
        Dim files As String() = {MakeMp3(3), MakeMp3(3), MakeMp3(3)}
        For Each mp3 As String In files
            lv.Items.Add(New ListViewItem(New String() {"1", mp3, "", "", "", "", "", "", "", ""}))
        Next
        lv.Items(2).Focused = True
        Click(f._playlistControls.btnPlay)
        Assert.Equal(files(2), f.GetSearchControl().GetFilePath())

        lv.Items(0).Selected = True
        f._playlistRemoveTracksButton.PerformClick()
        Click(f._playlistControls.btnStop)
        Click(f._playlistControls.btnPlay)
        Assert.Equal(files(2), f.GetSearchControl().GetFilePath())
        Assert.True(f.GetSearchControl().IsPlaying())

        f._playlistClearButton.PerformClick()
        Click(f._playlistControls.btnNext)
        Click(f._playlistControls.btnStop)
        Click(f._playlistControls.btnPlay)
        Assert.False(f.GetSearchControl().IsPlaying())
    End Sub

End Class
