Public NotInheritable Class TrackList

    Private mTracks As List(Of TrackEntry)
    Private mIndex As Integer

    Public Sub New()
        mTracks = New List(Of TrackEntry)
        mIndex = 0
    End Sub

    Public Function GetTracks() As List(Of TrackEntry)
        Return mTracks
    End Function

    ''' <summary>
    ''' AddTrack and Clear keep mIndex equal to mTracks.Count, so this is the number of tracks added
    ''' since the last Clear.
    ''' </summary>
    Public Function GetCount() As Integer
        Return mIndex
    End Function

    Public Structure TrackEntry
        Dim Title As String
        Dim Artist As String
    End Structure

    Public Sub AddTrack(ByVal title As String, ByVal artist As String)
        Try
            Dim tempTrack As New TrackEntry
            tempTrack.Title = title
            tempTrack.Artist = artist
            mTracks.Add(tempTrack)
            mIndex = mTracks.Count
            tempTrack = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Clear()

        If mTracks IsNot Nothing Then
            mTracks.Clear()
            mIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Each track becomes three lines: the title, the artist indented by five spaces, then a blank
    ''' line. Passing False to WriteAllText overwrites any existing file instead of appending.
    ''' </summary>
    Public Sub SaveToFile(ByVal path As String)
        Dim sb As New System.Text.StringBuilder
        For Each track As TrackEntry In mTracks
            sb.Append(track.Title & vbCrLf)
            sb.Append("     " & track.Artist & vbCrLf)
            sb.Append(String.Empty & vbCrLf)
        Next
        My.Computer.FileSystem.WriteAllText(path, sb.ToString, False)
    End Sub

End Class
