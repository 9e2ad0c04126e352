' Collects file name and exception message pairs in memory and writes them out as a plain-text
' log. addFileException appends an entry and resyncs the cached count, clearFileExceptionList
' empties both, and createExceptionLogFile writes the entries in the order they were added.
Imports System.Text

Public NotInheritable Class TagReadErrorList
	'Tag Exception Handling
	''' <summary>
	''' Enthält die File exceptions
	''' </summary>
	Public Structure FileLoadExceptions
		Dim strFileName As String
		Dim strExceptionMessage As String
	End Structure

	Private objList_FileExceptions As List(Of FileLoadExceptions)
	''' <summary>
	''' Tracks only changes made through addFileException and clearFileExceptionList, not edits made
	''' to the list returned by getFileExceptionList.
	''' </summary>
	Private iCount As Integer

	Public Sub New()
		Me.objList_FileExceptions = New List(Of FileLoadExceptions)()
		Me.iCount = 0
	End Sub

	Public Function getFileExceptionList() As List(Of FileLoadExceptions)
		Return Me.objList_FileExceptions
	End Function

	Public Function countFileExceptions() As Integer

		Return Me.iCount
	End Function
	Public Sub addFileException(ByVal strFileName As String, ByVal strExceptionMessage As String)
		Try
			Dim flx As New FileLoadExceptions()

			flx.strFileName = strFileName
			flx.strExceptionMessage = strExceptionMessage

			Me.objList_FileExceptions.Add(flx)
			Me.iCount = Me.objList_FileExceptions.Count
		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	Public Sub clearFileExceptionList()
		If Me.objList_FileExceptions IsNot Nothing Then
			Me.objList_FileExceptions.Clear()
			Me.iCount = 0
		End If

	End Sub
	Public Sub createExceptionLogFile(ByVal strFileName As String)
		Dim lb As FileLoadExceptions
		Dim sb As StringBuilder = New StringBuilder()

		' Each entry becomes three lines: the file name, "Reason " plus the message, and a blank
		' line.
		For Each lb In Me.objList_FileExceptions

			sb.Append(lb.strFileName & Environment.NewLine)
			sb.Append("Reason" & " " & lb.strExceptionMessage & Environment.NewLine)
			sb.Append(String.Empty & Environment.NewLine)
		Next

		' Append is False, so an existing file is overwritten, and an empty list writes an empty
		' file.
		My.Computer.FileSystem.WriteAllText(strFileName, sb.ToString(), False)

	End Sub

End Class
