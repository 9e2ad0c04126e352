' Starts the application and holds its shared objects and start-up flags. Startup.Main shows the
' loading window, builds the session and path objects, and sets the flags from keywords found in
' the settings file. It then deletes two leftover files, one of them being the file LaunchUpdater
' writes. Next it runs the trial check and, unless skipped or not yet due, the update check. A
' finished download sends control to LaunchUpdater, which writes and launches a file and ends the
' process; otherwise the main form runs until it is closed and the settings are saved.
Imports System.Windows.Forms


Module AppGlobals
    ''' <summary>
    ''' _session, _paths and _licenseChecker are all set by Startup.Main before the main form is
    ''' created, and every file step in Main builds its paths from _paths.
    ''' </summary>
    Public _session As ReleaseInfo
    Public _paths As AppPaths
    Public _appState As FileRecord
    Public _licenseChecker As TrialLicense
    ''' <summary>
    ''' MainForm is assigned just before Application.Run, so it is Nothing during the loading, trial
    ''' and update steps.
    ''' </summary>
    Public MainForm As frmMainForm
    Public WithEvents FormLoadingWindow As frmLoadingWindow
    ''' <summary>
    ''' These flags start False, and Startup.Main turns each one on when the settings file contains
    ''' its keyword; nothing shown here turns them off again.
    ''' </summary>
    Public SkipUpdateCheck As Boolean = False
    Public ForceRefresh As Boolean = False
    Public ShowTips As Boolean = False
    Public AutoSave As Boolean = False
    Public DebugMode As Boolean = False
    Public UseProxy As Boolean = False
    Public _sharedState As New FileLoadErrorLog
    Public FontSelected As System.Drawing.Font

    ''' <summary>
    ''' Returns the window stored by Startup.Main, or Nothing if Main has not created it yet.
    ''' </summary>
    Public Function GetLoadingWindow() As frmLoadingWindow
        Return FormLoadingWindow
    End Function

    Public NotInheritable Class Startup
        <System.STAThread()> _
        Shared Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            ' Exceptions a UI handler does not catch go to the exception dialog.
            AddHandler Application.ThreadException, AddressOf OnThreadException

            ' The loading window appears before any slow work, and DoEvents lets it paint because
            ' the message loop only starts at Application.Run.
            FormLoadingWindow = New frmLoadingWindow
            FormLoadingWindow.CurrentStatus = StringDecryptor.DecryptString(493822614)
            FormLoadingWindow.Show()
            System.Windows.Forms.Application.DoEvents()

            _session = New ReleaseInfo()

            ' Every later file step depends on _paths, so a failure here shows the error and ends
            ' the process with End.
            Try
                Dim mysAppPathsClass = New AppPaths()
                _paths = mysAppPathsClass
            Catch ex As Exception
                MsgBox(ex.Message)
                End
            End Try

            ' The settings file is optional: when it is missing or empty, all flags stay False.
            ' Each flag is a case-sensitive substring test on the whole text, so a keyword counts
            ' wherever it appears.
            If My.Computer.FileSystem.FileExists(_paths.SettingsFolder() & StringDecryptor.DecryptString(493822640)) Then
                Dim foStreamAppSettings As String = My.Computer.FileSystem.ReadAllText(_paths.SettingsFolder() & StringDecryptor.DecryptString(493822640))
                If foStreamAppSettings.Length > 0 Then
                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822629)) Then
                        SkipUpdateCheck = True
                    End If

                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822684)) Then
                        ShowTips = True
                    End If

                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822706)) Then
                        AutoSave = True
                    End If

                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822694)) Then
                        ForceRefresh = True
                    End If

                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822468)) Then
                        DebugMode = True
                    End If

                    If foStreamAppSettings.Contains(StringDecryptor.DecryptString(493822505)) Then
                        UseProxy = True
                    End If
                End If
            End If

            'CHECK DELETED FILES
            If My.Computer.FileSystem.FileExists(_paths.ApplicationFolder() & StringDecryptor.DecryptString(493816780)) Then
                ' This is the same file LaunchUpdater writes and launches, so it is removed on the
                ' next start; a failed delete is ignored so start-up goes on.
                Try
                    Kill(_paths.ApplicationFolder() & StringDecryptor.DecryptString(493816780))
                Catch ex As Exception
                End Try
            End If

            If My.Computer.FileSystem.FileExists(_paths.ApplicationFolder() & StringDecryptor.DecryptString(493748849) & _paths.ExecutableName()) Then
                ' This leftover is named by a prefix string joined to the executable's own name,
                ' and a failed delete is ignored as well.
                Try
                    Kill(_paths.ApplicationFolder() & StringDecryptor.DecryptString(493748849) & _paths.ExecutableName())
                Catch ex As Exception
                End Try
            End If

            ' The trial check decides the trial mode. A check that cannot reach the licence server
            ' leaves the load limitation in force, and a failure is caught so start-up goes on.
            _licenseChecker = New TrialLicense()
            Try
                _licenseChecker.ValidateLoadState()
            Catch ex As Exception
            End Try

            'Check for updates
            If SkipUpdateCheck = False Then
                ' Both sides are compared as dates only, so the check runs on the reminder day
                ' itself and on any later day, whatever the time.
                Dim CurrentDate As Date = Date.Now.Date
                If CurrentDate >= SettingsHolder.Settings.OptionsUpdateProductNextReminderDate.Date Then
                    'WebUpdate
                    FormLoadingWindow.CurrentStatus = StringDecryptor.DecryptString(493822535)
                    Dim foVersionInfo As New UpdateChecker(False)
                    Try
                        foVersionInfo.CheckForUpdates()

                        ' When the download is complete, LaunchUpdater does not return, because it
                        ' ends the process on success and on failure.
                        If foVersionInfo.IsDownloadComplete() Then
                            LaunchUpdater(foVersionInfo)
                        End If
                    Catch ex As Exception
                        ' A failing update check is swallowed here; DoEvents lets the loading
                        ' window repaint, and start-up continues to the main form.
                        System.Windows.Forms.Application.DoEvents()
                    Finally
                        foVersionInfo = Nothing
                    End Try

                End If
            End If

            MainForm = New frmMainForm

            ' Application.Run blocks here until the main form closes.
            Application.Run(MainForm)
            ' With this custom Main, My.Application's shutdown auto-save does not run, so the
            ' settings are saved here when the main window has closed.
            SettingsHolder.Settings.Save()
        End Sub


        Private Shared Sub LaunchUpdater(ByVal ir_varVersionInfoObject As UpdateChecker)
            Try
                ' FreeFile supplies an unused file number, and OpenMode.Output creates the file or
                ' overwrites one left from before.
                Dim foFile As Integer = FreeFile()
                FileOpen(foFile, _paths.ApplicationFolder() & StringDecryptor.DecryptString(493816780), OpenMode.Output)

                ' The two contents differ only in their final string, chosen by whether
                ' IsLicenseActivated finds its marker.
                If IsLicenseActivated() = True Then
                    Dim ir_strContent As String = StringDecryptor.DecryptString(493764586) & _paths.ApplicationFolder() & StringDecryptor.DecryptString(493816802) & _paths.ExecutableName() & StringDecryptor.DecryptString(493816809)
                    Print(foFile, ir_strContent)
                Else
                    Dim ir_strContent As String = StringDecryptor.DecryptString(493764586) & _paths.ApplicationFolder() & StringDecryptor.DecryptString(493816802) & _paths.ExecutableName() & StringDecryptor.DecryptString(493816581)
                    Print(foFile, ir_strContent)
                End If
                ' The file is closed before it is started so that its whole content is on disk.
                FileClose(foFile)

                Dim psi As New System.Diagnostics.ProcessStartInfo()
                Dim myUpgradeFileName As String = String.Empty

                myUpgradeFileName = _paths.ApplicationFolder() & StringDecryptor.DecryptString(493816780)

                psi.FileName = myUpgradeFileName
                ' With UseShellExecute the file is opened through the shell, so it need not be an
                ' executable itself, and its window is hidden.
                psi.UseShellExecute = True
                psi.WindowStyle = ProcessWindowStyle.Hidden

                ' End stops this process right after the launch, so Main never reaches the main
                ' form in this run.
                Dim p As Process = Process.Start(psi)
                End
            Catch ex As Exception
                ' Any failure while writing or starting the file shows a message with a prefix
                ' string and also ends the process.
                MsgBox(StringDecryptor.DecryptString(493816635) & ex.Message.ToString)
                End
            End Try
        End Sub

        ''' <summary>
        ''' Shows the exception dialog for an exception a UI handler did not catch; its Exit
        ''' button ends the program.
        ''' </summary>
        Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
            ' The exception is recorded in ExceptionTracker before the dialog opens; any result
            ' other than Abort returns and leaves the application running.
            ExceptionTracker.Add(e.Exception)
            Dim dlg As New dlgExceptionHandler
            dlg.txtExceptionDetails.Text = e.Exception.ToString()
            If dlg.ShowDialog() = DialogResult.Abort Then
                Application.Exit()
            End If
        End Sub

        Private Shared Function IsLicenseActivated() As Boolean
            Dim app_cfg As String = My.Computer.FileSystem.ReadAllText(_paths.GetDataFolder() & StringDecryptor.DecryptString(493816682), System.Text.Encoding.ASCII)
            If app_cfg.Contains(StringDecryptor.DecryptString(493815961) & _session.GetCopyright()) OrElse _
                app_cfg.Contains(StringDecryptor.DecryptString(493816011) & _session.GetCopyright()) Then
                Return True
            Else
                Return False
            End If
        End Function

    End Class
End Module
