' Stand-in for Yeti.MMedia.Mp3 (the MP3 writer of the Yeti LAME wrapper), which no registry serves:
' Mp3Writer encodes 16-bit PCM to MP3 through Debian's libmp3lame at the configured bit rate.
Imports Yeti.Lame

Namespace Global.Yeti.MMedia.Mp3

    <Serializable()> _
    Public Class Mp3WriterConfig
        Inherits AudioWriterConfig

        Private m_BeConfig As BE_CONFIG

        Public Sub New(ByVal format As WaveLib.WaveFormat, ByVal beconfig As BE_CONFIG)
            MyBase.New(format)
            m_BeConfig = beconfig
        End Sub

        Public Sub New(ByVal format As WaveLib.WaveFormat)
            Me.New(format, New BE_CONFIG(format))
        End Sub

        Public Sub New()
            Me.New(New WaveLib.WaveFormat(44100, 16, 2))
        End Sub

        Public Property Mp3Config() As BE_CONFIG
            Get
                Return m_BeConfig
            End Get
            Set(ByVal value As BE_CONFIG)
                m_BeConfig = value
            End Set
        End Property
    End Class

    Public Class Mp3Writer
        Inherits AudioWriter

        Private m_Lame As IntPtr = IntPtr.Zero
        Private m_Mp3Buffer As Byte()
        Private m_Pending As Byte() = New Byte(-1) {}

        Public Sub New(ByVal output As IO.Stream, ByVal config As Mp3WriterConfig)
            Me.New(output, config.Format, config.Mp3Config)
        End Sub

        Public Sub New(ByVal output As IO.Stream, ByVal format As WaveLib.WaveFormat)
            Me.New(output, format, New BE_CONFIG(format))
        End Sub

        Public Sub New(ByVal output As IO.Stream, ByVal format As WaveLib.WaveFormat, ByVal config As BE_CONFIG)
            MyBase.New(output, format)
            If format.wBitsPerSample <> 16 OrElse format.nChannels < 1 OrElse format.nChannels > 2 Then
                Throw New ArgumentException("Only 16-bit mono or stereo PCM can be encoded")
            End If
            m_Lame = LameNative.lame_init()
            If m_Lame = IntPtr.Zero Then Throw New InvalidOperationException("lame_init failed")
            LameNative.lame_set_in_samplerate(m_Lame, format.nSamplesPerSec)
            LameNative.lame_set_num_channels(m_Lame, format.nChannels)
            LameNative.lame_set_brate(m_Lame, CInt(config.dwBitrate))
            If LameNative.lame_init_params(m_Lame) < 0 Then
                LameNative.lame_close(m_Lame)
                m_Lame = IntPtr.Zero
                Throw New ArgumentException("LAME refused the settings (bit rate " & config.dwBitrate.ToString() & ")")
            End If
        End Sub

        Public Overrides ReadOnly Property OptimalBufferSize() As Integer
            Get
                Return 1152 * 4 * m_Format.nBlockAlign
            End Get
        End Property

        Public Overrides Sub Write(ByVal buffer As Byte(), ByVal index As Integer, ByVal count As Integer)
            ' Whole sample frames are encoded; a partial frame waits for the next call.
            Dim data(m_Pending.Length + count - 1) As Byte
            Array.Copy(m_Pending, data, m_Pending.Length)
            Array.Copy(buffer, index, data, m_Pending.Length, count)
            Dim usable As Integer = data.Length - (data.Length Mod m_Format.nBlockAlign)
            m_Pending = New Byte(data.Length - usable - 1) {}
            Array.Copy(data, usable, m_Pending, 0, m_Pending.Length)
            If usable = 0 Then Return

            Dim pcm(usable \ 2 - 1) As Short
            System.Buffer.BlockCopy(data, 0, pcm, 0, usable)
            Dim frames As Integer = usable \ m_Format.nBlockAlign
            Dim size As Integer = CInt(1.25 * frames) + 7200
            If m_Mp3Buffer Is Nothing OrElse m_Mp3Buffer.Length < size Then m_Mp3Buffer = New Byte(size - 1) {}
            Dim written As Integer
            If m_Format.nChannels = 2 Then
                written = LameNative.lame_encode_buffer_interleaved(m_Lame, pcm, frames, m_Mp3Buffer, m_Mp3Buffer.Length)
            Else
                written = LameNative.lame_encode_buffer(m_Lame, pcm, pcm, frames, m_Mp3Buffer, m_Mp3Buffer.Length)
            End If
            If written < 0 Then Throw New IO.IOException("LAME encode error " & written.ToString())
            m_Stream.Write(m_Mp3Buffer, 0, written)
        End Sub

        Protected Overrides Sub FinishOutput()
            If m_Lame = IntPtr.Zero Then Return
            Try
                Dim buf(7199) As Byte
                Dim written As Integer = LameNative.lame_encode_flush(m_Lame, buf, buf.Length)
                If written > 0 Then m_Stream.Write(buf, 0, written)
            Finally
                LameNative.lame_close(m_Lame)
                m_Lame = IntPtr.Zero
            End Try
        End Sub
    End Class

End Namespace
