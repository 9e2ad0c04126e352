' Reads and writes one audio file's tags through TagLib. ReadTags opens the file and copies file
' facts, audio properties and tag values into private fields, which the Get methods return. Each
' Set method overwrites one field and raises its change flag, and WriteTags later writes only the
' flagged fields and saves. Every tag value has a combined form plus separate ID3v1 and ID3v2
' forms, and the format-specific forms are read and written only for one file extension. The
' TagLib.File kept in oFile is shared by ReadTags, WriteTags and LoadCover, so the order of calls
' decides whether WriteTags reuses an open file or reopens it from disk; RemoveAllTags,
' ClearLyrics, RemovePictures and WriteLyrics each open, change and save their own file without
' touching the cached fields.
Partial Public NotInheritable Class TagEditor
    Implements IDisposable

    ''' <summary>
    ''' Set by ReadTags and kept open for WriteTags to reuse; LoadCover, Dispose and the Finally of
    ''' WriteTags set it back to Nothing, after which WriteTags reopens the file from fullPath.
    ''' </summary>
    Private oFile As TagLib.File = Nothing
    Private fileName As String = String.Empty
    Private directoryName As String = String.Empty
    Private fullPath As String = String.Empty
    Private fileExtension As String = String.Empty
    ''' <summary>
    ''' File facts and audio properties filled by ReadTags; they keep these zero or empty defaults
    ''' if ReadTags fails before reaching them.
    ''' </summary>
    Private createDate As Date = Date.MinValue
    Private fileSize As Long = 0
    Private audioBitrate As Integer = 0
    Private audioSampleRate As Integer = 0
    Private audioChannels As Integer = 0
    Private duration As String = String.Empty
    ''' <summary>
    ''' hasAnyTag comes from TagLib's merged tag, hasTagV1 and hasTagV2 from the format-specific
    ''' tags; ReadTags only ever sets these to True, never back to False.
    ''' </summary>
    Private hasAnyTag As Boolean = False
    Private hasTagV1 As Boolean = False
    Private hasTagV2 As Boolean = False
    Private hasImage As Boolean = False
    Private hasLyrics As Boolean = False
    ''' <summary>
    ''' Combined values: after ReadTags each holds the ID3v2 value if there is one, else the ID3v1
    ''' value, else the merged tag's value. Each ...Changed flag is raised by its setter and makes
    ''' WriteTags write that value into the merged tag.
    ''' </summary>
    Private artist As String = String.Empty
    Private artistChanged As Boolean = False
    Private albumArtist As String = String.Empty
    Private albumArtistChanged As Boolean = False
    Private album As String = String.Empty
    Private albumChanged As Boolean = False
    Private year As UInteger = 0
    Private yearChanged As Boolean = False
    Private track As UInteger = 0
    Private trackChanged As Boolean = False
    Private title As String = String.Empty
    Private titleChanged As Boolean = False
    Private genre As String = String.Empty
    Private genreChanged As Boolean = False
    Private comment As String = String.Empty
    Private commentChanged As Boolean = False
    Private composer As String = String.Empty
    Private composerChanged As Boolean = False
    Private disc As UInteger = 0
    Private discChanged As Boolean = False
    ''' <summary>
    ''' bpm has no change flag, and WriteTags has no branch for it, so a value given to SetBpm stays
    ''' in memory only.
    ''' </summary>
    Private bpm As UInteger = 0
    Private lyrics As String = String.Empty
    Private lyricsChanged As Boolean = False
    ''' <summary>
    ''' Filled only by LoadCover; ReadTags sets hasImage but never loads the picture itself.
    ''' </summary>
    Private cover As Image = Nothing
    Private coverChanged As Boolean = False
    Private grouping As String = String.Empty
    Private groupingChanged As Boolean = False
    ''' <summary>
    ''' ID3v1-only values, filled from the ID3v1 tag and written back to it only when the lowercased
    ''' extension passes the check in ReadTags and WriteTags.
    ''' </summary>
    Private id3v1Artist As String = String.Empty
    Private id3v1ArtistChanged As Boolean = False
    Private id3v1Album As String = String.Empty
    Private id3v1AlbumChanged As Boolean = False
    Private id3v1Year As UInteger = 0
    Private id3v1YearChanged As Boolean = False
    Private id3v1Track As UInteger = 0
    Private id3v1TrackChanged As Boolean = False
    Private id3v1Title As String = String.Empty
    Private id3v1TitleChanged As Boolean = False
    Private id3v1Genre As String = String.Empty
    Private id3v1GenreChanged As Boolean = False
    Private id3v1Comment As String = String.Empty
    Private id3v1CommentChanged As Boolean = False
    ''' <summary>
    ''' ID3v2-only values; the same extension check controls whether they are read and written.
    ''' </summary>
    Private id3v2Artist As String = String.Empty
    Private id3v2ArtistChanged As Boolean = False
    Private id3v2AlbumArtist As String = String.Empty
    Private id3v2AlbumArtistChanged As Boolean = False
    Private id3v2Album As String = String.Empty
    Private id3v2AlbumChanged As Boolean = False
    Private id3v2Year As UInteger = 0
    Private id3v2YearChanged As Boolean = False
    Private id3v2Track As UInteger = 0
    Private id3v2TrackChanged As Boolean = False
    Private id3v2Title As String = String.Empty
    Private id3v2TitleChanged As Boolean = False
    Private id3v2Genre As String = String.Empty
    Private id3v2GenreChanged As Boolean = False
    Private id3v2Comment As String = String.Empty
    Private id3v2CommentChanged As Boolean = False
    Private id3v2Composer As String = String.Empty
    Private id3v2ComposerChanged As Boolean = False
    Private id3v2Disc As UInteger = 0
    Private id3v2DiscChanged As Boolean = False
    Private id3v2Bpm As UInteger = 0
    ''' <summary>
    ''' Read from the ID3v2 tag but never copied into the combined grouping field, unlike the other
    ''' ID3v2 values.
    ''' </summary>
    Private id3v2Grouping As String = String.Empty
    Private id3v2GroupingChanged As Boolean = False
    ''' <summary>
    ''' ReadTags fills this only for corrupt or unsupported files; statusText is only stored and
    ''' returned.
    ''' </summary>
    Private errorMessage As String = String.Empty
    Private statusText As String = String.Empty

    ''' <summary>
    ''' Only records the path and the extension from Utilities.GetExtension; nothing is read from
    ''' disk until ReadTags or another method opens the file.
    ''' </summary>
    Public Sub New(ByVal _fullPath As String)
        Me.fullPath = _fullPath
        fileExtension = Utilities.GetExtension(fullPath)
    End Sub

    Public Sub New(ByVal _fullPath As String, ByVal _fileExtension As String)
        Me.fullPath = _fullPath
        Me.fileExtension = _fileExtension
        ' An extension longer than two characters whose first character matches the decoded marker
        ' loses that one character, so the extension compared in ReadTags and WriteTags lacks it.
        ' Values of two characters or fewer are kept as given.
        If fileExtension.Length > 2 Then
            If Microsoft.VisualBasic.Left(fileExtension, 1) = My.EncodingDecoding.TextDecode("2E") Then
                fileExtension = Microsoft.VisualBasic.Right(fileExtension, fileExtension.Length - 1)
            End If
        End If

    End Sub

    Public Function GetFileName() As String
        Return fileName
    End Function

    Public Function GetDirectoryName() As String
        Return directoryName
    End Function

    Public Function GetFilePath() As String
        Return fullPath
    End Function

    Public Function GetFileFormat() As String
        Return fileExtension
    End Function

    Public Function GetCreationTime() As Date
        Return createDate
    End Function

    Public Function GetFileSize() As Long
        Return fileSize
    End Function

    ''' <summary>
    ''' True only when all three tag flags are False. All three start False, so before ReadTags
    ''' runs, or if it fails early, this reports that the file has no tags.
    ''' </summary>
    Public Function HasNoTags() As Boolean
        If Not hasAnyTag And Not hasTagV1 And Not hasTagV2 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetAudioBitrate() As Integer
        Return audioBitrate
    End Function

    Public Function GetSampleRate() As Integer
        Return audioSampleRate
    End Function

    Public Function GetChannels() As Integer
        Return audioChannels
    End Function

    Public Function GetDurationText() As String
        Return duration
    End Function

    Public Function GetHasTags() As Boolean
        Return hasAnyTag
    End Function

    Public Function GetHasId3v1() As Boolean
        Return hasTagV1
    End Function

    Public Function GetHasId3v2() As Boolean
        Return hasTagV2
    End Function

    Public Function GetHasPicture() As Boolean
        Return hasImage
    End Function

    Public Function GetHasLyrics() As Boolean
        Return hasLyrics
    End Function

    Public Function GetArtist() As String
        Return artist
    End Function

    ''' <summary>
    ''' Each setter stores the value unchanged and raises its flag. WriteTags trims some values,
    ''' such as this one, on the way out.
    ''' </summary>
    Public Sub SetArtist(ByVal value As String)
        artist = value
        artistChanged = True
    End Sub

    Public Function GetAlbumArtist() As String
        Return albumArtist
    End Function

    Public Sub SetAlbumArtist(ByVal value As String)
        albumArtist = value
        albumArtistChanged = True
    End Sub

    Public Function GetAlbum() As String
        Return album
    End Function

    Public Sub SetAlbum(ByVal value As String)
        album = value
        albumChanged = True
    End Sub

    Public Function GetYear() As UInteger
        Return year
    End Function

    Public Sub SetYear(ByVal value As UInteger)
        year = value
        yearChanged = True
    End Sub

    Public Function GetTrack() As UInteger
        Return track
    End Function

    Public Sub SetTrack(ByVal value As UInteger)
        track = value
        trackChanged = True
    End Sub

    Public Function GetTitle() As String
        Return title
    End Function

    Public Sub SetTitle(ByVal value As String)
        title = value
        titleChanged = True
    End Sub

    Public Function GetGenre() As String
        Return genre
    End Function

    Public Sub SetGenre(ByVal value As String)
        genre = value
        genreChanged = True
    End Sub

    Public Function GetComment() As String
        Return comment
    End Function

    Public Sub SetComment(ByVal value As String)
        comment = value
        commentChanged = True
    End Sub

    Public Function GetComposer() As String
        Return composer
    End Function

    Public Sub SetComposer(ByVal value As String)
        composer = value
        composerChanged = True
    End Sub

    Public Function GetDisc() As UInteger
        Return disc
    End Function

    Public Sub SetDisc(ByVal value As UInteger)
        disc = value
        discChanged = True
    End Sub

    Public Function GetBpm() As UInteger
        Return bpm
    End Function

    Public Function GetLyrics() As String
        Return lyrics
    End Function

    Public Sub SetLyrics(ByVal value As String)
        lyrics = value
        lyricsChanged = True
    End Sub

    Public Function GetCover() As Image
        Return cover
    End Function

    Public Sub SetCover(ByVal value As Image)
        cover = value
        coverChanged = True
    End Sub

    Public Function GetGrouping() As String
        Return grouping
    End Function

    Public Sub SetGrouping(ByVal value As String)
        grouping = value
        groupingChanged = True
    End Sub

    Public Function GetId3v1Artist() As String
        Return id3v1Artist
    End Function

    Public Sub SetId3v1Artist(ByVal value As String)
        id3v1Artist = value
        id3v1ArtistChanged = True
    End Sub

    Public Function GetId3v1Album() As String
        Return id3v1Album
    End Function

    Public Sub SetId3v1Album(ByVal value As String)
        id3v1Album = value
        id3v1AlbumChanged = True
    End Sub

    Public Function GetId3v1Year() As UInteger
        Return id3v1Year
    End Function

    Public Sub SetId3v1Year(ByVal value As UInteger)
        id3v1Year = value
        id3v1YearChanged = True
    End Sub

    Public Function GetId3v1Track() As UInteger
        Return id3v1Track
    End Function

    Public Sub SetId3v1Track(ByVal value As UInteger)
        id3v1Track = value
        id3v1TrackChanged = True
    End Sub

    Public Function GetId3v1Title() As String
        Return id3v1Title
    End Function

    Public Sub SetId3v1Title(ByVal value As String)
        id3v1Title = value
        id3v1TitleChanged = True
    End Sub

    Public Function GetId3v1Genre() As String
        Return id3v1Genre
    End Function

    Public Sub SetId3v1Genre(ByVal value As String)
        id3v1Genre = value
        id3v1GenreChanged = True
    End Sub

    Public Function GetId3v1Comment() As String
        Return id3v1Comment
    End Function

    Public Sub SetId3v1Comment(ByVal value As String)
        id3v1Comment = value
        id3v1CommentChanged = True
    End Sub

    Public Function GetId3v2Artist() As String
        Return id3v2Artist
    End Function

    Public Sub SetId3v2Artist(ByVal value As String)
        id3v2Artist = value
        id3v2ArtistChanged = True
    End Sub

    Public Function GetId3v2AlbumArtist() As String
        Return id3v2AlbumArtist
    End Function

    Public Sub SetId3v2AlbumArtist(ByVal value As String)
        id3v2AlbumArtist = value
        id3v2AlbumArtistChanged = True
    End Sub

    Public Function GetId3v2Album() As String
        Return id3v2Album
    End Function

    Public Sub SetId3v2Album(ByVal value As String)
        id3v2Album = value
        id3v2AlbumChanged = True
    End Sub

    Public Function GetId3v2Year() As UInteger
        Return id3v2Year
    End Function

    Public Sub SetId3v2Year(ByVal value As UInteger)
        id3v2Year = value
        id3v2YearChanged = True
    End Sub

    Public Function GetId3v2Track() As UInteger
        Return id3v2Track
    End Function

    Public Sub SetId3v2Track(ByVal value As UInteger)
        id3v2Track = value
        id3v2TrackChanged = True
    End Sub

    Public Function GetId3v2Title() As String
        Return id3v2Title
    End Function

    Public Sub SetId3v2Title(ByVal value As String)
        id3v2Title = value
        id3v2TitleChanged = True
    End Sub

    Public Function GetId3v2Genre() As String
        Return id3v2Genre
    End Function

    Public Sub SetId3v2Genre(ByVal value As String)
        id3v2Genre = value
        id3v2GenreChanged = True
    End Sub

    Public Function GetId3v2Comment() As String
        Return id3v2Comment
    End Function

    Public Sub SetId3v2Comment(ByVal value As String)
        id3v2Comment = value
        id3v2CommentChanged = True
    End Sub

    Public Function GetId3v2Composer() As String
        Return id3v2Composer
    End Function

    Public Sub SetId3v2Composer(ByVal value As String)
        id3v2Composer = value
        id3v2ComposerChanged = True
    End Sub

    Public Function GetId3v2Disc() As UInteger
        Return id3v2Disc
    End Function

    Public Sub SetId3v2Disc(ByVal value As UInteger)
        id3v2Disc = value
        id3v2DiscChanged = True
    End Sub

    Public Function GetId3v2Bpm() As UInteger
        Return id3v2Bpm
    End Function

    ''' <summary>
    ''' Only stores the combined bpm. Unlike the other setters it raises no flag.
    ''' </summary>
    Public Sub SetBpm(ByVal value As UInteger)
        bpm = value
    End Sub

    Public Function GetId3v2Grouping() As String
        Return id3v2Grouping
    End Function

    Public Sub SetId3v2Grouping(ByVal value As String)
        id3v2Grouping = value
        id3v2GroupingChanged = True
    End Sub

    Public Function GetErrorMessage() As String
        Return errorMessage
    End Function

    Public Sub SetErrorMessage(ByVal value As String)
        errorMessage = value
    End Sub

    Public Function GetStatusText() As String
        Return statusText
    End Function

    Public Sub SetStatusText(ByVal value As String)
        statusText = value
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Ignores disposing and only drops the TagLib file reference; cover is not disposed here.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        Me.oFile = Nothing
    End Sub

    ''' <summary>
    ''' Fills the cached fields in three passes that run in a fixed order: TagLib's merged tag, then
    ''' the ID3v1 tag, then the ID3v2 tag. Each later pass overwrites the combined field whenever
    ''' its own value is non-empty or positive, so ID3v2 wins over ID3v1, which wins over the merged
    ''' tag.
    ''' </summary>
    Public Sub ReadTags()

        ' id3v2 holds the merged TagLib.Tag despite its name; id3v25 holds the actual ID3v2 tag.
        Dim id3v2 As TagLib.Tag = Nothing, id3v1 As TagLib.Id3v1.Tag = Nothing, id3v25 As TagLib.Id3v2.Tag = Nothing, dur As TimeSpan

        Try

            With Me
                ' Opening the file can throw CorruptFileException or UnsupportedFormatException,
                ' which are caught at the end. Any other exception type, such as a missing file,
                ' reaches the caller.
                oFile = TagLib.File.Create(fullPath)

                .createDate = FileIO.FileSystem.GetFileInfo(fullPath).CreationTime
                .fileSize = FileIO.FileSystem.GetFileInfo(fullPath).Length
                .audioBitrate = oFile.Properties.AudioBitrate
                .audioSampleRate = oFile.Properties.AudioSampleRate
                .audioChannels = oFile.Properties.AudioChannels

                Try

                    ' TimeSpan.ToString yields hh:mm:ss, plus a seven-digit fraction when there is
                    ' one. Example: "00:03:25.1234567" has 16 characters, and dropping the last 8
                    ' leaves "00:03:25" for FormatDuration. A string of exactly 8 characters is
                    ' passed on whole.
                    dur = oFile.Properties.Duration
                    Dim sDuration As String = dur.ToString
                    If Len(sDuration) > 8 Then
                        .duration = FormatDuration(Microsoft.VisualBasic.Left(sDuration, Len(sDuration) - 8))
                    ElseIf Len(sDuration) = 8 Then
                        .duration = FormatDuration(sDuration)
                    End If

                Catch ex As Exception
                    ' When reading or formatting the duration throws, a fixed decoded message is
                    ' stored instead of a time, and reading the tags goes on.
                    .duration = My.EncodingDecoding.TextDecode("496C6C6567616C20666F726D61742E")
                End Try

                id3v2 = oFile.Tag
                ' Skipped when the file has no merged tag or it is empty. The combined fields then
                ' stay at their defaults unless a later pass fills them.
                If Not id3v2 Is Nothing AndAlso Not id3v2.IsEmpty Then
                    hasAnyTag = True
                    ' Only the first performer is kept. Album artists and genres below are handled
                    ' the same way.
                    If id3v2.Performers.Length > 0 Then
                        Me.artist = Microsoft.VisualBasic.Trim(id3v2.Performers(0))
                    End If

                    If id3v2.AlbumArtists.Length > 0 Then
                        Me.albumArtist = Microsoft.VisualBasic.Trim(id3v2.AlbumArtists(0))
                    End If

                    If Not id3v2.Album Is Nothing AndAlso id3v2.Album.Length > 0 Then
                        Me.album = Microsoft.VisualBasic.Trim(id3v2.Album)
                    End If

                    ' Zero means the field is absent, so the combined field keeps its default of
                    ' 0.
                    If id3v2.Track > 0 Then
                        Me.track = id3v2.Track
                    End If

                    If Not id3v2.Title Is Nothing AndAlso id3v2.Title.Length > 0 Then
                        Me.title = Microsoft.VisualBasic.Trim(id3v2.Title)
                    End If

                    If id3v2.Year > 0 Then
                        Me.year = id3v2.Year
                    End If

                    If id3v2.Genres.Length > 0 Then
                        Me.genre = Microsoft.VisualBasic.Trim(id3v2.Genres(0))
                    End If

                    If Not id3v2.Comment Is Nothing AndAlso id3v2.Comment.Length > 0 Then
                        Me.comment = Microsoft.VisualBasic.Trim(id3v2.Comment)
                    End If

                    ' A single composer is used only if it is non-empty. Several composers are
                    ' joined with the decoded separator after each name, and the final separator
                    ' is cut off below. Example: two names A and B become A, separator, B.
                    If id3v2.Composers.Length() = 1 AndAlso id3v2.FirstComposer.Length > 0 Then
                        Me.composer = Microsoft.VisualBasic.Trim(id3v2.FirstComposer)
                    ElseIf id3v2.Composers.Length() > 1 Then

                        Dim composerlst As String = String.Empty

                        For Each sComposer As String In id3v2.Composers
                            composerlst += sComposer & My.EncodingDecoding.TextDecode("203B20")
                        Next

                        ' Cuts the last three characters, which are the separator after the final
                        ' name. The list is never empty here, because this branch needs more than
                        ' one composer.
                        composerlst = Microsoft.VisualBasic.Left(composerlst, Len(composerlst) - 3)
                        Me.composer = composerlst

                    End If

                    If id3v2.Disc > 0 Then
                        Me.disc = id3v2.Disc
                    End If

                    If id3v2.BeatsPerMinute > 0 Then
                        Me.bpm = id3v2.BeatsPerMinute
                    End If

                    ' A first picture whose data is 100 bytes or less counts as no picture, and so
                    ' does any exception while checking it. With no pictures at all, hasImage
                    ' keeps its previous value.
                    If oFile.Tag.Pictures.Length > 0 Then
                        Try
                            If oFile.Tag.Pictures(0).Data.Count > 100 Then
                                hasImage = True
                            Else
                                hasImage = False
                            End If
                        Catch ex As Exception
                            hasImage = False
                        End Try
                    End If

                    ' Unlike the other text fields, lyrics are stored without trimming.
                    If Not oFile.Tag.Lyrics Is Nothing AndAlso oFile.Tag.Lyrics.Length > 0 Then
                        Me.lyrics = oFile.Tag.Lyrics
                        hasLyrics = True
                    Else
                        hasLyrics = False
                    End If

                    If Not oFile.Tag.Grouping Is Nothing AndAlso oFile.Tag.Grouping.Length > 0 Then
                        Me.grouping = Microsoft.VisualBasic.Trim(oFile.Tag.Grouping)
                    End If

                End If
                ' Only for this lowercased extension are the ID3v1 and ID3v2 tags fetched. For any
                ' other extension, id3v1 and id3v25 stay Nothing, so both of the passes below are
                ' skipped.
                If Microsoft.VisualBasic.LCase(fileExtension) = My.EncodingDecoding.TextDecode("6D7033") Then

                    ' GetTag without a create argument returns Nothing when the file holds no tag
                    ' of that type, and both passes check for this.
                    id3v1 = CType(oFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
                    id3v25 = CType(oFile.GetTag(TagLib.TagTypes.Id3v2), TagLib.Id3v2.Tag)

                    If Not id3v25 Is Nothing AndAlso id3v25.Version = 4 Then
                        Dim convertPath As String = fullPath
                    End If

                End If

                If Not id3v1 Is Nothing AndAlso Not id3v1.IsEmpty Then

                    Me.hasTagV1 = True

                    ' Example: if the merged tag gives artist "A", ID3v1 gives "B" and ID3v2 gives
                    ' "C", artist ends as "C". If ID3v2 has no performer, it ends as "B".
                    If id3v1.Performers.Length > 0 Then
                        Me.id3v1Artist = Microsoft.VisualBasic.Trim(id3v1.Performers(0))
                        Me.artist = Me.id3v1Artist
                    End If

                    If Not id3v1.Album Is Nothing AndAlso id3v1.Album.Length > 0 Then
                        Me.id3v1Album = Microsoft.VisualBasic.Trim(id3v1.Album)
                        Me.album = Me.id3v1Album
                    End If

                    If id3v1.Track > 0 Then
                        Me.id3v1Track = id3v1.Track
                        Me.track = Me.id3v1Track
                    End If

                    If Not id3v1.Title Is Nothing AndAlso id3v1.Title.Length > 0 Then
                        Me.id3v1Title = Microsoft.VisualBasic.Trim(id3v1.Title)
                        Me.title = Me.id3v1Title
                    End If

                    If id3v1.Year > 0 Then
                        Me.id3v1Year = id3v1.Year
                        Me.year = Me.id3v1Year
                    End If

                    If id3v1.Genres.Length > 0 Then
                        Me.id3v1Genre = Microsoft.VisualBasic.Trim(id3v1.Genres(0))
                        Me.genre = Me.id3v1Genre
                    End If

                    If Not id3v1.Comment Is Nothing AndAlso id3v1.Comment.Length > 0 Then
                        Me.id3v1Comment = Microsoft.VisualBasic.Trim(id3v1.Comment)
                        Me.comment = Me.id3v1Comment
                    End If

                End If

                ' The last pass. Its values replace both the ID3v1 values and the merged-tag
                ' values in the combined fields.
                If Not id3v25 Is Nothing AndAlso Not id3v25.IsEmpty Then
                    hasTagV2 = True
                    If id3v25.Performers.Length > 0 Then
                        Me.id3v2Artist = Microsoft.VisualBasic.Trim(id3v25.Performers(0))
                        Me.artist = Me.id3v2Artist
                    End If

                    If id3v25.AlbumArtists.Length > 0 Then
                        Me.id3v2AlbumArtist = Microsoft.VisualBasic.Trim(id3v25.AlbumArtists(0))
                        Me.albumArtist = Me.id3v2AlbumArtist
                    End If

                    If Not id3v25.Album Is Nothing AndAlso id3v25.Album.Length > 0 Then
                        Me.id3v2Album = Microsoft.VisualBasic.Trim(id3v25.Album)
                        Me.album = Me.id3v2Album
                    End If

                    If id3v25.Track > 0 Then
                        Me.id3v2Track = id3v25.Track
                        Me.track = Me.id3v2Track
                    End If

                    If Not id3v25.Title Is Nothing AndAlso id3v25.Title.Length > 0 Then
                        Me.id3v2Title = Microsoft.VisualBasic.Trim(id3v25.Title)
                        Me.title = Me.id3v2Title
                    End If

                    If id3v25.Year > 0 Then
                        Me.id3v2Year = id3v25.Year
                        Me.year = Me.id3v2Year
                    End If

                    If id3v25.Genres.Length > 0 Then
                        Me.id3v2Genre = Microsoft.VisualBasic.Trim(id3v25.Genres(0))
                        Me.genre = Me.id3v2Genre
                    End If

                    If Not id3v25.Comment Is Nothing AndAlso id3v25.Comment.Length > 0 Then
                        Me.id3v2Comment = Microsoft.VisualBasic.Trim(id3v25.Comment)
                        Me.comment = Me.id3v2Comment
                    End If

                    If id3v25.Composers.Length() = 1 Then
                        Me.id3v2Composer = Microsoft.VisualBasic.Trim(id3v2.FirstComposer)
                        Me.composer = Me.id3v2Composer

                    ElseIf id3v25.Composers.Length() > 1 Then

                        ' Same join as in the merged-tag pass, so a list read here splits back
                        ' into the same names when WriteTags splits on the separator.
                        Dim composerlst As String = String.Empty

                        For Each sComposer As String In id3v25.Composers
                            composerlst += sComposer & My.EncodingDecoding.TextDecode("203B20")
                        Next

                        composerlst = Microsoft.VisualBasic.Left(composerlst, Len(composerlst) - 3)
                        Me.id3v2Composer = composerlst
                        Me.composer = composerlst

                    End If

                    If id3v25.Disc > 0 Then
                        Me.id3v2Disc = id3v25.Disc
                        Me.disc = Me.id3v2Disc
                    End If

                    If id3v25.BeatsPerMinute > 0 Then
                        Me.id3v2Bpm = id3v25.BeatsPerMinute
                        Me.bpm = Me.id3v2Bpm
                    End If

                    ' Sets only id3v2Grouping; the combined grouping keeps the merged-tag value.
                    If Not id3v25.Grouping Is Nothing AndAlso id3v25.Grouping.Length > 0 Then
                        Me.id3v2Grouping = Microsoft.VisualBasic.Trim(id3v25.Grouping)
                    End If

                End If

                id3v2 = Nothing

            End With

        Catch ex As TagLib.CorruptFileException
            ' Only these two TagLib failures are recorded. Fields filled before the failure keep
            ' their new values, and oFile may still hold the opened file.
            errorMessage = ex.Message
        Catch ex As TagLib.UnsupportedFormatException
            errorMessage = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Writes only the fields whose flags are set. The combined values go into the merged tag, and
    ''' for the checked extension the ID3v1 and ID3v2 values go into their own tags. A single Save
    ''' then writes everything.
    ''' </summary>
    Public Sub WriteTags()

        Dim oTagv2 As TagLib.Tag, strPerformer() As String

        Try

            ' Reuses the file left open by ReadTags, so values written here are applied on top of
            ' the state read there. After LoadCover or a previous WriteTags, the file is reopened
            ' from disk instead.
            If oFile Is Nothing Then
                oFile = TagLib.File.Create(fullPath)
            End If

            oTagv2 = oFile.Tag

            ' These are static TagLib settings, so every later ID3v2 save in the process, in any
            ' instance, is also forced to version 3.
            TagLib.Id3v2.Tag.DefaultVersion = 3
            TagLib.Id3v2.Tag.ForceDefaultVersion = True

            If artistChanged Then
                ' Len treats Nothing as length zero, so an artist of Nothing clears the performers
                ' instead of throwing.
                If Microsoft.VisualBasic.Len(artist) > 0 Then
                    ReDim strPerformer(0)
                    strPerformer(0) = Microsoft.VisualBasic.Trim(artist)
                    oTagv2.Performers = strPerformer
                Else
                    With oTagv2
                        ' ReDim Preserve on a property reads the array, builds a new one with
                        ' upper bound -1 (zero elements) and assigns it back, which empties the
                        ' performers list.
                        ReDim Preserve .Performers(-1)
                    End With
                End If

            End If

            If albumArtistChanged Then
                If Microsoft.VisualBasic.Len(albumArtist) > 0 Then
                    ReDim strPerformer(0)
                    strPerformer(0) = Microsoft.VisualBasic.Trim(albumArtist)
                    oTagv2.AlbumArtists = strPerformer
                Else
                    With oTagv2
                        ReDim Preserve .AlbumArtists(-1)
                    End With
                End If
            End If

            If composerChanged Then
                If Microsoft.VisualBasic.Len(composer) > 0 Then

                    ' Splits on the same separator ReadTags uses to join composers and trims each
                    ' name. Example: "A", separator, "B" becomes the two names A and B.
                    Dim comp As String() = Microsoft.VisualBasic.Split(composer, My.EncodingDecoding.TextDecode("203B20"))
                    For i As Integer = 0 To comp.Length - 1
                        comp(i) = Microsoft.VisualBasic.Trim(comp(i))
                    Next
                    oTagv2.Composers = comp

                Else
                    With oTagv2
                        ReDim Preserve .Composers(-1)
                    End With
                End If

            End If

            If albumChanged Then
                If album.Length > 0 Then
                    oTagv2.Album = Microsoft.VisualBasic.Trim(album)
                Else
                    oTagv2.Album = String.Empty
                End If
            End If

            If yearChanged Then
                ' A year of zero is written explicitly so that the stored year is cleared, not
                ' left unchanged. Disc and track follow the same rule.
                If year > 0 Then
                    oTagv2.Year = year
                Else
                    oTagv2.Year = 0
                End If
            End If

            If discChanged Then
                If disc > 0 Then
                    oTagv2.Disc = disc

                Else
                    oTagv2.Disc = 0
                End If
            End If

            If trackChanged Then
                If track > 0 Then
                    oTagv2.Track = track
                Else
                    oTagv2.Track = 0
                End If
            End If

            If titleChanged Then
                If title.Length > 0 Then
                    oTagv2.Title = Microsoft.VisualBasic.Trim(title)
                Else
                    oTagv2.Title = String.Empty
                End If
            End If

            If genreChanged Then
                If Microsoft.VisualBasic.Len(genre) > 0 Then
                    ' The genre is written untrimmed, unlike artist, album and title.
                    Dim strGenres(0) As String
                    strGenres(0) = genre
                    oTagv2.Genres = strGenres
                Else
                    With oTagv2
                        ReDim Preserve .Genres(-1)
                    End With
                End If

            End If

            If lyricsChanged Then

                If Microsoft.VisualBasic.Len(lyrics) > 0 Then
                    oTagv2.Lyrics = lyrics
                Else
                    oTagv2.Lyrics = String.Empty
                End If

            End If

            '''''''''''''''' COMMENT LOGIC

            If commentChanged Then
                If comment.Length > 0 Then
                    ' oFile.Tag is the same merged tag held in oTagv2, so comment and grouping end
                    ' up in the same place as the fields above.
                    oFile.Tag.Comment = comment
                Else
                    oFile.Tag.Comment = String.Empty
                End If
            End If

            '''''''''''''''' GROUPING LOGIC

            If groupingChanged Then
                If grouping.Length > 0 Then
                    oFile.Tag.Grouping = grouping
                Else
                    oFile.Tag.Grouping = String.Empty
                End If
            End If

            ' Same extension check as ReadTags. For other extensions the ID3v1 and ID3v2 values
            ' are never written, even when their flags are set.
            If Microsoft.VisualBasic.LCase(fileExtension) = My.EncodingDecoding.TextDecode("6D7033") Then

                Dim id3v1 As TagLib.Id3v1.Tag = CType(oFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
                Dim id3v25 As TagLib.Id3v2.Tag = CType(oFile.GetTag(TagLib.TagTypes.Id3v2), TagLib.Id3v2.Tag)

                If (id3v1 IsNot Nothing) Then

                    If id3v1ArtistChanged Then

                        If Microsoft.VisualBasic.Len(id3v1Artist) > 0 Then

                            ReDim strPerformer(0)
                            ' Takes at most the first 30 characters, the ID3v1 field size, and
                            ' then trims. Example: a 35-character artist keeps characters 1 to 30,
                            ' and then any spaces at the ends are removed.
                            strPerformer(0) = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Left(id3v1Artist, 30))
                            id3v1.Performers = strPerformer

                        Else

                            With id3v1
                                ReDim Preserve .Performers(-1)
                            End With

                        End If

                    End If

                    If id3v1AlbumChanged Then
                        id3v1.Album = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Left(id3v1Album, 30))
                    End If

                    ' A track of zero leaves the existing ID3v1 track in place instead of clearing
                    ' it.
                    If id3v1TrackChanged AndAlso id3v1Track > 0 Then
                        id3v1.Track = id3v1Track
                    End If

                    If id3v1TitleChanged Then
                        If id3v1Title.Length > 0 Then
                            id3v1.Title = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Left(id3v1Title, 30))
                        Else
                            id3v1.Title = String.Empty
                        End If
                    End If

                    If id3v1YearChanged Then
                        If id3v1Year > 0 Then
                            id3v1.Year = id3v1Year
                        Else
                            id3v1.Year = 0
                        End If
                    End If

                    If id3v1GenreChanged Then

                        ' VB string comparison treats Nothing as equal to String.Empty, so Nothing
                        ' takes the clearing branch.
                        If id3v1Genre <> String.Empty Then
                            ' Any exception from the assignment is ignored, and the tag keeps its
                            ' previous genre.
                            Try
                                Dim g As String()
                                ReDim g(0)
                                g(0) = id3v1Genre
                                id3v1.Genres = g

                            Catch ex As Exception

                            End Try
                        Else

                            With id3v1
                                ReDim Preserve .Genres(-1)
                            End With

                        End If

                    End If

                End If

                If (id3v25 IsNot Nothing) Then

                    If id3v2ArtistChanged Then
                        ' The trimmed length decides whether to clear, but the untrimmed value is
                        ' what gets stored. Album artist below works the same way.
                        If Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(id3v2Artist)) > 0 Then
                            ReDim strPerformer(0)
                            strPerformer(0) = id3v2Artist
                            id3v25.Performers = strPerformer
                        Else
                            With id3v25
                                ReDim Preserve .Performers(-1)
                            End With
                        End If
                    End If

                    If id3v2AlbumArtistChanged Then
                        If Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(id3v2AlbumArtist)) > 0 Then
                            ReDim strPerformer(0)
                            strPerformer(0) = id3v2AlbumArtist
                            id3v25.AlbumArtists = strPerformer
                        Else
                            With id3v25
                                ReDim Preserve .AlbumArtists(-1)
                            End With
                        End If
                    End If

                    If id3v2ComposerChanged Then
                        If Microsoft.VisualBasic.Len(id3v2Composer) > 0 Then

                            Dim comp As String() = Microsoft.VisualBasic.Split(id3v2Composer, My.EncodingDecoding.TextDecode("203B20"))
                            For i As Integer = 0 To comp.Length - 1
                                comp(i) = Microsoft.VisualBasic.Trim(comp(i))
                            Next
                            id3v25.Composers = comp
                        Else
                            With id3v25
                                ReDim Preserve .Composers(-1)
                            End With
                        End If
                    End If

                    If id3v2AlbumChanged Then
                        If id3v2Album.Length > 0 Then
                            id3v25.Album = id3v2Album
                        Else
                            id3v25.Album = String.Empty
                        End If
                    End If

                    If id3v2YearChanged Then
                        If id3v2Year > 0 Then
                            id3v25.Year = id3v2Year
                        Else
                            id3v25.Year = 0
                        End If
                    End If

                    If id3v2DiscChanged Then
                        If id3v2Disc > 0 Then
                            id3v25.Disc = id3v2Disc
                        Else
                            id3v25.Disc = 0
                        End If
                    End If

                    If id3v2TrackChanged Then
                        If id3v2Track > 0 Then
                            id3v25.Track = id3v2Track
                        Else
                            id3v25.Track = 0
                        End If
                    End If

                    If id3v2TitleChanged Then
                        If id3v2Title.Length > 0 Then
                            id3v25.Title = id3v2Title
                        Else
                            id3v25.Title = String.Empty
                        End If
                    End If

                    '''''''''''''''' GENRE LOGIC

                    If id3v2GenreChanged Then
                        If Microsoft.VisualBasic.Len(id3v2Genre) > 0 Then
                            Dim g As String()
                            ReDim g(0)
                            g(0) = id3v2Genre
                            id3v25.Genres = g
                        Else
                            With id3v25
                                ReDim Preserve .Genres(-1)
                            End With
                        End If
                    End If

                    If id3v2GroupingChanged Then
                        If id3v2Grouping.Length > 0 Then
                            id3v25.Grouping = id3v2Grouping
                        Else
                            id3v25.Grouping = String.Empty
                        End If

                    End If

                End If

            End If

            ' Saves every tag changed above in a single write.
            oFile.Save()

        Catch ex As Exception
            ' Rethrows with only the message, so the caller loses the original exception type and
            ' stack trace.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure alike, so the next WriteTags always reopens the file
            ' from disk.
            oFile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Removes the ID3v1 and ID3v2 tags, then every other tag type, and saves. The cached fields
    ''' and flags in this object are left as they were.
    ''' </summary>
    Public Sub RemoveAllTags()
        Try
            Dim file As TagLib.File = TagLib.File.Create(fullPath)
            With file
                .RemoveTags(TagLib.TagTypes.Id3v1)
                .RemoveTags(TagLib.TagTypes.Id3v2)

                .RemoveTags(TagLib.TagTypes.AllTags)
                .Save()
            End With
            file = Nothing
        Catch ex As Exception
            ' Wraps every failure in a plain Exception whose message starts with a decoded prefix.
            ' ClearLyrics, RemovePictures and WriteLyrics do the same.
            Throw New Exception(My.EncodingDecoding.TextDecode("656E636F756E7465726564204572726F723A20") & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the file afresh, empties the lyrics in the merged tag and in the ID3v1 tag when there
    ''' is one, and saves. The cached lyrics and hasLyrics stay unchanged.
    ''' </summary>
    Public Sub ClearLyrics()
        Try
            Dim TagFile As TagLib.File = TagLib.File.Create(fullPath)
            Dim oTag As TagLib.Tag = TagFile.Tag

            Dim Id3_v1 As TagLib.Id3v1.Tag = CType(TagFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag),
                KillLyric As TagLib.Id3v1.Tag = CType(TagFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)

            oTag.Lyrics = String.Empty
            If Id3_v1 IsNot Nothing Then Id3_v1.Lyrics = String.Empty
            If KillLyric IsNot Nothing Then KillLyric.Lyrics = String.Empty

            TagFile.Save()
            TagFile = Nothing

        Catch ex As Exception
            Throw New Exception(My.EncodingDecoding.TextDecode("656E636F756E7465726564204572726F723A20") & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Assigns Nothing to the merged tag's pictures and saves. The cached cover and hasImage stay
    ''' unchanged.
    ''' </summary>
    Public Sub RemovePictures()
        Try
            Dim file As TagLib.File = TagLib.File.Create(fullPath)
            file.Tag.Pictures = Nothing
            file.Save()
            file = Nothing
        Catch ex As Exception
            Throw New Exception(My.EncodingDecoding.TextDecode("656E636F756E7465726564204572726F723A20") & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file again, replacing any file kept by ReadTags, and sets oFile to Nothing when it
    ''' finishes. As a result, a WriteTags called after this rereads the file from disk.
    ''' </summary>
    Public Sub LoadCover()
        Dim oImage As Image = Nothing, tagAndImg As ImageConverter = Nothing
        Try
            Me.oFile = TagLib.File.Create(fullPath)

            If oFile.Tag.Pictures.Length > 0 Then
                oImage = Nothing
                Try
                    ' Uses the same 100-byte threshold as ReadTags, so hasImage and a loaded cover
                    ' agree.
                    If oFile.Tag.Pictures(0).Data.Count > 100 Then
                        tagAndImg = New ImageConverter
                        ' Data.Data is the picture's byte array, and ImageConverter builds an
                        ' Image from it.
                        oImage = CType(tagAndImg.ConvertFrom(oFile.Tag.Pictures(0).Data.Data), Image)
                        ' Keeps a clone because the original image is disposed in the Finally. The
                        ' previous cover is replaced without being disposed, and coverChanged is
                        ' not raised.
                        cover = CType(oImage.Clone, Image)
                    End If
                Catch ex As Exception

                Finally
                    If oImage IsNot Nothing Then
                        oImage.Dispose()
                    End If
                    oImage = Nothing
                    tagAndImg = Nothing
                End Try
            End If

        Catch ex As Exception

        Finally
            oFile = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The lyrics parameter and the local oFile hide the fields of the same names. The text is
    ''' written straight to disk, and the cached lyrics, hasLyrics and the shared oFile are left
    ''' untouched.
    ''' </summary>
    Public Sub WriteLyrics(ByVal lyrics As String)
        Try

            Dim oFile As TagLib.File = TagLib.File.Create(fullPath),
                oTag As TagLib.Tag = oFile.Tag

            oTag.Lyrics = lyrics
            oFile.Save()
            oFile = Nothing

        Catch ex As Exception
            Throw New Exception(My.EncodingDecoding.TextDecode("656E636F756E7465726564204572726F723A20") & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shortens an hh:mm:ss string by its first two characters. When they match the first decoded
    ''' constant, only the last five characters (minutes and seconds) are kept, and if the first of
    ''' those matches another decoded constant, only the last four. When they match the second
    ''' constant, the last seven characters are kept. Any other input, and an empty one, is returned
    ''' unchanged.
    ''' </summary>
    Public Function FormatDuration(ByVal duration As String) As String
        If Microsoft.VisualBasic.Len(duration) = 0 Then
            Return String.Empty
        End If
        If Microsoft.VisualBasic.Left(duration, 2) = My.EncodingDecoding.TextDecode("3030") Then
            duration = Microsoft.VisualBasic.Right(duration, 5)
            If Microsoft.VisualBasic.Left(duration, 1) = My.EncodingDecoding.TextDecode("30") Then
                duration = Microsoft.VisualBasic.Right(duration, 4)
            End If
        ElseIf Microsoft.VisualBasic.Left(duration, 2) = My.EncodingDecoding.TextDecode("303A") Then
            duration = Microsoft.VisualBasic.Right(duration, 7)
        End If
        Return duration
    End Function

    ''' <summary>
    ''' A plain group of values. Year and Track are Integer here, whereas the editor's own fields
    ''' are UInteger.
    ''' </summary>
    Private Structure TagValues
        Public Artist As String
        Public Album As String
        Public Year As Integer
        Public Track As Integer
        Public Title As String
        Public Genre As String
        Public Comment As String
    End Structure

    Private Structure TagWrapper
        Public Tag As TagData
    End Structure

    ''' <summary>
    ''' Groups file size, path and two timestamps.
    ''' </summary>
    Private Structure FileStamp
        Public Size As Long
        Public Path As String
        Public CreatedAt As Date
        Public ModifiedAt As Date
    End Structure

End Class
