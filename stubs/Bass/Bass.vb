' Stand-in for the BASS audio library as the program calls it (Un4seen.Bass 2.3-era API with
' BASS_ChannelSetAttributes/GetAttributes, BASSStream, BASSActive, BASSInit, Utils; the
' Un4seen.BassLib21.Bass class with BASS_FXPARAMEQ and the DX8 parametric EQ; the BassFlac and
' BassAac add-ons). No registry serves BASS and this machine has no sound device, so nothing is
' heard: a channel is the opened file with its length read through TagLib#, a state (playing,
' paused, stopped) and a position that a clock (Stopwatch) advances while playing. Seeking,
' volume/pan attributes and EQ effect parameters are kept per channel. The level meter reports
' the channel's volume while it plays and 0 otherwise (no samples are decoded).
' Only the members the program calls are here.

Namespace Global.Un4seen.Bass

    Public Enum BASSStream As Integer
        BASS_DEFAULT = 0
    End Enum

    Public Enum BASSActive As Integer
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
        BASS_ACTIVE_STALLED = 2
        BASS_ACTIVE_PAUSED = 3
    End Enum

    Public Enum BASSInit As Integer
        BASS_DEVICE_DEFAULT = 0
    End Enum

    ''' <summary>One open stream: file, length, play state and clock.</summary>
    Friend NotInheritable Class BassChannel
        Public FileName As String
        Public LengthSeconds As Double
        Public BytesPerSecond As Integer
        Public SampleRate As Integer
        Public Volume As Integer = 100
        Public Pan As Integer = 0
        Public State As BASSActive = BASSActive.BASS_ACTIVE_STOPPED
        Public BaseSeconds As Double = 0
        Public Clock As New Stopwatch
        Public Effects As New Dictionary(Of Integer, Object)

        ''' <summary>Current position in seconds; a playing channel that reaches the end stops there.</summary>
        Public Function PositionSeconds() As Double
            Dim pos As Double = BaseSeconds
            If State = BASSActive.BASS_ACTIVE_PLAYING Then pos += Clock.Elapsed.TotalSeconds
            If pos >= LengthSeconds Then
                pos = LengthSeconds
                If State = BASSActive.BASS_ACTIVE_PLAYING Then
                    State = BASSActive.BASS_ACTIVE_STOPPED
                    BaseSeconds = LengthSeconds
                    Clock.Reset()
                End If
            End If
            Return pos
        End Function

        Public Sub Hold()
            BaseSeconds = PositionSeconds()
            Clock.Reset()
        End Sub
    End Class

    Public NotInheritable Class Bass
        Private Shared ReadOnly _channels As New Dictionary(Of Integer, BassChannel)
        Private Shared _nextHandle As Integer = 1
        Private Shared _started As Boolean = False

        Friend Shared Function GetChannel(ByVal handle As Integer) As BassChannel
            Dim ch As BassChannel = Nothing
            SyncLock _channels
                _channels.TryGetValue(handle, ch)
            End SyncLock
            Return ch
        End Function

        Friend Shared Function NewHandle() As Integer
            SyncLock _channels
                Dim h As Integer = _nextHandle
                _nextHandle += 1
                Return h
            End SyncLock
        End Function

        ''' <summary>Opens the output device stand-in; every player instance may open it.</summary>
        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As Integer, ByVal clsid As Object) As Boolean
            _started = True
            Return True
        End Function

        Public Shared Function BASS_Stop() As Boolean
            SyncLock _channels
                For Each ch As BassChannel In _channels.Values
                    If ch.State = BASSActive.BASS_ACTIVE_PLAYING Then
                        ch.Hold()
                        ch.State = BASSActive.BASS_ACTIVE_PAUSED
                    End If
                Next
            End SyncLock
            Return True
        End Function

        Public Shared Function BASS_Free() As Boolean
            SyncLock _channels
                _channels.Clear()
            End SyncLock
            _started = False
            Return True
        End Function

        ''' <summary>Opens a file stream: 0 when the file is missing or TagLib# cannot read its length.</summary>
        Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSStream) As Integer
            Try
                If Not IO.File.Exists(file) Then Return 0
                Dim ch As New BassChannel
                ch.FileName = file
                Using tf As Global.TagLib.File = Global.TagLib.File.Create(file)
                    ch.LengthSeconds = tf.Properties.Duration.TotalSeconds
                    ch.SampleRate = tf.Properties.AudioSampleRate
                    Dim channels As Integer = tf.Properties.AudioChannels
                    If ch.SampleRate <= 0 Then ch.SampleRate = 44100
                    If channels <= 0 Then channels = 2
                    ch.BytesPerSecond = ch.SampleRate * channels * 2
                End Using
                If ch.LengthSeconds <= 0 Then Return 0
                Dim h As Integer = NewHandle()
                SyncLock _channels
                    _channels(h) = ch
                End SyncLock
                Return h
            Catch ex As Exception
                Return 0
            End Try
        End Function

        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            SyncLock _channels
                Return _channels.Remove(handle)
            End SyncLock
        End Function

        ''' <summary>2.3-era attributes: freq -1, volume -1 (0..100) and pan -101 (-100..100) leave a value unchanged.</summary>
        Public Shared Function BASS_ChannelSetAttributes(ByVal handle As Integer, ByVal freq As Integer, ByVal volume As Integer, ByVal pan As Integer) As Boolean
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return False
            If freq > 0 Then ch.SampleRate = freq
            If volume <> -1 Then ch.Volume = Math.Max(0, Math.Min(100, volume))
            If pan <> -101 Then ch.Pan = Math.Max(-100, Math.Min(100, pan))
            Return True
        End Function

        ''' <summary>Length in bytes of the decoded stream (16-bit samples).</summary>
        Public Shared Function BASS_ChannelGetLength(ByVal handle As Integer) As Long
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return -1
            Return CLng(ch.LengthSeconds * ch.BytesPerSecond)
        End Function

        Public Shared Function BASS_ChannelBytes2Seconds(ByVal handle As Integer, ByVal pos As Long) As Single
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing OrElse ch.BytesPerSecond <= 0 OrElse pos < 0 Then Return -1
            Return CSng(pos / ch.BytesPerSecond)
        End Function

        ''' <summary>Moves to a position given in seconds.</summary>
        Public Shared Function BASS_ChannelSetPosition(ByVal handle As Integer, ByVal seconds As Single) As Boolean
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing OrElse seconds < 0 OrElse seconds > ch.LengthSeconds Then Return False
            ch.BaseSeconds = seconds
            If ch.State = BASSActive.BASS_ACTIVE_PLAYING Then ch.Clock.Restart() Else ch.Clock.Reset()
            Return True
        End Function

        Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return False
            If ch.State = BASSActive.BASS_ACTIVE_PLAYING Then ch.Hold()
            If restart Then ch.BaseSeconds = 0
            ' A channel that already reached its end starts again from there and stops at once.
            ch.State = BASSActive.BASS_ACTIVE_PLAYING
            ch.Clock.Restart()
            Return True
        End Function

        Public Shared Function BASS_ChannelPause(ByVal handle As Integer) As Boolean
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing OrElse ch.State <> BASSActive.BASS_ACTIVE_PLAYING Then Return False
            ch.Hold()
            ch.State = BASSActive.BASS_ACTIVE_PAUSED
            Return True
        End Function

        Public Shared Function BASS_ChannelStop(ByVal handle As Integer) As Boolean
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return False
            ch.Hold()
            ch.State = BASSActive.BASS_ACTIVE_STOPPED
            Return True
        End Function

        Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return BASSActive.BASS_ACTIVE_STOPPED
            ch.PositionSeconds()
            Return ch.State
        End Function

        ''' <summary>Left level in the low word, right in the high word, each 0..32768, scaled by volume and pan.</summary>
        Public Shared Function BASS_ChannelGetLevel(ByVal handle As Integer) As Integer
            Dim ch As BassChannel = GetChannel(handle)
            If ch Is Nothing Then Return -1
            ch.PositionSeconds()
            If ch.State <> BASSActive.BASS_ACTIVE_PLAYING Then Return 0
            Dim full As Double = 32768.0 * ch.Volume / 100.0
            Dim left As Integer = CInt(full * Math.Min(1.0, (100 - ch.Pan) / 100.0))
            Dim right As Integer = CInt(full * Math.Min(1.0, (100 + ch.Pan) / 100.0))
            Return (right << 16) Or (left And &HFFFF)
        End Function
    End Class

    Public NotInheritable Class Utils
        Public Shared Function HighWord(ByVal dWord As Integer) As Integer
            Return (dWord >> 16) And &HFFFF
        End Function

        Public Shared Function LowWord(ByVal dWord As Integer) As Integer
            Return dWord And &HFFFF
        End Function
    End Class

