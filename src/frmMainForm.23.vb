' Runs the main form's commands for the disc ripper window, playlist import and delete, column
' sorting, fonts, and the auto-lookup list with its lyrics and artwork views. Helper windows
' (tracker, scanner, lyrics window, navigator) live in fields behind Get/Set accessors. Each
' helper is either reused or rebuilt when missing or disposed, so repeated commands reach one live
' instance. The lookup has a running state: LayoutPanelsForWidth gives the first button the same
' text that LookupMusicInfo later tests to choose between cancelling and starting a lookup.
' Advisory dialogs are shown only while their setting is on, and ticking their checkbox turns the
' setting off and saves it.
Imports System.IO

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    Private Sub ApplyDiscRipperSettings()
        ' The tracker is built and loaded only when none exists or the old one was disposed;
        ' otherwise the open window is brought forward with its current state left as it is.
        If GetTracker() Is Nothing OrElse GetTracker().GetDisposed() Then
            SetTracker(New WindowStateKeeper(StringDecryptor.DecryptString(493757217)))
            GetTracker().SetFormFlag(SettingsHolder.Settings().OptionsShowToolTips)
            GetTracker().SetWindowLocation(SettingsHolder.Settings().DiscRipperFormLocation)
            GetTracker().SetWindowSize(SettingsHolder.Settings().DiscRipperFormSize)
            GetTracker().SetWindowState(SettingsHolder.Settings().DiscRipperWindowState)
            GetTracker().SetFont(SettingsHolder.Settings().DiscRipperTrackListFont)
            GetTracker().SetLastFolder(SettingsHolder.Settings().DiscRipperLastDeviceLetter)
            GetTracker().SetLastFilter(SettingsHolder.Settings().DiscRipperBasePath)
            GetTracker().SetOption1Enabled(SettingsHolder.Settings().DiscRipperCreateFolderForArtist)
            GetTracker().SetOption2Enabled(SettingsHolder.Settings().DiscRipperCreateFolderForCDTitle)
            GetTracker().SetOption3Enabled(SettingsHolder.Settings().DiscRipperPrefixTitleFolderWithYear)
            GetTracker().SetOption4Enabled(SettingsHolder.Settings().DiscRipperAutoPrefixFileNameWithTrackNum)
            GetTracker().SetOption5Enabled(SettingsHolder.Settings().DiscRipperAutoPrefixWithTrackNumOnTrackTitles)
            GetTracker().SetOption6Enabled(SettingsHolder.Settings().DiscRipperMp3EncodeEnabled)
            GetTracker().SetOption7Enabled(SettingsHolder.Settings().DiscRipperAutoTagTracks)
            GetTracker().SetOption8Enabled(SettingsHolder.Settings().DiscRipperAutoEjectAfterRip)
            GetTracker().SetOption9Enabled(SettingsHolder.Settings().DiscRipperCreateM3uPlaylist)
            GetTracker().SetOption10Enabled(SettingsHolder.Settings().DiscRipperKeepWaveFiles)
            GetTracker().SetSearchText(SettingsHolder.Settings().DiscRipperBitRate)
            GetTracker().SetLastName(SettingsHolder.Settings().OptionsGlobalSeperatorChars)
            ' Every value from settings is pushed in before RestoreFormState, so the restored
            ' window starts from the saved location, size, font and options.
            GetTracker().RestoreFormState()
        Else
            GetTracker().ActivateWindow()
        End If
    End Sub

    Private Sub ImportSelectedTracks()
        ' Does nothing without a selection in the playlist view.
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim frmA As ConfirmDialog
        If SettingsHolder.Settings().AdvisoryGainAdjustor Then
            frmA = New ConfirmDialog(StringDecryptor.DecryptString(493814532), StringDecryptor.DecryptString(493813984), False)
            frmA.SetSingleButton(True)
            frmA.SetDesignWidth(405)
            frmA.SetDesignHeight(210)
            frmA.ShowDialog()
            If frmA.GetDontShowAgainChecked() Then
                SettingsHolder.Settings().AdvisoryGainAdjustor = False
                SettingsHolder.Settings().Save()
            End If
        End If

        ' Each selected row becomes a ResultItem whose Title is the row's full path and whose
        ' DiscId holds the row's bit rate.
        Dim al As New List(Of ResultsDialog.ResultItem)
        Dim oItem As ListViewItem
        For Each oItem In GetPlayListView().SelectedItems
            Dim sS As New ResultsDialog.ResultItem
            sS.Title = oItem.SubItems(GetTaggingFullFileNameColumn().Index).Text
            Dim intBitRate As UInteger = 0
            Try
                ' Text that does not convert to an unsigned integer, such as an empty cell or
                ' "-1", throws and falls back to 0.
                intBitRate = CUInt(oItem.SubItems(GetTaggingBitRateColumn().Index).Text)
            Catch ex As Exception
                intBitRate = 0
            End Try
            ' A bit rate of 0 (unreadable or empty) is replaced by 192, so "abc" gives DiscId 192
            ' and "320" gives 320.
            If intBitRate <= 0 Then
                intBitRate = 192
            End If
            sS.DiscId = intBitRate
            al.Add(sS)
        Next

        ' A new ResultsDialog is created on each call, replacing any earlier scanner, and it gets
        ' the list before ShowResults runs.
        SetScanner(New ResultsDialog(StringDecryptor.DecryptString(493757217)))
        GetScanner().SetResults(al)
        GetScanner().ShowResults()

        Dim strFiles As String() = Nothing
        Dim intCount As Integer = 0
        For Each sResult As ResultsDialog.ResultItem In al
            Dim strPath As String = String.Empty
            ' The expected output path is the source directory, a separator text from
            ' StringDecryptor, then the source file name; only paths that exist on disk are
            ' loaded.
            strPath = Utilities.GetDirectoryPath(sResult.Title) & StringDecryptor.DecryptString(493813771) & Utilities.GetFileNameFromPath(sResult.Title)
            If File.Exists(strPath) Then
                ' The array grows by one slot for each existing file, so it stays Nothing when no
                ' file is found and the load step is skipped.
                ReDim Preserve strFiles(intCount)
                strFiles(intCount) = strPath
                intCount += 1
            End If
        Next

        If strFiles IsNot Nothing AndAlso strFiles.Length > 0 Then
            ' BeginUpdate/EndUpdate wrap the bulk AddRange so the view repaints once after all
            ' loaded items are appended.
            GetPlayListView().BeginUpdate()
            SetViewController(New FileLoader(strFiles, Options.FirstFlag))
            GetPlayListView().Items.AddRange(CType(GetViewController().GetItems().ToArray(GetType(ListViewItem)), ListViewItem()))
            GetPlayListView().EndUpdate()
        End If
    End Sub

