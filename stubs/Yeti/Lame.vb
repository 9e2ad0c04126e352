' Stand-in for Yeti.Lame (the LAME encoder binding of the Yeti wrapper), which no registry serves:
' BE_CONFIG holds the encoder settings, LameNative calls Debian's libmp3lame (libmp3lame.so.0).
Imports System.Runtime.InteropServices

Namespace Global.Yeti.Lame

    <Serializable()> _
    Public Class BE_CONFIG
        Public dwSampleRate As Integer
        Public nChannels As Integer
        Public dwBitrate As UInteger

        Public Sub New(ByVal format As WaveLib.WaveFormat, ByVal bitrate As UInteger)
            dwSampleRate = format.nSamplesPerSec
            nChannels = format.nChannels
            dwBitrate = bitrate
        End Sub

        Public Sub New(ByVal format As WaveLib.WaveFormat)
            Me.New(format, 128UI)
        End Sub
    End Class

    Friend NotInheritable Class LameNative
        Private Const LameLib As String = "libmp3lame.so.0"

        <DllImport(LameLib)> Public Shared Function lame_init() As IntPtr
        End Function
        <DllImport(LameLib)> Public Shared Function lame_set_in_samplerate(ByVal gfp As IntPtr, ByVal rate As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_set_num_channels(ByVal gfp As IntPtr, ByVal channels As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_set_brate(ByVal gfp As IntPtr, ByVal brate As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_init_params(ByVal gfp As IntPtr) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_encode_buffer_interleaved(ByVal gfp As IntPtr, ByVal pcm As Short(), ByVal numSamples As Integer, ByVal mp3buf As Byte(), ByVal mp3bufSize As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_encode_buffer(ByVal gfp As IntPtr, ByVal left As Short(), ByVal right As Short(), ByVal numSamples As Integer, ByVal mp3buf As Byte(), ByVal mp3bufSize As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_encode_flush(ByVal gfp As IntPtr, ByVal mp3buf As Byte(), ByVal size As Integer) As Integer
        End Function
        <DllImport(LameLib)> Public Shared Function lame_close(ByVal gfp As IntPtr) As Integer
        End Function
    End Class

End Namespace
