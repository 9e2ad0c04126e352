' Stand-in for DeviceController.CDDevice (CD-audio playback through the drive), which no registry
' serves. It plays the stand-in disc of Ripper.CDDrive (the .wav files of one folder): there is no
' sound device here, so it keeps the play state and the current track, and the position runs with
' a clock while playing.
Namespace Global.DeviceController

    Public Class CDDevice

        Public Enum PlayStatus
            Stopped = 0
            Playing = 1
            Paused = 2
        End Enum

        Private m_Drive As Integer = 0
        Private m_Track As Integer = 1
        Private m_Status As PlayStatus = PlayStatus.Stopped
        Private ReadOnly m_Clock As New Stopwatch()

        Private Function Tracks() As List(Of Ripper.StandInDisc.TrackData)
            Return Ripper.StandInDisc.ReadTracks()
        End Function

        Public ReadOnly Property Status() As PlayStatus
            Get
                ' A track that has played to its end stops, as a drive at the end of its track does.
                If m_Status = PlayStatus.Playing AndAlso m_Clock.Elapsed.TotalSeconds >= TrackDurationSeconds Then
                    [Stop]()
                End If
                Return m_Status
            End Get
        End Property

        ''' <summary>
        ''' Selects the drive by its index in the drive list; the stand-in has drive 0 only.
        ''' </summary>
        Public Function ChangeDrive(ByVal index As Integer) As Boolean
            If index <> 0 Then Return False
            [Stop]()
            m_Drive = index
            Return True
        End Function

        Public Property CurrentTrack() As Integer
            Get
                Return m_Track
            End Get
            Set(ByVal value As Integer)
                If value >= 1 AndAlso value <= Tracks().Count Then
                    m_Track = value
                    If m_Status <> PlayStatus.Stopped Then m_Clock.Reset() : If m_Status = PlayStatus.Playing Then m_Clock.Start()
                End If
            End Set
        End Property

        Public ReadOnly Property TrackDurationSeconds() As Integer
            Get
                Dim list As List(Of Ripper.StandInDisc.TrackData) = Tracks()
                If m_Track < 1 OrElse m_Track > list.Count Then Return 0
                Return CInt(list(m_Track - 1).DataLength \ (44100L * 4L))
            End Get
        End Property

        Public ReadOnly Property PositionSeconds() As Integer
            Get
                Return CInt(Math.Min(m_Clock.Elapsed.TotalSeconds, TrackDurationSeconds))
            End Get
        End Property

        Public Function Play() As Boolean
            If Tracks().Count = 0 Then Return False
            If m_Status = PlayStatus.Stopped Then m_Clock.Reset()
            m_Clock.Start()
            m_Status = PlayStatus.Playing
            Return True
        End Function

        Public Sub Pause()
            If m_Status = PlayStatus.Playing Then
                m_Clock.Stop()
                m_Status = PlayStatus.Paused
            End If
        End Sub

        Public Sub [Stop]()
            m_Clock.Reset()
            m_Status = PlayStatus.Stopped
        End Sub

        Public Sub [Next]()
            CurrentTrack = m_Track + 1
        End Sub

        Public Sub Previous()
            CurrentTrack = m_Track - 1
        End Sub
    End Class

End Namespace
