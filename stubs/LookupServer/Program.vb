' Stand-in for the online services Mp3TagExpress looks things up in (the LyricWiki SOAP service, a
' web lyrics search and the album catalog), which are gone or unreachable. A small HTTP server on
' 127.0.0.1 that answers from files in a data folder:
'   <data>/lyrics/<artist> - <song>.txt          lyrics text
'   <data>/albums/<artist> - <album>/album.xml   <album><artist/><title/><releaseDate/><genre/>
'                                                <copyright/><description/><explicit/><credit/></album>
'   <data>/albums/<artist> - <album>/tracks.txt  one track a line: number, title, credit,
'                                                performers (;-separated), genres (;-separated),
'                                                separated by tabs
'   <data>/albums/<artist> - <album>/cover.jpg   cover image (optional)
' Routes:
'   POST /lyrics/soap            SOAP (rpc/encoded, urn:LyricWiki): checkSongExists, getSong
'   GET  /search?q=lyrics+of+<artist>+by+<song>   one line per matching lyrics file: its /lyrics/ path
'   GET  /lyrics/<file name>     the lyrics file's text
'   GET  /albums/search?artist=&album=   <albums><album id=...>...</album></albums>
'   GET  /albums/details?id=     the album with its tracks and cover path
'   GET  /albums/cover?id=       cover.jpg
' Usage: LookupServer <data folder> [port]   (port 8765 by default)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Xml.Linq

