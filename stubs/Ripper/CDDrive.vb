' Stand-in for Ripper.CDDrive (the CD-audio reading library), which no registry serves and which
' needs a real drive. The "disc" is the .wav files of one folder: the environment variable
' MP3TE_DISC_FOLDER names it, else <application data>/Mp3TagExpress/CdDisc. Tracks come in file name
' order; track sizes and seconds come from the WAV data (CD audio: 44100 Hz, 16-bit, stereo).
Namespace Global.Ripper

    Public Class DataReadEventArgs
        Inherits EventArgs
        Private ReadOnly m_Data As Byte()
        Private ReadOnly m_DataSize As UInteger

        Public Sub New(ByVal data As Byte(), ByVal size As UInteger)
            m_Data = data
            m_DataSize = size
        End Sub

        Public ReadOnly Property Data() As Byte()
            Get
                Return m_Data
            End Get
        End Property

        Public ReadOnly Property DataSize() As UInteger
            Get
                Return m_DataSize
            End Get
        End Property
    End Class

    Public Class ReadProgressEventArgs
        Inherits EventArgs
        Public Bytes2Read As UInteger
        Public BytesRead As UInteger
        Public CancelRead As Boolean = False

        Public Sub New(ByVal toRead As UInteger, ByVal read As UInteger)
            Bytes2Read = toRead
            BytesRead = read
        End Sub
    End Class

    Public Delegate Sub CdDataReadEventHandler(ByVal sender As Object, ByVal ea As DataReadEventArgs)
    Public Delegate Sub CdReadProgressEventHandler(ByVal sender As Object, ByVal ea As ReadProgressEventArgs)

    ''' <summary>
    ''' The folder that stands in for the disc, and its tracks read from the WAV files.
    ''' </summary>
    Friend NotInheritable Class StandInDisc
        Public Const DriveLetter As Char = "D"c
        Public Const FramesPerSecond As Integer = 75
        Public Const BytesPerFrame As Integer = 2352
        Public Const LeadIn As Integer = 150

        Public Structure TrackData
            Public Path As String
            Public DataLength As Long
        End Structure

        Public Shared Function Folder() As String
            Dim f As String = Environment.GetEnvironmentVariable("MP3TE_DISC_FOLDER")
            If String.IsNullOrEmpty(f) Then
                f = IO.Path.Combine(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Mp3TagExpress"), "CdDisc")
            End If
            Return f
        End Function

        Public Shared Function ReadTracks() As List(Of TrackData)
            Dim result As New List(Of TrackData)
            Dim dir As String = Folder()
            If Not IO.Directory.Exists(dir) Then Return result
            Dim files As New List(Of String)
            For Each f As String In IO.Directory.GetFiles(dir)
                If IO.Path.GetExtension(f).ToLowerInvariant() = ".wav" Then files.Add(f)
            Next
            files.Sort(StringComparer.OrdinalIgnoreCase)
            For Each f As String In files
                Try
                    Using ws As New WaveLib.WaveStream(f)
                        Dim t As New TrackData
                        t.Path = f
                        t.DataLength = ws.Length
                        result.Add(t)
                    End Using
                Catch ex As Exception
                    ' A file that is not a readable WAV is not a track of the disc.
                End Try
            Next
            Return result
        End Function

        ''' <summary>
        ''' Track start offsets in frames (the first at the 150-frame lead-in) plus the lead-out.
        ''' </summary>
        Public Shared Function FrameOffsets(ByVal tracks As List(Of TrackData)) As Integer()
            Dim offsets(tracks.Count) As Integer
            Dim pos As Integer = LeadIn
            For i As Integer = 0 To tracks.Count - 1
                offsets(i) = pos
                pos += CInt(Math.Ceiling(tracks(i).DataLength / BytesPerFrame))
            Next
            offsets(tracks.Count) = pos
            Return offsets
        End Function
    End Class

    Public Class CDDrive
        Implements IDisposable

        Private m_Letter As Char = Nothing
        Private m_IsOpen As Boolean = False
        Private m_TrayOpen As Boolean = False
        Private m_LockCount As Integer = 0
        Private m_Tracks As New List(Of StandInDisc.TrackData)

        Public Shared Function GetCDDriveLetters() As Char()
            Return New Char() {StandInDisc.DriveLetter}
        End Function

        ''' <summary>
        ''' Opens the drive and reads its table of contents. Opening the device again loads a tray that
        ''' was ejected, as a tray-loading drive does when it is accessed.
        ''' </summary>
        Public Function Open(ByVal drive As Char) As Boolean
            If Char.ToUpperInvariant(drive) <> StandInDisc.DriveLetter Then Return False
            m_Letter = StandInDisc.DriveLetter
            m_IsOpen = True
            m_TrayOpen = False
            Refresh()
            Return True
        End Function

        Public Sub Close()
            m_IsOpen = False
            m_LockCount = 0
        End Sub

        ''' <summary>
        ''' True while the tray is ejected.
        ''' </summary>
        Public ReadOnly Property IsOpened() As Boolean
            Get
                Return m_TrayOpen
            End Get
        End Property

        Public Function IsCDReady() As Boolean
            Return m_IsOpen AndAlso Not m_TrayOpen AndAlso StandInDisc.ReadTracks().Count > 0
        End Function

        Public Function Refresh() As Boolean
            m_Tracks = New List(Of StandInDisc.TrackData)
            If Not IsCDReady() Then Return False
            m_Tracks = StandInDisc.ReadTracks()
            Return True
        End Function

        Public Function LockCD() As Boolean
            If Not m_IsOpen Then Return False
            m_LockCount += 1
            Return True
        End Function

        Public Function UnLockCD() As Boolean
            If Not m_IsOpen Then Return False
            If m_LockCount > 0 Then m_LockCount -= 1
            Return True
        End Function

        ''' <summary>
        ''' A locked drive refuses to eject; an ejected drive has no disc until it is loaded again.
        ''' </summary>
        Public Function EjectCD() As Boolean
            If Not m_IsOpen OrElse m_LockCount > 0 Then Return False
            m_TrayOpen = True
            m_Tracks = New List(Of StandInDisc.TrackData)
            Return True
        End Function

        Public Function GetNumTracks() As Integer
            Return m_Tracks.Count
        End Function

        Public Function IsAudioTrack(ByVal track As Integer) As Boolean
            Return track >= 1 AndAlso track <= m_Tracks.Count
        End Function

        Public Function TrackSize(ByVal track As Integer) As UInteger
            If Not IsAudioTrack(track) Then Return 0UI
            Return CUInt(m_Tracks(track - 1).DataLength)
        End Function

        Public Function GetTrackSeconds(ByVal track As Integer) As Integer
            If Not IsAudioTrack(track) Then Return 0
            Return CInt(m_Tracks(track - 1).DataLength \ (44100L * 4L))
        End Function

        ''' <summary>
        ''' Reads the track's PCM data and hands it to OnDataRead in chunks of whole CD frames, with
        ''' OnProgress after each chunk (which may cancel). Returns the bytes read, 0 on failure or cancel.
        ''' </summary>
        Public Function ReadTrack(ByVal track As Integer, ByVal OnDataRead As CdDataReadEventHandler, ByVal OnProgress As CdReadProgressEventHandler) As Integer
            If Not IsCDReady() OrElse Not IsAudioTrack(track) Then Return 0
            Dim info As StandInDisc.TrackData = m_Tracks(track - 1)
            Dim total As UInteger = CUInt(info.DataLength)
            Dim done As UInteger = 0
            Using ws As New WaveLib.WaveStream(info.Path)
                Dim buffer(StandInDisc.BytesPerFrame * 16 - 1) As Byte
                Do While done < total
                    Dim n As Integer = ws.Read(buffer, 0, CInt(Math.Min(CUInt(buffer.Length), total - done)))
                    If n <= 0 Then Exit Do
                    Dim chunk(n - 1) As Byte
                    Array.Copy(buffer, chunk, n)
                    done += CUInt(n)
                    If OnDataRead IsNot Nothing Then OnDataRead(Me, New DataReadEventArgs(chunk, CUInt(n)))
                    If OnProgress IsNot Nothing Then
                        Dim pe As New ReadProgressEventArgs(total, done)
                        OnProgress(Me, pe)
                        If pe.CancelRead Then Return 0
                    End If
                Loop
            End Using
            Return CInt(done)
        End Function

        ''' <summary>
        ''' The freedb query line for the disc: "cddb query discid ntrks offset... seconds", with the
        ''' disc id computed by the CDDB algorithm from the track frame offsets.
        ''' </summary>
        Public Function GetCDDBQuery() As String
            If m_Tracks.Count = 0 Then Throw New InvalidOperationException("No disc")
            Dim offsets As Integer() = StandInDisc.FrameOffsets(m_Tracks)
            Dim n As Integer = 0
            For i As Integer = 0 To m_Tracks.Count - 1
                n += DigitSum(offsets(i) \ StandInDisc.FramesPerSecond)
            Next
            Dim totalSeconds As Integer = offsets(m_Tracks.Count) \ StandInDisc.FramesPerSecond - offsets(0) \ StandInDisc.FramesPerSecond
            Dim discId As UInteger = (CUInt(n Mod 255) << 24) Or (CUInt(totalSeconds) << 8) Or CUInt(m_Tracks.Count)
            Dim sb As New System.Text.StringBuilder("cddb query ")
            sb.Append(discId.ToString("x8")).Append(" ").Append(m_Tracks.Count)
            For i As Integer = 0 To m_Tracks.Count - 1
                sb.Append(" ").Append(offsets(i))
            Next
            sb.Append(" ").Append(offsets(m_Tracks.Count) \ StandInDisc.FramesPerSecond)
            Return sb.ToString()
        End Function

        Private Shared Function DigitSum(ByVal value As Integer) As Integer
            Dim s As Integer = 0
            Do While value > 0
                s += value Mod 10
                value \= 10
            Loop
            Return s
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
