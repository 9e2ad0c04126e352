' Finds song files, reads each one's tags and cover through TagEditor, and turns each accepted
' file into a ListViewItem kept in an internal list that callers fetch with GetItems. There are
' two ways in. The explorer constructor loads a given list of paths at once, with no events. The
' other constructor only stores settings; Start then runs a FileSearcher and walks its FileInfo
' results, raising the count, folder-change and completion events. Cancel sets a flag that Start
' checks between files, and AppGlobals._sharedState is cleared at the start of each run.
#Region "Imports"

Imports System.IO

#End Region

''' <summary>
''' FileScanner2 - Object to analyze and load songs
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class FileScanner2

#Region "CTOR"
    ''' <summary>
    ''' Empty Presets
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Presets
    ''' </summary>
    ''' <param name="lv">Output ListView</param>
    ''' <param name="seq">Song Sequence String Ref</param>
    ''' <param name="foi">Custom File Of Interest Mode</param>
    ''' <param name="loadtree">Load Directory Tree?</param>
    ''' <param name="noanalizeall">Load Every File Or Only Files With Tags?</param>
    ''' <param name="ignoreerrors">Ignore Errors?</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal lv As ListView, ByVal seq As String, ByVal foi As String, ByVal loadtree As Boolean, ByVal noanalizeall As Boolean, ByVal ignoreerrors As Boolean)
        ' Only stores settings; nothing is scanned until Start reads fol, filetofind and treeload
        ' for the search and noanalyzeall for filtering.
        lvout = lv
        fol = seq
        filetofind = foi
        treeload = loadtree
        noanalyzeall = noanalizeall
        _ignoreErrors = ignoreerrors
    End Sub

    ''' <summary>
    ''' Files from Params (Explorer)
    ''' </summary>
    ''' <param name="Files">Files From Params</param>
    ''' <param name="noanalizeall">Load Every File Or Only Files With Tags?</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Files() As String, ByVal noanalizeall As Boolean)
        ' SetFilesFromList adds every file that loads without an exception, whatever this flag
        ' says; the value is only returned by IsLoadAll.
        noanalyzeall = noanalizeall
        ' Loads synchronously inside the constructor, so GetItems and GetLoadedCount are filled
        ' when New returns and no events are raised.
        SetFilesFromList(Files)
    End Sub

#End Region

#Region "Events"
    Public Delegate Sub TotalCountHandler(ByVal CountItems As Integer)
    ''' <summary>
    ''' Aborted is stopthread, or True when the search itself threw. Processed is the number of
    ''' files attempted, failures included.
    ''' </summary>
    Public Delegate Sub CompletedHandler(ByVal Aborted As Boolean, ByVal Processed As Integer, ByVal TrialLimit As Boolean)
    Public Delegate Sub FileFoundHandler(ByVal Index As Integer, ByVal CurrentFolder As String)

    ''' <summary>
    ''' The events are private; outside code subscribes only through the Add and Remove methods
    ''' below.
    ''' </summary>
    Private Event ItemsCountLoaded As TotalCountHandler
    Private Event CurrentItemChanged As FileFoundHandler
    Private Event ItemsLoaded As CompletedHandler

    Public Sub AddTotalCountHandler(ByVal handler As TotalCountHandler)
        AddHandler ItemsCountLoaded, handler
    End Sub

    Public Sub RemoveTotalCountHandler(ByVal handler As TotalCountHandler)
        RemoveHandler ItemsCountLoaded, handler
    End Sub

    Public Sub AddFileFoundHandler(ByVal handler As FileFoundHandler)
        AddHandler CurrentItemChanged, handler
    End Sub

    Public Sub RemoveFileFoundHandler(ByVal handler As FileFoundHandler)
        RemoveHandler CurrentItemChanged, handler
    End Sub

    Public Sub AddCompletedHandler(ByVal handler As CompletedHandler)
        AddHandler ItemsLoaded, handler
    End Sub

    Public Sub RemoveCompletedHandler(ByVal handler As CompletedHandler)
        RemoveHandler ItemsLoaded, handler
    End Sub
