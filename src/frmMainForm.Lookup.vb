Imports System.IO

''' <summary>
''' Online lookup logic of the main form that its other parts call: the album lookup window, the
''' Auto Lookup result handlers and writing looked-up rows into their files.
''' </summary>
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Album lookup window"

    ''' <summary>
    ''' The album lookup window owned by the album lookup presenter.
    ''' </summary>
    Private ReadOnly Property AlbumLookupPanel As SelectionState
        Get
            Return _albumLookupService.GetForm()
        End Get
    End Property

#End Region

#Region "Auto Lookup"

    ''' <summary>
    ''' Progress handler of the lookup client: one finished item (Key is the row's file path).
    ''' </summary>
    Private Sub OnLookupProgress(ByVal count As Integer, ByVal result As ItemLookupClient.LookupResult)
        ApplyResultToItem(result.Key, count, result)
    End Sub

    ''' <summary>
    ''' Completed handler of the lookup client.
    ''' </summary>
    Private Sub OnLookupCompleted(ByVal isCancelled As Boolean)
        UpdateProcessingState(Not isCancelled)
    End Sub

    ''' <summary>
    ''' Writes one Auto Lookup row's fields, cover and lyrics into its file.
    ''' </summary>
    Private Sub SaveItemTags(ByVal item As ListViewItem)
        GetTagInfo(item)
    End Sub

    ''' <summary>
    ''' Writes the looked-up values of a row (artist, album, track, title, year, genre, composers,
    ''' cover in Tag, lyrics) into the file named in its first column. Returns False when the file
    ''' cannot be written; the row then keeps its check.
    ''' </summary>
    Private Function GetTagInfo(ByVal item As ListViewItem) As Boolean
        Dim filePath As String = item.SubItems(GetAutoLookupFullFileNameColumn().Index).Text
        If Not File.Exists(filePath) Then Return False
        Try
            Using media As TagLib.File = TagLib.File.Create(filePath)
                Dim tag As TagLib.Tag = media.GetTag(TagLib.TagTypes.Id3v2, True)
                tag.Performers = New String() {item.SubItems(GetAutoLookupArtistColumn().Index).Text}
                tag.Album = item.SubItems(GetAutoLookupAlbumColumn().Index).Text
                Dim number As UInteger
                If UInteger.TryParse(item.SubItems(GetAutoLookupTrackNumberColumn().Index).Text, number) Then tag.Track = number
                tag.Title = item.SubItems(GetAutoLookupTrackTitleColumn().Index).Text
                Dim year As UInteger
                If UInteger.TryParse(item.SubItems(GetAutoLookupYearColumn().Index).Text, year) Then tag.Year = year
                If item.SubItems(GetAutoLookupGenreColumn().Index).Text.Length > 0 Then tag.Genres = New String() {item.SubItems(GetAutoLookupGenreColumn().Index).Text}
                If item.SubItems(GetAutoLookupComposersColumn().Index).Text.Length > 0 Then tag.Composers = New String() {item.SubItems(GetAutoLookupComposersColumn().Index).Text}
                If item.SubItems(GetAutoLookupLyricsContentColumn().Index).Text.Length > 0 Then tag.Lyrics = item.SubItems(GetAutoLookupLyricsContentColumn().Index).Text
                If TypeOf item.Tag Is Image Then
                    Using stream As New MemoryStream()
                        CType(item.Tag, Image).Save(stream, Imaging.ImageFormat.Jpeg)
                        tag.Pictures = New TagLib.IPicture() {New TagLib.Picture(New TagLib.ByteVector(stream.ToArray()))}
                    End Using
                End If
                media.Save()
            End Using
            _isFiltered = True
            item.Checked = False
            _isFiltered = False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
