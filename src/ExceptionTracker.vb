''' <summary>
''' Keeps the exceptions the program did not handle, for the exception dialog's report and
''' the main form's SaveExceptionToFiles.
''' </summary>
Public NotInheritable Class ExceptionTracker
    Private Shared ReadOnly _exceptions As New List(Of Exception)

    Public Shared Sub Add(ByVal ex As Exception)
        _exceptions.Add(ex)
    End Sub

    Public Shared Function GetLastException() As Exception
        If _exceptions.Count = 0 Then Return Nothing
        Return _exceptions(_exceptions.Count - 1)
    End Function

    Public Shared Function GetExceptions() As List(Of Exception)
        Return _exceptions
    End Function
End Class
