' Handles the track actions of the playlist list view: fetching lyrics into files, exporting and
' embedding artwork, showing and saving lyrics through a separate lyrics window, removing rows,
' and driving playback with play/pause, stop, previous and next. Each row is a ListViewItem whose
' subitems are found through column getters such as full file name, title, artist, status and the
' has-lyrics and has-artwork flags. Band header rows are marked in their own column and are
' skipped by lookups and navigation. Lyrics and detail reads go through a TagEditor made per call
' and disposed afterwards, while artwork embedding goes through MediaHelpers. After playback moves
' to a track, UpdateTrackDetails fills the detail labels and artwork and refreshes the lyrics
' window when it is showing.
Imports System.IO

Partial Public Class frmMainForm
    Inherits Form

#Region "Functions"

    ''' <summary>
    ''' Fetches the lyrics of the selected tracks and writes them to the files.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FetchLyricsForSelection()
        ' IsListViewSelection already shows the user a message when nothing is selected, so this
        ' only has to leave.
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493811099), True)
        Dim Counter As Integer = 0
        Dim Progress As New frmProgress
        Progress.TaskTitle = StringDecryptor.DecryptString(493811106)
        ' The maximum is the count of all selected rows, header rows included, because Counter
        ' below advances once for every selected row.
        Progress.Maximum = GetPlayListView().SelectedItems.Count
        Progress.StartPosition = FormStartPosition.CenterScreen
        Progress.Show()
        ' DoEvents here and inside the loop lets the progress form paint and register a cancel
        ' click, since the whole loop runs on the UI thread.
        Application.DoEvents()
        For Each LVI As ListViewItem In GetPlayListView().SelectedItems
            ' Cancellation is only checked between rows, so a lookup or write that has already
            ' started runs to completion first.
            If Progress.IsCancelled Then Exit For
            If Not AppGlobals.MainForm.IsRowHeader(LVI) Then
                Dim ArtistName As String = LVI.SubItems(AppGlobals.MainForm.GetTaggingArtistColumn().Index).Text
                ' The title is trimmed and normalized before the lookup, but the artist text is
                ' used exactly as it appears in the row.
                Dim SongName As String = MediaHelpers.NormalizeTitle(Trim(LVI.SubItems(AppGlobals.MainForm.GetTaggingTitleColumn().Index).Text), False, False)
                ' Rows with an empty artist or title are skipped without a status message, but
                ' they still count toward progress.
                If ArtistName.Length > 0 AndAlso SongName.Length > 0 Then
                    Progress.ProgressMsg = StringDecryptor.DecryptString(493811160) & SongName & StringDecryptor.DecryptString(493811148) & ArtistName & StringDecryptor.DecryptString(493811199)
                    GetStatusLabel2().Text = StringDecryptor.DecryptString(493811160) & SongName & StringDecryptor.DecryptString(493811148) & ArtistName & StringDecryptor.DecryptString(493811199)
                    Application.DoEvents()
                    Dim Fetcher As New GenreLookup(ArtistName, SongName)
                    Try
                        Fetcher.LookupGenre()
                        ' An empty result leaves the row untouched, with no flag and no status
                        ' change.
                        If Fetcher.Genre().Length > 0 Then
                            ' The has-lyrics flag is set as soon as text is found, before the
                            ' write to the file is attempted.
                            LVI.SubItems(AppGlobals.MainForm.GetTaggingHasLyricsColumn().Index).Text = StringDecryptor.DecryptString(493759120)
                            Dim ThisTrack As New TagEditor(LVI.SubItems(GetTaggingFullFileNameColumn().Index).Text)
                            ' The inner Try reports write failures with the "Error! " prefix and
                            ' always disposes the editor, so the file handle is released even when
                            ' the write fails.
                            Try
                                ThisTrack.WriteLyrics(Fetcher.Genre())
                                LVI.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493811179)
                                Application.DoEvents()
                            Catch ex As Exception
                                LVI.SubItems(GetTaggingStatusColumn().Index).Text = "Error! " & ex.Message
                                Application.DoEvents()
                            Finally
                                ThisTrack.Dispose()
                                ThisTrack = Nothing
                            End Try
                        End If
                    Catch ex As Exception
                        ' The outer catch covers failures of the lookup itself and reports them
                        ' with a different prefix than write failures.
                        LVI.SubItems(AppGlobals.MainForm.GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493783459) & ex.Message
                        Application.DoEvents()
                    End Try
                End If
            End If
            ' Counter advances for header rows and skipped rows too, so after a full pass
            ' Progress.Value equals Progress.Maximum.
            Counter = Counter + 1
            Progress.Value = Counter
            Application.DoEvents()
        Next
        Progress.Close()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493810968), False)
        GetPlayListView().Focus()
    End Sub

    ''' <summary>
    ''' Exports the artwork image.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SaveArtwork(ByVal PictureBox As PictureBox)
        If GetPlayListView().SelectedItems.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493811004), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The target folder is the directory of the first selected track only, even when several
        ' rows are selected.
        Dim FileName As String = Utilities.GetDirectoryPath(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)
        Dim File As New IO.FileInfo(FileName & StringDecryptor.DecryptString(493811050))
        ' The user is asked before an existing exported file is overwritten; answering No leaves
        ' the method with nothing saved.
        If File.Exists Then
            If MsgBox("This track already has album artwork exported. Do you wish to overwrite the file?", MsgBoxStyle.YesNo, "Overwrite Existing File") = MsgBoxResult.No Then Exit Sub
        End If
        Try
            ' A passed PictureBox takes priority; when it is Nothing, the main logo picture box
            ' image is exported instead.
            If PictureBox IsNot Nothing Then
                PictureBox.Image.Save(FileName & StringDecryptor.DecryptString(493811050))
            Else
                GetLogoPictureBox().Image.Save(FileName & StringDecryptor.DecryptString(493811050))
            End If
            GetStatusLabel2().Text = "Exported " & FileName & StringDecryptor.DecryptString(493811050)
        Catch ex As Exception
            MsgBox("Failed to export artwork. " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changes the artwork in the library to the choosen image.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function BrowseArtwork() As Image
        ' Exit Function in a function returning Image yields Nothing, so callers get Nothing when
        ' there is no selection or the dialog returns no file.
        If IsListViewSelection(GetPlayListView()) = False Then Exit Function

        'Setup the initial load parameters
        GetTagFileDialog().InitialDirectory = Utilities.GetDirectoryPath(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)
        GetTagFileDialog().ShowDialog()
        ' A cancelled dialog leaves FileNames empty, and the method then returns Nothing without
        ' touching any file.
        If GetTagFileDialog().FileNames.Length = 0 Then Exit Function
        Dim ArtworkImagePath As String = GetTagFileDialog().FileNames(0)
        Dim ArtworkImage As Bitmap = Bitmap.FromFile(ArtworkImagePath)
        'copy this artwork to all the selected items
        For Each LVI As ListViewItem In GetPlayListView().SelectedItems
            Dim FilePath As String = LVI.SubItems(AppGlobals.MainForm.GetTaggingFullFileNameColumn().Index).Text
            ' EmbedAlbumArt signals success with an empty string, and any other text is shown as
            ' the row's error.
            Dim ErrorMessage As String = MediaHelpers.EmbedAlbumArt(FilePath, ArtworkImage)
            If ErrorMessage.Length = 0 Then
                LVI.SubItems(AppGlobals.MainForm.GetTaggingHasArtworkColumn().Index).Text = StringDecryptor.DecryptString(493759120)
                LVI.SubItems(AppGlobals.MainForm.GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493809019)
            Else
                LVI.SubItems(AppGlobals.MainForm.GetTaggingStatusColumn().Index).Text = "Error! " & ErrorMessage
            End If
        Next
        ' The loaded bitmap is disposed only after every selected file has received it, because
        ' the same object is passed to each embed call.
        ArtworkImage.Dispose()
        'refresh the picturebox
        GetLogoPictureBox().Load(ArtworkImagePath) 'this will bypass the Resize event of the picturebox
        Return GetLogoPictureBox().Image.Clone  'this has to be cloned, otherwise image.dispose will dispose the image
    End Function
#End Region

#Region "List Based Services UI"
#Region "Lyrics Form"
    ''' <summary>
    ''' Updates the lyrics form.
    ''' </summary>
    ''' <param name="FilePath"></param>
    ''' <remarks></remarks>
    Private Sub ShowLyricsForTrack(ByVal FilePath As String)
        Dim ThisTrack As New TagEditor(FilePath)
        ThisTrack.ReadTags()
        ' Title, artist and composer come from the focused row rather than from the tags just
        ' read, and only the lyrics are taken from the file.
        Dim SongName As String = MediaHelpers.NormalizeTitle(Trim(GetPlayListView().FocusedItem.SubItems(GetTaggingTitleColumn().Index).Text), False, False)
        Dim ArtistName As String = Trim(GetPlayListView().FocusedItem.SubItems(GetTaggingArtistColumn().Index).Text)
        Dim Composer As String = Trim(GetPlayListView().FocusedItem.SubItems(GetTaggingComposersColumn().Index).Text)
        Dim Lyrics As String = ThisTrack.GetLyrics()
        ' A new lyrics window is created when the old one has been closed and disposed, and it
        ' gets the configured lyrics font once at creation.
        If GetLyricsWindow() Is Nothing Or GetLyricsWindow().IsDisposed Then
            SetLyricsWindow(Nothing)
            SetLyricsWindow(New frmLyrics)
            GetLyricsWindow().GetLyricsTextBox().Font = LyricsFont

        End If
        With GetLyricsWindow()
            .Artist = ArtistName
            .Composer = Composer
            .SongTitle = SongName
            .Lyrics = Lyrics
            ' The window's fields are set before RefreshLyrics, so the refresh works with the new
            ' track's data.
            .RefreshLyrics(False)
            If .Visible = False Then .Show()
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
        End With
        ThisTrack.Dispose()
    End Sub

    ''' <summary>
    ''' Writes edited lyrics back to the track in the focused row, which is taken to be the track
    ''' the lyrics window is showing, since ShowLyricsForTrack also reads from the focused row.
    ''' </summary>
    Public Sub UpdateUIFromLyricsForm(ByVal FormLyrics As frmLyrics)
        Dim LVI As ListViewItem = GetPlayListView().FocusedItem
        Dim Lyrics As String = FormLyrics.GetLyricsTextBox().Text
        ' Without changes nothing is written. With changes, empty lyrics clear the has-lyrics flag
        ' and are still written to the file, replacing whatever lyrics it held.
        If FormLyrics.HasChanges = True Then
            If Len(Lyrics) > 0 Then
                LVI.SubItems(GetTaggingHasLyricsColumn().Index).Text = StringDecryptor.DecryptString(493759120)
            Else
                LVI.SubItems(GetTaggingHasLyricsColumn().Index).Text = String.Empty
            End If
            Dim FilePath As String = LVI.SubItems(GetTaggingFullFileNameColumn().Index).Text
            Dim ThisTrack As New TagEditor(FilePath)
            Try
                ThisTrack.WriteLyrics(Lyrics)
                LVI.SubItems(GetTaggingStatusColumn().Index).Text = StringDecryptor.DecryptString(493811179)
            Catch ex As Exception
                LVI.SubItems(GetTaggingStatusColumn().Index).Text = "Error! " & ex.Message
            Finally
                ThisTrack.Dispose()
                ThisTrack = Nothing
            End Try
        End If
    End Sub
#End Region

#End Region
    ''' <summary>
    ''' Removes the selected rows and then selects the row just above the first selected one, so the
    ''' user keeps a position in the list.
    ''' </summary>
    Private Sub RemoveSelectedItems()
        If GetPlayListView().SelectedItems.Count = 0 Then Exit Sub
        Dim LVIpreviouItem As ListViewItem = Nothing
        Try
            ' When the first selected row is at index 0, Items(-1) throws and the catch leaves no
            ' row to reselect. For example, with rows 3 and 4 selected, row 2 is reselected
            ' afterwards.
            Dim LviFocused As ListViewItem = GetPlayListView().Items(GetPlayListView().SelectedItems(0).Index - 1)
            LVIpreviouItem = LviFocused
        Catch ex As Exception
            LVIpreviouItem = Nothing
        End Try

        ' BeginUpdate and EndUpdate suspend redrawing so the list repaints only once for a removal
        ' of many rows.
        GetPlayListView().BeginUpdate()
        For Each LVI As ListViewItem In GetPlayListView().SelectedItems
            LVI.Remove()
        Next
        GetPlayListView().EndUpdate()
        If LVIpreviouItem Is Nothing = False Then
            LVIpreviouItem.Selected = True
            GetPlayListView().FocusedItem = LVIpreviouItem
        End If
        ' An empty list resets the items menu through UpdateItemsMenu(0).
        If GetPlayListView().Items.Count = 0 Then AppGlobals.MainForm.GetPlayListView().UpdateItemsMenu(0)
    End Sub
    ''' <summary>
    ''' Acts as a guard for callers: it returns False and shows a message when the list has no
    ''' selection, so callers only need to exit.
    ''' </summary>
    Public Function IsListViewSelection(ByVal p_lvListView As ListView) As Boolean
        With p_lvListView
            If .SelectedItems.Count = 0 Then
                MsgBox(StringDecryptor.DecryptString(493812279), MsgBoxStyle.OkOnly)
                Return False
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Counts every non-header row in the whole list, selected or not.
    ''' </summary>
    Public Function ListViewSelectionItemCount(ByVal p_lvListView As ListView) As Integer
        Dim Count As Integer = 0
        For Each LVI As ListViewItem In p_lvListView.Items
            If Not IsRowHeader(LVI) Then
                Count = Count + 1
            End If
        Next
        Return Count
    End Function

    ''' <summary>
    ''' Returns a boolean value if the current row is a band header.
    ''' </summary>
    ''' <param name="p_lvItem"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsRowHeader(ByVal p_lvItem As ListViewItem) As Boolean
        ' An empty header column means an ordinary row, so GoTo GetOut returns False without
        ' calling CBool.
        With p_lvItem
            If .SubItems(GetTaggingIsRowHeaderColumn().Index).Text.Length <= 0 Then
                GoTo GetOut
            End If
            ' CBool parses the column text. Text that is neither a Boolean nor a number raises an
            ' InvalidCastException to the caller.
            If CBool(p_lvItem.SubItems(GetTaggingIsRowHeaderColumn().Index).Text) Then Return True
GetOut:
            Return False
        End With

    End Function

    Private Sub ShowDetailsPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetMainButton().Visible = True
    End Sub

    Private Sub HideDetailsPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetTextInput().Visible = False
        GetMainButton().Visible = False
    End Sub

#Region "The Media player Implementation"


    ''' <summary>
    ''' Starting playback needs a selection, but pausing or resuming works even when nothing is
    ''' selected.
    ''' </summary>
    Private Sub TogglePlayback(sender As Object)
        If Not GetListControl().IsPlaying() Then
            If Not IsListViewSelection(GetPlayListView()) Then Exit Sub
        End If
        ' While the primary tag source reports playing, a call pauses the player and records the
        ' paused state.
        If GetTagSourcePrimary().IsPlaying() Then
            GetListControl().TogglePause()
            GetTagSourcePrimary().SetPlaying(False)
            Exit Sub
        End If
        ' The player resumes only when it is paused at a position past zero. Otherwise it falls
        ' through to a fresh start of the focused track.
        If GetListControl().IsPaused() AndAlso GetListControl().GetPositionSeconds() > 0 Then
            GetListControl().TogglePause()
            GetTagSourcePrimary().SetPlaying(True)
            Exit Sub
        End If
        ' A fresh start stops any current track, loads the focused row's file and plays from zero.
        ' The position bar maximum and the length label both come from the new track's length.
        GetListControl().Stop()
        GetListControl().SetFilePath(GetPlayListView().FocusedItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        GetTitleLabel().Text = StringDecryptor.DecryptString(493800101)
        GetListControl().Play(0)
        GetTrackPositionBar().Maximum = GetListControl().GetLengthSeconds()
        GetLabel01().Text = Utilities.FormatSeconds(GetListControl().GetLengthSeconds(), StringDecryptor.DecryptString(493764554))
        ' The loop setting is taken from the loop menu item each time a track starts, so a menu
        ' change applies from the next fresh start.
        GetListControl().SetLoop(GetCommandSet().GetLoopMenuItem().Checked)
        GetTagSourcePrimary().SetPlaying(True)
        UpdateTrackDetails(GetPlayListView().FocusedItem)
    End Sub

    Private Sub StopPlayback(sender As Object)
        If (GetPlayListView().Items.Count = 0) Then Exit Sub
        ' Stopping only happens when the position is past zero, so a call before anything has
        ' played changes nothing.
        If GetListControl().GetPositionSeconds() > 0 Then
            GetListControl().Stop()
            GetTagSourcePrimary().SetPlaying(False)
        End If
    End Sub

    Private Sub SelectPreviousItem(sender As Object)

        If (GetPlayListView().Items.Count = 0) Then Exit Sub
        If GetListControl().GetPositionSeconds() > 0 Then
            GetListControl().Stop()
        End If

        Dim Index As Integer
        ' FocusedItem is Nothing when no row has focus. Reading its Index then throws, and the
        ' method leaves without moving.
        Try
            Dim tmp As Integer = GetPlayListView().FocusedItem.Index
            Index = tmp
        Catch ex As Exception
            Exit Sub

        End Try

        ' At the top row the list only receives focus again and playback does not restart. The
        ' current track was already stopped above.
        If ((Index) - 1 = -1) Then
            GetPlayListView().Focus()
            Exit Sub
        End If

        ' The current row is deselected before the move. If the walk below runs off the top, the
        ' method leaves with no row selected.
        GetPlayListView().Items(Index).Focused = False
        GetPlayListView().Items(Index).Selected = False
        Dim Txt As String = GetPlayListView().Items(Index - 1).SubItems(GetTaggingIsRowHeaderColumn().Index).Text
        ' Rows whose header column matches the marker string are skipped. For example, with focus
        ' on row 5 and row 4 a header, the loop re-reads row 4, steps to row 3 and stops there if
        ' row 3 is a track.
        If Txt = StringDecryptor.DecryptString(493758853) Then
            While Txt = StringDecryptor.DecryptString(493758853)
                Index = Index - 1
                If Index < 0 Then Exit Sub
                Txt = GetPlayListView().Items(Index).SubItems(GetTaggingIsRowHeaderColumn().Index).Text
            End While
        Else
            Index = Index - 1
        End If
        ' Focus is given to the list before selecting, so the new selection is highlighted and
        ' FocusedItem points at the target row for the lines below.
        GetPlayListView().Focus()
        GetPlayListView().Items(Index).Selected = True
        GetPlayListView().Items(Index).Focused = True
        GetListControl().SetFilePath(GetPlayListView().FocusedItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        GetListControl().Play(0)
        UpdateTrackDetails(GetPlayListView().FocusedItem)
    End Sub

    Private Sub SelectNextItem(sender As Object)

        If GetPlayListView().Items.Count = 0 Then Exit Sub
        If GetListControl().GetPositionSeconds() > 0 Then
            GetListControl().Stop()
        End If

        Dim Index As Integer
        Try
            Dim tmp As Integer = GetPlayListView().FocusedItem.Index
            Index = tmp
        Catch ex As Exception
            Exit Sub

        End Try
        ' At the last row the list only receives focus again and playback does not restart.
        If (Index) + 1 = GetPlayListView().Items.Count Then
            GetPlayListView().Focus()
            Exit Sub
        End If
        GetPlayListView().Items(Index).Focused = False
        GetPlayListView().Items(Index).Selected = False
        Dim Txt As String = GetPlayListView().Items(Index + 1).SubItems(GetTaggingIsRowHeaderColumn().Index).Text
        ' The same header skip as in SelectPreviousItem, moving down. Reaching Items.Count means
        ' only header rows followed, so the method leaves with nothing selected.
        If Txt = StringDecryptor.DecryptString(493758853) Then
            While Txt = StringDecryptor.DecryptString(493758853)
                Index = Index + 1
                If Index = GetPlayListView().Items.Count Then Exit Sub
                Txt = GetPlayListView().Items(Index).SubItems(GetTaggingIsRowHeaderColumn().Index).Text
            End While
        Else
            Index = Index + 1
        End If
        GetPlayListView().Focus()
        GetPlayListView().Items(Index).Selected = True
        GetPlayListView().Items(Index).Focused = True
        GetListControl().SetFilePath(GetPlayListView().FocusedItem.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        GetListControl().Play(0)
        UpdateTrackDetails(GetPlayListView().FocusedItem)

    End Sub

    ''' <summary>
    ''' Fills the detail labels and artwork for one row. The editor is disposed in Finally whether
    ''' reading succeeds or fails.
    ''' </summary>
    Private Sub UpdateTrackDetails(ByVal Item As ListViewItem)
        If Item Is Nothing Then Exit Sub
        Dim AudioFile As TagEditor = Nothing
        Try
            GetFilePathLabel().Text = Item.SubItems(GetTaggingFullFileNameColumn().Index).Text
            AudioFile = New TagEditor(Item.SubItems(GetTaggingFullFileNameColumn().Index).Text)
            AudioFile.ReadTags()
            ' A non-empty error message from ReadTags clears the tag fields instead of showing
            ' partial data.
            If AudioFile.GetErrorMessage().Length = 0 Then
                GetLabelThree().Text = AudioFile.GetArtist()
                GetLabelTwo().Text = AudioFile.GetAlbum()
                GetLabelOne().Text = AudioFile.GetTitle()
                GetDurationLabel2().Text = AudioFile.GetDurationText()
                GetBitrateLabel().Text = AudioFile.GetGenre()
                GetCommentLabel().Text = AudioFile.GetId3v2Genre()

                Dim TmpAudioValue As Integer = AudioFile.GetAudioBitrate()
                GetLabel26().Text = TmpAudioValue.ToString
                TmpAudioValue = AudioFile.GetSampleRate()
                GetLabel28().Text = TmpAudioValue.ToString
                ' When the has-artwork column holds either marker value, the image comes from the
                ' row's Tag object by late-bound reading of a named property. Otherwise it comes
                ' from the file's embedded cover.
                If Item.SubItems(GetTaggingHasArtworkColumn().Index).Text = StringDecryptor.DecryptString(493764129) Or Item.SubItems(GetTaggingHasArtworkColumn().Index).Text = StringDecryptor.DecryptString(493762370) Then
                    If Not (Item.Tag Is Nothing) Then
                        GetLogoPictureBox().Image = CType(CallByName(Item.Tag, StringDecryptor.DecryptString(493791868), CallType.Get), Image)
                        If GetArtworkWindow().Visible Then
                            ' The artwork window gets a clone, so it does not share one Image
                            ' object with the logo picture box.
                            GetArtworkWindow().ArtworkImage = CType(GetLogoPictureBox().Image.Clone(), Image)
                        End If
                    End If
                Else
                    If AudioFile.GetHasPicture() Then
                        AudioFile.LoadCover()
                        GetLogoPictureBox().Image = AudioFile.GetCover()
                        If GetArtworkWindow().Visible Then
                            GetArtworkWindow().ArtworkImage = CType(GetLogoPictureBox().Image.Clone(), Image)
                        End If
                    Else
                        ' With no cover, both the picture box and a visible artwork window are
                        ' cleared, so the previous track's art is not left showing.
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
            ' On an exception the method returns early, so the lyrics window is not refreshed for
            ' this row.
            GetStatusLabel2().Text = "Error occured : " & ex.Message
            Exit Sub
        Finally
            If AudioFile IsNot Nothing Then AudioFile.Dispose()
        End Try
        ' Lyrics are reloaded only when the lyrics window is visible and not minimized, which
        ' avoids reading tags for a window the user cannot see.
        If GetLyricsWindow().Visible AndAlso GetLyricsWindow().WindowState <> FormWindowState.Minimized Then
            ShowLyricsForTrack(Item.SubItems(GetTaggingFullFileNameColumn().Index).Text)
        End If
    End Sub


#End Region
End Class
