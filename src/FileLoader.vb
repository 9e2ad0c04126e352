''' <summary>
''' Loads audio files into rows for the tagging list view. Each file's tags are read through
''' TagEditor and turned into a ListViewItem with one subitem per column. The rows are collected in
''' m_SearchResults rather than added to the control, so callers fetch them with GetItems. Search
''' runs FileSearcher over a root directory, raising Progress once, FileProcessed on each folder
''' change and Completed at the end; the file-array constructor loads its files at once with no
''' events. Optional gray marker rows carrying a folder path precede a folder's files. Every load
''' clears AppGlobals._sharedState first, records per-file failures there, and stops early at the
''' trial file-load limit.
''' </summary>
Public NotInheritable Class FileLoader : Implements IDisposable


#Region "Members / Properties / Events"

#Region "Events"

    ''' <summary>
    ''' Raised once per Search, after the scan succeeds and was not canceled, with the total number
    ''' of files found.
    ''' </summary>
    Public Event Progress As ProgressChangedHandler
    ''' <summary>
    ''' Raised by Search only when a file's folder differs from the previous file's, carrying the
    ''' running count and that folder.
    ''' </summary>
    Public Event FileProcessed As FileProcessedHandler

    ''' <summary>
    ''' Raised exactly once per Search call on every exit path: after a scan exception (canceled
    ''' True, zero files), after a cancel during the scan, or after the file loop ends.
    ''' </summary>
    Public Event Completed As CompletedHandler

    ''' <summary>
    ''' Does the directory scan for Search; Stop cancels it and ReleaseResources disposes it.
    ''' </summary>
    Private WithEvents m_FileSearch As FileSearcher = New FileSearcher()
    ''' <summary>
    ''' Only set by the six-argument constructor; when present, its row count offsets the ids given
    ''' to new rows.
    ''' </summary>
    Private m_ListView As System.Windows.Forms.ListView = Nothing
    Private m_XMLFile As String = String.Empty
    Private m_RootDirectory As String = String.Empty
    Private m_AllFolders As Boolean = False
    ''' <summary>
    ''' Set by Stop; Search checks it once after the scan and again after each file.
    ''' </summary>
    Private m_Canceled As Boolean = False
    ''' <summary>
    ''' When True, Search skips files that HasNoTags reports as untagged; ShouldLoadAll exposes it.
    ''' </summary>
    Private m_PlaylistLoad As Boolean = False
    ''' <summary>
    ''' When True, Search puts a marker row ahead of each folder's files; ShouldReportErrors exposes
    ''' it.
    ''' </summary>
    Private m_LoadLimit As Boolean = False

    Private m_FileLoadLimit As Integer = 0
    ''' <summary>
    ''' Rows built by AddListViewItem and AddPlaylistSignature, in the order they will appear; its
    ''' count also feeds the next row id.
    ''' </summary>
    Private m_SearchResults As ArrayList = New ArrayList()
    ''' <summary>
    ''' Set at the end of Search and SearchFiles, which count differently (see GetProcessedCount).
    ''' </summary>
    Private m_ProcessedFiles As Integer = 0

#End Region

#End Region

#Region "Constructors, Destructor, Implementation Methods"

#Region "Constructor"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only stores the settings Search needs; no file is read until Search is called.
    ''' </summary>
    Public Sub New(ByVal lstView As System.Windows.Forms.ListView, ByVal sXMLFile As String, ByVal sRootDirectory As String, _
                   ByVal bAllFolders As Boolean, ByVal PlaylistLoad As Boolean, ByVal bLoadLimit As Boolean)

        Me.m_ListView = lstView
        Me.m_XMLFile = sXMLFile
        Me.m_RootDirectory = sRootDirectory
        Me.m_AllFolders = bAllFolders
        Me.m_PlaylistLoad = PlaylistLoad
        Me.m_LoadLimit = bLoadLimit

    End Sub

    ''' <summary>
    ''' Loads the given files inside the constructor, before any handler can be attached; this path
    ''' raises no events, runs no directory scan and adds no marker rows.
    ''' </summary>
    Public Sub New(ByVal Files As String(), ByVal PlaylistLoad As Boolean)

        Me.m_PlaylistLoad = PlaylistLoad
        SearchFiles(Files)

    End Sub

#End Region

#Region "Implementation Methods"

#Region "IDisposable"

    Public Sub Dispose() Implements IDisposable.Dispose

        ' Dispose of all resources.
        ' Call Protected dispose(bool disposing) with argument true
        ' to clean both managed and unmanaged resources
        ' suppress finalization.
        ReleaseResources(True)
        GC.SuppressFinalize(Me)

    End Sub

    ''' <summary>
    ''' Disposes the searcher and empties the result list, ignoring the disposing flag. Call it as
    ''' the last use of the instance: afterwards GetItems returns Nothing and the searcher field is
    ''' Nothing.
    ''' </summary>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)

        Me.m_FileSearch.Dispose()
        Me.m_FileSearch = Nothing

        ' Clear then TrimToSize releases the backing array before the reference is dropped.
        Me.m_SearchResults.Clear()
        Me.m_SearchResults.TrimToSize()
        Me.m_SearchResults = Nothing

    End Sub

