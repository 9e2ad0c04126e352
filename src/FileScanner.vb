' Records audio and other files in a SQLite database. Paths come from a FileSearcher run over one
' folder or over a list of drives, and only paths the database does not already hold are added.
' Files whose extension is in one stored list have their tags read through TagEditor and are
' written as full track rows by AddTrack. Files whose extension is in a second list get a short
' row from AddOtherFile. Callers register delegates with the Add/Remove methods, then call
' ScanFiles or ScanDrives, which raise found-count, per-directory progress and completion
' callbacks. Cancel sets a flag that both scan loops poll after each file, and RecordedCount
' counts successful inserts.
Imports System.Collections
Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' Callbacks are kept as plain multicast delegate fields with explicit Add/Remove methods rather
''' than Events, and each raise site reads the field into a local first.
''' </summary>
Public NotInheritable Class FileScanner
    Implements IDisposable

    ''' <summary>
    ''' A field holds Nothing until a handler is added, and again once the last one is removed.
    ''' Raise sites therefore copy it to a local and test that local, so a Remove on another thread
    ''' between the test and the Invoke cannot null it.
    ''' </summary>
    Private m_FilesFound As FilesFoundHandler
    Private m_DirectoryChanged As DirectoryChangedHandler
    Private m_ScanCompleted As ScanCompletedHandler
    Private m_DriveFilesFound As DriveFilesFoundHandler
    Private m_DirectoryProgress As DirectoryProgressHandler
    Private m_DriveScanCompleted As DriveScanCompletedHandler

    ''' <summary>
    ''' One searcher is shared by ScanFiles, ScanDrives and Cancel. The scan methods read GetFiles
    ''' as soon as StartSearch returns, so they rely on its results being complete by then.
    ''' </summary>
    Private WithEvents m_FileSearch As FileSearcher = New FileSearcher()
    Private m_SearchPath As String = String.Empty
    Private m_SearchPattern As String = String.Empty
    Private m_Recursive As Boolean = False
    ''' <summary>
    ''' Only Cancel sets this flag and nothing in the class clears it. Once an instance is
    ''' cancelled, any later ScanFiles or ScanDrives on it reports cancellation as soon as its first
    ''' search returns.
    ''' </summary>
    Private m_Cancelled As Boolean = False
    Private m_Database As SqliteDatabase = Nothing
    Private m_IgnoreIncomplete As Boolean = False
    Private m_FailureCount As Integer = 0
    ''' <summary>
    ''' This counter is raised by one for each InsertRow that returns something other than -1, in
    ''' both AddTrack and AddOtherFile, whichever scan or constructor led there.
    ''' </summary>
    Private m_RecordedCount As Integer = 0
    ''' <summary>
    ''' Set True when a scan starts and False just before the completion callback runs, so a
    ''' completion handler already sees IsRunning return False.
    ''' </summary>
    Private m_Running As Boolean = False

    ''' <summary>
    ''' Sets up a path-based scan. The database given here is used for every existence check and
    ''' insert made by ScanFiles and ScanDrives. The pattern and recursive flag are also reused for
    ''' each drive in ScanDrives.
    ''' </summary>
    Public Sub New(ByVal database As SqliteDatabase, ByVal searchPath As String, ByVal searchPattern As String, ByVal recursive As Boolean, ByVal skipIncomplete As Boolean)
        m_Database = database
        m_SearchPath = searchPath
        m_SearchPattern = searchPattern
        m_Recursive = recursive
        m_IgnoreIncomplete = skipIncomplete
    End Sub

    ''' <summary>
    ''' Records the given paths straight away, inside the constructor, so no handler can be
    ''' registered in time and no callback is raised for them. The search path and pattern stay
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal files As String(), ByVal skipIncomplete As Boolean)
        m_IgnoreIncomplete = skipIncomplete
        Call AddFiles(files)
    End Sub

    ''' <summary>
    ''' Synchronized takes a lock on the instance, so concurrent Add/Remove calls cannot lose one
    ''' another's handler. Combine with a Nothing field returns the new handler itself.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddFilesFoundHandler(ByVal handler As FilesFoundHandler)
        m_FilesFound = CType([Delegate].Combine(m_FilesFound, handler), FilesFoundHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveFilesFoundHandler(ByVal handler As FilesFoundHandler)
        ' Remove returns the list unchanged when the handler is not in it, and Nothing when it was
        ' the only one.
        m_FilesFound = CType([Delegate].Remove(m_FilesFound, handler), FilesFoundHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddDirectoryChangedHandler(ByVal handler As DirectoryChangedHandler)
        m_DirectoryChanged = CType([Delegate].Combine(m_DirectoryChanged, handler), DirectoryChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveDirectoryChangedHandler(ByVal handler As DirectoryChangedHandler)
        m_DirectoryChanged = CType([Delegate].Remove(m_DirectoryChanged, handler), DirectoryChangedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddScanCompletedHandler(ByVal handler As ScanCompletedHandler)
        m_ScanCompleted = CType([Delegate].Combine(m_ScanCompleted, handler), ScanCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveScanCompletedHandler(ByVal handler As ScanCompletedHandler)
        m_ScanCompleted = CType([Delegate].Remove(m_ScanCompleted, handler), ScanCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddDriveFilesFoundHandler(ByVal handler As DriveFilesFoundHandler)
        m_DriveFilesFound = CType([Delegate].Combine(m_DriveFilesFound, handler), DriveFilesFoundHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveDriveFilesFoundHandler(ByVal handler As DriveFilesFoundHandler)
        m_DriveFilesFound = CType([Delegate].Remove(m_DriveFilesFound, handler), DriveFilesFoundHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddDirectoryProgressHandler(ByVal handler As DirectoryProgressHandler)
        m_DirectoryProgress = CType([Delegate].Combine(m_DirectoryProgress, handler), DirectoryProgressHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveDirectoryProgressHandler(ByVal handler As DirectoryProgressHandler)
        m_DirectoryProgress = CType([Delegate].Remove(m_DirectoryProgress, handler), DirectoryProgressHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddDriveScanCompletedHandler(ByVal handler As DriveScanCompletedHandler)
        m_DriveScanCompleted = CType([Delegate].Combine(m_DriveScanCompleted, handler), DriveScanCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveDriveScanCompletedHandler(ByVal handler As DriveScanCompletedHandler)
        m_DriveScanCompleted = CType([Delegate].Remove(m_DriveScanCompleted, handler), DriveScanCompletedHandler)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Disposes the shared searcher and drops the reference. After this, ScanFiles, ScanDrives and
    ''' Cancel all dereference m_FileSearch and must not be called.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)

        Me.m_FileSearch.Dispose()

        Me.m_FileSearch = Nothing

    End Sub

    Public Function IgnoreIncomplete() As Boolean
        Return m_IgnoreIncomplete
    End Function
    Public Function FailureCount() As Integer
        Return m_FailureCount
    End Function
    Public Function RecordedCount() As Integer
        Return m_RecordedCount
    End Function
    Public Function IsRunning() As Boolean
        Return m_Running
    End Function
    Public Function IsCancelled() As Boolean
        Return m_Cancelled
    End Function
    ''' <summary>
    ''' Runs one search and sends every result through the same filters in order: stored path
    ''' prefixes, an existence query, then the extension lists. FilesFound fires before the loop,
    ''' DirectoryChanged as directories change, and ScanCompleted exactly once at the end, whether
    ''' the run finished or was cancelled.
    ''' </summary>
    Public Sub ScanFiles()
        m_Running = True
        Dim fileCount As Integer = 0
        Me.m_FileSearch.StartSearch(m_SearchPath, m_SearchPattern, Nothing, m_Recursive)
        ' A cancel that arrived during the search skips FilesFound and the file loop, but
        ' ScanCompleted still fires, with True.
        If m_Cancelled = True Then
            m_Running = False
            Dim cancelledHandler As ScanCompletedHandler = m_ScanCompleted
            If cancelledHandler IsNot Nothing Then
                cancelledHandler.Invoke(m_Cancelled)
            End If
        Else
            Dim foundHandler As FilesFoundHandler = m_FilesFound
            If foundHandler IsNot Nothing Then
                ' This is the raw search count, so it includes files the loop will later skip as
                ' excluded or already recorded. It fires even when the count is 0.
                foundHandler.Invoke(Me.m_FileSearch.GetFiles.Count)
            End If


            If Me.m_FileSearch.GetFiles.Count > 0 Then

                ' Each file's directory is compared only with the previous file's.
                ' DirectoryChanged therefore fires at the start of each run of consecutive
                ' same-directory files. If the search returned a\1, a\2, b\1, a\3, it would fire
                ' three times, twice for a.
                Dim lastDirectory As String = String.Empty

                For Each fileItem As Object In Me.m_FileSearch.GetFiles

                    ' Any exception for one file, including a failed FileInfo cast or a database
                    ' error, is swallowed here so the loop moves on to the next file.
                    Try
                        Dim fullName As String = CType(fileItem, FileInfo).FullName

                        Dim skip As Boolean = False
                        ' Mid(fullName, 2, n) drops the first character, the drive letter in a
                        ' full path, and takes up to n characters. The lowercased result is
                        ' compared with three stored strings of different lengths, so the
                        ' exclusion applies on every drive and ignores case.
                        If LCase(Mid(fullName, 2, 10)) = StringDecryptor.DecryptString(493759110) Then
                            skip = True
                        ElseIf LCase(Mid(fullName, 2, 16)) = StringDecryptor.DecryptString(493759157) Then
                            skip = True
                        ElseIf LCase(Mid(fullName, 2, 22)) = StringDecryptor.DecryptString(493759150) Then
                            skip = True
                        End If
                        If skip = False Then
                            ' The existence query is two stored strings concatenated around the
                            ' path after Utilities.ReplaceEscapes. A Nothing result means no row
                            ' holds this path, and only then is the file processed.
                            Dim existing As Object = m_Database.ExecuteScalar(StringDecryptor.DecryptString(493759177) & Utilities.ReplaceEscapes(fullName) & StringDecryptor.DecryptString(493748640))


                            If existing Is Nothing Then


                                Dim directoryName As String = CType(fileItem, FileInfo).DirectoryName
                                Dim extension As String = CType(fileItem, FileInfo).Extension
                                Dim listItem As ListViewItem = Nothing

                                Dim editor As TagEditor = Nothing

                                ' Both branches run identical add logic. This first one also
                                ' updates lastDirectory and raises DirectoryChanged, so any change
                                ' to the add rules must be made in both branches.
                                If lastDirectory <> directoryName Then

                                    Try
                                        ' Extension includes the leading dot, and String.Contains
                                        ' is a case-sensitive substring test. An extension in a
                                        ' different case is not matched, while a file with no
                                        ' extension yields an empty string, which Contains always
                                        ' matches.
                                        If StringDecryptor.DecryptString(493758990).Contains(extension) Then
                                            editor = New TagEditor(fullName, extension)

                                            editor.ReadTags()

                                            ' A file whose tags could not be read is not recorded
                                            ' and is not reported anywhere.
                                            If editor.GetErrorMessage.Length = 0 Then
                                                If Me.m_IgnoreIncomplete = False Then
                                                    Call AddTrack(editor)
                                                Else
                                                    ' With skipIncomplete set, a track is added only
                                                    ' when it has a tag.
                                                    If editor.HasNoTags = False Then
                                                        Call AddTrack(editor)
                                                    End If
                                                End If
                                            End If

                                        ElseIf StringDecryptor.DecryptString(493759057).Contains(extension) Then
                                            ' These files get no tag reading, only the short row
                                            ' written by AddOtherFile.
                                            Call Me.AddOtherFile(fullName)
                                        End If
                                    Catch ex As Exception
                                    Finally
                                        listItem = Nothing
                                    End Try

                                    ' Counts each new, non-excluded file whether or not its insert
                                    ' succeeded. With 5 files found and 2 already recorded, the
                                    ' count ends at 3.
                                    fileCount += 1

                                    lastDirectory = directoryName
                                    Dim changedHandler As DirectoryChangedHandler = m_DirectoryChanged
                                    If changedHandler IsNot Nothing Then
                                        ' The count passed includes the current file. The first
                                        ' new file of the scan reports 1 along with its directory.
                                        changedHandler.Invoke(fileCount, directoryName)
                                    End If
                                Else
                                    Try

                                        If StringDecryptor.DecryptString(493758990).Contains(extension) Then
                                            editor = New TagEditor(fullName, extension)

                                            editor.ReadTags()

                                            If editor.GetErrorMessage.Length = 0 Then
                                                If Me.m_IgnoreIncomplete = False Then
                                                    Call AddTrack(editor)
                                                Else
                                                    If editor.HasNoTags = False Then
                                                        Call AddTrack(editor)
                                                    End If
                                                End If
                                            End If

                                        ElseIf StringDecryptor.DecryptString(493759057).Contains(extension) Then
                                            Call Me.AddOtherFile(fullName)
                                        End If
                                    Catch ex As Exception
                                    Finally
                                        listItem = Nothing
                                    End Try

                                    fileCount += 1
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try


                    ' Cancellation is checked only after the current file is fully handled, so at
                    ' most one more file is processed after Cancel. The loop then falls through to
                    ' ScanCompleted with True.
                    If m_Cancelled = True Then
                        Exit For
                    End If
                Next
            End If
            m_Running = False
            Dim completedHandler As ScanCompletedHandler = m_ScanCompleted
            If completedHandler IsNot Nothing Then
                completedHandler.Invoke(m_Cancelled)
            End If
        End If
    End Sub
    Public Sub Cancel()
        m_Cancelled = True
        Call Me.m_FileSearch.Cancel()
    End Sub
    ''' <summary>
    ''' Runs a separate search for each entry in drives, reusing the stored pattern and recursive
    ''' flag. Drives that are not ready, or whose path does not exist, are skipped without any
    ''' callback. DriveScanCompleted fires once, either on cancellation or after the last drive.
    ''' </summary>
    Public Sub ScanDrives(ByVal drives As ArrayList)
        m_Running = True

        For Each drivePath As String In drives
            ' Resets for every drive, so the progress counts passed to DirectoryProgress are per
            ' drive, not a running total.
            Dim fileCount As Integer = 0
            Dim driveReady As Boolean = False
            Dim drive As DriveInfo
            Dim folder As DirectoryInfo
            ' Only the first character of each entry is used as the drive name, so entries are
            ' expected to begin with a drive letter.
            drive = New DriveInfo(Left(drivePath, 1))

            If drive IsNot Nothing Then

                If drive.IsReady = True Then

                    folder = New DirectoryInfo(drivePath)

                    If folder.Exists = True Then
                        driveReady = True
                    End If
                End If
            End If

            If driveReady = True Then
                Try

                    Call Me.m_FileSearch.StartSearch(drivePath, m_SearchPattern, Nothing, m_Recursive)

                    ' A cancel seen after a drive's search ends the whole method at once. The
                    ' remaining drives are skipped, and DriveScanCompleted fires here instead of
                    ' at the end, so it still fires only once.
                    If m_Cancelled = True Then
                        m_Running = False
                        Dim cancelledHandler As DriveScanCompletedHandler = m_DriveScanCompleted
                        If cancelledHandler IsNot Nothing Then
                            cancelledHandler.Invoke(m_Cancelled)
                        End If
                        Exit Sub
                    End If


                    ' Unlike ScanFiles, a drive with no results raises no found callback at all.
                    If Me.m_FileSearch.GetFiles.Count > 0 Then
                        Dim foundHandler As DriveFilesFoundHandler = m_DriveFilesFound
                        If foundHandler IsNot Nothing Then
                            foundHandler.Invoke(Me.m_FileSearch.GetFiles.Count)
                        End If
                        Dim lastDirectory As String = String.Empty

                        For Each fileItem As Object In Me.m_FileSearch.GetFiles

                            ' This loop has no per-file Try. A failed cast or database error
                            ' leaves the loop for the outer Catch, which abandons the rest of this
                            ' drive.
                            Dim fullName As String = CType(fileItem, FileInfo).FullName

                            Dim skip As Boolean = False
                            If LCase(Mid(fullName, 2, 10)) = StringDecryptor.DecryptString(493759110) Then
                                skip = True
                            ElseIf LCase(Mid(fullName, 2, 16)) = StringDecryptor.DecryptString(493759157) Then
                                skip = True
                            ElseIf LCase(Mid(fullName, 2, 22)) = StringDecryptor.DecryptString(493759150) Then
                                skip = True
                            End If
                            If skip = False Then
                                Dim existing As Object = m_Database.ExecuteScalar(StringDecryptor.DecryptString(493759177) & Utilities.ReplaceEscapes(fullName) & StringDecryptor.DecryptString(493748640))


                                If existing Is Nothing Then


                                    Dim directoryName As String = CType(fileItem, FileInfo).DirectoryName
                                    Dim extension As String = CType(fileItem, FileInfo).Extension
                                    Dim listItem As ListViewItem = Nothing

                                    Dim editor As TagEditor = Nothing

                                    ' This mirrors ScanFiles, but the progress call below passes
                                    ' fileCount before it is incremented. The first directory
                                    ' therefore reports 0 where ScanFiles would report 1.
                                    If lastDirectory <> directoryName Then

                                        Try

                                            If StringDecryptor.DecryptString(493758990).Contains(extension) Then
                                                editor = New TagEditor(fullName, extension)

                                                editor.ReadTags()

                                                If editor.GetErrorMessage.Length = 0 Then
                                                    If Me.m_IgnoreIncomplete = False Then
                                                        Call AddTrack(editor)
                                                    Else
                                                        If editor.HasNoTags = False Then
                                                            Call AddTrack(editor)
                                                        End If
                                                    End If
                                                End If

                                            ElseIf StringDecryptor.DecryptString(493759057).Contains(extension) Then
                                                Call Me.AddOtherFile(fullName)
                                            End If
                                        Catch ex As Exception
                                        Finally
                                            listItem = Nothing
                                        End Try

                                        lastDirectory = directoryName
                                        Dim progressHandler As DirectoryProgressHandler = m_DirectoryProgress
                                        If progressHandler IsNot Nothing Then
                                            ' This count includes files already in the database,
                                            ' because the increment below happens for every
                                            ' non-excluded file.
                                            progressHandler.Invoke(fileCount, directoryName)
                                        End If
                                    Else
                                        Try

                                            If StringDecryptor.DecryptString(493758990).Contains(extension) Then
                                                editor = New TagEditor(fullName, extension)

                                                editor.ReadTags()

                                                If editor.GetErrorMessage.Length = 0 Then
                                                    If Me.m_IgnoreIncomplete = False Then
                                                        Call AddTrack(editor)
                                                    Else
                                                        If editor.HasNoTags = False Then
                                                            Call AddTrack(editor)
                                                        End If
                                                    End If
                                                End If

                                            ElseIf StringDecryptor.DecryptString(493759057).Contains(extension) Then
                                                Call Me.AddOtherFile(fullName)
                                            End If
                                        Catch ex As Exception
                                        Finally
                                            listItem = Nothing
                                        End Try

                                    End If
                                End If

                                ' This sits outside the existence check, unlike in ScanFiles. With
                                ' 5 non-excluded files of which 2 were already recorded, the count
                                ' still reaches 5.
                                fileCount += 1

                                ' This check runs only for non-excluded files, and Exit For leaves
                                ' only this drive's loop. The next drive's search then sees the
                                ' flag and ends the method. After the last drive,
                                ' DriveScanCompleted fires below with True.
                                If m_Cancelled = True Then
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Catch ex As Exception
                    ' An exception whose message contains a stored string is swallowed, and the
                    ' scan moves to the next drive. Any other exception leaves the method with
                    ' m_Running still True and no completion callback.
                    If ex.Message.Contains(StringDecryptor.DecryptString(493759072)) = False Then
                        Throw ex
                    End If
                End Try
            End If
        Next
        m_Running = False
        Dim completedHandler As DriveScanCompletedHandler = m_DriveScanCompleted
        If completedHandler IsNot Nothing Then
            completedHandler.Invoke(m_Cancelled)
        End If
    End Sub

    ''' <summary>
    ''' Reads tags for every given path whatever its extension. There is no exclusion prefix, no
    ''' existence query, and no check of m_IgnoreIncomplete. A path whose tags fail to read, or that
    ''' throws, is silently skipped.
    ''' </summary>
    Private Sub AddFiles(ByVal files As String())
        For Each filePath As String In files

            Dim currentFile As FileInfo = New FileInfo(filePath)
            Dim directoryName As String = currentFile.DirectoryName
            Dim extension As String = currentFile.Extension
            Dim listItem As ListViewItem = Nothing

            Dim editor As TagEditor = Nothing
            Try
                editor = New TagEditor(filePath, extension)

                editor.ReadTags()

                If editor.GetErrorMessage.Length = 0 Then
                    Call AddTrack(editor)
                End If
            Catch ex As Exception
            Finally
                listItem = Nothing
            End Try
        Next
    End Sub
