' Reads and edits the tags of one audio file through TagLib, caching file details, audio
' properties and tag fields in private fields that callers read and change through Get/Set
' methods. ReadTags fills the cache from the general tag and then, for ".mp3" files only, from the
' ID3v1 tag and then the ID3v2 tag, so later sources overwrite earlier ones in the shared fields.
' Each setter raises a matching changed flag, and WriteTags writes only the flagged fields back
' before saving. _file is the one piece of shared state: ReadTags leaves it assigned for WriteTags
' to reuse, while WriteTags and LoadCover set it back to Nothing when they finish. RemoveAllTags,
' ClearLyrics, RemovePictures and WriteLyrics each open their own TagLib.File and save it at once,
' without using the cached fields or their flags.
Partial Friend NotInheritable Class AudioTagEditor
    Implements IDisposable

#Region "Structures"

    Private Structure TagHolder
        Public _editor As EnumHEADER2Type
    End Structure

    Private Structure TextTagSnapshot
        Public _artist As String
        Public _album As String
        Public _track As Integer
        Public _year As Integer
        Public _title As String
        Public _genre As String
        Public _comment As String
    End Structure

    Private Structure FileInfoSnapshot
        Public _fileSize As Long
        Public _path As String
        Public _created As DateTime
        Public _modified As DateTime
    End Structure

#End Region

    ''' <summary>
    ''' Assigned by ReadTags and left assigned afterwards so WriteTags can reuse it; WriteTags and
    ''' LoadCover reset it to Nothing in their Finally blocks, so the next user has to open the file
    ''' again.
    ''' </summary>
    Private _file As TagLib.File = Nothing
    Private _directoryPath As String = String.Empty
    Private _fileName As String = String.Empty
    Private _filePath As String = String.Empty
    Private _extension As String = String.Empty
    ''' <summary>
    ''' This literal equals DateTime's default value; it keeps that value until ReadTags reads the
    ''' file's creation time.
    ''' </summary>
    Private _creationTime As DateTime = #12:00:00 AM#
    Private _fileSize As Long = 0
    Private _bitrate As Integer = 0
    Private _sampleRate As Integer = 0
    Private _channelCount As Integer = 0
    Private _durationText As String = String.Empty
    'tags
    Private _hasGeneralTag As Boolean = False
    ''' <summary>
    ''' These presence flags are set only by ReadTags and start False, so before a read HasNoTags
    ''' returns True and each presence getter returns False.
    ''' </summary>
    Private _hasId3v1Tag As Boolean = False
    Private _hasId3v2Tag As Boolean = False
    Private _hasPicture As Boolean = False
    Private _hasLyrics As Boolean = False
    ''' <summary>
    ''' Each tag value is paired with a changed flag: the setter raises the flag, and WriteTags
    ''' writes the value only when its flag is True, so values that were only read are never written
    ''' back.
    ''' </summary>
    Private _performers As String = String.Empty
    Private _performersChanged As Boolean = False
    Private _albumArtists As String = String.Empty
    Private _albumArtistsChanged As Boolean = False
    Private _album As String = String.Empty
    Private _albumChanged As Boolean = False
    ''' <summary>
    ''' Numeric fields use 0 for "no value": ReadTags copies only numbers above 0, and WriteTags
    ''' writes 0 to clear the field.
    ''' </summary>
    Private _year As UInteger = 0
    Private _yearChanged As Boolean = False
    Private _track As UInteger = 0
    Private _trackChanged As Boolean = False
    Private _title As String = String.Empty
    Private _titleChanged As Boolean = False
    Private _genre As String = String.Empty
    Private _genreChanged As Boolean = False
    Private _comment As String = String.Empty
    Private _commentChanged As Boolean = False
    Private _composers As String = String.Empty
    Private _composersChanged As Boolean = False
    Private _disc As UInteger = 0
    Private _discChanged As Boolean = False
    Private _beatsPerMinute As UInteger = 0
    Private _lyrics As String = String.Empty
    Private _lyricsChanged As Boolean = False
    Private _cover As Image = Nothing
    Private _coverChanged As Boolean = False
    Private _grouping As String = String.Empty
    Private _groupingChanged As Boolean = False
    ''' <summary>
    ''' Per-version copies of the ID3v1 fields, filled only for ".mp3" files that have a non-empty
    ''' ID3v1 tag; WriteTags writes them to the ID3v1 tag alone.
    ''' </summary>
    Private _id3v1Performers As String = String.Empty
    Private _id3v1PerformersChanged As Boolean = False
    Private _id3v1Album As String = String.Empty
    Private _id3v1AlbumChanged As Boolean = False
    Private _id3v1Year As UInteger = 0
    Private _id3v1YearChanged As Boolean = False
    Private _id3v1Track As UInteger = 0
    Private _id3v1TrackChanged As Boolean = False
    Private _id3v1Title As String = String.Empty
    Private _id3v1TitleChanged As Boolean = False
    Private _id3v1Genre As String = String.Empty
    Private _id3v1GenreChanged As Boolean = False
    Private _id3v1Comment As String = String.Empty
    Private _id3v1CommentChanged As Boolean = False
    ''' <summary>
    ''' Per-version copies of the ID3v2 fields, filled only for ".mp3" files that have a non-empty
    ''' ID3v2 tag; WriteTags writes them to the ID3v2 tag alone.
    ''' </summary>
    Private _id3v2Performers As String = String.Empty
    Private _id3v2PerformersChanged As Boolean = False
    Private _id3v2AlbumArtists As String = String.Empty
    Private _id3v2AlbumArtistsChanged As Boolean = False
    Private _id3v2Album As String = String.Empty
    Private _id3v2AlbumChanged As Boolean = False
    Private _id3v2Year As UInteger = 0
    Private _id3v2YearChanged As Boolean = False
    Private _id3v2Track As UInteger = 0
    Private _id3v2TrackChanged As Boolean = False
    Private _id3v2Title As String = String.Empty
    Private _id3v2TitleChanged As Boolean = False
    Private _id3v2Genre As String = String.Empty
    Private _id3v2GenreChanged As Boolean = False
    Private _id3v2Comment As String = String.Empty
    Private _id3v2CommentChanged As Boolean = False
    Private _id3v2Composers As String = String.Empty
    Private _id3v2ComposersChanged As Boolean = False
    Private _id3v2Disc As UInteger = 0
    Private _id3v2DiscChanged As Boolean = False
    Private _id3v2BeatsPerMinute As UInteger = 0
    Private _id3v2Grouping As String = String.Empty
    Private _id3v2GroupingChanged As Boolean = False
    ''' <summary>
    ''' Holds the message of a CorruptFileException or UnsupportedFormatException caught in
    ''' ReadTags; no other shown method writes it except SetLastError.
    ''' </summary>
    Private _lastError As String = String.Empty
    Private _pendingMessage As String = String.Empty

