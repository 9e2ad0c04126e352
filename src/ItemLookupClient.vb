' Looks up descriptive data such as title, number, images and performers for a batch of files on a
' BackgroundWorker. StartLookup stores the items and starts a fresh worker; its DoWork handler
' runs ProcessItem on each item, appends the LookupResult to results and reports it through
' ProgressChanged, and RunWorkerCompleted finally tells the completed handlers whether the run was
' cancelled or failed. ProcessItem uses the lookup mode to choose the order of two strategies.
' TryFetchItem runs the fingerprint console tool and sends its output to a web call, while
' TryFetchItemByCode runs the tag console tool and feeds its output to a search request and a
' details request. A successful result from either strategy is then filled out with album data
' from AlbumSearcher. Settings such as the resolve, secondary and image levels are read while
' items are processed, so a change made during a run affects the items that follow.
Imports System.ComponentModel
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Xml

Partial Public NotInheritable Class ItemLookupClient

#Region "Declarations"
    'private members supporting various properties and events
    Private lookupProcess As Process 'process used by the fingerprint console app call
    ''' <summary>
    ''' Read-only after construction: the constructor sets it to a fixed prefix followed by
    ''' installationId, and it is inserted into the search and details request URLs.
    ''' </summary>
    Private ReadOnly requestKey As String = String.Empty
    ''' <summary>
    ''' Multicast delegate lists built by the Add and Remove methods below; each stays Nothing until
    ''' a handler is added, which is why every raise site checks for Nothing first.
    ''' </summary>
    Private logHandlers As LogHandler
    Private progressHandlers As ProgressHandler
    Private debugHandlers As DebugHandler
    Private itemHandlers As ItemHandler
    Private completedHandlers As CompletedHandler
    ''' <summary>
    ''' Executable that CallCmdLineFPE launches; assigned only when the constructor's security code
    ''' check passes.
    ''' </summary>
    Private fingerprintToolPath As String = String.Empty
    ''' <summary>
    ''' Passed as the first command-line argument to the fingerprint tool.
    ''' </summary>
    Private toolKey As String = String.Empty
    ''' <summary>
    ''' Executable that CallCmdLineFME launches with redirected standard output.
    ''' </summary>
    Private tagToolPath As String = String.Empty
    Private installationId As String = String.Empty
    ''' <summary>
    ''' Selects which image row the web calls download: primary takes row index 2 of the image
    ''' table, secondary row index 3, and none skips image downloads altogether; SetSecondaryMode
    ''' can switch it to secondary.
    ''' </summary>
    Private currentImageLevel As ImageLevel = ImageLevel.primary
    ''' <summary>
    ''' Chooses which of three fixed argument formats CallCmdLineFME passes to the tag tool.
    ''' </summary>
    Private currentSearchMode As SearchMode = SearchMode.tryTightMatch
    Private extraSetting As String = String.Empty
    ''' <summary>
    ''' Replaced by a new instance in InitializeBgw on every StartLookup, so handlers never pile up
    ''' on one worker across runs.
    ''' </summary>
    Private lookupWorker As BackgroundWorker
    ''' <summary>
    ''' While this is True, DoWork waits before starting the next item.
    ''' </summary>
    Private cancelPending As Boolean = False
    Private cancelled As Boolean = False
    ''' <summary>
    ''' Polled once per item by DoWork, so a pause takes effect before the next item begins, never
    ''' partway through one.
    ''' </summary>
    Private paused As Boolean = False
    ''' <summary>
    ''' Holds the caller's list by reference; DoWork enumerates it with For Each on the worker
    ''' thread, so adding or removing entries during a run makes the enumerator throw.
    ''' </summary>
    Private items As List(Of InputItem)
    ''' <summary>
    ''' Message of an exception that escaped DoWork; a non-empty value makes the completed handlers
    ''' receive True.
    ''' </summary>
    Private workerError As String = String.Empty
    Private currentLookupMode As LookupMode = LookupMode.fingerprint
    Private currentResolveMode As ResolveMode = ResolveMode.large
    Private currentSecondaryMode As SecondaryMode = SecondaryMode.dontretrieve
    Private currentStatusLevel As StatusLevel = StatusLevel.retrieve
    ''' <summary>
    ''' Set True by DoWork on the worker thread and False by RunWorkerCompleted once the completed
    ''' handlers have run.
    ''' </summary>
    Private running As Boolean = False
    ''' <summary>
    ''' Receives one LookupResult per processed item; StartLookup does not clear it, so entries from
    ''' earlier runs stay ahead of the new ones.
    ''' </summary>
    Private results As List(Of LookupResult) = New List(Of LookupResult)
    Private maxResults As Integer = 10
    Private verbose As Boolean = False
#End Region

#Region "Contructors And Destructors"
    ''' <summary>
    ''' creates a new instance of the lookup class
    ''' 1 - fingerprint extractor executable file path
    ''' 2 - key passed to the fingerprint extractor
    ''' 3 - tag tool executable path
    ''' 4 - guid for the computer
    ''' </summary>
    ''' <param name="securityCode"></param>
    ''' <param name="fpeFilePath"></param>
    ''' <param name="lastfmApiKey"></param>
    ''' <param name="mp3TagExeFilePath"></param>
    ''' <param name="installationGuid"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal securityCode As String, ByVal fpeFilePath As String, ByVal lastfmApiKey As String, ByVal mp3TagExeFilePath As String, ByVal installationGuid As String)
        'assign console application paths to private members so we can call them internally
        If securityCode <> StringDecryptor.DecryptString(493757217) Then Throw New Exception(StringDecryptor.DecryptString(493838027)) Else fingerprintToolPath = fpeFilePath
        ' Reached only when securityCode matched the fixed string, since a mismatch throws on the
        ' line above and ends construction before these assignments.
        toolKey = lastfmApiKey
        tagToolPath = mp3TagExeFilePath
        installationId = installationGuid
        ' requestKey is ReadOnly, so the constructor is the only place it can be set.
        requestKey = StringDecryptor.DecryptString(493846029) & installationId
    End Sub
#End Region

#Region "Public Properties And Events"

#Region "Events"

    ''' <summary>
    ''' Synchronized locks on this instance, so concurrent Add and Remove calls cannot lose each
    ''' other's changes; Delegate.Combine with a Nothing list simply returns the new handler.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddLogHandler(ByVal handler As LogHandler)
        logHandlers = DirectCast([Delegate].Combine(logHandlers, handler), LogHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveLogHandler(ByVal handler As LogHandler)
        ' Delegate.Remove drops the last matching occurrence and returns Nothing once the list is
        ' empty, which the Nothing checks at each raise site depend on.
        logHandlers = DirectCast([Delegate].Remove(logHandlers, handler), LogHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddProgressHandler(ByVal handler As ProgressHandler)
        progressHandlers = DirectCast([Delegate].Combine(progressHandlers, handler), ProgressHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveProgressHandler(ByVal handler As ProgressHandler)
        progressHandlers = DirectCast([Delegate].Remove(progressHandlers, handler), ProgressHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddDebugHandler(ByVal handler As DebugHandler)
        debugHandlers = DirectCast([Delegate].Combine(debugHandlers, handler), DebugHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveDebugHandler(ByVal handler As DebugHandler)
        debugHandlers = DirectCast([Delegate].Remove(debugHandlers, handler), DebugHandler)
    End Sub

    ''' <summary>
    ''' Item handlers are raised for each item only when verbose is set, unlike log handlers, which
    ''' are raised for every item.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddItemHandler(ByVal handler As ItemHandler)
        itemHandlers = DirectCast([Delegate].Combine(itemHandlers, handler), ItemHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveItemHandler(ByVal handler As ItemHandler)
        itemHandlers = DirectCast([Delegate].Remove(itemHandlers, handler), ItemHandler)
    End Sub

    ''' <summary>
    ''' Completed handlers receive True when the run was cancelled or failed and False when it
    ''' finished normally.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub AddCompletedHandler(ByVal handler As CompletedHandler)
        completedHandlers = DirectCast([Delegate].Combine(completedHandlers, handler), CompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Public Sub RemoveCompletedHandler(ByVal handler As CompletedHandler)
        completedHandlers = DirectCast([Delegate].Remove(completedHandlers, handler), CompletedHandler)
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' define which lookup to try first
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetLookupMode() As LookupMode
        Return currentLookupMode
    End Function

    ''' <summary>
    ''' ProcessItem reads this for each item, so a change during a run applies from the next item
    ''' onwards.
    ''' </summary>
    Public Sub SetLookupMode(ByVal value As LookupMode)
        currentLookupMode = value
    End Sub

    Public Function GetResolveMode() As ResolveMode
        Return currentResolveMode
    End Function

    ''' <summary>
    ''' Decides how TryFetchItem derives Title and Number: small scans stored category listings,
    ''' large reads the child list of the item's group.
    ''' </summary>
    Public Sub SetResolveMode(ByVal value As ResolveMode)
        currentResolveMode = value
    End Sub

    Public Function GetSecondaryMode() As SecondaryMode
        Return currentSecondaryMode
    End Function

    ''' <summary>
    ''' Switching to retrieve also sets the image level to secondary; switching away afterwards
    ''' leaves the image level as it is.
    ''' </summary>
    Public Sub SetSecondaryMode(ByVal value As SecondaryMode)
        currentSecondaryMode = value
        If currentSecondaryMode = SecondaryMode.retrieve Then
            currentImageLevel = ImageLevel.secondary
        End If
    End Sub

    Public Function GetStatusLevel() As StatusLevel
        Return currentStatusLevel
    End Function

    Public Sub SetStatusLevel(ByVal value As StatusLevel)
        currentStatusLevel = value
    End Sub

    ''' <summary>
    ''' check whether or not extraction is currently running
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsRunning() As Boolean
        ' running only becomes True once DoWork starts on the worker thread, so right after
        ' StartLookup this can still return False.
        Return running
    End Function

    Public Function GetResults() As List(Of LookupResult)
        ' Returns the live list rather than a copy; the worker thread appends to it during a run.
        Return results
    End Function

    Public Function GetMaxResults() As Integer
        Return maxResults
    End Function

    Public Sub SetMaxResults(ByVal value As Integer)
        maxResults = value
    End Sub

    ''' <summary>
    ''' enable or disable logging
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetVerbose() As Boolean
        Return verbose
    End Function

    ''' <summary>
    ''' Verbose gates the item and debug handler calls; log handlers are raised whatever this is set
    ''' to.
    ''' </summary>
    Public Sub SetVerbose(ByVal value As Boolean)
        verbose = value
    End Sub
#End Region

#End Region

#Region "Public Subs"

#Region "Connection Managment"

    ''' <summary>
    ''' Progress reporting and cancellation support must both be enabled here, otherwise
    ''' ReportProgress and CancelAsync throw InvalidOperationException.
    ''' </summary>
    Private Sub InitializeBgw()

        'initialize background worker object
        lookupWorker = New BackgroundWorker : lookupWorker.WorkerReportsProgress = True : lookupWorker.WorkerSupportsCancellation = True
        AddHandler lookupWorker.ProgressChanged, AddressOf GetTags_Bgw_ProgressChanged
        AddHandler lookupWorker.RunWorkerCompleted, AddressOf GetTags_Bgw_RunWorkerCompleted
        AddHandler lookupWorker.DoWork, AddressOf GetTags_Bgw_DoWork

    End Sub

    ''' <summary>
    ''' Ignored while a run is flagged as running; otherwise workerError is reset so a previous
    ''' failure does not mark this run as failed, and a new worker is created and started.
    ''' </summary>
    Public Sub StartLookup(ByVal inputItems As List(Of InputItem))

        If running Then Exit Sub

        'holds the collection of music files that are selected in the gui
        items = inputItems
        workerError = String.Empty

        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756633))

        InitializeBgw()

        'start background worker
        lookupWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' cancels the entire lookup process
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CancelLookup()

        ' CancelAsync only sets CancellationPending; DoWork checks it after the current item is
        ' finished, so that item is still processed, stored and reported.
        cancelPending = True

        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756458))

        'stop background worker
        lookupWorker.CancelAsync()

        'set flags
        cancelled = True
        cancelPending = False

    End Sub

#End Region

#Region "Pause And Resume"

    ''' <summary>
    ''' Takes effect at the next item boundary, because DoWork polls the flag once per item every
    ''' second.
    ''' </summary>
    Public Sub PauseLookup()
        paused = True
        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756852))
    End Sub

    ''' <summary>
    ''' The waiting DoWork loop notices the cleared flag within its one-second sleep and continues
    ''' with the pending item.
    ''' </summary>
    Public Sub ResumeLookup()
        paused = False
        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756922))
    End Sub