#End Region

#Region "Variables"

    ''' <summary>
    ''' Start reads its GetFiles result as FileInfo objects, and Cancel forwards to it.
    ''' </summary>
    Private WithEvents FileSearch As FileSearcher = New FileSearcher()
    Private lvout As ListView = Nothing
    Private fol As String = String.Empty
    Private filetofind As String = String.Empty
    Private treeload As Boolean = False
    ''' <summary>
    ''' Set only by Cancel and never reset here, so a Start after Cancel still searches but then
    ''' reports aborted with zero processed.
    ''' </summary>
    Private stopthread As Boolean = False
    Private noanalyzeall As Boolean = False
    Private _ignoreErrors As Boolean = False
    Private errorcount As Integer = 0

    Private Structure ScanEntry
        Public _isChecked As Boolean
        Public _displayText As String
    End Structure

    ''' <summary>
    ''' Filled by AddListItem with ListViewItems; GetItems returns this same list object, so the
    ''' caller must put the items into a view.
    ''' </summary>
    Private arrayitems As New ArrayList
    ''' <summary>
    ''' Means files attempted after Start, but files successfully added after SetFilesFromList.
    ''' </summary>
    Private jsu As Integer = 0

#End Region

    Public Function IsLoadAll() As Boolean
        Return noanalyzeall
    End Function

    Public Function IsIgnoreErrors() As Boolean
        Return _ignoreErrors
    End Function

    Public Function GetErrorCount() As Integer
        Return errorcount
    End Function

    Public Function GetItems() As ArrayList
        Return arrayitems
    End Function

    Public Function GetLoadedCount() As Integer
        Return jsu
    End Function

