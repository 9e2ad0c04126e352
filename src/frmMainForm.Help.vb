Partial Public Class frmMainForm

    ''' <summary>
    ''' Help > Check for updates: a manual update check; a failed check shows its message.
    ''' </summary>
    Private Sub CheckForUpdatesOnStartup()
        Dim checker As New UpdateChecker(True)
        Try
            Me.Cursor = Cursors.WaitCursor
            checker.CheckForUpdates()
            Me.Cursor = Cursors.Arrow
            If checker.IsUpdateAvailable() Then
                checker.ShowUpdateForm()
            Else
                MsgBox("You have the latest version.", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Help > Register: the registration window, told the current trial mode.
    ''' </summary>
    Private Sub RegisterApplication()
        Dim frm As New RegistrationForm
        frm.TrialMode = AppGlobals._licenseChecker.GetTrialMode()
        frm.ShowDialog()
    End Sub

End Class
