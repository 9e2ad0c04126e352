Partial Public Class frmMainForm
    Inherits Form

#Region "loading next folder to explorer tree view"

    Friend Sub OnPlaylistLoaded(ByVal a As Object)

        GetPlayListView().Items.AddRange(GetViewController().GetItems().ToArray(GetType(ListViewItem))) ' add filemp3 listviewitem array to grid

        GetProgressBar().Visible = False

        Me.Cursor = Cursors.Arrow

        Try

            ' a is {flag, fileCount, lyrics} as posted by PostLoadRequest; Or evaluates both
            ' sides, and a true a(2) takes priority over the count message.
            If a(1) > 0 Or a(2) Then
                If a(2) Then
                    GetStatusLabel2().Text = StringDecryptor.DecryptString(493809448) + AppGlobals._paths.FileLoadLimits(1).ToString + StringDecryptor.DecryptString(493809474)
                Else
                    GetStatusLabel2().Text = a(1).ToString + StringDecryptor.DecryptString(493809528)
                End If
            ElseIf a(0) Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493808787)
            Else
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493808776)
            End If

            ' If Dispose throws, SetViewController(Nothing) is skipped and the exception is
            ' swallowed; the menu texts and cleanup prompt below still run.
            GetViewController().Dispose()
            SetViewController(Nothing)

        Catch ex As Exception
        End Try

        GetHelpMenuItem().Text = StringDecryptor.DecryptString(493784743)
        GetClickItem01().Text = StringDecryptor.DecryptString(493784743)

        ' The prompt appears only when dbq() is positive; on Yes the same path goes to dbt before
        ' being run elevated.
        If AppGlobals._sharedState.GetCount() > 0 Then
            If MsgBox(AppGlobals._sharedState.GetCount().ToString + StringDecryptor.DecryptString(493808802), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808870)) = MsgBoxResult.Yes Then
                AppGlobals._sharedState.SaveReport(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                Utilities.RunAsAdministrator(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
            End If
        End If
    End Sub

    Private Sub PostProgressMaximum(ByVal cp As Integer)
        Try
            ' Invoke runs the setter on the UI thread and blocks until it finishes; if Invoke
            ' fails, this update is dropped and only pending messages are pumped.
            Invoke(New CountCallback(AddressOf SetProgressMaximum2), New Object() {cp})
        Catch
            Application.DoEvents()
        End Try
    End Sub

    Friend Sub SetProgressMaximum2(ByVal a As Integer)

        GetProgressBar().Visible = True

        GetProgressBar().Maximum = a
    End Sub

    Private Sub PostProgressUpdate(ByVal cp As Integer, ByVal msg As String)
        Try
            ' SetProgressValue takes a single Object, so the argument array holds one element,
            ' itself {cp, msg}; SetProgressValue reads it back as a(0) and a(1).
            Invoke(New ObjectHandler(AddressOf SetProgressValue), New Object() {New Object() {cp, msg}})
        Catch
            Application.DoEvents()
        End Try
    End Sub

    Friend Sub SetProgressValue(ByVal a As Object)
        ' Value must lie between Minimum and Maximum or the ProgressBar throws, so the maximum has
        ' to be posted first; such an exception reaches the Catch in PostProgressUpdate.
        GetProgressBar().Value = a(0)
        GetStatusLabel2().Text = StringDecryptor.DecryptString(493809464) & a(1)
    End Sub

#End Region

#Region "loading next folder to library"

    Friend Sub OnLibraryLoaded(ByVal a As Object)

        GetFileListView().Items.AddRange(GetPlaylistController().GetItems().ToArray(GetType(ListViewItem))) ' add filemp3 listviewitem array to grid

        GetProgressBar().Visible = False
        Me.Cursor = Cursors.Arrow

        Try
            If a(1) > 0 Or a(2) Then
                If a(2) Then
                    GetStatusLabel2().Text = StringDecryptor.DecryptString(493809448) + AppGlobals._paths.FileLoadLimits(1).ToString + StringDecryptor.DecryptString(493809474)
                Else
                    GetStatusLabel2().Text = a(1).ToString + StringDecryptor.DecryptString(493809528)
                End If
            ElseIf a(0) Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493808787)
            Else
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493808776)
            End If

            SetPlaylistController(Nothing)

        Catch ex As Exception
        End Try

        GetHelpMenuItem().Text = StringDecryptor.DecryptString(493784743)
        GetClickItem01().Text = StringDecryptor.DecryptString(493784743)

        If AppGlobals._sharedState.GetCount() > 0 Then
            If MsgBox(AppGlobals._sharedState.GetCount().ToString + StringDecryptor.DecryptString(493808802), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808870)) = MsgBoxResult.Yes Then
                AppGlobals._sharedState.SaveReport(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                Utilities.RunAsAdministrator(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
            End If
        End If
    End Sub

    Private Sub PostLoadRequest(ByVal flag As Boolean, ByVal fileCount As Integer, ByVal lyrics As Boolean)
        ' Unlike the progress posts, there is no Try here, so an exception from Invoke reaches the
        ' caller.
        Invoke(New ListLoadDelegate(AddressOf OnLibraryLoaded), New Object() {New Object() {flag, fileCount, lyrics}})
    End Sub

#End Region

#Region "listviewExplorer"

    Public Sub ListViewPlayLists_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Move
        End If

    End Sub

    'show tag of highlighted track 
    Private Sub ShowSelectedTrackDetails(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Or evaluates both flags; either one set means nothing is shown.
        If State.FirstFlag Or State.SecondFlag Then
            Exit Sub
        End If

        ' get focused listview item 
        Dim li As ListViewItem = GetPlayListView().FocusedItem

        If li Is Nothing Then
            Exit Sub
        End If

        ' Row header items have no tags to read, so the fields are cleared instead.
        If IsRowHeader(li) Then
            ClearTagFields(False)
            Exit Sub
        End If

        Try
            GetFilePathLabel().Text = li.SubItems(GetTaggingFullFileNameColumn().Index).Text
            ' Column twelve's text is the key used for tag reading, lyrics lookup and bst.
            Dim strArray As New TagEditor(li.SubItems(GetTaggingFullFileNameColumn().Index).Text)

            strArray.ReadTags()

            ' Only an empty error message counts as a successful read; anything else clears the
            ' fields.
            If strArray.GetErrorMessage().Length = 0 Then
                GetLabelThree().Text = strArray.GetArtist()
                GetLabelTwo().Text = strArray.GetAlbum()
                GetLabelOne().Text = strArray.GetTitle()
                GetDurationLabel2().Text = strArray.GetDurationText()
                GetBitrateLabel().Text = strArray.GetGenre()
                GetCommentLabel().Text = strArray.GetId3v2Genre()
                GetLabel26().Text = strArray.GetAudioBitrate().ToString
                GetLabel28().Text = strArray.GetSampleRate().ToString

                If li.SubItems(GetTaggingHasArtworkColumn().Index).Text = StringDecryptor.DecryptString(493764129) Or
                   li.SubItems(GetTaggingHasArtworkColumn().Index).Text = StringDecryptor.DecryptString(493762370) Then
                    If li.Tag IsNot Nothing Then
                        ' For either column-seventeen value the picture comes from a property of
                        ' li.Tag, fetched by name at run time; if it is missing, the Catch below
                        ' reports it.
                        GetLogoPictureBox().Image = CType(CallByName(li.Tag, StringDecryptor.DecryptString(493791868), CallType.Get), Image)

                        If GetArtworkWindow().Visible Then
                            ' The artwork window gets its own copy, separate from the picture box
                            ' image; a Nothing image throws here and lands in the Catch.
                            GetArtworkWindow().ArtworkImage = CType(GetLogoPictureBox().Image.Clone, Image)
                        End If
                    End If
                Else

                    If strArray.GetHasPicture() Then

                        ' LoadCover must run before GetCover returns the image.
                        strArray.LoadCover()

                        GetLogoPictureBox().Image = strArray.GetCover()

                        If GetArtworkWindow().Visible Then
                            GetArtworkWindow().ArtworkImage = CType(GetLogoPictureBox().Image.Clone, Image)
                        End If
                    Else
                        GetLogoPictureBox().Image = Nothing
                        If GetArtworkWindow().Visible Then
                            GetArtworkWindow().ArtworkImage = Nothing
                        End If
                    End If
                End If
            Else
                ClearTagFields(False)
            End If

        Catch ex As Exception

            GetStatusLabel2().Text = StringDecryptor.DecryptString(493809024) + ex.Message
            ' Any failure also skips the lyrics update below.
            Exit Sub
        End Try

        ' update lyrics window if visible
        If GetLyricsWindow().Visible Then
            ' A minimized lyrics window is not refreshed.
            If GetLyricsWindow().WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            ShowLyricsForTrack(li.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        End If

    End Sub

    Private Sub BeginSelectedTrackProcessing(ByVal sender As Object, ByVal e As System.EventArgs)

        ' This requires the list itself to have focus; the Enter branch in OnListKeyDown runs the
        ' same steps without that check, so change both together.
        If GetPlayListView().Focused = True AndAlso GetPlayListView().FocusedItem IsNot Nothing AndAlso IsRowHeader(GetPlayListView().FocusedItem) = False Then
            GetListControl().Stop()
            GetListControl().SetFilePath(GetPlayListView().FocusedItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
            GetTitleLabel().Text = StringDecryptor.DecryptString(493800101)
            GetListControl().Play(0)
            GetTrackPositionBar().Maximum = GetListControl().GetLengthSeconds()
            GetLabel01().Text = Utilities.FormatSeconds(GetListControl().GetLengthSeconds(), StringDecryptor.DecryptString(493764554))
            GetListControl().SetLoop(GetCommandSet().GetLoopMenuItem().Checked)
            GetTagSourcePrimary().SetPlaying(True)
        End If
    End Sub

    Private Sub OnListKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Delete
                RemoveSelectedItems()
                ' Only Delete marks the key handled; Enter, Escape and Space leave it for default
                ' processing.
                e.Handled = True
            Case Keys.Enter
                If GetPlayListView().FocusedItem IsNot Nothing AndAlso IsRowHeader(GetPlayListView().FocusedItem) = False Then
                    GetListControl().Stop()
                    GetListControl().SetFilePath(GetPlayListView().FocusedItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
                    GetTitleLabel().Text = StringDecryptor.DecryptString(493800101)
                    GetListControl().Play(0)
                    GetTrackPositionBar().Maximum = GetListControl().GetLengthSeconds()
                    GetLabel01().Text = Utilities.FormatSeconds(GetListControl().GetLengthSeconds(), StringDecryptor.DecryptString(493764554))
                    GetListControl().SetLoop(GetCommandSet().GetLoopMenuItem().Checked)
                    GetTagSourcePrimary().SetPlaying(True)
                End If
            Case Keys.Escape
                GetListControl().Stop()
                GetTagSourcePrimary().SetPlaying(False)
            Case Keys.Space
                ' When dhe() is true, the first branch always exits, so the second branch is
                ' reached only when dhe() is false and also needs btz() with bua() above zero;
                ' otherwise Space does nothing.
                If GetTagSourcePrimary().IsPlaying() Then
                    GetListControl().TogglePause()
                    GetTagSourcePrimary().SetPlaying(False)
                    Exit Sub
                End If
                If GetListControl().IsPaused() AndAlso GetListControl().GetPositionSeconds() > 0 Then
                    GetListControl().TogglePause()
                    GetTagSourcePrimary().SetPlaying(True)
                    Exit Sub
                End If
        End Select
    End Sub

#End Region

#Region "loading all files in folders"

    ''' <summary>
    '''  show file explorer 
    ''' </summary>
    Private Sub ShowFolderBrowser()

        Me.Cursor = Cursors.WaitCursor

        ' create new explorer 
        If GetFileExplorer() Is Nothing OrElse GetFileExplorer().IsDisposed Then
            ' Closing the explorer form leaves a disposed instance, so it is replaced; the font is
            ' applied only to a new instance.
            SetFileExplorer(Nothing)
            SetFileExplorer(New FileExplorer())
            CType(GetFileExplorer().GetExpTree(), Control).Font = BrowserFont
        End If

        ' set selected path back to selected path 
        If Settings.ThirdText.Length > 0 Then
            GetFileExplorer().SelectedPath = Settings.ThirdText
            GetFileExplorer().AutoLoadSelectedPath = True
        Else
            ' An empty setting leaves AutoLoadSelectedPath at whatever value it had before.
            GetFileExplorer().SelectedPath = String.Empty
        End If

        ' A minimized explorer is only restored, without Show or BringToFront.
        If GetFileExplorer().WindowState = FormWindowState.Minimized Then
            GetFileExplorer().WindowState = FormWindowState.Normal
        Else
            GetFileExplorer().Show()
            GetFileExplorer().BringToFront()
        End If

        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Same steps as SetProgressMaximum2.
    ''' </summary>
    Friend Sub ResetProgressMaximum(ByVal a As Integer)
        GetProgressBar().Visible = True
        GetProgressBar().Maximum = a
    End Sub

    ''' <summary>
    ''' Same steps as SetProgressValue.
    ''' </summary>
    Friend Sub UpdateProgressValue2(ByVal a As Object)
        GetProgressBar().Value = a(0)
        GetStatusLabel2().Text = StringDecryptor.DecryptString(493809464) & a(1)
    End Sub

#End Region

#Region "load all files in current node"

    Friend Sub OnFolderBrowseCompleted(ByVal a As Object)

        GetPlayListView().Items.AddRange(GetFileExplorer().GetTaggingListView().GetItems().ToArray(GetType(ListViewItem))) ' add filemp3 listviewitem array to grid

        GetProgressBar().Visible = False
        Me.Cursor = Cursors.Arrow

        If a(1) > 0 Or a(2) Then
            ' The path is saved only when files were loaded or a(2) is set.
            Settings.FifthText = GetFileExplorer().SelectedPath
            If a(2) Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493809448) + AppGlobals._paths.FileLoadLimits(1).ToString + StringDecryptor.DecryptString(493809474)
            Else
                GetStatusLabel2().Text = a(1).ToString + StringDecryptor.DecryptString(493809528)
            End If
            ' This lets the status text repaint before the cleanup below.
            Application.DoEvents()
        ElseIf a(0) Then
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493808787)
        Else
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493808776)
        End If

        GetFileExplorer().GetTaggingListView().Dispose()
        GetFileExplorer().SetTaggingListView(Nothing)
        GetFileExplorer().GetRefreshButton().Text = StringDecryptor.DecryptString(493770564)

        If GetPlayerControl().GetHasChanges() Then
            GetPlayerControl().ClearUndoValues()
        End If

        GetHelpMenuItem().Text = StringDecryptor.DecryptString(493784743)
        GetClickItem01().Text = StringDecryptor.DecryptString(493784743)


        ' Unlike the other load handlers, this prompt also requires
        ' IsLoadingAllFilesInCurrentNode.
        If GetFileExplorer().IsLoadingAllFilesInCurrentNode AndAlso AppGlobals._sharedState.GetCount() > 0 AndAlso AppGlobals._sharedState.GetCount() > 0 Then
            If MsgBox(AppGlobals._sharedState.GetCount().ToString + StringDecryptor.DecryptString(493808802), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808870)) = MsgBoxResult.Yes Then
                AppGlobals._sharedState.SaveReport(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
                Utilities.RunAsAdministrator(AppGlobals._paths.GetDataFolder() + StringDecryptor.DecryptString(493808671))
            End If
        End If

    End Sub

#End Region

End Class
