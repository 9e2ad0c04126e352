' Fills and updates the ripper form's track list, status line and playback controls, and logs rip
' progress. LoadDisc opens the drive and LoadDiscInfo copies the disc details into the text boxes,
' builds the track rows through PopulateTrackList and CreateTrackItem, and then looks up cover
' art. During a rip, worker calls go through HighlightTrackAsync and AddTrackRowAsync, which use
' Invoke to run the row updates on the form's thread. UpdateTrackRow gathers file names into
' _rippedFiles, which StartRipping clears and FinishRipping writes out as a playlist.
Imports System.IO
Imports DeviceController
Imports Freedb

Partial Friend NotInheritable Class CdRipperForm
    Inherits Form

    ''' <summary>
    ''' Returns False only when the folder is missing, and then nothing is changed. Otherwise it
    ''' returns True even if no rows were added. Non-audio tracks are skipped and are not counted in
    ''' the total time.
    ''' </summary>
    Private Function PopulateTrackList(ByVal folder As String, ByVal entry As CDEntry, ByVal trackCount As Integer) As Boolean
        If Not Directory.Exists(folder) Then
            Return False
        End If

        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843584)
        Dim totalSeconds As Integer = 0
        For i As Integer = 1 To trackCount
            If Me.GetCurrentDrive().IsAudioTrack(i) Then
                Dim trackSeconds As Integer = Me.GetCurrentDrive().GetTrackSeconds(i)
                totalSeconds += trackSeconds

                Dim timeText As String = String.Empty
                timeText = PathUtil.FormatTimeFromSeconds(trackSeconds, StringDecryptor.DecryptString(493764554))
                ' Only the first character is dropped, so a second leading zero stays in the text.
                If Strings.Left(timeText, 1) = "0" Then timeText = Strings.Right(timeText, Len(timeText) - 1)

                Dim found As Boolean = False
                Dim item As ListViewItem
                ' A row whose text already equals this track's path is kept as it is, so calling
                ' this again for the same folder adds no duplicate rows.
                For Each item In Me.GetTrackList().Items
                    If item.Text = String.Format(folder + "\{0}.srt", i) Then
                        found = True
                        Exit For
                    End If
                Next
                If Not found Then
                    Me.GetTrackList().SetRedraw(False)
                    ' The zero-based index i - 1 is what CreateTrackItem uses to pick the track
                    ' from the CD entry.
                    Dim newItem As ListViewItem = Me.CreateTrackItem(String.Format(folder + "\{0}.srt", i), i - 1, entry, timeText)
                    Me.GetTrackList().Items.Add(newItem)
                    Me.GetTrackList().SetRedraw(True)
                End If
            End If
        Next

        Dim totalText As String = PathUtil.FormatTimeFromSeconds(totalSeconds, StringDecryptor.DecryptString(493764554))
        If Strings.Left(totalText, 1) = "0" Then totalText = Strings.Right(totalText, Len(totalText) - 1)
        Me.GetTotalTimeTextBox().Text = totalText

        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843670) & Me.GetTrackList().Items.Count.ToString & StringDecryptor.DecryptString(493843653)
        ' The rip button is only ever shown here, never hidden; RefreshDisc and ResetDisplay hide
        ' it.
        If Me.GetTrackList().Items.Count > 0 Then
            Me.GetRipButton().Visible = True
        End If
        Return True
    End Function

    Private Function CreateTrackItem(ByVal filePath As String, ByVal trackIndex As Integer, _
    ByVal entry As CDEntry, ByVal duration As String) As ListViewItem

        ' The columns after the path are added in a fixed order: title, duration, then the
        ' one-based track number.
        Dim fileName As String = System.IO.Path.GetFileName(filePath)
        Dim trackNumber As Integer = trackIndex + 1
        Dim item As New ListViewItem(filePath)
        item.Checked = True

        If entry Is Nothing Then
            ' Without a CD entry, the title is cut from the path by dropping its first three and
            ' last four characters. For example, "D:\12.srt" has 9 characters, so Mid(path, 4, 2)
            ' gives "12".
            Dim title As String = Mid(filePath, 4, Len(filePath) - 7)
            item.SubItems.Add(title)
            item.SubItems.Add(duration)
            item.SubItems.Add(trackNumber.ToString)
        Else
            ' Tracks is indexed from zero, so trackIndex must be below the number of tracks in the
            ' entry.
            Dim track As Track = entry.Tracks(trackIndex)
            item.SubItems.Add(track.Title)
            item.SubItems.Add(duration)
            item.SubItems.Add(trackNumber.ToString)
        End If

        Return item
    End Function

    Private Sub AppendLog(ByVal target As Control, ByVal message As String)
        ' The target must be a TextBox or the cast throws. An empty message adds a blank line.
        DirectCast(target, TextBox).Text = DirectCast(target, TextBox).Text & message & vbCrLf
        ' Putting the caret at the end before ScrollToCaret keeps the newest line in view, and
        ' DoEvents repaints the box while long work is running.
        DirectCast(target, TextBox).SelectionStart = DirectCast(target, TextBox).Text.Length - 1
        DirectCast(target, TextBox).ScrollToCaret()
        Application.DoEvents()
    End Sub

    Private Function GetDriveLetter(ByVal drivePath As String) As String
        ' When the last character matches the compared text, only the first character is returned.
        ' Otherwise the input is returned unchanged, and the caller's CChar keeps just its first
        ' character.
        If Strings.Right(drivePath, 1) = StringDecryptor.DecryptString(493764554) Then
            Return Strings.Left(drivePath, 1)
        End If
        Return drivePath
    End Function

    Private Sub SaveTrackListFile(ByVal folder As String, ByVal lines As Collection, ByVal album As String, ByVal artist As String)
        Dim fileName As String = String.Empty
        ' The name is album, then " - artist" when an artist is given. An empty album gives " -
        ' artist.m3u", and both empty give ".m3u". It is sanitized as the rip's folder names are.
        If Len(album) > 0 Then fileName = album
        If Len(artist) > 0 Then fileName = fileName & " - " & artist

        fileName = PathUtil.SanitizeFileName(fileName) & ".m3u"

        Dim fileNumber As Integer = FreeFile()
        ' Output mode replaces an existing playlist of the same name.
        FileOpen(fileNumber, folder & "\" & fileName, OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)
        For i As Integer = 1 To lines.Count
            ' The collection is indexed from one. Print adds no line break, so each entry gets an
            ' explicit CRLF.
            Print(fileNumber, lines(i).ToString & vbCrLf)

        Next
        FileClose(fileNumber)

    End Sub

    Private Sub LoadDisc(ByVal drivePath As String)
        ' The drive letter is actually the letter of the left part of the selected directory (usually just the drive letter)
        Dim driveLetter As String = Strings.Left(drivePath, 1)
        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843683)
        Application.DoEvents()
        ' If Open fails, the list, total time and picture keep what they showed before, and only
        ' the status text names the path.
        If Me.GetCurrentDrive().Open(CChar(driveLetter)) Then

            Me.GetTrackList().Items.Clear()
            Me.GetTotalTimeTextBox().Text = String.Empty
            Me.GetArtPicture().Image = DirectCast(ImageResources.LoadImage9(), Image)
            Application.DoEvents()

            Me.LoadDiscInfo(driveLetter)
        Else

            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843153) & drivePath
            Application.DoEvents()
        End If

        ' The cursor is reset on both branches.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ResetDisplay(ByVal driveName As String)

        Me.GetTrackList().Items.Clear()
        Me.GetAlbumBox().Text = String.Empty
        Me.GetArtistBox().Text = String.Empty
        Me.GetTitleBox().Text = String.Empty
        Me.GetTotalTimeTextBox().Text = String.Empty
        Me.GetEncodingBox().Text = String.Empty

        ' Everything derived from a disc is cleared, and both the tools and rip buttons are hidden
        ' until a disc is read again.
        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843481) & driveName & StringDecryptor.DecryptString(493764554)

        Me.GetToolsMenuButton().Visible = False
        Me.GetRipButton().Visible = False
        Me.GetArtPicture().Image = DirectCast(ImageResources.LoadImage9(), Image)
    End Sub

    Private Sub ShowReadyStatus()
        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843515)
    End Sub

    Private Sub ShowNoDiscStatus()
        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843536)
    End Sub

    Private Sub LoadDiscInfo()

        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843581)

        ' The album box receives the disc artist and the artist box receives the title. The cover
        ' search and the playlist name later read the boxes in that same order.
        Me.GetAlbumBox().Text = Me.GetDiscInfo().GetArtist()
        Me.GetArtistBox().Text = Me.GetDiscInfo().GetTitle()
        ' The disc number is read from the last character of the disc title only. Val yields 0 for a
        ' non-digit, which leaves the box empty. A title ending in "12" gives 2.
        Dim discNumber As Integer = CInt(Val(Strings.Right(Me.GetDiscInfo().GetTitle(), 1)))
        If discNumber > 0 Then
            Me.GetCdDiscNumberTextBox().Text = discNumber.ToString
        Else
            Me.GetCdDiscNumberTextBox().Text = String.Empty
        End If

        ' The encoding box receives the genre and the title box receives the year.
        Me.GetEncodingBox().Text = Me.GetDiscInfo().GetGenre()
        Me.GetTitleBox().Text = Me.GetDiscInfo().GetYear().ToString

        ' The track rows get titles from the CD entry here, while RefreshDisc passes Nothing so
        ' that titles come from the file paths.
        If Not Me.PopulateTrackList(Me.CdDrive & "\", Me.GetDiscInfo().GetCdEntry(), Me.GetCurrentDrive().GetNumTracks()) Then
            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493844225)
            Me.GetToolsMenuButton().Visible = True
            Application.DoEvents()
            Return
        End If

        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493810774) & Trim(Me.GetArtistBox().Text) & StringDecryptor.DecryptString(493758948)
        Application.DoEvents()

        Dim searcher As New AlbumSearcher
        searcher.SearchAlbums(Trim(Me.GetAlbumBox().Text), Trim(Me.GetArtistBox().Text))
        ' GetSearchParams is read again for each check, and the image that is shown is a clone of
        ' the search result's cover.
        Dim result As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
        If result.IsAvailable Then
            Dim coverInfo As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
            If coverInfo.CoverImage IsNot Nothing Then
                Dim imageInfo As ZuneAlbumLoader.AlbumInfo = searcher.GetSearchParams()
                Dim cover As Image = DirectCast(imageInfo.CoverImage.Clone, Image)
                Me.GetArtPicture().Image = cover
                Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493787186)
                Application.DoEvents()
            Else
                Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843985)
                Application.DoEvents()
            End If
        Else
            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843985)
        End If
        ' The tools button is shown on both the found and not-found paths. On a track-list failure
        ' it is shown before the early return.
        Me.GetToolsMenuButton().Visible = True
    End Sub

    Private Sub RefreshDisc(ByVal message As String)
        ' The first case is empty, so that message leaves the status unchanged. The second
        ' replaces it with a fixed text, and any other message is shown as given.
        Select Case message
            Case StringDecryptor.DecryptString(493837332)
            Case StringDecryptor.DecryptString(493837753)
                Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843870)
            Case Else
                Me.GetStatusLabel().Text = message
        End Select

        If Not Me.PopulateTrackList(Me.CdDrive & "\", Nothing, Me.GetCurrentDrive().GetNumTracks()) Then
            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493844225)
            Me.GetRipButton().Visible = False
            Return
        End If

        ' When the CD is ready, a message that is not the first case overwrites the status again,
        ' including the replacement text set by the second case.
        If Me.GetCurrentDrive().IsCDReady() Then
            If message = StringDecryptor.DecryptString(493837332) Then
                Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843927)
                Application.DoEvents()
                Return
            Else
                Me.GetStatusLabel().Text = message
                Application.DoEvents()
            End If
        End If
    End Sub

    Private Sub HighlightTrackAsync(ByVal trackNumber As UInteger)
        ' Invoke runs the handler on the form's thread and blocks the caller until it returns.
        Me.Invoke(New TrackHighlightHandler(AddressOf HighlightTrack), New Object() {trackNumber})
    End Sub

    Friend Sub HighlightTrack(ByVal trackNumber As UInteger)
        Try
            ' Track numbers are one-based. A number of zero or one beyond the list raises an
            ' exception that is swallowed, so nothing is highlighted.
            Me.GetTrackList().Items.Item(CInt(trackNumber - 1)).BackColor = Color.PaleTurquoise
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AddTrackRowAsync(ByVal trackNumber As UInteger, ByVal title As String, ByVal fileName As String, ByVal progress As Integer, ByVal isChecked As Boolean)

        Dim data(4) As Object
        data(0) = trackNumber
        data(1) = title
        data(2) = fileName
        data(3) = progress
        data(4) = isChecked

        ' The data array is wrapped in another array so the handler receives it as its single
        ' argument rather than as five separate ones.
        Me.Invoke(New ObjectHandler(AddressOf UpdateTrackRow), New Object() {data})
    End Sub

    Friend Sub UpdateTrackRow(ByVal data As Object)
        ' Element 3 is the progress count, which StartRipping limits by setting the maximum to the
        ' rip task's track count.
        Me.GetArtworkViewer().SetValue(CInt(data(3)))

        Try
            ' Setting WhiteSmoke here undoes the PaleTurquoise set by HighlightTrack once the
            ' track is reported.
            Me.GetTrackList().Items.Item(CInt(data(0) - 1)).BackColor = Color.WhiteSmoke
        Catch ex As Exception
        End Try

        ' A checked flag only logs the track number. Such a track never reaches _rippedFiles.
        If CBool(data(4)) Then
            Me.AppendLog(Me.GetOutputBox(), StringDecryptor.DecryptString(493843946) & data(0).ToString)
        Else
            ' The logged name comes from element 2 when the tag box is checked and from element 1
            ' when only the Lame box is checked. With neither checked, nothing is logged.
            If Me.GetWriteTagCheck().Checked Then
                Me.AppendLog(Me.GetOutputBox(), StringDecryptor.DecryptString(493843741) & data(0).ToString & StringDecryptor.DecryptString(493843761) & PathUtil.GetFileName(CStr(data(2))))
            ElseIf Me.GetLameCheck().Checked Then
                Me.AppendLog(Me.GetOutputBox(), StringDecryptor.DecryptString(493843741) & data(0).ToString & StringDecryptor.DecryptString(493843761) & PathUtil.GetFileName(CStr(data(1))))
            End If

            ' Names go into _rippedFiles only while the VBR box is checked, and they use the same
            ' element chosen for the log, so the playlist matches the log.
            If Me.GetVbrCheck().Checked Then
                If Me.GetWriteTagCheck().Checked Then
                    Me._rippedFiles.Add(data(2))
                ElseIf Me.GetLameCheck().Checked Then
                    Me._rippedFiles.Add(data(1))
                End If
            End If
        End If


    End Sub

    Friend Sub StartRipping()
        Dim message As String = String.Empty
        Me.GetRipButton().Text = StringDecryptor.DecryptString(493767516)
        ' Clearing _rippedFiles here keeps the playlist from the previous run out of this one.
        Me._rippedFiles.Clear()
        Me.GetArtworkViewer().Visible = True
        Me.GetArtworkViewer().SetValue(0)
        Me.GetArtworkViewer().SetMaximum(Me.GetRipTask().GetTracks().Count)

        ' The album and artist text is used only when both boxes are filled. Otherwise the log
        ' line gives the track count instead.
        If Me.GetAlbumBox().Text.Length > 0 Then
            If Me.GetArtistBox().Text.Length > 0 Then
                message = StringDecryptor.DecryptString(493843773) & Me.GetAlbumBox().Text & " - " & Me.GetArtistBox().Text
            End If
        End If

        If message = String.Empty Then
            Dim count As Integer = Me.GetRipTask().GetTracks().Count
            message = StringDecryptor.DecryptString(493843806) & count.ToString & StringDecryptor.DecryptString(493843838)
        End If
        Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493843820) & CdDrive & StringDecryptor.DecryptString(493758948)
        Me.GetToolsMenuButton().Visible = False
        Me.AppendLog(Me.GetOutputBox(), message)

        ' The callback runs only after the log and status are set for the rip.
        If Not Me._progressCompleted Is Nothing Then
            Me._progressCompleted.Invoke()
        End If
    End Sub

    Friend Sub FinishRipping()

        Me.GetArtworkViewer().Visible = False
        Me.GetArtworkViewer().SetValue(0)
        ' A cancelled rip writes no playlist and does not eject the disc, even when those boxes
        ' are checked.
        If Me.GetRipTask().GetCancelRequested() Then
            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493845135)
            Me.AppendLog(Me.GetOutputBox(), Me.GetStatusLabel().Text)
            Me.AppendLog(Me.GetOutputBox(), String.Empty)
        Else

            If Me.GetVbrCheck().Checked Then
                ' The playlist is written to the folder held in _discTitleCache and is named from
                ' the album and artist boxes, using the files gathered by UpdateTrackRow.
                Me.SaveTrackListFile(Me._discTitleCache, Me._rippedFiles, Me.GetAlbumBox().Text, Me.GetArtistBox().Text)
            End If

            Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493845162)
            Me.AppendLog(Me.GetOutputBox(), StringDecryptor.DecryptString(493845193))
            Me.AppendLog(Me.GetOutputBox(), String.Empty)
            Application.DoEvents()

            If Me.GetCrcCheck().Checked Then
                ' Eject the CD
                Me.GetCurrentDrive().EjectCD()
                Me.GetStatusLabel().Text = StringDecryptor.DecryptString(493845221)
                Application.DoEvents()
            End If
        End If
        ' Resetting every row's colour inside BeginUpdate and EndUpdate repaints the list once
        ' instead of once per row.
        Me.GetTrackList().BeginUpdate()
        For Each item As ListViewItem In Me.GetTrackList().Items
            item.BackColor = Color.WhiteSmoke
        Next
        Me.GetTrackList().EndUpdate()
        Me.GetRipButton().Image = DirectCast(ImageResources.LoadImage11(), Image)
        Me.GetRipButton().Text = StringDecryptor.DecryptString(493838811)
        Me.GetToolsMenuButton().Visible = True
        ' The playback callback runs last, after the buttons are restored, on both the cancelled
        ' and completed paths.
        If Not Me._playbackStatus Is Nothing Then
            Me._playbackStatus.Invoke()
        End If
    End Sub

    Private Sub PlayButtonClick(ByVal button As Button) Handles PlaybackPanel.PlayClicked
        If Me.GetTrackList().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493845022))
            Return
        End If

        If Me.GetCdDevice() Is Nothing Then
            MsgBox(StringDecryptor.DecryptString(493845063))
            Return
        End If

        ' The device drive index is the position of the drive letter in _driveLetters. If the
        ' letter is not in the array, IndexOf gives -1.
        Me.GetCdDevice().ChangeDrive(Array.IndexOf(Me._driveLetters, CChar(Me.GetDriveLetter(Me.CdDrive))))
        If Me.GetCdDevice().Status = CDDevice.PlayStatus.Playing Then
            Me.GetCdDevice().Stop()
            Me.GetPauseButton().Enabled = False
        End If

        If Not Me.GetTrackList().FocusedItem Is Nothing Then
            ' The focused row's zero-based index becomes a one-based track number, and playback
            ' falls back to track 1 when no row has focus.
            Me.GetCdDevice().CurrentTrack = Me.GetTrackList().FocusedItem.Index + 1
        Else
            Me.GetCdDevice().CurrentTrack = 1
        End If
        Me.GetCdDevice().Play()
        ' The trackbar maximum is set to the current track's length in seconds so it can follow
        ' the play position.
        Me.GetVolumeTrackBar().Maximum = Me.GetCdDevice().TrackDurationSeconds
        Me.GetPauseButton().Enabled = True
        Me.GetVolumeTrackBar().Enabled = True
        Me.GetTitleLabel().Visible = True

        ' select the track
        If Me.GetCdDevice().CurrentTrack > 0 Then
            ' The track number is converted back to a zero-based row index for highlighting.
            Me.HighlightItem(Me.GetTrackList().Items(Me.GetCdDevice().CurrentTrack - 1), False)
        End If
    End Sub

    Private Sub StopButtonClick(ByVal button As Button) Handles PlaybackPanel.StopClicked
        If Not Me.GetCdDevice() Is Nothing Then
            ' An already stopped device, or a missing device, leaves the controls untouched.
            If Me.GetCdDevice().Status = CDDevice.PlayStatus.Stopped Then
                Exit Sub
            End If

            Me.GetCdDevice().Stop()
            Me.GetPauseButton().Enabled = False
            Me.GetVolumeTrackBar().Enabled = False
            ' The trackbar is reset and disabled so it no longer follows a track, and passing
            ' Nothing to HighlightItem clears the row highlight.
            Me.GetVolumeTrackBar().Value = 0
            Me.GetTitleLabel().Text = StringDecryptor.DecryptString(493800101)
            Me.HighlightItem(Nothing, True)
        End If
    End Sub

    Private Sub PreviousButtonClick(ByVal button As Button) Handles PlaybackPanel.PreviousClicked
        If Me.GetTrackList().Items.Count = 0 Then
            MsgBox(StringDecryptor.DecryptString(493845022))
            Return
        End If

        If Not Me.GetCdDevice() Is Nothing Then
            ' A stopped device is started first so that Previous moves within active playback, and
            ' the controls are enabled as in PlayButtonClick.
            If Me.GetCdDevice().Status = CDDevice.PlayStatus.Stopped Then
                Me.GetCdDevice().Play()
                Me.GetVolumeTrackBar().Maximum = Me.GetCdDevice().TrackDurationSeconds
                Me.GetPauseButton().Enabled = True
                Me.GetVolumeTrackBar().Enabled = True
                Me.GetTitleLabel().Visible = True
            End If

            Me.GetCdDevice().Previous()
            ' select the track
            Me.HighlightItem(Me.GetTrackList().Items(Me.GetCdDevice().CurrentTrack - 1), False)
        End If
    End Sub

End Class