Module Program

    Private DataFolder As String

    Function Main(ByVal args As String()) As Integer
        If args.Length < 1 OrElse Not Directory.Exists(args(0)) Then
            Console.Error.WriteLine("Usage: LookupServer <data folder> [port]")
            Return 1
        End If
        DataFolder = Path.GetFullPath(args(0))
        Dim port As Integer = 8765
        If args.Length > 1 Then port = Integer.Parse(args(1))

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("LookupServer listening on http://127.0.0.1:" & port & "/ with data " & DataFolder)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Handle(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                Try
                    Reply(context, 500, "text/plain", Encoding.UTF8.GetBytes(ex.Message))
                Catch
                End Try
            End Try
        Loop
    End Function

    Private Sub Handle(ByVal context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        Dim route As String = request.Url.AbsolutePath
        Console.WriteLine(request.HttpMethod & " " & request.Url.PathAndQuery)
        If route = "/lyrics/soap" AndAlso request.HttpMethod = "POST" Then
            Dim body As String
            Using reader As New StreamReader(request.InputStream, Encoding.UTF8)
                body = reader.ReadToEnd()
            End Using
            Reply(context, 200, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(AnswerSoap(body)))
        ElseIf route = "/search" Then
            Dim found As String = SearchLyrics(If(request.QueryString("q"), String.Empty))
            If found.Length = 0 Then
                Reply(context, 404, "text/plain", New Byte() {})
            Else
                Reply(context, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(found))
            End If
        ElseIf route.StartsWith("/lyrics/") Then
            Dim file As String = LyricsFile(Uri.UnescapeDataString(route.Substring("/lyrics/".Length)))
            If file Is Nothing Then
                Reply(context, 404, "text/plain", New Byte() {})
            Else
                Reply(context, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(IO.File.ReadAllText(file)))
            End If
        ElseIf route = "/albums/search" Then
            Dim result As New XElement("albums")
            For Each folder As String In FindAlbums(request.QueryString("artist"), request.QueryString("album"))
                result.Add(AlbumElement(folder, False))
            Next
            Reply(context, 200, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(result.ToString()))
        ElseIf route = "/albums/details" Then
            Dim folder As String = AlbumFolder(request.QueryString("id"))
            If folder Is Nothing Then
                Reply(context, 404, "text/plain", New Byte() {})
            Else
                Reply(context, 200, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(AlbumElement(folder, True).ToString()))
            End If
        ElseIf route = "/albums/cover" Then
            Dim folder As String = AlbumFolder(request.QueryString("id"))
            If folder Is Nothing OrElse Not IO.File.Exists(Path.Combine(folder, "cover.jpg")) Then
                Reply(context, 404, "text/plain", New Byte() {})
            Else
                Reply(context, 200, "image/jpeg", IO.File.ReadAllBytes(Path.Combine(folder, "cover.jpg")))
            End If
        Else
            Reply(context, 404, "text/plain", New Byte() {})
        End If
    End Sub

    Private Sub Reply(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal body As Byte())
        context.Response.StatusCode = status
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.OutputStream.Close()
    End Sub

#Region "Lyrics"

    ''' <summary>The lyrics file for an artist and song (case is ignored), or Nothing.</summary>
    Private Function LyricsFile(ByVal name As String) As String
        Dim folder As String = Path.Combine(DataFolder, "lyrics")
        If Not Directory.Exists(folder) Then Return Nothing
        For Each file As String In Directory.GetFiles(folder, "*.txt")
            If String.Equals(Path.GetFileName(file), name, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(Path.GetFileNameWithoutExtension(file), name, StringComparison.OrdinalIgnoreCase) Then Return file
        Next
        Return Nothing
    End Function

    Private Function SongFile(ByVal artist As String, ByVal song As String) As String
        Return LyricsFile(artist.Trim() & " - " & song.Trim() & ".txt")
    End Function

    Private Function AnswerSoap(ByVal body As String) As String
        Dim soapRequest As XElement = XElement.Parse(body)
        Dim call1 As XElement = soapRequest.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = "checkSongExists" OrElse x.Name.LocalName = "getSong")
        If call1 Is Nothing Then Return Fault("Unknown operation")
        Dim artist As String = ArgumentValue(call1, "artist")
        Dim song As String = ArgumentValue(call1, "song")
        Dim file As String = SongFile(artist, song)
        Dim result As String
        If call1.Name.LocalName = "checkSongExists" Then
            result = "<tns:checkSongExistsResponse><return xsi:type=""xsd:boolean"">" & If(file Is Nothing, "false", "true") & "</return></tns:checkSongExistsResponse>"
        Else
            Dim lyrics As String = If(file Is Nothing, String.Empty, IO.File.ReadAllText(file))
            result = "<tns:getSongResponse><return xsi:type=""tns:LyricsResult"">" &
                     "<artist xsi:type=""xsd:string"">" & HttpUtility.HtmlEncode(artist) & "</artist>" &
                     "<song xsi:type=""xsd:string"">" & HttpUtility.HtmlEncode(song) & "</song>" &
                     "<lyrics xsi:type=""xsd:string"">" & HttpUtility.HtmlEncode(lyrics) & "</lyrics>" &
                     "<url xsi:type=""xsd:string""></url>" &
                     "</return></tns:getSongResponse>"
        End If
        Return Envelope(result)
    End Function

    Private Function ArgumentValue(ByVal call1 As XElement, ByVal name As String) As String
        Dim element As XElement = call1.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
        If element Is Nothing Then Return String.Empty
        Return element.Value
    End Function

    Private Function Envelope(ByVal content As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" &
               "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:soapenc=""http://schemas.xmlsoap.org/soap/encoding/"" " &
               "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:tns=""urn:LyricWiki"">" &
               "<soap:Body soap:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & content & "</soap:Body></soap:Envelope>"
    End Function

    Private Function Fault(ByVal message As String) As String
        Return Envelope("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & HttpUtility.HtmlEncode(message) & "</faultstring></soap:Fault>")
    End Function

    ''' <summary>The /lyrics/ paths of the files matching "lyrics of ARTIST by SONG", one a line.</summary>
    Private Function SearchLyrics(ByVal query As String) As String
        Dim m As Match = Regex.Match(query, "^lyrics of (.+) by (.+)$", RegexOptions.IgnoreCase)
        If Not m.Success Then Return String.Empty
        Dim file As String = SongFile(m.Groups(1).Value, m.Groups(2).Value)
        If file Is Nothing Then Return String.Empty
        Return "/lyrics/" & Uri.EscapeDataString(Path.GetFileName(file)) & vbLf
    End Function

#End Region

#Region "Albums"

    Private Function AlbumFolders() As String()
        Dim folder As String = Path.Combine(DataFolder, "albums")
        If Not Directory.Exists(folder) Then Return New String() {}
        Return Directory.GetDirectories(folder).Where(Function(d) IO.File.Exists(Path.Combine(d, "album.xml"))).OrderBy(Function(d) d).ToArray()
    End Function

    Private Function AlbumFolder(ByVal id As String) As String
        If String.IsNullOrEmpty(id) Then Return Nothing
        Return AlbumFolders().FirstOrDefault(Function(d) String.Equals(Path.GetFileName(d), id, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Albums whose artist is the one asked for and, when an album is asked for, whose title is it.</summary>
    Private Function FindAlbums(ByVal artist As String, ByVal album As String) As List(Of String)
        Dim result As New List(Of String)
        For Each folder As String In AlbumFolders()
            Dim info As XElement = XElement.Load(Path.Combine(folder, "album.xml"))
            If Not String.Equals(CStr(info.Element("artist")), If(artist, String.Empty).Trim(), StringComparison.OrdinalIgnoreCase) Then Continue For
            If Not String.IsNullOrEmpty(album) AndAlso Not String.Equals(CStr(info.Element("title")), album.Trim(), StringComparison.OrdinalIgnoreCase) Then Continue For
            result.Add(folder)
        Next
        Return result
    End Function

    Private Function AlbumElement(ByVal folder As String, ByVal withTracks As Boolean) As XElement
        Dim id As String = Path.GetFileName(folder)
        Dim album As XElement = XElement.Load(Path.Combine(folder, "album.xml"))
        album.SetAttributeValue("id", id)
        If IO.File.Exists(Path.Combine(folder, "cover.jpg")) Then
            album.SetElementValue("cover", "cover?id=" & Uri.EscapeDataString(id))
        End If
        Dim lines As String() = New String() {}
        If IO.File.Exists(Path.Combine(folder, "tracks.txt")) Then
            lines = IO.File.ReadAllLines(Path.Combine(folder, "tracks.txt")).Where(Function(l) l.Trim().Length > 0).ToArray()
        End If
        album.SetElementValue("trackCount", lines.Length)
        If withTracks Then
            Dim tracks As New XElement("tracks")
            For Each line As String In lines
                Dim parts As String() = line.Split(ControlChars.Tab)
                Dim track As New XElement("track", New XAttribute("number", parts(0).Trim()))
                track.Add(New XElement("title", If(parts.Length > 1, parts(1), String.Empty)))
                track.Add(New XElement("credit", If(parts.Length > 2, parts(2), String.Empty)))
                If parts.Length > 3 Then
                    For Each performer As String In parts(3).Split(";"c).Where(Function(p) p.Trim().Length > 0)
                        track.Add(New XElement("performer", performer.Trim()))
                    Next
                End If
                If parts.Length > 4 Then
                    For Each genre As String In parts(4).Split(";"c).Where(Function(g) g.Trim().Length > 0)
                        track.Add(New XElement("genre", genre.Trim()))
                    Next
                End If
                tracks.Add(track)
            Next
            album.Add(tracks)
        End If
        Return album
    End Function

#End Region

End Module
