' Plays one audio file at a time through the BASS library, with volume, a ten-band equalizer,
' seeking, pausing, looping and level meters. Play opens a stream for the path given to
' SetFilePath, picks a decoder by extension and keeps the handle in m_lngChannel, which the other
' playback, volume and EQ methods act on. A 100 ms timer started by Play polls position, levels
' and state, restarts the stream when looping is on, and raises PlaybackEnded. The band and preamp
' setters store gains and push them into DX8 parametric EQ effects that enableEQ creates on the
' channel. The constructor initialises BASS and ReleaseBass frees it.
#Region "[Namespaces]"
Imports System.IO
Imports Un4seen.Bass
Imports BassLib = Un4seen.BassLib21.Bass

#End Region

Public NotInheritable Class AudioPlayer
#Region "[Properties]"
    ''' <summary>
    ''' Drives Audio_Level. The constructor sets its 100 ms interval, Play enables it, and
    ''' CloseChannel and pausing disable it.
    ''' </summary>
    Private WithEvents m_tmrPlayBack As New Timer
    ''' <summary>
    ''' Handle of the current BASS stream. A value of 0 means no stream was created, and
    ''' ChannelVolume, AppplyNewEQ and the tick handler do nothing while it is 0.
    ''' </summary>
    Private m_lngChannel As Integer
    Private m_bass As New BassLib

    ''' <summary>
    ''' Gain for each EQ band as set by SetBand0Gain to SetBand9Gain. Only indices 0 to 9 are used,
    ''' so the eleventh slot stays 0.
    ''' </summary>
    Private m_intEQValues() As Integer = New Integer(10) {}
    Private m_intEQPrevValues() As Integer = New Integer(10) {}
    Private m_intEQFreqs() As Integer = New Integer(10) {}
    ''' <summary>
    ''' One effect handle per band, returned by BASS_ChannelSetFX. A 0 entry means that band's
    ''' effect was never created, and RemoveEqualizer skips it.
    ''' </summary>
    Private m_intEQHandles() As Integer = New Integer(10) {}
    ''' <summary>
    ''' Last parameters sent for each band. AppplyNewEQ reuses them so it can change only the gain
    ''' while keeping the centre and bandwidth chosen by enableEQ.
    ''' </summary>
    Private m_EQParamsArr() As BassLib.BASS_FXPARAMEQ = New BassLib.BASS_FXPARAMEQ(10) {}


    Private _CurrentFile As String = String.Empty
    ''' <summary>
    ''' Holds the equalizer on/off flag that IsEqualizerEnabled reads and SetEqualizerEnabled
    ''' writes. Play checks it to decide whether to rebuild the EQ on a new stream.
    ''' </summary>
    Private _Paused As Boolean = False
    ''' <summary>
    ''' Volume that ChannelVolume passes straight to BASS_ChannelSetAttributes.
    ''' </summary>
    Private cInt_Volume As Integer = 0
    ''' <summary>
    ''' Preamp value. Each band's effective gain is its stored gain times this value divided by 10.
    ''' </summary>
    Private _MixNormaliser As Integer = 0
    ''' <summary>
    ''' Stores band 0's gain, which is mirrored into m_intEQValues(0). The fields below follow the
    ''' same pattern for bands 1 to 9.
    ''' </summary>
    Private _Bal As Integer = 0
    Private _Bass_32 As Integer = 0
    Private _Bass_63 As Integer = 0

    Private _Bass_125 As Integer = 0
    Private _Bass_250 As Integer = 0
    Private _Bass_500 As Integer = 0
    Private _Bass_1k As Integer = 0
    Private _Bass_2k As Integer = 0
    Private _Bass_4k As Integer = 0
    Private _Bass_8k As Integer = 0
    ''' <summary>
    ''' True once Play has created and started a stream. CloseChannel clears it, but pausing does
    ''' not.
    ''' </summary>
    Private _isStream As Boolean = False
    ''' <summary>
    ''' Result of BASS_Init in the constructor. ReleaseBass does nothing unless this is True.
    ''' </summary>
    Private _Initialise As Boolean = False
    ''' <summary>
    ''' Stream length in whole seconds, computed in Play. The tick handler uses it for the countdown
    ''' and as the final position.
    ''' </summary>
    Private _FileLength As Integer = 0
    ''' <summary>
    ''' Left and right meter values. The tick handler updates them, and they are zeroed once the
    ''' stream is stopped.
    ''' </summary>
    Private _Level1 As Integer = 0
    Private _Level2 As Integer = 0
    Private _IsPaused As Boolean = False
    ''' <summary>
    ''' Current position in seconds, refreshed on every tick.
    ''' </summary>
    Private _timePos As Integer = 0
    ''' <summary>
    ''' Seconds left, equal to _FileLength minus _timePos, refreshed on every tick.
    ''' </summary>
    Private _countDown As Integer = 0
    Private _Loop As Boolean = False

#End Region

    Public Delegate Sub PlaybackEndedHandler()
    Public Delegate Sub ErrorHandler(ByVal ErrorMsg As String)

    ''' <summary>
    ''' Raised by Stop and also on every timer tick while a stream handle exists, so handlers run
    ''' about every 100 ms during playback.
    ''' </summary>
    Public Event PlaybackEnded As PlaybackEndedHandler
    ''' <summary>
    ''' Carries a message when closing the old stream throws, when the file is .wma, or when BASS
    ''' returns a 0 handle.
    ''' </summary>
    Public Event ErrorOccurred As ErrorHandler

    ''' <summary>
    ''' Initialises BASS output before anything else. The timer starts out disabled and only Play
    ''' starts it.
    ''' </summary>
    Public Sub New()
        InitialiseStream()
        m_tmrPlayBack.Interval = 100
    End Sub

#Region "[Functions/Subs]"

    ''' <summary>
    ''' [Location and Name Audio File]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFilePath() As String
        Return _CurrentFile
    End Function

    ''' <summary>
    ''' [Location and Name Audio File]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetFilePath(ByVal value As String)
        _CurrentFile = value
    End Sub

    ''' <summary>
    ''' [True:Enables EQ | False:Disables EQ]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsEqualizerEnabled() As Boolean
        Return _Paused
    End Function

    ''' <summary>
    ''' [True:Enables EQ | False:Disables EQ]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetEqualizerEnabled(ByVal value As Boolean)
        ' Turning the EQ off removes the band effects from the current channel. Turning it on
        ' rebuilds all ten effects with enableEQ and then reapplies the stored gains.
        _Paused = value
        If _Paused = False Then
            RemoveEqualizer(m_lngChannel)
        Else
            enableEQ(m_lngChannel)
            AppplyNewEQ()
        End If
    End Sub

    ''' <summary>
    ''' [Volume Level Control]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetVolume() As Integer
        Return cInt_Volume
    End Function

    ''' <summary>
    ''' [Volume Level Control]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetVolume(ByVal value As Integer)
        cInt_Volume = value
        ' Applied at once when a stream exists. Otherwise the value is kept, and Play applies it
        ' after the stream starts.
        ChannelVolume()
    End Sub

#Region "EQ Settings"
    ''' <summary>
    ''' [EQ Preamp]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPreamp() As Integer
        Return _MixNormaliser
    End Function
    ''' <summary>
    ''' [EQ Preamp]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetPreamp(ByVal value As Integer)
        _MixNormaliser = value
        ' Changing the preamp rescales all ten bands at once, because each band's gain is
        ' multiplied by this value over 10.
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 0 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand0Gain() As Integer
        Return _Bal
    End Function
    ''' <summary>
    ''' [EQ Band 0 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand0Gain(ByVal value As Integer)
        _Bal = value
        ' Band n's gain lives at index n of m_intEQValues, the same index used for its effect
        ' handle and parameters.
        m_intEQValues(0) = _Bal
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 1 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand1Gain() As Integer
        Return _Bass_32
    End Function

    ''' <summary>
    ''' [EQ Band 1 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand1Gain(ByVal value As Integer)
        _Bass_32 = value
        m_intEQValues(1) = _Bass_32
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 2 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand2Gain() As Integer
        Return _Bass_63
    End Function

    ''' <summary>
    ''' [EQ Band 2 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand2Gain(ByVal value As Integer)
        _Bass_63 = value
        m_intEQValues(2) = _Bass_63
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 3 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand3Gain() As Integer
        Return _Bass_125
    End Function

    ''' <summary>
    ''' [EQ Band 3 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand3Gain(ByVal value As Integer)
        _Bass_125 = value
        m_intEQValues(3) = _Bass_125
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 4 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand4Gain() As Integer
        Return _Bass_250
    End Function

    ''' <summary>
    ''' [EQ Band 4 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand4Gain(ByVal value As Integer)
        _Bass_250 = value
        m_intEQValues(4) = _Bass_250
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 5 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand5Gain() As Integer
        Return _Bass_500
    End Function

    ''' <summary>
    ''' [EQ Band 5 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand5Gain(ByVal value As Integer)
        _Bass_500 = value
        m_intEQValues(5) = _Bass_500
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 6 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand6Gain() As Integer
        Return _Bass_1k
    End Function

    ''' <summary>
    ''' [EQ Band 6 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand6Gain(ByVal value As Integer)
        _Bass_1k = value
        m_intEQValues(6) = _Bass_1k
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 7 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand7Gain() As Integer
        Return _Bass_2k
    End Function

    ''' <summary>
    ''' [EQ Band 7 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand7Gain(ByVal value As Integer)
        _Bass_2k = value
        m_intEQValues(7) = _Bass_2k
        AppplyNewEQ()
    End Sub

    ''' <summary>
    ''' [EQ Band 8 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand8Gain() As Integer
        Return _Bass_4k
    End Function

    ''' <summary>
    ''' [EQ Band 8 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand8Gain(ByVal value As Integer)
        _Bass_4k = value
        m_intEQValues(8) = _Bass_4k
        AppplyNewEQ()

    End Sub

    ''' <summary>
    ''' [EQ Band 9 Gain]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBand9Gain() As Integer
        Return _Bass_8k
    End Function

    ''' <summary>
    ''' [EQ Band 9 Gain]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetBand9Gain(ByVal value As Integer)
        _Bass_8k = value
        m_intEQValues(9) = _Bass_8k
        AppplyNewEQ()
    End Sub

#End Region

    ''' <summary>
    ''' Reports _isStream, which stays True while paused and becomes False only when a channel is
    ''' closed.
    ''' </summary>
    Public Function IsPlaying() As Boolean
        Return _isStream
    End Function

    ''' <summary>
    ''' [True:Bass is initialised | False: Bass is not initialised]
    ''' </summary>
    ''' <returns>[Bass Initialised State]</returns>
    ''' <remarks></remarks>
    Public Function IsBassInitialized() As Boolean
        Return _Initialise
    End Function

    Public Function GetLengthSeconds() As Integer
        Return _FileLength
    End Function

    Public Function GetLeftLevel() As Integer
        Return _Level1
    End Function

    Public Function GetRightLevel() As Integer
        Return _Level2
    End Function

    Public Function IsPaused() As Boolean
        Return _IsPaused
    End Function

    Public Function GetPositionSeconds() As Integer
        Return _timePos
    End Function

    Public Function GetRemainingSeconds() As Integer
        Return _countDown
    End Function

    ''' <summary>
    ''' True plays the file again from the start each time it reaches its end.
    ''' </summary>
    Public Function GetLoop() As Boolean
        Return _Loop
    End Function

    Public Sub SetLoop(ByVal value As Boolean)
        _Loop = value
    End Sub

    ''' <summary>
    ''' Closes first any current stream before opening
    ''' a new stream
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Play(ByVal DurationT As Integer)

        ' Any previous stream is stopped and freed first, so only one stream is open at a time.
        ' Errors here are reported through ErrorOccurred, and Play carries on.
        Try
            'Closes an existing stream (if any)
            CloseChannel(m_lngChannel)
            Bass.BASS_StreamFree(m_lngChannel)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(ex.Message)
        End Try
        Dim info As FileInfo
        Try
            info = New FileInfo(_CurrentFile)
        Catch ex As Exception
            ' If the path cannot form a FileInfo, a message box shows the exception text and
            ' nothing is opened. The previous stream has already been closed by this point.
            MsgBox(StringDecryptor.DecryptString(493756144) & ex.Message, MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End Try
        'Detects the audio file extension
        Select Case LCase(info.Extension)
            Case ".flac"
                'supports .flac file format
                m_lngChannel = Un4seen.Bass.AddOn.Flac.BassFlac.BASS_FLAC_StreamCreateFile(_CurrentFile, 0, 0, BASSStream.BASS_DEFAULT)
            Case ".m4a"
                'supports .m4a file format
                m_lngChannel = Un4seen.Bass.AddOn.Aac.BassAac.BASS_MP4_StreamCreateFile(_CurrentFile, 0, 0, BASSStream.BASS_DEFAULT)
            Case ".wma"
                ' WMA files are rejected with an ErrorOccurred message, and Play returns without
                ' creating a stream.
                RaiseEvent ErrorOccurred("Bass does not support '.wma (Windows Media Audio' Audio format" & AppGlobals._paths.GetSupportUrl())
                Exit Sub
            Case Else
                'Otherwise just get stream
                m_lngChannel = Bass.BASS_StreamCreateFile(_CurrentFile, 0, 0, BASSStream.BASS_DEFAULT)
        End Select

        ' Sets the volume to 100, while -1 and -101 leave frequency and pan as they are. The
        ' stored volume replaces this once playback starts.
        Bass.BASS_ChannelSetAttributes(m_lngChannel, -1, 100, -101)

        ' A 0 handle means BASS could not open the file. In that case no length is read and
        ' playback does not start.
        If m_lngChannel = 0 Then
            RaiseEvent ErrorOccurred("Shit Happens")
        Else
            'gets the duration of our audio file, in seconds
            Dim streamLength As Long = Bass.BASS_ChannelGetLength(m_lngChannel)
            ' Bytes are converted to seconds and rounded by CInt. For example, 183.6 seconds
            ' becomes 184, and 182.5 becomes 182 because VB rounds half to even.
            _FileLength = CInt(Bass.BASS_ChannelBytes2Seconds(m_lngChannel, streamLength))

            'Start audio Playback
            If DurationT > 0 Then
                Dim newDuration As Single = DurationT
                Bass.BASS_ChannelSetPosition(m_lngChannel, newDuration)
                m_tmrPlayBack.Enabled = True
                Bass.BASS_ChannelPlay(m_lngChannel, False)
            Else
                m_tmrPlayBack.Enabled = True
                Bass.BASS_ChannelPlay(m_lngChannel, True)

            End If
            ' The stored volume is applied only after play starts. When the equalizer flag is on,
            ' the EQ effects are rebuilt on the new handle.
            ChannelVolume()
            If _Paused Then enableEQ(m_lngChannel)
            ' Only the success branch reaches this, so IsPlaying turns True only for a stream that
            ' was actually created.
            _isStream = True
        End If
    End Sub


    ''' <summary>
    ''' DestPosition is passed as a Single, the same way Play passes DurationT.
    ''' </summary>
    Public Sub Seek(ByVal DestPosition As Integer)
        'Fix Channel Seek Bug
        Dim newDuration As Single = DestPosition
        Bass.BASS_ChannelSetPosition(m_lngChannel, newDuration)

        'Fix Stream "Mute Bug"
        Dim activebass As BASSActive = Bass.BASS_ChannelIsActive(m_lngChannel)
        ' A stream that has already run to its end is played again from the new position without
        ' restarting. A paused or playing stream is left in its current state.
        If activebass = BASSActive.BASS_ACTIVE_STOPPED Then
            Bass.BASS_ChannelPlay(m_lngChannel, False)

        End If
    End Sub

    ''' <summary>
    ''' A stopped stream is left alone. A paused stream resumes where it was and restarts the timer.
    ''' Any other state pauses the stream and stops the timer, so position and levels freeze.
    ''' </summary>
    Public Sub TogglePause()
        Dim activeBass As BASSActive = Bass.BASS_ChannelIsActive(m_lngChannel)

        Select Case activeBass
            Case BASSActive.BASS_ACTIVE_STOPPED
                Exit Sub
            Case BASSActive.BASS_ACTIVE_PAUSED
                m_tmrPlayBack.Enabled = True
                Bass.BASS_ChannelPlay(m_lngChannel, False)
                _IsPaused = False
            Case Else
                m_tmrPlayBack.Enabled = False
                Bass.BASS_ChannelPause(m_lngChannel)
                _IsPaused = True
        End Select

    End Sub
    ''' <summary>
    ''' [Closes any current stream and resets the playback state]
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub [Stop]()

        ' Exceptions while closing are ignored, so the state reset and PlaybackEnded below still
        ' happen.
        Try
            'Stops a Channel before clearing..
            CloseChannel(m_lngChannel)
            Bass.BASS_StreamFree(m_lngChannel)
        Catch ex As Exception
        End Try
        ' If bass is stopped, zero the level meters
        Dim bassStopped As BASSActive = Bass.BASS_ChannelIsActive(m_lngChannel)
        ' Levels are zeroed only when BASS reports the handle as stopped.
        If bassStopped = BASSActive.BASS_ACTIVE_STOPPED Then
            _Level1 = 0
            _Level2 = 0
        End If

        _IsPaused = False
        ' Raised even when no stream was open.
        RaiseEvent PlaybackEnded()


    End Sub

    ''' <summary>
    ''' Stops the Stream, then clears all background processes
    ''' before disposing of Bass
    ''' </summary>
    ''' <remarks>
    ''' You have initialised first for this to happen
    ''' </remarks>
    Public Sub ReleaseBass()
        ' Does nothing when BASS_Init failed. Otherwise it stops and frees the stream, then stops
        ' and frees BASS output.
        If _Initialise = True Then
            Bass.BASS_ChannelStop(m_lngChannel)
            Bass.BASS_StreamFree(m_lngChannel)
            Bass.BASS_Stop()
            Bass.BASS_Free()
        End If
    End Sub


    Private Sub InitialiseStream()
        Try
            ' Opens device 1 at 44100 Hz. A False return leaves _Initialise False instead of
            ' throwing, so callers check IsBassInitialized.
            If Bass.BASS_Init(1, 44100, BASSInit.BASS_DEVICE_DEFAULT, 0, Nothing) = False Then
                _Initialise = False
                Exit Sub
            Else
                _Initialise = True
            End If
        Catch ex As Exception
            ' Any exception is rethrown as a plain Exception that carries only the original
            ' message, and it escapes from the constructor.
            Throw New Exception(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Creates ten DX8 parametric EQ effects on the channel, one per band, and sends each its
    ''' centre frequency, bandwidth and scaled gain.
    ''' </summary>
    Private Sub enableEQ(ByRef channel As Integer)
        ' Centre frequencies in Hz for bands 0 to 9, rising from 80 to 14000. Index 10 is unused.
        Dim EQDefaultValues(10) As Integer
        EQDefaultValues(0) = 80
        EQDefaultValues(1) = 170
        EQDefaultValues(2) = 310
        EQDefaultValues(3) = 600
        EQDefaultValues(4) = 1000
        EQDefaultValues(5) = 3000
        EQDefaultValues(6) = 6000
        EQDefaultValues(7) = 10000
        EQDefaultValues(8) = 12000
        EQDefaultValues(9) = 14000

        ' Bandwidth given to every band, in semitones as the DX8 parametric EQ defines it.
        Dim Band As Integer = 18
        Dim freq, [declare], volBal As Integer

        BassLib.BASS_ChannelGetAttributes(channel, freq, [declare], volBal)

        Dim eqCentre As Double = Math.Min(freq / 3, 16000)

        Dim eq As BassLib.BASS_FXPARAMEQ

        eq.fBandwidth = Band
        ' Existing effects are removed first, so enabling twice does not stack a second set of
        ' filters on the channel.
        RemoveEqualizer(channel)
        For index As Integer = 0 To 9

            ' Each band gets its own effect handle, and all of them use priority 1.
            m_intEQHandles(index) = BassLib.BASS_ChannelSetFX(channel, BassLib.FXType.BASS_FX_DX8_PARAMEQ, 1)
            eq.fCenter = EQDefaultValues(index)
            ' Gain is the band value times preamp/10. For example, band value 6 with preamp 5
            ' gives 6 * 0.5 = 3, and a preamp of 0 makes every band 0.
            eq.fGain = (m_intEQValues(index) * (_MixNormaliser / 10))
            eq.fBandwidth = Band

            ' Stored so that later gain changes can reuse this centre and bandwidth.
            Me.m_EQParamsArr(index) = eq
            BassLib.BASS_FXSetParameters(m_intEQHandles(index), Me.m_EQParamsArr(index))
        Next
    End Sub

    ''' <summary>
    ''' Removes every band effect whose handle is nonzero. The handles themselves stay in
    ''' m_intEQHandles.
    ''' </summary>
    Public Sub RemoveEqualizer(ByRef channel As Integer)

        For index As Integer = 0 To 9
            If m_intEQHandles(index) <> 0 Then
                BassLib.BASS_ChannelRemoveFX(channel, m_intEQHandles(index))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes each band's gain with the same formula as enableEQ and resends the stored
    ''' parameters for all ten handles. It relies on enableEQ having filled m_intEQHandles and
    ''' m_EQParamsArr, and does nothing while no stream exists.
    ''' </summary>
    Private Sub AppplyNewEQ()
        If m_lngChannel <> 0 Then

            'Set the gain of the filter to the desired value
            m_EQParamsArr(0).fGain = (m_intEQValues(0) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(0), m_EQParamsArr(0))
            m_EQParamsArr(1).fGain = (m_intEQValues(1) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(1), m_EQParamsArr(1))
            m_EQParamsArr(2).fGain = (m_intEQValues(2) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(2), m_EQParamsArr(2))
            m_EQParamsArr(3).fGain = (m_intEQValues(3) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(3), m_EQParamsArr(3))
            m_EQParamsArr(4).fGain = (m_intEQValues(4) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(4), m_EQParamsArr(4))
            m_EQParamsArr(5).fGain = (m_intEQValues(5) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(5), m_EQParamsArr(5))
            m_EQParamsArr(6).fGain = (m_intEQValues(6) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(6), m_EQParamsArr(6))
            m_EQParamsArr(7).fGain = (m_intEQValues(7) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(7), m_EQParamsArr(7))
            m_EQParamsArr(8).fGain = (m_intEQValues(8) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(8), m_EQParamsArr(8))
            m_EQParamsArr(9).fGain = (m_intEQValues(9) * (_MixNormaliser / 10))
            BassLib.BASS_FXSetParameters(m_intEQHandles(9), m_EQParamsArr(9))
        End If
    End Sub
    ''' <summary>
    ''' Sets our songs Volume Level
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChannelVolume()
        ' Skipped when there is no stream. Play calls it again once a stream starts.
        If m_lngChannel <> 0 Then
            'Set our volume to cInt_Volume
            Bass.BASS_ChannelSetAttributes(m_lngChannel, -1, cInt_Volume, -101)
        End If
    End Sub

    ''' <summary>
    ''' Stops and frees the given channel and resets the playback state
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseChannel(ByVal channel As Integer)
        ' Stops and frees the handle, turns off the timer so ticks stop polling, and clears the
        ' paused and playing flags.
        Bass.BASS_ChannelStop(channel)
        Bass.BASS_StreamFree(channel)
        m_tmrPlayBack.Enabled = False
        _IsPaused = False
        _isStream = False
    End Sub

    ''' <summary>
    ''' Returns a description for a Bass error code
    ''' </summary>
    Public Function GetErrorDescription(ByVal eMsg As Integer) As String
        ' Maps a BASS error code to a message. Codes not listed, such as 10 or 15, fall through
        ' and return an empty string.
        Dim result As String = String.Empty

        Select Case eMsg
            Case -1 : Return StringDecryptor.DecryptString(493756298)
            Case 1 : Return StringDecryptor.DecryptString(493756349)
            Case 2 : Return "Bass Start Error"
            Case 3 : Return "Bass Set Format Error"
            Case 4 : Return "Bass sample buffer was lost"
            Case 5 : Return "Bass unable to strream given Filename"
            Case 6 : Return "Bass unable to find free sound channel"
            Case 7 : Return "Unsupported sample format"
            Case 8 : Return "Invalid file position"
            Case 9 : Return "BASS_INIT has not been called"
            Case 14 : Return "Already initialized"
            Case 16 : Return StringDecryptor.DecryptString(493755422)
            Case 18 : Return "No appropriate IO device could be selected"
            Case 19 : Return "The sample rate is not supported by the device"
            Case 20 : Return "The BASS_DEVICE_3D flag is specified, but 3D support is not available"
            Case 21 : Return "Device is not initialized yet"
            Case 22 : Return "This call is not available in sound mode"
            Case 23 : Return "Requires BASS_DEVICE_LATENCY"
            Case 24 : Return "The DX7 voice allocation & management flags are not supported"
            Case 25 : Return "Speaker assignment is not availble"
            Case 27 : Return "EAX is not supported"
            Case 29 : Return "DirectSound8 (or WDM/KS) is not available"
            Case 31 : Return "Not a WAV/AIFF file"
            Case 32 : Return "No RIFF WAVE chunk found"
            Case 33 : Return "Unsupported WAVE format"
            Case 34 : Return "Not a MOD file"
            Case 35 : Return "Not a MO3 file"
            Case 37 : Return "No _Channel using this device"
            Case 38 : Return "Channel does not support the request"
            Case 39 : Return "No decode Method available"
            Case 40 : Return "Not a plug-in"
            Case 41 : Return "FX FUNCTION only supports Reverb and Echo Filter"
            Case 42 : Return "Invalid FX Handle"
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Runs on each timer tick. It reads the position, handles end of stream and looping, updates
    ''' the meters and countdown, then raises PlaybackEnded. Any exception is swallowed, so a
    ''' failing BASS call is ignored for that tick.
    ''' </summary>
    Private Sub Audio_Level() Handles m_tmrPlayBack.Tick
        Try
            If m_lngChannel = 0 Then
                Exit Sub
            Else
                Dim timepos As Long = BassLib.BASS_ChannelGetPosition(m_lngChannel)
                ' Position bytes are converted to seconds and rounded the same way as the length
                ' in Play.
                _timePos = CInt(BassLib.BASS_ChannelBytes2Seconds(m_lngChannel, timepos))

                Dim t1 As BASSActive = Bass.BASS_ChannelIsActive(m_lngChannel)

                ' When the stream has ended, looping is on and it is not paused, play restarts
                ' from the start and the position resets to 0 at once.
                If t1 = BASSActive.BASS_ACTIVE_STOPPED AndAlso _Loop AndAlso Not _IsPaused Then
                    Bass.BASS_ChannelPlay(m_lngChannel, True)
                    _timePos = 0
                ElseIf t1 = BASSActive.BASS_ACTIVE_STOPPED Then
                    _Level1 = 0
                    _Level2 = 0
                    ' Without looping, a finished stream shows zero levels and uses the full
                    ' length as its position, so the countdown becomes 0.
                    _timePos = _FileLength
                Else
                    Dim dwLevel As Integer = Bass.BASS_ChannelGetLevel(m_lngChannel)
                    ' Meter values are the low and high words of the channel level, each divided
                    ' by 4 and rounded. For example, a word of 32768 gives 8192.
                    _Level1 = CInt(Utils.LowWord(dwLevel) / 4)
                    _Level2 = CInt(Utils.HighWord(dwLevel) / 4)
                End If

                ' For example, a 240-second file at 75 seconds shows 165 seconds remaining.
                _countDown = _FileLength - _timePos

                ' Raised on every tick, not only when the stream ends.
                RaiseEvent PlaybackEnded()

            End If
        Catch ex As Exception
        End Try

    End Sub

#End Region


End Class
