#Region " Imports "

Imports System.Net
Imports System.Text.RegularExpressions
#End Region

''' <summary>
''' Takes in the song title and artist name and tries to find a match, first locally and then on the web
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class GenreLookup

#Region " Properites "

#Region " Standard Variables "

    ''' <summary>
    ''' Private reference to the name of the artist to look up
    ''' </summary>
    Private _artist As String = String.Empty

    ''' <summary>
    ''' Private reference to the name of the song to look up
    ''' </summary>
    Private _songtitle As String = String.Empty

    ''' <summary>
    ''' Private reference to the result of the lookup
    ''' </summary>
    Private _result As String = String.Empty

#End Region

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Constructor, takes in the artist and song title to look up
    ''' </summary>
    Public Sub New(ByVal artist As String, ByVal songtitle As String)

        ' Set the values of the parameters to the member variables respectively
        _artist = artist
        _songtitle = songtitle

    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns the result of the last lookup
    ''' </summary>
    Public Function Genre() As String
        Return _result
    End Function

    ''' <summary>
    ''' Looks the song up locally, and on the web if it is not known locally
    ''' </summary>
    Public Sub LookupGenre()

        Dim fetcher As New LyricsFetcher()
        Dim lyrics As String = String.Empty

        If fetcher.CheckSongExists(_artist, _songtitle) = LyricsFetcher.LyricsStatus.SearchOK Then
            fetcher.GetLyrics(_artist, _songtitle, lyrics)
            If lyrics.Length > 0 Then
                _result = lyrics
            End If
        Else
            SearchWeb()
        End If

        fetcher.Dispose()

    End Sub

#End Region

#Region " Private Methods "

    Private Sub SearchWeb()

        ' Try and find the lyrics on the web

        ' Build up the url for the search engine (the LyricsSearchUrl setting, on this machine)
        Dim searchURL As String = String.Format(My.Settings.LyricsSearchUrl & "?source=ig&hl=en&q=lyrics+of+{0}+by+{1}", _artist, _songtitle)

        ' Set up a web client to download the webpage
        Dim client As New System.Net.WebClient()

        ' Used to track the top result
        Dim topResult As String = String.Empty

        Try

            ' Retrieve the webpage
            topResult = client.DownloadString(searchURL)

        Catch ex As Exception

            ' Reset the result here
            _result = String.Empty
            Return

        End Try

        ' Find the top searh result link, if any
        If topResult = String.Empty Then

            ' NO results found
            _result = String.Empty
            Return

        End If

        ' Split the page into lines
        Dim topResultLines() As String = topResult.Split(ControlChars.Lf)

        ' Loop thru each line 
        For Each topResultLine As String In topResultLines

            ' The line should contain a url parameter
            Dim trimmedLine As String = topResultLine.Split("\"c)(0)

            ' Build the uri with only the top results portion
            Dim resultURL As New Uri(New Uri(My.Settings.LyricsSearchUrl), trimmedLine)

            ' Get the page contents
            Dim dataStr As String = client.DownloadString(resultURL)

            ' Check if we got anything back
            If dataStr <> String.Empty Then

                ' Got some results back, keep them
                _result = dataStr
                Return

            End If
        Next

        ' NO results returned
        _result = String.Empty

    End Sub

#End Region

End Class
