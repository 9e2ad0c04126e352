''' <summary>
''' Collects file names paired with error messages in memory and writes them out as a plain-text
''' report. AddEntry appends to the shared list and keeps the stored count equal to its size, Clear
''' empties both, and WriteToFile renders entries in insertion order.
''' </summary>
Public NotInheritable Class ExceptionLog

    Private m_lstFileLoadExceptions As List(Of FileLoadExceptions) = New List(Of FileLoadExceptions)()
    Private m_intNumberOfExceptions As Integer = 0

    Public Structure FileLoadExceptions
        Dim strFileName As String
        Dim strExceptionMessage As String
    End Structure

    Public Function GetEntries() As List(Of FileLoadExceptions)
        ' Returns the live list itself, so items added or removed through it change the log
        ' without updating the stored count.
        Return m_lstFileLoadExceptions
    End Function


    Public Function GetEntryCount() As Integer
        Return m_intNumberOfExceptions
    End Function


    Public Sub AddEntry(ByVal fileName As String, ByVal exceptionMessage As String)
        Try
            Dim oException As FileLoadExceptions = New FileLoadExceptions()
            oException.strFileName = fileName
            oException.strExceptionMessage = exceptionMessage
            m_lstFileLoadExceptions.Add(oException)
            ' The count is recomputed from the list rather than incremented, so it matches the
            ' list after each add.
            m_intNumberOfExceptions = m_lstFileLoadExceptions.Count
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Clear()
        If m_lstFileLoadExceptions Is Nothing = False Then
            m_lstFileLoadExceptions.Clear()
            m_intNumberOfExceptions = 0
        End If
    End Sub

    Public Sub WriteToFile(ByVal filePath As String)
        Dim oEnum As List(Of FileLoadExceptions).Enumerator = New List(Of FileLoadExceptions).Enumerator()
        Dim oC As FileLoadExceptions = New FileLoadExceptions()
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder()

        Try
            oEnum = m_lstFileLoadExceptions.GetEnumerator()

            While oEnum.MoveNext()
                oC = oEnum.Current
                sb.Append(oC.strFileName & vbNewLine)
                sb.Append(vbTab & oC.strExceptionMessage & vbNewLine)
                ' Each entry becomes three lines: file name, tab-indented message, then an empty
                ' line.
                sb.Append(String.Empty & vbNewLine) ' One blanck line after each set of log
            End While
        Finally
            oEnum.Dispose()
        End Try

        ' False overwrites any existing file, and an empty log still writes an empty file.
        My.Computer.FileSystem.WriteAllText(filePath, sb.ToString(), False)
    End Sub

End Class
