''' <summary>
''' Loads, edits and saves the metadata of one audio file through TagLib. ReadTags opens the file,
''' records its size, creation time and audio properties, then copies the generic tag and, for one
''' matching extension, the ID3v1 and ID3v2 tags into private fields. Later sources overwrite
''' earlier ones in the merged fields, so the plain getters favour ID3v2 over ID3v1 over the generic
''' tag. Each setter stores a value and raises a changed flag, and WriteTags pushes back only
''' flagged fields before one save, then drops the open file. The removal, lyrics and picture
''' methods open the file afresh from the stored path, and write errors reach callers as a plain
''' Exception carrying the message.
''' </summary>
Friend NotInheritable Class MediaTagEditor
    Implements IDisposable

    Private Structure TextTags
        Dim Artist As String
        Dim Album As String
        Dim Bitrate As Integer
        Dim Channels As Integer
        Dim Title As String
        Dim Genre As String
        Dim Comment As String
    End Structure

    Private Structure FileStamp
        Dim Size As Long
        Dim Name As String
        Dim Created As Date
        Dim Modified As Date
    End Structure

    Private Structure Wrapper
        Dim Inner As Payload
    End Structure

    Private Structure Payload
        Dim Number As Integer
        Dim FirstText As String
        Dim SecondText As String
        Dim ThirdText As String
    End Structure

    ''' <summary>
    ''' TagLib file opened by ReadTags and kept so WriteTags can save through the same object.
    ''' WriteTags, LoadPicture and Dispose set it back to Nothing, so any later write has to open
    ''' the file again.
    ''' </summary>
    Private _tagFile As TagLib.File = Nothing
    Private _source As String = String.Empty
    Private _folder As String = String.Empty
    Private _filePath As String = String.Empty
    ''' <summary>
    ''' Decides whether the ID3v1 and ID3v2 code paths run in ReadTags and WriteTags. It is compared
    ''' in lower case there, so the casing given to the constructor does not matter. NormalizedPath
    ''' returns this value.
    ''' </summary>
    Private _extension As String = String.Empty
    ''' <summary>
    ''' Holds the default Date value until ReadTags reads the file info. If TagLib fails to open the
    ''' file first, it keeps that default.
    ''' </summary>
    Private _creationTime As Date = Nothing
    Private _fileSize As Long = 0

    ''' <summary>
    ''' Copied from TagLib's audio properties in ReadTags. It stays 0 when the file could not be
    ''' opened.
    ''' </summary>
    Private _audioBitrate As Integer = 0
    Private _audioSampleRate As Integer = 0
    Private _audioChannels As Integer = 0
    ''' <summary>
    ''' Holds the running time in whole seconds, shortened by NormalizeDuration. It is set to a
    ''' fixed fallback text when reading or formatting the duration throws.
    ''' </summary>
    Private _duration As String = String.Empty

    ''' <summary>
    ''' Each of these flags is raised only when its tag exists and is not empty. HasNoTags combines
    ''' all three, and none of them is cleared again by this class.
    ''' </summary>
    Private _hasTags As Boolean = False
    Private _hasId3v1 As Boolean = False
    Private _hasId3v2 As Boolean = False
    Private _hasPicture As Boolean = False
    Private _hasLyrics As Boolean = False
    ''' <summary>
    ''' Every editable value has a companion changed flag. Setters raise the flag, but ReadTags
    ''' never does, so values loaded from the file are not written back unless a setter is called.
    ''' No shown method resets a flag to False, so after a WriteTags the next call writes the same
    ''' fields again.
    ''' </summary>
    Private _performer As String = String.Empty
    Private _performerChanged As Boolean = False

    Private _album As String = String.Empty
    Private _albumChanged As Boolean = False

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

    Private _composer As String = String.Empty
    Private _composerChanged As Boolean = False

    Private _disc As UInteger = 0
    Private _discChanged As Boolean = False

    ''' <summary>
    ''' Taken from the generic tag and replaced by the ID3v2 value when one is present. There is no
    ''' setter for it.
    ''' </summary>
    Private _beatsPerMinute As UInteger = 0
    ''' <summary>
    ''' Copied from the generic tag without trimming, unlike most of the other text fields.
    ''' </summary>
    Private _lyrics As String = String.Empty
    Private _lyricsChanged As Boolean = False

    ''' <summary>
    ''' Filled only by LoadPicture, not by ReadTags.
    ''' </summary>
    Private _picture As Image = Nothing
    Private _pictureChanged As Boolean = False

    ''' <summary>
    ''' Read from the generic tag only. The ID3v2 grouping goes to its own field and, unlike the
    ''' other ID3v2 values, does not replace this one.
    ''' </summary>
    Private _grouping As String = String.Empty
    Private _groupingChanged As Boolean = False

    ''' <summary>
    ''' These are the per-format ID3v1 copies. ReadTags fills them only when the extension matches
    ''' its fixed value and the ID3v1 tag is present and non-empty, and WriteTags writes them back
    ''' only under the same extension check.
    ''' </summary>
    Private _id3v1Performer As String = String.Empty
    Private _id3v1PerformerChanged As Boolean = False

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
    ''' These are the per-format ID3v2 copies, filled and written under the same extension check as
    ''' the ID3v1 fields. ReadTags reads them after ID3v1, so their values take precedence in the
    ''' merged fields.
    ''' </summary>
    Private _id3v2Performer As String = String.Empty
    Private _id3v2PerformerChanged As Boolean = False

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

    Private _id3v2Composer As String = String.Empty
    Private _id3v2ComposerChanged As Boolean = False

    Private _id3v2Disc As UInteger = 0
    Private _id3v2DiscChanged As Boolean = False

    Private _id3v2BeatsPerMinute As UInteger = 0
    Private _id3v2Grouping As String = String.Empty
    Private _id3v2GroupingChanged As Boolean = False

    ''' <summary>
    ''' Receives the TagLib message when ReadTags meets a corrupt or unsupported file. Other
    ''' exceptions from ReadTags are not caught and reach the caller.
    ''' </summary>
    Private _loadError As String = String.Empty
    Private _savedNote As String = String.Empty

#Region "properties"
#Region "Get properties"
    Public Function Source() As String
        Return Me._source
    End Function

    Public Function Folder() As String
        Return Me._folder
    End Function

    Public Function Path() As String
        Return Me._filePath
    End Function

    ''' <summary>
    ''' Returns the stored extension rather than a path. With the two-argument constructor, its
    ''' first character may already have been removed.
    ''' </summary>
    Public Function NormalizedPath() As String
        Return Me._extension
    End Function

    Public Function CreationTime() As Date
        Return Me._creationTime
    End Function

    Public Function FileSize() As Long
        Return Me._fileSize
    End Function

    ''' <summary>
    ''' Returns True only when ReadTags found neither a non-empty generic tag nor a non-empty ID3v1
    ''' or ID3v2 tag. It also returns True before ReadTags has run or after it failed early. And
    ''' does not short-circuit, so all three comparisons are evaluated.
    ''' </summary>
    Public Function HasNoTags() As Boolean
        Return (Me._hasTags = False And Me._hasId3v1 = False And Me._hasId3v2 = False)
    End Function

    Public Function AudioBitrate() As Integer
        Return Me._audioBitrate
    End Function

    Public Function AudioSampleRate() As Integer
        Return Me._audioSampleRate
    End Function

    Public Function AudioChannels() As Integer
        Return Me._audioChannels
    End Function

    Public Function Duration() As String
        Return Me._duration
    End Function

    Public Function HasTags() As Boolean
        Return Me._hasTags
    End Function

    Public Function HasId3v1() As Boolean
        Return Me._hasId3v1
    End Function

    Public Function HasId3v2() As Boolean
        Return Me._hasId3v2
    End Function

    Public Function HasPicture() As Boolean
        Return Me._hasPicture
    End Function

    Public Function HasLyrics() As Boolean
        Return Me._hasLyrics
    End Function

    ''' <summary>
    ''' Returns the merged value: the generic tag's first performer, overwritten by the ID3v1 and
    ''' then the ID3v2 performer when those exist.
    ''' </summary>
    Public Function Performer() As String
        Return Me._performer
    End Function

    ''' <summary>
    ''' Changes only what WriteTags sends to the merged tag. The ID3v1 and ID3v2 copies have their
    ''' own setters and flags.
    ''' </summary>
    Public Sub SetPerformer(ByVal value As String)
        Me._performer = value
        Me._performerChanged = True
    End Sub

    Public Function Album() As String
        Return Me._album
    End Function

    Public Sub SetAlbum(ByVal value As String)
        Me._album = value
        Me._albumChanged = True
    End Sub

    ''' <summary>
    ''' A value of 0 means no year was found, because ReadTags copies only positive years.
    ''' </summary>
    Public Function Year() As UInteger
        Return Me._year
    End Function

    Public Sub SetYear(ByVal value As UInteger)
        Me._year = value
        Me._yearChanged = True
    End Sub

    ''' <summary>
    ''' A value of 0 means no track number was found. ReadTags overwrites it with the ID3v1 and
    ''' ID3v2 numbers when those are positive.
    ''' </summary>
    Public Function Track() As UInteger
        Return Me._track
    End Function

    Public Sub SetTrack(ByVal value As UInteger)
        Me._track = value
        Me._trackChanged = True
    End Sub

    Public Function Title() As String
        Return Me._title
    End Function

    Public Sub SetTitle(ByVal value As String)
        Me._title = value
        Me._titleChanged = True
    End Sub

    Public Function Genre() As String
        Return Me._genre
    End Function

    Public Sub SetGenre(ByVal value As String)
        Me._genre = value
        Me._genreChanged = True
    End Sub

    Public Function Comment() As String
        Return Me._comment
    End Function

    Public Sub SetComment(ByVal value As String)
        Me._comment = value
        Me._commentChanged = True
    End Sub

    Public Function Composer() As String
        Return Me._composer
    End Function

    Public Sub SetComposer(ByVal value As String)
        Me._composer = value
        Me._composerChanged = True
    End Sub

    ''' <summary>
    ''' A value of 0 means no disc number was found. Only ID3v2 can replace the generic value; ID3v1
    ''' has no disc field here.
    ''' </summary>
    Public Function Disc() As UInteger
        Return Me._disc
    End Function

    Public Sub SetDisc(ByVal value As UInteger)
        Me._disc = value
        Me._discChanged = True
    End Sub

    Public Function BeatsPerMinute() As UInteger
        Return Me._beatsPerMinute
    End Function

    ''' <summary>
    ''' Holds the lyrics text as read. HasLyrics reports whether ReadTags found any.
    ''' </summary>
    Public Function Lyrics() As String
        Return Me._lyrics
    End Function

    Public Sub SetLyrics(ByVal value As String)
        Me._lyrics = value
        Me._lyricsChanged = True
    End Sub

    ''' <summary>
    ''' Stays Nothing until LoadPicture decodes an embedded image, or until SetPicture assigns one.
    ''' </summary>
    Public Function Picture() As Image
        Return Me._picture
    End Function

    Public Sub SetPicture(ByVal value As Image)
        Me._picture = value
        Me._pictureChanged = True
    End Sub

    Public Function Grouping() As String
        Return Me._grouping
    End Function

    Public Sub SetGrouping(ByVal value As String)
        Me._grouping = value
        Me._groupingChanged = True
    End Sub

    ''' <summary>
    ''' Returns the full stored text. WriteTags limits it to 30 characters only when writing to the
    ''' tag, so the stored value is not cut.
    ''' </summary>
    Public Function Id3v1Performer() As String
        Return Me._id3v1Performer
    End Function

    Public Sub SetId3v1Performer(ByVal value As String)
        Me._id3v1Performer = value
        Me._id3v1PerformerChanged = True
    End Sub

    Public Function Id3v1Album() As String
        Return Me._id3v1Album
    End Function

    Public Sub SetId3v1Album(ByVal value As String)
        Me._id3v1Album = value
        Me._id3v1AlbumChanged = True
    End Sub

    Public Function Id3v1Year() As UInteger
        Return Me._id3v1Year
    End Function

    Public Sub SetId3v1Year(ByVal value As UInteger)
        Me._id3v1Year = value
        Me._id3v1YearChanged = True
    End Sub

    Public Function Id3v1Track() As UInteger
        Return Me._id3v1Track
    End Function

    ''' <summary>
    ''' A value of 0 is stored and flagged, but WriteTags writes only positive ID3v1 track numbers.
    ''' A 0 therefore leaves the track number in the file as it was.
    ''' </summary>
    Public Sub SetId3v1Track(ByVal value As UInteger)
        Me._id3v1Track = value
        Me._id3v1TrackChanged = True
    End Sub

    Public Function Id3v1Title() As String
        Return Me._id3v1Title
    End Function

    Public Sub SetId3v1Title(ByVal value As String)
        Me._id3v1Title = value
        Me._id3v1TitleChanged = True
    End Sub

    Public Function Id3v1Genre() As String
        Return Me._id3v1Genre
    End Function

    Public Sub SetId3v1Genre(ByVal value As String)
        Me._id3v1Genre = value
        Me._id3v1GenreChanged = True
    End Sub

    Public Function Id3v1Comment() As String
        Return Me._id3v1Comment
    End Function

    Public Sub SetId3v1Comment(ByVal value As String)
        Me._id3v1Comment = value
        Me._id3v1CommentChanged = True
    End Sub

    Public Function Id3v2Performer() As String
        Return Me._id3v2Performer
    End Function

    Public Sub SetId3v2Performer(ByVal value As String)
        Me._id3v2Performer = value
        Me._id3v2PerformerChanged = True
    End Sub

    Public Function Id3v2Album() As String
        Return Me._id3v2Album
    End Function

    Public Sub SetId3v2Album(ByVal value As String)
        Me._id3v2Album = value
        Me._id3v2AlbumChanged = True
    End Sub

    Public Function Id3v2Year() As UInteger
        Return Me._id3v2Year
    End Function

    Public Sub SetId3v2Year(ByVal value As UInteger)
        Me._id3v2Year = value
        Me._id3v2YearChanged = True
    End Sub

    Public Function Id3v2Track() As UInteger
        Return Me._id3v2Track
    End Function

    Public Sub SetId3v2Track(ByVal value As UInteger)
        Me._id3v2Track = value
        Me._id3v2TrackChanged = True
    End Sub

    Public Function Id3v2Title() As String
        Return Me._id3v2Title
    End Function

    Public Sub SetId3v2Title(ByVal value As String)
        Me._id3v2Title = value
        Me._id3v2TitleChanged = True
    End Sub

    Public Function Id3v2Genre() As String
        Return Me._id3v2Genre
    End Function

    Public Sub SetId3v2Genre(ByVal value As String)
        Me._id3v2Genre = value
        Me._id3v2GenreChanged = True
    End Sub

    Public Function Id3v2Comment() As String
        Return Me._id3v2Comment
    End Function

    Public Sub SetId3v2Comment(ByVal value As String)
        Me._id3v2Comment = value
        Me._id3v2CommentChanged = True
    End Sub

    Public Function Id3v2Composer() As String
        Return Me._id3v2Composer
    End Function

    Public Sub SetId3v2Composer(ByVal value As String)
        Me._id3v2Composer = value
        Me._id3v2ComposerChanged = True
    End Sub

    Public Function Id3v2Disc() As UInteger
        Return Me._id3v2Disc
    End Function

    Public Sub SetId3v2Disc(ByVal value As UInteger)
        Me._id3v2Disc = value
        Me._id3v2DiscChanged = True
    End Sub

    ''' <summary>
    ''' Returns the ID3v2 value, which also replaces the merged BeatsPerMinute when positive. There
    ''' is no setter for it.
    ''' </summary>
    Public Function Id3v2BeatsPerMinuteValue() As UInteger
        Return Me._id3v2BeatsPerMinute
    End Function

    Public Function Id3v2Grouping() As String
        Return Me._id3v2Grouping
    End Function

    Public Sub SetId3v2Grouping(ByVal value As String)
        Me._id3v2Grouping = value
        Me._id3v2GroupingChanged = True
    End Sub

    Public Function LoadError() As String
        Return Me._loadError
    End Function

    ''' <summary>
    ''' Lets callers record or clear an error text. It raises no changed flag and nothing writes it
    ''' to the file.
    ''' </summary>
    Public Sub SetLoadError(ByVal value As String)
        Me._loadError = value
    End Sub

    Public Function SavedNote() As String
        Return Me._savedNote
    End Function

    Public Sub SetSavedNote(ByVal value As String)
        Me._savedNote = value
    End Sub

#End Region
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Takes the extension from the path through PathUtil, without the stripping the other
    ''' constructor applies.
    ''' </summary>
    Public Sub New(ByVal filePath As String)
        Me._filePath = filePath
        Me._extension = PathUtil.GetExtension(Me._filePath)
    End Sub

    ''' <summary>
    ''' Uses the caller's extension. When it is longer than two characters and starts with a fixed
    ''' character, that first character is dropped: a four-character input with a matching first
    ''' character becomes three characters. Values of one or two characters are kept as given, so
    ''' stripping can never leave them empty.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal extension As String)

        Me._filePath = filePath
        Me._extension = extension

        If (Me._extension.Length > 2) Then
            If (Left(Me._extension, 1) = StringDecryptor.DecryptString(493751079)) Then
                Me._extension = Right(Me._extension, Me._extension.Length - 1)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the file with TagLib and fills the read fields in a fixed order: generic tag, then
    ''' ID3v1, then ID3v2. Each later non-empty value overwrites the merged field, which is why
    ''' ID3v2 wins in the plain getters. Only CorruptFileException and UnsupportedFormatException
    ''' are caught, and their message goes to _loadError. Fields assigned before a failure keep
    ''' their values. The opened file stays in _tagFile so WriteTags can reuse it.
    ''' </summary>
    Public Sub ReadTags()

        Dim durationSpan As TimeSpan = New TimeSpan()

        Dim tag As TagLib.Tag = Nothing
        Dim id3v1Tag As TagLib.Id3v1.Tag = Nothing
        Dim id3v2Tag As TagLib.Id3v2.Tag = Nothing

        Try
            ' Stored in the field rather than a local so that a later WriteTags saves through this
            ' same object.
            Me._tagFile = TagLib.File.Create(Me._filePath)
            ' Runs after TagLib has opened the file, so a TagLib failure leaves creation time and
            ' size at their defaults. The file info is fetched twice, once for each value.
            Me._creationTime = MyServiceInstances.GetMainForm.FileSystem.GetFileInfo(Me._filePath).CreationTime
            Me._fileSize = MyServiceInstances.GetMainForm.FileSystem.GetFileInfo(Me._filePath).Length

            Me._audioBitrate = Me._tagFile.Properties.AudioBitrate
            Me._audioSampleRate = Me._tagFile.Properties.AudioSampleRate
            Me._audioChannels = Me._tagFile.Properties.AudioChannels
            ' This inner Try keeps a failure in reading or formatting the duration from abandoning
            ' the tag reading that follows.
            Try
                durationSpan = Me._tagFile.Properties.Duration
                ' Drops the fractional part of the seconds before formatting. For example,
                ' 3 min 25.5 s gives "00:03:25" before NormalizeDuration shortens it.
                Me._duration = NormalizeDuration(New TimeSpan(durationSpan.Ticks - (durationSpan.Ticks Mod TimeSpan.TicksPerSecond)).ToString)
            Catch
                ' always set the duration to something safe rather than fail
                Me._duration = StringDecryptor.DecryptString(493760198)
            End Try

            ' Reads the generic tag, the merged view TagLib gives for any format. Each value is
            ' copied only when present and non-empty, so missing items keep their defaults of
            ' empty text or 0.
            tag = Me._tagFile.Tag
            If tag IsNot Nothing Then
                If (tag.IsEmpty = False) Then
                    Me._hasTags = True
                    ' Only the first performer is kept, trimmed; any further performers are
                    ' dropped. The genre below follows the same rule.
                    If tag.Performers.Length > 0 Then
                        Me._performer = Trim(tag.Performers(0))
                    End If

                    If tag.Album IsNot Nothing AndAlso tag.Album.Length > 0 Then
                        Me._album = Trim(tag.Album)
                    End If

                    ' Track and year are unsigned, where 0 means unset, so only positive numbers
                    ' are copied.
                    If (tag.Track > 0) Then
                        Me._track = tag.Track
                    End If

                    If tag.Title IsNot Nothing AndAlso tag.Title.Length > 0 Then
                        Me._title = Trim(tag.Title)
                    End If

                    If (tag.Year > 0) Then
                        Me._year = tag.Year
                    End If

                    If tag.Genres.Length > 0 Then
                        Me._genre = Trim(tag.Genres(0))
                    End If

                    If (tag.Comment IsNot Nothing) Then
                        If (tag.Comment.Length > 0) Then
                            Me._comment = Trim(tag.Comment)
                        End If
                    End If

                    ' A single composer is taken trimmed. Several are concatenated, with a fixed
                    ' separator after each name, and then the last three characters are cut off.
                    ' For example, names Ann and Bo with a three-character separator give Ann,
                    ' separator, Bo, separator; the cut then leaves Ann, separator, Bo.
                    If tag.Composers.Length = 1 Then
                        If (tag.FirstComposer.Length > 0) Then
                            Me._composer = Trim(tag.FirstComposer)
                        End If
                    ElseIf (tag.Composers.Length > 1) Then

                        Dim joined As String = String.Empty
                        For Each composerName As String In tag.Composers
                            joined = joined & composerName & StringDecryptor.DecryptString(493760240)
                        Next

                        ' Left with Len minus 3 removes exactly three characters, whatever the
                        ' separator's length.
                        joined = Left(joined, Len(joined) - 3)
                        Me._composer = joined
                    End If

                    If tag.Disc > 0 Then
                        Me._disc = tag.Disc
                    End If

                    If tag.BeatsPerMinute > 0 Then
                        Me._beatsPerMinute = tag.BeatsPerMinute
                    End If


                    ' A picture counts only when its data exceeds 100 bytes; 100 bytes or fewer is
                    ' treated as no picture. Any exception while inspecting it clears the flag
                    ' instead of ending the read. LoadPicture uses the same threshold.
                    If (Me._tagFile.Tag.Pictures.Length > 0) Then
                        Try
                            If (Me._tagFile.Tag.Pictures(0).Data.Count > 100) Then
                                Me._hasPicture = True
                            Else
                                Me._hasPicture = False
                            End If
                        Catch ex As Exception
                            Me._hasPicture = False
                        End Try
                    End If


                    ' Lyrics are copied untrimmed. _hasLyrics is set False here when the tag holds
                    ' none.
                    If (Me._tagFile.Tag.Lyrics IsNot Nothing AndAlso Me._tagFile.Tag.Lyrics.Length > 0) Then
                        Me._lyrics = Me._tagFile.Tag.Lyrics
                        Me._hasLyrics = True
                    Else
                        Me._hasLyrics = False
                    End If


                    If (Me._tagFile.Tag.Grouping IsNot Nothing AndAlso Me._tagFile.Tag.Grouping.Length > 0) Then
                        Me._grouping = Trim(Me._tagFile.Tag.Grouping)
                    End If
                End If
            End If  ' generic tag

            ' The ID3v1 and ID3v2 tags are fetched only when the lower-cased extension equals a
            ' fixed value. For any other extension both stay Nothing, and the two blocks below do
            ' nothing.
            If (LCase(Me._extension) = StringDecryptor.DecryptString(493760254)) Then

                id3v1Tag = Me._tagFile.GetTag(TagLib.TagTypes.Id3v1)
                id3v2Tag = Me._tagFile.GetTag(TagLib.TagTypes.Id3v2)
            End If

            ' Each ID3v1 value goes into its own field and also overwrites the merged field, so
            ' the merged getters report ID3v1 over the generic tag.
            If (id3v1Tag IsNot Nothing) Then
                If (id3v1Tag.IsEmpty = False) Then
                    Me._hasId3v1 = True
                    If id3v1Tag.Performers.Length > 0 Then
                        Me._id3v1Performer = Trim(id3v1Tag.Performers(0))
                        Me._performer = Me._id3v1Performer
                    End If

                    If id3v1Tag.Album IsNot Nothing AndAlso id3v1Tag.Album.Length > 0 Then
                        Me._id3v1Album = Trim(id3v1Tag.Album)
                        Me._album = Me._id3v1Album
                    End If

                    If (id3v1Tag.Track > 0) Then
                        Me._id3v1Track = id3v1Tag.Track
                        Me._track = Me._id3v1Track
                    End If

                    If id3v1Tag.Title IsNot Nothing AndAlso id3v1Tag.Title.Length > 0 Then
                        Me._id3v1Title = Trim(id3v1Tag.Title)
                        Me._title = Me._id3v1Title
                    End If

                    If (id3v1Tag.Year > 0) Then
                        Me._id3v1Year = id3v1Tag.Year
                        Me._year = Me._id3v1Year
                    End If

                    If id3v1Tag.Genres.Length > 0 Then
                        Me._id3v1Genre = Trim(id3v1Tag.Genres(0))
                        Me._genre = Me._id3v1Genre
                    End If

                    If (id3v1Tag.Comment IsNot Nothing) Then
                        If (id3v1Tag.Comment.Length > 0) Then
                            Me._id3v1Comment = Trim(id3v1Tag.Comment)
                            Me._comment = Me._id3v1Comment
                        End If
                    End If
                End If
            End If

            ' ID3v2 is read after ID3v1, so its values win in the merged fields. Unlike the
            ' generic branch, a single ID3v2 composer is taken without a length check. An empty
            ' name therefore overwrites the merged composer with empty text.
            If (id3v2Tag IsNot Nothing) Then

                If (id3v2Tag.IsEmpty = False) Then
                    Me._hasId3v2 = True
                    If id3v2Tag.Performers.Length > 0 Then
                        Me._id3v2Performer = Trim(id3v2Tag.Performers(0))
                        Me._performer = Me._id3v2Performer
                    End If

                    If id3v2Tag.Album IsNot Nothing AndAlso id3v2Tag.Album.Length > 0 Then
                        Me._id3v2Album = Trim(id3v2Tag.Album)
                        Me._album = Me._id3v2Album
                    End If

                    If (id3v2Tag.Track > 0) Then
                        Me._id3v2Track = id3v2Tag.Track
                        Me._track = Me._id3v2Track
                    End If

                    If id3v2Tag.Title IsNot Nothing AndAlso id3v2Tag.Title.Length > 0 Then
                        Me._id3v2Title = Trim(id3v2Tag.Title)
                        Me._title = Me._id3v2Title
                    End If

                    If (id3v2Tag.Year > 0) Then
                        Me._id3v2Year = id3v2Tag.Year
                        Me._year = Me._id3v2Year
                    End If

                    If id3v2Tag.Genres.Length > 0 Then
                        Me._id3v2Genre = Trim(id3v2Tag.Genres(0))
                        Me._genre = Me._id3v2Genre
                    End If

                    If (id3v2Tag.Comment IsNot Nothing) Then
                        If (id3v2Tag.Comment.Length > 0) Then
                            Me._id3v2Comment = Trim(id3v2Tag.Comment)
                            Me._comment = Me._id3v2Comment
                        End If
                    End If

                    If id3v2Tag.Composers.Length = 1 Then
                        Me._id3v2Composer = Trim(id3v2Tag.FirstComposer)
                        Me._composer = Me._id3v2Composer
                    ElseIf (id3v2Tag.Composers.Length > 1) Then

                        Dim joined As String = String.Empty
                        For Each composerName As String In id3v2Tag.Composers
                            joined = joined & composerName & StringDecryptor.DecryptString(493760240)
                        Next

                        joined = Left(joined, Len(joined) - 3)
                        Me._id3v2Composer = joined
                        Me._composer = joined
                    End If

                    If id3v2Tag.Disc > 0 Then
                        Me._id3v2Disc = id3v2Tag.Disc
                        Me._disc = Me._id3v2Disc
                    End If

                    If id3v2Tag.BeatsPerMinute > 0 Then
                        Me._id3v2BeatsPerMinute = id3v2Tag.BeatsPerMinute
                        Me._beatsPerMinute = Me._id3v2BeatsPerMinute
                    End If

                    ' Goes only to the ID3v2 field; the merged _grouping keeps the generic value.
                    If id3v2Tag.Grouping IsNot Nothing AndAlso id3v2Tag.Grouping.Length > 0 Then
                        Me._id3v2Grouping = Trim(id3v2Tag.Grouping)
                    End If
                End If

            End If

            ' Clears only the local reference; the file object stays in _tagFile for WriteTags.
            tag = Nothing


        Catch ex As TagLib.CorruptFileException

            ' ReadTags itself returns normally after this catch, so callers have to check
            ' LoadError to detect the failure.
            Me._loadError = ex.Message

        Catch ex As TagLib.UnsupportedFormatException

            Me._loadError = ex.Message

        End Try

    End Sub


    ''' <summary>
    ''' Writes back only fields whose changed flag is set. The merged tag is written first, then,
    ''' for the matching extension, the ID3v1 and ID3v2 values, followed by one save. Because the
    ''' format-specific assignments come later, a flagged ID3v2 value replaces a flagged merged
    ''' value for the same item in that tag. Any failure is rethrown as a new Exception with the
    ''' message. _tagFile is cleared in every case.
    ''' </summary>
    Public Sub WriteTags()

        Try

            ' Reuses the file opened by ReadTags. Without a prior read, or after an earlier write
            ' or LoadPicture cleared it, the file is opened here.
            If (Me._tagFile Is Nothing) Then
                Me._tagFile = TagLib.File.Create(Me._filePath)
            End If

            Dim tag As TagLib.Tag = Me._tagFile.Tag

            ' A non-empty value replaces all performers with one trimmed entry. An empty value
            ' clears the list by resizing the tag's current array to zero length and assigning it
            ' back.
            If (Me._performerChanged = True) Then
                If Len(Me._performer) > 0 Then
                    Dim performers(0) As String
                    performers(0) = Trim(Me._performer)
                    Dim performerValues As String() = performers
                    tag.Performers = performerValues
                Else
                    Dim target As TagLib.Tag = tag
                    Dim performers As String() = target.Performers
                    Array.Resize(performers, 0)
                    target.Performers = performers
                End If
            End If  ' performer dirty flag

            If Me._composerChanged = True Then
                If Len(Me._composer) > 0 Then
                    ' Splits on a fixed separator and trims each piece before the array replaces
                    ' the tag's composers. One piece results when the separator does not occur.
                    Dim composers As String() = Split(Me._composer, StringDecryptor.DecryptString(493748546))

                    For index As Integer = 0 To composers.Length - 1
                        composers(index) = Trim(composers(index))
                    Next
                    tag.Composers = composers
                Else
                    Dim target As TagLib.Tag = tag
                    Dim composers() As String = target.Composers
                    Array.Resize(composers, 0)
                    target.Composers = composers
                End If
            End If  ' composer dirty flag

            ' Empty text clears the album; non-empty text is trimmed first.
            If Me._albumChanged = True Then
                If (Me._album.Length > 0) Then
                    tag.Album = Trim(Me._album)
                Else
                    tag.Album = String.Empty
                End If
            End If  ' album dirty flag


            ' Both branches amount to writing the stored value, so a flagged year of 0 clears the
            ' year in the tag. Disc and track below follow the same pattern.
            If Me._yearChanged = True Then
                If (Me._year > 0) Then
                    tag.Year = Me._year
                Else
                    tag.Year = 0
                End If
            End If  ' year dirty flag

            If Me._discChanged = True Then
                If (Me._disc > 0) Then
                    tag.Disc = Me._disc
                Else
                    tag.Disc = 0
                End If
            End If  ' disc dirty flag

            If Me._trackChanged = True Then

                If (Me._track > 0) Then
                    tag.Track = Me._track
                Else
                    tag.Track = 0
                End If
            End If  ' track dirty flag

            If Me._titleChanged = True Then
                If (Me._title.Length > 0) Then
                    tag.Title = Trim(Me._title)
                Else
                    tag.Title = String.Empty
                End If
            End If  ' title dirty flag


            ' The genre is written untrimmed, as the only entry.
            If Me._genreChanged = True Then
                If Len(Me._genre) > 0 Then
                    Dim genres(0) As String
                    genres(0) = Me._genre
                    Dim genreValues As String() = genres
                    tag.Genres = genreValues
                Else
                    Dim target As TagLib.Tag = tag
                    Dim genres() As String = target.Genres
                    Array.Resize(genres, 0)
                    target.Genres = genres
                End If
            End If  ' genre dirty flag


            If Me._lyricsChanged = True Then
                If Len(Me._lyrics) > 0 Then

                    tag.Lyrics = Me._lyrics
                Else
                    tag.Lyrics = String.Empty
                End If
            End If  ' lyrics dirty flag


            ' Writes through _tagFile.Tag, the same object as the local tag. Empty text clears the
            ' comment, and the text is not trimmed.
            If Me._commentChanged = True Then
                If (Me._comment.Length > 0) Then
                    Me._tagFile.Tag.Comment = Me._comment
                Else
                    Me._tagFile.Tag.Comment = String.Empty
                End If
            End If ' comment dirty flag

            If Me._groupingChanged = True Then
                If (Me._grouping.Length > 0) Then
                    Me._tagFile.Tag.Grouping = Me._grouping
                Else
                    Me._tagFile.Tag.Grouping = String.Empty
                End If
            End If ' grouping dirty flag



            ' Format-specific writes use the same extension check as ReadTags. GetTag is called
            ' without asking for creation, so only tags already present in the file are written.
            If (LCase(Me._extension) = StringDecryptor.DecryptString(493760254)) Then
                Dim id3v1Tag As TagLib.Id3v1.Tag = Me._tagFile.GetTag(TagLib.TagTypes.Id3v1)
                Dim id3v2Tag As TagLib.Id3v2.Tag = Me._tagFile.GetTag(TagLib.TagTypes.Id3v2)
                If (id3v1Tag IsNot Nothing) Then
                    If (Me._id3v1PerformerChanged = True) Then
                        If (Len(Me._id3v1Performer) > 0) Then
                            Dim performers(0) As String
                            ' ID3v1 text is cut to 30 characters before trimming. A 35-character
                            ' performer keeps its first 30, and any trailing spaces within those
                            ' are then removed.
                            performers(0) = Trim(Left(Me._id3v1Performer, 30))
                            Dim performerValues As String() = performers
                            id3v1Tag.Performers = performerValues
                        Else
                            Dim target As TagLib.Id3v1.Tag = id3v1Tag
                            Dim performers() As String = target.Performers
                            Array.Resize(performers, 0)
                            target.Performers = performers
                        End If
                    End If ' id3v1 performer dirty flag

                    ' The album is written even when empty, because Left and Trim of empty text
                    ' give empty text, which clears the ID3v1 album.
                    If (Me._id3v1AlbumChanged = True) Then

                        id3v1Tag.Album = Trim(Left(Me._id3v1Album, 30))

                    End If ' id3v1 album dirty flag


                    ' Only positive track numbers are written, so a flagged 0 leaves the existing
                    ' ID3v1 track number unchanged.
                    If (Me._id3v1TrackChanged = True) Then
                        If (Me._id3v1Track > 0) Then
                            id3v1Tag.Track = Me._id3v1Track
                        End If
                    End If ' id3v1 track dirty flag

                    If (Me._id3v1TitleChanged = True) Then
                        If (Me._id3v1Title.Length > 0) Then
                            id3v1Tag.Title = Trim(Left(Me._id3v1Title, 30))
                        Else

                            id3v1Tag.Title = String.Empty
                        End If
                    End If ' id3v1 title dirty flag

                    If (Me._id3v1YearChanged = True) Then
                        If (Me._id3v1Year > 0) Then
                            id3v1Tag.Year = Me._id3v1Year
                        Else
                            id3v1Tag.Year = 0
                        End If

                    End If ' id3v1 year dirty flag

                    ' Any exception from assigning the ID3v1 genre is swallowed. A rejected value
                    ' leaves that genre unchanged, and the save still proceeds.
                    If (Me._id3v1GenreChanged = True) Then

                        If (Me._id3v1Genre <> String.Empty) Then
                            Try
                                Dim genres(0) As String
                                genres(0) = Me._id3v1Genre
                                Dim genreValues As String() = genres
                                id3v1Tag.Genres = genreValues
                            Catch
                            End Try

                        Else
                            Dim target As TagLib.Id3v1.Tag = id3v1Tag
                            Dim genres() As String = target.Genres
                            Array.Resize(genres, 0)
                            target.Genres = genres
                        End If

                    End If ' id3v1 genre dirty flag
                End If

                If (id3v2Tag IsNot Nothing) Then

                    ' The emptiness test trims first, so a value of only spaces clears the
                    ' performers. A non-empty value is written untrimmed.
                    If (Me._id3v2PerformerChanged = True) Then

                        If (Len(Trim(Me._id3v2Performer)) > 0) Then
                            Dim performers(0) As String
                            performers(0) = Me._id3v2Performer
                            Dim performerValues As String() = performers
                            id3v2Tag.Performers = performerValues

                        Else
                            Dim target As TagLib.Id3v2.Tag = id3v2Tag
                            Dim performers() As String = target.Performers
                            Array.Resize(performers, 0)
                            target.Performers = performers


                        End If

                    End If ' id3v2 performer dirty flag
                    If (Me._id3v2ComposerChanged = True) Then
                        If (Len(Me._id3v2Composer) > 0) Then

                            ' Same split and trim as the merged composer, applied to the ID3v2
                            ' composer list.
                            Dim composers As String() = Split(Me._id3v2Composer, StringDecryptor.DecryptString(493748546))
                            Dim startIndex As Integer = 0
                            For index As Integer = startIndex To composers.Length - 1
                                composers(index) = Trim(composers(index))
                            Next

                            id3v2Tag.Composers = composers

                        Else
                            Dim target As TagLib.Id3v2.Tag = id3v2Tag
                            Dim composers() As String = target.Composers
                            Array.Resize(composers, 0)
                            target.Composers = composers
                        End If

                    End If ' id3v2 composer dirty flag

                    ' ID3v2 album, title, genre and grouping are written untrimmed, with empty
                    ' text clearing the item.
                    If (Me._id3v2AlbumChanged = True) Then
                        If (Me._id3v2Album.Length > 0) Then
                            id3v2Tag.Album = Me._id3v2Album
                        Else
                            id3v2Tag.Album = String.Empty
                        End If
                    End If ' id3v2 album dirty flag


                    If (Me._id3v2YearChanged = True) Then
                        If (Me._id3v2Year > 0) Then
                            id3v2Tag.Year = Me._id3v2Year
                        Else
                            id3v2Tag.Year = 0
                        End If

                    End If ' id3v2 year dirty flag
                    If (Me._id3v2DiscChanged = True) Then
                        If (Me._id3v2Disc > 0) Then
                            id3v2Tag.Disc = Me._id3v2Disc
                        Else
                            id3v2Tag.Disc = 0
                        End If
                    End If ' id3v2 disc dirty flag
                    If (Me._id3v2TrackChanged = True) Then
                        If (Me._id3v2Track > 0) Then
                            id3v2Tag.Track = Me._id3v2Track
                        Else
                            id3v2Tag.Track = 0
                        End If
                    End If ' id3v2 track dirty flag
                    If (Me._id3v2TitleChanged = True) Then
                        If (Me._id3v2Title.Length > 0) Then
                            id3v2Tag.Title = Me._id3v2Title
                        Else

                            id3v2Tag.Title = String.Empty
                        End If
                    End If ' id3v2 title dirty flag

                    If (Me._id3v2GenreChanged = True) Then
                        If (Len(Me._id3v2Genre) > 0) Then
                            Dim genres(0) As String
                            genres(0) = Me._id3v2Genre
                            Dim genreValues As String() = genres
                            id3v2Tag.Genres = genreValues
                        Else
                            Dim target As TagLib.Id3v2.Tag = id3v2Tag
                            Dim genres() As String = target.Genres
                            Array.Resize(genres, 0)
                            target.Genres = genres
                        End If
                    End If ' id3v2 genre dirty flag

                    If (Me._id3v2GroupingChanged = True) Then
                        If (Me._id3v2Grouping.Length > 0) Then
                            id3v2Tag.Grouping = Me._id3v2Grouping
                        Else
                            id3v2Tag.Grouping = String.Empty
                        End If
                    End If ' id3v2 grouping dirty flag

                End If


            End If

            ' This single save writes all changes; nothing reaches the file before this point.
            Me._tagFile.Save()
        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the message text.
            Throw New Exception(ex.Message)
        Finally
            ' Runs on both success and failure, so the next WriteTags opens a fresh file object.
            Me._tagFile = Nothing

        End Try


    End Sub

    ''' <summary>
    ''' Opens its own TagLib file, independent of _tagFile, and strips tags before a single save.
    ''' The field values and Has flags of this object are left unchanged.
    ''' </summary>
    Public Sub RemoveAllTags()
        Try
            Dim file As TagLib.File = TagLib.File.Create(Me._filePath)

            file.RemoveTags(TagLib.TagTypes.Id3v1)
            file.RemoveTags(TagLib.TagTypes.Id3v2)


            ' AllTags removes the remaining tag types the file holds, after the two explicit ID3
            ' removals.
            file.RemoveTags(TagLib.TagTypes.AllTags)

            file.Save()

            file = Nothing
        Catch ex As Exception
            ' The error text is a fixed prefix plus the TagLib message. ClearLyrics,
            ' RemovePictures and SaveLyrics use the same pattern.
            Throw New Exception(StringDecryptor.DecryptString(493760228) + ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Clears the lyrics in the merged tag and, where present, in the ID3v1 and ID3v2 tags, then
    ''' saves. _lyrics and _hasLyrics in this object are not updated.
    ''' </summary>
    Public Sub ClearLyrics()

        Try
            Dim file As TagLib.File = TagLib.File.Create(Me._filePath)
            Dim tag As TagLib.Tag = file.Tag
            Dim id3v1Tag As TagLib.Id3v1.Tag = file.GetTag(TagLib.TagTypes.Id3v1)
            Dim id3v2Tag As TagLib.Id3v2.Tag = file.GetTag(TagLib.TagTypes.Id3v2)
            tag.Lyrics = String.Empty
            If id3v1Tag IsNot Nothing Then
                id3v1Tag.Lyrics = String.Empty
            End If
            If id3v2Tag IsNot Nothing Then
                id3v2Tag.Lyrics = String.Empty
            End If

            file.Save()
            file = Nothing
        Catch ex As Exception
            Throw New Exception(StringDecryptor.DecryptString(493760228) + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Assigns Nothing to the merged tag's picture list, then saves. _picture and _hasPicture keep
    ''' their current values.
    ''' </summary>
    Public Sub RemovePictures()
        Try
            Dim file As TagLib.File = TagLib.File.Create(Me._filePath)

            file.Tag.Pictures = Nothing
            file.Save()
            file = Nothing
        Catch ex As Exception
            Throw New Exception(StringDecryptor.DecryptString(493760228) + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the first embedded picture into _picture when its data exceeds 100 bytes. The image
    ''' is cloned and the decoded original disposed, so _picture is a separate Image the caller can
    ''' keep. All exceptions are swallowed, leaving _picture at its previous value on failure.
    ''' _tagFile is overwritten and then cleared, so a file opened by ReadTags is gone and WriteTags
    ''' will reopen it.
    ''' </summary>
    Public Sub LoadPicture()

        Dim loadedImage As System.Drawing.Image = Nothing
        Dim converter As System.Drawing.ImageConverter = Nothing

        Try
            Me._tagFile = TagLib.File.Create(Me._filePath)
            If (Me._tagFile.Tag.Pictures.Length > 0) Then

                loadedImage = Nothing

                Try
                    If (Me._tagFile.Tag.Pictures(0).Data.Count > 100) Then
                        converter = New ImageConverter()
                        ' ImageConverter turns the raw byte array into an Image.
                        loadedImage = CType(converter.ConvertFrom(Me._tagFile.Tag.Pictures(0).Data.Data), Image)
                        Me._picture = CType(loadedImage.Clone, Image)
                    End If
                Catch ex As Exception

                Finally
                    If loadedImage IsNot Nothing Then
                        loadedImage.Dispose()
                    End If
                    loadedImage = Nothing
                    converter = Nothing
                End Try

            End If


        Catch

        Finally
            Me._tagFile = Nothing


        End Try
    End Sub


    ''' <summary>
    ''' Writes the given text as the merged tag's lyrics and saves immediately. _lyrics and every
    ''' changed flag are left untouched.
    ''' </summary>
    Public Sub SaveLyrics(ByVal lyricsText As String)
        Try

            Dim file As TagLib.File = TagLib.File.Create(Me._filePath)

            Dim tag As TagLib.Tag = file.Tag

            tag.Lyrics = lyricsText
            ' Save your changes
            file.Save()
            file = Nothing
        Catch ex As Exception
            ' rethrow exception to caller
            Throw New Exception(StringDecryptor.DecryptString(493760228) + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shortens a TimeSpan string by dropping leading parts that match fixed prefixes. If the first
    ''' two characters match one prefix, only the last five characters are kept, or the last four if
    ''' the first of those matches a fixed character. If they match the other prefix, the last seven
    ''' are kept. For 01:02:03, keeping five gives 02:03, four gives 2:03, and seven gives 1:02:03.
    ''' Other input is returned unchanged.
    ''' </summary>
    Public Function NormalizeDuration(ByVal value As String) As String
        ' Len treats Nothing as length 0, so both Nothing and empty input return empty text.
        If (Len(value) = 0) Then
            Return String.Empty
        End If


        If (Left(value, 2) = StringDecryptor.DecryptString(493760022)) Then
            value = Right(value, 5)
            If (Left(value, 1) = StringDecryptor.DecryptString(493760029)) Then
                value = Right(value, 4)
            End If
        ElseIf (Left(value, 2) = StringDecryptor.DecryptString(493760005)) Then
            value = Right(value, 7)
        End If
        Return value
    End Function

    ''' <summary>
    ''' Dispose only sets _tagFile to Nothing through the overload below; no other cleanup runs.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Me.Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

    Protected Sub Dispose(ByVal disposing As Boolean)
        Me._tagFile = Nothing
    End Sub

End Class
