' Looks up song lyrics through the LyricWiki web service client and reports the outcome as
' SearchOK or SearchKO. GetLyrics asks the service for the song. When the reply carries a page
' URL, that page is downloaded and the lyrics are cut out with the shared regular expressions;
' otherwise the reply's own lyrics text is HTML-decoded. Dispose releases the one client the
' constructor creates.
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Threading
Imports System.Web
Imports Mp3TagExpress.wikia.lyrics

Public NotInheritable Class LyricsFetcher
    Implements IDisposable

    Enum LyricsStatus
        SearchOK
        SearchKO
    End Enum

    Private ReadOnly _lyricWiki As LyricWiki
    ''' <summary>
    ''' Both patterns are compiled once and shared by all instances, and only FetchLyricsFromPage
    ''' applies them.
    ''' </summary>
    Private Shared ReadOnly _replaceRegex As New Regex(StringDecryptor.DecryptString(493821193), RegexOptions.Compiled)
    Private Shared ReadOnly _lyricsRegex As New Regex(StringDecryptor.DecryptString(493821242), RegexOptions.Compiled)

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Me._lyricWiki Is Nothing Then
                Me._lyricWiki.Dispose()
            End If
        End If
    End Sub

    Public Sub New()
        Me._lyricWiki = New LyricWiki()
    End Sub

    Public Function CheckSongExists(ByVal artist As String, ByVal song As String) As LyricsStatus
        If Me._lyricWiki.checkSongExists(artist, song) Then
            Return LyricsStatus.SearchOK
        Else
            Return LyricsStatus.SearchKO
        End If
    End Function

    Public Function GetLyrics(ByVal artist As String, ByVal song As String, ByRef str_Lyrics As String) As LyricsStatus
        ' The ByRef result is cleared first, so every SearchKO return leaves it empty.
        str_Lyrics = String.Empty

        Dim rsLyrics As LyricsResult
        rsLyrics = Me._lyricWiki.getSong(artist, song)

        ' The URL's characters are turned into bytes with the named encoding, and those bytes are
        ' read back as UTF-8.
        Dim myIso = Encoding.GetEncoding(StringDecryptor.DecryptString(493821259))
        Dim myUnicodeString = Encoding.UTF8.GetString(
        myIso.GetBytes(rsLyrics.url))

        ' Empty lyrics, or lyrics equal to one marker string from StringDecryptor, count as not
        ' found before the URL is considered.
        If String.IsNullOrEmpty(rsLyrics.lyrics) Or rsLyrics.lyrics = StringDecryptor.DecryptString(493821306) Then
            Return LyricsStatus.SearchKO
        Else
            ' A non-empty URL takes precedence over the lyrics field, and a page that yields
            ' nothing makes the result SearchKO.
            If Not String.IsNullOrEmpty(myUnicodeString) Then
                str_Lyrics = FetchLyricsFromPage(myUnicodeString)
                If String.IsNullOrEmpty(str_Lyrics) Then
                    Return LyricsStatus.SearchKO
                End If
            Else
                str_Lyrics = rsLyrics.lyrics
                str_Lyrics = HttpUtility.HtmlDecode(str_Lyrics)
            End If
        End If

        Return LyricsStatus.SearchOK
    End Function

    Private Shared Function FetchLyricsFromPage(ByVal url As String) As String
        Dim subjectReq As HttpWebRequest
        Dim str_Lyrics As String = String.Empty
        subjectReq = TryCast(WebRequest.Create(url), HttpWebRequest)
        ' Web errors from GetResponse are not caught here, so they reach the caller of GetLyrics.
        Dim subjectRes As HttpWebResponse = DirectCast(subjectReq.GetResponse(), HttpWebResponse)

        Dim myEncoding As Encoding = Encoding.GetEncoding(StringDecryptor.DecryptString(493821259))
        Dim body As String
        Using subjectReader As New StreamReader(subjectRes.GetResponseStream, myEncoding)
            body = subjectReader.ReadToEnd
        End Using

        ' Only the first match is used, and its first group holds the lyrics; no match returns an
        ' empty string, which GetLyrics treats as SearchKO.
        Dim m As Match = _lyricsRegex.Match(body)
        If Not m.Success Then
            Return String.Empty
        End If

        str_Lyrics = m.Groups(1).Value.Trim()
        ' The first pattern is replaced, then a second pattern is removed, and HTML entities are
        ' decoded last.
        str_Lyrics = _replaceRegex.Replace(str_Lyrics, StringDecryptor.DecryptString(493756755))
        str_Lyrics = Regex.Replace(str_Lyrics, StringDecryptor.DecryptString(493821290), String.Empty)

        str_Lyrics = HttpUtility.HtmlDecode(str_Lyrics)

        ' The two-second pause runs only after a successful extraction, so each page that yields
        ' lyrics delays the caller by 2000 ms.
        System.Threading.Thread.Sleep(2000)
        Return str_Lyrics
    End Function

End Class