#Region "RemoveFiles"
    Private Sub DeleteSelectedFiles()
        ' Needs a selection, then a Yes on the count confirmation, before anything on disk is
        ' touched.
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub

        Dim intSelected As Integer = GetPlayListView().SelectedItems.Count
        If MsgBox(intSelected.ToString() & StringDecryptor.DecryptString(493813813), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493813856)) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim intDeleted As Integer = 0
        ' State.SecondFlag stays True for the whole delete loop and is cleared only after the view
        ' update ends.
        State.SecondFlag = True
        SetStatus(StringDecryptor.DecryptString(493814145), True)
        GetPlayListView().BeginUpdate()
        For Each oItem As ListViewItem In GetPlayListView().SelectedItems
            ' Row header items are skipped, and rows whose file no longer exists are left in the
            ' list unchanged.
            If Not IsRowHeader(oItem) Then
                Dim strPath As String = oItem.SubItems(GetTaggingFullFileNameColumn().Index).Text
                Dim fi As New FileInfo(strPath)
                If fi.Exists Then
                    ' If the file is the one the list control currently has loaded, playback is
                    ' stopped first so the file is no longer held open by playback.
                    If GetListControl().GetFilePath() = strPath Then
                        GetListControl().Stop()
                    End If
                    Try
                        fi.Delete()
                        intDeleted += 1
                        ' The row is removed only after a successful delete; a failed delete keeps
                        ' the row and writes the error text into its status column.
                        oItem.Remove()
                    Catch ex As Exception
                        oItem.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    Finally
                        fi = Nothing
                    End Try
                End If
            End If
        Next
        GetPlayListView().EndUpdate()
        SetStatus(String.Empty, False)
        State.SecondFlag = False
        ' Reports how many files were really deleted, which can be fewer than the confirmed
        ' selection count.
        GetStatusLabel2().Text = intDeleted.ToString() & StringDecryptor.DecryptString(493814206)
        GetPlayListView().Focus()
    End Sub
