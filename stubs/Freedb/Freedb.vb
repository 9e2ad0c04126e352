' Stand-in for the Freedb client library, which no registry serves; the freedb servers are gone.
' FreedbHelper answers Query and Read from CDDB entry files (xmcd text format) in a local folder:
' the environment variable MP3TE_CDDB_FOLDER names it, else <application data>/Mp3TagExpress/cddb.
' Entries may lie in category subfolders (<folder>/<category>/<discid>) as on a freedb server, or
' directly in the folder. Response codes follow the CDDB protocol (200, 211, 202, 210, 401).
Namespace Global.Freedb

    Public Class Track
        Public Title As String = String.Empty
        Public FrameOffset As Integer = 0
        Public ExtendedData As String = String.Empty

        Public Sub New(ByVal title As String)
            Me.Title = title
        End Sub
    End Class

    Public Class QueryResult
        Public ResponseCode As String = String.Empty
        Public Category As String = String.Empty
        Public Discid As String = String.Empty
        Public Artist As String = String.Empty
        Public Title As String = String.Empty
        Friend FilePath As String = String.Empty

        Public Overrides Function ToString() As String
            Return Artist & " / " & Title & " (" & Category & ", " & Discid & ")"
        End Function
    End Class

    Public Interface IQueryResultEnumerator
        Function MoveNext() As Boolean
        ReadOnly Property Current() As QueryResult
        Sub Reset()
    End Interface

    Public Class QueryResultCollection
        Private ReadOnly m_Items As New List(Of QueryResult)

        Public Sub Add(ByVal item As QueryResult)
            m_Items.Add(item)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As QueryResult
            Get
                Return m_Items(index)
            End Get
        End Property

        Public Function GetEnumerator() As IQueryResultEnumerator
            Return New Enumerator(m_Items)
        End Function

        Private Class Enumerator
            Implements IQueryResultEnumerator
            Private ReadOnly m_List As List(Of QueryResult)
            Private m_Index As Integer = -1

            Public Sub New(ByVal list As List(Of QueryResult))
                m_List = list
            End Sub

            Public ReadOnly Property Current() As QueryResult Implements IQueryResultEnumerator.Current
                Get
                    Return m_List(m_Index)
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IQueryResultEnumerator.MoveNext
                m_Index += 1
                Return m_Index < m_List.Count
            End Function

            Public Sub Reset() Implements IQueryResultEnumerator.Reset
                m_Index = -1
            End Sub
        End Class
    End Class

    Public Class Site
        Public SiteAddress As String = String.Empty
        Public Description As String = String.Empty
    End Class

    Public Class SiteCollection
        Inherits List(Of Site)
    End Class

    ''' <summary>
    ''' A disc entry parsed from xmcd text.
    ''' </summary>
    Public Class CDEntry
        Public Discid As String = String.Empty
        Public Artist As String = String.Empty
        Public Title As String = String.Empty
        Public Year As String = String.Empty
        Public Genre As String = String.Empty
        Public ExtendedData As String = String.Empty
        Public PlayOrder As String = String.Empty
        Public Tracks As New List(Of Track)

        Public Shared Function Parse(ByVal lines As IEnumerable(Of String)) As CDEntry
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each raw As String In lines
                Dim line As String = raw.TrimEnd(ControlChars.Cr)
                If line.StartsWith("#") Then Continue For
                Dim eq As Integer = line.IndexOf("="c)
                If eq <= 0 Then Continue For
                Dim key As String = line.Substring(0, eq).Trim()
                Dim value As String = line.Substring(eq + 1)
                ' A long value is continued on further lines with the same key.
                If values.ContainsKey(key) Then values(key) &= value Else values(key) = value
            Next
            Dim entry As New CDEntry
            entry.Discid = GetValue(values, "DISCID")
            Dim dtitle As String = GetValue(values, "DTITLE")
            Dim sep As Integer = dtitle.IndexOf(" / ")
            If sep >= 0 Then
                entry.Artist = dtitle.Substring(0, sep).Trim()
                entry.Title = dtitle.Substring(sep + 3).Trim()
            Else
                entry.Artist = dtitle.Trim()
                entry.Title = dtitle.Trim()
            End If
            entry.Year = GetValue(values, "DYEAR").Trim()
            entry.Genre = GetValue(values, "DGENRE").Trim()
            entry.ExtendedData = Unescape(GetValue(values, "EXTD"))
            entry.PlayOrder = GetValue(values, "PLAYORDER")
            Dim i As Integer = 0
            Do While values.ContainsKey("TTITLE" & i.ToString())
                Dim t As New Track(Unescape(values("TTITLE" & i.ToString())).Trim())
                t.ExtendedData = Unescape(GetValue(values, "EXTT" & i.ToString()))
                entry.Tracks.Add(t)
                i += 1
            Loop
            Return entry
        End Function

        Private Shared Function GetValue(ByVal values As Dictionary(Of String, String), ByVal key As String) As String
            Dim v As String = Nothing
            If values.TryGetValue(key, v) Then Return v
            Return String.Empty
        End Function

        Private Shared Function Unescape(ByVal s As String) As String
            Return s.Replace("\n", vbLf).Replace("\t", vbTab).Replace("\\", "\")
        End Function
    End Class

    Public Class FreedbHelper
        Public UserName As String = String.Empty
        Public Hostname As String = String.Empty
        Public ClientName As String = String.Empty
        Public Version As String = String.Empty
        Private m_SiteAddress As String = String.Empty

        Private Const OK As String = "200"
        Private Const NO_MATCH As String = "202"
        Private Const CDDB_ENTRY_FOLLOWS As String = "210"
        Private Const MULTIPLE_INEXACT_MATCHES As String = "211"
        Private Const NOT_FOUND As String = "401"
        Private Const CORRUPT_ENTRY As String = "403"
        Private Const SYNTAX_ERROR As String = "500"

        Public Shared Function CddbFolder() As String
            Dim f As String = Environment.GetEnvironmentVariable("MP3TE_CDDB_FOLDER")
            If String.IsNullOrEmpty(f) Then
                f = IO.Path.Combine(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Mp3TagExpress"), "cddb")
            End If
            Return f
        End Function

        Public Sub SetDefaultSiteAddress(ByVal address As String)
            m_SiteAddress = address
        End Sub

        ''' <summary>
        ''' The one "site" is the local entry folder.
        ''' </summary>
        Public Function GetSites(ByRef sites As SiteCollection) As String
            sites = New SiteCollection()
            Dim s As New Site
            s.SiteAddress = CddbFolder()
            s.Description = "Local CDDB entry folder"
            sites.Add(s)
            Return OK
        End Function

        ''' <summary>
        ''' Answers a "cddb query discid ntrks offsets... seconds" line: 200 with one match in result,
        ''' 211 with several in results, 202 when no entry has the disc id, 500 for a bad query.
        ''' </summary>
        Public Function Query(ByVal querystring As String, ByRef result As QueryResult, ByRef results As QueryResultCollection) As String
            result = Nothing
            results = New QueryResultCollection()
            Dim parts As String() = querystring.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim idIndex As Integer = 0
            If parts.Length >= 2 AndAlso parts(0).ToLowerInvariant() = "cddb" AndAlso parts(1).ToLowerInvariant() = "query" Then idIndex = 2
            If parts.Length <= idIndex Then Return SYNTAX_ERROR
            Dim discid As String = parts(idIndex).ToLowerInvariant()
            Dim folder As String = CddbFolder()
            If Not IO.Directory.Exists(folder) Then Return NO_MATCH
            For Each path As String In IO.Directory.GetFiles(folder, "*", IO.SearchOption.AllDirectories)
                Dim entry As CDEntry
                Try
                    entry = CDEntry.Parse(IO.File.ReadAllLines(path))
                Catch ex As Exception
                    Continue For
                End Try
                Dim ids As New List(Of String)
                For Each id As String In entry.Discid.Split(","c)
                    ids.Add(id.Trim().ToLowerInvariant())
                Next
                If Not ids.Contains(discid) Then Continue For
                Dim qr As New QueryResult
                qr.Discid = discid
                qr.Artist = entry.Artist
                qr.Title = entry.Title
                qr.FilePath = path
                Dim parent As String = IO.Path.GetDirectoryName(path)
                If String.Compare(IO.Path.GetFullPath(parent).TrimEnd(IO.Path.DirectorySeparatorChar), IO.Path.GetFullPath(folder).TrimEnd(IO.Path.DirectorySeparatorChar), StringComparison.Ordinal) <> 0 Then
                    qr.Category = IO.Path.GetFileName(parent)
                ElseIf entry.Genre.Length > 0 Then
                    qr.Category = entry.Genre.ToLowerInvariant()
                Else
                    qr.Category = "misc"
                End If
                results.Add(qr)
            Next
            If results.Count = 0 Then Return NO_MATCH
            If results.Count = 1 Then
                result = results(0)
                result.ResponseCode = OK
                Return OK
            End If
            Return MULTIPLE_INEXACT_MATCHES
        End Function

        ''' <summary>
        ''' Reads the entry of a query result: 210 with the parsed entry, 401 when it is gone, 403 when
        ''' it cannot be parsed.
        ''' </summary>
        Public Function Read(ByVal qr As QueryResult, ByRef entry As CDEntry) As String
            entry = Nothing
            If qr Is Nothing OrElse Not IO.File.Exists(qr.FilePath) Then Return NOT_FOUND
            Try
                entry = CDEntry.Parse(IO.File.ReadAllLines(qr.FilePath))
            Catch ex As Exception
                Return CORRUPT_ENTRY
            End Try
            If entry.Tracks.Count = 0 Then
                entry = Nothing
                Return CORRUPT_ENTRY
            End If
            Return CDDB_ENTRY_FOLLOWS
        End Function
    End Class

End Namespace
