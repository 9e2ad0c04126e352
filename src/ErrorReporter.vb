Friend Module ErrorReporter

    ''' <summary>
    ''' Builds a log entry describing an event and, optionally, the exception that caused it
    ''' </summary>
    ''' <param name="eventDescription">Description of the event that was thrown</param>
    ''' <param name="e">Exception object, if not available set to null</param>
    ''' <param name="severity">Severity of the event</param>
    ''' <param name="whereDescription">Description of the location in the code the event was thrown</param>
    ''' <param name="document">Content related to the event, if any</param>
    ''' <param name="location">log location (skip for defaults)</param>
    ''' <param name="email">TRUE if log should be sent to email, FALSE if not</param>
    ''' <remarks></remarks>
    Public Sub ReportError(ByVal eventDescription As String, _
                        ByVal e As Exception, _
                        ByVal severity As String, _
                        ByVal whereDescription As String, _
                        ByVal document As String, _
                        ByVal location As String, _
                        ByVal email As Boolean)

        ' Check if the data needs to be reset
        If location = Nothing Then
            location = "Default"
        End If

        ' Build a log entry to be used for both erros and response logging

        Dim entry As String = eventDescription & vbNewLine & vbNewLine

        If e IsNot Nothing Then
            entry = entry & "EXCEPTION >> " & e.Message & vbNewLine
        End If

        entry = entry & "SEVERITY >> " & severity & vbNewLine

        entry = entry & "EVENT LOCATION >> " & whereDescription & vbNewLine

        If e IsNot Nothing Then
            entry = entry & "EVENT SOURCE >> " & e.Source & vbNewLine
        End If

        If e IsNot Nothing Then
            entry = entry & "CLASS >> " & e.TargetSite.ReflectedType.Name & vbNewLine
        End If

        If e IsNot Nothing Then
            entry = entry & "FUNCTION >> " & e.TargetSite.Name & vbNewLine & vbNewLine
        End If

        If document <> Nothing Then
            entry = entry & "CONTENT >> " & vbNewLine & document & vbNewLine & vbNewLine
        End If

        If e IsNot Nothing Then
            entry = entry & "STACK TRACE >> " & vbNewLine & cleanStackTrace(e.StackTrace)
        End If

        ' Send to the specified locations

        If email AndAlso e IsNot Nothing Then

            Try
            Catch ex As Exception

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Mails the machine details and the exception to the error-report address; False when the
    ''' mail could not be sent.
    ''' </summary>
    Public Function SendExceptionEmailReport(ByVal info As SystemInfo, ByVal e As Exception) As Boolean
        Try
            Dim body As New System.Text.StringBuilder
            body.AppendLine("Application: " & info.GetMachineName())
            body.AppendLine("Computer: " & info.GetSecondaryInfo())
            body.AppendLine("OS: " & info.GetOsFullName() & " " & info.GetOsVersion() & " " & info.GetOsPlatform())
            body.AppendLine("Processor: " & info.GetTertiaryInfo())
            If e IsNot Nothing Then
                body.AppendLine(e.ToString())
            End If
            Using client As New System.Net.Mail.SmtpClient(My.Settings.ErrorReportSmtpServer)
                client.Send(My.Settings.ErrorReportMailAddress, My.Settings.ErrorReportMailAddress, "Error report", body.ToString())
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function cleanStackTrace(ByVal st As String) As String

        Dim result As String = st

        result = Replace(result, ControlChars.Lf, "")

        result = Replace(result, ControlChars.Tab, "")

        result = Replace(result, ControlChars.CrLf, "")

        Return result

    End Function

End Module