#End Region

#End Region

#Region "Private And Restricted Methods"

    ''' <summary>
    ''' Runs on the worker thread: for each item it honours pending cancel and pause flags, resolves
    ''' the item, stores and reports the result, then checks for cancellation before moving on.
    ''' </summary>
    Private Sub GetTags_Bgw_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        Dim worker As BackgroundWorker = TryCast(sender, BackgroundWorker)

        ' Counts finished items; ReportProgress passes this count, not a percentage, so with five
        ' items the progress handlers see 1 through 5.
        Dim processedFiles As Integer = 0
        running = True

        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756653))

        For Each item As InputItem In items

            If verbose Then
                If itemHandlers IsNot Nothing Then itemHandlers.Invoke(item.Code)
            End If
            ' Log handlers get every item code, whether or not verbose is set.
            If logHandlers IsNot Nothing Then logHandlers.Invoke(item.Code)

            'wait while a cancel is being processed
            Do While cancelPending
                ' Polls every 250 ms until the cancel flag clears.
                Thread.Sleep(250)
            Loop

            'pause process if the user has called the pause function but has not yet resumed
            While paused
                ' Polls once a second, so resuming can take up to a second to be noticed.
                Thread.Sleep(1000)
            End While

            Dim result As LookupResult = New LookupResult

            ' ProcessItem builds and returns its own LookupResult, which replaces the empty one
            ' created on the line above.
            result = ProcessItem(item.Code)
            ' Set after ProcessItem, which returns a new result, so the handlers can find the row.
            result.Key = item.Code : result.Value = item.Label

            'add this result to the datastore collection
            results.Add(result)

            'increment progress
            processedFiles += 1
            ' Because LookupResult is a Structure, the results list and the progress event each
            ' hold their own copy; when the worker was started from a UI thread, the
            ' ProgressChanged handler runs on that thread.
            lookupWorker.ReportProgress(processedFiles, result)

            ' Cancellation is checked only after the item has been stored and reported; setting
            ' e.Cancel makes RunWorkerCompleted see Cancelled as True.
            If worker.CancellationPending Then
                e.Cancel = True
                Exit For
            End If
        Next

        ' Waits one second after the last item before the final cancellation check and log
        ' message.
        Thread.Sleep(1000)

        ' When cancellation is still pending, it requests cancel again, sleeps three seconds and
        ' drops the reference to the worker; StartLookup creates a new worker for every run in any
        ' case.
        If worker.CancellationPending AndAlso lookupWorker.IsBusy Then

            'cancel
            lookupWorker.CancelAsync()

            'this check exists to make sure that the process is always cancelled
            Do While lookupWorker IsNot Nothing AndAlso lookupWorker.IsBusy
                Thread.Sleep(3000)
                lookupWorker = Nothing
            Loop
        End If

        If logHandlers IsNot Nothing Then logHandlers.Invoke(StringDecryptor.DecryptString(493756512))

    End Sub

    ''' <summary>
    ''' raised when each file has been processed in order to update the progressbar in the gui
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GetTags_Bgw_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
        ' DirectCast restores the LookupResult passed as UserState; the percentage argument is the
        ' processed-item count from DoWork.
        If progressHandlers IsNot Nothing Then progressHandlers.Invoke(e.ProgressPercentage, DirectCast(e.UserState, LookupResult))
    End Sub

    ''' <summary>
    ''' raised when the worker has finished or was cancelled
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GetTags_Bgw_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        ' An exception thrown inside DoWork arrives here as e.Error, and its message is kept in
        ' workerError.
        If e.Error IsNot Nothing Then
            workerError = e.Error.Message
        End If

        ' Either a cancellation or any worker error makes the completed handlers receive True.
        If e.Cancelled Or workerError <> String.Empty Then

            'pass true when cancelled, this tells the calling app to roll back datasource
            If completedHandlers IsNot Nothing Then completedHandlers.Invoke(True)

        Else
            If completedHandlers IsNot Nothing Then completedHandlers.Invoke(False)
        End If

        ' Cleared only after the handlers return, so handlers still see IsRunning as True.
        running = False

    End Sub

    ''' <summary>
    ''' Runs the fingerprint strategy for one file synchronously on the calling thread; the Boolean
    ''' outcome is dropped, so callers must check Success on the returned result.
    ''' </summary>
    Public Function GetItemByKey(ByVal filePath As String) As LookupResult
        Dim result As LookupResult = New LookupResult
        TryFetchItem(filePath, result)
        Return result
    End Function

    ''' <summary>
    ''' Runs the tag-tool strategy for one file synchronously; as above, only Success on the result
    ''' shows the outcome.
    ''' </summary>
    Public Function GetItemByCode(ByVal filePath As String) As LookupResult
        Dim result As LookupResult = New LookupResult
        TryFetchItemByCode(filePath, result)
        Return result
    End Function

    ''' <summary>
    ''' Tries the two strategies in the order set by the lookup mode and falls back to the second
    ''' only when the first returns False.
    ''' </summary>
    Private Function ProcessItem(ByVal filePath As String) As LookupResult

        Dim result As LookupResult = New LookupResult

        If currentLookupMode = LookupMode.fingerprint Then
            ' result is passed ByRef, so fields written by a failed first attempt, such as an
            ' error text, are still present when the second attempt runs.
            If Not TryFetchItem(filePath, result) Then
                TryFetchItemByCode(filePath, result)
            End If
        ElseIf currentLookupMode = LookupMode.lastfm AndAlso Not TryFetchItemByCode(filePath, result) Then
            TryFetchItem(filePath, result)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Fingerprints the file with the console tool, sends the fingerprint to a web call to identify
    ''' the item, resolves its title and number according to the resolve mode, then fills out the
    ''' result with album data and, in retrieve mode, a secondary image.
    ''' </summary>
    Public Function TryFetchItem(ByVal filePath As String, ByRef result As LookupResult) As Boolean

        Dim output As String = String.Empty
        Dim info As ItemInfo = New ItemInfo
        Dim detail As DetailRecord = New DetailRecord

        ' The path is wrapped on both sides with the same fixed string, which CallCmdLineFPE
        ' removes again to build the name of the output file the tool writes.
        output = CallCmdLineFPE(fingerprintToolPath, StringDecryptor.DecryptString(493764586) & filePath & StringDecryptor.DecryptString(493764586))

        ' Output whose first six characters equal the fixed prefix is recorded as the error, but
        ' execution carries on and that text is still sent to the web call.
        If Left(output, 6) = StringDecryptor.DecryptString(493846077) Then
            result.Success = False
            result.[Error] = output
        End If

        ' The web call reports Found only when the response's second table has a row; failures
        ' come back as Found False with an ErrorMessage rather than as exceptions.
        info = CallAudioScrobblerForAlbumID(output)

        If info.Found Then

            Dim stored As StoredItemResult = New StoredItemResult
            Dim children As List(Of ChildEntry)

            If currentResolveMode = ResolveMode.small Then
                stored = FindStoredItem(info.Category, info.Name)
                If stored.Found Then
                    result.Title = stored.Title
                    ' Any failure while copying the number is ignored, leaving Number at its
                    ' previous value.
                    Try
                        result.Number = stored.Number
                    Catch ex As Exception

                    End Try
                End If
            ElseIf currentResolveMode = ResolveMode.large Then
                ' Title comes from the group, and Number is the 1-based position of the first
                ' child whose title matches the name ignoring case; for children A, B, C and a
                ' name of b, Number becomes 2, and with no match Number is left unchanged.
                result.Title = info.Group
                children = New List(Of ChildEntry)
                children = GetChildEntries(info.GroupId)
                For Each child As ChildEntry In children
                    If LCase(child.Title) = LCase(info.Name) Then
                        result.Number = child.Number
                        Exit For
                    End If
                Next
            End If

            ' Set for every found item, whichever resolve mode was used.
            result.ItemId = info.ItemId
            result.Name = info.Name
            result.Source = ResultSource.fromSearch
            result.Success = True

            ' Searches for the album by item id and group title to fill in cover, category, group
            ' and performers.
            Dim searcher As AlbumSearcher = New AlbumSearcher
            searcher = New AlbumSearcher
            searcher.SearchAlbums(info.ItemId, info.Group)

            If searcher.GetSearchParams().IsAvailable Then
                Dim album As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
                result.Icon = album.CoverImage
                result.Category = album.Copyright
                result.Group = album.Description

                ' Performers are copied only from the first track whose number equals
                ' result.Number; if no track matches, Options stays Nothing.
                If searcher.GetSearchParams().Tracks.Count > 0 Then
                    Dim current As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
                    For index As Integer = 0 To current.Tracks.Count - 1
                        current = searcher.GetSearchParams()
                        If CUInt(current.Tracks(index).TrackNumber) = result.Number Then
                            result.Options = New Collection
                            current = searcher.GetSearchParams()
                            For Each performer As String In current.Tracks(index).Performers
                                result.Options.Add(performer)
                            Next
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Only in retrieve mode does a details request run, and only its secondary image is
            ' used.
            If currentSecondaryMode = SecondaryMode.retrieve Then
                detail = CallAudioScrobblerFromFile(info.ItemId, info.Name)
                If detail.Found Then
                    result.ImageSmall = detail.SecondaryImage
                End If
            End If

            result.Source = ResultSource.fromSearch
            Return True
        End If

        ' Returns False only when the web call did not find the item; a found item returns True
        ' even if no number or album data could be resolved.
        Return False

    End Function

    ''' <summary>
    ''' Runs the tag tool on files with one fixed extension, searches the web service with its
    ''' output, and resolves the match through a details request or, failing that, through the
    ''' stored category listings; successful results are then filled out with album data.
    ''' </summary>
    Public Function TryFetchItemByCode(ByVal filePath As String, ByRef result As LookupResult) As Boolean

        Dim remote As RemoteItem = New RemoteItem
        Dim detail As DetailRecord = New DetailRecord
        Dim stored As StoredItemResult = New StoredItemResult
        Dim output As String = String.Empty

        ' Only files whose lower-cased extension equals the fixed value go to the tag tool; any
        ' other extension fails at once with a fixed ErrorDetail.
        If LCase(FileNameHelper.GetFileExtension(filePath)) = StringDecryptor.DecryptString(493760254) Then
            ' Waits one second before every tool run.
            Thread.Sleep(1000)
            output = CallCmdLineFME(filePath)
            ' Output starting with the fixed six-character prefix is the tool wrapper's error
            ' text; it is kept in ErrorDetail and the lookup stops here.
            If Left(output, 6) = StringDecryptor.DecryptString(493846077) Then
                result.Success = False
                result.ErrorDetail = output
                Return False
            End If
        Else
            result.Success = False
            result.ErrorDetail = StringDecryptor.DecryptString(493846056)
            Return False
        End If

        ' An empty output, which CallCmdLineFME returns when its marker is absent, skips the web
        ' calls and ends with Source set to failed.
        If output.Length > 0 Then

            remote = CallAudioScrobblerFromSearch(output)

            If remote.Success Then

                ' The details request is keyed by the search result's parent key and key.
                detail = CallAudioScrobblerFromFile(remote.ParentKey, remote.Key)

                If detail.Found Then
                    result.Title = detail.ParentTitle
                    result.ItemId = detail.ParentKey
                    result.Name = detail.Name
                    Try
                        ' Number is parsed from the parent's note text; text that CUInt cannot
                        ' convert gives 0, so "7" becomes 7 and an empty string becomes 0.
                        result.Number = CUInt(detail.ParentNote)
                    Catch ex As Exception
                        result.Number = 0
                    End Try
                    result.Source = ResultSource.fromConsole
                    result.Success = True
                    result.ImageLarge = detail.PrimaryImage
                    result.ImageSmall = detail.SecondaryImage

                    ' In retrieve mode a second details request supplies ImageSmall; while the
                    ' image level is secondary, the details calls fill SecondaryImage and leave
                    ' PrimaryImage empty.
                    If currentSecondaryMode = SecondaryMode.retrieve Then
                        detail = CallAudioScrobblerFromFile(detail.ParentKey, remote.Key)
                        If detail.Found Then
                            result.ImageSmall = detail.SecondaryImage
                        End If
                    End If

                    result.Source = ResultSource.fromConsole

                ElseIf Len(remote.ParentCode) > 0 AndAlso remote.Key.Length > 0 Then

                    ' When details were not found but the search returned a parent code and a key,
                    ' the stored listings are scanned instead; a match returns at once, without
                    ' album data.
                    stored = FindStoredItem(remote.ParentCode, remote.Key)

                    If stored.Found Then
                        result.Title = stored.Title
                        result.ItemId = remote.ParentKey
                        result.Name = remote.Key
                        result.Number = stored.Number
                        result.Source = ResultSource.fromConsole
                        result.Success = True
                        ' Source is assigned twice in this branch, and the later value is the one
                        ' callers see.
                        result.Source = ResultSource.fromLastfm
                        Return True
                    End If
                End If

                ' Album data is added only when a branch above marked the result as successful;
                ' the search uses the search result's parent key together with the resolved title.
                If result.Success Then

                    Dim searcher As AlbumSearcher = New AlbumSearcher
                    searcher = New AlbumSearcher
                    searcher.SearchAlbums(remote.ParentKey, result.Title)

                    If searcher.GetSearchParams().IsAvailable Then
                        Dim album As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
                        result.Icon = album.CoverImage
                        result.Category = album.Copyright
                        result.Group = album.Description

                        If searcher.GetSearchParams().Tracks.Count > 0 Then
                            Dim current As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
                            For index As Integer = 0 To current.Tracks.Count - 1
                                current = searcher.GetSearchParams()
                                If CUInt(current.Tracks(index).TrackNumber) = result.Number Then
                                    result.Options = New Collection
                                    current = searcher.GetSearchParams()
                                    For Each performer As String In current.Tracks(index).Performers
                                        result.Options.Add(performer)
                                    Next
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' The result counts as found even when no album data was available.
                    Return True
                End If

            Else
                ' A failed search records a fixed ErrorDetail; the search's own ErrorMessage is
                ' not copied into the result.
                result.Success = False
                result.ErrorDetail = StringDecryptor.DecryptString(493846092)
                result.Source = ResultSource.failed
                Return False
            End If
        End If

        ' Reached when the tool produced no output, or when neither the details request nor the
        ' stored listings resolved the item.
        result.Success = False
        result.Source = ResultSource.failed
        Return False

    End Function