#End Region

    Private Sub ShowColumnVisibility()
        Dim frmC As New frmColumnVisibility
        frmC.ShowDialog()
    End Sub

#Region "Tagging Utilities Options"
    Private Sub ToggleSidePanel()
        ' Flips the side panel's visibility and keeps the menu item's check mark in step with it.
        If GetContentPanel2().Visible Then
            GetClickItem21().Checked = False
            GetContentPanel2().Visible = False
        Else
            GetContentPanel2().Visible = True
            GetClickItem21().Checked = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns the chosen font on OK and the passed-in font on Cancel. Any other dialog result
    ''' returns Nothing, so callers must handle a Nothing font.
    ''' </summary>
    Public Function SelectFont(ByVal fntControlCurrFont As System.Drawing.Font) As System.Drawing.Font
        GetFontChooser().Font = fntControlCurrFont
        GetFontChooser().ShowApply = True
        Dim dlgRes As System.Windows.Forms.DialogResult = GetFontChooser().ShowDialog()
        If dlgRes = System.Windows.Forms.DialogResult.OK Then
            SelectFont = GetFontChooser().Font
        ElseIf dlgRes = System.Windows.Forms.DialogResult.Cancel Then
            'cancel call; should be no change on the control
            'so return the same font
            SelectFont = fntControlCurrFont
        Else
            SelectFont = Nothing
        End If
    End Function
    Private Sub ApplyFontFromDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the raising FontDialog's font onto _activeControl. The sender must be a
        ' FontDialog, or the cast throws.
        _activeControl.Font = CType(sender, System.Windows.Forms.FontDialog).Font
    End Sub

    Friend Sub ShowEula(ByVal booShowCloseButton As Boolean)
        Dim frmE As New frmEULA
        ' The close-button flag is only ever set to True here; on False the form keeps its own
        ' default.
        If booShowCloseButton Then
            frmE.booShowCloseButton = True
        End If
        frmE.ShowDialog()
    End Sub

    Private Sub ConfirmListViewSorting()
        Dim frmA As New ConfirmDialog(StringDecryptor.DecryptString(493814233), StringDecryptor.DecryptString(493814097), False)
        frmA.SetDesignWidth(345)
        frmA.SetDesignHeight(177)
        frmA.SetSingleButton(True)
        frmA.ShowDialog()
        If frmA.GetDontShowAgainChecked() Then
            ' Lets pending window messages run after the dialog closes and before the setting is
            ' switched off and saved.
            Application.DoEvents()
            SettingsHolder.Settings().AdvisoryTaggingListViewSorting = False
            SettingsHolder.Settings().Save()
        End If
    End Sub
    Private Sub OnColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' The sorting advisory appears only when menu item seventeen is checked and the advisory
        ' setting is still on; the sort runs either way.
        If GetMenuItemSeventeen().Checked Then
            If SettingsHolder.Settings().AdvisoryTaggingListViewSorting Then ConfirmListViewSorting()
        End If

        ListViewColumnSorter(GetPlayListView(), e.Column, False, True, False)
        ' Remembers the clicked column so later code knows which column the list is sorted by.
        _lastTrackIndex = e.Column

    End Sub
    Private Sub ResetListViewSorter()
        ' -1 marks that no column is sorted.
        _lastTrackIndex = -1
        ' A comparer with SortOrder.None is assigned and then removed, leaving the list with no
        ' sorter at all.
        GetPlayListView().ListViewItemSorter = New TextColumnComparer(GetArtistColumnHeader().Index, SortOrder.None)
        GetPlayListView().ListViewItemSorter = Nothing
    End Sub
    Private Sub OnUnusedEventOne(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OnUnusedEventTwo(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "RemoveFromList"
    Private Sub ClearTrackList(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An empty list gets a notice instead of the clear confirmation.
        If GetLookupListView().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493808406), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If MsgBox(StringDecryptor.DecryptString(493807825), MsgBoxStyle.YesNo, StringDecryptor.DecryptString(493784861)) = MsgBoxResult.Yes Then
            GetLookupListView().Items.Clear()
            ' With the list cleared, the second and third buttons are hidden because no rows
            ' remain for them to act on.
            GetSecondButton().Visible = False
            GetThirdButton().Visible = False
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493814133)
        End If
    End Sub

    Private Sub RemoveSelectedTracks(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetLookupListView().SelectedItems.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493814121), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim oItem As ListViewItem
        For Each oItem In GetLookupListView().SelectedItems
            oItem.Remove()
        Next
        ' The second and third buttons are hidden only once the last row has been removed.
        If GetLookupListView().Items.Count = 0 Then
            GetSecondButton().Visible = False
            GetThirdButton().Visible = False
        End If
    End Sub
#End Region

#Region "Show Lyrics Function"

    Private Sub ShowLyrics(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetLookupListView().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493808012), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Requires rows and a selection, but the text shown comes from FocusedItem, which is the
        ' focused row rather than the whole selection.
        If GetLookupListView().SelectedItems.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493808123), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim strLyric As String = String.Empty
        ' Lyrics are fetched only when the has-lyrics column matches the expected text; otherwise
        ' an empty lyric is shown with the title and artist.
        If GetLookupListView().FocusedItem.SubItems(GetAutoLookupHasLyricsColumn().Index).Text = StringDecryptor.DecryptString(493759120) Then
            ' Lyrics already stored in the row's content column are used first. Only when that
            ' column is blank are the file's tags read, and the TagEditor is disposed even if
            ' reading fails.
            If Trim(GetLookupListView().FocusedItem.SubItems(GetAutoLookupLyricsContentColumn().Index).Text).Length > 0 Then
                strLyric = Trim(GetLookupListView().FocusedItem.SubItems(GetAutoLookupLyricsContentColumn().Index).Text)
            Else
                Dim t0 As New TagEditor(GetLookupListView().FocusedItem.SubItems(GetAutoLookupFullFileNameColumn().Index).Text)
                Try
                    t0.ReadTags()
                    strLyric = t0.GetLyrics()
                Finally
                    t0.Dispose()
                End Try
            End If
        End If
        Dim strSongTitle As String = MediaHelpers.NormalizeTitle(Trim(GetLookupListView().FocusedItem.SubItems(GetAutoLookupTrackTitleColumn().Index).Text), False, False)
        Dim strArtist As String = Trim(GetLookupListView().FocusedItem.SubItems(GetAutoLookupArtistColumn().Index).Text)
        ' The lyrics window is created lazily and rebuilt after disposal; LyricsFont is applied
        ' only on creation, so a reused window keeps its current font.
        If GetLyricsWindow() Is Nothing = True OrElse GetLyricsWindow().IsDisposed Then
            SetLyricsWindow(Nothing)
            SetLyricsWindow(New frmLyrics)
            GetLyricsWindow().GetLyricsTextBox().Font = LyricsFont
        End If

        GetLyricsWindow().Artist = strArtist
        GetLyricsWindow().SongTitle = strSongTitle
        GetLyricsWindow().Lyrics = strLyric
        ' Artist, title and lyrics are all set before RefreshLyrics so the refresh uses the new
        ' row's values.
        GetLyricsWindow().RefreshLyrics(False)
        If Not GetLyricsWindow().Visible Then GetLyricsWindow().Show()
        ' A minimized lyrics window is restored so the refreshed text is actually visible.
        If GetLyricsWindow().WindowState = FormWindowState.Minimized Then
            GetLyricsWindow().WindowState = FormWindowState.Normal
        End If

    End Sub
