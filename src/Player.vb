' Plays one audio file at a time through the BASS library, with a ten-band parametric equalizer,
' volume control and regularly sampled position and peak levels. The constructor initialises the
' output device, and Play then opens a stream for the path given to SetFilePath, choosing a FLAC,
' MP4 or generic decoder by file extension and starting a 100 ms timer. Each timer tick reads the
' stream's position and levels into fields, so the position, remaining-time and level getters are
' only as fresh as the last tick. SetPlaying(True) attaches the equalizer effects to the current
' stream and SetPlaying(False) removes them, while the band and preamp setters re-send gains to
' the effects already attached. Release frees the stream and then the BASS device.
Imports Un4seen.Bass
Imports Bass21 = Un4seen.BassLib21.Bass

Friend NotInheritable Class Player

#Region "Delegates / Events"
    Public Delegate Sub PlaybackEndedHandler()
    ''' <summary>
    ''' Raised by Stop and by TickUpdate.
    ''' </summary>
    Public Event PlaybackEnded As PlaybackEndedHandler

    Public Delegate Sub ErrorHandler(ByVal msg As String)
    ''' <summary>
    ''' Carries a readable message; Play raises it when freeing the old stream throws, for .wma
    ''' files and when stream creation fails, and returns without playing in the last two cases.
    ''' </summary>
    Public Event ErrorOccurred As ErrorHandler
#End Region

#Region "Variables"
    ''' <summary>
    ''' Drives TickUpdate; Play and resuming from pause enable it, while pausing and StreamStop
    ''' disable it.
    ''' </summary>
    Private WithEvents m_tmrPlayBack As New Timer
    ''' <summary>
    ''' BASS stream handle; 0 means no stream, which is what the comparisons with Nothing test for
    ''' an Integer.
    ''' </summary>
    Private m_intPlayerStream As Integer
    Private m_bass As New Bass21

    ''' <summary>
    ''' Band gains as set through SetBandNGain, stored at indices 0 to 9 to match the centre
    ''' frequencies in SetEQ; SetEQ and SetEqBands read gains from here.
    ''' </summary>
    Private m_arR(10) As Integer
    Private m_arG(10) As Integer
    Private m_arB(10) As Integer
    ''' <summary>
    ''' Effect handles returned by BASS_ChannelSetFX, one per band; SetEqBands sends parameters to
    ''' these handles, so gains reach the stream only after SetEQ has run for it.
    ''' </summary>
    Private m_arFxEq(10) As Integer
    ''' <summary>
    ''' Parameter blocks kept between calls, so SetEqBands changes only fGain and re-sends the
    ''' centre and bandwidth that SetEQ stored.
    ''' </summary>
    Private m_arEq(10) As Bass21.BASS_FXPARAMEQ

    Private m_strFileName As String = String.Empty
    Private m_bPlaying As Boolean = False

    ''' <summary>
    ''' Starts at 0, and Play ends by applying it, so a caller who never calls SetVolume plays at
    ''' volume 0.
    ''' </summary>
    Private m_intVolume As Integer = 0
    ''' <summary>
    ''' Scales every band gain by m_intPreamp / 10, so a preamp of 0 flattens all bands and 10
    ''' applies them unchanged.
    ''' </summary>
    Private m_intPreamp As Integer = 0

    Private m_intEq80 As Integer = 0
    Private m_intEq170 As Integer = 0
    Private m_intEq310 As Integer = 0
    Private m_intEq600 As Integer = 0
    Private m_intEq1000 As Integer = 0
    Private m_intEq3000 As Integer = 0
    Private m_intEq6000 As Integer = 0
    Private m_intEq10000 As Integer = 0
    Private m_intEq12000 As Integer = 0
    Private m_intEq14000 As Integer = 0

    ''' <summary>
    ''' True only after BASS_Init has succeeded; Release does nothing while it is false.
    ''' </summary>
    Private m_bLoaded As Boolean = False
    ''' <summary>
    ''' Track length in whole seconds, computed once in each Play.
    ''' </summary>
    Private m_intStreamDuration As Integer = 0
    ''' <summary>
    ''' Left and right levels written by TickUpdate and zeroed whenever the stream is found stopped.
    ''' </summary>
    Private m_intPcLeft As Integer = 0
    Private m_intPcRight As Integer = 0
    Private m_bIsPaused As Boolean = False
    ''' <summary>
    ''' Position in seconds, refreshed by each timer tick.
    ''' </summary>
    Private m_intPlayingDuration As Integer = 0
    Private m_intRemainingTime As Integer = 0
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        EstablishAudioDevice()

        ' STREAM TIMER
        With m_tmrPlayBack
            ' A 100 ms interval refreshes position and levels up to ten times a second.
            .Interval = 100
        End With
    End Sub
#End Region

#Region "Properties"
    Public Function GetFilePath() As String
        Return m_strFileName
    End Function
    Public Sub SetFilePath(ByVal value As String)
        m_strFileName = value
    End Sub
    Public Function IsPlaying() As Boolean
        Return m_bPlaying
    End Function
    ''' <summary>
    ''' True attaches ten equalizer effects to the stream that exists at this moment, so call it
    ''' after Play; false detaches the effects whose handles were recorded.
    ''' </summary>
    Public Sub SetPlaying(ByVal value As Boolean)
        m_bPlaying = value
        If Not m_bPlaying Then
            RemoveEqualizer(m_intPlayerStream)
        Else
            SetEQ(m_intPlayerStream)
            SetEqBands()
        End If
    End Sub
    Public Function GetVolume() As Integer
        Return m_intVolume
    End Function
    ''' <summary>
    ''' Applied at once if a stream exists; otherwise it is stored and applied at the end of the
    ''' next Play.
    ''' </summary>
    Public Sub SetVolume(ByVal value As Integer)
        m_intVolume = value
        VolumeUpdate()
    End Sub
    Public Function GetPreamp() As Integer
        Return m_intPreamp
    End Function
    ''' <summary>
    ''' A preamp change rescales and re-sends all ten band gains.
    ''' </summary>
    Public Sub SetPreamp(ByVal value As Integer)
        m_intPreamp = value
        SetEqBands()
    End Sub
    Public Function GetBand0Gain() As Integer
        Return m_intEq80
    End Function
    ''' <summary>
    ''' Each band setter writes both the named field returned by its getter and the matching m_arR
    ''' slot, which is the only copy the equalizer reads.
    ''' </summary>
    Public Sub SetBand0Gain(ByVal value As Integer)
        m_intEq80 = value
        m_arR(0) = m_intEq80
        SetEqBands()
    End Sub
    Public Function GetBand1Gain() As Integer
        Return m_intEq170
    End Function
    Public Sub SetBand1Gain(ByVal value As Integer)
        m_intEq170 = value
        m_arR(1) = m_intEq170
        SetEqBands()
    End Sub
    Public Function GetBand2Gain() As Integer
        Return m_intEq310
    End Function
    Public Sub SetBand2Gain(ByVal value As Integer)
        m_intEq310 = value
        m_arR(2) = m_intEq310
        SetEqBands()
    End Sub
    Public Function GetBand3Gain() As Integer
        Return m_intEq600
    End Function
    Public Sub SetBand3Gain(ByVal value As Integer)
        m_intEq600 = value
        m_arR(3) = m_intEq600
        SetEqBands()
    End Sub
    Public Function GetBand4Gain() As Integer
        Return m_intEq1000
    End Function
    Public Sub SetBand4Gain(ByVal value As Integer)
        m_intEq1000 = value
        m_arR(4) = m_intEq1000
        SetEqBands()
    End Sub
    Public Function GetBand5Gain() As Integer
        Return m_intEq3000
    End Function
    Public Sub SetBand5Gain(ByVal value As Integer)
        m_intEq3000 = value
        m_arR(5) = m_intEq3000
        SetEqBands()
    End Sub
    Public Function GetBand6Gain() As Integer
        Return m_intEq6000
    End Function
    Public Sub SetBand6Gain(ByVal value As Integer)
        m_intEq6000 = value
        m_arR(6) = m_intEq6000
        SetEqBands()
    End Sub
    Public Function GetBand7Gain() As Integer
        Return m_intEq10000
    End Function
    Public Sub SetBand7Gain(ByVal value As Integer)
        m_intEq10000 = value
        m_arR(7) = m_intEq10000
        SetEqBands()
    End Sub
    Public Function GetBand8Gain() As Integer
        Return m_intEq12000
    End Function
    Public Sub SetBand8Gain(ByVal value As Integer)
        m_intEq12000 = value
        m_arR(8) = m_intEq12000
        SetEqBands()
    End Sub
    Public Function GetBand9Gain() As Integer
        Return m_intEq14000
    End Function
    Public Sub SetBand9Gain(ByVal value As Integer)
        m_intEq14000 = value
        m_arR(9) = m_intEq14000
        SetEqBands()
    End Sub
    Public Function IsBassReady() As Boolean
        Return m_bLoaded
    End Function
    Public Function GetLengthSeconds() As Integer
        Return m_intStreamDuration
    End Function
    Public Function GetLeftLevel() As Integer
        Return m_intPcLeft
    End Function
    Public Function GetRightLevel() As Integer
        Return m_intPcRight
    End Function
    Public Function IsPaused() As Boolean
        Return m_bIsPaused
    End Function
    Public Function GetPositionSeconds() As Integer
        Return m_intPlayingDuration
    End Function
    Public Function GetRemainingSeconds() As Integer
        Return m_intRemainingTime
    End Function
