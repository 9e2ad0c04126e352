' Copies or moves a list of audio files into one destination folder, or writes tag values into the
' files in place, while showing a progress form and raising events. The caller sets the items with
' SetItems and the folder with SetFolder, subscribes to the events, then calls CopyFiles,
' MoveFiles or ApplyTags. Each run creates its own progress form and handles items in list order.
' It raises a per-item event after every item, whether or not that item succeeded, and ends with a
' completed event carrying the success count. When a destination name is already taken, a confirm
' dialog decides, and its standing choices last only for the rest of that run.
Imports System.IO

Public NotInheritable Class FileTransfer
    Implements IDisposable

    ''' <summary>
    ''' Holds the progress form of the current run; each of the three runs replaces it with a new
    ''' form and closes it when its loop ends.
    ''' </summary>
    Private WithEvents FormProgressUI As Mp3TagExpress.frmProgress

    Public Event Starting As StartingHandler

    ''' <summary>Raised during file copying so subscribers can update their UI presentation.</summary>
    Public Event FileCopied As FileCopiedHandler

    ''' <summary>Raised during file moving so subscribers can update their UI presentation.</summary>
    Public Event FileMoved As FileMovedHandler

    ''' <summary>
    ''' CopyCompleted carries the number of files CopyFiles copied, and ApplyTags reuses it for the
    ''' number of files tagged.
    ''' </summary>
    Public Event CopyCompleted As CopyCompletedHandler
    Public Event MoveCompleted As MoveCompletedHandler

    ''' <summary>
    ''' Items to process, in order; it must be set through SetItems before a run, since each run
    ''' reads its Count before the loop. TransferItem is a structure, so the list holds copies.
    ''' </summary>
    Private _TagLibItems As List(Of TransferItem)
    ''' <summary>
    ''' Paths are built as this value, a backslash and the file name, e.g. C:\Out and song.mp3 give
    ''' C:\Out\song.mp3.
    ''' </summary>
    Private _DestinationRoot As String
    ''' <summary>
    ''' _isDisposed and _disposed are set only by ReleaseResources, and always together; IsDisposed
    ''' reports _isDisposed.
    ''' </summary>
    Private _isDisposed As Boolean
    Private _cancelled As Boolean
    Private _disposed As Boolean

    Public Sub New()
        _disposed = False

    End Sub

    Public Function GetItems() As List(Of TransferItem)
        Return _TagLibItems
    End Function

    Public Sub SetItems(value As List(Of TransferItem))
        _TagLibItems = value
    End Sub

    Public Function GetFolder() As String
        Return _DestinationRoot
    End Function

    Public Sub SetFolder(value As String)
        _DestinationRoot = value
    End Sub

    Public Function IsDisposed() As Boolean
        Return _isDisposed
    End Function

    Public Function IsCancelled() As Boolean
        Return _cancelled
    End Function

    ''' <summary>
    ''' Sets both disposal flags whatever disposing is; calling it again leaves them true.
    ''' </summary>
    Protected Sub ReleaseResources(disposing As Boolean)
        If Not Me._disposed Then

        End If

        Me._disposed = True
        Me._isDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Copies each item's source file into the destination folder under its own name, leaving the
    ''' sources and the items unchanged. An error on one item is caught, so the loop goes on and
    ''' that item is simply not counted. For example, five items with two skipped and one failing
    ''' raise CopyCompleted(2) while the bar reaches 5.
    ''' </summary>
    Public Sub CopyFiles()
        ' These are set by the dialog's standing answers and kept for the rest of this call, so
        ' later conflicts are settled without asking again. At most one becomes true, since the
        ' dialog no longer appears once one is set.
        Dim AlwaysSkip As Boolean = False
        Dim AlwaysOverwrite As Boolean = False
        Dim AlwaysCreateNewFile As Boolean = False
        Dim CopiedCount As Integer = 0
        Dim TrackCount As Integer = 0

        FormProgressUI = New Mp3TagExpress.frmProgress

        FormProgressUI.GetProgressBar().SetMaximum(_TagLibItems.Count)
        FormProgressUI.GetProgressBar().SetValue(0)
        FormProgressUI.StartPosition = FormStartPosition.CenterScreen
        FormProgressUI.Show()


        ' Lets the new form paint before the loop starts, because the whole run happens on the UI
        ' thread that owns the forms.
        System.Windows.Forms.Application.DoEvents()

        For Each NextTaglibTrack As TransferItem In _TagLibItems
            Dim t As New System.IO.FileInfo(NextTaglibTrack._sourcePath)

            Me.FormProgressUI.GetCurrentActionLabel().Text = "Copying " & t.Name & "..."

            System.Windows.Forms.Application.DoEvents()

            Try
                Dim WasCopied As Boolean = False
                Dim Skipped As Boolean = False
                Dim CopyReplacedFile As Boolean = False
                Dim CopiedWithNewName As Boolean = False

                ' A conflict is a same-named file in the folder; the standing choices are tested
                ' before the dialog is ever shown.
                If FileIO.FileSystem.FileExists(_DestinationRoot & "\" & t.Name) Then

                    If AlwaysSkip = True Then

                        ''don't overwrite, just move on, do not copy file
                        Skipped = True
                    ElseIf AlwaysOverwrite = True Then
                        ' FileInfo.CopyTo with the overwrite flag replaces the existing target
                        ' in one step, so the old file stays if the copy fails.
                        t.CopyTo(_DestinationRoot & "\" & t.Name, True)
                        CopyReplacedFile = True
                    ElseIf AlwaysCreateNewFile = True Then
                        ' Copies under the name Utilities.GetUniqueFileName returns for this
                        ' folder and file name, leaving the existing file in place.
                        t.CopyTo(_DestinationRoot & "\" & Utilities.GetUniqueFileName(_DestinationRoot, t.Name))
                        CopiedWithNewName = True
                    Else


                        ' Read only to give the dialog the size and creation time of the file that
                        ' would be replaced.
                        Dim DestFile As New System.IO.FileInfo(_DestinationRoot & "\" & t.Name)
                        Using dlgFileOverwrite As New Mp3TagExpress.dlgFileOverwriteConfirm
                        dlgFileOverwrite.GetFileToCopyLabel().Text = "File EXISTS! Overwrite existing?"
                        dlgFileOverwrite.FullFileName = t.FullName
                        dlgFileOverwrite.CopySize = t.Length.ToString & " Bytes"
                        dlgFileOverwrite.CopyDate = t.CreationTime.ToShortDateString & " " & t.CreationTime.ToShortTimeString
                        dlgFileOverwrite.ReplaceSize = DestFile.Length.ToString & " Bytes"
                        dlgFileOverwrite.ReplaceDate = DestFile.CreationTime.ToShortDateString & " " & DestFile.CreationTime.ToShortTimeString
                        dlgFileOverwrite.StartPosition = FormStartPosition.CenterScreen

                        dlgFileOverwrite.ShowDialog()


                        ' 4 skips this file, 8 skips it and every later conflict, 2 overwrites
                        ' once, 6 overwrites now and later, and 10 copies under a unique name now
                        ' and later. Any other value leaves all the flags false, so the file is
                        ' neither copied nor counted.
                        If dlgFileOverwrite.dlgResult = 4 Then
                            Skipped = True
                        ElseIf dlgFileOverwrite.dlgResult = 2 Then
                            'replace file only this time
                            t.CopyTo(_DestinationRoot & "\" & t.Name, True)
                            CopyReplacedFile = True
                        ElseIf dlgFileOverwrite.dlgResult = 8 Then
                            AlwaysSkip = True
                            Skipped = True
                        ElseIf dlgFileOverwrite.dlgResult = 6 Then
                            AlwaysOverwrite = True
                            ''replace file always
                            t.CopyTo(_DestinationRoot & "\" & t.Name, True)
                            CopyReplacedFile = True
                        ElseIf dlgFileOverwrite.dlgResult = 10 Then
                            AlwaysCreateNewFile = True


                            t.CopyTo(_DestinationRoot & "\" & Utilities.GetUniqueFileName(_DestinationRoot, t.Name))


                            CopiedWithNewName = True
                        End If
                        End Using

                    End If


                Else
                    ''file is not already copied here
                    Directory.CreateDirectory(_DestinationRoot)
                    ' CreateDirectory above makes a missing folder and does nothing if it exists;
                    ' only this branch needs it, since a found file means the folder already
                    ' exists.
                    t.CopyTo(_DestinationRoot & "\" & t.Name)
                    WasCopied = True

                End If


                ' Exit Try skips only the counting step; the progress update and FileCopied below
                ' still run for skipped and failed items, so TrackCount counts every item handled.
                If Skipped Then
                    Exit Try
                End If

                If WasCopied OrElse CopyReplacedFile OrElse CopiedWithNewName Then
                    CopiedCount = CopiedCount + 1
                End If

            Catch ex As Exception

            End Try

            TrackCount = TrackCount + 1
            Me.FormProgressUI.GetProgressBar().SetValue(TrackCount)
            ' Passes the item and its 1-based position, which equals the progress bar value just
            ' set.
            RaiseEvent FileCopied(NextTaglibTrack, TrackCount)

            System.Windows.Forms.Application.DoEvents()
        Next

        Me.FormProgressUI.Close()

        RaiseEvent CopyCompleted(CopiedCount)
    End Sub

    ''' <summary>
    ''' Moves each file the way CopyFiles copies it, with the same dialog codes and standing
    ''' choices. It also records the final path in _destinationPath and sets _moved on the loop
    ''' variable. Because TransferItem is a structure, those writes land on the copy that FileMoved
    ''' then passes to subscribers.
    ''' </summary>
    Public Sub MoveFiles()
        Dim AlwaysSkip As Boolean = False
        Dim AlwaysOverwrite As Boolean = False
        Dim AlwaysCreateNewFile As Boolean = False
        Dim MovedCount As Integer = 0
        Dim TrackCount As Integer = 0

        FormProgressUI = New Mp3TagExpress.frmProgress

        FormProgressUI.GetProgressBar().SetMaximum(_TagLibItems.Count)
        FormProgressUI.GetProgressBar().SetValue(0)
        FormProgressUI.StartPosition = FormStartPosition.CenterScreen
        FormProgressUI.Show()

        System.Windows.Forms.Application.DoEvents()


        For Each NextTaglibTrack As TransferItem In _TagLibItems
            Dim t As New System.IO.FileInfo(NextTaglibTrack._sourcePath)

            Me.FormProgressUI.GetCurrentActionLabel().Text = "Moving " & t.Name & "..."

            System.Windows.Forms.Application.DoEvents()

            Try
                Dim WasMoved As Boolean = False
                Dim Skipped As Boolean = False
                Dim MoveReplacedFile As Boolean = False
                Dim MovedToNewName As Boolean = False

                If FileIO.FileSystem.FileExists(_DestinationRoot & "\" & t.Name) Then

                    If AlwaysSkip = True Then

                        ''don't overwrite, just move on, do not move file
                        Skipped = True
                    ElseIf AlwaysOverwrite = True Then
                        Dim destination As String = _DestinationRoot & "\" & t.Name

                        NextTaglibTrack._destinationPath = destination
                        ' When source and destination are the same file, deleting the destination
                        ' would remove the file being moved. Both steps are then skipped and the
                        ' item still counts as moved, e.g. moving C:\Out\a.mp3 into C:\Out.
                        If Not IsSameFile(t.FullName, destination) Then
                            ' The target is deleted first because FileInfo.MoveTo with only a path
                            ' throws when a file already exists there.
                            FileIO.FileSystem.DeleteFile(destination)
                            t.MoveTo(destination)
                        End If

                        NextTaglibTrack._moved = True

                        MoveReplacedFile = True
                    ElseIf AlwaysCreateNewFile = True Then
                        ' The unique name is worked out before the move, so _destinationPath holds
                        ' the exact path the file ends up at.
                        Dim destination As String = _DestinationRoot & "\" & Utilities.GetUniqueFileName(_DestinationRoot, t.Name)

                        NextTaglibTrack._destinationPath = destination
                        t.MoveTo(destination)

                        NextTaglibTrack._moved = True

                        MovedToNewName = True
                    Else


                        Dim DestFile As New System.IO.FileInfo(_DestinationRoot & "\" & t.Name)
                        Using dlgFileOverwrite As New Mp3TagExpress.dlgFileOverwriteConfirm
                        dlgFileOverwrite.GetFileToCopyLabel().Text = "File EXISTS! Overwrite existing?"
                        dlgFileOverwrite.FullFileName = t.FullName
                        dlgFileOverwrite.CopySize = t.Length.ToString & " Bytes"
                        dlgFileOverwrite.CopyDate = t.CreationTime.ToShortDateString & " " & t.CreationTime.ToShortTimeString
                        dlgFileOverwrite.ReplaceSize = DestFile.Length.ToString & " Bytes"
                        dlgFileOverwrite.ReplaceDate = DestFile.CreationTime.ToShortDateString & " " & DestFile.CreationTime.ToShortTimeString
                        dlgFileOverwrite.StartPosition = FormStartPosition.CenterScreen

                        dlgFileOverwrite.ShowDialog()


                        If dlgFileOverwrite.dlgResult = 4 Then
                            Skipped = True
                        ElseIf dlgFileOverwrite.dlgResult = 2 Then
                            'replace file only this time
                            Dim destination As String = _DestinationRoot & "\" & t.Name

                            If Not IsSameFile(t.FullName, destination) Then
                                FileIO.FileSystem.DeleteFile(destination)
                                t.MoveTo(destination)
                            End If

                            NextTaglibTrack._destinationPath = destination
                            NextTaglibTrack._moved = True

                            MoveReplacedFile = True
                        ElseIf dlgFileOverwrite.dlgResult = 8 Then
                            AlwaysSkip = True
                            Skipped = True
                        ElseIf dlgFileOverwrite.dlgResult = 6 Then
                            AlwaysOverwrite = True
                            ''replace file always
                            Dim destination As String = _DestinationRoot & "\" & t.Name

                            If Not IsSameFile(t.FullName, destination) Then
                                FileIO.FileSystem.DeleteFile(destination)
                                t.MoveTo(destination)
                            End If

                            NextTaglibTrack._destinationPath = destination
                            NextTaglibTrack._moved = True

                            MoveReplacedFile = True
                        ElseIf dlgFileOverwrite.dlgResult = 10 Then
                            AlwaysCreateNewFile = True


                            Dim destination As String = _DestinationRoot & "\" & Utilities.GetUniqueFileName(_DestinationRoot, t.Name)

                            NextTaglibTrack._destinationPath = destination

                            t.MoveTo(NextTaglibTrack._destinationPath)

                            NextTaglibTrack._moved = True

                            MovedToNewName = True
                        End If
                        End Using

                    End If


                Else
                    ''file is not already moved here

                    Dim destination As String = _DestinationRoot & "\" & t.Name

                    ' _destinationPath is set before the move, so if MoveTo throws, FileMoved
                    ' receives the intended path with _moved still false.
                    NextTaglibTrack._destinationPath = destination
                    Directory.CreateDirectory(_DestinationRoot)

                    t.MoveTo(destination)

                    NextTaglibTrack._moved = True

                    WasMoved = True
                End If


                If Skipped Then
                    Exit Try
                End If

                If WasMoved OrElse MoveReplacedFile OrElse MovedToNewName Then
                    MovedCount = MovedCount + 1
                End If

            Catch ex As Exception

            End Try

            TrackCount = TrackCount + 1
            Me.FormProgressUI.GetProgressBar().SetValue(TrackCount)
            ' Subscribers see _destinationPath and _moved as set above; a skipped item keeps the
            ' values it had in the list.
            RaiseEvent FileMoved(NextTaglibTrack, TrackCount)
            System.Windows.Forms.Application.DoEvents()
        Next

        Me.FormProgressUI.Close()

        RaiseEvent MoveCompleted(MovedCount)

    End Sub

    ''' <summary>
    ''' GetFullPath resolves relative and dotted segments, and the comparison ignores case, so
    ''' C:\Out\a.mp3 and c:\out\.\A.MP3 count as the same file.
    ''' </summary>
    Private Shared Function IsSameFile(a As String, b As String) As Boolean
        Return String.Equals(Path.GetFullPath(a), Path.GetFullPath(b), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Writes each item's artist (_displayName), album (_comment), ID3v1 genre (_tag) and genre
    ''' (_reference) into its source file through TagEditor, in place; the files are not moved.
    ''' Empty genres are left as the file holds them. FileCopied reports each item written.
    ''' </summary>
    Public Sub ApplyTags()
        Dim TaggedCount As Integer = 0
        Dim TrackCount As Integer = 0

        FormProgressUI = New Mp3TagExpress.frmProgress
        FormProgressUI.GetProgressBar().SetMaximum(_TagLibItems.Count)
        FormProgressUI.GetProgressBar().SetValue(0)
        FormProgressUI.StartPosition = FormStartPosition.CenterScreen
        FormProgressUI.Show()
        System.Windows.Forms.Application.DoEvents()

        For Each NextTaglibTrack As TransferItem In _TagLibItems
            Me.FormProgressUI.GetCurrentActionLabel().Text = "Tagging " & Path.GetFileName(NextTaglibTrack._sourcePath) & "..."
            System.Windows.Forms.Application.DoEvents()
            ' A new TagEditor is made for each file, and the Finally disposes it even when reading
            ' or writing throws.
            Dim editor As New TagEditor(NextTaglibTrack._sourcePath)
            Try
                editor.ReadTags()
                ' Tags are written only when ReadTags left an empty error message; otherwise the
                ' item is passed over and not counted.
                If editor.GetErrorMessage().Length = 0 Then
                    ' Artist and album are set as given, even when empty or null, unlike the two
                    ' genre fields below.
                    editor.SetArtist(NextTaglibTrack._displayName)
                    editor.SetAlbum(NextTaglibTrack._comment)
                    If Not String.IsNullOrEmpty(NextTaglibTrack._tag) Then editor.SetId3v1Genre(NextTaglibTrack._tag)
                    If Not String.IsNullOrEmpty(NextTaglibTrack._reference) Then editor.SetGenre(NextTaglibTrack._reference)
                    editor.WriteTags()
                    TaggedCount += 1
                End If
            Catch ex As Exception
            Finally
                editor.Dispose()
            End Try
            TrackCount += 1
            Me.FormProgressUI.GetProgressBar().SetValue(TrackCount)
            RaiseEvent FileCopied(NextTaglibTrack, TrackCount)
            ' Cancellation is checked only here, after the item has been written and reported, so
            ' a file is never cut off mid-write. CopyCompleted still fires with the count reached
            ' so far.
            If Me.FormProgressUI.IsCancelled Then Exit For
        Next

        Me.FormProgressUI.Close()

        RaiseEvent CopyCompleted(TaggedCount)
    End Sub

    ''' <summary>
    ''' TransferItem is passed by value, so a change to a loop variable or an event argument never
    ''' reaches the list. This class carries _payload but never reads it.
    ''' </summary>
    Public Structure TransferItem
        Public _payload As Object
        Public _sourcePath As String
        Public _destinationPath As String
        Public _moved As Boolean
        Public _displayName As String
        Public _comment As String
        Public _tag As String
        Public _reference As String
    End Structure

    ''' <summary>
    ''' The completed counts include successes only, while the index arguments give each item's
    ''' 1-based position in the list.
    ''' </summary>
    Public Delegate Sub MoveCompletedHandler(ByVal TagsMovedCount As Integer)
    Public Delegate Sub FileMovedHandler(ByVal NextTag As TransferItem, ByVal CurrentTagIndex As Integer)
    Public Delegate Sub FileCopiedHandler(ByVal NextTag As TransferItem, ByVal CurrentTagIndex As Integer)
    Public Delegate Sub StartingHandler(ByVal sender As FileTransfer)
    Public Delegate Sub CopyCompletedHandler(ByVal TagsCopiedCount As Integer)

End Class
