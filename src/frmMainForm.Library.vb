''' <summary>
''' Audio library logic of the main form that its other parts call: the library views' start
''' state, the folder import into the library and its progress sinks, and the library locations
''' refresh. The Delegates region is carried over unchanged from frmMainForm.25.vb, an older copy
''' of frmMainForm.19's library binding that stays out of the build.
''' </summary>
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    #Region "Delegates"
    Public Delegate Sub ProgressHandler(ByVal p0 As Object)
    Public Delegate Sub ObjectHandler(ByVal p0 As Object)
    Public Delegate Sub StatusTextSetter(ByVal p0 As String)
    Public Delegate Sub FileExplorerCallback(ByVal p0 As FileExplorer)

    Public Structure TagOptions
        Public FirstFlag As Boolean
        Public SecondFlag As Boolean
        Public ThirdFlag As Boolean
    End Structure

    Public Delegate Sub MarkItemDelegate(ByVal p0 As String)
    Public Delegate Sub IntCallback(ByVal p0 As Integer)
    Public Delegate Sub CountCallback(ByVal p0 As Integer)
    Public Delegate Sub NameCallback(ByVal p0 As String)
    Public Delegate Sub VoidCallback()

    Public Structure AppSettings
        Public FirstText As String
        Public SecondText As String
        Public ThirdText As String
        Public FourthText As String
        Public FifthText As String
    End Structure

    Public Delegate Sub ListLoadDelegate(ByVal p0 As Object)
    Public Delegate Sub BusyStateCallback(ByVal p0 As Object)
    Public Delegate Sub LyricsCallback(ByVal p0 As frmLyrics)

    Private Structure ListItemRecord
        Public Key As String
        Public Value As String
        Public Item As ListViewItem
    End Structure

    Public Structure BusyState
        Public FirstFlag As Boolean
        Public SecondFlag As Boolean
    End Structure

#End Region

#Region "Library"

    ''' <summary>
    ''' Start state of the library tab: disconnected (the open button's text is the disconnected
    ''' value OnLoadLibraryClick tests), the commands that need an open library hidden.
    ''' </summary>
    Private Sub InitializeLibraryViews()
        GetDropDownButton02().Text = StringDecryptor.DecryptString(493802833)
        GetDropDownButton02().Image = UiResources.GetBitmap2()
        GetDropDownButton03().Visible = False
        _audioLibraryRemoveButton.Visible = False
        _audioLibraryPlaylistAddButton.Visible = False
        _audioLibraryGridPanel.Visible = False
        _locationsToRefresh = New ArrayList()
    End Sub

    ''' <summary>
    ''' Busy-state sink of the library import: the scan has ended (the value says whether it was
    ''' cancelled), so the library view is reloaded.
    ''' </summary>
    Friend Sub HandleBooleanChanged(ByVal p0 As Object)
        RefreshLibraryView(CBool(p0))
    End Sub

    ''' <summary>
    ''' Adds a folder to the library: the folder is stored as a library location and its files
    ''' are imported by a FileScanner on a worker thread, which reports through the Report* sinks.
    ''' </summary>
    Private Sub OnLibraryAddFolderClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If _library Is Nothing Then
            MsgBox("Open the library first.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If _audioLibraryLoader IsNot Nothing Then Exit Sub
        If GetFolderBrowser().ShowDialog() <> DialogResult.OK Then Exit Sub

        ExecuteFileQuery(GetFolderBrowser().SelectedPath)
        _locationsToRefresh = New ArrayList()
        _locationsToRefresh.Add(GetFolderBrowser().SelectedPath)
        StartLibraryScan()
    End Sub

    ''' <summary>
    ''' Lets the user choose which stored library locations to scan again (frmLibraryRefreshLocations)
    ''' and scans them.
    ''' </summary>
    Private Sub OnRefreshLibraryLocationsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If _library Is Nothing Then
            MsgBox("Open the library first.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If _audioLibraryLoader IsNot Nothing Then Exit Sub
        Using dialog As New frmLibraryRefreshLocations()
            dialog.ShowDialog(Me)
            If dialog.FormResult <> DialogOutcome.OK Then Exit Sub
            If dialog.VacuumLibrary Then _library.ExecuteScalar("VACUUM")
            _locationsToRefresh = dialog.LocationsToRefresh
        End Using
        StartLibraryScan()
    End Sub

    ''' <summary>Scans each folder of _locationsToRefresh in turn on a worker thread.</summary>
    Private Sub StartLibraryScan()
        Me.Cursor = Cursors.WaitCursor
        _audioLibraryDataGridView.Cursor = Cursors.WaitCursor
        Dim folders As New List(Of String)
        For Each folder As Object In _locationsToRefresh
            folders.Add(CStr(folder))
        Next
        Dim worker As New Threading.Thread(Sub() ScanLibraryFolders(folders))
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub ScanLibraryFolders(ByVal folders As List(Of String))
        For Each folder As String In folders
            _audioLibraryLoader = New FileScanner(_library, folder, String.Empty, True, False)
            _audioLibraryLoader.AddFilesFoundHandler(AddressOf ReportProgressMaximum)
            _audioLibraryLoader.AddDirectoryChangedHandler(AddressOf ReportProgressStatus)
            _audioLibraryLoader.AddScanCompletedHandler(AddressOf ReportBusyState)
            ' The completion sink reloads the view and releases the scanner before the next folder.
            Try
                _audioLibraryLoader.ScanFiles()
            Catch ex As Exception
                ' A folder that cannot be read ends its scan as cancelled.
                ReportBusyState(True)
            End Try
        Next
    End Sub

#End Region

End Class
