' The program's start, its main window's close and the trial licence.
' Needs Debian's xdotool, sox and lame, and a display (the tests run under xvfb-run).
Imports System.Diagnostics

Public Class StartTests

    Private Shared Function Run(ByVal exe As String, ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardOutput = True})
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output.Trim()
    End Function

    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mp3te_start_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' The built program starts with its own HOME, shows its main window, and File > Exit (the
    ''' first menu's last item) with the close confirmation answered Yes ends it with exit code 0.
    ''' </summary>
    <Fact>
    Public Sub ProgramStartsShowsMainWindowAndExitsWithZero()
        Dim title As String = New AppPaths().GetProductName() & StringDecryptor.DecryptString(493761746) & New ReleaseInfo().GetVersionText()
        Dim psi As New ProcessStartInfo("mono", """" & GetType(frmMainForm).Assembly.Location & """") With {.UseShellExecute = False}
        psi.EnvironmentVariables("HOME") = NewFolder()
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim app As Process = Process.Start(psi)
        Try
            Dim window As String = String.Empty
            Dim deadline As Date = Date.Now.AddSeconds(60)
            While window.Length = 0 AndAlso Date.Now < deadline AndAlso Not app.HasExited
                Threading.Thread.Sleep(300)
                window = Run("xdotool", "search --name ""^" & title & "$""")
            End While
            Assert.NotEqual(String.Empty, window)

            window = window.Split(CChar(vbLf))(0)
            Threading.Thread.Sleep(500)
            ' Raised above any window another test left open, then File (at the menu's left end).
            Run("xdotool", "windowraise " & window)
            Run("xdotool", "mousemove --window " & window & " 29 13 click 1")
            Threading.Thread.Sleep(500)
            Run("xdotool", "key Up Return")
            Threading.Thread.Sleep(1000)
            Run("xdotool", "key Return")
            Assert.True(app.WaitForExit(20000), "the program did not end after File > Exit")
            Assert.Equal(0, app.ExitCode)
        Finally
            If Not app.HasExited Then app.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' As at start-up, the licence check against the refusing server leaves the trial in
    ''' FileLoadLimitation; loading more files than the cap into the tagging list stops at the cap.
    ''' </summary>
    <Fact>
    Public Sub TrialModeFromStartCapsFilesLoadedIntoTheTaggingList()
        AppGlobals._paths = New AppPaths()
        AppGlobals._appState = Nothing
        AppGlobals._licenseChecker = New TrialLicense()
        AppGlobals._licenseChecker.ValidateLoadState()
        Assert.Equal(TrialLicense.TrialModes.FileLoadLimitation, AppGlobals._licenseChecker.GetTrialMode())
        AppGlobals.MainForm = New frmMainForm()

        Dim dir As String = NewFolder()
        Dim first As String = Path.Combine(dir, "t00.mp3")
        Run("sox", "-n -r 22050 -c 1 """ & first & ".wav"" synth 0.2 sine 440")
        Run("lame", "--quiet """ & first & ".wav"" """ & first & """")
        Dim cap As Integer = AppGlobals._paths.FileLoadLimits(1)
        Dim files As New List(Of String) From {first}
        For i As Integer = 1 To cap + 4
            files.Add(Path.Combine(dir, "t" & i.ToString("00") & ".mp3"))
            File.Copy(first, files(i))
        Next

        Dim loader As New FileLoader(files.ToArray(), False)
        Assert.Equal(cap, loader.GetItems().Count)
        Assert.Equal(cap, AppGlobals.MainForm._fileTaggingListView.FileCount)
    End Sub

    ''' <summary>
    ''' Help > Register's form refuses an empty first name with its message and stays open.
    ''' </summary>
    <Fact>
    Public Sub RegisterFormRefusesAnEmptyRequiredField()
        Dim form As New frmAppRegister()
        form.Show()
        form.txtLastName.Text = "Doe"
        form.txtEmailAddress.Text = "doe@example.org"
        form.txtKeyNumber.Text = "1-2-3"

        ' The form reports through MsgBox; the timer reads and closes the message box.
        Dim message As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           message = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                           f.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        form.btnOk.PerformClick()
        timer.Stop()

        Assert.Equal("First name and last name are required fields.", message)
        Assert.False(form.IsDisposed)
        Assert.Equal(String.Empty, form.FirstName)
        form.Dispose()
    End Sub

End Class
