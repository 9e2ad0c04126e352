' Converts a list of audio files on a background thread and copies each source's tags and cover
' art to the new file. Start runs ProccessMP3Thread on a new thread. That method raises the
' started callbacks and passes each listed item with a matching extension to ConvertFile. It
' reports a running count to the progress callbacks after every item and then raises the finished
' callbacks. ConvertFile uses NAudio to decode the source into a 16-bit wave file at the volume
' from SetVolume, then CreateFile encodes that wave with the Yeti Mp3Writer. After that, metaCpy
' and SaveTagPicture copy the tags and the front cover. Every callback runs on the worker thread,
' not the caller's.
Imports NAudio
Imports NAudio.Wave
Imports NAudio.Wave.SampleProviders
Imports Yeti.MMedia.Mp3
Imports TagLib
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices
Friend NotInheritable Class Mp3Converter

#Region "Variables"
    Public Delegate Sub FinishedHandler()
    Public Delegate Sub StartedHandler()
    Public Delegate Sub ProgressHandler(ByVal processNumber As Integer)
    ''' <summary>
    ''' These are multicast lists built by the Add/Remove methods. Before invoking one, the worker
    ''' copies it to a local, so a removal on another thread cannot make it Nothing between the
    ''' check and the call.
    ''' </summary>
    Private startedDelegate As StartedHandler
    Private progressDelegate As ProgressHandler
    Private finishedDelegate As FinishedHandler
    Private mThread As System.Threading.Thread = Nothing
    ''' <summary>
    ''' Set by Stop and read by the worker loop and by the read loop in CreateFileWithEditor.
    ''' Nothing in the class sets it back to False.
    ''' </summary>
    Private cancel As Boolean = False
    ''' <summary>
    ''' Each item's Title is used as the source path, and its DiscId is what ConvertFile receives as
    ''' the bitrate.
    ''' </summary>
    Private _convertList As List(Of ResultsDialog.ResultItem)
    Private _volume As Single
#End Region

#Region "Events"
    ''' <summary>
    ''' Synchronized locks on the instance, so Add and Remove calls made at the same time cannot
    ''' lose a handler during the read-combine-write of the field.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddStartedHandler(ByVal handler As StartedHandler)
        startedDelegate = CType([Delegate].Combine(startedDelegate, handler), StartedHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveStartedHandler(ByVal handler As StartedHandler)
        startedDelegate = CType([Delegate].Remove(startedDelegate, handler), StartedHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddProgressHandler(ByVal handler As ProgressHandler)
        progressDelegate = CType([Delegate].Combine(progressDelegate, handler), ProgressHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveProgressHandler(ByVal handler As ProgressHandler)
        progressDelegate = CType([Delegate].Remove(progressDelegate, handler), ProgressHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddFinishedHandler(ByVal handler As FinishedHandler)
        finishedDelegate = CType([Delegate].Combine(finishedDelegate, handler), FinishedHandler)
    End Sub
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveFinishedHandler(ByVal handler As FinishedHandler)
        finishedDelegate = CType([Delegate].Remove(finishedDelegate, handler), FinishedHandler)
    End Sub
#End Region

#Region "Properties"
    Public Function GetItems() As List(Of ResultsDialog.ResultItem)
        Return _convertList
    End Function
    Public Sub SetItems(ByVal list As List(Of ResultsDialog.ResultItem))
        _convertList = list
    End Sub
    Public Function GetVolume() As Single
        Return _volume
    End Function
    Public Sub SetVolume(ByVal vol As Single)
        _volume = vol
    End Sub
#End Region

#Region "Thread"

    ''' <summary>
    ''' Each call starts another thread over the same list and flag; nothing waits for or checks a
    ''' run that is already going.
    ''' </summary>
    Public Sub Start()

        mThread = New System.Threading.Thread(AddressOf ProccessMP3Thread)
        mThread.Start()
    End Sub
    Public Sub [Stop]()
        cancel = True
    End Sub
    Private Sub ProccessMP3Thread()
        Dim n As Integer = 0

        Dim started As StartedHandler = startedDelegate
        If started IsNot Nothing Then started.Invoke()

        ' SetItems must be called before Start; otherwise the For Each over Nothing throws on the
        ' worker thread.
        For Each item In _convertList
            ' Cancellation is checked only between items, so a file that is already converting
            ' runs to the end.
            If cancel Then Exit For
            Dim filepath As String = item.Title
            ' The intermediate wave path is the source path without its extension plus a fixed
            ' suffix. ConvertFile deletes that file again.
            Dim output As String = Utilities.GetNameWithoutExtension(filepath) & StringDecryptor.DecryptString(493839016)
            ' Only the extension is lower-cased before it is compared. Items that don't match are
            ' skipped but still counted for progress.
            If LCase(Utilities.GetExtension(filepath)) = StringDecryptor.DecryptString(493760254) Then
                ' Any exception for a single file is swallowed, so one bad file neither stops the
                ' batch nor shows in the progress count.
                Try
                    ConvertFile(filepath, output, _volume, item.DiscId)
                Catch ex As Exception

                End Try
            End If
            ' n counts every item visited, so with 10 items the progress callbacks receive 1
            ' through 10 unless Stop ends the loop early.
            n += 1
            Dim progress As ProgressHandler = progressDelegate
            If progress IsNot Nothing Then progress.Invoke(n)
        Next

        Dim finished As FinishedHandler = finishedDelegate
        If finished IsNot Nothing Then finished.Invoke()
    End Sub
#End Region

#Region "Convert Audio File"
    ''' <summary>
    ''' Returns True only when both encoding and tag copying succeed. A CreateFile failure or a
    ''' failed tag copy gives False. Errors in the decode stage propagate unchanged, while errors
    ''' after it are rethrown with a fixed prefix before the message.
    ''' </summary>
    Public Function ConvertFile(ByVal filepath As String, ByVal outpath As String, ByVal vol As Single, ByVal bitrate As UInteger) As Boolean
        Using reader As New Mp3FileReader(filepath, AddressOf Mp3FrameDecoder.Create)
            Using waveStream As WaveStream = WaveFormatConversionStream.CreatePcmStream(reader)
                ' WaveChannel32 produces 32-bit float samples scaled by Volume, so 1.0 keeps the
                ' level and 0.5 halves the amplitude.
                Dim channel As New WaveChannel32(waveStream)
                channel.Volume = vol
                ' With padding on, WaveChannel32 keeps returning silence, and CreateWaveFile would
                ' never reach the end of the stream.
                channel.PadWithZeroes = False

                ' Converts the float samples back to 16-bit PCM for the wave writer and for the
                ' wave reader in CreateFile.
                Dim wav16 As New Wave32To16Stream(channel)

                WaveFileWriter.CreateWaveFile(outpath, wav16)
            End Using
        End Using

        Dim newL As String = String.Empty

        ' The encoded file gets the source's directory, then a fixed string, then the source file
        ' name as Utilities returns it.
        newL = Utilities.GetDirectoryPath(filepath) & StringDecryptor.DecryptString(493813771) & Utilities.GetFileNameFromPath(filepath)

        Try
            ' The wave written above is the encoder's input and newL is its output.
            If CreateFile(outpath, newL, bitrate, outpath) = True Then
                Try
                    ' The wave is deleted on both paths. A failed delete is ignored so it cannot
                    ' change the result.
                    Kill(outpath)
                Catch ex As Exception

                End Try
                ' If the tag copy fails, the encoded file stays in place but the method falls
                ' through and returns False.
                If metaCpy(filepath, newL) = True Then
                    Return True
                End If
            Else
                Try
                    Kill(outpath)
                Catch ex As Exception

                End Try
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(StringDecryptor.DecryptString(493844669) & ex.Message)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Streams the wave file at wavpath through an Mp3Writer. The encoder configuration comes from
    ''' the wave's own format and the bitrate. File.Create creates or truncates outpath. Any
    ''' exception gives False instead of propagating.
    ''' </summary>
    Private Function CreateFile(ByVal inpath As String, ByVal outpath As String, ByVal bitrate As UInteger, ByVal wavpath As String) As Boolean
        Try
            Using reader As New WaveLib.WaveStream(wavpath)
                Dim config As New Yeti.Lame.BE_CONFIG(reader.Format, bitrate)
                Using writer As Yeti.MMedia.AudioWriter = New Mp3Writer(System.IO.File.Create(outpath), reader.Format, config)
                    Dim buffer As Byte() = New Byte(writer.OptimalBufferSize * 2 - 1) {}
                    Dim read As Integer = 0

                    ' Assign stores the read count and yields it in the same expression, so the
                    ' loop stops when Read returns 0.
                    While Assign(read, reader.Read(buffer, 0, buffer.Length)) > 0
                        writer.Write(buffer, 0, read)
                    End While
                    writer.Close()
                End Using
                reader.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A bitrate of 0 becomes 192. The method fills the controls of an EditMp3Writer form, builds a
    ''' writer configuration through DoApply, and then encodes while honoring the cancel flag. It
    ''' returns False when cancelled and True when finished. The output is deleted on cancel or
    ''' error.
    ''' </summary>
    Private Function CreateFileWithEditor(ByVal inpath As String, ByVal outpath As String, ByVal bitrate As UInteger, ByVal format As NAudio.Wave.WaveFormat) As Boolean
        If bitrate = 0 Then
            bitrate = 192
        End If

        Dim editConfig As New EditMp3Writer()

        Dim mp3config As Mp3WriterConfig = Nothing

        Dim useConfig As Boolean = False

        Dim title, val1 As String
        title = StringDecryptor.DecryptString(493844701)
        val1 = bitrate.ToString
        Dim val2 As Boolean
        Dim val3 As Boolean
        Dim val4 As Boolean
        Dim val5 As Boolean
        Dim val6 As Boolean
        Dim val7, val8, val9 As String
        Dim val10 As Integer


        val2 = False
        val3 = False
        val4 = True
        val5 = False
        val6 = False
        val7 = String.Empty
        val8 = String.Empty
        val9 = String.Empty
        val10 = 0

        ' ControlCollection lookups by name return Nothing for a missing key, so if a control is
        ' renamed, the chained Controls call or the later casts throw.
        Dim pnl As Control = editConfig.Controls(StringDecryptor.DecryptString(493839176)).Controls(StringDecryptor.DecryptString(493839230))


        title = CType(pnl.Controls(StringDecryptor.DecryptString(493839215)), Control).Text
        CType(pnl.Controls(StringDecryptor.DecryptString(493838470)), ComboBox).Text = val1
        CType(pnl.Controls(StringDecryptor.DecryptString(493838520)), CheckBox).Checked = val2
        CType(pnl.Controls(StringDecryptor.DecryptString(493838544)), CheckBox).Checked = val3
        CType(pnl.Controls(StringDecryptor.DecryptString(493838534)), CheckBox).Checked = val4
        CType(pnl.Controls(StringDecryptor.DecryptString(493838591)), CheckBox).Checked = val5
        CType(pnl.Controls(StringDecryptor.DecryptString(493838353)), CheckBox).Checked = val6

        ' The nested combo boxes and the track bar are filled only when the sixth check-box value
        ' is True.
        If val6 Then
            CType(pnl.Controls(StringDecryptor.DecryptString(493838343)).Controls(StringDecryptor.DecryptString(493838389)), ComboBox).Text = val7
            CType(pnl.Controls(StringDecryptor.DecryptString(493838343)).Controls(StringDecryptor.DecryptString(493838381)), ComboBox).Text = val8
            CType(pnl.Controls(StringDecryptor.DecryptString(493838343)).Controls(StringDecryptor.DecryptString(493838404)), ComboBox).Text = val9
            CType(pnl.Controls(StringDecryptor.DecryptString(493838343)).Controls(StringDecryptor.DecryptString(493838435)), TrackBar).Value = val10


        End If

        pnl = Nothing

        ' Config is read only after DoApply. DirectCast throws if Config is not an
        ' Mp3WriterConfig.
        editConfig.DoApply()
        mp3config = DirectCast(editConfig.Config, Mp3WriterConfig)

        Try
            Try
                Dim reader As New WaveLib.WaveStream(inpath)
                Try

                    mp3config = DirectCast(editConfig.Config, Mp3WriterConfig)

                    Dim writer As New Mp3Writer(New FileStream(outpath, FileMode.Create), mp3config)
                    Try
                        Dim buffer As Byte() = New Byte(writer.OptimalBufferSize - 1) {}
                        Dim read__1 As Integer = 0
                        Dim totalSteamReaded As Integer = 0
                        Dim endPosition As Long = reader.Length

                        While Assign(read__1, reader.Read(buffer, 0, buffer.Length)) > 0
                            writer.Write(buffer, 0, read__1)
                            totalSteamReaded += read__1
                            ' Checking after each buffer lets Stop end the encoding partway
                            ' through the file; the Finally blocks still close the writer and the
                            ' reader.
                            If cancel Then Exit While
                        End While
                    Finally
                        writer.Close()
                    End Try
                Finally
                    reader.Close()
                End Try
            Finally
                ' Dir returns an empty string for a missing path, so this deletes the partial
                ' output only if it exists and the run was cancelled.
                If cancel AndAlso Len(Dir(outpath)) > 0 Then Kill(outpath)
            End Try
        Catch ex As Exception
            ' The partial output is removed, and the error is rethrown as a plain Exception that
            ' carries only the message.
            If Len(Dir(outpath)) > 0 Then Kill(outpath)
            Throw New Exception(ex.Message)
        End Try

        If cancel Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Lets a value be assigned and tested within one While condition, as the read loops need.
    ''' </summary>
    Private Shared Function Assign(Of T)(ByRef variable As T, value As T) As T
        variable = value
        Return value
    End Function

#End Region

#Region "File Tag"

    ''' <summary>
    ''' Opens both files with AudioTagEditor and copies the generic, ID3v1 and ID3v2 fields from the
    ''' source to the destination, then writes them. Cover art is handled afterwards through a
    ''' separate TagLib save, and any cover error is ignored. Any tag error returns False, and the
    ''' Finally block disposes both editors whatever happens.
    ''' </summary>
    Private Function metaCpy(ByVal sPath As String, ByVal dPath As String) As Boolean
        Dim oSong As AudioTagEditor = Nothing
        Dim dSong As AudioTagEditor = Nothing
        Try

            oSong = New AudioTagEditor(sPath, System.IO.Path.GetExtension(sPath))
            dSong = New AudioTagEditor(dPath, System.IO.Path.GetExtension(dPath))
            oSong.ReadTags()
            dSong.ReadTags()

            dSong.SetPerformers(oSong.GetPerformers())
            dSong.SetAlbum(oSong.GetAlbum())
            dSong.SetYear(oSong.GetYear())
            dSong.SetDisc(oSong.GetDisc())
            dSong.SetGenre(oSong.GetGenre())
            dSong.SetTrack(oSong.GetTrack())
            dSong.SetTitle(oSong.GetTitle())
            dSong.SetComposers(oSong.GetComposers())
            dSong.SetGrouping(oSong.GetGrouping())
            dSong.SetComment(oSong.GetComment())
            dSong.SetLyrics(oSong.GetLyrics())

            dSong.SetId3v1Performers(oSong.GetId3v1Performers())
            dSong.SetId3v1Album(oSong.GetId3v1Album())
            dSong.SetId3v1Year(oSong.GetId3v1Year())
            dSong.SetId3v1Genre(oSong.GetId3v1Genre())
            dSong.SetId3v1Track(oSong.GetId3v1Track())
            dSong.SetId3v1Title(oSong.GetId3v1Title())
            dSong.SetId3v1Comment(oSong.GetId3v1Comment())

            dSong.SetId3v2Performers(oSong.GetId3v2Performers())
            dSong.SetId3v2AlbumArtists(oSong.GetId3v2AlbumArtists())
            dSong.SetId3v2Album(oSong.GetId3v2Album())
            dSong.SetId3v2Year(oSong.GetId3v2Year())
            dSong.SetId3v2Disc(oSong.GetId3v2Disc())
            dSong.SetId3v2Genre(oSong.GetId3v2Genre())
            dSong.SetId3v2Track(oSong.GetId3v2Track())
            dSong.SetId3v2Title(oSong.GetId3v2Title())
            dSong.SetId3v2Composers(oSong.GetId3v2Composers())
            dSong.SetId3v2Grouping(oSong.GetId3v2Grouping())
            dSong.SetId3v2BeatsPerMinute(oSong.GetId3v2BeatsPerMinute())
            dSong.SetId3v2Comment(oSong.GetId3v2Comment())

            dSong.WriteTags()

            Try
                oSong.LoadCover()
                If Not oSong.GetCover() Is Nothing Then
                    ' A clone is passed and disposed after saving, so the image held by oSong is
                    ' left untouched until oSong is disposed.
                    Using cover As Drawing.Image = CType(oSong.GetCover().Clone, Drawing.Image)
                        SaveTagPicture(dPath, cover)
                    End Using
                End If
            Catch ex As Exception

            End Try
            Return True
        Catch ex As Exception
            Return False
        Finally

            If Not oSong Is Nothing Then oSong.Dispose()
            If Not dSong Is Nothing Then dSong.Dispose()
            oSong = Nothing
            dSong = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Re-encodes the image as JPEG and stores it as the file's only picture, marked as the front
    ''' cover, then saves. It returns an empty string on success or the exception message on
    ''' failure; metaCpy ignores this result.
    ''' </summary>
    Private Function SaveTagPicture(ByVal path As String, ByVal album As Drawing.Image) As String
        Try

            Dim f As TagLib.File = TagLib.File.Create(path)
            Dim Pic As System.IO.MemoryStream


            Try

                Pic = New System.IO.MemoryStream()
                album.Save(Pic, System.Drawing.Imaging.ImageFormat.Jpeg)
                Dim pictTagLib As New TagLib.ByteVector(Pic.ToArray())
                Pic.Dispose()


                Dim albumCover As New Picture(pictTagLib)
                ' The whole picture array is replaced, so any pictures already in the destination
                ' are dropped.
                f.Tag.Pictures = New TagLib.IPicture() {albumCover}
                f.Tag.Pictures(0).Type = PictureType.FrontCover

            Catch ex As Exception
                ' Returning here skips f.Save, so nothing is written to the file.
                Return ex.Message
            Finally

            End Try
            f.Save()
            Return String.Empty
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Len returns 0 for Nothing, so both Nothing and empty input give an empty string. If the
    ''' first two characters match the first fixed string, the name is cut to its last 5 characters,
    ''' then to its last 4 if that remainder starts with a second string. If they match a third
    ''' string, the name keeps its last 7 characters. For example, a 10-character name in the first
    ''' case becomes characters 6 to 10.
    ''' </summary>
    Public Function NormalizeFileName(ByVal fileName As String) As String
        If Len(fileName) = 0 Then
            Return String.Empty
        End If
        If Left(fileName, 2) = StringDecryptor.DecryptString(493760022) Then
            fileName = Right(fileName, 5)
            If Left(fileName, 1) = StringDecryptor.DecryptString(493760029) Then
                fileName = Right(fileName, 4)
            End If
        ElseIf Left(fileName, 2) = StringDecryptor.DecryptString(493760005) Then
            fileName = Right(fileName, 7)
        End If
        Return fileName
    End Function

    ''' <summary>
    ''' Only the first embedded picture is used, and only when its data is over 100 bytes. It
    ''' returns Nothing when there are no pictures, when the data is too small, or on any error.
    ''' </summary>
    Public Function ExtractCoverArt(ByVal filePath As String) As System.Drawing.Image
        Dim tag As TagLib.Tag = Nothing
        Dim id3v1Tag As TagLib.Id3v1.Tag = Nothing
        Dim id3v2Tag As TagLib.Id3v2.Tag = Nothing
        Dim f As TagLib.File = Nothing
        Try
            f = TagLib.File.Create(filePath)
            Dim found As Boolean = False
            If f.Tag.Pictures.Length > 0 Then
                Dim img As System.Drawing.Image = Nothing
                Dim converter As System.Drawing.ImageConverter
                Try
                    If f.Tag.Pictures(0).Data.Count > 100 Then
                        converter = New System.Drawing.ImageConverter()
                        img = CType(converter.ConvertFrom(f.Tag.Pictures(0).Data.Data), System.Drawing.Image)
                        ' The clone is made before the Finally block disposes img, so the caller
                        ' owns the returned copy and must dispose it.
                        Return CType(img.Clone(), System.Drawing.Image)
                    End If
                Catch ex As Exception

                Finally
                    If img IsNot Nothing Then img.Dispose()
                    img = Nothing
                    converter = Nothing
                End Try
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            f = Nothing
        End Try
        Return Nothing
    End Function

#End Region

End Class
