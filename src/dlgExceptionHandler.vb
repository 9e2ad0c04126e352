''------------------------------------------------------------------------------------------------------------------------------
''--dlgExceptionHandler:  A form used to provide a user friendly dialog regarding an exception that the developer failed to 
''--catch.
''------------------------------------------------------------------------------------------------------------------------------
Public Class dlgExceptionHandler
    ''' <summary>
    ''' Shared, so the text outlives any one dialog and carries into later reports. It is only set
    ''' in btnReportToSupport_Click and goes into the clipboard text when sending fails.
    ''' </summary>
    Dim Shared myErrorBody As String = String.Empty

    ''' <summary>
    ''' Tooltips follow the user's setting, and the report button gets default focus. Unless
    ''' AppGlobals.ForceRefresh is set, a report of the last tracked exception is sent as soon as
    ''' the dialog loads.
    ''' </summary>
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip1.Active = SettingsHolder.Settings.OptionsShowToolTips

        'Set the form as the topmost window so it captures focus and then set it back.
        Me.TopMost = True
        ' Turning TopMost on and then off brings the window to the front once without pinning it
        ' above other windows.
        Me.TopMost = False

        Me.CenterToScreen()

        Me.ActiveControl = btnReportToSupport

        If AppGlobals.ForceRefresh Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim exClass As New SystemInfo
            ' The send result is ignored here, and any exception is swallowed by the Catch below.
            SendExceptionEmailReport(exClass, ExceptionTracker.GetLastException())

        Catch ex2 As Exception
            'Don't do anything when in this event, process the error in the caller routine.
            Exit Sub
        Finally
            ' Finally restores the cursor even when the Catch leaves with Exit Sub.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, so the caller can read Retry afterwards.
    ''' </summary>
    Private Sub btnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetry.Click
        'Note:  Use dlgExceptionHandler.DialogResult to read back the result of how the dialog closed.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub btnIgnoreException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIgnoreException.Click
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
    End Sub

    Private Sub btnSaveWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveWork.Click
        Dim countResult As Integer = 0
        ' SaveExceptionToFiles returns how many exceptions were written. Zero or less means
        ' nothing was saved.
        countResult = AppGlobals.MainForm.SaveExceptionToFiles()

        If countResult > 0 Then
            MsgBox(countResult.ToString & " exception(s) saved to program folder.", MsgBoxStyle.OkOnly)
        Else
            MsgBox("No exceptions to save.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub btnReportToSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportToSupport.Click

        'Display the exception error reporting form:
        Dim errorForm As New dlgExceptionReportError
        errorForm.ShowDialog()

        ' Only Aborted or Cancelled stop here. A choice other than these and Submitted still
        ' resends, with myErrorBody left as it was.
        If (errorForm.ErrorDialogResult = dlgExceptionReportError.ReportChoice.Aborted) Or (errorForm.ErrorDialogResult = dlgExceptionReportError.ReportChoice.Cancelled) Then Exit Sub

        If (errorForm.ErrorDialogResult = dlgExceptionReportError.ReportChoice.Submitted) Then
            ' For example, address X and comments Y give "X reports the following problem.Y". If
            ' the address is empty, the comments are appended to whatever body is already stored.
            If errorForm.ContactEmailAddress.Length > 0 Then myErrorBody = errorForm.ContactEmailAddress & " reports the following problem."
            If errorForm.ErrorComments.Length > 0 Then myErrorBody = myErrorBody & errorForm.ErrorComments
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            'Retry sending the email.
            Dim exClass As New SystemInfo
            ' The report is sent again with a new SystemInfo. On success the user gets a
            ' confirmation and the method returns.
            If SendExceptionEmailReport(exClass, ExceptionTracker.GetLastException()) = True Then
                Me.Cursor = Cursors.Arrow
                MsgBox("The error report was sent successfully.  Thank you!" & Chr(10) & "Our normal email address is " & AppGlobals._paths.ApplicationName() & ".", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                ' When sending fails, the comments and exception details are copied to the
                ' clipboard so the user can paste them into their own email.
                Clipboard.SetDataObject("User Comments: " & myErrorBody & vbCrLf & "The error report details follow:" & vbCrLf & txtExceptionDetails.Text)
                Dim logQuestion As String = "If you are able to describe any other details that might help, you might try attaching your application log and sending it again.  " _
                                                & "Would you like me to attach the contents of the application log file to a new email message for you?"
                Me.Cursor = Cursors.Arrow
                ' No clears the clipboard. Yes opens the log file with the program associated with
                ' it.
                If MsgBox(logQuestion, MsgBoxStyle.YesNo, AppGlobals._paths.ApplicationName() & " ") = MsgBoxResult.No Then
                    My.Computer.Clipboard.Clear()
                Else
                    Try
                        Process.Start(AppGlobals._paths.LogFileFullPath())
                    Catch exFile As Exception
                        MsgBox("Error opening application explorer.  Press Ctrl-F to find the log manually.", MsgBoxStyle.OkOnly)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any exception in the resend path is shown with its message, and then the method
            ' returns.
            MsgBox("Unknown error 8743, " & ex.Message & ".", MsgBoxStyle.OkOnly)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnExitApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitApp.Click
        Me.Close()
        ' The caller reads Abort from DialogResult to learn that the user chose to exit.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

End Class
