Partial Public Class frmMainForm

    ''' <summary>
    ''' Writes each exception the program did not handle to its own text file in the application
    ''' folder and returns how many were written.
    ''' </summary>
    Public Function SaveExceptionToFiles() As Integer
        Dim count As Integer = 0
        For Each ex As Exception In ExceptionTracker.GetExceptions()
            count += 1
            My.Computer.FileSystem.WriteAllText(AppGlobals._paths.ApplicationFolder() & "exception" & count.ToString() & ".txt", ex.ToString(), False)
        Next
        Return count
    End Function

End Class
