' Stand-in for ExpTreeLib (the Explorer-style shell folder tree control), which no registry serves.
' ExpTree is a TreeView of this machine's file system folders: the desktop folder, the home folder
' and each ready drive as roots, children read when a node is expanded. CShItem describes one
' folder. Only the members the program calls are here.
Imports System.IO

Namespace Global.ExpTreeLib

    ''' <summary>One folder of the tree.</summary>
    Public Class CShItem

        Private ReadOnly _path As String
        Private ReadOnly _displayName As String
        Private ReadOnly _typeName As String
        Private ReadOnly _isDisk As Boolean

        Public Sub New(ByVal folderPath As String, ByVal displayName As String, ByVal typeName As String, ByVal isDisk As Boolean)
            _path = folderPath
            _displayName = displayName
            _typeName = typeName
            _isDisk = isDisk
        End Sub

        ''' <summary>The user's desktop directory.</summary>
        Public Shared ReadOnly Property DesktopDirectoryPath As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return _path
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return _displayName
            End Get
        End Property

        Public ReadOnly Property TypeName As String
            Get
                Return _typeName
            End Get
        End Property

        Public ReadOnly Property IsDisk As Boolean
            Get
                Return _isDisk
            End Get
        End Property

    End Class

    ''' <summary>A folder tree of this machine's file system.</summary>
    Public Class ExpTree
        Inherits System.Windows.Forms.TreeView

        Public Enum StartDir
            Desktop
        End Enum

        Public Delegate Sub ExpTreeNodeSelectedEventHandler(ByVal SelPath As String, ByVal Item As CShItem)
        Public Event ExpTreeNodeSelected As ExpTreeNodeSelectedEventHandler

        Private Const PlaceholderText As String = "..."
        Private _selectingByCall As Boolean

        Public Property AllowFolderRename As Boolean
        Public Property ShowHiddenFolders As Boolean
        Public Property UseWindowsContextMenu As Boolean
        Public Property StartUpDirectory As StartDir = StartDir.Desktop

        Public Sub New()
            Me.HideSelection = False
        End Sub

        ''' <summary>The item of the selected node (Nothing when none is selected).</summary>
        Public ReadOnly Property SelectedItem As CShItem
            Get
                If Me.SelectedNode Is Nothing Then Return Nothing
                Return CType(Me.SelectedNode.Tag, CShItem)
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Me.Nodes.Count = 0 Then RefreshTree(Nothing)
        End Sub

        ''' <summary>Rebuilds the roots; the selected folder is selected again when it still exists.</summary>
        Public Sub RefreshTree(ByVal root As CShItem)
            Dim selectedPath As String = Nothing
            If Me.SelectedItem IsNot Nothing Then selectedPath = Me.SelectedItem.Path
            Me.BeginUpdate()
            Me.Nodes.Clear()
            Dim desktop As String = CShItem.DesktopDirectoryPath
            If desktop.Length > 0 AndAlso Directory.Exists(desktop) Then
                Me.Nodes.Add(MakeNode(New CShItem(desktop, "Desktop", "Desktop", False)))
            End If
            Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            If home.Length > 0 AndAlso Directory.Exists(home) Then
                Me.Nodes.Add(MakeNode(New CShItem(home, IO.Path.GetFileName(home.TrimEnd(IO.Path.DirectorySeparatorChar)), "File Folder", False)))
            End If
            For Each drive As DriveInfo In DriveInfo.GetDrives()
                If drive.IsReady Then
                    Me.Nodes.Add(MakeNode(New CShItem(drive.RootDirectory.FullName, drive.Name, "Local Disk", True)))
                End If
            Next
            Me.EndUpdate()
            If selectedPath IsNot Nothing Then ExpandANode(selectedPath)
        End Sub

        ''' <summary>Opens the nodes down to a folder and selects it; False when it is not in the tree.</summary>
        Public Function ExpandANode(ByVal folderPath As String) As Boolean
            If String.IsNullOrEmpty(folderPath) OrElse Not Directory.Exists(folderPath) Then Return False
            Dim target As String = IO.Path.GetFullPath(folderPath).TrimEnd(IO.Path.DirectorySeparatorChar)
            Dim nodes As TreeNodeCollection = Me.Nodes
            Do
                Dim nextNode As TreeNode = Nothing
                For Each node As TreeNode In nodes
                    Dim nodePath As String = CType(node.Tag, CShItem).Path.TrimEnd(IO.Path.DirectorySeparatorChar)
                    If String.Equals(nodePath, target, StringComparison.Ordinal) Then
                        _selectingByCall = True
                        Me.SelectedNode = node
                        _selectingByCall = False
                        Return True
                    End If
                    If nodePath.Length = 0 OrElse target.StartsWith(nodePath & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                        nextNode = node
                        Exit For
                    End If
                Next
                If nextNode Is Nothing Then Return False
                nextNode.Expand()
                nodes = nextNode.Nodes
            Loop
        End Function

        ''' <summary>Expands the selected node and all folders below it.</summary>
        Public Sub ExpandNode()
            If Me.SelectedNode IsNot Nothing Then Me.SelectedNode.ExpandAll()
        End Sub

        ''' <summary>Collapses the selected node and all folders below it.</summary>
        Public Sub CollapseNode()
            If Me.SelectedNode IsNot Nothing Then Me.SelectedNode.Collapse(False)
        End Sub

        ''' <summary>Raises an exception (the explorer's test of the exception handler).</summary>
        Public Sub ThrowException()
            Throw New InvalidOperationException("ExpTree test exception")
        End Sub

        Private Function MakeNode(ByVal item As CShItem) As TreeNode
            Dim node As New TreeNode(item.DisplayName)
            node.Tag = item
            If HasSubFolders(item.Path) Then node.Nodes.Add(PlaceholderText)
            Return node
        End Function

        Private Function SubFolders(ByVal folderPath As String) As List(Of DirectoryInfo)
            Dim result As New List(Of DirectoryInfo)
            Try
                For Each folder As DirectoryInfo In New DirectoryInfo(folderPath).GetDirectories()
                    If Me.ShowHiddenFolders OrElse ((folder.Attributes And FileAttributes.Hidden) = 0 AndAlso Not folder.Name.StartsWith(".")) Then
                        result.Add(folder)
                    End If
                Next
            Catch ex As UnauthorizedAccessException
            Catch ex As IOException
            End Try
            result.Sort(Function(a, b) String.Compare(a.Name, b.Name, StringComparison.OrdinalIgnoreCase))
            Return result
        End Function

        Private Function HasSubFolders(ByVal folderPath As String) As Boolean
            Return SubFolders(folderPath).Count > 0
        End Function

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then
                e.Node.Nodes.Clear()
                For Each folder As DirectoryInfo In SubFolders(CType(e.Node.Tag, CShItem).Path)
                    e.Node.Nodes.Add(MakeNode(New CShItem(folder.FullName, folder.Name, "File Folder", False)))
                Next
            End If
            MyBase.OnBeforeExpand(e)
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            ' A node the tree selects by itself (first focus) is not a pick of the user.
            If e.Action = TreeViewAction.Unknown AndAlso Not _selectingByCall Then Return
            Dim item As CShItem = CType(e.Node.Tag, CShItem)
            If item IsNot Nothing Then RaiseEvent ExpTreeNodeSelected(item.Path, item)
        End Sub

    End Class

End Namespace
