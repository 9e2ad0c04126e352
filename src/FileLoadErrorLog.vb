''' <summary>
''' Keeps a list of file names paired with load error messages, with a count kept in step, and
''' writes them to a text file. RecordFailure adds entries, GetExceptions and GetCount read them,
''' and Clear resets both.
''' </summary>
Public NotInheritable Class FileLoadErrorLog

    Public Structure FileLoadExceptions
        Dim strFileName As String
        Dim strExceptionMessage As String
    End Structure
    ''' <summary>
    ''' GetExceptions hands out this same list, so edits made through it change the log without
    ''' updating the count.
    ''' </summary>
    Private FileLoadExceptionList As New List(Of FileLoadExceptions)
    Private FileLoadExceptionCount As Integer = 0

    Public Function GetExceptions() As List(Of FileLoadExceptions)
        Return FileLoadExceptionList
    End Function
    Public Function GetCount() As Integer
        Return FileLoadExceptionCount
    End Function

    Public Sub RecordFailure(strFileName As String, strExceptionMessage As String)

        Try
            Dim FLE As New FileLoadExceptions
            FLE.strFileName = strFileName
            FLE.strExceptionMessage = strExceptionMessage
            FileLoadExceptionList.Add(FLE)
            ' The count is copied from the list, not incremented.
            Me.FileLoadExceptionCount = FileLoadExceptionList.Count
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub Clear()
        If FileLoadExceptionList IsNot Nothing Then
            FileLoadExceptionList.Clear()
            FileLoadExceptionCount = 0
        End If
    End Sub

    Public Sub SaveReport(strPath As String)
        Dim sb As New Text.StringBuilder

        For Each obj In FileLoadExceptionList
            sb.Append(obj.strFileName & vbCrLf)
            sb.Append(vbTab & obj.strExceptionMessage & vbCrLf)
            sb.Append(String.Empty & vbCrLf)
        Next
        ' False overwrites any existing file; an empty log writes an empty file.
        My.Computer.FileSystem.WriteAllText(strPath, sb.ToString, False)
    End Sub

End Class
