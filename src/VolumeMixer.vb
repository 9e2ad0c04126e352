' Sets the master speaker volume or mute state on the first mixer device through the winmm mixer
' API. Each public call opens the mixer, finds the speaker destination line, asks for one control
' of the wanted type on it, writes one value to that control, and closes the mixer again, so no
' handle is kept between calls. GetControl and SetVol share only the open handle they are passed,
' and the private structures mirror the native layouts the calls fill or read.
Imports System.Runtime.InteropServices
Friend NotInheritable Class VolumeMixer

    Private Declare Function mixerOpen Lib "winmm.dll" ( _
          ByRef phmx As Integer, _
          <MarshalAs(UnmanagedType.U4)> ByVal uMxId As Integer, _
          ByVal dwCallback As Integer, _
          ByVal dwInstance As Integer, _
          ByVal fdwOpen As Integer) As Integer
    Private Declare Function mixerGetLineInfo Lib "winmm.dll" _
        Alias "mixerGetLineInfoA" (<MarshalAs(UnmanagedType.I4)> ByVal hmxObj As Integer, _
        ByRef pmxl As MixerLine, _
        ByVal fdwInfo As Integer) As Integer
    Private Declare Function mixerGetLineControls Lib "winmm.dll" _
        Alias "mixerGetLineControlsA" (<MarshalAs(UnmanagedType.I4)> ByVal hmxObj As Integer, _
        ByRef pmxlc As MixerControlsQuery, _
        ByVal fdwControls As Integer) As Integer
    Private Declare Function mixerSetControlDetails Lib "winmm.dll" ( _
        <MarshalAs(UnmanagedType.I4)> ByVal hmxObj As Integer, _
        ByRef pmxcd As MixerControlDetails, _
        ByVal fdwDetails As Integer) As Integer
    Private Declare Function mixerClose Lib "winmm.dll" ( _
        ByVal hmx As Integer) As Integer

    Public Sub SetVolume(ByVal VolumePercentage As Integer)
        Dim ctl As MixerControl
        ctl = New MixerControl
        Dim outMixer As Integer
        'Try to open the mixer
        Dim i As Integer = mixerOpen(outMixer, 0, 0, 0, 0)
        If i <> MMSYSERR_NOERROR Then
            Exit Sub
        End If
        'Get volume control
        If Not GetControl(outMixer, MIXERLINE_COMPONENTTYPE_DST_SPEAKERS, MIXERCONTROL_CONTROLTYPE_VOLUME, ctl) Then
            Call mixerClose(outMixer)
            Exit Sub
        End If
        Dim vol As Integer
        ' The division is floating-point, so the product is rounded on assignment to Integer; with
        ' Maximum 65535 and 50 percent, 32767.5 rounds to even, giving 32768.
        vol = ctl.Maximum * (VolumePercentage / 100)
        ' The Boolean result of SetVol is not checked here, so a failed write still leads straight
        ' to closing the mixer.
        Call SetVol(outMixer, ctl, vol)
        Call mixerClose(outMixer)
    End Sub
    Public Sub SetMute(ByVal turnOn As Boolean)
        Dim ctl As MixerControl
        ctl = New MixerControl
        Dim outMixer As Integer
        Dim i As Integer = mixerOpen(outMixer, 0, 0, 0, 0)
        If i <> MMSYSERR_NOERROR Then
            Exit Sub
        End If
        If Not GetControl(outMixer, MIXERLINE_COMPONENTTYPE_DST_SPEAKERS, MIXERCONTROL_CONTROLTYPE_MUTE, ctl) Then
            Call mixerClose(outMixer)
            Exit Sub
        End If
        Dim vol As Integer
        ' The mute control takes a Boolean-style value, 1 to mute and 0 to unmute, written through
        ' the same single-value path as the volume.
        If turnOn Then
            vol = 1
        Else
            vol = 0
        End If
        Call SetVol(outMixer, ctl, vol)
        Call mixerClose(outMixer)
    End Sub
    ''' <summary>
    ''' Fills ctl with the first control of type Control on the line whose component type is
    ''' Component. A failed line lookup returns False, and a failed control query frees the buffer
    ''' and reaches the end, where the Boolean default False is returned.
    ''' </summary>
    Private Function GetControl(ByVal mixer As Integer, ByVal Component As Integer, _
            ByVal Control As Integer, ByRef ctl As MixerControl) As Boolean

        Dim lineInf As New MixerLine
        Dim ctlInf As New MixerControlsQuery

        Dim i As Integer

        ' The native call reads Size to know the structure length, so it must be set before the
        ' call; the marshaled size includes the fixed ANSI string buffers.
        lineInf.Size = Marshal.SizeOf(lineInf)
        lineInf.ComponentType = Component
        i = mixerGetLineInfo(mixer, lineInf, MIXER_GETLINEINFOF_COMPONENTTYPE)
        If i = MMSYSERR_NOERROR Then
            ctlInf.Size = Marshal.SizeOf(ctlInf)
            ctlInf.LineId = lineInf.LineId
            ' In one-by-type mode this field is read as a control type rather than an id, which is
            ' why a type constant is stored here.
            ctlInf.ControlId = Control
            ctlInf.ControlCount = 1
            ctlInf.ControlSize = Marshal.SizeOf(ctl)
            ' The native call writes the control description into this unmanaged buffer rather
            ' than into ctl, so the buffer must stay alive until PtrToStructure copies it back.
            Dim controlPtr As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(ctl))
            ctlInf.ControlsPointer = controlPtr

            ctl.Size = Marshal.SizeOf(ctl)
            i = mixerGetLineControls(mixer, ctlInf, MIXER_GETLINECONTROLSF_ONEBYTYPE)
            If i = MMSYSERR_NOERROR Then
                ' The buffer is copied into a managed structure before being freed, so ctl remains
                ' valid after FreeHGlobal.
                ctl = CType(Marshal.PtrToStructure(ctlInf.ControlsPointer, GetType(MixerControl)), MixerControl)
                Marshal.FreeHGlobal(controlPtr)
                Return True
            Else
                Marshal.FreeHGlobal(controlPtr)
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes VolumeN as the single value of the control through an unmanaged one-Integer buffer,
    ''' returning True only when the native call reports no error.
    ''' </summary>
    Private Function SetVol(ByVal mixer As Integer, ByVal ctl As MixerControl, ByVal VolumeN As Integer) As Boolean
        Dim cDetail As New MixerControlDetails
        Dim i As Integer

        ' An item count of 0 together with a channel count of 1 sends one value that applies to
        ' all channels uniformly.
        cDetail.ItemCount = 0
        cDetail.ControlId = ctl.ControlId
        cDetail.Size = Marshal.SizeOf(cDetail)
        Dim LongValue As New VolumeValue
        cDetail.DetailsSize = Marshal.SizeOf(LongValue)
        Dim detailsPtr As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(LongValue))
        cDetail.DetailsPointer = detailsPtr
        cDetail.ChannelCount = 1
        LongValue.Value = VolumeN
        ' fDeleteOld is False because the buffer is freshly allocated and holds no earlier
        ' structure to release.
        Marshal.StructureToPtr(LongValue, detailsPtr, False)
        ' A flag value of 0 asks the mixer to set the control value from the details buffer.
        i = mixerSetControlDetails(mixer, cDetail, 0)
        ' The buffer is freed whether or not the call succeeded, so no path leaks it.
        Marshal.FreeHGlobal(detailsPtr)
        If i = MMSYSERR_NOERROR Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Structure VolumeValue
        Public Value As Integer
    End Structure

    ''' <summary>
    ''' Field order and sizes must match the native control description exactly, since
    ''' PtrToStructure reads it byte for byte; Minimum and Maximum bound the values SetVolume scales
    ''' into.
    ''' </summary>
    Private Structure MixerControl
        Public Size As Integer
        Public ControlId As Integer
        Public ControlType As Integer
        Public ControlFlags As Integer
        Public MultipleItems As Integer

        ''' <summary>
        ''' ByValTStr with the ANSI entry points stores the name inline as a fixed 16-character
        ''' buffer instead of as a pointer.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
            SizeConst:=16)> _
        Public ShortName As String

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
            SizeConst:=64)> _
        Public Name As String


        Public Minimum As Integer
        Public Maximum As Integer

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValArray, _
            SizeConst:=11, _
            ArraySubType:=System.Runtime.InteropServices.UnmanagedType.AsAny)> _
        Public Reserved() As Integer
    End Structure

    ''' <summary>
    ''' Only Size, ComponentType and the returned LineId are used, but every field must be present
    ''' so the size matches what the native call expects.
    ''' </summary>
    Private Structure MixerLine
        Public Size As Integer
        Public DestinationIndex As Integer
        Public SourceIndex As Integer
        Public LineId As Integer
        Public LineFlags As Integer
        Public UserValue As Integer
        Public ComponentType As Integer
        Public ChannelCount As Integer
        Public ConnectionCount As Integer
        Public ControlCount As Integer

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
            SizeConst:=16)> _
        Public ShortName As String

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
            SizeConst:=64)> _
        Public Name As String

        Public TargetType As Integer
        Public TargetDeviceId As Integer
        Public TargetManufacturerId As Integer
        Public TargetProductId As Integer
        Public TargetDriverVersion As Integer

        <System.Runtime.InteropServices.MarshalAs( _
            System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
            SizeConst:=32)> _
        Public TargetProductName As String
    End Structure

    ''' <summary>
    ''' DetailsPointer is an IntPtr so the layout stays correct on either pointer width.
    ''' </summary>
    Private Structure MixerControlDetails
        Public Size As Integer
        Public ControlId As Integer
        Public ChannelCount As Integer
        Public ItemCount As Integer
        Public DetailsSize As Integer
        Public DetailsPointer As IntPtr
    End Structure

    ''' <summary>
    ''' ControlsPointer must point to ControlCount times ControlSize bytes of writable memory before
    ''' the query call.
    ''' </summary>
    Private Structure MixerControlsQuery
        Public Size As Integer
        Public LineId As Integer
        Public ControlId As Integer
        Public ControlCount As Integer
        Public ControlSize As Integer
        Public ControlsPointer As IntPtr
    End Structure

    ''' <summary>
    ''' Tells mixerGetLineInfo to find the line by the ComponentType field instead of by index or
    ''' id.
    ''' </summary>
    Const MIXER_GETLINEINFOF_COMPONENTTYPE As Integer = &H3

    Const MIXER_GETLINECONTROLSF_ONEBYTYPE As Integer = &H2
    Const MIXERCONTROL_CONTROLTYPE_VOLUME As Integer = &H50030001
    Const MIXERCONTROL_CONTROLTYPE_MUTE As Integer = &H20010002
    Const MMSYSERR_NOERROR As Integer = 0
    Const MIXERLINE_COMPONENTTYPE_DST_SPEAKERS As Integer = &H4
End Class
