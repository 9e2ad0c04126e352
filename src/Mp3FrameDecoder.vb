Imports NAudio.Wave

''' <summary>
''' Frame decoder for NAudio's Mp3FileReader that hands each MP3 frame to the managed NLayer
''' decoder instead of Windows ACM, and gives 16-bit PCM at the frame's rate and channels.
''' </summary>
Friend NotInheritable Class Mp3FrameDecoder
    Implements IMp3FrameDecompressor

    Private ReadOnly m_decoder As New NLayer.MpegFrameDecoder
    Private ReadOnly m_format As WaveFormat
    Private ReadOnly m_frame As New FrameReader
    Private m_samples(2303) As Single

    Public Sub New(ByVal sourceFormat As WaveFormat)
        m_format = New WaveFormat(sourceFormat.SampleRate, 16, sourceFormat.Channels)
    End Sub

    ''' <summary>For Mp3FileReader's FrameDecompressorBuilder.</summary>
    Public Shared Function Create(ByVal sourceFormat As WaveFormat) As IMp3FrameDecompressor
        Return New Mp3FrameDecoder(sourceFormat)
    End Function

    Public ReadOnly Property OutputFormat As WaveFormat Implements IMp3FrameDecompressor.OutputFormat
        Get
            Return m_format
        End Get
    End Property

    Public Function DecompressFrame(ByVal frame As Mp3Frame, ByVal dest() As Byte, ByVal destOffset As Integer) As Integer Implements IMp3FrameDecompressor.DecompressFrame
        m_frame.SetFrame(frame)
        Dim count As Integer = m_decoder.DecodeFrame(m_frame, m_samples, 0)
        For i As Integer = 0 To count - 1
            Dim v As Integer = CInt(Math.Max(-1.0F, Math.Min(1.0F, m_samples(i))) * 32767.0F)
            dest(destOffset + i * 2) = CByte(v And &HFF)
            dest(destOffset + i * 2 + 1) = CByte((v >> 8) And &HFF)
        Next
        Return count * 2
    End Function

    Public Sub Reset() Implements IMp3FrameDecompressor.Reset
        m_decoder.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ''' <summary>Shows an NAudio frame to NLayer: header values and a bit reader over its data.</summary>
    Private NotInheritable Class FrameReader
        Implements NLayer.IMpegFrame

        Private m_frame As Mp3Frame
        Private m_offset As Integer
        Private m_bucket As ULong
        Private m_bits As Integer

        Public Sub SetFrame(ByVal frame As Mp3Frame)
            m_frame = frame
            Reset()
        End Sub

        Public ReadOnly Property SampleRate As Integer Implements NLayer.IMpegFrame.SampleRate
            Get
                Return m_frame.SampleRate
            End Get
        End Property

        Public ReadOnly Property SampleRateIndex As Integer Implements NLayer.IMpegFrame.SampleRateIndex
            Get
                Return (m_frame.RawData(2) >> 2) And 3
            End Get
        End Property

        Public ReadOnly Property FrameLength As Integer Implements NLayer.IMpegFrame.FrameLength
            Get
                Return m_frame.FrameLength
            End Get
        End Property

        Public ReadOnly Property BitRate As Integer Implements NLayer.IMpegFrame.BitRate
            Get
                Return m_frame.BitRate
            End Get
        End Property

        Public ReadOnly Property Version As NLayer.MpegVersion Implements NLayer.IMpegFrame.Version
            Get
                Select Case m_frame.MpegVersion
                    Case MpegVersion.Version1 : Return NLayer.MpegVersion.Version1
                    Case MpegVersion.Version2 : Return NLayer.MpegVersion.Version2
                    Case MpegVersion.Version25 : Return NLayer.MpegVersion.Version25
                End Select
                Return NLayer.MpegVersion.Unknown
            End Get
        End Property

        Public ReadOnly Property Layer As NLayer.MpegLayer Implements NLayer.IMpegFrame.Layer
            Get
                Select Case m_frame.MpegLayer
                    Case MpegLayer.Layer1 : Return NLayer.MpegLayer.LayerI
                    Case MpegLayer.Layer2 : Return NLayer.MpegLayer.LayerII
                    Case MpegLayer.Layer3 : Return NLayer.MpegLayer.LayerIII
                End Select
                Return NLayer.MpegLayer.Unknown
            End Get
        End Property

        Public ReadOnly Property ChannelMode As NLayer.MpegChannelMode Implements NLayer.IMpegFrame.ChannelMode
            Get
                ' Both libraries number the modes the same way (stereo, joint, dual, mono).
                Return CType(CInt(m_frame.ChannelMode), NLayer.MpegChannelMode)
            End Get
        End Property

        Public ReadOnly Property ChannelModeExtension As Integer Implements NLayer.IMpegFrame.ChannelModeExtension
            Get
                Return m_frame.ChannelExtension
            End Get
        End Property

        Public ReadOnly Property SampleCount As Integer Implements NLayer.IMpegFrame.SampleCount
            Get
                Return m_frame.SampleCount
            End Get
        End Property

        Public ReadOnly Property BitRateIndex As Integer Implements NLayer.IMpegFrame.BitRateIndex
            Get
                Return m_frame.BitRateIndex
            End Get
        End Property

        Public ReadOnly Property IsCopyrighted As Boolean Implements NLayer.IMpegFrame.IsCopyrighted
            Get
                Return m_frame.Copyright
            End Get
        End Property

        Public ReadOnly Property HasCrc As Boolean Implements NLayer.IMpegFrame.HasCrc
            Get
                Return m_frame.CrcPresent
            End Get
        End Property

        Public ReadOnly Property IsCorrupted As Boolean Implements NLayer.IMpegFrame.IsCorrupted
            Get
                Return False
            End Get
        End Property

        ''' <summary>Back to the first bit after the 4-byte header and the CRC, if any.</summary>
        Public Sub Reset() Implements NLayer.IMpegFrame.Reset
            m_offset = If(m_frame IsNot Nothing AndAlso m_frame.CrcPresent, 6, 4)
            m_bucket = 0
            m_bits = 0
        End Sub

        Public Function ReadBits(ByVal bitCount As Integer) As Integer Implements NLayer.IMpegFrame.ReadBits
            If bitCount < 1 OrElse bitCount > 32 Then Throw New ArgumentOutOfRangeException("bitCount")
            While m_bits < bitCount
                If m_offset >= m_frame.FrameLength OrElse m_offset >= m_frame.RawData.Length Then Throw New IO.EndOfStreamException()
                m_bucket = (m_bucket << 8) Or m_frame.RawData(m_offset)
                m_offset += 1
                m_bits += 8
            End While
            Dim value As ULong = (m_bucket >> (m_bits - bitCount)) And ((1UL << bitCount) - 1UL)
            m_bits -= bitCount
            ' A full 32-bit read keeps its bit pattern in the signed result.
            Return BitConverter.ToInt32(BitConverter.GetBytes(CUInt(value)), 0)
        End Function
    End Class

End Class
