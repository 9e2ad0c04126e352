' Event handlers of the main form that connect its controls to the playback object from
' GetListControl, to the file grid and to file copying. Sliders and trackbars pass their values
' straight to that playback object. The position trackbar's Tag is a drag flag shared by
' UpdateStatusOnCheck, OnMouseUpToggle and RefreshDisplayFields, so that periodic refreshes do not
' move the bar while the user holds it. The three save handlers follow one pattern: pick a folder
' (remembered in _currentAlbum), turn the selected grid rows into TransferItems, optionally add
' subfolders read from row cells, then call SetFolder, SetItems and CopyFiles on a new
' FileTransfer in that order. The handlers taking TransferItem or integer arguments pump messages
' and, for moved items, update the matching grid row and library row.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    Private Sub ExportArtwork(ByVal a As System.Object, ByVal e As System.EventArgs)
        ' Without an image there is nothing to export, so the user gets a message and SaveArtwork
        ' is not called.
        If Me.GetLogoPictureBox().Image Is Nothing Then
            MsgBox(StringDecryptor.DecryptString(493774782))
            Exit Sub
        End If

        ' The save runs through the AppGlobals.MainForm instance rather than Me, passing this
        ' form's picture box.
        AppGlobals.MainForm.SaveArtwork(Me.GetLogoPictureBox())
    End Sub

    Private Sub RemoveArtwork(ByVal a As System.Object, ByVal e As System.EventArgs)
        Me.EditRemoveArtwork()

    End Sub

    Private Sub ProcessSelection(ByVal a As System.Object, ByVal e As System.EventArgs)
        Me.ToggleArtworkWindow()
    End Sub

    Private Sub OnNumericValueChanged(ByVal a As System.Object, ByVal e As System.EventArgs)
        Me.GetListControl().SetVolume(Me.GetVolumeSlider().Value)
    End Sub

    Private Sub OnTrackBar1Scroll(ByVal a As System.Windows.Forms.TrackBar)
        ' The numbering is offset by one: trackbar 1 and GetBand1Value feed SetBand0Gain, so
        ' trackbar N drives band N-1 (trackbar 10 sets band 9). The value comes from
        ' GetCommandSet, not from the trackbar argument a.
        Me.GetListControl().SetBand0Gain(Me.GetCommandSet().GetBand1Value())
    End Sub

    Private Sub OnTrackBar2Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand1Gain(Me.GetCommandSet().GetBand2Value())
    End Sub

    Private Sub OnTrackBar3Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand2Gain(Me.GetCommandSet().GetBand3Value())
    End Sub

    Private Sub OnTrackBar4Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand3Gain(Me.GetCommandSet().GetBand4Value())
    End Sub

    Private Sub OnTrackBar5Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand4Gain(Me.GetCommandSet().GetBand5Value())
    End Sub

    Private Sub OnTrackBar6Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand5Gain(Me.GetCommandSet().GetBand6Value())
    End Sub

    Private Sub OnTrackBar7Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand6Gain(Me.GetCommandSet().GetBand7Value())
    End Sub

    Private Sub OnTrackBar8Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand7Gain(Me.GetCommandSet().GetBand8Value())
    End Sub

    Private Sub OnTrackBar9Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand8Gain(Me.GetCommandSet().GetBand9Value())
    End Sub

    Private Sub OnTrackBar10Scroll(ByVal a As System.Windows.Forms.TrackBar)
        Me.GetListControl().SetBand9Gain(Me.GetCommandSet().GetBand10Value())
    End Sub

    Private Sub OnTrackBar11Scroll(ByVal a As System.Windows.Forms.TrackBar)
        ' Trackbar 11 drives no band; it sets the preamp from GetMasterGain.
        Me.GetListControl().SetPreamp(Me.GetCommandSet().GetMasterGain())
    End Sub

    Private Sub UpdateStatusOnCheck(ByVal a As System.Object, ByVal e As System.EventArgs)
        ' Nothing happens until the playback library reports that it is initialized. Setting Tag
        ' to True marks a drag in progress, and the label then shows the dragged position instead
        ' of the remaining time.
        If Me.GetListControl().IsBassInitialized() Then
            Me.GetPositionTrackBar().Tag = True
            Me.GetTitleLabel().Text = Utilities.FormatSeconds(GetPositionTrackBar().Value, String.Empty)
        End If
    End Sub

    Private Sub OnMouseUpToggle(ByVal a As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.GetListControl().IsBassInitialized() Then
            ' Releasing the mouse clears the drag flag so refreshes resume, then seeks to the
            ' trackbar value, which uses the same seconds scale as GetPositionSeconds.
            Me.GetPositionTrackBar().Tag = False
            Me.GetListControl().Seek(GetPositionTrackBar().Value)
        End If
    End Sub

    Private Sub OnCheckBoxChanged(ByVal a As System.Windows.Forms.CheckBox)
        Me.GetListControl().SetEqualizerEnabled(a.Checked)
    End Sub

    Private Sub RefreshDisplayFields()
        ' Any exception in a refresh, such as a position outside the trackbar's Minimum to Maximum
        ' range, is swallowed, so that tick skips the remaining updates.
        Try
            GetTitleLabel().Text = Utilities.FormatSeconds(GetListControl().GetRemainingSeconds(), String.Empty)
            ' The position is left alone while Tag is True, that is, between UpdateStatusOnCheck
            ' and OnMouseUpToggle.
            If Not GetPositionTrackBar().Tag Then
                GetPositionTrackBar().Value = GetListControl().GetPositionSeconds()
            End If
            ' The left channel level goes to GetTagWriter and the right channel level to
            ' GetTagReader.
            GetTagWriter().SetLevel(GetListControl().GetLeftLevel())
            GetTagReader().SetLevel(GetListControl().GetRightLevel())
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowMessage(ByVal a As String)
        Dim result As MsgBoxResult = MsgBox(a)
    End Sub

    Private Sub LoadSelectedArtwork()
        Dim extension As String
        Dim filePath As String = String.Empty
        Try
            ' A DBNull path cell leaves filePath empty, so the path box is cleared and no image is
            ' loaded.
            If GetFileGrid().SelectedRows(0).Cells(StringDecryptor.DecryptString(493800808)).Value IsNot DBNull.Value Then
                filePath = CStr(GetFileGrid().SelectedRows(0).Cells(StringDecryptor.DecryptString(493800808)).Value)
            End If
            GetPathTextBox().Text = filePath
            ' Artwork loads only when its window is visible and a path exists. The extension is
            ' lowercased, so the comparison with the four accepted values ignores case.
            If GetArtworkWindow().Visible AndAlso filePath.Length > 0 Then
                extension = LCase(Utilities.GetExtension(filePath))
                If extension = StringDecryptor.DecryptString(493812618) Or extension = StringDecryptor.DecryptString(493812656) Or extension = StringDecryptor.DecryptString(493812669) Or extension = StringDecryptor.DecryptString(493812651) Then
                    ' A file that cannot be read as an image throws here, and the Catch clears the
                    ' artwork.
                    GetArtworkWindow().ArtworkImage = Image.FromFile(filePath)
                Else
                    GetArtworkWindow().ArtworkImage = Nothing
                End If
            End If
        Catch ex As Exception
            ' This also covers an empty selection, where SelectedRows(0) throws.
            GetArtworkWindow().ArtworkImage = Nothing
        End Try
    End Sub

    Private Sub PreviewSelectedFile(ByVal a As System.Object, ByVal e As System.EventArgs)
        ' Only the first selected row is previewed; with none the user is told so.
        If Not IsDataGridViewSelection(GetFileGrid()) Then Exit Sub
        Dim row As DataGridViewRow = GetFileGrid().SelectedRows(0)
        Dim fileName As String = CStr(row.Cells(StringDecryptor.DecryptString(493800808)).Value)
        ' The existence check runs before any player is created, so a missing file only produces a
        ' message.
        If Not IO.File.Exists(fileName) Then
            MsgBox(StringDecryptor.DecryptString(493812689))
            Exit Sub
        End If
        ' Each preview replaces the previous AudioPlayerHost. The track name and window position
        ' are set before LoadAndShow, and Play comes after it.
        SetProgressControl(New AudioPlayerHost(StringDecryptor.DecryptString(493757217)))
        GetProgressControl().SetTrackName(fileName)
        GetProgressControl().SetWindowLocation(New Point(1, 1))
        GetProgressControl().LoadAndShow()
        GetProgressControl().Play()
        GetProgressControl().RestoreWindow()
        GetStatusLabel2().Text = StringDecryptor.DecryptString(493812518) & fileName
    End Sub

    Private Sub BrowseAndSaveSelection(ByVal a As System.Object, ByVal e As System.EventArgs)
        Dim folder As String = String.Empty
        ' With no remembered folder the dialog starts at My Computer; otherwise it opens at the
        ' last chosen folder.
        If _currentAlbum Is String.Empty Then
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentAlbum
        End If
        Dim result As DialogResult = GetFolderBrowser().ShowDialog()
        If result = DialogResult.OK Then
            ' The choice is stored in _currentAlbum for the next dialog, shared by all three save
            ' handlers, even if the copy later stops.
            _currentAlbum = GetFolderBrowser().SelectedPath
            folder = _currentAlbum
            Dim items As New List(Of FileTransfer.TransferItem)
            ' Rows are read backwards. With three selected rows, i runs 2, 1, 0. Each item stores
            ' the row's path cell and a second cell as _payload, which UpdateRowAfterWrite later
            ' uses to find the row again.
            For i As Integer = GetFileGrid().SelectedRows.Count - 1 To 0 Step -1
                Dim row As DataGridViewRow = GetFileGrid().SelectedRows(i)
                Dim item As New FileTransfer.TransferItem()
                item._sourcePath = CStr(row.Cells(StringDecryptor.DecryptString(493800808)).Value)
                item._payload = row.Cells(StringDecryptor.DecryptString(493800725)).Value
                items.Add(item)
            Next
            ' A fresh FileTransfer is used for each save; its folder and items must be set before
            ' CopyFiles runs.
            SetListEditor(New FileTransfer())
            GetListEditor().SetFolder(folder)
            GetListEditor().SetItems(items)
            GetListEditor().CopyFiles()
        End If
    End Sub

    Private Sub CreateSubfolderAndSave(ByVal a As System.Object, ByVal e As System.EventArgs)
        Dim folder As String = String.Empty
        If _currentAlbum Is String.Empty Then
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentAlbum
        End If
        Dim result As DialogResult = GetFolderBrowser().ShowDialog()
        If result = DialogResult.OK Then
            _currentAlbum = GetFolderBrowser().SelectedPath
            folder = _currentAlbum
            Dim items As New List(Of FileTransfer.TransferItem)
            Dim subFolder As String = String.Empty
            For i As Integer = GetFileGrid().SelectedRows.Count - 1 To 0 Step -1
                Dim row As DataGridViewRow = GetFileGrid().SelectedRows(i)
                ' Prefixing String.Empty turns DBNull or Nothing into "" so Len works. The
                ' subfolder comes from the first row, in loop order, that has a value: cells "",
                ' "X", "Y" give "X".
                If subFolder = String.Empty AndAlso Len(String.Empty & row.Cells(StringDecryptor.DecryptString(493802125)).Value) > 0 Then
                    subFolder = CStr(String.Empty & row.Cells(StringDecryptor.DecryptString(493802125)).Value)
                End If
                Dim item As New FileTransfer.TransferItem()
                item._sourcePath = CStr(row.Cells(StringDecryptor.DecryptString(493800808)).Value)
                item._payload = row.Cells(StringDecryptor.DecryptString(493800725)).Value
                items.Add(item)
            Next
            ' If no row supplied a subfolder, the user is told and nothing is copied.
            If subFolder.Length = 0 Then
                MsgBox(StringDecryptor.DecryptString(493812566))
                Exit Sub
            End If
            ' The folder and subfolder are joined with the separator string; the directory is
            ' created only if it is missing, and both branches end with the same path.
            Dim dir As New IO.DirectoryInfo(folder & StringDecryptor.DecryptString(493748849) & subFolder)
            If Not dir.Exists Then
                dir.Create()
                folder = folder & StringDecryptor.DecryptString(493748849) & subFolder
            Else
                folder = folder & StringDecryptor.DecryptString(493748849) & subFolder
            End If
            SetListEditor(New FileTransfer())
            GetListEditor().SetFolder(folder)
            GetListEditor().SetItems(items)
            GetListEditor().CopyFiles()
        End If
    End Sub

    Private Sub CreateNestedFolderAndSave(ByVal a As System.Object, ByVal e As System.EventArgs)
        Dim folder As String = String.Empty
        If _currentAlbum Is String.Empty Then
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentAlbum
        End If
        Dim result As DialogResult = GetFolderBrowser().ShowDialog()
        If result = DialogResult.OK Then
            _currentAlbum = GetFolderBrowser().SelectedPath
            folder = _currentAlbum
            Dim items As New List(Of FileTransfer.TransferItem)
            Dim firstFolder As String = String.Empty
            Dim secondFolder As String = String.Empty
            For i As Integer = GetFileGrid().SelectedRows.Count - 1 To 0 Step -1
                Dim row As DataGridViewRow = GetFileGrid().SelectedRows(i)
                ' The two levels come from two different columns. Each takes the first non-empty
                ' value, so they may come from different rows.
                If firstFolder = String.Empty AndAlso Len(String.Empty & row.Cells(StringDecryptor.DecryptString(493802125)).Value) > 0 Then
                    firstFolder = CStr(String.Empty & row.Cells(StringDecryptor.DecryptString(493802125)).Value)
                End If
                If secondFolder = String.Empty AndAlso Len(String.Empty & row.Cells(StringDecryptor.DecryptString(493802152)).Value) > 0 Then
                    secondFolder = CStr(String.Empty & row.Cells(StringDecryptor.DecryptString(493802152)).Value)
                End If
                Dim item As New FileTransfer.TransferItem()
                item._sourcePath = CStr(row.Cells(StringDecryptor.DecryptString(493800808)).Value)
                item._payload = row.Cells(StringDecryptor.DecryptString(493800725)).Value
                items.Add(item)
            Next
            ' If either level is missing, a message is shown for each missing one and nothing is
            ' copied, because the copy only happens in the Else branch.
            If firstFolder.Length = 0 Or secondFolder.Length = 0 Then
                If firstFolder.Length = 0 Then
                    MsgBox(StringDecryptor.DecryptString(493811840))
                End If
                If secondFolder.Length = 0 Then
                    MsgBox(StringDecryptor.DecryptString(493811954))
                    Exit Sub
                End If
            Else
                ' DirectoryInfo.Create also creates the first level when it does not exist yet.
                Dim dir As New IO.DirectoryInfo(folder & StringDecryptor.DecryptString(493748849) & firstFolder & StringDecryptor.DecryptString(493748849) & secondFolder)
                If Not dir.Exists Then
                    dir.Create()
                    folder = folder & StringDecryptor.DecryptString(493748849) & firstFolder & StringDecryptor.DecryptString(493748849) & secondFolder
                Else
                    folder = folder & StringDecryptor.DecryptString(493748849) & firstFolder & StringDecryptor.DecryptString(493748849) & secondFolder
                End If
                SetListEditor(New FileTransfer())
                GetListEditor().SetFolder(folder)
                GetListEditor().SetItems(items)
                GetListEditor().CopyFiles()
            End If
        End If
    End Sub

    Private Sub OnProgressUpdate(ByVal a As FileTransfer.TransferItem, ByVal e As Integer)
        ' Processes pending window messages so the form stays responsive during a copy; both
        ' arguments are ignored.
        Application.DoEvents()
    End Sub

    Private Sub OnIdleProcessing(ByVal a As Integer)
        Application.DoEvents()
    End Sub

    Private Sub UpdateRowAfterWrite(ByVal a As FileTransfer.TransferItem, ByVal e As Integer)
        ' Only items marked _moved change the grid or the database.
        If a._moved Then
            For i As Integer = GetFileGrid().SelectedRows.Count - 1 To 0 Step -1
                Dim row As DataGridViewRow = GetFileGrid().SelectedRows(i)
                ' The row is found by comparing its payload cell with the item's _payload. Only
                ' selected rows are searched, and the first match ends the loop.
                If row.Cells(StringDecryptor.DecryptString(493800725)).Value = a._payload Then
                    Dim newPath As String = GetListEditor().GetFolder() & StringDecryptor.DecryptString(493748849) & Utilities.GetFileNameFromPath(a._sourcePath)
                    ' The path cell receives the item's _destinationPath, and a second cell
                    ' receives a fixed status string.
                    row.Cells(StringDecryptor.DecryptString(493800808)).Value = a._destinationPath
                    row.Cells(StringDecryptor.DecryptString(493800797)).Value = StringDecryptor.DecryptString(493811774)
                    Dim updated As Integer = -1
                    ' values(1) declares two elements, indices 0 and 1, one for each column
                    ' written below.
                    Dim values(1) As SqliteDatabase.ColumnValue
                    values(0).ColumnName = StringDecryptor.DecryptString(493759421)
                    values(0).Value = a._destinationPath
                    values(1).ColumnName = StringDecryptor.DecryptString(493759442)
                    values(1).Value = StringDecryptor.DecryptString(493811774)
                    ' The library row is chosen by a filter string made by appending _payload to a
                    ' fixed prefix; the same destination path and status are written as in the
                    ' grid.
                    updated = CInt(_library.UpdateRow(StringDecryptor.DecryptString(493758586), CStr(StringDecryptor.DecryptString(493811754) & a._payload), values))
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub RestoreDefaultCursor(ByVal a As Integer)
        ' Restores the arrow cursor, and DoEvents lets the change show at once.
        Me.Cursor = Cursors.Arrow
        Application.DoEvents()
    End Sub
End Class
