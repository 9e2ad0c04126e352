''' <summary>
''' A Windows form that pairs a shell folder tree with a background scan that loads "*.mp3" files
''' from the picked folder into the main form's tagging list. Picking a tree node builds a
''' FileLoader and starts its Search on a background thread. The loader's Progress, FileProcessed
''' and Completed events are passed to the UI thread through Invoke. mb_IsSearchActive blocks a
''' second load and blocks closing, and the refresh button's text shows whether it refreshes or
''' cancels. Closing only hides the form and saves its position, size and last valid folder through
''' SettingsHolder.
''' </summary>
Public Class FileExplorer


#Region " CONSTRUCTION "

    Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' ExpTree1 exists only after InitializeComponent, so its selection handler is attached
        ' here, after that call.
        AddHandler ExpTree1.ExpTreeNodeSelected, AddressOf ExpTree1_ExpTreeNodeSelected
    End Sub

#End Region


#Region " DELEGATES "

    ''' <summary>
    ''' The three delegates give Invoke a typed target whose shape matches the main form and local
    ''' callbacks they wrap.
    ''' </summary>
    Public Delegate Sub ObjectAction(ByVal args As Object)
    Public Delegate Sub ObjectCallback(ByVal args As Object)
    Public Delegate Sub IntAction(ByVal value As Integer)

#End Region

#Region " PROPERTIES "

    Public Property SelectedPath As String
        Get
            Return m_strSelectedPath
        End Get
        Set(ByVal value As String)
            m_strSelectedPath = value
        End Set
    End Property

    Public Property AutoLoadSelectedPath As Boolean
        Get
            Return mb_AutoLoadSelectedPath
        End Get
        Set(ByVal value As Boolean)
            mb_AutoLoadSelectedPath = value
        End Set
    End Property

    Public ReadOnly Property IsSearchActive As Boolean
        Get
            Return mb_IsSearchActive
        End Get
    End Property

    Public Property IsFileLoadCancelRequested As Boolean
        Get
            Return mb_IsFileLoadCancelRequested
        End Get
        Set(ByVal value As Boolean)
            mb_IsFileLoadCancelRequested = value
            ' Setting this property, to either value, also puts the form back in its idle look and
            ' clears the search flag; ButtonRefresh_Click writes the field directly and so skips
            ' this reset.
            btnRefresh.Text = "Refresh"
            Me.Cursor = Cursors.Arrow
            ExpTree1.Cursor = Cursors.Arrow
            mb_IsSearchActive = False
        End Set
    End Property

    Public ReadOnly Property IsLoadingAllFilesInCurrentNode As Boolean
        Get
            Return mb_IsLoadingAllFilesInCurrentNode
        End Get
    End Property

#End Region

#Region " MEMBERS "

    ''' <summary>
    ''' Its value is not read or written anywhere in this class.
    ''' </summary>
    Private mb_IsCanceled As Boolean = True
    Private m_strSelectedPath As String
    Private mb_IsFileLoadCancelRequested As Boolean
    Private mb_IsSearchActive As Boolean
    Private mb_AutoLoadSelectedPath As Boolean
    Private mb_IsLoadingAllFilesInCurrentNode As Boolean = False
    ''' <summary>
    ''' WithEvents ties the Handles clauses below to whatever instance this field holds, so
    ''' assigning a new loader moves the event handlers to it.
    ''' </summary>
    Friend WithEvents m_clsLoadTaggingListView As FileLoader

#End Region

