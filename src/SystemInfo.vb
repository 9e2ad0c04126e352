''' <summary>
''' Gathers application and machine details once, in the constructor, and hands them back through
''' plain getters. Each of the three groups of values is read in its own Try block. A failure in one
''' group leaves the others intact and puts a fallback value in the fields that failed.
''' </summary>
Public NotInheritable Class SystemInfo


    ' **************************************************************************************

    Private m_Success As Boolean = False

    Private m_AppName As String = String.Empty
    Private m_ComputerName As String = String.Empty
    Private m_OSName As String = String.Empty
    Private m_OSVersion As String = String.Empty
    Private m_OSPlatform As String = String.Empty
    Private m_CPUInfo As String = String.Empty

    ' **************************************************************************************

    Public Sub New()

        ' Used only by the second and third blocks.
        Dim sysAPI As SystemInfo2 = New SystemInfo2

        Try
            m_AppName = My.Application.Info.ProductName
            ' Trim removes leading and trailing spaces from the operating system name.
            m_OSName = Trim(My.Computer.Info.OSFullName)
            m_OSPlatform = My.Computer.Info.OSPlatform
            m_OSVersion = My.Computer.Info.OSVersion
            ' The flag ends True if any block succeeds. This block's catch sets it False, but a
            ' later success sets it True again, and later failures leave it unchanged.
            m_Success = True

        Catch ex As Exception
            m_Success = False
        End Try

        Try
            m_ComputerName = sysAPI.GetWmiValue(StringDecryptor.DecryptString(493762370))
            m_Success = True

        Catch ex As Exception
            ' On failure this field holds the text Error, whereas a failed read in the next block
            ' leaves an empty string.
            m_ComputerName = "Error"
        End Try

        Try
            m_CPUInfo = sysAPI.GetProcessorSerial()
            m_Success = True

        Catch ex As Exception
            m_CPUInfo = String.Empty
        End Try

    End Sub

    ' **************************************************************************************

    Public Function IsInfoLoaded() As Boolean

        Return m_Success

    End Function

    ' **************************************************************************************

    Public Function GetMachineName() As String

        ' Returns the application's product name read in the constructor.
        Return m_AppName

    End Function

    ' **************************************************************************************

    Public Function GetSecondaryInfo() As String

        ' Returns the value read through GetWmiValue, or Error if that read threw.
        Return m_ComputerName

    End Function

    ' **************************************************************************************

    Public Function GetOsFullName() As String

        Return m_OSName

    End Function

    ' **************************************************************************************

    Public Function GetOsVersion() As String

        Return m_OSVersion

    End Function

    ' **************************************************************************************

    Public Function GetOsPlatform() As String

        Return m_OSPlatform

    End Function

    ' **************************************************************************************

    Public Function GetTertiaryInfo() As String

        ' Empty when GetProcessorSerial threw.
        Return m_CPUInfo

    End Function

    ' **************************************************************************************

End Class
