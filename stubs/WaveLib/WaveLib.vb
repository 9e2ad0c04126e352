' Stand-in for WaveLib (the wave format/stream classes of the Yeti LAME wrapper), which no registry
' serves: WaveFormat describes PCM audio, WaveStream reads the PCM data of a RIFF WAV file.
Namespace Global.WaveLib

    Public Class WaveFormat
        Public wFormatTag As Short = 1
        Public nChannels As Short
        Public nSamplesPerSec As Integer
        Public nAvgBytesPerSec As Integer
        Public nBlockAlign As Short
        Public wBitsPerSample As Short
        Public cbSize As Short = 0

        Public Sub New(ByVal rate As Integer, ByVal bits As Integer, ByVal channels As Integer)
            nChannels = CShort(channels)
            nSamplesPerSec = rate
            wBitsPerSample = CShort(bits)
            nBlockAlign = CShort(channels * (bits \ 8))
            nAvgBytesPerSec = rate * nBlockAlign
        End Sub
    End Class

    ''' <summary>
    ''' Reads only the "data" chunk of a RIFF WAV file; Length and Position are in data bytes.
    ''' </summary>
    Public Class WaveStream
        Inherits IO.Stream

        Private m_Stream As IO.Stream
        Private m_Format As WaveFormat
        Private m_DataPos As Long
        Private m_Length As Long

        Public Sub New(ByVal fileName As String)
            Me.New(New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read))
        End Sub

        Public Sub New(ByVal s As IO.Stream)
            m_Stream = s
            Dim br As New IO.BinaryReader(s)
            If ReadTag(br) <> "RIFF" Then Throw New IO.InvalidDataException("Not a RIFF file")
            br.ReadInt32()
            If ReadTag(br) <> "WAVE" Then Throw New IO.InvalidDataException("Not a WAVE file")
            Do While s.Position + 8 <= s.Length
                Dim tag As String = ReadTag(br)
                Dim size As Integer = br.ReadInt32()
                If tag = "fmt " Then
                    Dim fmtTag As Short = br.ReadInt16()
                    Dim channels As Short = br.ReadInt16()
                    Dim rate As Integer = br.ReadInt32()
                    br.ReadInt32()
                    br.ReadInt16()
                    Dim bits As Short = br.ReadInt16()
                    m_Format = New WaveFormat(rate, bits, channels)
                    m_Format.wFormatTag = fmtTag
                    s.Position += size - 16 + (size And 1)
                ElseIf tag = "data" Then
                    m_DataPos = s.Position
                    m_Length = Math.Min(CLng(size), s.Length - m_DataPos)
                    Exit Do
                Else
                    s.Position += size + (size And 1)
                End If
            Loop
            If m_Format Is Nothing Then Throw New IO.InvalidDataException("No fmt chunk")
            s.Position = m_DataPos
        End Sub

        Private Shared Function ReadTag(ByVal br As IO.BinaryReader) As String
            Return System.Text.Encoding.ASCII.GetString(br.ReadBytes(4))
        End Function

        Public ReadOnly Property Format() As WaveFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Overrides ReadOnly Property CanRead() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property CanSeek() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property CanWrite() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property Length() As Long
            Get
                Return m_Length
            End Get
        End Property

        Public Overrides Property Position() As Long
            Get
                Return m_Stream.Position - m_DataPos
            End Get
            Set(ByVal value As Long)
                m_Stream.Position = m_DataPos + Math.Max(0, Math.Min(value, m_Length))
            End Set
        End Property

        Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            Dim left As Long = m_Length - Position
            If count > left Then count = CInt(left)
            If count <= 0 Then Return 0
            Return m_Stream.Read(buffer, offset, count)
        End Function

        Public Overrides Function Seek(ByVal offset As Long, ByVal origin As IO.SeekOrigin) As Long
            Select Case origin
                Case IO.SeekOrigin.Begin : Position = offset
                Case IO.SeekOrigin.Current : Position = Position + offset
                Case IO.SeekOrigin.End : Position = m_Length + offset
            End Select
            Return Position
        End Function

        Public Overrides Sub Flush()
        End Sub

        Public Overrides Sub SetLength(ByVal value As Long)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso m_Stream IsNot Nothing Then
                m_Stream.Close()
                m_Stream = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