#End Region
#Region "AutoLookup"

    Private Sub LookupMusicInfo(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This button text is the one LayoutPanelsForWidth sets while a lookup runs, so here the
        ' button acts as a cancel request.
        If GetFirstButton().Text = StringDecryptor.DecryptString(493770153) Then
            ' The lookup is paused while the confirmation is open and resumed afterwards; it is
            ' cancelled only when the user answered OK.
            GetNavigator().PauseLookup()

            Dim boo As Boolean = False
            If MsgBox(StringDecryptor.DecryptString(493757427), MsgBoxStyle.OkCancel, StringDecryptor.DecryptString(493757195)) = MsgBoxResult.Ok Then
                boo = True
            End If

            GetNavigator().ResumeLookup()

            If boo Then GetNavigator().CancelLookup()
        Else
            Dim dialog As ConfirmDialog
            If SettingsHolder.Settings().AdvisoryAutoLookupResultsMethods Then
                dialog = New ConfirmDialog(StringDecryptor.DecryptString(493815463), StringDecryptor.DecryptString(493815639), False)
                dialog.SetDesignWidth(520)
                dialog.SetDesignHeight(225)
                dialog.SetSingleButton(True)
                dialog.ShowDialog()

                If dialog.GetDontShowAgainChecked() Then
                    SettingsHolder.Settings().AdvisoryAutoLookupResultsMethods = False
                    SettingsHolder.Settings().Save()
                End If
            End If

            Dim al As New List(Of ItemLookupClient.InputItem)
            ' Rows in either of the two status values are queued, and their status is reset to the
            ' first value. Each queued item carries the row's full file name as its Code.
            For Each oItem As ListViewItem In GetLookupListView().Items
                If oItem.SubItems(GetAutoLookupStatusColumn().Index).Text = StringDecryptor.DecryptString(493757798) Or _
                  oItem.SubItems(GetAutoLookupStatusColumn().Index).Text = StringDecryptor.DecryptString(493815628) Then
                    oItem.SubItems(GetAutoLookupStatusColumn().Index).Text = StringDecryptor.DecryptString(493757798)
                    Dim d As New ItemLookupClient.InputItem
                    d.Code = oItem.SubItems(GetAutoLookupFullFileNameColumn().Index).Text
                    al.Add(d)
                End If
            Next
            ' With nothing to queue, a status message is shown and no client is created.
            If al.Count = 0 Then
                GetStatusLabel2().Text = StringDecryptor.DecryptString(493815676)
                Exit Sub
            End If
            ' A fresh ItemLookupClient replaces any previous navigator for each new run.
            SetNavigator(New ItemLookupClient(StringDecryptor.DecryptString(493757217), String.Empty, String.Empty, String.Empty, String.Empty))

            GetNavigator().SetLookupMode(ItemLookupClient.LookupMode.fingerprint)
            If AppGlobals.MainForm.GetThirdCheckBox().Checked Then GetNavigator().SetVerbose(True)
            ' Resolve and secondary modes are set only when one of their radio buttons is checked;
            ' otherwise the client keeps its own defaults.
            If AppGlobals.MainForm.GetThirdRadioButton().Checked Then
                GetNavigator().SetResolveMode(ItemLookupClient.ResolveMode.small)
            ElseIf AppGlobals.MainForm.GetFourthRadioButton().Checked Then
                GetNavigator().SetResolveMode(ItemLookupClient.ResolveMode.large)
            End If

            If AppGlobals.MainForm.GetFirstRadioButton().Checked Then
                GetNavigator().SetSecondaryMode(ItemLookupClient.SecondaryMode.retrieve)
            ElseIf AppGlobals.MainForm.GetSecondRadioButton().Checked Then
                GetNavigator().SetSecondaryMode(ItemLookupClient.SecondaryMode.dontretrieve)
            End If
            ' All options are set before StartLookup is given the queued list.
            GetNavigator().StartLookup(al)

        End If
    End Sub
#End Region

#Region "ReadTagInformation"
    Private Sub ApplyCheckedTracks()
        ' Nothing runs unless at least one row is checked.
        If GetLookupListView().CheckedItems.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493814921), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim xx As Integer = 0

        Dim lvItem As ListViewItem

        Me.Cursor = Cursors.WaitCursor

        GetStatusLabel2().Text = StringDecryptor.DecryptString(493814976)

        For Each lvItem In GetLookupListView().CheckedItems
            ' xx counts the checked rows for which GetTagInfo returned True.
            If Not GetTagInfo(lvItem) Then Continue For
            xx += 1
        Next

        GetStatusLabel2().Text = StringDecryptor.DecryptString(493815039)

        ' The wait cursor is replaced and the second and third buttons hidden once all checked
        ' rows have been processed.
        Me.Cursor = Cursors.Arrow
        GetSecondButton().Visible = False
        GetThirdButton().Visible = False

    End Sub

    Private Sub OnApplyCheckedClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyCheckedTracks()
    End Sub
