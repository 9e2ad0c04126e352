Imports System.IO

''' <summary>
''' Undo history for list view edits. Cloned rows go on one stack, and the number of rows each
''' action added goes on a second stack. An undo pops the latest count and then that many rows.
''' </summary>
Public NotInheritable Class ListViewHistory
    Public _historyItems As Stack
    Public _changeCounts As Stack(Of Integer)
    ''' <summary>
    ''' Maximum number of actions kept; when the count stack reaches it, the oldest action is
    ''' dropped before the new one is recorded.
    ''' </summary>
    Private _steps As Integer = 0
    Private _canUndo As Boolean = False
    Public Sub New()
        _historyItems = New Stack
        _changeCounts = New Stack(Of Integer)
    End Sub
    Public Function GetPendingCount() As Integer
        Return Me._steps
    End Function

    Public Sub SetPendingCount(val As Integer)
        _steps = val
    End Sub
    Public Function GetHasChanges() As Boolean
        Return Me._canUndo
    End Function

    Public Sub SetHasChanges(val As Boolean)
        _canUndo = val
    End Sub

    ''' <summary>
    ''' Records one action from the current selection, skipping row headers. A selection made only
    ''' of headers still records a count of zero.
    ''' </summary>
    Public Sub RecordSelection(ByVal Items As ListView.SelectedListViewItemCollection)
        Dim lvSteps As Integer = 0
        For Each item As ListViewItem In Items
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim temp As New ListViewItem
            temp = CType(item.Clone, ListViewItem)
            _historyItems.Push(temp)
            lvSteps += 1
        Next
        ' Drops the oldest action. ToArray lists a stack top first, so a new Stack built from it
        ' is reversed, with the oldest entries on top. The oldest count is popped, that many rows
        ' are discarded, and the rest are pushed back in their original order. The new rows are
        ' already on the item stack here. Example: with depth 3, counts 2,5,1 and 4 new rows, 12
        ' rows become 10, and the counts become 5,1,4 after the push below.
        If (_changeCounts.Count = Me._steps) Then
            Dim actTemp As Stack = New Stack(_changeCounts.ToArray())
            Dim itemTemp As Stack = New Stack(_historyItems.ToArray())
            Dim getNumber As Integer = CInt(actTemp.Pop())
            Me._changeCounts.Clear()
            Me._historyItems.Clear()
            'remove from the item temp the items of the oldest action
            For I As Integer = 1 To getNumber
                itemTemp.Pop()
            Next
            'put the remaining items back into the item stack

            For I As Integer = 1 To itemTemp.Count
                _historyItems.Push(itemTemp.Pop)
            Next
            'now that the objects are removed from the item stack, remove the items in the action temp stack
            'from available steps -1 as we already removed one step
            For I As Integer = 1 To Me._steps - 1
                _changeCounts.Push(CInt(actTemp.Pop))
            Next
        End If
        _changeCounts.Push(lvSteps)
        Me._canUndo = True
        AppGlobals.MainForm._mainEditUndoMenuItem.Enabled = True


    End Sub

    ''' <summary>
    ''' Reverts the latest action. It pops the action's count, then that many clones, newest first.
    ''' Each clone's column texts are copied back onto the matching row, which is marked Undone.
    ''' When the path column differs, the file is moved back to the recorded path. Clones whose row
    ''' is gone, or is a header, are dropped.
    ''' </summary>
    Public Sub UndoLastChange(ByRef lv As ListView)
        If _changeCounts.Count = 0 Then Return
        Dim numSteps As Integer = _changeCounts.Pop
        If numSteps > 10 Then 'when it is a large block of items to be displayed
            AppGlobals.MainForm.SetStatus(String.Concat("Undo has ", numSteps, " steps...Please Wait"), True)
        End If

        lv.BeginUpdate()
        For I As Integer = 1 To numSteps
            Dim lvTemp As New ListViewItem
            lvTemp = CType(_historyItems.Pop, ListViewItem)
            Dim itemToBeInserted As ListViewItem = Nothing
            ' FindItemWithText matches by prefix, so the Select Case below keeps a row only when
            ' its first column equals the clone's exactly.
            itemToBeInserted = lv.FindItemWithText(lvTemp.SubItems(0).Text)

            If itemToBeInserted IsNot Nothing Then
                If Not AppGlobals.MainForm.IsRowHeader(itemToBeInserted) Then
                    Select Case itemToBeInserted.SubItems(0).Text
                        Case lvTemp.SubItems(0).Text
                            Dim oldFilePath As String = itemToBeInserted.SubItems(2).Text
                            Dim newFilePath As String = lvTemp.SubItems(2).Text

                            For M As Integer = 0 To lv.Columns.Count - 1
                                itemToBeInserted.SubItems(M).Text = lvTemp.SubItems(M).Text
                            Next
                            itemToBeInserted.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = "Undone"
                            If oldFilePath <> newFilePath Then
                                Try
                                    ' Stops playback first when the player holds the file about to
                                    ' be moved.
                                    If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = oldFilePath Then AppGlobals.MainForm._audioFilePlayer.Stop()
                                    Dim fi As New FileInfo(oldFilePath)
                                    fi.MoveTo(newFilePath) 'change File location
                                Catch ex As Exception
                                    ' A failed move keeps the restored texts and reports the error
                                    ' in the status column.
                                    itemToBeInserted.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = String.Concat("Error Undoing command/renaming folder - ", ex.Message)
                                End Try
                            End If
                    End Select
                End If
            End If
        Next
        lv.EndUpdate()

        If (numSteps > 10) Then AppGlobals.MainForm.SetStatus(String.Empty, False)
        ' With no actions left, undo is disabled and the progress bar hidden.
        If _changeCounts.Count = 0 Then
            Me._canUndo = False
            AppGlobals.MainForm._mainEditUndoMenuItem.Enabled = False
            AppGlobals.MainForm._mainProgressBar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears every recorded action; the depth limit is kept.
    ''' </summary>
    Public Sub Reset() 'new listing no need for these items
        _historyItems.Clear()
        _changeCounts.Clear()
        Me._canUndo = False
        AppGlobals.MainForm._mainEditUndoMenuItem.Enabled = False
    End Sub

End Class

''' <summary>
''' Immutable record of a file's name, path, tags, file time and validity, all set in the
''' constructor.
''' </summary>
Public NotInheritable Class FileRecord
    Private _fileName As String = String.Empty
    Private _filePath As String = String.Empty
    Private _title As String = String.Empty
    Private _artist As String = String.Empty
    Private _album As String = String.Empty
    Private _fileTimeUtc As Long = 0
    Private _lastWriteTime As DateTime = DateTime.MinValue
    Private _trackId As String = String.Empty
    Private _isValid As Boolean = False
    Public Sub New(ByVal fileName As String, ByVal filePath As String, ByVal title As String, ByVal artist As String,
                   ByVal album As String, ByVal fileTimeUtc As Long, ByVal trackId As String, ByVal isValid As Boolean)
        _fileName = fileName
        _filePath = filePath
        _title = title
        _artist = artist
        _album = album
        _fileTimeUtc = fileTimeUtc
        _trackId = trackId
        _isValid = isValid
    End Sub

    Public Function GetFileName() As String
        Return Me._fileName
    End Function
    Public Function GetFilePath() As String
        Dim temp As String = Me._filePath
        Return temp
    End Function
    Public Function GetTitle() As String
        Return Me._title
    End Function
    Public Function GetArtist() As String
        Return Me._artist
    End Function
    Public Function GetAlbum() As String
        Return Me._album
    End Function
    Public Function GetFileTimeUtc() As Long
        Return Me._fileTimeUtc
    End Function
    Public Function GetLastWriteTime() As Date
        ' Derived on each call from the stored Windows file time, as a UTC DateTime; a negative
        ' value makes FromFileTimeUtc throw.
        Dim temp As DateTime = Date.FromFileTimeUtc(Me._fileTimeUtc)
        Return temp
    End Function
    Public Function GetTrackId() As String
        Return Me._trackId
    End Function
    Public Function GetIsValid() As Boolean
        Return Me._isValid
    End Function
End Class