#Region " EVENTS "

    Private Sub FileExplorer_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while a load is running, because the loader's callbacks still reach
        ' this form and the main form.
        If mb_IsSearchActive = True Then
            MsgBox("Please wait for current file search to finish or cancel before closing File Explorer panel.")
            e.Cancel = True
            Exit Sub
        End If

        ' Any other close is cancelled too, and the form is only hidden, so the same instance and
        ' its tree state are kept for the next time it is shown.
        e.Cancel = True

        Me.Hide()
        Call SaveSettings()
    End Sub

    Private Sub StartFileSearch()
        ' This is the entry point of the background thread. It reads the field when the thread
        ' runs, which is after ExpTree1_ExpTreeNodeSelected has assigned the new loader.
        m_clsLoadTaggingListView.Search()
    End Sub

    Private Sub FileExplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetLocationSizeWindowStateToolTips()
    End Sub

    Private Sub LoadAllFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadAllFilesToolStripMenuItem.Click
        ' This runs the loader from the last node selection on the UI thread and blocks it until
        ' Search returns. It does not set the search flag, the cursors or the button text.
        Call m_clsLoadTaggingListView.Search()
    End Sub

    Private Sub ExpandAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllToolStripMenuItem.Click

        ' Disk nodes are not expanded, and any failure while expanding is swallowed.
        If ExpTree1.SelectedItem.IsDisk = True Then Exit Sub

        Try
            ExpTree1.ExpandNode()
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub CollapseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllToolStripMenuItem.Click
        Me.ExpTree1.CollapseNode()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' The button's text tells the mode. "Cancel Search" is set when a load starts, and the
        ' search flag stays set until EndFileSearch clears it.
        If DirectCast(sender, Button).Text = "Cancel Search" Then
            mb_IsFileLoadCancelRequested = True
            m_clsLoadTaggingListView.Stop()
            Exit Sub
        End If

        ExpTree1.RefreshTree(Nothing)

    End Sub

    Private Sub SetButtonTypes(ByVal con As Control, ByVal BoolUseVisualStyleBackColor As Boolean)
        For Each cControl As Control In con.Controls
            ' Recursing first reaches buttons inside nested panels and group boxes, not only the
            ' top-level controls.
            SetButtonTypes(cControl, BoolUseVisualStyleBackColor)
            If TypeOf cControl Is Button Then
                DirectCast(cControl, Button).UseVisualStyleBackColor = BoolUseVisualStyleBackColor
            End If
        Next
    End Sub

#End Region