End Namespace

Namespace Global.Un4seen.Bass.AddOn.Flac
    ''' <summary>FLAC add-on: the stand-in opens FLAC like any other file.</summary>
    Public NotInheritable Class BassFlac
        Public Shared Function BASS_FLAC_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As Global.Un4seen.Bass.BASSStream) As Integer
            Return Global.Un4seen.Bass.Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Global.Un4seen.Bass.AddOn.Aac
    ''' <summary>AAC/MP4 add-on: the stand-in opens M4A like any other file.</summary>
    Public NotInheritable Class BassAac
        Public Shared Function BASS_MP4_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As Global.Un4seen.Bass.BASSStream) As Integer
            Return Global.Un4seen.Bass.Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Global.Un4seen.BassLib21
    ''' <summary>The 2.1-era BASS class: channel attributes, position and DX8 effects.</summary>
    Public NotInheritable Class Bass

        Public Enum FXType As Integer
            BASS_FX_DX8_PARAMEQ = 7
        End Enum

        Public Structure BASS_FXPARAMEQ
            Public fCenter As Single
            Public fBandwidth As Single
            Public fGain As Single
        End Structure

        Private Shared ReadOnly _fxOwner As New Dictionary(Of Integer, Integer)

        Public Shared Function BASS_ChannelGetAttributes(ByVal handle As Integer, ByRef freq As Integer, ByRef volume As Integer, ByRef pan As Integer) As Boolean
            Dim ch As Global.Un4seen.Bass.BassChannel = Global.Un4seen.Bass.Bass.GetChannel(handle)
            If ch Is Nothing Then Return False
            freq = ch.SampleRate
            volume = ch.Volume
            pan = ch.Pan
            Return True
        End Function

        ''' <summary>Adds an effect to the channel and returns its handle (0 when there is no such channel).</summary>
        Public Shared Function BASS_ChannelSetFX(ByVal handle As Integer, ByVal type As FXType, ByVal priority As Integer) As Integer
            Dim ch As Global.Un4seen.Bass.BassChannel = Global.Un4seen.Bass.Bass.GetChannel(handle)
            If ch Is Nothing Then Return 0
            Dim fx As Integer = Global.Un4seen.Bass.Bass.NewHandle()
            ch.Effects(fx) = New BASS_FXPARAMEQ()
            SyncLock _fxOwner
                _fxOwner(fx) = handle
            End SyncLock
            Return fx
        End Function

        Public Shared Function BASS_FXSetParameters(ByVal fxHandle As Integer, ByVal par As BASS_FXPARAMEQ) As Boolean
            Dim owner As Integer
            SyncLock _fxOwner
                If Not _fxOwner.TryGetValue(fxHandle, owner) Then Return False
            End SyncLock
            Dim ch As Global.Un4seen.Bass.BassChannel = Global.Un4seen.Bass.Bass.GetChannel(owner)
            If ch Is Nothing OrElse Not ch.Effects.ContainsKey(fxHandle) Then Return False
            ch.Effects(fxHandle) = par
            Return True
        End Function

        Public Shared Function BASS_ChannelRemoveFX(ByVal handle As Integer, ByVal fxHandle As Integer) As Boolean
            SyncLock _fxOwner
                _fxOwner.Remove(fxHandle)
            End SyncLock
            Dim ch As Global.Un4seen.Bass.BassChannel = Global.Un4seen.Bass.Bass.GetChannel(handle)
            If ch Is Nothing Then Return False
            Return ch.Effects.Remove(fxHandle)
        End Function

        ''' <summary>Position in bytes.</summary>
        Public Shared Function BASS_ChannelGetPosition(ByVal handle As Integer) As Long
            Dim ch As Global.Un4seen.Bass.BassChannel = Global.Un4seen.Bass.Bass.GetChannel(handle)
            If ch Is Nothing Then Return -1
            Return CLng(ch.PositionSeconds() * ch.BytesPerSecond)
        End Function

        Public Shared Function BASS_ChannelBytes2Seconds(ByVal handle As Integer, ByVal pos As Long) As Single
            Return Global.Un4seen.Bass.Bass.BASS_ChannelBytes2Seconds(handle, pos)
        End Function
    End Class
End Namespace
