Imports System.Runtime.InteropServices

Module DriveTypeHelper

    Private Declare Unicode Function lstrlenW Lib "kernel32" (ByVal lpString As Integer) As Integer

    Private Declare Unicode Function lstrcpyW Lib "kernel32" (ByVal lpbOutput As String, ByVal lpString As Integer) As Integer
    Private Declare Auto Function GetDriveType Lib "kernel32.dll" (ByVal nDrive As String) As DriveType

    'Constants returned by GetDriveType
    Private Enum DriveType As Integer
        DRV_UNKNOWN = 0
        DRV_NO_ROOT_DIR = 1
        DRV_REMOVABLE = 2
        DRV_FIXED = 3
        DRV_REMOTE = 4
        DRV_CDROM = 5
        DRV_RAMDISK = 6
    End Enum

    ''' <summary>
    ''' The field order must match the native volume broadcast layout for PtrToStructure.
    ''' </summary>
    Private Structure DevBroadcastVolume
        Public Size As Int32
        Public DeviceType As Int32
        Public Reserved As Int32
        Public UnitMask As Int32
        Public Flags As Int16
    End Structure

    Private Structure DevBroadcastHeader
        Public Size As Int32
        Public DeviceType As Int32
        Public Reserved As Int32
    End Structure

    ''' <summary>
    ''' Returns an empty string for non-volume messages or an empty unit mask.
    ''' </summary>
    Public Function GetDriveTypeText(ByVal m As Message, ByVal messageValue As Integer) As String
        Dim hdr As New DevBroadcastHeader
        Dim strDriveName As String = String.Empty

        ' The header is read first because only its DeviceType shows whether the volume fields
        ' follow. Type 2 is a volume.
        hdr = CType(Marshal.PtrToStructure(m.LParam, GetType(DevBroadcastHeader)), DevBroadcastHeader)
        If hdr.DeviceType = 2 Then
            Dim iChar As Integer = 65
            Dim vol1 As DevBroadcastVolume = CType(Marshal.PtrToStructure(m.LParam, GetType(DevBroadcastVolume)), DevBroadcastVolume)
            ' BitArray enumerates bit 0 of the low byte first, so bit 0 pairs with 'A'. For
            ' example, a mask of &H10 sets bit 4, giving 'E'.
            Dim ba As BitArray = New BitArray(BitConverter.GetBytes(vol1.UnitMask))
            For Each bit As Boolean In ba
                If bit Then
                    strDriveName = Chr(iChar) & StringDecryptor.DecryptString(493764554) & GetDriveType(Chr(iChar) & StringDecryptor.DecryptString(493845311)).ToString()
                    ' When several bits are set, only the lowest drive letter is reported.
                    Exit For
                End If
                iChar = iChar + 1
            Next
        End If
        Return strDriveName
    End Function


End Module