#End Region

#Region "Public Methods"
    Public Sub Play(ByVal intStartAt As Integer)
        ' Close previous stream if exists and free its associated memory resources
        Try
            ' The previous stream is stopped and freed first; an exception here is reported but
            ' Play still goes on to open the new file.
            StreamStop(m_intPlayerStream)
            Bass.BASS_StreamFree(m_intPlayerStream)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(ex.Message)
        End Try

        ' Play new song
        Dim file As New IO.FileInfo(m_strFileName)
        ' Lower-casing lets "Song.FLAC" match the ".flac" case.
        Dim cExtension As String = LCase(file.Extension)

        ' For "track.M4A" the extension becomes ".m4a" and the MP4 creator is used; ".mp3" or a
        ' file with no extension falls to the generic BASS creator.
        Select Case cExtension
            Case ".flac"
                m_intPlayerStream = AddOn.Flac.BassFlac.BASS_FLAC_StreamCreateFile(m_strFileName, 0, 0, BASSStream.BASS_DEFAULT)
            Case ".m4a"
                m_intPlayerStream = AddOn.Aac.BassAac.BASS_MP4_StreamCreateFile(m_strFileName, 0, 0, BASSStream.BASS_DEFAULT)
            Case ".wma"
                RaiseEvent ErrorOccurred("It seems your file is a Microsoft Windows Media Audio File but unfortunately for the moment WMA is not supported." + vbCrLf + "Please choose another file.")
                Exit Sub
            Case Else
                m_intPlayerStream = Bass.BASS_StreamCreateFile(m_strFileName, 0, 0, BASSStream.BASS_DEFAULT)
        End Select

        ' Sets volume 100 before the handle check; the VolumeUpdate call at the end of Play then
        ' replaces it with m_intVolume.
        Bass.BASS_ChannelSetAttributes(m_intPlayerStream, -1, 100, CType(-101, Int32))

        ' A zero handle means creation failed, and the error code is read straight away, before
        ' another BASS call can change it.
        If m_intPlayerStream = 0 Then
            RaiseEvent ErrorOccurred("Error while trying to play the requested file: " & DescribeError(Bass.BASS_ErrorGetCode))
            Exit Sub
        End If

        ' Converts the byte length to seconds; for example 10,584,000 bytes of 44.1 kHz 16-bit
        ' stereo is 10,584,000 / 176,400 = 60 seconds, and CInt rounds any fraction.
        m_intStreamDuration = CInt(Bass.BASS_ChannelBytes2Seconds(m_intPlayerStream, Bass.BASS_ChannelGetLength(m_intPlayerStream)))

        ' A positive start position is applied in seconds and played with restart False so the
        ' seek is kept; zero or negative starts from the beginning with restart True.
        If intStartAt > 0 Then
            Bass.BASS_ChannelSetPosition(m_intPlayerStream, CSng(intStartAt))
            m_tmrPlayBack.Enabled = True
            Bass.BASS_ChannelPlay(m_intPlayerStream, False)
        Else
            ' No start at argument has been specified, so play from beginning
            m_tmrPlayBack.Enabled = True
            Bass.BASS_ChannelPlay(m_intPlayerStream, True)
        End If

        ' Update volume
        Call VolumeUpdate()
    End Sub
    ''' <summary>
    ''' Moves to the given second; if the stream has already stopped, for example at the end of the
    ''' track, it is started again from the new position.
    ''' </summary>
    Public Sub Seek(ByVal intSeconds As Integer)
        Bass.BASS_ChannelSetPosition(m_intPlayerStream, CSng(intSeconds))

        Dim bassStatus As BASSActive = Bass.BASS_ChannelIsActive(m_intPlayerStream)
        If (bassStatus = BASSActive.BASS_ACTIVE_STOPPED) Then
            Bass.BASS_ChannelPlay(m_intPlayerStream, False)
        End If
    End Sub
    Public Sub TogglePause()
        Dim bassStatus As BASSActive = Bass.BASS_ChannelIsActive(m_intPlayerStream)

        ' The status is tested as a Boolean, so a stopped stream (value 0) is left alone;
        ' otherwise a paused stream resumes and any other state pauses, with the timer switched
        ' off so the position freezes.
        If bassStatus Then
            If (bassStatus <> BASSActive.BASS_ACTIVE_PAUSED) Then
                m_tmrPlayBack.Enabled = False
                Bass.BASS_ChannelPause(m_intPlayerStream)
                m_bIsPaused = True
            Else
                m_tmrPlayBack.Enabled = True
                Bass.BASS_ChannelPlay(m_intPlayerStream, False)
                m_bIsPaused = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Errors from stopping or freeing are swallowed, the levels are cleared when BASS reports the
    ''' channel stopped, the pause flag is reset and PlaybackEnded is raised.
    ''' </summary>
    Public Sub [Stop]()
        Try
            StreamStop(m_intPlayerStream)
            Bass.BASS_StreamFree(m_intPlayerStream)
        Catch ex As Exception
            ' Just do nothing here
        End Try

        ' Set the proper player and stream's state
        Dim bassStatus As BASSActive = Bass.BASS_ChannelIsActive(m_intPlayerStream)
        If bassStatus = BASSActive.BASS_ACTIVE_STOPPED Then
            m_intPcLeft = 0
            m_intPcRight = 0
        End If
        m_bIsPaused = False

        RaiseEvent PlaybackEnded()
    End Sub

    ''' <summary>
    ''' Frees the stream, then stops and frees the device, and only if initialisation had succeeded.
    ''' </summary>
    Public Sub Release()
        If m_bLoaded Then
            Bass.BASS_ChannelStop(m_intPlayerStream)
            Bass.BASS_StreamFree(m_intPlayerStream)

            ' Free BASS
            Bass.BASS_Stop()
            Bass.BASS_Free()
        End If
    End Sub
#End Region

#Region "Private Methods"
    Private Sub EstablishAudioDevice()
        Try
            ' Failure of BASS_Init raises nothing; it only leaves m_bLoaded False, which callers
            ' can read through IsBassReady.
            If Not Bass.BASS_Init(1, 44100, BASSInit.BASS_DEVICE_DEFAULT, 0, Nothing) Then
                m_bLoaded = False
                Exit Sub
            End If
            m_bLoaded = True

        Catch ex As Exception
            ' Any exception during initialisation is rethrown as a new Exception with the same
            ' message.
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Attaches one DX8 parametric equalizer per band to the given stream and loads each with its
    ''' centre, bandwidth and scaled gain.
    ''' </summary>
    Private Sub SetEQ(ByRef strm As Integer)
        ' EQUALIZER PART
        ' Set ten bands
        Dim intBands(10) As Integer
        intBands(0) = 80
        intBands(1) = 170
        intBands(2) = 310
        intBands(3) = 600
        intBands(4) = 1000
        intBands(5) = 3000
        intBands(6) = 6000
        intBands(7) = 10000
        intBands(8) = 12000
        intBands(9) = 14000

        ' Setup of parametric equalizer
        Dim bandwidth As Integer = 18

        ' Size of the stream
        Dim intSampleSize As Integer
        Dim intSampleType As Integer
        Dim intNumberOfChannels As Integer
        ' Reads the stream's attributes into the three locals.
        Bass21.BASS_ChannelGetAttributes(strm, intSampleSize, intSampleType, intNumberOfChannels)

        Dim centersmaxv = System.Math.Min((intSampleSize / 3), 16000)

        ' LOOP TO ASSIGN AN EQUALIZER FOR EACH FREQUENCY
        Dim i As Integer
        For i = 0 To 9
            ' Each pass attaches a new effect with priority 1 and records its handle for
            ' SetEqBands and RemoveEqualizer.
            m_arFxEq(i) = Bass21.BASS_ChannelSetFX(strm, Bass21.FXType.BASS_FX_DX8_PARAMEQ, 1)
            ' Assign centre and gain to equalizers
            m_arEq(i).fCenter = intBands(i)
            ' Gain is the band value times the preamp tenth; a band gain of 6 with preamp 5 gives
            ' 6 × 0.5 = 3.
            m_arEq(i).fGain = (CSng(m_arR(i) * (m_intPreamp / 10)))
            m_arEq(i).fBandwidth = bandwidth
            ' Alter eq settings
            Bass21.BASS_FXSetParameters(m_arFxEq(i), m_arEq(i))
        Next
    End Sub
    ''' <summary>
    ''' Detaches each recorded effect handle from the stream, skipping slots that are 0.
    ''' </summary>
    Public Sub RemoveEqualizer(ByRef strm As Integer)
        Dim i As Integer
        For i = 0 To 9
            If Not m_arFxEq(i) = Nothing Then
                Bass21.BASS_ChannelRemoveFX(strm, m_arFxEq(i))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Re-sends all ten gains to the already attached effects using the same band × preamp / 10
    ''' formula as SetEQ; it does nothing while no stream handle is set.
    ''' </summary>
    Private Sub SetEqBands()
        ' Change eq gains
        If Not m_intPlayerStream = Nothing Then
            m_arEq(0).fGain = (CSng(m_arR(0) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(0), m_arEq(0))

            m_arEq(1).fGain = (CSng(m_arR(1) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(1), m_arEq(1))

            m_arEq(2).fGain = (CSng(m_arR(2) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(2), m_arEq(2))

            m_arEq(3).fGain = (CSng(m_arR(3) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(3), m_arEq(3))

            m_arEq(4).fGain = (CSng(m_arR(4) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(4), m_arEq(4))

            m_arEq(5).fGain = (CSng(m_arR(5) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(5), m_arEq(5))

            m_arEq(6).fGain = (CSng(m_arR(6) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(6), m_arEq(6))

            m_arEq(7).fGain = (CSng(m_arR(7) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(7), m_arEq(7))

            m_arEq(8).fGain = (CSng(m_arR(8) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(8), m_arEq(8))

            m_arEq(9).fGain = (CSng(m_arR(9) * (m_intPreamp / 10)))
            Bass21.BASS_FXSetParameters(m_arFxEq(9), m_arEq(9))
        End If
    End Sub
    Private Sub VolumeUpdate()
        With Me
            If Not m_intPlayerStream = Nothing Then
                ' Applies m_intVolume to the current stream, leaving the value stored when no
                ' stream exists.
                Bass.BASS_ChannelSetAttributes(m_intPlayerStream, -1, m_intVolume, CType(-101, Int32))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Stops and frees the channel, then disables the timer and clears the pause flag.
    ''' </summary>
    Private Sub StreamStop(ByVal chan As Integer)
        Dim ret As Integer = CType(Bass.BASS_ChannelStop(chan), Int32)
        Bass.BASS_StreamFree(chan)
        ' Disable timer because track ends and can not go forward here
        m_tmrPlayBack.Enabled = False
        m_bIsPaused = False
    End Sub
    ''' <summary>
    ''' Turns a BASS error code into text; 0 and any code not listed give an empty string.
    ''' </summary>
    Public Function DescribeError(ByVal intErrorCode As Integer) As String
        Dim s As String = String.Empty

        Select Case intErrorCode
            Case 0
                ' No error.
            Case -1
                s = "Assertion failed! (not useranyway)"
            Case 1
                s = "Can't open the device"
            Case 2
                s = "Can't free the device"
            Case 3
                s = "Playback interrupted"
            Case 4
                s = "Illegal sample rate"
            Case 5
                s = "The channel is not a 'decoding channel'"
            Case 6
                s = "A sufficient DirectX version is not installed"
            Case 7
                s = "Other error"
            Case 8
                s = "Illegal parameter"
            Case 9
                s = "Requested feature is disabled"
            Case 14
                s = "Already initialized"
            Case 16
                s = "Not playing"
            Case 18
                s = "Illegal frequency"
            Case 19
                s = "Not stopped"
            Case 20
                s = "Not in pre-buffer stage"
            Case 21
                s = "You can't do that with a 'decoding channel'"
            Case 22
                s = "Illegal sample format"
            Case 23
                s = "Not in pre-buffer or stopped"
            Case 24
                s = "No audio - no sound card - ..."
            Case 25
                s = "Error code 25"
            Case 27
                s = "Error code 27"
            Case 29
                s = "BASS_INIT_TOUCH is not available"
            Case 31
                s = "Couldn't create a file"
            Case 32
                s = "Effects are not available"
            Case 33
                s = "Requested device is busy"
            Case 34
                s = "Requested device is unplugged"
            Case 35
                s = "No hardware voices available"
            Case 37
                s = "The device does not support the required format"
            Case 38
                s = "The device has no sinks"
            Case 39
                s = "Format change not possible"
            Case 40
                s = "Audio session cannot be initialized"
            Case 41
                s = "The WindowHoverObject needs to be WS_CHILD|WS_VISIBLE for video"
            Case 42
                s = "Unknown error"

        End Select

        Return s
    End Function
#End Region

#Region "Timer TIck"
    ' Sub TickTimer
    Private Sub TickTimer(ByVal sender As Object, ByVal e As EventArgs) Handles m_tmrPlayBack.Tick
        ' Runs on every timer tick while playback is active.
        TickUpdate()
    End Sub
    ' Sub TickUpdate
    Private Sub TickUpdate()
        ' Samples the stream's position, levels and remaining time into fields for the getters.
        Try
            If Not m_intPlayerStream = Nothing Then
                ' Seconds elapsed
                Dim lngSamples As Long = Bass21.BASS_ChannelGetPosition(m_intPlayerStream)
                ' BASS returns the position in bytes; it is converted to whole seconds the same
                ' way as the duration in Play.
                m_intPlayingDuration = CInt(Bass21.BASS_ChannelBytes2Seconds(m_intPlayerStream, lngSamples))

                Dim bassStatus As BASSActive = Bass.BASS_ChannelIsActive(m_intPlayerStream)
                If bassStatus = BASSActive.BASS_ACTIVE_STOPPED Then
                    m_intPcLeft = 0
                    m_intPcRight = 0
                Else
                    ' The low word holds the left level and the high word the right; each is
                    ' divided by 4, so a word of 32768 becomes 8192.
                    Dim intLevel As Integer = Bass.BASS_ChannelGetLevel(m_intPlayerStream)
                    m_intPcLeft = CInt(Utils.LowWord(intLevel) / 4) ' the left level
                    m_intPcRight = CInt(Utils.HighWord(intLevel) / 4) ' the right level
                End If

                ' Remaining time is length minus position, for example 240 − 75 = 165 seconds.
                m_intRemainingTime = m_intStreamDuration - m_intPlayingDuration

                RaiseEvent PlaybackEnded()
            End If
        Catch ex As Exception
            ' Exceptions are discarded so that a failed sample does not interrupt the ticks that
            ' follow.
            Dim tmp As Exception = ex
        End Try
    End Sub
#End Region

End Class