#End Region

#Region "Command Line Calls"

    ''' <summary>
    ''' runs the fingerprint console app and reads the xml file it writes back in
    ''' </summary>
    ''' <param name="toolPath">path of the console app</param>
    ''' <param name="fileArgument">quoted filename to look up</param>
    ''' <remarks></remarks>
    Private Function CallCmdLineFPE(ByVal toolPath As String, ByVal fileArgument As String) As String

        ' Output file name: the argument with the wrapping string removed, followed by a fixed
        ' suffix.
        Dim outputFile As String = fileArgument.Replace(StringDecryptor.DecryptString(493764586), String.Empty) & StringDecryptor.DecryptString(493846421)

        Dim resultSet As DataSet

        Try

            ' The process is kept in the lookupProcess field; the Finally block closes and
            ' disposes it and resets the field to Nothing.
            lookupProcess = New Process

            ' Launches the fingerprintToolPath field, not the toolPath argument, so the argument
            ' has no effect on which program runs.
            lookupProcess.StartInfo.FileName = fingerprintToolPath
            ' Arguments are toolKey, a fixed separator, the quoted file, another fixed separator
            ' and the quoted file again.
            lookupProcess.StartInfo.Arguments = toolKey & StringDecryptor.DecryptString(493846402) & fileArgument & StringDecryptor.DecryptString(493846441) & fileArgument
            ' Runs through the shell with a hidden window; nothing is captured from the console,
            ' because the tool's results are read from the file it writes.
            lookupProcess.StartInfo.UseShellExecute = True
            lookupProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            lookupProcess.Start()

            Dim startTime As DateTime = Now
            Dim currentTime As DateTime = Now
            Dim elapsed As TimeSpan = currentTime.TimeOfDay

            ' Polls every 500 ms and kills the tool once 10 seconds have passed, after about 20
            ' polls; the output file is still read afterwards.
            While Not lookupProcess.HasExited
                Thread.Sleep(500)

                currentTime = Now
                elapsed = currentTime.Subtract(startTime)

                If elapsed.TotalSeconds >= 10 Then
                    lookupProcess.Kill()
                    Exit While
                End If
            End While

            'when process has finished, read the file back in
            resultSet = New DataSet

            Try
                ' XmlReadMode.Auto infers the table layout; the wanted value is column 1 of the
                ' first row of the second table.
                resultSet.ReadXml(outputFile, XmlReadMode.Auto)

                If resultSet.Tables(1).Rows.Count > 0 Then
                    If resultSet.Tables(1).Rows(0)(1) IsNot DBNull.Value Then
                        ' A non-null but empty value falls out of this block and ends at the
                        ' Return String.Empty at the end of the function.
                        If Len(resultSet.Tables(1).Rows(0)(1)) > 0 Then
                            If verbose Then
                                If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846485) & CStr(resultSet.Tables(1).Rows(0)(1)) & StringDecryptor.DecryptString(493756755))
                            End If
                            Return CStr(resultSet.Tables(1).Rows(0)(1))
                        End If
                    Else
                        If verbose Then
                            If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846478))
                        End If
                        Return String.Empty
                    End If
                Else
                    If verbose Then
                        If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846478))
                    End If
                    Return String.Empty
                End If

            Catch ex As Exception
                If verbose Then
                    If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846504) & ex.Message & StringDecryptor.DecryptString(493756755))
                End If
                ' Failures while reading the file are returned as text after a fixed prefix rather
                ' than thrown, and callers test the first six characters.
                Return StringDecryptor.DecryptString(493760228) & ex.Message
            End Try

        Catch ex As Exception
            If verbose Then
                If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846281) & ex.Message & StringDecryptor.DecryptString(493756755))
            End If
            Return StringDecryptor.DecryptString(493760228) & ex.Message
        Finally

            'get rid of the output file
            Try
                ' Finally runs after the Return statements above, so the file is deleted only
                ' after its value has been read; a missing file is ignored.
                Kill(outputFile)
            Catch ex As Exception

            End Try

            'make sure that the process is released
            lookupProcess.Close()
            lookupProcess.Dispose()
            lookupProcess = Nothing

        End Try

        Return String.Empty

    End Function

    ''' <summary>
    ''' runs the tag console app and reads its results from the standard output
    ''' </summary>
    ''' <param name="filePath">the filename to look up</param>
    ''' <remarks></remarks>
    Private Function CallCmdLineFME(ByVal filePath As String) As String

        Dim arguments, output As String
        Dim startInfo As ProcessStartInfo
        Dim tagProcess As Process

        Try

            startInfo = New ProcessStartInfo

            arguments = String.Empty

            ' The search mode picks one of three fixed format strings, each filled with the file
            ' path; a mode not listed leaves the arguments empty.
            Select Case currentSearchMode
                Case SearchMode.tryLooseMatch
                    arguments = String.Format(StringDecryptor.DecryptString(493846314), filePath)
                Case SearchMode.tryTightMatch
                    arguments = String.Format(StringDecryptor.DecryptString(493846358), filePath)
                Case SearchMode.tryStricktMatch
                    arguments = String.Format(StringDecryptor.DecryptString(493846350), filePath)
            End Select

            output = String.Empty

            With startInfo

                .FileName = tagToolPath
                .Arguments = arguments
                .CreateNoWindow = True
                ' UseShellExecute must be False for RedirectStandardOutput to work.
                .UseShellExecute = False
                .RedirectStandardInput = False
                .RedirectStandardOutput = True
                .RedirectStandardError = False

            End With

            tagProcess = Process.Start(startInfo)
            ' All standard output is read before WaitForExit so the child cannot block on a full
            ' output pipe while this side waits for it to exit.
            output = tagProcess.StandardOutput.ReadToEnd()
            tagProcess.WaitForExit()
            tagProcess.Dispose()

            If verbose Then
                If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493846397) & output & StringDecryptor.DecryptString(493756755))
            End If

            ' Output containing the fixed marker loses its last eight characters, so a
            ' 20-character output becomes its first 12; output without the marker yields an empty
            ' string.
            If output.Contains(StringDecryptor.DecryptString(493845655)) Then
                Dim trimmed, result As String
                trimmed = Mid(output, 1, output.Length - 8)
                result = trimmed
                Return result
            Else
                Return String.Empty
            End If

        Catch ex As Exception
            If verbose Then
                If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493845635) & ex.Message & StringDecryptor.DecryptString(493756755))
            End If
            ' Exceptions come back as the fixed prefix plus the message, which TryFetchItemByCode
            ' recognises by its first six characters.
            Return StringDecryptor.DecryptString(493760228) & ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Sends the tag tool's output as a search query and maps the first match and its parent from
    ''' the XML response into a RemoteItem; errors never leave this method, they end up in Success
    ''' and ErrorMessage.
    ''' </summary>
    Private Function CallAudioScrobblerFromSearch(ByVal query As String) As RemoteItem

        Dim result As RemoteItem = New RemoteItem

        Try

            ' The format takes a fixed value, the query and requestKey; the query is inserted
            ' unchanged.
            Dim requestUrl As String = String.Format(StringDecryptor.DecryptString(493845690), StringDecryptor.DecryptString(493845674), query, requestKey)
            Dim request As WebRequest = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                'grab the xml response
                Dim document As New XmlDocument
                ' With no resolver, the XML parser does not fetch external resources such as DTDs
                ' referenced by the response.
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    If verbose Then
                        If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493845510) & query & StringDecryptor.DecryptString(493756755))
                    End If

                    document.Load(response.GetResponseStream())

                    'load response into data set
                    Dim resultSet As New DataSet

                    Try

                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        'process the data in case of no error
                        If resultSet.Tables(0).Rows.Count > 0 Then

                            ' The first table's status column must equal the fixed success value;
                            ' any other value is copied into ErrorMessage.
                            If CStr(resultSet.Tables(0).Rows(0)(StringDecryptor.DecryptString(493845542))) = StringDecryptor.DecryptString(493845585) Then

                                'check that there is at least 1 match
                                If resultSet.Tables(2).Rows.Count > 0 Then

                                    Dim rowIndex As Integer = 0

                                    ' Columns are read by name from the first row of the third
                                    ' table; each numeric field has its own Try, so a value that
                                    ' cannot be converted only leaves that field at zero.
                                    result.Key = CStr(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845592)))

                                    Try
                                        result.Number = CUInt(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845573)))
                                    Catch ex As Exception

                                    End Try

                                    result.Category = CStr(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845622)))
                                    result.Group = CStr(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845603)))

                                    Try
                                        result.Rank = CInt(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845609)))
                                    Catch ex As Exception

                                    End Try

                                    result.Subtitle = CStr(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845914)))

                                    Try
                                        result.Count = CInt(resultSet.Tables(2).Rows(rowIndex)(StringDecryptor.DecryptString(493845895)))
                                    Catch ex As Exception

                                    End Try

                                End If

                                ' Tables are addressed by fixed position, so a response with fewer
                                ' tables throws IndexOutOfRange here, which the enclosing Catch
                                ' turns into Success False.
                                If resultSet.Tables(4).Rows.Count > 0 Then

                                    result.ParentKey = CStr(resultSet.Tables(4).Rows(0)(StringDecryptor.DecryptString(493845592)))
                                    result.ParentCode = CStr(resultSet.Tables(4).Rows(0)(StringDecryptor.DecryptString(493845622)))
                                    result.ParentGroup = CStr(resultSet.Tables(4).Rows(0)(StringDecryptor.DecryptString(493845603)))

                                    Try
                                        result.ParentRank = CInt(resultSet.Tables(4).Rows(0)(StringDecryptor.DecryptString(493845609)))
                                    Catch ex As Exception

                                    End Try

                                End If

                                'get images
                                If resultSet.Tables(5).Rows.Count > 0 Then

                                    ' With image level primary the third image row is downloaded
                                    ' and with secondary the fourth, each only if that row exists;
                                    ' a download failure clears both images.
                                    If currentImageLevel <> ImageLevel.none Then
                                        Try
                                            If currentImageLevel = ImageLevel.primary AndAlso resultSet.Tables(5).Rows.Count > 2 Then
                                                result.PrimaryImage = GetImageFromUrl(CStr(resultSet.Tables(5).Rows(2)(StringDecryptor.DecryptString(493845943))))
                                            ElseIf currentImageLevel = ImageLevel.secondary AndAlso resultSet.Tables(5).Rows.Count > 3 Then
                                                result.SecondaryImage = GetImageFromUrl(CStr(resultSet.Tables(5).Rows(3)(StringDecryptor.DecryptString(493845943))))
                                            End If
                                        Catch ex As Exception
                                            result.PrimaryImage = Nothing
                                            result.SecondaryImage = Nothing
                                        End Try
                                    End If

                                End If

                            Else

                                result.Success = False
                                result.ErrorMessage = String.Empty & CStr(resultSet.Tables(0).Rows(0)(StringDecryptor.DecryptString(493845542)))
                            End If
                        End If

                    Catch ex As Exception
                        result.Success = False
                        result.ErrorMessage = ex.Message

                        If verbose Then
                            If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493845926) & ex.Message & StringDecryptor.DecryptString(493756755))
                        End If
                    End Try

                Else

                    result.Success = False
                    ' The HTTP status number goes to GetErrorText, whose cases cover only small
                    ' codes, so a status such as 404 maps to its default message.
                    result.ErrorMessage = GetErrorText(CInt(CType(response, HttpWebResponse).StatusCode))

                    If verbose Then
                        If debugHandlers IsNot Nothing Then debugHandlers.Invoke(StringDecryptor.DecryptString(493845956) & result.ErrorMessage & StringDecryptor.DecryptString(493756755))
                    End If

                End If

            End Using

            'flag success only when one or more results were found
            If result.ParentKey <> String.Empty Or result.Key <> String.Empty Then
                ' Success is decided here from the keys alone, overriding anything set above; VB
                ' string comparison treats Nothing as empty, so when neither key was filled
                ' Success becomes False and ErrorMessage is replaced by the text for code 1.
                result.Success = True
            Else
                result.Success = False
                result.ErrorMessage = GetErrorText(1)
            End If

        Catch ex As Exception
            result.Success = False : result.ErrorMessage = ex.Message
        End Try

        Return result

    End Function

    ''' <summary>
    ''' queries the details service with the two keys
    ''' </summary>
    ''' <param name="parentKey"></param>
    ''' <param name="key"></param>
    ''' <remarks></remarks>
    Private Function CallAudioScrobblerFromFile(ByVal parentKey As String, ByVal key As String) As DetailRecord

        ' Found ends up True when either the item table or the parent table had a row; every
        ' failure is reported through Found and ErrorMessage rather than thrown.
        Dim result As New DetailRecord

        Try

            Dim urlFormat As String = StringDecryptor.DecryptString(493845987)
            ' In both keys every occurrence of one fixed substring is replaced by another before
            ' they go into the URL, after the fixed value and requestKey.
            Dim requestUrl As String = String.Format(urlFormat, StringDecryptor.DecryptString(493845761), requestKey, parentKey.Replace(StringDecryptor.DecryptString(493761746), StringDecryptor.DecryptString(493819243)), key.Replace(StringDecryptor.DecryptString(493761746), StringDecryptor.DecryptString(493819243)))

            Dim request As WebRequest = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                Dim document As New XmlDocument
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    document.Load(response.GetResponseStream())

                    'load response into data set
                    Dim resultSet As New DataSet

                    Try

                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        'process the data in case of no error
                        If resultSet.Tables(0).Rows.Count > 0 Then

                            ' Same status check as the search call: only the fixed success value
                            ' lets the tables be read.
                            If CStr(resultSet.Tables(0).Rows(0)(StringDecryptor.DecryptString(493845542))) = StringDecryptor.DecryptString(493845585) Then

                                If resultSet.Tables(1).Rows.Count > 0 Then

                                    Dim rowIndex As Integer = 0

                                    ' Each numeric field has its own Try, so one bad value does
                                    ' not stop the remaining fields from being read.
                                    Try
                                        result.Level = CInt(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845852)))
                                    Catch ex As Exception

                                    End Try

                                    result.Name = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845592)))
                                    result.Title = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845622)))
                                    result.Group = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845603)))

                                    Try
                                        result.Number = CUInt(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845573)))
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        result.Rank = CInt(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845609)))
                                    Catch ex As Exception

                                    End Try

                                    result.Summary = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845835)))
                                    result.Found = True

                                End If

                                ' The parent table alone is enough to set Found, even when the
                                ' item table was empty.
                                If resultSet.Tables(4).Rows.Count > 0 Then

                                    Dim parentRow As Integer = 0

                                    result.ParentKey = CStr(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845878)))
                                    result.ParentTitle = CStr(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845857)))
                                    result.ParentName = CStr(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845622)))
                                    result.ParentCategory = CStr(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845603)))

                                    Try
                                        result.ParentRank = CInt(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845869)))
                                    Catch ex As Exception

                                    End Try

                                    result.ParentNote = CStr(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493847198)))

                                    Try
                                        result.ParentLevel = CInt(resultSet.Tables(4).Rows(parentRow)(StringDecryptor.DecryptString(493845609)))
                                    Catch ex As Exception

                                    End Try

                                    result.Found = True

                                End If

                                ' Image selection follows the same row rule as the search call:
                                ' row index 2 for primary, 3 for secondary.
                                If resultSet.Tables(5).Rows.Count > 0 Then

                                    If currentImageLevel <> ImageLevel.none Then

                                        Try
                                            If currentImageLevel = ImageLevel.primary AndAlso resultSet.Tables(5).Rows.Count > 2 Then
                                                result.PrimaryImage = GetImageFromUrl(CStr(resultSet.Tables(5).Rows(2)(StringDecryptor.DecryptString(493845943))))
                                            ElseIf currentImageLevel = ImageLevel.secondary AndAlso resultSet.Tables(5).Rows.Count > 3 Then
                                                result.SecondaryImage = GetImageFromUrl(CStr(resultSet.Tables(5).Rows(3)(StringDecryptor.DecryptString(493845943))))
                                            End If
                                        Catch ex As Exception
                                            result.PrimaryImage = Nothing
                                            result.SecondaryImage = Nothing
                                        End Try
                                    End If

                                End If
                            Else
                                result.Found = False
                            End If
                        Else
                            result.Found = False
                        End If

                    Catch ex As Exception
                        result.ErrorMessage = ex.Message
                        result.Found = False
                    End Try

                Else
                    result.ErrorMessage = GetErrorText(CInt(CType(response, HttpWebResponse).StatusCode))
                    result.Found = False
                End If

            End Using

        Catch ex As Exception
            result.ErrorMessage = ex.Message : result.Found = False
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Uses the same request pattern as the details call but a different URL format, and fills only
    ''' parent-level fields and Summary from the second table, images from the third, ParentNote
    ''' from the fifth and Footer from the ninth.
    ''' </summary>
    Private Function CallAudioScrobblerAsLookup(ByVal parentKey As String, ByVal key As String) As DetailRecord

        Dim result As New DetailRecord

        Try

            Dim urlFormat As String = StringDecryptor.DecryptString(493847183)
            Dim requestUrl As String = String.Format(urlFormat, StringDecryptor.DecryptString(493847213), requestKey, parentKey.Replace(StringDecryptor.DecryptString(493761746), StringDecryptor.DecryptString(493819243)), key.Replace(StringDecryptor.DecryptString(493761746), StringDecryptor.DecryptString(493819243)))

            Dim request As WebRequest = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                Dim document As New XmlDocument
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    document.Load(response.GetResponseStream())

                    'load response into data set
                    Dim resultSet As New DataSet

                    Try

                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        'process the data in case of no error
                        If resultSet.Tables(0).Rows.Count > 0 Then

                            If CStr(resultSet.Tables(0).Rows(0)(StringDecryptor.DecryptString(493845542))) = StringDecryptor.DecryptString(493845585) Then

                                If resultSet.Tables(1).Rows.Count > 0 Then

                                    Dim rowIndex As Integer = 0

                                    result.ParentTitle = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845592)))
                                    result.ParentKey = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845878)))
                                    result.ParentName = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845622)))
                                    result.ParentCategory = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845603)))
                                    result.ParentGroup = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493847272)))
                                    result.Summary = CStr(resultSet.Tables(1).Rows(rowIndex)(StringDecryptor.DecryptString(493845835)))

                                    result.Found = True

                                End If

                                ' Here the image rows come from the third table instead of the
                                ' sixth.
                                If resultSet.Tables(2).Rows.Count > 0 AndAlso currentImageLevel <> ImageLevel.none Then

                                    Try
                                        If currentImageLevel = ImageLevel.primary AndAlso resultSet.Tables(2).Rows.Count > 2 Then
                                            result.PrimaryImage = GetImageFromUrl(CStr(resultSet.Tables(2).Rows(2)(StringDecryptor.DecryptString(493845943))))
                                        ElseIf currentImageLevel = ImageLevel.secondary AndAlso resultSet.Tables(2).Rows.Count > 3 Then
                                            result.SecondaryImage = GetImageFromUrl(CStr(resultSet.Tables(2).Rows(3)(StringDecryptor.DecryptString(493845943))))
                                        End If
                                    Catch ex As Exception
                                        result.PrimaryImage = Nothing
                                        result.SecondaryImage = Nothing
                                    End Try

                                End If

                                If resultSet.Tables(4).Rows.Count > 0 Then
                                    result.ParentNote = CStr(resultSet.Tables(4).Rows(0)(StringDecryptor.DecryptString(493845914)))
                                End If

                                ' The ninth table is optional; the count check avoids an index
                                ' error when the response has fewer tables.
                                If resultSet.Tables.Count > 8 AndAlso resultSet.Tables(8).Rows.Count > 0 Then
                                    result.Footer = CStr(resultSet.Tables(8).Rows(0)(StringDecryptor.DecryptString(493845592)))
                                End If

                            Else
                                result.Found = False
                            End If

                        Else
                            result.Found = False
                        End If

                    Catch ex As Exception
                        result.ErrorMessage = ex.Message
                        result.Found = False
                    End Try

                Else
                    result.ErrorMessage = GetErrorText(CInt(CType(response, HttpWebResponse).StatusCode))
                    result.Found = False
                End If

            End Using
        Catch ex As Exception
            result.ErrorMessage = ex.Message : result.Found = False
        End Try

        Return result

    End Function

#End Region

#Region "Artist/ Track Data"

    ''' <summary>
    ''' Maps a numeric code to a fixed message; codes without a case, such as 12, 14 or any HTTP
    ''' status, return the default message.
    ''' </summary>
    Private Shared Function GetErrorText(ByVal code As Integer) As String

        Select Case code
            Case 1
                Return StringDecryptor.DecryptString(493847070)
            Case 2
                Return StringDecryptor.DecryptString(493847093)
            Case 3
                Return StringDecryptor.DecryptString(493847113)
            Case 4
                Return StringDecryptor.DecryptString(493847433)
            Case 5
                Return StringDecryptor.DecryptString(493847545)
            Case 6
                Return StringDecryptor.DecryptString(493847352)
            Case 7
                Return StringDecryptor.DecryptString(493847392)
            Case 8
                Return StringDecryptor.DecryptString(493846663)
            Case 9
                Return StringDecryptor.DecryptString(493846740)
            Case 10
                Return StringDecryptor.DecryptString(493846761)
            Case 11
                Return StringDecryptor.DecryptString(493846574)
            Case 13
                Return StringDecryptor.DecryptString(493846936)
            Case 16
                Return StringDecryptor.DecryptString(493846944)
            Case 26
                Return StringDecryptor.DecryptString(493847020)
            Case 29
                Return StringDecryptor.DecryptString(493846863)
            Case Else
                Return StringDecryptor.DecryptString(493848254)
        End Select

    End Function

    ''' <summary>
    ''' Sends the fingerprint to the web service and reads the matched item, its category and its
    ''' group from the XML response into an ItemInfo; every failure becomes Found False with an
    ''' ErrorMessage.
    ''' </summary>
    Private Function CallAudioScrobblerForAlbumID(ByVal fingerprint As String) As ItemInfo

        Dim baseUrl, requestUrl As String
        Dim request As WebRequest
        Dim document As XmlDocument
        Dim result As ItemInfo = New ItemInfo

        Try

            baseUrl = StringDecryptor.DecryptString(493848274)
            ' The fingerprint text is appended to the URL unchanged.
            requestUrl = baseUrl & StringDecryptor.DecryptString(493848313) & fingerprint
            request = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                document = New XmlDocument
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    document.Load(response.GetResponseStream())

                    'load response into data set
                    Dim resultSet As New DataSet

                    Try
                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        'process the data in case of no error
                        If resultSet.Tables.Count > 0 Then

                            ' Only Tables.Count > 0 was checked, yet tables 1, 2 and 4 are read; a
                            ' missing table throws, and the Catch below sets Found False.
                            If resultSet.Tables(1).Rows.Count > 0 Then

                                ' Fields are taken by column position, not by name: name and
                                ' summary from columns 0 and 3 of table 1, item id and category
                                ' from columns 0 and 2 of table 2, group and group id from columns
                                ' 0 and 1 of table 4.
                                result.Name = CStr(resultSet.Tables(1).Rows(0)(0))
                                result.Summary = CStr(resultSet.Tables(1).Rows(0)(3))
                                result.ItemId = CStr(resultSet.Tables(2).Rows(0)(0))
                                result.Category = CStr(resultSet.Tables(2).Rows(0)(2))
                                result.Group = CStr(resultSet.Tables(4).Rows(0)(0))
                                result.GroupId = CStr(resultSet.Tables(4).Rows(0)(1))
                                result.Found = True

                            End If

                        Else

                            result.Found = False
                            result.ErrorMessage = StringDecryptor.DecryptString(493848292)

                        End If

                    Catch ex As Exception
                        result.Found = False
                        result.ErrorMessage = ex.Message
                    End Try

                Else

                    result.Found = False
                    result.ErrorMessage = GetErrorText(CInt(CType(response, HttpWebResponse).StatusCode))

                End If

            End Using

        Catch ex As Exception
            result.Found = False
            result.ErrorMessage = ex.Message
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Scans the listing entries of a category for a child whose title matches name and returns
    ''' that entry's name, parent id and the child's position; a failed listing request gives Found
    ''' False.
    ''' </summary>
    Private Function FindStoredItem(ByVal category As String, ByVal name As String) As StoredItemResult

        Dim entries As List(Of SearchEntry) = New List(Of SearchEntry)
        Dim result As StoredItemResult = New StoredItemResult

        Try
            entries = SearchEntries(category)
        Catch ex As Exception
            result.Found = False
            result.ErrorMessage = ex.Message
            Return result
        End Try

        Dim matched As Boolean = False

        For Each entry As SearchEntry In entries

            ' Sleeps one second for each listing entry, matched or not, so reaching a match in the
            ' fourth entry costs at least four seconds plus the requests.
            Thread.Sleep(1000)

            ' Only entries whose Kind equals the fixed value are expanded into their children.
            If entry.Kind = StringDecryptor.DecryptString(493848115) Then

                Dim children As List(Of ChildEntry) = New List(Of ChildEntry)

                Try
                    ' Failures loading children are ignored; children then stays empty and the
                    ' entry is skipped.
                    children = GetChildEntries(entry.ParentId)
                Catch ex As Exception

                End Try

                If children.Count > 0 Then
                    For Each child As ChildEntry In children
                        ' The first case-insensitive title match wins; Number is that child's
                        ' 1-based position and Source the entry's ParentId.
                        If LCase(child.Title) = LCase(name) Then
                            result.Found = True
                            result.Title = entry.Name
                            result.Source = entry.ParentId
                            result.Number = child.Number
                            matched = True
                            Exit For
                        End If
                    Next
                End If
            End If

            If matched Then Exit For
        Next

        Return result

    End Function

    ''' <summary>
    ''' Fetches the listing for a category and turns each row of the fourth table into a SearchEntry
    ''' by column position: name 0, description 1, kind 3, parent id 4. Errors are rethrown to
    ''' FindStoredItem, and a non-OK status returns an empty list.
    ''' </summary>
    Private Function SearchEntries(ByVal category As String) As List(Of SearchEntry)

        Dim entries As List(Of SearchEntry) = New List(Of SearchEntry)

        Try

            Dim baseUrl As String = StringDecryptor.DecryptString(493848102)
            ' The category is inserted between a fixed base and a fixed suffix without any
            ' escaping.
            Dim requestUrl As String = baseUrl & category & StringDecryptor.DecryptString(493848140)
            Dim request As WebRequest = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                Dim document As New XmlDocument
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    document.Load(response.GetResponseStream())

                    Dim resultSet As New DataSet

                    Try
                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        If resultSet.Tables.Count > 0 Then

                            If resultSet.Tables(3).Rows.Count > 0 Then

                                For Each row As DataRow In resultSet.Tables(3).Rows
                                    Dim entry As SearchEntry = New SearchEntry
                                    entry.Kind = CStr(row(3))
                                    entry.Name = CStr(row(0))
                                    entry.ParentId = CStr(row(4))
                                    entry.Description = CStr(row(1))
                                    entries.Add(entry)
                                Next

                            End If
                        End If

                    Catch ex As Exception
                        Throw ex
                    End Try

                End If

            End Using

        Catch ex As Exception
            Throw ex
        End Try

        Return entries

    End Function

    ''' <summary>
    ''' Fetches the children of a parent id from the fourth table of the response; Number is the
    ''' row's 1-based position, so the first row gives 1 and the third gives 3, and a failure on any
    ''' row aborts the whole call.
    ''' </summary>
    Private Function GetChildEntries(ByVal parentId As String) As List(Of ChildEntry)

        Dim children As List(Of ChildEntry) = New List(Of ChildEntry)

        Try

            Dim baseUrl As String = StringDecryptor.DecryptString(493848479)
            Dim requestUrl As String = baseUrl & parentId & StringDecryptor.DecryptString(493848484)
            Dim request As WebRequest = WebRequest.Create(requestUrl)

            Using response As WebResponse = request.GetResponse()

                Dim document As New XmlDocument
                document.XmlResolver = Nothing

                If CType(response, HttpWebResponse).StatusCode = HttpStatusCode.OK Then

                    document.Load(response.GetResponseStream())

                    Dim resultSet As New DataSet

                    Try
                        resultSet.ReadXml(New XmlNodeReader(document), XmlReadMode.Auto)

                        If resultSet.Tables.Count > 0 AndAlso resultSet.Tables(3).Rows.Count > 0 Then

                            Dim position As Integer = 0

                            For Each row As DataRow In resultSet.Tables(3).Rows
                                position += 1
                                Dim child As ChildEntry = New ChildEntry
                                Try
                                    child.Title = CStr(row(0))
                                    child.Description = String.Empty & CStr(row(1))
                                    ' The position counter rises for each row before it is
                                    ' converted, so numbering stays contiguous with the row order.
                                    child.Number = CUInt(position)
                                    children.Add(child)
                                Catch ex As Exception
                                    Throw ex
                                End Try
                            Next

                        End If

                    Catch ex As Exception
                        Throw ex
                    End Try

                End If

            End Using

        Catch ex As Exception
            Throw ex
        End Try

        Return children

    End Function
#End Region

#Region "Large Album Cover"

    ''' <summary>
    ''' Downloads and decodes an image; any network or decode failure propagates, and the callers'
    ''' Catch blocks then clear both images.
    ''' </summary>
    Private Function GetImageFromUrl(ByVal strUrl As String) As Image

        Dim image As Image = Nothing

        Using wcDownload As WebClient = New WebClient()

            image = Drawing.Image.FromStream(wcDownload.OpenRead(strUrl))

        End Using

        ' Returns a clone of the decoded image rather than the instance built on the download
        ' stream.
        Return CType(image.Clone(), Image)

    End Function

#End Region

#Region "Time Conversions"

    ''' <summary>
    ''' Formats a number of seconds as parts joined by a separator, with a fixed fallback when the
    ''' value cannot be converted.
    ''' </summary>
    Private Function ReformatSecondsPlayedTotime(ByVal seconds As Integer, ByVal separator As String) As String

        Dim formatted As String = String.Empty

        'default the separator if it is empty
        If Len(separator) = 0 Then separator = StringDecryptor.DecryptString(493764554)

        ' Starts at DateTime's minimum value, midnight of day one, so adding the seconds gives a
        ' time of day and whole days are dropped; 90061 seconds gives hour 1, minute 1 and second
        ' 1.
        Dim time As DateTime = New DateTime

        Try
            ' Negative seconds would fall before the minimum date, so AddSeconds throws and the
            ' Catch returns the fixed fallback.
            time = time.AddSeconds(seconds)

            Dim hours, minutes, secs As String
            ' All three parts use one fixed format string, and the comparisons below use that same
            ' string.
            hours = Format(time.Hour, StringDecryptor.DecryptString(493760022)) : minutes = Format(time.Minute, StringDecryptor.DecryptString(493760022)) : secs = Format(time.Second, StringDecryptor.DecryptString(493760022))

            ' The hour part is left out when it equals that string; the minute part is always
            ' written, because the Else branch writes the same string the minutes already equal.
            If hours <> StringDecryptor.DecryptString(493760022) Then
                formatted = hours & separator
            End If

            If minutes <> StringDecryptor.DecryptString(493760022) Then
                formatted = formatted & minutes & separator
            Else
                formatted = formatted & StringDecryptor.DecryptString(493760022) & separator
            End If

            formatted = formatted & secs
            Return formatted

        Catch ex As Exception
            Return StringDecryptor.DecryptString(493760022)
        End Try

    End Function

#End Region

#Region "Types"

    ''' <summary>
    ''' One row of a category listing from SearchEntries; HasDetails and Title are not set there.
    ''' </summary>
    Private Structure SearchEntry
        Public HasDetails As Boolean
        Public Title As String
        Public Kind As String
        Public Name As String
        Public Description As String
        Public ParentId As String
    End Structure

    ''' <summary>
    ''' Result of the fingerprint web call; Found defaults to False, so any path that never sets it
    ''' reads as not found.
    ''' </summary>
    Private Structure ItemInfo
        Public Found As Boolean
        Public ErrorMessage As String
        Public ItemId As String
        Public Category As String
        Public Name As String
        Public Group As String
        Public Summary As String
        Public GroupId As String
    End Structure

    ''' <summary>
    ''' Outcome of FindStoredItem; Source holds the matched entry's ParentId and Number the child's
    ''' 1-based position.
    ''' </summary>
    Private Structure StoredItemResult
        Public Found As Boolean
        Public ErrorMessage As String
        Public Title As String
        Public Source As String
        Public Number As UInteger
    End Structure

    ''' <summary>
    ''' holds the data for each row in the gui
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure InputItem
        ''' <summary>
        ''' Label is copied into LookupResult.Value and Code into Key; Code is also the path handed
        ''' to both strategies.
        ''' </summary>
        Public Label As String
        Public Code As String
    End Structure

    ''' <summary>
    ''' holds the lookup results that are returned to the calling class to be displayed in the GUI
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure LookupResult
        ''' <summary>
        ''' As a Structure it is copied on assignment, which is why the strategies take it ByRef;
        ''' Error is filled by the fingerprint strategy and ErrorDetail by the tag-tool strategy.
        ''' </summary>
        Public Success As Boolean
        Public Text As String
        Public [Error] As String
        Public ErrorDetail As String
        Public Key As String
        Public Value As String
        Public Source As ResultSource
        Public ItemId As String
        Public Title As String
        Public Name As String
        ''' <summary>
        ''' Compared with album track numbers to choose whose performers are copied into Options.
        ''' </summary>
        Public Number As UInteger
        Public Tag As Object
        Public Category As String
        Public Group As String
        Public ImageLarge As Image
        Public ImageSmall As Image
        Public Icon As Image
        Public Notes As String
        Public Extra As String
        Public Extra2 As String
        Public Options As Collection
    End Structure

    ''' <summary>
    ''' percentage receives the count of processed items from DoWork, not a percentage.
    ''' </summary>
    Public Delegate Sub ProgressHandler(ByVal percentage As Integer, ByVal result As LookupResult)

    Public Delegate Sub DebugHandler(ByVal message As String)

    ''' <summary>
    ''' isCancelled is True both for cancellation and for worker errors.
    ''' </summary>
    Public Delegate Sub CompletedHandler(ByVal isCancelled As Boolean)

    ''' <summary>
    ''' GetChildEntries assigns Number as the 1-based row position; Index is not set there.
    ''' </summary>
    Private Structure ChildEntry
        Public Title As String
        Public Number As UInteger
        Public Index As Integer
        Public Description As String
    End Structure

    Public Delegate Sub LogHandler(ByVal message As String)

    ''' <summary>
    ''' Filled by the search web call; whether ParentKey or Key is non-empty decides Success.
    ''' </summary>
    Private Structure RemoteItem
        Public Success As Boolean
        Public ErrorMessage As String
        Public Key As String
        Public Number As UInteger
        Public Category As String
        Public Group As String
        Public Rank As Integer
        Public Subtitle As String
        Public Count As Integer
        Public ParentKey As String
        Public ParentCode As String
        Public ParentGroup As String
        Public ParentRank As Integer
        Public CoverImage As Image
        Public BackImage As Image
        Public PrimaryImage As Image
        Public SecondaryImage As Image
    End Structure

    ''' <summary>
    ''' Raised with each item's Code, and only when verbose is set.
    ''' </summary>
    Public Delegate Sub ItemHandler(ByVal code As String)

    ''' <summary>
    ''' Filled by the details and lookup web calls; Found is set when either item rows or parent
    ''' rows were read.
    ''' </summary>
    Private Structure DetailRecord
        Public Found As Boolean
        Public ErrorMessage As String
        Public Level As Integer
        Public Name As String
        Public Title As String
        Public Group As String
        Public Number As UInteger
        Public Rank As Integer
        Public Note As String
        Public Priority As Integer
        Public Label As String
        Public Summary As String
        Public ParentKey As String
        Public ParentTitle As String
        Public ParentGroup As String
        Public ParentName As String
        Public ParentCategory As String
        Public ParentRank As Integer
        Public ParentNote As String
        Public ParentLevel As Integer
        Public Footer As String
        Public CoverImage As Image
        Public BackImage As Image
        Public PrimaryImage As Image
        Public SecondaryImage As Image
    End Structure

#End Region

End Class
