' Stand-in for Yeti.MMedia (the writer classes of the Yeti LAME wrapper), which no registry serves:
' AudioWriter/AudioWriterConfig are the common base, WaveWriter writes a real RIFF WAV file.
Namespace Global.Yeti.MMedia

    <Serializable()> _
    Public Class AudioWriterConfig
        Protected m_Format As WaveLib.WaveFormat

        Public Sub New(ByVal f As WaveLib.WaveFormat)
            m_Format = f
        End Sub

        Public Sub New()
            Me.New(New WaveLib.WaveFormat(44100, 16, 2))
        End Sub

        Public Property Format() As WaveLib.WaveFormat
            Get
                Return m_Format
            End Get
            Set(ByVal value As WaveLib.WaveFormat)
                m_Format = value
            End Set
        End Property
    End Class

    Public MustInherit Class AudioWriter
        Implements IDisposable

        Protected m_Stream As IO.Stream
        Protected m_Format As WaveLib.WaveFormat
        Private m_Closed As Boolean = False

        Protected Sub New(ByVal output As IO.Stream, ByVal format As WaveLib.WaveFormat)
            m_Stream = output
            m_Format = format
        End Sub

        Public ReadOnly Property Format() As WaveLib.WaveFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Overridable ReadOnly Property OptimalBufferSize() As Integer
            Get
                Return m_Format.nAvgBytesPerSec \ 10
            End Get
        End Property

        Public MustOverride Sub Write(ByVal buffer As Byte(), ByVal index As Integer, ByVal count As Integer)

        Public Sub Write(ByVal buffer As Byte())
            Write(buffer, 0, buffer.Length)
        End Sub

        ''' <summary>
        ''' Finishes the file and closes the output stream; later calls do nothing.
        ''' </summary>
        Public Sub Close()
            If m_Closed Then Return
            m_Closed = True
            Try
                FinishOutput()
            Finally
                m_Stream.Close()
            End Try
        End Sub

        Protected MustOverride Sub FinishOutput()

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' Writes PCM data as a RIFF WAV file; the chunk sizes are filled in on Close.
    ''' </summary>
    Public Class WaveWriter
        Inherits AudioWriter

        Private m_DataLength As Long = 0

        Public Sub New(ByVal output As IO.Stream, ByVal format As WaveLib.WaveFormat)
            MyBase.New(output, format)
            WriteHeader()
        End Sub

        Private Sub WriteHeader()
            Dim bw As New IO.BinaryWriter(m_Stream)
            bw.Write(System.Text.Encoding.ASCII.GetBytes("RIFF"))
            bw.Write(CInt(36 + m_DataLength))
            bw.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            bw.Write(16)
            bw.Write(m_Format.wFormatTag)
            bw.Write(m_Format.nChannels)
            bw.Write(m_Format.nSamplesPerSec)
            bw.Write(m_Format.nAvgBytesPerSec)
            bw.Write(m_Format.nBlockAlign)
            bw.Write(m_Format.wBitsPerSample)
            bw.Write(System.Text.Encoding.ASCII.GetBytes("data"))
            bw.Write(CInt(m_DataLength))
            bw.Flush()
        End Sub

        Public Overrides Sub Write(ByVal buffer As Byte(), ByVal index As Integer, ByVal count As Integer)
            m_Stream.Write(buffer, index, count)
            m_DataLength += count
        End Sub

        Protected Overrides Sub FinishOutput()
            If m_Stream.CanSeek Then
                m_Stream.Position = 0
                WriteHeader()
            End If
        End Sub
    End Class

End Namespace