#Region "Functions"
    ''' <summary>
    ''' Initiates Analysis And Loading Of Items
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Start()
        Dim a As Integer = 0
        ' Drops failures from any earlier run so only this run's failures are recorded.
        AppGlobals._sharedState.Clear()
        Try
            ' If the search throws, only a completion marked aborted is raised, without a total
            ' count.
            FileSearch.StartSearch(fol, filetofind, Nothing, treeload)
        Catch ex As Exception
            RaiseEvent ItemsLoaded(True, 0, False)
            Exit Sub
        End Try

        If stopthread = True Then
            RaiseEvent ItemsLoaded(stopthread, 0, False)
        Else
            ' The total includes files that will later be filtered out, fail or be cut off by the
            ' trial limit.
            RaiseEvent ItemsCountLoaded(FileSearch.GetFiles().Count)

            If FileSearch.GetFiles().Count > 0 Then
                ' Progress is raised only when a file's folder differs from the previous file's.
                ' With three files in A and then two in B it fires as (1, A) and (4, B).
                Dim lastp As String = String.Empty

                Dim strrs As String 'The file extension
                Dim struf, strf As String

                ' A failed FileInfo cast or property read lands in the outer empty Catch, so that
                ' entry is skipped and not counted.
                For Each it As Object In FileSearch.GetFiles()
                    Try
                        strf = CType(it, FileInfo).FullName
                        struf = CType(it, FileInfo).DirectoryName
                        strrs = CType(it, FileInfo).Extension
                        Dim n As TagEditor = Nothing

                        ' Both branches read the file the same way; only the first file of a
                        ' folder updates lastp and raises progress.
                        If lastp <> struf Then
                            Try
                                n = New TagEditor(strf, strrs)
                                n.ReadTags()
                                n.LoadCover()
                                If n.GetErrorMessage().Length = 0 Then
                                    ' When the flag is False every error-free file is added; when
                                    ' True only files whose HasNoTags is False are added.
                                    If noanalyzeall = False Then
                                        ' Trial cut-off: with no _appState, FileLoadLimitation
                                        ' mode, and baw() at or above FileLoadLimits(1), the loop
                                        ' ends before this file is added or counted.
                                        If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1) Then
                                            Exit For
                                        Else
                                            AddListItem(n)
                                        End If
                                    Else
                                        If n.HasNoTags() = False Then
                                            If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1) Then
                                                Exit For
                                            Else
                                                AddListItem(n)
                                            End If
                                        End If
                                    End If
                                Else
                                    ' A non-empty error message records a failure and skips the
                                    ' item, but the file still counts toward a.
                                    AppGlobals._sharedState.RecordFailure(strf, n.GetErrorMessage())
                                End If
                            Catch ex As Exception
                                AppGlobals._sharedState.RecordFailure(strf, ex.Message)
                            Finally
                                ' Finally runs even on Exit For, so the editor is disposed on
                                ' every path out of the Try.
                                If n IsNot Nothing Then
                                    n.Dispose()
                                End If
                                n = Nothing
                            End Try

                            a += 1
                            lastp = struf

                            RaiseEvent CurrentItemChanged(a, struf)
                        Else
                            Try
                                n = New TagEditor(strf, strrs)
                                n.ReadTags()
                                n.LoadCover()
                                If n.GetErrorMessage().Length = 0 Then
                                    If noanalyzeall = False Then
                                        If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1) Then
                                            Exit For
                                        Else
                                            AddListItem(n)
                                        End If
                                    Else
                                        If n.HasNoTags() = False Then
                                            If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1) Then
                                                Exit For
                                            Else
                                                AddListItem(n)
                                            End If
                                        End If
                                    End If
                                Else
                                    AppGlobals._sharedState.RecordFailure(strf, n.GetErrorMessage())
                                End If
                            Catch ex As Exception
                                AppGlobals._sharedState.RecordFailure(strf, ex.Message)
                            Finally
                                If n IsNot Nothing Then
                                    n.Dispose()
                                End If
                                n = Nothing
                            End Try

                            a += 1
                        End If
                    Catch ex As Exception
                    End Try
                    ' Cancellation is only seen between files, so the file in progress always
                    ' finishes first.
                    If stopthread = True Then Exit For

                Next
            End If

            ' Counts attempted files, not added items; GetItems().Count can be smaller.
            jsu = a

            ' TrialLimit re-evaluates the trial condition after the loop, so it is True whenever
            ' the limit is reached, even if the loop ran to its end.
            RaiseEvent ItemsLoaded(stopthread, a, (AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1)))
        End If

    End Sub

    ''' <summary>
    ''' Aborts Items Loading
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Cancel()
        ' The flag is set before the search is cancelled, so Start sees it as soon as StartSearch
        ' returns.
        stopthread = True
        FileSearch.Cancel()
    End Sub

    Private Sub SetFilesFromList(ByVal Files() As String) 'Params
        ' Failures are cleared as in Start, but exceptions in this loop are not recorded.
        AppGlobals._sharedState.Clear()
        Dim a As Integer = 0


        For Each it As String In Files
            ' Checked before each path, so reaching the limit stops all remaining files.
            If AppGlobals._appState Is Nothing AndAlso AppGlobals._licenseChecker.GetTrialMode() = TrialLicense.TrialModes.FileLoadLimitation AndAlso AppGlobals.MainForm._autoLookupListView.baw() >= AppGlobals._paths.FileLoadLimits(1) Then
                Exit For
            Else
                Dim n As TagEditor = Nothing

                Try
                    n = New TagEditor(it)

                    n.ReadTags()
                    n.LoadCover()

                    ' Reached only when reading tags and cover did not throw; unlike Start,
                    ' GetErrorMessage is not checked here.
                    AddListItem(n)
                    ' Counts only items actually added.
                    a += 1
                Catch ex As Exception

                Finally
                    If n IsNot Nothing Then
                        n.Dispose()
                    End If
                    n = Nothing
                End Try
            End If
        Next

        jsu = a

    End Sub
    ''' <summary>
    ''' Adds Item To Objects List Collection
    ''' </summary>
    ''' <param name="Item">Object Of Type TagEditor</param>
    ''' <remarks></remarks>
    Private Sub AddListItem(ByVal Item As TagEditor)

        ' One slot per list-view column. Values are placed by each column's Index, so the form's
        ' column order decides positions.
        Dim temp(AppGlobals.MainForm._autoLookupListView.Columns.Count - 1) As Object
        Dim a, e As Integer
        Dim bytes As UInt32

        'Clear The Array Temp
        For a = 0 To AppGlobals.MainForm._autoLookupListView.Columns.Count - 1
            ' Pre-filling with empty strings gives every column a sub-item even when nothing is
            ' set below.
            temp(a) = String.Empty
        Next

        ' Slot 0 becomes the item Text; the file-name column gets the same path.
        temp(0) = Item.GetFilePath()
        temp(AppGlobals.MainForm._autoLookupStatusColumn.Index) = StringDecryptor.DecryptString(493757798)
        temp(AppGlobals.MainForm._autoLookupFileNameColumn.Index) = Item.GetFilePath()
        temp(AppGlobals.MainForm._autoLookupArtistColumn.Index) = Item.GetArtist()
        temp(AppGlobals.MainForm._autoLookupAlbumColumn.Index) = Item.GetAlbum()
        ' Track and year are turned into text through UInt32, so a track of 7 shows "7" and a zero
        ' shows "0", not blank.
        bytes = Item.GetTrack()
        temp(AppGlobals.MainForm._autoLookupTrackNumberColumn.Index) = bytes.ToString
        temp(AppGlobals.MainForm._autoLookupTrackTitleColumn.Index) = Item.GetTitle()
        bytes = Item.GetYear()
        temp(AppGlobals.MainForm._autoLookupYearColumn.Index) = bytes.ToString
        temp(AppGlobals.MainForm._autoLookupGenreColumn.Index) = Item.GetId3v1Genre()

        ' Artwork and lyrics columns get the same marker string when present and empty text
        ' otherwise.
        If Item.GetCover() IsNot Nothing Then
            temp(AppGlobals.MainForm._autoLookupHasArtworkColumn.Index) = StringDecryptor.DecryptString(493759120)
        Else
            temp(AppGlobals.MainForm._autoLookupHasArtworkColumn.Index) = String.Empty
        End If

        If Item.GetLyrics().Length > 0 Then
            temp(AppGlobals.MainForm._autoLookupHasLyricsColumn.Index) = StringDecryptor.DecryptString(493759120)
        Else
            temp(AppGlobals.MainForm._autoLookupHasLyricsColumn.Index) = String.Empty
        End If

        temp(AppGlobals.MainForm._autoLookupComposersColumn.Index) = Item.GetComposer()

        temp(AppGlobals.MainForm._autoLookupTrackPuidColumn.Index) = String.Empty
        temp(AppGlobals.MainForm._autoLookupReleasePuidColumn.Index) = String.Empty


        temp(AppGlobals.MainForm._autoLookupLyricsContentColumn.Index) = Item.GetLyrics()

        'Create The Item
        Dim litem As New ListViewItem

        litem.Text = CStr(temp(0))

        ' Starting at 1 skips the Text slot, so the sub-item count matches the column count.
        For e = 1 To temp.Length - 1
            litem.SubItems.Add(temp(e))
        Next

        Try
            ' The cover goes into Tag only when the artwork marker was written; any exception
            ' leaves Tag empty.
            If temp(AppGlobals.MainForm._autoLookupHasArtworkColumn.Index) = StringDecryptor.DecryptString(493759120) Then
                litem.Tag = Item.GetCover()
            End If
        Catch ex As Exception
        End Try
        ' Kept in arrayitems rather than added to the list view here.
        arrayitems.Add(litem)

        ' Passes baw() plus one to bax for each added item; the trial checks compare baw() with
        ' FileLoadLimits(1), so each addition moves toward that cut-off.
        AppGlobals.MainForm._autoLookupListView.bax(AppGlobals.MainForm._autoLookupListView.baw() + 1)
        temp = Nothing
    End Sub
#End Region

End Class
