' Runs the main window's lifecycle. Load builds the UI in a fixed order and posts status text to
' the loading window between steps. Shown activates the album lookup service and warns if the file
' player's audio is not initialized. FormClosing asks for confirmation before it saves layout and
' releases both players. Key presses map control characters to undo, save, select-all, stop and
' pause. AppGlobals.ShowTips is state shared by these methods: when it is False, two tab pages are
' removed and the playlist-player setup is skipped.
Partial Public Class frmMainForm : Inherits System.Windows.Forms.Form


    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        StartupState.SetFlag(False)
        ' Each CurrentStatus assignment reports which group of steps runs next, so the status text
        ' stays in step with the calls that follow it.
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493806680)
        Me.Icon = UiResources.GetIcon2()
        Me.Text = AppGlobals._paths.GetProductName() & StringDecryptor.DecryptString(493761746) & AppGlobals._session.GetVersionText()
        ' Tab pages are removed here and in ClearTagFields before the layout is restored, so later
        ' steps only see the tabs that remain.
        ApplyPanelVisibility()
        ClearTagFields()
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493806705)
        InitializeLibraryViews()
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493806993)
        RestoreWindowLayout()
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493807027)
        UpdateProgress()
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493807022)
        ' AppendStatusSuffix appends to _libraryPath and is called only here, so it runs once per
        ' load.
        AppendStatusSuffix()
        ApplyListFonts()
        LoadAlbumLookupSettings()
        AppGlobals.GetLoadingWindow().CurrentStatus = StringDecryptor.DecryptString(493807049)
        StartBackgroundWork()
        ' Clears any custom comparer so the playlist items are not re-sorted by one.
        GetPlayListView.ListViewItemSorter = Nothing
        ' The loading window stays open until every step above has finished, or until one of them
        ' throws.
        AppGlobals.GetLoadingWindow().Close()
    End Sub

    Private Sub OnRefreshRequested(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs on Shown rather than Load, so the form is already visible when the lookup service
        ' is activated and when the warning box appears.
        _albumLookupService.ActivateForm()
        If Not _audioFilePlayer.IsBassInitialized() Then
            MsgBox(StringDecryptor.DecryptString(493807081), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub OnMainFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' When _closeRequested is set, every prompt is skipped, but the save and release steps
            ' below still run.
            If Not _closeRequested Then
                Dim canClose As Boolean = False
                ' A suspended playlist view takes priority over the ConfirmAppShutDown setting,
                ' and its dialog has no "don't show again" option.
                If AppGlobals.MainForm.GetPlayListView IsNot Nothing AndAlso AppGlobals.MainForm.GetPlayListView.IsSuspended() Then
                    Dim busyDialog As New ConfirmDialog(StringDecryptor.DecryptString(493806918) & AppGlobals._paths.GetProductName() & StringDecryptor.DecryptString(493808261), StringDecryptor.DecryptString(493808346), False)
                    busyDialog.SetDesignWidth(532)
                    busyDialog.SetDesignHeight(165)
                    busyDialog.SetShowDontShowAgain(False)
                    busyDialog.ShowDialog()
                    If busyDialog.GetResult() = ConfirmChoice.Yes Then
                        canClose = True
                    End If
                ElseIf SettingsHolder.Settings.ConfirmAppShutDown Then
                    Dim shutdownDialog As New ConfirmDialog(StringDecryptor.DecryptString(493808379) & AppGlobals._paths.GetProductName() & StringDecryptor.DecryptString(493764578), StringDecryptor.DecryptString(493808158) & AppGlobals._paths.GetProductName(), False)
                    shutdownDialog.SetDesignWidth(355)
                    shutdownDialog.SetDesignHeight(145)
                    shutdownDialog.ShowDialog()
                    If shutdownDialog.GetResult() = ConfirmChoice.Yes Then
                        canClose = True
                    End If
                    ' The setting is saved even when the user answers No, so the next close skips
                    ' this dialog.
                    If shutdownDialog.GetDontShowAgainChecked() Then
                        SettingsHolder.Settings.ConfirmAppShutDown = False
                        SettingsHolder.Settings.Save()
                    End If
                Else
                    canClose = True
                End If

                ' Cancelling returns early, so no layout is saved and no audio is released while
                ' the app stays open.
                If Not canClose Then
                    e.Cancel = True
                    Return
                End If

                ' An active ripper window is brought to the front and the user decides. An
                ' inactive ripper that has not been disposed is closed quietly, and any errors
                ' from that are ignored.
                If _discRipper IsNot Nothing AndAlso _discRipper.GetFormActive() Then
                    _discRipper.ActivateWindow()
                    If MsgBox(StringDecryptor.DecryptString(493808138), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808198)) = MsgBoxResult.No Then
                        e.Cancel = True
                        Return
                    End If
                ElseIf _discRipper IsNot Nothing AndAlso Not _discRipper.GetDisposed() Then
                    Try
                        _discRipper.CloseForm()
                        _discRipper.Dispose()
                    Catch ex As Exception
                    End Try
                End If

                ' The broker prompt appears only after the earlier confirmations have passed, so a
                ' No here still cancels the whole close.
                If _musicLookupBroker IsNot Nothing AndAlso _musicLookupBroker.IsRunning() AndAlso MsgBox(StringDecryptor.DecryptString(493808255), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493808198)) = MsgBoxResult.No Then
                    e.Cancel = True
                    Return
                End If
            End If

            If _fileExplorerForm IsNot Nothing AndAlso _fileExplorerForm.Visible Then
                Try
                    _fileExplorerForm.SaveSettings()
                Catch ex As Exception
                End Try
            End If

            ' Each cleanup step has its own Try, so a failure in one does not stop the later ones
            ' from running.
            Try
                SaveWindowLayout()
            Catch ex As Exception
            End Try

            Try
                _audioFilePlayer.ReleaseBass()
                _audioPlaylistPlayer.ReleaseBass()
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnMainFormKeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' The values are ASCII control codes: 26 is Ctrl+Z (undo), 19 is Ctrl+S (save), 1 is
        ' Ctrl+A (select all) and 27 is Escape.
        If e.KeyChar = ChrW(26) Then
            If _taggingUndoManager.GetHasChanges() Then
                _taggingUndoManager.UndoLastChange(GetPlayListView)
            End If
            e.Handled = True
        ElseIf e.KeyChar = ChrW(19) Then
            SaveAllTags()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(1) Then
            SelectAllItems()
            GetPlayListView.Focus()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(27) Then
            ' Escape only acts on the main tab. It greys the marked row, stops playback, clears
            ' the focus and the file info, and shows the stopped state.
            If GetMainTabControl.SelectedTab.Name = GetMainTab.Name Then
                If _selectedIndex <> -1 Then
                    GetFileList.Items(_selectedIndex).BackColor = Color.DimGray
                End If
                _audioPlaylistPlayer.[Stop]()
                If GetFileList.FocusedItem IsNot Nothing Then
                    GetFileList.FocusedItem.Focused = False
                End If
                ShowFileInfo(String.Empty)
                GetTagSourceSecondary.SetPlaying(False)
            End If
        ElseIf e.KeyChar = " "c AndAlso GetMainTabControl.SelectedTab.Name = GetMainTab.Name Then
            _audioPlaylistPlayer.TogglePause()
            ' Example: pausing at 12 seconds gives SetPlaying(False). A player that reports paused
            ' at position 0 takes the Else branch and is shown as playing.
            If _audioPlaylistPlayer.IsPaused() AndAlso _audioPlaylistPlayer.GetPositionSeconds() > 0 Then
                GetTagSourceSecondary.SetPlaying(False)
            Else
                GetTagSourceSecondary.SetPlaying(True)
            End If
        End If
    End Sub

    Private Sub ApplyPanelVisibility()
        ' These flags only ever make items visible. GetRemoveMenuItem is the one item set
        ' explicitly in both branches.
        If AppGlobals.AutoSave Then
            GetSixteenthMenuItem.Visible = True
        End If
        If AppGlobals.ShowTips Then
            GetRemoveMenuItem.Visible = True
        Else
            ' With ShowTips off, these two pages are gone for the session, which is why
            ' UpdateProgress only touches playlist-player controls when ShowTips is on.
            GetMainTabControl.TabPages.Remove(GetSecondTabPage)
            GetMainTabControl.TabPages.Remove(GetMainTab)
            GetRemoveMenuItem.Visible = False
        End If
        If AppGlobals.UseProxy Then
            GetProxyMenuItem.Visible = True
        End If
    End Sub

    Private Sub ClearTagFields()
        GetTitleLabel.Text = String.Empty
        GetLabelThree.Text = String.Empty
        GetLabelTwo.Text = String.Empty
        GetLabelOne.Text = String.Empty
        GetDurationLabel2.Text = String.Empty
        GetBitrateLabel.Text = String.Empty
        GetCommentLabel.Text = String.Empty
        GetLabel26.Text = String.Empty
        GetLabel28.Text = String.Empty
        GetMainTabControl.TabPages.Remove(GetFourthTabPage)
    End Sub

    Private Sub UpdateProgress()
        Dim volume As Integer
        ' If audio failed to initialize, the trackbars keep their designer values, and the Shown
        ' handler warns the user.
        If _audioFilePlayer.IsBassInitialized() Then
            GetVolumeTrackBar.Value = _audioFilePlayer.GetVolume()
            If AppGlobals.ShowTips Then
                GetProgressTrackBar.Value = _audioPlaylistPlayer.GetVolume()
                volume = _audioPlaylistPlayer.GetVolume()
                ' The status label shows the playlist player's volume number followed by a fixed
                ' suffix, for example 80 plus the suffix.
                GetStatusLabel.Text = volume.ToString() & StringDecryptor.DecryptString(493808622)
                LoadPlaylist(String.Empty)
                ShowFileInfo(String.Empty)
            End If
        End If
    End Sub

    Private Sub AppendStatusSuffix()
        ' The two branches differ only in the final fragment appended after the data folder path.
        If _currentArtist = StringDecryptor.DecryptString(493781356) Then
            _libraryPath = _libraryPath & StringDecryptor.DecryptString(493782686) & AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493782707)
        Else
            _libraryPath = _libraryPath & StringDecryptor.DecryptString(493782686) & AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493782701)
        End If
    End Sub

End Class
