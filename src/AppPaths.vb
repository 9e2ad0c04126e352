''' <summary>
''' Folders, file names, limits and server addresses the program uses. Every folder lives under
''' the user's application-data folder and is created when missing; every server address comes
''' from a setting.
''' </summary>
Public NotInheritable Class AppPaths

    ''' <summary>
    ''' Fixed file limits; index 1 is the number of files a trial loads into a list.
    ''' </summary>
    Public ReadOnly FileLoadLimits() As Integer = {0, 25}

    ''' <summary>
    ''' MySQL connection parts 1 to 5 (index 0 is unused), each a key=value pair.
    ''' </summary>
    Public ReadOnly MySqlSettings() As String

    Private ReadOnly _baseFolder As String

    Public Sub New()
        _baseFolder = EnsureFolder(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ProductName))
        MySqlSettings = New String() {String.Empty, _
                                      "server=" & My.Settings.LicenseServerHost, _
                                      "port=3306", _
                                      "database=mp3tagexpress", _
                                      "uid=mp3tagexpress", _
                                      "pwd="}
    End Sub

    Private Shared Function EnsureFolder(ByVal folder As String) As String
        If Not IO.Directory.Exists(folder) Then
            IO.Directory.CreateDirectory(folder)
        End If
        Return folder & IO.Path.DirectorySeparatorChar
    End Function

#Region "Folders and files"
    Public Function ApplicationFolder() As String
        Return _baseFolder
    End Function

    Public Function SettingsFolder() As String
        Return EnsureFolder(_baseFolder & "Settings")
    End Function

    Public Function GetDataFolder() As String
        Return EnsureFolder(_baseFolder & "Data")
    End Function

    Public Function GetPlaylistFolder() As String
        Return EnsureFolder(_baseFolder & "Playlists")
    End Function

    Public Function GetDownloadFolder() As String
        Return EnsureFolder(_baseFolder & "Downloads")
    End Function

    Public Function LogFileFullPath() As String
        Return _baseFolder & ApplicationName() & ".log"
    End Function

    Public Function GetDefaultMusicPath() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
    End Function

    Public Function GetEntryPointPath() As String
        Return Application.ExecutablePath
    End Function

    Public Function ExecutableName() As String
        Return IO.Path.GetFileName(Application.ExecutablePath)
    End Function

    Public Function GetInstallerFileName() As String
        Return ApplicationName() & "Setup.exe"
    End Function
#End Region

#Region "Names"
    Public Function ApplicationName() As String
        Return Application.ProductName
    End Function

    Public Function GetProductName() As String
        Return Application.ProductName
    End Function

    Public Function GetShortcutDisplay() As String
        Return "Ctrl"
    End Function
#End Region

#Region "Addresses"
    Public Function GetWebSiteURL() As String
        Return My.Settings.WebServerUrl.TrimEnd("/"c)
    End Function

    Public Function GetUpdateInfoURL() As String
        Return GetWebSiteURL() & "/remote_update/"
    End Function

    Public Function GetProjectUrl() As String
        Return GetWebSiteURL() & "/project"
    End Function

    Public Function GetSupportUrl() As String
        Return GetWebSiteURL() & "/support"
    End Function

    Public Function GetDonationUrl() As String
        Return GetWebSiteURL() & "/donate"
    End Function

    Public Function GetHomepageUrl() As String
        Return GetWebSiteURL() & "/"
    End Function

    Public Function BugReport() As String
        Return GetWebSiteURL() & "/bugreport"
    End Function
#End Region

End Class
