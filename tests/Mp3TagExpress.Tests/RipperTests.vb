' The CD ripper: rip tracks of a disc to tagged MP3 files, look the disc up in the CD
' database, and report a folder that cannot be written. The disc is the stand-in drive's folder of
' WAV files (MP3TE_DISC_FOLDER), made here with sox; the database is a folder of xmcd entry files
' (MP3TE_CDDB_FOLDER). Needs Debian's sox and libmp3lame0.
Imports System.Diagnostics

Public Class RipperTests
    Implements IDisposable

    Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "mp3te_ripper_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _oldDisc As String = Environment.GetEnvironmentVariable("MP3TE_DISC_FOLDER")
    Private ReadOnly _oldCddb As String = Environment.GetEnvironmentVariable("MP3TE_CDDB_FOLDER")

    ''' <summary>
    ''' A disc of three 1-second CD-audio tracks, and an empty CDDB folder.
    ''' </summary>
    Public Sub New()
        Dim disc As String = Path.Combine(_root, "disc")
        Directory.CreateDirectory(disc)
        Directory.CreateDirectory(Path.Combine(_root, "cddb"))
        For i As Integer = 1 To 3
            Dim p As Process = Process.Start(New ProcessStartInfo("sox", String.Format("-n -r 44100 -b 16 -c 2 ""{0}"" synth 1 sine {1}", Path.Combine(disc, "0" & i & ".wav"), 300 * i)) With {.UseShellExecute = False})
            p.WaitForExit()
        Next
        Environment.SetEnvironmentVariable("MP3TE_DISC_FOLDER", disc)
        Environment.SetEnvironmentVariable("MP3TE_CDDB_FOLDER", Path.Combine(_root, "cddb"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("MP3TE_DISC_FOLDER", _oldDisc)
        Environment.SetEnvironmentVariable("MP3TE_CDDB_FOLDER", _oldCddb)
        Try
            Directory.Delete(_root, True)
        Catch
        End Try
    End Sub

    Private Shared Function OpenDrive() As Ripper.CDDrive
        Dim drive As New Ripper.CDDrive
        Assert.True(drive.Open(Ripper.CDDrive.GetCDDriveLetters()(0)))
        Return drive
    End Function

    Private Shared Function Track(ByVal number As UInteger, ByVal title As String) As TrackRipper.TrackInfo
        Dim t As TrackRipper.TrackInfo
        t.Number = number
        t.Title = title
        t.Name = title
        t.IsSelected = True
        Return t
    End Function

    ''' <summary>
    ''' A ripper set up as CdRipperForm.StartRipping sets it: MP3 at the chosen bit rate, tags on,
    ''' no WAV kept.
    ''' </summary>
    Private Shared Function NewRip(ByVal folder As String, ByVal tracks As List(Of TrackRipper.TrackInfo)) As TrackRipper
        Dim rip As New TrackRipper(OpenDrive())
        rip.SetOutputDirectory(folder)
        rip.SetTracks(tracks)
        rip.SetEncodeMp3(True)
        rip.SetWriteTags(True)
        rip.SetKeepWaveFile(False)
        rip.SetEncoderSettings(New Yeti.MMedia.Mp3.Mp3WriterConfig(New WaveLib.WaveFormat(44100, 16, 2), New Yeti.Lame.BE_CONFIG(New WaveLib.WaveFormat(44100, 16, 2), 192UI)))
        rip.SetArtist("Test Artist")
        rip.SetAlbum("Test Album")
        rip.SetYear(1999)
        rip.SetGenre("Rock")
        rip.SetTrackFormat(" - ")
        Return rip
    End Function

    ''' <summary>
    ''' Ripping tracks 1 and 3 writes two MP3 files named by their titles, at the configured bit
    ''' rate, with the disc's artist/album/year/genre and the track's number and title; no WAV stays.
    ''' </summary>
    <Fact>
    Public Sub RipTwoTracksWritesTaggedMp3Files()
        Dim out As String = Path.Combine(_root, "out")
        Directory.CreateDirectory(out)
        Dim rip As TrackRipper = NewRip(out, New List(Of TrackRipper.TrackInfo) From {Track(1UI, "First Song"), Track(3UI, "Third Song")})
        Dim finished As Boolean = False
        AddHandler rip.Finished, Sub() finished = True
        rip.Start()
        Assert.True(rip._worker.Join(30000))
        Assert.True(finished)

        Assert.Equal({"First Song.mp3", "Third Song.mp3"}, Directory.GetFiles(out).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        Using f As TagLib.File = TagLib.File.Create(Path.Combine(out, "Third Song.mp3"))
            Assert.Equal(192, f.Properties.AudioBitrate)
            Assert.InRange(f.Properties.Duration.TotalSeconds, 0.9, 1.2)
            Assert.Equal("Test Artist", f.Tag.FirstPerformer)
            Assert.Equal("Test Album", f.Tag.Album)
            Assert.Equal("Third Song", f.Tag.Title)
            Assert.Equal(3UI, f.Tag.Track)
            Assert.Equal(1999UI, f.Tag.Year)
            Assert.Equal("Rock", f.Tag.FirstGenre)
        End Using
    End Sub

    ''' <summary>
    ''' The disc id the drive computes finds the entry file with that id, and the lookup hands the
    ''' entry's artist, album, year, genre and track titles to the ripper.
    ''' </summary>
    <Fact>
    Public Sub LookupReadsTheDiscEntryFromTheCddbFolder()
        Dim query As String = OpenDrive().GetCDDBQuery()
        Dim discId As String = query.Split(" "c)(2)
        Directory.CreateDirectory(Path.Combine(_root, "cddb", "rock"))
        File.WriteAllLines(Path.Combine(_root, "cddb", "rock", discId), {"# xmcd", "DISCID=" & discId, "DTITLE=Some Band / Some Album", "DYEAR=2004", "DGENRE=Rock", "TTITLE0=One", "TTITLE1=Two", "TTITLE2=Three"})

        Dim lookup As New FreedbClient(query)
        Dim errors As New List(Of String)
        Dim read As Boolean = False
        lookup.AddErrorHandler(Sub(m) errors.Add(m))
        lookup.AddReadCompleted(Sub() read = True)
        lookup.QueryAndRead()

        Assert.Empty(errors)
        Assert.True(read)
        Assert.Equal("Some Band", lookup.GetArtist())
        Assert.Equal("Some Album", lookup.GetTitle())
        Assert.Equal(2004UI, lookup.GetYear())
        Assert.Equal("Rock", lookup.GetGenre())
        Assert.Equal({"One", "Two", "Three"}, lookup.GetCdEntry().Tracks.Select(Function(t) t.Title).ToArray())
    End Sub

    ''' <summary>
    ''' The ripper window's Rip with a target folder that cannot be made shows a message, starts no
    ''' rip and sets the button back from its running state to Rip.
    ''' </summary>
    <Fact>
    Public Sub FormRipIntoFolderThatCannotBeMadeReportsAndDoesNotStart()
        Dim blocker As String = Path.Combine(_root, "blocker")
        File.WriteAllText(blocker, String.Empty)
        Using form As New CdRipperForm
            form.DiscTitle = Path.Combine(blocker, "out")
            form.GetWriteTagCheck().Checked = False
            form.GetLameCheck().Checked = True
            form.GetTrackList().Items.Add(New ListViewItem("1") With {.Checked = True})

            Dim shown As Form = Nothing
            Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
            Dim closer As New Threading.Thread(
                Sub()
                    Dim deadline As Date = Date.Now.AddSeconds(20)
                    While shown Is Nothing AndAlso Date.Now < deadline
                        Threading.Thread.Sleep(100)
                        shown = Application.OpenForms.Cast(Of Form)().Except(before).FirstOrDefault()
                    End While
                    If shown IsNot Nothing Then shown.Invoke(New MethodInvoker(AddressOf shown.Close))
                End Sub) With {.IsBackground = True}
            closer.Start()
            form.GetRipButton().PerformClick()
            closer.Join()

            Assert.NotNull(shown)
            Assert.Null(form.GetRipTask())
            Assert.Equal(StringDecryptor.DecryptString(493838811), form.GetRipButton().Text)
        End Using
    End Sub

    ''' <summary>
    ''' The rip's track list is saved as "album - artist.m3u"; an album with a slash in its name gets
    ''' the same sanitized name as the rip's folders.
    ''' </summary>
    <Fact>
    Public Sub TrackListOfAnAlbumWithASlashInItsNameIsSaved()
        Using form As New CdRipperForm
            Dim lines As New Collection()
            lines.Add("01 One.mp3")
            GetType(CdRipperForm).GetMethod("SaveTrackListFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {_root, lines, "Live 1/2", "Band"})
            Assert.Equal("01 One.mp3", File.ReadAllText(Path.Combine(_root, "Live 1-2 - Band.m3u")).Trim())
        End Using
    End Sub

End Class
