' Collects file names paired with error messages in memory and later writes them out as a text
' log. Both add methods build the same record, append it to one shared list and set the stored
' count from the list's size. Reset empties the list and zeroes the count. WriteToLog renders the
' records in insertion order but does not clear the list, so a later write repeats earlier records
' unless Reset runs between them.
Imports System.Text

Namespace FileOpExceptionLogger
Public Class clsFileOpException
    Public Structure FileFailureRecord
        Public FileName As String
        Public ErrorMessage As String
    End Structure

    Private m_objExceptionList As New List(Of FileFailureRecord)
    Private m_intExceptionCount As Integer = 0

    Public ReadOnly Property ExceptionList() As List(Of FileFailureRecord)
        Get
            Return m_objExceptionList
        End Get
    End Property

    Public ReadOnly Property ExceptionCount() As Integer
        Get
            Return m_intExceptionCount
        End Get
    End Property

    Public Sub AddFileLoadException(ByVal p_strFileName As String, _
                                ByVal p_strExceptionMessage As String)
        Try
            Dim FileException As New FileFailureRecord

            FileException.FileName = p_strFileName
            FileException.ErrorMessage = p_strExceptionMessage

            Me.m_objExceptionList.Add(FileException)
            ' The count is copied from the list rather than incremented, so it stays equal to the
            ' number of stored records.
            Me.m_intExceptionCount = Me.m_objExceptionList.Count

            FileException = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub AddFileOpException(ByVal p_strFileName As String, _
                                  ByVal p_strExceptionMessage As String)
        Try
            Dim FileException As New FileFailureRecord

            FileException.FileName = p_strFileName
            FileException.ErrorMessage = p_strExceptionMessage

            Me.m_objExceptionList.Add(FileException)
            Me.m_intExceptionCount = Me.m_objExceptionList.Count

            FileException = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Reset()
        If Me.m_objExceptionList IsNot Nothing Then
            Me.m_objExceptionList.Clear()
            Me.m_intExceptionCount = 0
        End If
    End Sub

    Public Sub WriteToLog(ByVal p_strLogFile As String)
        Dim sbLog As New StringBuilder

        ' Each record becomes three lines; for example, ("a.txt", "denied") yields "a.txt",
        ' "-denied" and a blank line.
        For Each Exception As FileFailureRecord In Me.m_objExceptionList
            sbLog.Append(Exception.FileName & vbCrLf)
            sbLog.Append("-" & Exception.ErrorMessage & vbCrLf)
            sbLog.Append(String.Empty & vbCrLf)
        Next

        ' Passing False overwrites any existing file, and with no records the file is written
        ' empty.
        My.Computer.FileSystem.WriteAllText(p_strLogFile, sbLog.ToString, False)
    End Sub
End Class
End Namespace