#Region "Media DB Add"

    ''' <summary>
    ''' Fills 27 column/value pairs, indexes 0 to 26, and inserts them as one row into a table named
    ''' by a stored string. The first array declaration is replaced by the ReDim, so only the
    ''' 27-element array is used.
    ''' </summary>
    Private Sub AddTrack(ByVal track As TagEditor)
        Dim lngTrackAdded As Integer = -1
        Dim UpdateFields(0) As SqliteDatabase.ColumnValue

        lngTrackAdded = -1
        ReDim UpdateFields(26)

        UpdateFields(0).ColumnName = StringDecryptor.DecryptString(493759368)
        ' Dates the row with the time of the scan. IsFullDateTime is set for this column and for
        ' column 19.
        UpdateFields(0).Value = Now
        UpdateFields(0).IsFullDateTime = True
        UpdateFields(1).ColumnName = StringDecryptor.DecryptString(493759421)
        UpdateFields(1).Value = track.GetFilePath
        UpdateFields(2).ColumnName = StringDecryptor.DecryptString(493759442)
        ' This column gets a fixed stored value that differs from the one AddOtherFile writes into
        ' the same column, so the two kinds of row can be told apart.
        UpdateFields(2).Value = StringDecryptor.DecryptString(493759430)
        UpdateFields(3).ColumnName = StringDecryptor.DecryptString(493759477)
        UpdateFields(3).Value = track.GetArtist
        UpdateFields(4).ColumnName = StringDecryptor.DecryptString(493759456)
        UpdateFields(4).Value = track.GetAlbumArtist
        UpdateFields(5).ColumnName = StringDecryptor.DecryptString(493759254)
        UpdateFields(5).Value = track.GetAlbum
        UpdateFields(6).ColumnName = StringDecryptor.DecryptString(493759234)
        UpdateFields(6).Value = track.GetTrack
        UpdateFields(7).ColumnName = StringDecryptor.DecryptString(493759280)
        UpdateFields(7).Value = track.GetTitle

        UpdateFields(8).ColumnName = StringDecryptor.DecryptString(493759292)
        UpdateFields(8).Value = track.GetDurationText

        UpdateFields(9).ColumnName = StringDecryptor.DecryptString(493759277)
        UpdateFields(9).Value = track.GetGenre
        UpdateFields(10).ColumnName = StringDecryptor.DecryptString(493759321)
        UpdateFields(10).Value = track.GetId3v2Genre
        UpdateFields(11).ColumnName = StringDecryptor.DecryptString(493759307)
        UpdateFields(11).Value = track.GetGrouping
        UpdateFields(12).ColumnName = StringDecryptor.DecryptString(493759348)
        UpdateFields(12).Value = track.GetYear
        UpdateFields(13).ColumnName = StringDecryptor.DecryptString(493759329)
        UpdateFields(13).Value = track.GetDisc
        UpdateFields(14).ColumnName = StringDecryptor.DecryptString(493758608)
        UpdateFields(14).Value = track.GetComposer
        UpdateFields(15).ColumnName = StringDecryptor.DecryptString(493758592)
        UpdateFields(15).Value = track.GetHasPicture
        UpdateFields(16).ColumnName = StringDecryptor.DecryptString(493758647)
        UpdateFields(16).Value = track.GetHasLyrics
        UpdateFields(17).ColumnName = StringDecryptor.DecryptString(493758631)
        UpdateFields(17).Value = track.GetAudioBitrate
        UpdateFields(18).ColumnName = StringDecryptor.DecryptString(493758673)
        UpdateFields(18).Value = track.GetSampleRate
        UpdateFields(19).ColumnName = StringDecryptor.DecryptString(493758657)
        ' For tracks this column holds the file's creation time, while AddOtherFile fills the same
        ' column with the last write time.
        UpdateFields(19).Value = track.GetCreationTime
        UpdateFields(19).IsFullDateTime = True
        UpdateFields(20).ColumnName = StringDecryptor.DecryptString(493758706)
        UpdateFields(20).Value = track.GetId3v2Bpm
        UpdateFields(21).ColumnName = StringDecryptor.DecryptString(493758712)

        ' The four branches cover every combination of the two tag-presence flags, so column 21
        ' always gets a value: one of three stored strings, or empty when neither tag is present.
        If track.GetHasId3v1 = True And track.GetHasId3v2 = False Then
            UpdateFields(21).Value = StringDecryptor.DecryptString(493758696)
        ElseIf track.GetHasId3v1 = False And track.GetHasId3v2 = True Then
            UpdateFields(21).Value = StringDecryptor.DecryptString(493758487)
        ElseIf track.GetHasId3v1 = True And track.GetHasId3v2 = True Then
            UpdateFields(21).Value = StringDecryptor.DecryptString(493758494)
        ElseIf track.GetHasId3v1 = False And track.GetHasId3v2 = False Then
            UpdateFields(21).Value = String.Empty
        End If

        UpdateFields(22).ColumnName = StringDecryptor.DecryptString(493758474)
        UpdateFields(22).Value = track.GetChannels

        UpdateFields(23).ColumnName = StringDecryptor.DecryptString(493758526)
        UpdateFields(23).Value = track.GetComment

        UpdateFields(24).ColumnName = StringDecryptor.DecryptString(493758511)
        ' Columns 24 to 26 start as two empty strings and False. Nothing read from the file goes
        ' into them.
        UpdateFields(24).Value = String.Empty

        UpdateFields(25).ColumnName = StringDecryptor.DecryptString(493758559)
        UpdateFields(25).Value = String.Empty
        UpdateFields(26).ColumnName = StringDecryptor.DecryptString(493758536)
        UpdateFields(26).Value = False

        Try
            ' A thrown exception leaves lngTrackAdded at -1, so the file is counted the same as an
            ' insert that returned -1.
            lngTrackAdded = Me.m_Database.InsertRow(StringDecryptor.DecryptString(493758586), UpdateFields)
        Catch ex As Exception
            Dim strError As String = String.Empty
            strError = ex.Message
        End Try
        If lngTrackAdded = -1 Then
            Dim str As String = String.Empty
            str = StringDecryptor.DecryptString(493758575)
        Else
            m_RecordedCount = m_RecordedCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Writes a four-column row with the same row-time and path columns as AddTrack, a different
    ''' fixed value in column 2, and the file's last write time.
    ''' </summary>
    Private Sub AddOtherFile(ByVal filePath As String)
        Dim lngTrackAdded As Integer = -1
        Dim UpdateFields(0) As SqliteDatabase.ColumnValue

        lngTrackAdded = -1
        ReDim UpdateFields(3)

        UpdateFields(0).ColumnName = StringDecryptor.DecryptString(493759368)
        UpdateFields(0).Value = Now
        UpdateFields(0).IsFullDateTime = True
        UpdateFields(1).ColumnName = StringDecryptor.DecryptString(493759421)
        UpdateFields(1).Value = filePath
        UpdateFields(2).ColumnName = StringDecryptor.DecryptString(493759442)
        UpdateFields(2).Value = StringDecryptor.DecryptString(493758873)
        UpdateFields(3).ColumnName = StringDecryptor.DecryptString(493758657)
        Try

            Dim ThisFile As FileInfo = New FileInfo(filePath)

            UpdateFields(3).Value = ThisFile.LastWriteTime
            UpdateFields(3).IsFullDateTime = True
        Catch ex As Exception

            ' If building the FileInfo throws, for example on a malformed path, the date falls
            ' back to DateTime.MinValue so the row can still be inserted.
            UpdateFields(3).Value = DateTime.MinValue
            UpdateFields(3).IsFullDateTime = True
        End Try

        Try
            lngTrackAdded = Me.m_Database.InsertRow(StringDecryptor.DecryptString(493758586), UpdateFields)
        Catch ex As Exception
        End Try
        ' Only a result other than -1 counts as recorded. An exception from InsertRow is swallowed
        ' and leaves the count unchanged.
        If lngTrackAdded <> -1 Then
            m_RecordedCount = m_RecordedCount + 1
        End If
    End Sub
#End Region

#Region "Delegates"

    ''' <summary>
    ''' The completion delegates receive the final cancelled flag. The found delegates receive the
    ''' search result count, and the directory delegates receive a per-scan count together with the
    ''' directory just entered.
    ''' </summary>
    Public Delegate Sub DriveScanCompletedHandler(ByVal cancelled As Boolean)
    Public Delegate Sub FilesFoundHandler(ByVal count As Integer)
    Public Delegate Sub DirectoryChangedHandler(ByVal count As Integer, ByVal directory As String)
    Public Delegate Sub ScanCompletedHandler(ByVal cancelled As Boolean)
    Public Delegate Sub DirectoryProgressHandler(ByVal count As Integer, ByVal directory As String)
    Public Delegate Sub DriveFilesFoundHandler(ByVal count As Integer)

#End Region
End Class
