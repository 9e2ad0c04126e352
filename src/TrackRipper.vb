''' <summary>
''' Rips the selected tracks of an audio CD to WAV files on a background thread, and can encode them
''' to MP3 and write ID3 tags. The caller sets the options through the Set methods, then calls
''' Start, which runs DoIt on the worker thread. For each selected track, DoIt raises TrackStarting
''' and builds the output paths, asking before it overwrites a file. It then reads the track from
''' the drive, with WriteCdData feeding each block into the shared m_Writer, then converts, tags and
''' cleans up. Cancel sets m_AbortAll, which the progress callback, the encode loop and the track
''' loop all poll. All events are raised on the worker thread, not on the caller's thread.
''' </summary>
Friend NotInheritable Class TrackRipper

    ''' <summary>
    ''' Created once in the constructor, and a .NET thread can be started only once, so each rip
    ''' needs a new TrackRipper.
    ''' </summary>
    Friend _worker As Threading.Thread
    Private m_Drive As Ripper.CDDrive = Nothing
    Private m_WriterCfg As Yeti.MMedia.Mp3.Mp3WriterConfig = Nothing
    ''' <summary>
    ''' Shared between DoIt and WriteCdData: it holds the wave writer of the track being read, and
    ''' DoIt sets it back to Nothing when the track ends, so any late callback writes nothing.
    ''' </summary>
    Private m_Writer As Yeti.MMedia.WaveWriter = Nothing
    ''' <summary>
    ''' Counts tracks that reached TrackCompleted during this run, including tracks skipped because
    ''' the user declined to overwrite; it is passed on as FileCount.
    ''' </summary>
    Private cnv_file As Integer = 0

    Public Event Started As StartedHandler
    Public Event Finished As FinishedHandler
    Public Event TrackStarting As TrackStartingHandler
    Public Event TrackCompleted As TrackCompletedHandler

    ''' <summary>
    ''' Set by Cancel from another thread, or by DoIt when a track throws; once set, it is never
    ''' cleared.
    ''' </summary>
    Private m_AbortAll As Boolean = False
    Private m_OutputName As String = String.Empty
    Private m_OutputDirectory As String = String.Empty
    ''' <summary>
    ''' DoIt iterates this list once, and only entries with IsSelected are ripped.
    ''' </summary>
    Private m_TracksToRip As Generic.List(Of TrackInfo)
    Private m_UseEncodedNames As Boolean = False
    Private m_PrefixTrackNumber As Boolean = False
    Private m_Overwrite As Boolean = False
    Private m_LogProgress As Boolean
    Private m_CreateFolders As Boolean = False
    Private m_EncodeMp3 As Boolean = False
    Private m_WriteTags As Boolean = False
    Private m_KeepWaveFile As Boolean
    Private m_ReadOffset As UInteger
    Private m_IsRunning As Boolean = False
    ''' <summary>
    ''' Encoder settings used for every MP3 that the two-argument ConvertTrack writes.
    ''' </summary>
    Private m_eCBR As Yeti.MMedia.Mp3.Mp3WriterConfig = Nothing
    Private m_TagArtist As String = String.Empty
    Private m_TagAlbum As String = String.Empty
    Private m_TagYear As UInteger = 0
    Private m_TagGenre As String = String.Empty
    Private m_TagPic As Image = Nothing
    ''' <summary>
    ''' Composite format string appended to the Step11 resource and formatted with the track number;
    ''' for example, "{0:00} - " turns track 3 into the resource text followed by "03 - ".
    ''' </summary>
    Private m_TrackFormat As String = String.Empty

    Public Structure TrackInfo
        Dim Number As UInteger
        Dim Name As String
        Dim Title As String
        Dim IsSelected As Boolean
    End Structure

    Public Delegate Sub TrackStartingHandler(ByVal trackNr As UInteger)
    ''' <summary>
    ''' Wav_file and mp3_file are the paths built for the track, even when no file was written;
    ''' bOverFlow carries DoIt's fileExist, which is true when the user chose not to overwrite an
    ''' existing MP3.
    ''' </summary>
    Public Delegate Sub TrackCompletedHandler(ByVal trackNr As UInteger, ByVal Wav_file As String, ByVal mp3_file As String, ByVal FileCount As Integer, ByVal bOverFlow As Boolean)
    Public Delegate Sub FinishedHandler()
    Public Delegate Sub StartedHandler()

    ''' <summary>
    ''' The thread is only created here and does not run until Start.
    ''' </summary>
    Public Sub New(ByVal drive As Ripper.CDDrive)
        _worker = New Threading.Thread(AddressOf DoIt)
        m_Drive = drive
    End Sub

    Public Function GetCancelRequested() As Boolean
        Return m_AbortAll
    End Function

    Public Function GetOutputName() As String
        Return m_OutputName
    End Function

    Public Sub SetOutputName(ByVal value As String)
        m_OutputName = value
    End Sub

    Public Function GetOutputDirectory() As String
        Return m_OutputDirectory
    End Function

    Public Sub SetOutputDirectory(ByVal value As String)
        m_OutputDirectory = value
    End Sub

    Public Function GetTracks() As Generic.List(Of TrackInfo)
        Return m_TracksToRip
    End Function

    Public Sub SetTracks(ByVal value As Generic.List(Of TrackInfo))
        m_TracksToRip = value
    End Sub

    Public Function GetUseEncodedNames() As Boolean
        Return m_UseEncodedNames
    End Function

    Public Sub SetUseEncodedNames(ByVal value As Boolean)
        m_UseEncodedNames = value
    End Sub

    Public Function GetPrefixTrackNumber() As Boolean
        Return m_PrefixTrackNumber
    End Function

    Public Sub SetPrefixTrackNumber(ByVal value As Boolean)
        m_PrefixTrackNumber = value
    End Sub

    Public Function GetOverwrite() As Boolean
        Return m_Overwrite
    End Function

    Public Sub SetOverwrite(ByVal value As Boolean)
        m_Overwrite = value
    End Sub

    Public Function GetLogProgress() As Boolean
        Return m_LogProgress
    End Function

    Public Sub SetLogProgress(ByVal value As Boolean)
        m_LogProgress = value
    End Sub

    Public Function GetCreateFolders() As Boolean
        Return m_CreateFolders
    End Function

    Public Sub SetCreateFolders(ByVal value As Boolean)
        m_CreateFolders = value
    End Sub

    Public Function GetEncodeMp3() As Boolean
        Return m_EncodeMp3
    End Function

    Public Sub SetEncodeMp3(ByVal value As Boolean)
        m_EncodeMp3 = value
    End Sub

    Public Function GetWriteTags() As Boolean
        Return m_WriteTags
    End Function

    Public Sub SetWriteTags(ByVal value As Boolean)
        m_WriteTags = value
    End Sub

    Public Function GetKeepWaveFile() As Boolean
        Return m_KeepWaveFile
    End Function

    Public Sub SetKeepWaveFile(ByVal value As Boolean)
        m_KeepWaveFile = value
    End Sub

    Public Function GetReadOffset() As UInteger
        Return m_ReadOffset
    End Function

    Public Sub SetReadOffset(ByVal value As UInteger)
        m_ReadOffset = value
    End Sub

    Public Function GetIsRunning() As Boolean
        Return m_IsRunning
    End Function

    Public Sub SetIsRunning(ByVal value As Boolean)
        m_IsRunning = value
    End Sub

    Public Function GetEncoderSettings() As Yeti.MMedia.Mp3.Mp3WriterConfig
        Return m_eCBR
    End Function

    Public Sub SetEncoderSettings(ByVal value As Yeti.MMedia.Mp3.Mp3WriterConfig)
        m_eCBR = value
    End Sub

    Public Function GetArtist() As String
        Return m_TagArtist
    End Function

    Public Sub SetArtist(ByVal value As String)
        m_TagArtist = value
    End Sub

    Public Function GetAlbum() As String
        Return m_TagAlbum
    End Function

    Public Sub SetAlbum(ByVal value As String)
        m_TagAlbum = value
    End Sub

    Public Function GetYear() As UInteger
        Return m_TagYear
    End Function

    Public Sub SetYear(ByVal value As UInteger)
        m_TagYear = value
    End Sub

    Public Function GetGenre() As String
        Return m_TagGenre
    End Function

    Public Sub SetGenre(ByVal value As String)
        m_TagGenre = value
    End Sub

    Public Function GetCoverImage() As Image
        Return m_TagPic
    End Function

    Public Sub SetCoverImage(ByVal value As Image)
        m_TagPic = value
    End Sub

    Public Function GetTrackFormat() As String
        Return m_TrackFormat
    End Function

    Public Sub SetTrackFormat(ByVal value As String)
        m_TrackFormat = value
    End Sub

    ''' <summary>
    ''' Calling this a second time throws, because the thread has already been started.
    ''' </summary>
    Public Sub Start()
        _worker.Start()
    End Sub

    ''' <summary>
    ''' Cancel only requests a stop: the drive read is cancelled at its next progress callback,
    ''' encoding stops after the current buffer, and DoIt leaves its loop after the current track.
    ''' </summary>
    Public Sub Cancel()
        m_AbortAll = True
    End Sub

    Private Sub DoIt()
        RaiseEvent Started()
        For Each track As TrackInfo In m_TracksToRip

            If track.IsSelected Then
                RaiseEvent TrackStarting(track.Number)

                Dim trackNumber As UInteger = track.Number
                Dim Dm As String = track.Title
                Dim tagTitle As String = Dm
                Dim namItem As String = String.Empty

                ' A blank or all-space title becomes "Track" followed by the number, so track 7
                ' gives "Track7"; any other title is passed through the sanitizer before it is
                ' used as a file name.
                If (Len(Trim(Dm)) = 0) Then
                    Dm = String.Format("Track{0}", trackNumber)
                Else
                    Dm = PathUtil.SanitizeFileName(Dm)
                End If

                Dim folder As String = GetOutputDirectory()
                Dim MP3_File_ As String = String.Empty
                Dim MP3_File_2 As String = String.Empty
                Dim fileExist As Boolean

                ' Both paths share the same stem and differ only in extension; with encoded names,
                ' the Step11 and m_TrackFormat prefix comes before the name.
                If GetUseEncodedNames() Then
                    MP3_File_ = folder & "\" & String.Format(My.Resources.Step11 & m_TrackFormat, trackNumber) & Dm & ".wav"
                    MP3_File_2 = folder & "\" & String.Format(My.Resources.Step11 & m_TrackFormat, trackNumber) & Dm & ".mp3"
                Else
                    MP3_File_ = folder & "\" & Dm & ".wav"
                    MP3_File_2 = folder & "\" & Dm & ".mp3"
                End If

                ' Only the MP3 path decides whether to ask: answering No skips the track entirely,
                ' while Yes deletes the MP3 and any WAV with the same stem.
                fileExist = False
                If IO.File.Exists(MP3_File_2) Then
                    Dim response = MsgBox(MP3_File_2 & My.Resources.MsgFileExist, MsgBoxStyle.YesNo, My.Resources.MsgFileExist1)
                    If (response = MsgBoxResult.No) Then
                        fileExist = True
                    Else
                        Kill(MP3_File_2)
                        If IO.File.Exists(MP3_File_) Then
                            Kill(MP3_File_)
                        End If
                    End If
                Else
                    ' With no MP3 present, an old WAV is deleted only when KeepWaveFile is set;
                    ' otherwise FileMode.Create below truncates it.
                    If GetKeepWaveFile() Then
                        If IO.File.Exists(MP3_File_) Then
                            Kill(MP3_File_)
                        End If
                    End If
                End If

                If Not fileExist Then
                    Try
                        ' The disc stays locked through the read and the conversions, and the
                        ' outer Finally unlocks it even when something below throws.
                        m_Drive.LockCD()
                        Try
                            ' CD audio is fixed at 44100 Hz, 16-bit stereo, so the WAV format is
                            ' set here rather than read from the disc.
                            Dim format As New WaveLib.WaveFormat(44100, 16, 2)
                            Dim output As IO.Stream = New IO.FileStream(MP3_File_, IO.FileMode.Create, IO.FileAccess.Write)
                            Try
                                ' Stored in the field so that WriteCdData, called back by
                                ' ReadTrack, writes into this track's file.
                                Me.m_Writer = New Yeti.MMedia.WaveWriter(output, format)
                                Try
                                    Dim startTime As DateTime = DateTime.Now()
                                    ' ReadTrack pushes blocks to WriteCdData and reports to
                                    ' Ripper_OnProgress; only a result greater than zero counts as
                                    ' success, and otherwise the partial WAV is deleted.
                                    If m_Drive.ReadTrack(CInt(trackNumber), AddressOf Me.WriteCdData, AddressOf Me.Ripper_OnProgress) > 0 Then
                                        Dim duration As TimeSpan = (DateTime.Now() - startTime)
                                        Dim overallSpeed As Double = ((m_Drive.TrackSize(CInt(trackNumber)) / duration.TotalSeconds) / format.nAvgBytesPerSec)
                                        ' The WAV is closed before it is reopened for conversion;
                                        ' the Finally blocks below close it again.
                                        m_Writer.Close() : output.Close()
                                        ' On cancel, the partial WAV and any MP3 at the target
                                        ' path are deleted here.
                                        If m_AbortAll Then
                                            m_Drive.UnLockCD()
                                            If Len(Dir(MP3_File_, FileAttribute.Normal)) > 0 Then Kill(MP3_File_)
                                            If Len(Dir(MP3_File_2, FileAttribute.Normal)) > 0 Then Kill(MP3_File_2)
                                        End If
                                        ' namItem starts empty for every track, so the
                                        ' one-argument ConvertTrack runs once per successful read.
                                        If namItem.Length = 0 Then
                                            namItem = MP3_File_
                                            ConvertTrack(namItem)
                                        End If
                                        If GetEncodeMp3() Then
                                            ' Tags are written only when encoding returns True;
                                            ' the number prefix is added to the tag title, not to
                                            ' the file name.
                                            If Not fileExist AndAlso ConvertTrack(MP3_File_, MP3_File_2) AndAlso GetWriteTags() Then
                                                If GetPrefixTrackNumber() Then
                                                    tagTitle = String.Format(My.Resources.Step11 & m_TrackFormat, trackNumber) & tagTitle
                                                End If
                                                SetConTraxTags(MP3_File_2, trackNumber, tagTitle)
                                            End If

                                            ' Without KeepWaveFile the WAV is deleted after
                                            ' encoding, and a failed delete is ignored.
                                            If Not GetKeepWaveFile() Then
                                                Try
                                                    Kill(MP3_File_)
                                                Catch excp2 As Exception
                                                    Application.DoEvents()
                                                End Try
                                            End If
                                        End If
                                    Else
                                        m_Writer.Close() : output.Close()
                                        If Len(Dir(MP3_File_, FileAttribute.Normal)) > 0 Then Kill(MP3_File_)
                                    End If
                                    ' On cancel, the loop is left here after the Finally blocks
                                    ' close the writer and unlock the drive, so this track raises
                                    ' no TrackCompleted.
                                    If m_AbortAll Then Exit For
                                Catch excp As Exception
                                    If Not GetKeepWaveFile() Then
                                        Try
                                            Kill(MP3_File_)
                                        Catch excp2 As Exception
                                            Application.DoEvents()
                                        End Try
                                    End If
                                Finally
                                    ' Clearing the field turns any later WriteCdData call into a
                                    ' no-op.
                                    m_Writer.Close() : m_Writer = Nothing
                                End Try
                            Finally
                                output.Close()
                            End Try
                        Finally
                            m_Drive.UnLockCD()
                        End Try
                    Catch ex As Exception
                        ' A track that cannot be written (for example a folder that cannot be written) is
                        ' reported, and the rip stops as on cancel.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        ' This makes the check at the end of the loop stop the rip after
                        ' TrackCompleted is raised for this track.
                        m_AbortAll = True
                    Finally
                    End Try
                End If

                cnv_file += 1
                RaiseEvent TrackCompleted(track.Number, MP3_File_, MP3_File_2, cnv_file, fileExist)
            End If
            If m_AbortAll Then Exit For
        Next
        ' Raised whether the loop ran to the end or stopped on cancel or error.
        RaiseEvent Finished()
    End Sub

    ''' <summary>
    ''' Opens the WAV only to build an MP3 config from its format into m_WriterCfg; any error, such
    ''' as an unreadable file, is swallowed.
    ''' </summary>
    Private Sub ConvertTrack(ByVal wavFilePath As String)
        Try
            Dim wav As WaveLib.WaveStream = New WaveLib.WaveStream(wavFilePath)
            Try
                m_WriterCfg = New Yeti.MMedia.Mp3.Mp3WriterConfig(wav.Format)
            Finally
                wav.Close()
            End Try
        Catch Excp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the first DataSize bytes of each block to the current track's writer, and drops the
    ''' data when no writer is set.
    ''' </summary>
    Public Sub WriteCdData(ByVal sender As Object, ByVal e As Ripper.DataReadEventArgs)
        If m_Writer IsNot Nothing Then
            m_Writer.Write(e.Data, 0, CInt(e.DataSize))
        End If
    End Sub

    ''' <summary>
    ''' Encodes the WAV into the MP3 buffer by buffer, using m_eCBR. It returns True only when the
    ''' whole stream was written with no exception and no cancel. After a cancel or an exception,
    ''' the partial MP3 is deleted.
    ''' </summary>
    Private Function ConvertTrack(ByVal wavFilePath As String, ByVal mp3FilePath As String) As Boolean
        Try
            Try
                Dim wav As WaveLib.WaveStream = New WaveLib.WaveStream(wavFilePath)
                Try
                    m_WriterCfg = m_eCBR
                    Dim writer As Yeti.MMedia.Mp3.Mp3Writer = New Yeti.MMedia.Mp3.Mp3Writer(New IO.FileStream(mp3FilePath, IO.FileMode.Create), m_WriterCfg)
                    Try
                        Dim buff As Byte() = New Byte((writer.OptimalBufferSize) - 1) {}
                        Dim actualRead As Integer = 0
                        Dim totalWritten As Integer = 0
                        Dim sourceLength As Long = wav.Length
                        ' Swap stores the count returned by Read into actualRead and returns it,
                        ' so the loop ends when Read returns 0 at the end of the stream.
                        Do While Swap(Of Integer)(actualRead, wav.Read(buff, 0, buff.Length)) > 0
                            writer.Write(buff, 0, actualRead)
                            totalWritten = (totalWritten + actualRead)
                            If m_AbortAll Then Exit Do
                        Loop
                    Finally
                        writer.Close()
                    End Try
                Finally
                    wav.Close()
                End Try
            Finally
                ' This runs after both streams are closed, so a cancelled MP3 can be deleted.
                If (m_AbortAll AndAlso (Len(Dir(mp3FilePath, FileAttribute.Normal)) > 0)) Then Kill(mp3FilePath)
            End Try
        Catch Excp As Exception
            If Len(Dir(mp3FilePath, FileAttribute.Normal)) > 0 Then Kill(mp3FilePath)
            Return False
        End Try
        ' Cancel is checked again so that the caller does not tag a file that the Finally above
        ' has just deleted.
        If m_AbortAll Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Assigns b to a by reference and returns b, letting a loop condition store a value and test
    ''' it in one expression.
    ''' </summary>
    Private Shared Function Swap(Of T)(ByRef a As T, ByVal b As T) As T
        a = b
        Return b
    End Function

    ''' <summary>
    ''' Its only effect is to set CancelRead once Cancel has been called; the Or keeps any cancel
    ''' the reader already requested.
    ''' </summary>
    Private Sub Ripper_OnProgress(ByVal sender As Object, ByVal e As Ripper.ReadProgressEventArgs)
        Dim percentage As ULong = Convert.ToUInt64(CDec(e.BytesRead) * 100L / CDec(e.Bytes2Read))
        e.CancelRead = e.CancelRead Or m_AbortAll
    End Sub

    ''' <summary>
    ''' Writes ID3v1 and ID3v2 tags to the MP3. ID3v1 text is cut to 30 characters and trimmed, so a
    ''' 40-character album keeps its first 30, while ID3v2 gets the full strings. It returns an
    ''' empty string on success or a "Tag error:" message, which DoIt ignores.
    ''' </summary>
    Private Function SetConTraxTags(ByVal priFileName As String, ByVal trackNumber As UInteger, ByVal title As String) As String
        Dim mp3F As TagLib.File
        Dim mp3Tag1 As TagLib.Id3v1.Tag
        Dim mp3Tag2 As TagLib.Id3v2.Tag
        Dim priStr() As String
        Try
            mp3F = TagLib.File.Create(priFileName)
            ' Passing True creates each tag type when the file has none.
            mp3Tag1 = DirectCast(mp3F.GetTag(TagLib.TagTypes.Id3v1, True), TagLib.Id3v1.Tag)
            mp3Tag2 = DirectCast(mp3F.GetTag(TagLib.TagTypes.Id3v2, True), TagLib.Id3v2.Tag)
            ReDim priStr(0)
            priStr(0) = Trim(Left(m_TagArtist, 30))
            mp3Tag1.Performers = priStr
            mp3Tag1.Album = Trim(Left(m_TagAlbum, 30))
            ' Track number and year are set only when greater than zero, so a zero leaves the
            ' field untouched.
            If trackNumber > 0 Then mp3Tag1.Track = trackNumber
            mp3Tag1.Title = Trim(Left(title, 30))
            If m_TagYear > 0 Then mp3Tag1.Year = m_TagYear
            ' The ID3v1 genre is set only when not empty and errors are ignored, whereas the ID3v2
            ' genre below is always set, even to an empty string.
            If m_TagGenre.Length > 0 Then
                Try
                    ReDim priStr(0)
                    priStr(0) = m_TagGenre
                    mp3Tag1.Genres = priStr
                Catch
                End Try
            End If

            ReDim priStr(0)
            priStr(0) = m_TagArtist
            mp3Tag2.Performers = priStr
            mp3Tag2.Album = m_TagAlbum
            If trackNumber > 0 Then mp3Tag2.Track = trackNumber
            mp3Tag2.Title = title
            If m_TagYear > 0 Then mp3Tag2.Year = m_TagYear

            ReDim priStr(0)
            priStr(0) = m_TagGenre
            mp3Tag2.Genres = priStr

            ' The cover is cloned, saved as JPEG in memory and attached as the single front cover
            ' through the file's combined Tag; any picture error is ignored and tagging continues.
            If Me.m_TagPic IsNot Nothing Then
                Try
                    Dim imgPhoto As Image = DirectCast(m_TagPic.Clone, Image)
                    Dim picByte As TagLib.ByteVector
                    Using ms As New System.IO.MemoryStream
                        imgPhoto.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                        picByte = New TagLib.ByteVector(ms.ToArray)
                    End Using
                    Dim newPic As New TagLib.Picture(picByte)
                    Dim p(0) As TagLib.IPicture
                    p(0) = newPic
                    mp3F.Tag.Pictures = p
                    mp3F.Tag.Pictures(0).Type = TagLib.PictureType.FrontCover
                    If imgPhoto IsNot Nothing Then imgPhoto.Dispose()
                Catch ex As Exception
                End Try
            End If
            ' Save writes both tags back to the file, and failures reach the outer Catch.
            mp3F.Save()
        Catch ex As Exception
            Return "Tag error: " & ex.Message
        End Try
        Return String.Empty
    End Function

End Class