#End Region

#End Region

#End Region

#Region "Public Methods"

    Public Function ShouldLoadAll() As Boolean

        Return Me.m_PlaylistLoad

    End Function

    Public Function ShouldReportErrors() As Boolean

        Return Me.m_LoadLimit

    End Function

    Public Function GetFileCount() As Integer

        Return Me.m_FileLoadLimit

    End Function

    ''' <summary>
    ''' Returns the field itself, so rows added by later loads show up in the same list, and after
    ''' ReleaseResources it returns Nothing.
    ''' </summary>
    Public Function GetItems() As ArrayList

        Return Me.m_SearchResults

    End Function

    ''' <summary>
    ''' Search counts every file it attempted, including failed and skipped ones, while SearchFiles
    ''' counts only files turned into rows.
    ''' </summary>
    Public Function GetProcessedCount() As Integer

        Return Me.m_ProcessedFiles

    End Function

    ''' <summary>
    ''' Scans first, then reads each found file in order. Failures go to _sharedState and never stop
    ''' the loop, while a cancel or the trial limit ends it early. Rows are only collected here, so
    ''' the caller must take them from GetItems after Completed.
    ''' </summary>
    Public Sub Search()

        Dim FilesFound As Integer = 0

        ' Clears _sharedState so the failures recorded below belong to this run only.
        AppGlobals._sharedState.Clear()

        ' A throw from the scan ends Search at once, with Completed reporting canceled and zero
        ' files.
        Try
            Me.m_FileSearch.StartSearch(Me.m_XMLFile, Me.m_RootDirectory, Nothing, Me.m_AllFolders)
        Catch ex As Exception
            RaiseEvent Completed(True, 0, False)
            Exit Sub
        End Try

        ' A Stop during the scan lands here, and no file is read.
        If (Me.m_Canceled) Then

            RaiseEvent Completed(Me.m_Canceled, 0, False)
            Exit Sub

        End If

        ' GetFiles is called anew for the progress total, the count check and the loop; its
        ' elements are cast to FileInfo below.
        RaiseEvent Progress(Me.m_FileSearch.GetFiles().Count)

        If Me.m_FileSearch.GetFiles().Count > 0 Then

            ' PreviousDir drives FileProcessed and the first-file branch. SignedDir remembers
            ' which folder last got a marker, so a folder whose first file failed can still be
            ' marked once by a later file.
            Dim PreviousDir As String = String.Empty
            Dim SignedDir As String = String.Empty

            For Each objFoundFile As Object In Me.m_FileSearch.GetFiles()

                ' Any exception escaping the inner handlers, such as a failed FileInfo cast, is
                ' dropped and the loop goes on to the cancel check.
                Try

                    Dim sFile As String = CType(objFoundFile, System.IO.FileInfo).FullName
                    Dim sFilePath As String = CType(objFoundFile, System.IO.FileInfo).DirectoryName
                    Dim sFileType As String = CType(objFoundFile, System.IO.FileInfo).Extension
                    Dim objMusicFile As TagEditor = Nothing

                    ' The first file of each folder takes this branch, and only here is
                    ' FileProcessed produced; a marker row goes ahead of the folder's first loaded
                    ' file. Files are expected to come grouped by folder;
                    ' if a folder reappears later, it gets a second marker.
                    If PreviousDir <> sFilePath Then

                        Try

                            objMusicFile = New TagEditor(sFile, sFileType)
                            objMusicFile.ReadTags()

                            ' TagEditor can report a read problem through a non-empty error
                            ' message as well as by throwing, so both routes record a failure.
                            If (objMusicFile.GetErrorMessage().Length = 0) Then

                                If Not Me.m_PlaylistLoad Then

                                    ' Trial limit: when _appState is Nothing, the license is in
                                    ' FileLoadLimitation mode and the list view's FileCount has
                                    ' reached FileLoadLimits(1), loading stops. Exit For leaves
                                    ' the whole loop, so this file is neither counted nor
                                    ' reported. Example: with a limit of 50 and FileCount already
                                    ' 50, no 51st file row is added.
                                    If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
                                        'load limit exceeded
                                        Exit For
                                    End If

                                    ' In the first-file branch the marker is added without
                                    ' checking SignedDir, because the folder has just changed.
                                    If Me.m_LoadLimit Then
                                        Me.AddPlaylistSignature(sFilePath)
                                        SignedDir = sFilePath
                                    End If

                                    ' Adds to m_SearchResults and raises FileCount, which the next
                                    ' limit check reads.
                                    Me.AddListViewItem(objMusicFile)

                                Else
                                    ' With PlaylistLoad set, an untagged file is skipped quietly:
                                    ' not added and not recorded as a failure, yet still counted
                                    ' in FilesFound.
                                    If Not objMusicFile.HasNoTags() Then

                                        If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
                                            'load limit exceeded
                                            Exit For
                                        End If

                                        If Me.m_LoadLimit Then
                                            Me.AddPlaylistSignature(sFilePath)
                                            SignedDir = sFilePath
                                        End If

                                        Me.AddListViewItem(objMusicFile)

                                    End If
                                End If


                            Else
                                AppGlobals._sharedState.RecordFailure(sFile, objMusicFile.GetErrorMessage())
                            End If

                        Catch ex As Exception
                            AppGlobals._sharedState.RecordFailure(sFile, ex.Message)
                        Finally
                            objMusicFile = Nothing
                        End Try

                        ' Counts every attempted file, whether loaded, skipped or failed.
                        FilesFound += 1
                        ' PreviousDir moves on even when the file failed; the folder's marker then
                        ' comes from its first loaded file.
                        PreviousDir = sFilePath

                        ' Raised after the file is handled, so the count already includes it.
                        RaiseEvent FileProcessed(FilesFound, sFilePath)

                    Else

                        ' Same logic as the first-file branch, except that the marker is added
                        ' only when SignedDir differs, and no FileProcessed is raised.
                        Try

                            objMusicFile = New TagEditor(sFile, sFileType)
                            objMusicFile.ReadTags()

                            If (objMusicFile.GetErrorMessage().Length = 0) Then

                                If Not Me.m_PlaylistLoad Then

                                    If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
                                        'load limit exceeded
                                        Exit For
                                    End If

                                    ' Example: folder A's first file fails, so no marker was
                                    ' added. Its second file loads, and SignedDir is still not A,
                                    ' so the marker goes in here just before that file.
                                    If Me.m_LoadLimit AndAlso SignedDir <> sFilePath Then
                                        Me.AddPlaylistSignature(sFilePath)
                                        SignedDir = sFilePath
                                    End If

                                    Me.AddListViewItem(objMusicFile)

                                Else
                                    If Not objMusicFile.HasNoTags() Then

                                        If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
                                            'load limit exceeded
                                            Exit For
                                        End If

                                        If Me.m_LoadLimit AndAlso SignedDir <> sFilePath Then
                                            Me.AddPlaylistSignature(sFilePath)
                                            SignedDir = sFilePath
                                        End If

                                        Me.AddListViewItem(objMusicFile)

                                    End If
                                End If

                            Else
                                AppGlobals._sharedState.RecordFailure(sFile, objMusicFile.GetErrorMessage())
                            End If

                        Catch ex As Exception
                            AppGlobals._sharedState.RecordFailure(sFile, ex.Message)
                        Finally
                            objMusicFile = Nothing
                        End Try

                        FilesFound += 1

                    End If

                Catch ex As Exception
                End Try

                ' Checked after every file, so Stop takes effect between files, never in the
                ' middle of one.
                If (Me.m_Canceled) Then
                    Exit For
                End If

            Next

        End If

        ' Reached after a normal finish, a cancel during the loop, or the trial limit.
        Me.m_ProcessedFiles = FilesFound

        ' The third argument repeats the trial-limit test, so it is True whenever the limit stands
        ' reached at this point, even if the loop ended without hitting it.
        RaiseEvent Completed(Me.m_Canceled, FilesFound, AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1))

    End Sub

    ''' <summary>
    ''' Sets the flag Search reads and asks the searcher to stop its scan.
    ''' </summary>
    Public Sub [Stop]()

        Me.m_Canceled = True
        Me.m_FileSearch.Cancel()

    End Sub

    ''' <summary>
    ''' Rebuilds every row of the main tagging list view by rereading each file's tags, keeping
    ''' marker rows in place. Paths are copied out first because the control is cleared before
    ''' rereading. The new rows collect in m_SearchResults and go back in a single AddRange at the
    ''' end.
    ''' </summary>
    Public Sub ReloadFromListView()

        AppGlobals._sharedState.Clear()

        Dim arrFilePaths As New List(Of PendingItem)

        For Each itmListItem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.Items

            ' A row counts as a marker when its row-header column holds the same decrypted text
            ' that AddPlaylistSignature writes into subitem 1.
            Dim objListViewStruct As New PendingItem()

            'check whether the current item is a signature item, if so do not reload it!
            If (itmListItem.SubItems(AppGlobals.MainForm._taggingIsRowHeaderColumn.Index).Text = StringDecryptor.DecryptString(493758853)) Then
                ' A marker row keeps its folder path in the file-name column, which is what
                ' AddPlaylistSignature needs to recreate it; ordinary rows are reread from their
                ' full path.
                objListViewStruct.FromListView = True
                objListViewStruct.FilePath = itmListItem.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
            Else
                objListViewStruct.FilePath = itmListItem.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            End If

            arrFilePaths.Add(objListViewStruct)

        Next

        'clear all items from the list view
        AppGlobals.MainForm._fileTaggingListView.Items.Clear()

        For Each objListViewStruct As PendingItem In arrFilePaths

            If objListViewStruct.FromListView Then
                AddPlaylistSignature(objListViewStruct.FilePath)
            Else

                Dim objMusicFile As TagEditor = Nothing

                Try
                    ' The extension comes from Utilities.GetExtension here, not from FileInfo. No
                    ' trial-limit check runs in this loop, and untagged files are kept whatever
                    ' PlaylistLoad says.
                    objMusicFile = New TagEditor(objListViewStruct.FilePath, Utilities.GetExtension(objListViewStruct.FilePath))
                    objMusicFile.ReadTags()
                    If objMusicFile.GetErrorMessage().Length = 0 Then
                        Me.AddListViewItem(objMusicFile)
                    Else
                        AppGlobals._sharedState.RecordFailure(objListViewStruct.FilePath, objMusicFile.GetErrorMessage())
                    End If
                Catch ex As Exception
                    AppGlobals._sharedState.RecordFailure(objListViewStruct.FilePath, ex.Message)
                Finally
                    objMusicFile = Nothing
                End Try

            End If

            ' DoEvents lets the form repaint and handle input between files while this loop holds
            ' the thread.
            System.Windows.Forms.Application.DoEvents()

        Next

        ' Converts the ArrayList to a typed array for AddRange, which works because every element
        ' is a ListViewItem. Rows already in m_SearchResults before this call are added as well.
        AppGlobals.MainForm._fileTaggingListView.Items.AddRange(CType(Me.GetItems().ToArray(GetType(ListViewItem)), ListViewItem()))

    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Loads an explicit list of files in array order, with no scan and no markers. A failure is
    ''' recorded and the file skipped, while the trial limit ends the loop. FilesFound counts only
    ''' rows actually added.
    ''' </summary>
    Private Sub SearchFiles(ByVal sFiles As String())

        AppGlobals._sharedState.Clear()

        Dim FilesFound As Integer = 0


        For Each sFile As String In sFiles

            ' FileInfo is built outside the Try, so a malformed path throws out of SearchFiles and
            ' thus out of the constructor.
            Dim objFile As System.IO.FileInfo = New System.IO.FileInfo(sFile)
            Dim sFilePath As String = objFile.DirectoryName
            Dim sFileType As String = objFile.Extension
            Dim objMusicFile As TagEditor = Nothing

            Try

                objMusicFile = New TagEditor(sFile, sFileType)
                objMusicFile.ReadTags()

                If (objMusicFile.GetErrorMessage().Length = 0) Then

                    If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._fileTaggingListView.FileCount >= AppGlobals._paths.FileLoadLimits(1) Then
                        'load limit exceeded
                        Exit For
                    End If

                    Me.AddListViewItem(objMusicFile)

                    FilesFound += 1
                    Continue For
                Else
                    AppGlobals._sharedState.RecordFailure(sFile, objMusicFile.GetErrorMessage())
                    Continue For
                End If

            Catch ex As Exception
                AppGlobals._sharedState.RecordFailure(sFile, ex.Message)
                Continue For
            Finally
                objMusicFile = Nothing
            End Try

        Next

        Me.m_ProcessedFiles = FilesFound

    End Sub

    ''' <summary>
    ''' Builds one row for a read file. An object array sized to the column count is filled by
    ''' column index, then copied into a ListViewItem whose Text is element 0 and whose subitems
    ''' follow in order, so subitem n matches column n. Every named column's Index must be below
    ''' Columns.Count.
    ''' </summary>
    Private Sub AddListViewItem(ByVal objMusicFile As TagEditor)

        Dim lvItem As System.Windows.Forms.ListViewItem = Nothing

        'prepare the subitems for the list view item
        Dim arrSubItems(AppGlobals.MainForm._fileTaggingListView.Columns.Count - 1) As Object

        ' Every slot starts empty, so columns not set below still get a subitem.
        For iCount As Integer = 0 To AppGlobals.MainForm._fileTaggingListView.Columns.Count - 1
            arrSubItems(iCount) = String.Empty
        Next


        'create the unique item id and add the file path string to the list view item
        If Not (Me.m_ListView Is Nothing) Then

            'prepare the subitems for the list view item
            arrSubItems(0) = Utilities.PadWithZeros((Me.m_ListView.Items.Count + Me.m_SearchResults.Count + 1).ToString(), 7)

        Else

            'prepare the subitems for the list view item
            arrSubItems(0) = Utilities.PadWithZeros((Me.m_SearchResults.Count + 1).ToString(), 7)

        End If

        'add the remaining file info strings to the list view item
        arrSubItems(1) = String.Empty
        ' Columns 0 to 3 are filled by position: 0 the row id, 1 empty for a file row (markers put
        ' their text there), 2 the file path, 3 a fixed decrypted value. The id is the next
        ' sequence number padded to seven by Utilities.PadWithZeros; with m_ListView holding 5
        ' rows and 2 rows pending, it is built from 8.
        arrSubItems(2) = objMusicFile.GetFilePath()
        arrSubItems(3) = StringDecryptor.DecryptString(493758860)
        arrSubItems(AppGlobals.MainForm._taggingFileNameColumn.Index) = Utilities.GetFileNameFromPath(objMusicFile.GetFilePath())
        arrSubItems(AppGlobals.MainForm._taggingArtistColumn.Index) = objMusicFile.GetArtist()
        arrSubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index) = objMusicFile.GetAlbumArtist()
        arrSubItems(AppGlobals.MainForm._taggingAlbumColumn.Index) = objMusicFile.GetAlbum()

        ' A value of zero or less shows as blank instead of 0; year and disc below follow the same
        ' rule.
        If objMusicFile.GetTrack() > 0 Then
            arrSubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index) = objMusicFile.GetTrack()
        Else
            arrSubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index) = String.Empty
        End If

        arrSubItems(AppGlobals.MainForm._taggingTitleColumn.Index) = objMusicFile.GetTitle()
        arrSubItems(AppGlobals.MainForm._taggingTimeColumn.Index) = objMusicFile.GetDurationText()

        ' Only when both ID3 genres are empty does GetGenre fill both columns; otherwise each
        ' column shows its own version's genre, even if one of them is empty.
        If objMusicFile.GetId3v1Genre().Length = 0 AndAlso objMusicFile.GetId3v2Genre().Length = 0 Then
            arrSubItems(AppGlobals.MainForm._taggingV1GenreColumn.Index) = objMusicFile.GetGenre()
            arrSubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index) = objMusicFile.GetGenre()
        Else
            arrSubItems(AppGlobals.MainForm._taggingV1GenreColumn.Index) = objMusicFile.GetId3v1Genre()
            arrSubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index) = objMusicFile.GetId3v2Genre()
        End If

        ' The ID3v2 grouping takes precedence over the generic grouping, and the column is blank
        ' when neither has a value.
        If objMusicFile.GetId3v2Grouping().Length > 0 Then
            arrSubItems(AppGlobals.MainForm._taggingGroupingColumn.Index) = objMusicFile.GetId3v2Grouping()
        ElseIf objMusicFile.GetGrouping().Length > 0 Then
            arrSubItems(AppGlobals.MainForm._taggingGroupingColumn.Index) = objMusicFile.GetGrouping()
        Else
            arrSubItems(AppGlobals.MainForm._taggingGroupingColumn.Index) = String.Empty
        End If

        If objMusicFile.GetYear() > 0 Then
            arrSubItems(AppGlobals.MainForm._taggingYearColumn.Index) = objMusicFile.GetYear()
        Else
            arrSubItems(AppGlobals.MainForm._taggingYearColumn.Index) = String.Empty
        End If

        If (objMusicFile.GetDisc() > 0) Then
            arrSubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index) = objMusicFile.GetDisc()
        Else
            arrSubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index) = String.Empty
        End If

        arrSubItems(AppGlobals.MainForm._taggingComposersColumn.Index) = objMusicFile.GetComposer()

        ' IIf evaluates both arguments, so DecryptString runs whether or not the flag is set.
        arrSubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index) = IIf(objMusicFile.GetHasPicture(), StringDecryptor.DecryptString(493759120), String.Empty)
        arrSubItems(AppGlobals.MainForm._taggingHasLyricsColumn.Index) = IIf(objMusicFile.GetHasLyrics(), StringDecryptor.DecryptString(493759120), String.Empty)
        arrSubItems(AppGlobals.MainForm._taggingBitRateColumn.Index) = objMusicFile.GetAudioBitrate()
        arrSubItems(AppGlobals.MainForm._taggingFrequencyColumn.Index) = objMusicFile.GetSampleRate()
        ' Date and size text use format strings obtained from StringDecryptor.
        arrSubItems(AppGlobals.MainForm._taggingFileDateColumn.Index) = objMusicFile.GetCreationTime().ToString(StringDecryptor.DecryptString(493758908))
        arrSubItems(AppGlobals.MainForm._taggingFileSizeColumn.Index) = String.Format(StringDecryptor.DecryptString(493758929), objMusicFile.GetFileSize())

        arrSubItems(AppGlobals.MainForm._taggingBpmColumn.Index) = objMusicFile.GetBpm()

        Dim strTagTypes As String = String.Empty
        ' The no-tags value is only a default: any ID3 flag below replaces it. Both flags set
        ' picks the third value, and neither flag set leaves the no-tags value or an empty string.
        If objMusicFile.HasNoTags() Then
            strTagTypes = StringDecryptor.DecryptString(493758927)
        End If

        ' And, unlike AndAlso, evaluates both getters every time.
        If objMusicFile.GetHasId3v1() And Not objMusicFile.GetHasId3v2() Then
            strTagTypes = StringDecryptor.DecryptString(493758696)
        ElseIf objMusicFile.GetHasId3v2() And Not objMusicFile.GetHasId3v1() Then
            strTagTypes = StringDecryptor.DecryptString(493758487)
        ElseIf objMusicFile.GetHasId3v1() And objMusicFile.GetHasId3v2() Then
            strTagTypes = StringDecryptor.DecryptString(493758494)
        End If

        arrSubItems(AppGlobals.MainForm._taggingId3TagVersionColumn.Index) = strTagTypes

        arrSubItems(AppGlobals.MainForm._taggingAudioChannelsColumn.Index) = objMusicFile.GetChannels()
        arrSubItems(AppGlobals.MainForm._taggingCommentsColumn.Index) = objMusicFile.GetComment()

        'create listviewitem
        lvItem = New System.Windows.Forms.ListViewItem()

        'set unique id
        lvItem.Text = arrSubItems(0)

        'add the other file information to the sub items collection of the list view item
        For iCount As Integer = 1 To arrSubItems.Length - 1
            lvItem.SubItems.Add(arrSubItems(iCount))
        Next

        ' Only file rows raise FileCount, so marker rows never count toward the trial limit.
        Try
            'add to the search results
            Me.m_SearchResults.Add(lvItem)

            AppGlobals.MainForm._fileTaggingListView.FileCount = AppGlobals.MainForm._fileTaggingListView.FileCount + 1

        Catch ex As Exception
        End Try

        'cleanup
        arrSubItems = Nothing

        Return

    End Sub

    ''' <summary>
    ''' Builds a marker row for a folder with the same id rule as file rows. It puts the decrypted
    ''' marker text in subitem 1, which ReloadFromListView looks for, and the path in the file-name
    ''' column, leaving every other column empty.
    ''' </summary>
    Private Sub AddPlaylistSignature(ByVal sPlaylist As String)

        Dim lvItem As System.Windows.Forms.ListViewItem = Nothing

        'prepare the subitems for the list view item
        Dim arrSubItems(AppGlobals.MainForm._fileTaggingListView.Columns.Count - 1) As Object

        For iCount As Integer = 0 To AppGlobals.MainForm._fileTaggingListView.Columns.Count - 1
            arrSubItems(iCount) = String.Empty
        Next


        'create the unique item id and add the file path string to the list view item
        If Not (Me.m_ListView Is Nothing) Then

            'prepare the subitems for the list view item
            arrSubItems(0) = Utilities.PadWithZeros((Me.m_ListView.Items.Count + Me.m_SearchResults.Count + 1).ToString(), 7)

        Else

            'prepare the subitems for the list view item
            arrSubItems(0) = Utilities.PadWithZeros((Me.m_SearchResults.Count + 1).ToString(), 7)

        End If

        'add the remaining file info strings to the list view item
        arrSubItems(1) = StringDecryptor.DecryptString(493758853)
        arrSubItems(2) = String.Empty
        arrSubItems(3) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingFileNameColumn.Index) = sPlaylist
        arrSubItems(AppGlobals.MainForm._taggingArtistColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingAlbumColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingTitleColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingTimeColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingV1GenreColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingGroupingColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingYearColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingComposersColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingHasLyricsColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingBitRateColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingFrequencyColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingFileDateColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingFileSizeColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingBpmColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingId3TagVersionColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingAudioChannelsColumn.Index) = String.Empty
        arrSubItems(AppGlobals.MainForm._taggingCommentsColumn.Index) = String.Empty

        lvItem = New System.Windows.Forms.ListViewItem
        ' Black text on LightGray marks the row visually; file rows keep the control's default
        ' colors.
        lvItem.ForeColor = Drawing.Color.Black

        'set unique id and directory location
        lvItem.Text = arrSubItems(0)

        'add all properties to the sub item collection of the list view item
        For iSubItemCount As Integer = 1 To arrSubItems.Length - 1
            lvItem.SubItems.Add(arrSubItems(iSubItemCount))
        Next

        lvItem.BackColor = Drawing.Color.LightGray

        'add the item to the search results
        Me.m_SearchResults.Add(lvItem)

        'clean up
        arrSubItems = Nothing

        Return


    End Sub

#End Region

#Region "Delegates"

    ''' <summary>
    ''' TotalItems is the number of files the scan found.
    ''' </summary>
    Public Delegate Sub ProgressChangedHandler(ByVal TotalItems As Integer)

    ''' <summary>
    ''' FileLoadLimit reports whether the trial load limit stood reached when Search finished; it is
    ''' False on the two early exits.
    ''' </summary>
    Public Delegate Sub CompletedHandler(ByVal Canceled As Boolean, ByVal FilesProcessed As Integer, ByVal FileLoadLimit As Boolean)

    ''' <summary>
    ''' ProcessedItems counts files handled so far, including the current one; LastFileProcessed is
    ''' that file's folder, not its full path.
    ''' </summary>
    Public Delegate Sub FileProcessedHandler(ByVal ProcessedItems As Integer, ByVal LastFileProcessed As String)

#End Region

#Region "Private Structures"
    ''' <summary>
    ''' One row captured before ReloadFromListView clears the control.
    ''' </summary>
    Private Structure PendingItem

        ''' <summary>
        ''' True for marker rows, whose FilePath then holds a folder rather than a file.
        ''' </summary>
        Public FromListView As Boolean
        Public FilePath As String

    End Structure
#End Region

End Class
