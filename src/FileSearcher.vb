Imports System.IO

''' <summary>
''' Collects FileInfo matches under a root folder, optionally recursing into subfolders, and reports
''' progress to registered callbacks.
''' </summary>
Public NotInheritable Class FileSearcher
    Implements IDisposable

    Public Delegate Sub ProgressCallback(ByVal count As Integer)

    ''' <summary>
    ''' Private, so listeners can join only through AddProgressCallback and RemoveProgressCallback.
    ''' </summary>
    Private Event FileCount As ProgressCallback

    Private myFiles As Integer = 0
    Private myDirectory As DirectoryInfo
    Private myInclusions As Specialized.StringCollection
    Private myExclusions As Specialized.StringCollection
    Private myDirectories As New ArrayList
    Private myFileInfo As New ArrayList
    Private myStop As Boolean = False
    Private disposed As Boolean = False

    Public Sub New()
    End Sub

    Public Sub New(ByVal directory As DirectoryInfo)
        myDirectory = directory
    End Sub
    Public Sub AddProgressCallback(ByVal mydelegate As ProgressCallback)
        AddHandler FileCount, mydelegate
    End Sub
    Public Sub RemoveProgressCallback(ByVal myDelegate As ProgressCallback)
        RemoveHandler FileCount, myDelegate
    End Sub
    Public Function GetRootDirectory() As DirectoryInfo
        Return myDirectory
    End Function
    Public Sub SetRootDirectory(ByVal directoryImplem As DirectoryInfo)
        myDirectory = directoryImplem
    End Sub
    Public Function GetDirectoryFilters() As Specialized.StringCollection
        Return myExclusions

    End Function
    Public Sub SetDirectoryFilters(ByVal exclusions As Specialized.StringCollection)
        myExclusions = exclusions
    End Sub

    Public Function GetFileFilters() As Specialized.StringCollection
        Return myInclusions

    End Function

    Public Sub SetFileFilters(ByVal inclusions As Specialized.StringCollection)
        myInclusions = inclusions

    End Sub

    ''' <summary>
    ''' Returns the live list. A later search replaces it, so references taken earlier keep the old
    ''' results.
    ''' </summary>
    Public Function GetDirectories() As ArrayList
        Return myDirectories

    End Function
    Public Function GetFiles() As ArrayList
        Return myFileInfo

    End Function
    Public Sub StartSearch(ByVal myPath As String, ByVal includeString As String, ByVal excludeString As String, ByVal recurseBoolean As Boolean)
        Dim myFolder As DirectoryInfo = New DirectoryInfo(myPath)

        BeginSearch(myFolder, includeString, excludeString, recurseBoolean)
    End Sub
    ''' <summary>
    ''' A Nothing argument keeps the root set earlier, and the method throws if no root was ever
    ''' set. Each call replaces the result lists.
    ''' </summary>
    Public Sub BeginSearch(ByVal directoryImpl As DirectoryInfo, ByVal includeString As String, ByVal excludeString As String, ByVal recurseBoolean As Boolean)
        myFileInfo = New System.Collections.ArrayList
        myDirectories = New ArrayList


        If Not IsNothing(directoryImpl) Then myDirectory = directoryImpl
        If IsNothing(myDirectory) Then Throw New ArgumentException("No directory", "Directory not set prior to .walkDirectory call")
        If IsNothing(includeString) OrElse includeString.Length = 0 Then
            myInclusions = New Specialized.StringCollection
            myInclusions.Add("*")
        Else
            myInclusions = ConvertStringToCollection(includeString)

        End If


        If IsNothing(excludeString) OrElse excludeString.Length = 0 Then
            myExclusions = New Specialized.StringCollection
            myExclusions.Add("*")
        Else
            myExclusions = ConvertStringToCollection(excludeString)
        End If


        Try
            getFileInfoStructure(myDirectory, recurseBoolean)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub Cancel()
        myStop = True
    End Sub

    Private Sub getFileInfoStructure(ByVal startLocation As DirectoryInfo, ByVal includeRecurse As Boolean)
        ' Folders that deny access add no files and the search goes on. Other errors are rethrown
        ' carrying only their message.
        Try
            ' Each pattern is listed separately, so a file matching several patterns is added once
            ' per pattern.
            For Each tempElement As String In myInclusions
                GetFiles().AddRange(startLocation.GetFiles(tempElement))
            Next

        Catch exc1 As UnauthorizedAccessException

        Catch ex As Exception
            Throw New Exception("Error reading files directory: " & ex.Message)
        End Try
        If includeRecurse Then
            Try
                Dim tempStringArray As New ArrayList
                For Each tempElement As String In myExclusions
                    tempStringArray.AddRange(startLocation.GetDirectories(tempElement))
                    myDirectories.AddRange(tempStringArray)
                Next

                For Each nextDirectory As DirectoryInfo In tempStringArray
                    ' Cancel is checked before each subfolder, so it takes effect at the next
                    ' folder, not in the middle of a listing.
                    If myStop Then Exit For
                    getFileInfoStructure(nextDirectory, includeRecurse)
                    myFiles = myFiles + 1
                    ' Raised once per subfolder, after its whole subtree has been searched.
                    RaiseEvent FileCount(myFiles)

                Next
            Catch exc As UnauthorizedAccessException

            Catch ex As Exception
                Throw New Exception("Error reading subdirectory: " & ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Splits on ";" after trimming leading and trailing ";". For example, "*.mp3;*.flac" gives two
    ''' entries. Only ";" gives Nothing, and "a;;b" keeps an empty entry.
    ''' </summary>
    Private Shared Function ConvertStringToCollection(ByVal incomingString As String) As Specialized.StringCollection

        If IsNothing(incomingString) Then Return Nothing

        Dim directoryComparer As Char() = New Char(0) {";"c}
        Dim myString As String = incomingString.Trim(directoryComparer)
        If myString.Length = 0 Then Return Nothing

        Dim returnCollection As New Specialized.StringCollection
        returnCollection.AddRange(myString.Split(directoryComparer))
        Return returnCollection

    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Holds nothing to release; it only sets the flag.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If Not disposed Then
        End If
        disposed = True
    End Sub
End Class