#Region " FUNCTIONS "


    Public Function GetPathElementCount(ByVal strFullPathName As String) As Integer

        Dim arrFolders() As String
        Dim strFolders As String = strFullPathName

        ' Split on "\" counts the elements. For example, "C:\Data\Music" gives 3, and a trailing
        ' backslash adds an empty fourth element.
        arrFolders = strFolders.Split("\")
        Return arrFolders.Length

    End Function


    Private Sub SetLocationSizeWindowStateToolTips()
        If SettingsHolder.Settings.frmFileExplorerLocation.IsEmpty = True Then
            ' When no position has been saved, the form opens at a fixed offset from the screen
            ' corner.
            Me.Left = 25
            Me.Top = 50
        Else
            Me.Location = SettingsHolder.Settings.frmFileExplorerLocation
        End If

        Me.Size = SettingsHolder.Settings.frmFileExplorerSize

        ' A saved minimized state is restored as Normal so the panel does not open minimized.
        If Not SettingsHolder.Settings.frmFileExplorerWindowState = FormWindowState.Minimized Then
            Me.WindowState = SettingsHolder.Settings.frmFileExplorerWindowState
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        ToolTip1.Active = SettingsHolder.Settings.OptionsShowToolTips
    End Sub

    Public Sub SaveSettings()

        ' Bounds are saved only in the Normal state, so maximized bounds never replace the restore
        ' bounds.
        If Me.WindowState = FormWindowState.Normal Then
            SettingsHolder.Settings.frmFileExplorerLocation = Me.Location
            SettingsHolder.Settings.frmFileExplorerSize = Me.Size
        End If

        SettingsHolder.Settings.frmFileExplorerWindowState = Me.WindowState

        ' Only an existing folder is kept; otherwise both stored copies are cleared.
        If My.Computer.FileSystem.DirectoryExists(Me.SelectedPath) = True Then
            SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = Me.SelectedPath
            AppGlobals.MainForm.Settings.FifthText = Me.SelectedPath
        Else
            SettingsHolder.Settings.LastFileIOTaggingComputerExplorerPath = String.Empty
            AppGlobals.MainForm.Settings.FifthText = String.Empty
        End If

        SettingsHolder.Settings.Save()
    End Sub

    Private Sub RemoveEmptyFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRemoveEmptyFolders.Click
        RemoveEmptyFoldersCallingDirectory()
    End Sub

    Private Sub RemoveEmptyFoldersCallingDirectory()

        Dim intFolderCount As Integer = 0
        Dim strCallingFolder As String = ExpTree1.SelectedItem.Path

        ' Nested empty folders are removed first, so the selected folder can become empty and be
        ' deleted just below.
        intFolderCount = RemoveEmptyFoldersInScope(strCallingFolder)

        'Create a DirectoryInfo object representing the specified directory.
        Dim dirInfo As New IO.DirectoryInfo(strCallingFolder)

        If dirInfo.GetDirectories.Length = 0 Then
            If dirInfo.GetFiles.Length = 0 Then
                dirInfo.Delete()
                intFolderCount += 1
            End If
        End If

        ' This lets the UI repaint after what may be a long run of disk work on the UI thread.
        Application.DoEvents()

    End Sub

    Private Sub OpenInExplorerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInExplorerToolStripMenuItem.Click

        Dim strPath As String = String.Empty

        If ExpTree1.SelectedItem.TypeName = "Desktop" Then
            strPath = ExpTreeLib.CShItem.DesktopDirectoryPath
            Dim intCount As Integer = GetPathElementCount(strPath)
            ' The path is built from the last intCount-1 elements of Utilities.GetDirectoryPath's
            ' result, and the node's display name is then added as the final element.
            strPath = GetPathElement(Utilities.GetDirectoryPath(strPath), intCount - 1)
            strPath += "\" & ExpTree1.SelectedItem.DisplayName
        Else
            strPath = ExpTree1.SelectedItem.Path
        End If

        Utilities.OpenInExplorer(strPath, True)
    End Sub

    Public Function GetPathElement(ByVal strFullPathName As String,
                                    ByVal intPathsToGet As Integer) As String

        Dim intCount As Integer = 0
        Dim intLen As Integer = 0
        Dim intTmp As Integer = 0
        Dim strTmp As String = String.Empty

        intLen = Len(strFullPathName)

        ' The loop scans from the end and counts backslashes until it reaches the requested
        ' number. If there are fewer backslashes, the loop ends with intTmp at 0 and the whole
        ' string is returned.
        For intTmp = intLen To 1 Step -1
            If Mid(strFullPathName, intTmp, 1) = "\" Then
                intCount += 1
                If intCount = intPathsToGet Then
                    Exit For
                End If
            End If
        Next

        ' For example, "C:\Data\Music\Rock" (length 18) with intPathsToGet 2 stops at the
        ' backslash at position 8, so Right(18-8) gives "Music\Rock".
        strTmp = Strings.Right(strFullPathName, intLen - intTmp)

        GetPathElement = strTmp

    End Function

#End Region

#Region " SUBROUTINES "

    ''' <summary>
    ''' A picked folder is loaded, with its subfolders, into the tagging list; the loader reports to
    ''' the main form (progress, then OnFolderBrowseCompleted). A load already running is left alone.
    ''' </summary>
    Private Sub ExpTree1_ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As ExpTreeLib.CShItem)
        ' The path is recorded before the busy check, so SaveSettings follows the tree even when
        ' no new load starts.
        Me.SelectedPath = Item.Path
        If mb_IsSearchActive Then Exit Sub

        m_clsLoadTaggingListView = New FileLoader(AppGlobals.MainForm._fileTaggingListView, Item.Path, "*.mp3", True, False, True)
        mb_IsLoadingAllFilesInCurrentNode = True
        mb_IsFileLoadCancelRequested = False
        ' All flags and cursors are set before the thread starts, so a selection that arrives
        ' while the thread is starting is already rejected.
        mb_IsSearchActive = True
        btnRefresh.Text = "Cancel Search"
        Me.Cursor = Cursors.WaitCursor
        ExpTree1.Cursor = Cursors.WaitCursor

        Dim searchThread As New Threading.Thread(AddressOf StartFileSearch)
        ' As a background thread, it does not keep the process alive on exit.
        searchThread.IsBackground = True
        searchThread.Start()
    End Sub

    Private Sub m_clsLoadTaggingListView_Progress(ByVal TotalItems As Integer) Handles m_clsLoadTaggingListView.Progress
        ' Loader events are raised on the search thread, so the UI update is sent to the main
        ' form's thread. Invoke waits for it to finish.
        AppGlobals.MainForm.Invoke(New IntAction(AddressOf AppGlobals.MainForm.ResetProgressMaximum), TotalItems)
    End Sub

    Private Sub m_clsLoadTaggingListView_FileProcessed(ByVal ProcessedItems As Integer, ByVal LastFileProcessed As String) Handles m_clsLoadTaggingListView.FileProcessed
        ' The outer array makes Invoke pass the inner {ProcessedItems, LastFileProcessed} array as
        ' the single args parameter, instead of spreading it over two parameters.
        AppGlobals.MainForm.Invoke(New ObjectAction(AddressOf AppGlobals.MainForm.UpdateProgressValue2), New Object() {New Object() {ProcessedItems, LastFileProcessed}})
    End Sub

    Private Sub m_clsLoadTaggingListView_Completed(ByVal Canceled As Boolean, ByVal FilesProcessed As Integer, ByVal FileLoadLimit As Boolean) Handles m_clsLoadTaggingListView.Completed
        ' The same wrapping passes {Canceled, FilesProcessed, FileLoadLimit} to EndFileSearch as
        ' one Object. EndFileSearch gives it unchanged to OnFolderBrowseCompleted.
        Me.Invoke(New ObjectCallback(AddressOf EndFileSearch), New Object() {New Object() {Canceled, FilesProcessed, FileLoadLimit}})
    End Sub

    ''' <summary>Runs on the UI thread when the loader has finished.</summary>
    Private Sub EndFileSearch(ByVal args As Object)
        ' Clearing this flag lets the next node selection start a load and lets the form close.
        mb_IsSearchActive = False
        Me.Cursor = Cursors.Arrow
        ExpTree1.Cursor = Cursors.Arrow
        AppGlobals.MainForm.OnFolderBrowseCompleted(args)
    End Sub

    ''' <summary>
    ''' Deletes every empty folder below a folder, deepest first, and returns how many were deleted.
    ''' </summary>
    Private Function RemoveEmptyFoldersInScope(ByVal strFolder As String) As Integer
        Dim intCount As Integer = 0
        For Each strSubFolder As String In IO.Directory.GetDirectories(strFolder)
            ' The recursion runs before the emptiness check, so a folder that held only empty
            ' folders is empty by then and is deleted in the same pass. For example, with A\B\C
            ' all empty, scanning A deletes C and then B and returns 2.
            intCount += RemoveEmptyFoldersInScope(strSubFolder)
            If IO.Directory.GetFileSystemEntries(strSubFolder).Length = 0 Then
                IO.Directory.Delete(strSubFolder)
                intCount += 1
            End If
        Next
        Return intCount
    End Function

    Public Function GetExpTree() As ExpTreeLib.ExpTree
        Return ExpTree1
    End Function

    ''' <summary>
    ''' This returns the same control as GetExpTree.
    ''' </summary>
    Public Function GetTreeControl() As ExpTreeLib.ExpTree
        Return ExpTree1
    End Function

    Public Function GetTaggingListView() As FileLoader
        Return m_clsLoadTaggingListView
    End Function

    Public Sub SetTaggingListView(ByVal value As FileLoader)
        ' A loader assigned here also receives this form's Progress, FileProcessed and Completed
        ' handlers, because the field is WithEvents.
        m_clsLoadTaggingListView = value
    End Sub

    Public Function GetRefreshButton() As Button
        Return btnRefresh
    End Function

    Private Sub FileExplorer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A stored folder is opened and selected again, which loads it.
        If mb_AutoLoadSelectedPath AndAlso Not String.IsNullOrEmpty(m_strSelectedPath) Then
            ExpTree1.ExpandANode(m_strSelectedPath)
        End If
    End Sub

    Private Sub ThrowExceptionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestExceptionHandlerToolStripMenuItem.Click
        ' This calls the tree control's ThrowException from the menu item named for testing the
        ' exception handler.
        ExpTree1.ThrowException()
    End Sub

#End Region

End Class