#Region "Structure Accessors"

    Public Function GetDirectoryPath() As String
        Return _directoryPath
    End Function

    Public Function GetFileName() As String
        Return _fileName
    End Function

    Public Function GetFilePath() As String
        Return _filePath
    End Function

    Public Function GetExtension() As String
        Return _extension
    End Function

    Public Function GetCreationTime() As DateTime
        Return _creationTime
    End Function

    Public Function GetFileSize() As Long
        Return _fileSize
    End Function

    Public Function HasNoTags() As Boolean
        ' Returns True only when the general, ID3v1 and ID3v2 presence flags are all False, which
        ' is also the case before ReadTags has run.
        If Not _hasGeneralTag And Not _hasId3v1Tag And Not _hasId3v2Tag Then
            Return True
        End If
        Return False
    End Function

    Public Function GetBitrate() As Integer
        Return _bitrate
    End Function

    Public Function GetSampleRate() As Integer
        Return _sampleRate
    End Function

    Public Function GetChannelCount() As Integer
        Return _channelCount
    End Function

    Public Function GetDurationText() As String
        Return _durationText
    End Function

    Public Function GetHasGeneralTag() As Boolean
        Return _hasGeneralTag
    End Function

    Public Function GetHasId3v1Tag() As Boolean
        Return _hasId3v1Tag
    End Function

    Public Function GetHasId3v2Tag() As Boolean
        Return _hasId3v2Tag
    End Function

    Public Function GetHasPicture() As Boolean
        Return _hasPicture
    End Function

    Public Function GetHasLyrics() As Boolean
        Return _hasLyrics
    End Function

    Public Function GetPerformers() As String
        Return _performers
    End Function

    ''' <summary>
    ''' Setting the field raises its changed flag even when the new value equals the old one, so
    ''' WriteTags will write it; the same holds for every other setter that raises a flag.
    ''' </summary>
    Public Sub SetPerformers(ByVal value As String)
        _performers = value
        _performersChanged = True
    End Sub

    Public Function GetAlbumArtists() As String
        Return _albumArtists
    End Function

    Public Sub SetAlbumArtists(ByVal value As String)
        _albumArtists = value
        _albumArtistsChanged = True
    End Sub

    Public Function GetAlbum() As String
        Return _album
    End Function

    Public Sub SetAlbum(ByVal value As String)
        _album = value
        _albumChanged = True
    End Sub

    Public Function GetYear() As UInteger
        Return _year
    End Function

    Public Sub SetYear(ByVal value As UInteger)
        _year = value
        _yearChanged = True
    End Sub

    Public Function GetTrack() As UInteger
        Return _track
    End Function

    Public Sub SetTrack(ByVal value As UInteger)
        _track = value
        _trackChanged = True
    End Sub

    Public Function GetTitle() As String
        Return _title
    End Function

    Public Sub SetTitle(ByVal value As String)
        _title = value
        _titleChanged = True
    End Sub

    Public Function GetGenre() As String
        Return _genre
    End Function

    Public Sub SetGenre(ByVal value As String)
        _genre = value
        _genreChanged = True
    End Sub

    Public Function GetComment() As String
        Return _comment
    End Function

    Public Sub SetComment(ByVal value As String)
        _comment = value
        _commentChanged = True
    End Sub

    Public Function GetComposers() As String
        Return _composers
    End Function

    Public Sub SetComposers(ByVal value As String)
        _composers = value
        _composersChanged = True
    End Sub

    Public Function GetDisc() As UInteger
        Return _disc
    End Function

    Public Sub SetDisc(ByVal value As UInteger)
        _disc = value
        _discChanged = True
    End Sub

    Public Function GetBeatsPerMinute() As UInteger
        Return _beatsPerMinute
    End Function

    Public Function GetLyrics() As String
        Return _lyrics
    End Function

    Public Sub SetLyrics(ByVal value As String)
        _lyrics = value
        _lyricsChanged = True
    End Sub

    Public Function GetCover() As Image
        Return _cover
    End Function

    ''' <summary>
    ''' Raises _coverChanged, but the cover image itself is written by no method in this class.
    ''' </summary>
    Public Sub SetCover(ByVal value As Image)
        _cover = value
        _coverChanged = True
    End Sub

    Public Function GetGrouping() As String
        Return _grouping
    End Function

    Public Sub SetGrouping(ByVal value As String)
        _grouping = value
        _groupingChanged = True
    End Sub

    Public Function GetId3v1Performers() As String
        Return _id3v1Performers
    End Function

    Public Sub SetId3v1Performers(ByVal value As String)
        _id3v1Performers = value
        _id3v1PerformersChanged = True
    End Sub

    Public Function GetId3v1Album() As String
        Return _id3v1Album
    End Function

    Public Sub SetId3v1Album(ByVal value As String)
        _id3v1Album = value
        _id3v1AlbumChanged = True
    End Sub

    Public Function GetId3v1Year() As UInteger
        Return _id3v1Year
    End Function

    Public Sub SetId3v1Year(ByVal value As UInteger)
        _id3v1Year = value
        _id3v1YearChanged = True
    End Sub

    Public Function GetId3v1Track() As UInteger
        Return _id3v1Track
    End Function

    Public Sub SetId3v1Track(ByVal value As UInteger)
        _id3v1Track = value
        _id3v1TrackChanged = True
    End Sub

    Public Function GetId3v1Title() As String
        Return _id3v1Title
    End Function

    Public Sub SetId3v1Title(ByVal value As String)
        _id3v1Title = value
        _id3v1TitleChanged = True
    End Sub

    Public Function GetId3v1Genre() As String
        Return _id3v1Genre
    End Function

    Public Sub SetId3v1Genre(ByVal value As String)
        _id3v1Genre = value
        _id3v1GenreChanged = True
    End Sub

    Public Function GetId3v1Comment() As String
        Return _id3v1Comment
    End Function

    Public Sub SetId3v1Comment(ByVal value As String)
        _id3v1Comment = value
        _id3v1CommentChanged = True
    End Sub

    Public Function GetId3v2Performers() As String
        Return _id3v2Performers
    End Function

    Public Sub SetId3v2Performers(ByVal value As String)
        _id3v2Performers = value
        _id3v2PerformersChanged = True
    End Sub

    Public Function GetId3v2AlbumArtists() As String
        Return _id3v2AlbumArtists
    End Function

    Public Sub SetId3v2AlbumArtists(ByVal value As String)
        _id3v2AlbumArtists = value
        _id3v2AlbumArtistsChanged = True
    End Sub

    Public Function GetId3v2Album() As String
        Return _id3v2Album
    End Function

    Public Sub SetId3v2Album(ByVal value As String)
        _id3v2Album = value
        _id3v2AlbumChanged = True
    End Sub

    Public Function GetId3v2Year() As UInteger
        Return _id3v2Year
    End Function

    Public Sub SetId3v2Year(ByVal value As UInteger)
        _id3v2Year = value
        _id3v2YearChanged = True
    End Sub

    Public Function GetId3v2Track() As UInteger
        Return _id3v2Track
    End Function

    Public Sub SetId3v2Track(ByVal value As UInteger)
        _id3v2Track = value
        _id3v2TrackChanged = True
    End Sub

    Public Function GetId3v2Title() As String
        Return _id3v2Title
    End Function

    Public Sub SetId3v2Title(ByVal value As String)
        _id3v2Title = value
        _id3v2TitleChanged = True
    End Sub

    Public Function GetId3v2Genre() As String
        Return _id3v2Genre
    End Function

    Public Sub SetId3v2Genre(ByVal value As String)
        _id3v2Genre = value
        _id3v2GenreChanged = True
    End Sub

    Public Function GetId3v2Comment() As String
        Return _id3v2Comment
    End Function

    Public Sub SetId3v2Comment(ByVal value As String)
        _id3v2Comment = value
        _id3v2CommentChanged = True
    End Sub

    Public Function GetId3v2Composers() As String
        Return _id3v2Composers
    End Function

    Public Sub SetId3v2Composers(ByVal value As String)
        _id3v2Composers = value
        _id3v2ComposersChanged = True
    End Sub

    Public Function GetId3v2Disc() As UInteger
        Return _id3v2Disc
    End Function

    Public Sub SetId3v2Disc(ByVal value As UInteger)
        _id3v2Disc = value
        _id3v2DiscChanged = True
    End Sub

    Public Function GetId3v2BeatsPerMinute() As UInteger
        Return _id3v2BeatsPerMinute
    End Function

    Public Sub SetId3v2BeatsPerMinute(ByVal value As UInteger)
        _beatsPerMinute = value
    End Sub

    Public Function GetId3v2Grouping() As String
        Return _id3v2Grouping
    End Function

    Public Sub SetId3v2Grouping(ByVal value As String)
        _id3v2Grouping = value
        _id3v2GroupingChanged = True
    End Sub

    Public Function GetLastError() As String
        Return _lastError
    End Function

    Public Sub SetLastError(ByVal value As String)
        _lastError = value
    End Sub

    Public Function GetPendingMessage() As String
        Return _pendingMessage
    End Function

    Public Sub SetPendingMessage(ByVal value As String)
        _pendingMessage = value
    End Sub

#End Region

    ''' <summary>
    ''' Only records the path and its extension; the file is not touched until ReadTags, WriteTags
    ''' or another method opens it.
    ''' </summary>
    Public Sub New(ByVal filePath As String)
        _filePath = filePath
        _extension = PathUtil.GetExtension(_filePath)
    End Sub

    ''' <summary>
    ''' Takes the extension from the caller instead of deriving it from the path, so for the ".mp3"
    ''' checks in ReadTags and WriteTags to pass it must be ".mp3" in any letter case.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal extension As String)
        _filePath = filePath
        _extension = extension

        ' A single leading colon is removed only when the text is longer than two characters, so
        ' ":.mp3" becomes ".mp3", while a two-character value such as ":a" is kept as it is.
        If _extension.Length > 2 Then
            If Left(_extension, 1) = ":" Then
                _extension = Right(_extension, _extension.Length - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calls Dispose(True) and suppresses finalization, following the standard IDisposable pattern.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Sub Dispose(ByVal disposing As Boolean)
        ' Whatever the value of disposing, this only drops the reference to _file; the other
        ' fields, including _cover, are left as they are.
        _file = Nothing
    End Sub

    ''' <summary>
    ''' Fills the cached fields in three passes: general tag, then ID3v1, then ID3v2, so for a
    ''' shared field the last non-empty source wins. Fields whose source is empty or zero keep their
    ''' earlier value.
    ''' </summary>
    Public Sub ReadTags()
        Try
            'open the file
            _file = TagLib.File.Create(_filePath)

            ' Size and creation time come from the file system, while bitrate, sample rate and
            ' channel count come from TagLib's audio properties.
            _creationTime = My.Computer.FileSystem.GetFileInfo(_filePath).CreationTime
            _fileSize = My.Computer.FileSystem.GetFileInfo(_filePath).Length
            _bitrate = _file.Properties.AudioBitrate
            _sampleRate = _file.Properties.AudioSampleRate
            _channelCount = _file.Properties.AudioChannels

            Dim duration As System.TimeSpan

            Try
                duration = _file.Properties.Duration
                ' The fraction of the seconds is dropped before formatting, e.g. 3 min 45.123 s
                ' gives "00:03:45" and FormatDuration turns that into "0:03:45".
                _durationText = FormatDuration(New TimeSpan(duration.Ticks - (duration.Ticks Mod TimeSpan.TicksPerSecond)).ToString)
            Catch
                ' A lone colon stands in for the duration text when reading or formatting the
                ' duration throws.
                _durationText = ":"
            End Try

            'have tags?

            Dim generalTag As TagLib.Tag

            generalTag = _file.Tag

            ' A missing or empty general tag skips the whole block, so _hasGeneralTag, _hasPicture
            ' and _hasLyrics stay False and the general values stay at their defaults.
            If generalTag IsNot Nothing AndAlso Not generalTag.IsEmpty Then
                _hasGeneralTag = True

                'performers = artist
                If generalTag.Performers.Length > 0 Then _performers = Trim(generalTag.Performers(0))
                'albumArtists = album artist
                If generalTag.AlbumArtists.Length > 0 Then _albumArtists = Trim(generalTag.AlbumArtists(0))
                'album
                If generalTag.Album IsNot Nothing AndAlso generalTag.Album.Length > 0 Then _album = Trim(generalTag.Album)
                'track
                If generalTag.Track > 0 Then _track = generalTag.Track
                'title
                If generalTag.Title IsNot Nothing AndAlso generalTag.Title.Length > 0 Then _title = Trim(generalTag.Title)
                'year
                If generalTag.Year > 0 Then _year = generalTag.Year
                'genre
                If generalTag.Genres.Length > 0 Then _genre = Trim(generalTag.Genres(0))
                'comment
                If generalTag.Comment IsNot Nothing AndAlso generalTag.Comment.Length > 0 Then _comment = Trim(generalTag.Comment)
                'composer
                If generalTag.Composers.Length = 1 AndAlso generalTag.FirstComposer.Length > 0 Then
                    ' With exactly one composer the first composer is trimmed and stored, but only
                    ' when it is not empty.
                    _composers = Trim(generalTag.FirstComposer)
                ElseIf generalTag.Composers.Length > 1 Then
                    ' Several composers are joined with "; ", the same separator WriteTags splits
                    ' on when it writes composers back.
                    Dim joined As String = String.Empty
                    For Each composer As String In generalTag.Composers
                        joined = joined & composer & "; "
                    Next

                    joined = Left(joined, Len(joined) - 3)

                    _composers = joined
                End If
                'disc
                If generalTag.Disc > 0 Then _disc = generalTag.Disc
                'beats per minute
                If generalTag.BeatsPerMinute > 0 Then _beatsPerMinute = generalTag.BeatsPerMinute

                'check for pictures
                If _file.Tag.Pictures.Length > 0 Then
                    'there is a picture in this file, but there is no
                    'point in extracting it just to see what it is
                    'we will assume that if the image data is more than 100 bytes, then
                    'it could be considered a valid image
                    Try
                        ' Only the byte count of the first picture is checked here; LoadCover is
                        ' what actually decodes the image.
                        If _file.Tag.Pictures(0).Data.Count > 100 Then
                            _hasPicture = True
                        Else
                            _hasPicture = False
                        End If
                    Catch exAlbum As Exception
                        _hasPicture = False
                    End Try
                End If

                'lyrics
                If _file.Tag.Lyrics IsNot Nothing AndAlso _file.Tag.Lyrics.Length > 0 Then
                    ' Lyrics are stored untrimmed, unlike the other text fields, and set
                    ' _hasLyrics only when they are non-empty.
                    _lyrics = _file.Tag.Lyrics
                    _hasLyrics = True
                Else
                    _hasLyrics = False
                End If

                'grouping
                If _file.Tag.Grouping IsNot Nothing AndAlso _file.Tag.Grouping.Length > 0 Then _grouping = Trim(_file.Tag.Grouping)
            End If

            ' Both stay Nothing for any extension other than ".mp3", so the ID3v1 and ID3v2 blocks
            ' below are skipped and their presence flags stay False.
            Dim v1Tag As TagLib.Id3v1.Tag = Nothing
            Dim v2Tag As TagLib.Id3v2.Tag = Nothing

            ' LCase makes the check case-insensitive, so ".MP3" also matches, but the stored
            ' extension must include the leading dot.
            If LCase(_extension) = ".mp3" Then
                'look for v1 and v2 tags
                v1Tag = DirectCast(_file.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
                v2Tag = DirectCast(_file.GetTag(TagLib.TagTypes.Id3v2), TagLib.Id3v2.Tag)
            End If

            ' Each non-empty ID3v1 field is stored in its ID3v1 copy and also overwrites the
            ' general value read above. For example, a general title "A" and an ID3v1 title "B"
            ' leave _title as "B".
            If v1Tag IsNot Nothing AndAlso Not v1Tag.IsEmpty Then
                _hasId3v1Tag = True

                'performers = artist
                If v1Tag.Performers.Length > 0 Then
                    _id3v1Performers = Trim(v1Tag.Performers(0))
                    _performers = _id3v1Performers
                End If

                'album
                If v1Tag.Album IsNot Nothing AndAlso v1Tag.Album.Length > 0 Then
                    _id3v1Album = Trim(v1Tag.Album)
                    _album = _id3v1Album
                End If

                'track
                If v1Tag.Track > 0 Then
                    _id3v1Track = v1Tag.Track
                    _track = _id3v1Track
                End If

                'title
                If v1Tag.Title IsNot Nothing AndAlso v1Tag.Title.Length > 0 Then
                    _id3v1Title = Trim(v1Tag.Title)
                    _title = _id3v1Title
                End If

                'year
                If v1Tag.Year > 0 Then
                    _id3v1Year = v1Tag.Year
                    _year = _id3v1Year
                End If

                'genre
                If v1Tag.Genres.Length > 0 Then
                    _id3v1Genre = Trim(v1Tag.Genres(0))
                    _genre = _id3v1Genre
                End If

                'comment
                If v1Tag.Comment IsNot Nothing AndAlso v1Tag.Comment.Length > 0 Then
                    _id3v1Comment = Trim(v1Tag.Comment)
                    _comment = _id3v1Comment
                End If
            End If

            ' Runs after the ID3v1 block, so non-empty ID3v2 values win. A title of "A" in the
            ' general tag, "B" in ID3v1 and "C" in ID3v2 gives _title = "C"; if the ID3v2 title is
            ' empty, "B" remains.
            If v2Tag IsNot Nothing AndAlso Not v2Tag.IsEmpty Then
                _hasId3v2Tag = True

                'performers = artist
                If v2Tag.Performers.Length > 0 Then
                    _id3v2Performers = Trim(v2Tag.Performers(0))
                    _performers = _id3v2Performers
                End If

                'albumArtists = album artist
                If v2Tag.AlbumArtists.Length > 0 Then
                    _id3v2AlbumArtists = Trim(v2Tag.AlbumArtists(0))
                    _albumArtists = _id3v2AlbumArtists
                End If

                'album
                If v2Tag.Album IsNot Nothing AndAlso v2Tag.Album.Length > 0 Then
                    _id3v2Album = Trim(v2Tag.Album)
                    _album = _id3v2Album
                End If

                'track
                If v2Tag.Track > 0 Then
                    _id3v2Track = v2Tag.Track
                    _track = _id3v2Track
                End If

                'title
                If v2Tag.Title IsNot Nothing AndAlso v2Tag.Title.Length > 0 Then
                    _id3v2Title = Trim(v2Tag.Title)
                    _title = _id3v2Title
                End If

                'year
                If v2Tag.Year > 0 Then
                    _id3v2Year = v2Tag.Year
                    _year = _id3v2Year
                End If

                'genre
                If v2Tag.Genres.Length > 0 Then
                    _id3v2Genre = Trim(v2Tag.Genres(0))
                    _genre = _id3v2Genre
                End If

                'comment
                If v2Tag.Comment IsNot Nothing AndAlso v2Tag.Comment.Length > 0 Then
                    _id3v2Comment = Trim(v2Tag.Comment)
                    _comment = _id3v2Comment
                End If

                'Composer
                If v2Tag.Composers.Length = 1 Then
                    ' Unlike the general branch, a single ID3v2 composer is stored without
                    ' checking its length, so an empty first composer yields an empty string.
                    _id3v2Composers = Trim(v2Tag.FirstComposer)
                    _composers = _id3v2Composers
                ElseIf v2Tag.Composers.Length > 1 Then
                    Dim joined As String = String.Empty

                    For Each composer As String In v2Tag.Composers
                        joined = joined & composer & "; "
                    Next

                    joined = Left(joined, Len(joined) - 3)

                    _id3v2Composers = joined
                    _composers = joined
                End If

                'disc
                If v2Tag.Disc > 0 Then
                    _id3v2Disc = v2Tag.Disc
                    _disc = _id3v2Disc
                End If

                'beats per minute
                If v2Tag.BeatsPerMinute > 0 Then
                    ' The beats-per-minute value from ID3v2 replaces the general one, just like
                    ' the other numeric fields.
                    _id3v2BeatsPerMinute = v2Tag.BeatsPerMinute
                    _beatsPerMinute = _id3v2BeatsPerMinute
                End If

                'grouping
                If v2Tag.Grouping IsNot Nothing AndAlso v2Tag.Grouping.Length > 0 Then _id3v2Grouping = Trim(v2Tag.Grouping)
            End If

            'clean up
            generalTag = Nothing
        Catch ex As TagLib.CorruptFileException
            ' Only these two TagLib exceptions are caught and stored in _lastError; any other
            ' exception leaves the method. In both cases, fields set before the failure keep their
            ' new values.
            _lastError = ex.Message
        Catch ex As TagLib.UnsupportedFormatException
            _lastError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Writes only the fields whose changed flags are True: first to the general tag, then, for
    ''' ".mp3" files, to the ID3v1 and ID3v2 tags, and finally saves. The flags are not reset here,
    ''' so a second call writes the same fields again.
    ''' </summary>
    Public Sub WriteTags()
        Try
            ' Reuses the file opened by ReadTags if it is still assigned; otherwise, for example
            ' after LoadCover or an earlier WriteTags, it opens the file fresh.
            If _file Is Nothing Then
                _file = TagLib.File.Create(_filePath)
            End If

            'handle pending writes
            Dim tag As TagLib.Tag = _file.Tag

            'performers
            If _performersChanged = True Then
                ' Len treats Nothing as zero, so both Nothing and "" take the clearing branch; a
                ' non-empty value is trimmed and written as a one-element array.
                If Len(_performers) > 0 Then
                    Dim values(0) As String
                    values(0) = Trim(_performers)
                    tag.Performers = values
                Else
                    With tag
                        ' To clear, the current array is resized to zero and assigned back, so the
                        ' property receives an empty array rather than Nothing; the other array
                        ' fields below are cleared the same way.
                        Dim values() As String = .Performers
                        Array.Resize(values, 0)
                        .Performers = values
                    End With
                End If
            End If

            'album artists
            If _albumArtistsChanged = True Then
                If Len(_albumArtists) > 0 Then
                    Dim values(0) As String
                    values(0) = Trim(_albumArtists)
                    tag.AlbumArtists = values
                Else
                    With tag
                        Dim values() As String = .AlbumArtists
                        Array.Resize(values, 0)
                        .AlbumArtists = values
                    End With
                End If
            End If

            'composer
            If _composersChanged = True Then
                If Len(_composers) > 0 Then
                    'item can have multiple composers separated by ; and a space
                    Dim parts() As String = Split(_composers, "; ")
                    For i As Integer = 0 To parts.Length - 1
                        parts(i) = Trim(parts(i))
                    Next
                    tag.Composers = parts
                Else
                    With tag
                        Dim values() As String = .Composers
                        Array.Resize(values, 0)
                        .Composers = values
                    End With
                End If
            End If

            'album
            If _albumChanged = True Then
                If _album.Length > 0 Then
                    tag.Album = Trim(_album)
                Else
                    tag.Album = String.Empty
                End If
            End If

            'year
            If _yearChanged = True Then
                ' A year of 0 is written as 0, which clears the field; the disc and track branches
                ' below follow the same rule.
                If _year > 0 Then
                    tag.Year = _year
                Else
                    tag.Year = 0
                End If
            End If

            'disc
            If _discChanged = True Then
                If _disc > 0 Then
                    tag.Disc = _disc
                Else
                    tag.Disc = 0
                End If
            End If

            'track
            If _trackChanged = True Then
                If _track > 0 Then
                    tag.Track = _track
                Else
                    tag.Track = 0
                End If
            End If

            'title
            If _titleChanged = True Then
                If _title.Length > 0 Then
                    tag.Title = Trim(_title)
                Else
                    tag.Title = String.Empty
                End If
            End If

            'genre
            If _genreChanged = True Then
                If Len(_genre) > 0 Then
                    Dim values(0) As String
                    ' The genre is written as a one-element array without trimming, unlike
                    ' performers and album artists.
                    values(0) = _genre
                    tag.Genres = values
                Else
                    With tag
                        Dim values() As String = .Genres
                        Array.Resize(values, 0)
                        .Genres = values
                    End With
                End If
            End If

            'lyrics
            If _lyricsChanged = True Then
                If Len(_lyrics) > 0 Then
                    tag.Lyrics = _lyrics
                Else
                    tag.Lyrics = String.Empty
                End If
            End If

            'comment
            If _commentChanged = True Then
                If _comment.Length > 0 Then
                    ' _file.Tag is the same object held in tag, so writing through either one has
                    ' the same effect.
                    _file.Tag.Comment = _comment
                Else
                    _file.Tag.Comment = String.Empty
                End If
            End If

            'grouping
            If _groupingChanged = True Then
                If _grouping.Length > 0 Then
                    _file.Tag.Grouping = _grouping
                Else
                    _file.Tag.Grouping = String.Empty
                End If
            End If

            'v1 and v2 fields
            If LCase(_extension) = ".mp3" Then
                'get id3v1 and id3v2 tags, if present
                Dim v1Tag As TagLib.Id3v1.Tag = DirectCast(_file.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
                Dim v2Tag As TagLib.Id3v2.Tag = DirectCast(_file.GetTag(TagLib.TagTypes.Id3v2), TagLib.Id3v2.Tag)

                If v1Tag IsNot Nothing Then
                    'performers
                    If _id3v1PerformersChanged = True Then
                        If Len(_id3v1Performers) > 0 Then
                            Dim values(0) As String
                            ' ID3v1 text is cut to its first 30 characters and then trimmed, so a
                            ' 35-character artist name keeps only its first 30 characters; album
                            ' and title are cut the same way.
                            values(0) = Trim(Left(_id3v1Performers, 30))
                            v1Tag.Performers = values
                        Else
                            With v1Tag
                                Dim values() As String = .Performers
                                Array.Resize(values, 0)
                                .Performers = values
                            End With
                        End If
                    End If

                    'album
                    If _id3v1AlbumChanged = True Then v1Tag.Album = Trim(Left(_id3v1Album, 30))
                    'track
                    If _id3v1TrackChanged = True Then
                        ' A track of 0 leaves the existing ID3v1 track in place instead of
                        ' clearing it, unlike the general and ID3v2 track branches.
                        If _id3v1Track > 0 Then v1Tag.Track = _id3v1Track
                    End If
                    'title
                    If _id3v1TitleChanged = True Then
                        If _id3v1Title.Length > 0 Then
                            v1Tag.Title = Trim(Left(_id3v1Title, 30))
                        Else
                            v1Tag.Title = String.Empty
                        End If
                    End If
                    'year
                    If _id3v1YearChanged = True Then
                        If _id3v1Year > 0 Then
                            v1Tag.Year = _id3v1Year
                        Else
                            v1Tag.Year = 0
                        End If
                    End If
                    'genre
                    If _id3v1GenreChanged = True Then
                        ' In VB string comparison Nothing equals String.Empty, so a Nothing genre
                        ' takes the clearing branch.
                        If _id3v1Genre <> String.Empty Then
                            ' Any exception while assigning the genre is swallowed, so the
                            ' remaining fields are still written and saved.
                            Try
                                Dim values(0) As String
                                values(0) = _id3v1Genre
                                v1Tag.Genres = values
                            Catch

                            End Try
                        Else
                            With v1Tag
                                Dim values() As String = .Genres
                                Array.Resize(values, 0)
                                .Genres = values
                            End With
                        End If
                    End If
                End If

                If v2Tag IsNot Nothing Then
                    'performers
                    If _id3v2PerformersChanged = True Then
                        ' Emptiness is tested after trimming, so a value of only spaces clears the
                        ' performers; a non-empty value is written untrimmed. Album artists below
                        ' follow the same rule.
                        If Len(Trim(_id3v2Performers)) > 0 Then
                            Dim values(0) As String
                            values(0) = _id3v2Performers
                            v2Tag.Performers = values
                        Else
                            With v2Tag
                                Dim values() As String = .Performers
                                Array.Resize(values, 0)
                                .Performers = values
                            End With
                        End If
                    End If

                    'albumArtists
                    If _id3v2AlbumArtistsChanged = True Then
                        If Len(Trim(_id3v2AlbumArtists)) > 0 Then
                            Dim values(0) As String
                            values(0) = _id3v2AlbumArtists
                            v2Tag.AlbumArtists = values
                        Else
                            With v2Tag
                                Dim values() As String = .AlbumArtists
                                Array.Resize(values, 0)
                                .AlbumArtists = values
                            End With
                        End If
                    End If

                    'Composer
                    If _id3v2ComposersChanged = True Then
                        If Len(_id3v2Composers) > 0 Then
                            'item can have multiple composers
                            Dim parts() As String = Split(_id3v2Composers, "; ")
                            For i As Integer = 0 To parts.Length - 1
                                parts(i) = Trim(parts(i))
                            Next
                            v2Tag.Composers = parts
                        Else
                            With v2Tag
                                Dim values() As String = .Composers
                                Array.Resize(values, 0)
                                .Composers = values
                            End With
                        End If
                    End If

                    'album
                    If _id3v2AlbumChanged = True Then
                        If _id3v2Album.Length > 0 Then
                            v2Tag.Album = _id3v2Album
                        Else
                            v2Tag.Album = String.Empty
                        End If
                    End If

                    'year
                    If _id3v2YearChanged = True Then
                        If _id3v2Year > 0 Then
                            v2Tag.Year = _id3v2Year
                        Else
                            v2Tag.Year = 0
                        End If
                    End If

                    'disc
                    If _id3v2DiscChanged = True Then
                        If _id3v2Disc > 0 Then
                            v2Tag.Disc = _id3v2Disc
                        Else
                            v2Tag.Disc = 0
                        End If
                    End If

                    'track
                    If _id3v2TrackChanged = True Then
                        If _id3v2Track > 0 Then
                            v2Tag.Track = _id3v2Track
                        Else
                            v2Tag.Track = 0
                        End If
                    End If

                    'title
                    If _id3v2TitleChanged = True Then
                        If _id3v2Title.Length > 0 Then
                            v2Tag.Title = _id3v2Title
                        Else
                            v2Tag.Title = String.Empty
                        End If
                    End If

                    'genre
                    If _id3v2GenreChanged = True Then
                        If Len(_id3v2Genre) > 0 Then
                            Dim values(0) As String
                            values(0) = _id3v2Genre
                            v2Tag.Genres = values
                        Else
                            With v2Tag
                                Dim values() As String = .Genres
                                Array.Resize(values, 0)
                                .Genres = values
                            End With
                        End If
                    End If

                    'grouping
                    If _id3v2GroupingChanged = True Then
                        If _id3v2Grouping.Length > 0 Then
                            v2Tag.Grouping = _id3v2Grouping
                        Else
                            v2Tag.Grouping = String.Empty
                        End If
                    End If
                End If
            End If

            ' Save runs only after every flagged field has been assigned, and the Finally block
            ' clears _file whether or not the save succeeded.
            _file.Save()
        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception that carries only the original message,
            ' not its exception type.
            Throw New Exception(ex.Message)
        Finally
            _file = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens a separate TagLib.File that is independent of _file, removes ID3v1, ID3v2 and then all
    ''' tag types, and saves. The cached field values are left unchanged.
    ''' </summary>
    Public Sub RemoveAllTags()
        Try
            Dim tagFile As TagLib.File = TagLib.File.Create(_filePath)
            tagFile.RemoveTags(TagLib.TagTypes.Id3v1)
            tagFile.RemoveTags(TagLib.TagTypes.Id3v2)
            tagFile.RemoveTags(TagLib.TagTypes.AllTags)
            tagFile.Save()
            tagFile = Nothing
        Catch ex As Exception
            Throw New Exception("Error encountered opening file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the general lyrics to empty and also clears lyrics through the ID3v1 tag when one is
    ''' present, then saves; _lyrics and _hasLyrics are not updated.
    ''' </summary>
    Public Sub ClearLyrics()
        Try
            Dim tagFile As TagLib.File = TagLib.File.Create(_filePath)
            Dim tag As TagLib.Tag = tagFile.Tag
            Dim v1Tag As TagLib.Id3v1.Tag = DirectCast(tagFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
            Dim v1TagAgain As TagLib.Id3v1.Tag = DirectCast(tagFile.GetTag(TagLib.TagTypes.Id3v1), TagLib.Id3v1.Tag)
            tag.Lyrics = String.Empty
            If v1Tag IsNot Nothing Then v1Tag.Lyrics = String.Empty
            If v1TagAgain IsNot Nothing Then v1TagAgain.Lyrics = String.Empty
            tagFile.Save()
            tagFile = Nothing
        Catch ex As Exception
            Throw New Exception("Error encountered opening file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the picture list to Nothing and saves at once; _hasPicture and _cover keep their cached
    ''' values.
    ''' </summary>
    Public Sub RemovePictures()
        Try
            Dim tagFile As TagLib.File = TagLib.File.Create(_filePath)
            tagFile.Tag.Pictures = Nothing
            tagFile.Save()
            tagFile = Nothing
        Catch ex As Exception
            Throw New Exception("Error encountered opening file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the cover image into _cover, without touching the other cached fields or raising
    ''' _coverChanged.
    ''' </summary>
    Public Sub LoadCover()
        Try
            ' Overwrites _file, and the Finally block below sets it to Nothing, so a file opened
            ' by an earlier ReadTags is dropped and a later WriteTags has to reopen it.
            _file = TagLib.File.Create(_filePath)

            'check for pictures
            If _file.Tag.Pictures.Length > 0 Then
                'only data of more than 100 bytes is considered a valid image
                Dim converter As ImageConverter
                Dim image As Image = Nothing
                Try
                    If _file.Tag.Pictures(0).Data.Count > 100 Then
                        converter = New ImageConverter
                        ' The raw bytes of the first picture are decoded through ImageConverter
                        ' into an Image.
                        image = CType(converter.ConvertFrom(_file.Tag.Pictures(0).Data.Data), Image)
                        ' A clone is stored so that disposing the decoded image in the Finally
                        ' block does not affect _cover.
                        _cover = DirectCast(image.Clone, Image)
                    End If
                Catch ex As Exception
                Finally
                    ' Decoding errors are swallowed, so a picture that cannot be read leaves
                    ' _cover with its previous value.
                    If image IsNot Nothing Then image.Dispose()
                    image = Nothing
                    converter = Nothing
                End Try
            End If
        Catch
        Finally
            _file = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes the given lyrics and saves at once, bypassing _lyrics and its changed flag; the value
    ''' is passed through without any empty or Nothing check.
    ''' </summary>
    Public Sub WriteLyrics(ByVal lyrics As String)
        Try
            Dim tagFile As TagLib.File = TagLib.File.Create(_filePath)
            Dim tag As TagLib.Tag
            tag = tagFile.Tag
            tag.Lyrics = lyrics
            tagFile.Save()
            tagFile = Nothing
        Catch ex As Exception
            Throw New Exception("Error encountered opening file: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shortens a TimeSpan string: empty input returns empty, "0:03:45" becomes "3:45" and
    ''' "00:12:05" becomes "0:12:05"; any other text, such as "01:02:03", is returned unchanged.
    ''' </summary>
    Public Function FormatDuration(ByVal text As String) As String
        If Len(text) = 0 Then Return String.Empty

        If Left(text, 2) = "0:" Then
            'trim off the leading hours
            text = Right(text, 5)
            ' After "0:03:45" is cut to "03:45", the leading zero of the minutes is also removed,
            ' giving "3:45".
            If Left(text, 1) = "0" Then
                'this is 0-9 minutes, trim off the minutes zero pad
                text = Right(text, 4)
            End If
        ElseIf Left(text, 2) = "00" Then
            ' Keeps the last seven characters, dropping one hour digit, so "00:12:05" becomes
            ' "0:12:05".
            text = Right(text, 7)
        End If

        'return the altered string now
        Return text
    End Function

End Class