#End Region

    Private Sub UpdateArtworkPreview(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Artwork is shown only for a focused row whose Tag is set; every other case clears the
        ' picture box and, if it is open, the artwork window.
        If GetLookupListView().FocusedItem IsNot Nothing AndAlso GetLookupListView().FocusedItem.Tag IsNot Nothing Then
            If CType(GetLookupListView().FocusedItem.Tag, System.Drawing.Image) IsNot Nothing Then
                ' The image is read by a late-bound property get on the Tag, using the property
                ' name from StringDecryptor.
                GetFirstPictureBox().Image = CType(CallByName(GetLookupListView().FocusedItem.Tag, StringDecryptor.DecryptString(493791868), CallType.Get), System.Drawing.Image)
                ' The artwork window is only updated while it is visible; a hidden window keeps
                ' its old image.
                If GetArtworkWindow().Visible Then
                    GetArtworkWindow().ArtworkImage = CType(CallByName(GetLookupListView().FocusedItem.Tag, StringDecryptor.DecryptString(493791868), CallType.Get), System.Drawing.Image)
                End If
            Else
                GetFirstPictureBox().Image = Nothing
                If GetArtworkWindow().Visible Then
                    GetArtworkWindow().ArtworkImage = Nothing
                End If
            End If
        Else
            GetFirstPictureBox().Image = Nothing
            If GetArtworkWindow().Visible Then
                GetArtworkWindow().ArtworkImage = Nothing
            End If
        End If
    End Sub

    Private Sub ShowArtworkViewer(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetFirstPictureBox().Image IsNot Nothing Then
            ' The viewer receives a clone, so it holds its own copy of the image rather than the
            ' same object as the picture box.
            GetArtworkWindow().ArtworkImage = CType(GetFirstPictureBox().Image.Clone(), System.Drawing.Image)
        Else
            GetArtworkWindow().ArtworkImage = Nothing
        End If
        GetArtworkWindow().IsCalledFromAutoMusicLookup = True
        GetArtworkWindow().Show()
        ' Checks the menu item tied to the artwork window, because the window is now shown.
        GetClickItem16().Checked = True
    End Sub

    Private Sub SetStatusTextSafe(ByVal strText As String)
        Try
            ' Invoke runs SetStatusLabelText on the form's UI thread so worker threads can update
            ' the label; any exception from Invoke is discarded and the update is skipped.
            Me.Invoke(New StatusTextSetter(AddressOf SetStatusLabelText), New Object() {strText})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetStatusLabelText(ByVal strText As String)
        GetThirdLabel().Text = strText
    End Sub

    Private Sub LayoutPanelsForWidth(ByVal intCount As Integer)
        ' The progress item fills the width left after the left panel, options group, picture box
        ' and an 80-pixel margin; for example, a 1000-wide form with 200, 250 and 150 leaves 1000
        ' - 680 = 320.
        GetExtraItem().Width = Me.Width - (GetLeftPanel().Width + GetOptionsGroup().Width + GetFirstPictureBox().Width + 80)
        ' The range runs 0 to intCount and starts at 0, so each processed item can advance it by
        ' one.
        GetExtraItem().SetMaximum(intCount)
        GetExtraItem().SetValue(0)
        GetExtraItem().Visible = True
        GetThirdLabel().Visible = True
        ' This text puts the first button into its running state, which LookupMusicInfo tests to
        ' offer cancellation.
        GetFirstButton().Text = StringDecryptor.DecryptString(493770153)
        GetSecondButton().Visible = False
        GetThirdButton().Visible = False
    End Sub

End Class
