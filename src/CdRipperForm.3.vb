' Event handlers for the ripping form. A click on HelpMenuButton validates the fields, builds an
' output folder under DiscTitle, checks free space, collects the checked tracks, and configures
' and starts a new TrackRipper. A second click while that task runs cancels it. The other handlers
' cover ejecting the disc, closing the form, copying a text track list, proper-casing fields, bulk
' checking of tracks, choosing the base folder, fetching cover art, resizing columns, pushing the
' genre box text into the encoder plugin, and reloading disc data when the drive changes. The
' handlers share form state: DiscTitle, _discTitleCache, _albumTitle, EncoderConfig and the ripper
' and lookup objects.
Imports System.IO

Partial Friend NotInheritable Class CdRipperForm
    Inherits System.Windows.Forms.Form

    Private Sub StartRipping(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpMenuButton.Click

        ' This caption is the one set on the button just before a rip starts, further down. A
        ' click while it shows cancels the running task and switches the button back to Refresh
        ' instead of starting a second rip.
        If GetRipButton().Text = StringDecryptor.DecryptString(493767516) Then
            GetStatusLabel().Text = "Press botton refresh"
            GetRipTask().Cancel()
            GetRipButton().Text = "Refresh"
            GetRipButton().Image = ImageResources.LoadImage11()
            Exit Sub
        End If

        ' An empty title box is accepted and later becomes year 0. Otherwise the text must be at
        ' most four characters and convert to UInteger. For example, "1990" passes, "19900" fails
        ' the length test, and "-5" or "abc" throw in the conversion.
        If GetTitleBox().Text.Length > 0 Then
            If GetTitleBox().Text.Length > 4 Then

                MsgBox("Sorry year number must be e.g. 1990 ")
                Exit Sub
            End If
            Try
                Dim iyear As UInteger = CType(GetTitleBox().Text, UInteger)

            Catch ex As Exception
                MsgBox("Sorry year number must be e.g. 1990 ")
                Exit Sub
            End Try
        End If


        ' DiscTitle holds the base output folder, which the search box and the folder dialog keep
        ' current. Without it, nothing can be written.
        If DiscTitle.Length = 0 Then
            MsgBox("Sorry you need a cdrom drive to rip cd's")
            Exit Sub
        End If
        ' The cache is rebuilt from DiscTitle on every start, so the folder segments appended
        ' below never pile up across runs.
        _discTitleCache = String.Empty
        _discTitleCache = DiscTitle
        If GetPaddingCheck().Checked Then

            ' When the padding check is on, the sanitized album box text becomes one more folder
            ' level below the base.
            If GetAlbumBox().Text.Length > 0 Then
                Dim s3 As String = GetAlbumBox().Text
                s3 = PathUtil.SanitizeFileName(s3)
                _discTitleCache = _discTitleCache & StringDecryptor.DecryptString(493748849) & s3
            End If
        End If

        If GetStripTagCheck().Checked Then
            If GetArtistBox().Text.Length > 0 Then
                Dim s4 As String = String.Empty

                ' The next segment joins the title box text plus _discId (only with keep-date
                ' checked and a non-empty title) and the sanitized artist text, all as one folder
                ' name.
                If GetKeepDateCheck().Checked Then

                    If GetTitleBox().Text.Length > 0 Then
                        Dim s5 As String = GetTitleBox().Text & _discId
                        s5 = PathUtil.SanitizeFileName(s5)
                        s4 = s4 & s5

                    End If

                End If

                ' This only changes the control's state. Keep-date was already read above, and it
                ' is read again when the task is configured.
                If GetTitleBox().Text.Length = 0 Then GetKeepDateCheck().Enabled = False
                s4 = s4 & PathUtil.SanitizeFileName(GetArtistBox().Text)

                _discTitleCache = _discTitleCache & StringDecryptor.DecryptString(493748849) & s4
            End If
        End If


        ' These two checks later drive SetEncodeMp3 and SetKeepWaveFile, so at least one kind of
        ' output file has to be requested.
        If Not GetWriteTagCheck().Checked And Not GetLameCheck().Checked Then
            MsgBox("You must choose at least one checkbox Apply and/or Another path, read the manual")

            Exit Sub
        End If

        Dim droveinf As System.IO.DriveInfo
        ' The drive root comes from the full target path, so the free-space check applies to the
        ' drive being written to.
        droveinf = New System.IO.DriveInfo(Path.GetPathRoot(Path.GetFullPath(_discTitleCache)))
        ' Bytes divided twice by 1024 gives MiB, and CInt rounds the result. With 950 MiB free the
        ' test 950 < 1000 aborts; with about 1.5 GB free the value is roughly 1430 and the rip
        ' proceeds.
        Dim Espacild As Integer = CInt(droveinf.AvailableFreeSpace / 1024 / 1024)
        If Espacild < 1000 Then
            MsgBox("This drive space is lower than 1.0GB Sorry drive space given!")
            Exit Sub
        End If

        Dim LCC As Windows.Forms.Control
        ' The genre box text is written into the plugin's nested combo, found by control name, and
        ' DoApply is called so Config reflects it. This repeats the sequence in
        ' OnEncoderPresetChanged, because that handler skips its work while AutoTagEnabled is set.
        If GetWriteTagCheck().Checked Then

            _albumTitle = GetGenreBox().Text
            LCC = GetEncoderPlugin().Controls.Item("CD2MP3settings").Controls.Item("LabelMp3Pageo")

            CType(LCC.Controls.Item("CDR_Combo"), ComboBox).Text = _albumTitle
            LCC = Nothing
            GetEncoderPlugin().DoApply()

            EncoderConfig = CType(GetEncoderPlugin().Config, Yeti.MMedia.Mp3.Mp3WriterConfig)

        End If

        ' The running caption is set before the track count. A rip with no checked tracks
        ' therefore restores the idle caption and image itself. DoEvents repaints the button at
        ' once.
        GetRipButton().Text = StringDecryptor.DecryptString(493767516)
        GetRipButton().Image = ImageResources.LoadImage2()
        Application.DoEvents()
        Me.Focus()

        Dim sCountChecked As Integer = 0
        For i As Integer = 1 To GetTrackList().Items.Count
            If GetTrackList().Items.Item(i - 1).Checked Then sCountChecked = sCountChecked + 1
        Next i

        If sCountChecked = 0 Then

            MsgBox("Sorry you need to check at least one track!")
            GetRipButton().Image = ImageResources.LoadImage11()
            GetRipButton().Text = StringDecryptor.DecryptString(493838811)
            Exit Sub
        End If


        ' The viewer receives the number of tracks that will be ripped.
        GetArtworkViewer().SetCheckedNum(sCountChecked)
        ' The output folder is created before any TrackRipper exists, so a failure here leaves the
        ' previous task untouched.
        Dim di As DirectoryInfo = New DirectoryInfo(_discTitleCache)
        Try
            If di.Exists = False Then di.Create()
        Catch ex As Exception
            ' A target folder that cannot be created is reported and the rip does not start.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            GetRipButton().Image = ImageResources.LoadImage11()
            GetRipButton().Text = StringDecryptor.DecryptString(493838811)
            Exit Sub
        End Try
        GetCoverGroup().Visible = True

        ' A fresh TrackRipper bound to the current drive replaces the stored task on every start.
        SetRipTask(New TrackRipper(GetCurrentDrive()))

        Dim Tracks As New List(Of TrackRipper.TrackInfo)
        Dim iTrackos As UInt32 = 0

        ' iTrackos counts every row, checked or not, so Number is the 1-based position in the
        ' list. With five rows and only rows 2 and 4 checked, the queued tracks get Number 2 and
        ' 4.
        For Each albumT As ListViewItem In GetTrackList().Items
            iTrackos = iTrackos + 1

            If albumT.Checked Then

                Try
                    Dim iT As TrackRipper.TrackInfo
                    iT.IsSelected = True
                    ' Name and Title come from the subitems at the indexes of the title and artist
                    ' columns respectively.
                    iT.Name = albumT.SubItems.Item(GetTitleColumn().Index).Text
                    iT.Title = albumT.SubItems.Item(GetArtistColumn().Index).Text
                    iT.Number = iTrackos
                    Tracks.Add(iT)

                Catch ex As Exception
                    ' A row that cannot be read is reported and left out. The remaining checked
                    ' rows are still queued.
                    MsgBox("Error not implemented to read Track:" & iTrackos.ToString & StringDecryptor.DecryptString(493748256) & ex.Message)
                End Try

            End If
        Next albumT

        GetRipTask().SetTracks(Tracks)
        GetRipTask().SetOutputName(CdDrive)
        GetRipTask().SetOutputDirectory(_discTitleCache)
        If GetWriteTagCheck().Checked Then
            Try
                ' The genre box text stored in _albumTitle is converted with CUInt for the read
                ' offset. Text that is not a number only shows a message, and the rip continues
                ' without that setting.
                GetRipTask().SetReadOffset(CUInt(_albumTitle))
            Catch ex As Exception
                MsgBox(StringDecryptor.DecryptString(493842605) & ex.Message)
            End Try
        End If

        ' Each setting takes the checkbox written on its line. Which control drives which option
        ' is fixed only by these lines, not by the control names.
        GetRipTask().SetUseEncodedNames(GetKeepTagCheck().Checked)
        GetRipTask().SetPrefixTrackNumber(GetTrackNumberCheck().Checked)
        GetRipTask().SetWriteTags(GetCoverCheck().Checked)
        GetRipTask().SetLogProgress(GetStripTagCheck().Checked)
        GetRipTask().SetOverwrite(GetPaddingCheck().Checked)
        GetRipTask().SetCreateFolders(GetKeepDateCheck().Checked)
        GetRipTask().SetIsRunning(True)
        GetRipTask().SetEncodeMp3(GetWriteTagCheck().Checked)
        GetRipTask().SetKeepWaveFile(GetLameCheck().Checked)
        GetRipTask().SetEncoderSettings(EncoderConfig)
        ' Artist is read from the album box and album from the artist box, the same two boxes used
        ' for the folder segments above.
        GetRipTask().SetArtist(GetAlbumBox().Text)
        GetRipTask().SetAlbum(GetArtistBox().Text)
        Try
            ' The year is 0 for an empty title box. Otherwise it is the text already checked at
            ' the top.
            If GetTitleBox().Text.Length > 0 Then GetRipTask().SetYear(CUInt(GetTitleBox().Text)) Else GetRipTask().SetYear(0)
        Catch ex As Exception
            MsgBox("Sorry there are a importdir error:" & ex.Message)

        End Try

        GetRipTask().SetGenre(GetEncodingBox().Text)
        ' The picture is cloned so the task holds its own image, unaffected if FetchAlbumInfo
        ' later replaces the picture box image.
        GetRipTask().SetCoverImage(CType(GetArtPicture().Image.Clone(), Image))
        GetRipTask().SetTrackFormat(_discId)
        ' Start runs last, after every setter, so the task begins with the complete configuration.
        GetRipTask().Start()

    End Sub

    Private Sub EjectDisc(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsMenuButton.Click

        ' DoEvents paints the status text before the eject call runs. If the drive does not report
        ' open afterwards, the status says so.
        GetStatusLabel().Text = "Ejecting CD->" & CdDrive & StringDecryptor.DecryptString(493758948)
        Application.DoEvents()
        GetCurrentDrive().EjectCD()
        If GetCurrentDrive().IsOpened = False Then
            GetStatusLabel().Text = "CD is'nt Ejected->" & CdDrive
        End If

    End Sub

    Private Sub NoOpHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuButton.Click

    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileMenuButton.Click
        ' While _isBusy is set, the form refuses to close.
        If _isBusy Then
            MsgBox("wait please process is running")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub CopyTrackListToClipboard(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyTrackNamesButton.Click

        ' A hidden rip button is treated as "no disc read yet", so no text is built.
        If Not GetRipButton().Visible Then
            MsgBox("Sorry please read the disk it's not posible clipboard empty!")
            Exit Sub
        End If

        Dim s As String = String.Empty
        Dim sa(7) As String

        sa(0) = GetAlbumBox().Text
        sa(1) = StringDecryptor.DecryptString(493748256)
        sa(2) = GetArtistBox().Text
        sa(3) = vbTab
        ' The year part is added only when the title box has text, followed by the same separator
        ' string used after the album.
        sa(4) = IIf(GetTitleBox().Text.Length > 0, GetTitleBox().Text & StringDecryptor.DecryptString(493748256), String.Empty)
        sa(5) = GetEncodingBox().Text
        ' The total time is right-aligned in a width of 58 minus the title and encoding lengths,
        ' plus 2 when there is no title. Title "1990" with encoding "Rock" gives 50. No title with
        ' "Rock" gives 56. RSet pads on the left and cuts text that is longer.
        sa(6) = RSet(GetTotalTimeTextBox().Text, 58 - (GetTitleBox().Text.Length + GetEncodingBox().Text.Length) + CInt(IIf(GetTitleBox().Text.Length > 0, 0, 2)))
        sa(7) = vbNewLine

        s = String.Concat(sa)

        Dim N As Integer = GetTrackList().Items.Count - 1

        Dim i As Integer
        For i = 0 To N
            ' The "n. " prefix plus the name always fills 50 characters. For track 9 the prefix
            ' "9. " leaves 47 for the name; for track 10, "10. " leaves 46. LSet pads or truncates
            ' the name, and subitem 2 is right-aligned in 10 characters.
            s = s & i + 1 & ". " & LSet(GetTrackList().Items(i).SubItems(1).Text, 50 - ((i + 1).ToString & ". ").Length)
            s = s & RSet(GetTrackList().Items(i).SubItems(2).Text, 10) & vbNewLine
        Next

        Try
            ' A failure to set the clipboard, for example while another program holds it, is
            ' reported in a message box.
            Clipboard.SetDataObject(s)
            GetStatusLabel().Text = "Ok Data copied to clipboard."
        Catch ex As Exception
            MsgBox("Error: " & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub ProperCaseFields(ByVal sender As Object, ByVal e As System.EventArgs) Handles NormalizeTrackNamesButton.Click

        If Not GetRipButton().Visible Then
            MsgBox("Sorry please read the disk it's not posible clipboard empty!")
            Exit Sub
        End If

        Dim s As String = String.Empty

        ' The album, artist and encoding boxes and subitem 1 of every row are converted with
        ' StrConv ProperCase, using locale 0. DoEvents after each row keeps the form responsive on
        ' long lists.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        s = GetAlbumBox().Text
        GetAlbumBox().Text = StrConv(s, VbStrConv.ProperCase, 0)

        s = GetArtistBox().Text
        GetArtistBox().Text = StrConv(s, VbStrConv.ProperCase, 0)


        s = GetEncodingBox().Text
        GetEncodingBox().Text = StrConv(s, VbStrConv.ProperCase, 0)

        Application.DoEvents()
        For Each albumT As ListViewItem In GetTrackList().Items

            s = albumT.SubItems(1).Text
            albumT.SubItems(1).Text = StrConv(s, VbStrConv.ProperCase, 0)
            Application.DoEvents()

        Next albumT

        Me.Cursor = Cursors.Arrow

        GetStatusLabel().Text = "Items set to ProperCase"
        Application.DoEvents()
    End Sub

    Private Sub UncheckAllTracks(ByVal sender As Object, ByVal e As System.EventArgs) Handles UncheckAllMenuItem.Click

        ' Turning invoke-check off makes OnTrackItemCheck return at once, so these programmatic
        ' changes are not blocked. It is switched back on afterwards, and the three handlers below
        ' follow the same pattern.
        GetTrackList().SetInvokeCheck(False)
        For Each albumT As ListViewItem In GetTrackList().Items
            albumT.Checked = False
        Next albumT
        GetTrackList().SetInvokeCheck(True)

    End Sub

    Private Sub UncheckSelectedTracks(ByVal sender As Object, ByVal e As System.EventArgs) Handles UncheckSelectedMenuItem.Click

        GetTrackList().SetInvokeCheck(False)
        For Each albumT As ListViewItem In GetTrackList().SelectedItems
            albumT.Checked = False
        Next albumT

        GetTrackList().SetInvokeCheck(True)
    End Sub

    Private Sub CheckAllTracks(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAllMenuItem.Click


        GetTrackList().SetInvokeCheck(False)
        For Each albumT As ListViewItem In GetTrackList().Items
            albumT.Checked = True
        Next albumT
        GetTrackList().SetInvokeCheck(True)
    End Sub

    Private Sub CheckSelectedTracks(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSelectedMenuItem.Click


        GetTrackList().SetInvokeCheck(False)
        For Each albumT As ListViewItem In GetTrackList().SelectedItems
            albumT.Checked = True
        Next albumT
        GetTrackList().SetInvokeCheck(True)
    End Sub

    Private Sub OnTrackItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles TrackList.ItemCheck
        ' With invoke-check on, NewValue is set back to CurrentValue for the checked and unchecked
        ' states. A direct click on a box therefore keeps its state, and only the menu commands
        ' change checks.
        If GetTrackList().GetInvokeCheck() = False Then Exit Sub
        If e.CurrentValue = CheckState.Checked Then
            'important just to refresh listview selection !! do not remove
            e.NewValue = CheckState.Checked

        End If

        If e.CurrentValue = CheckState.Unchecked Then

            e.NewValue = CheckState.Unchecked
        End If

    End Sub

    Private Sub BrowseTargetFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        GetFolderBrowserDialog().Description = " Search and Select MP3 Folder "
        ' The dialog opens at the current base folder if there is one, otherwise at the My
        ' Computer root.
        If DiscTitle.Length > 0 Then
            GetFolderBrowserDialog().SelectedPath = DiscTitle
        Else
            GetFolderBrowserDialog().RootFolder = System.Environment.SpecialFolder.MyComputer
        End If
        Dim Dresult As DialogResult = GetFolderBrowserDialog().ShowDialog()
        If Dresult = DialogResult.OK Then
            ' Setting the search box raises its TextChanged handler, which already copies the path
            ' into DiscTitle. The next line assigns the same value again.
            GetSearchBox().Text = GetFolderBrowserDialog().SelectedPath
            DiscTitle = GetFolderBrowserDialog().SelectedPath
        End If
    End Sub

    Private Sub FetchAlbumInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseButton.Click

        ' Both the album and artist boxes must be filled, because both are passed to SearchAlbums.
        If GetAlbumBox().Text.Length = 0 Or GetArtistBox().Text.Length = 0 Then
            MsgBox("You never can do this job without artist and album name!")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        GetStatusLabel().Text = "Try to named: " & Trim(GetArtistBox().Text) & StringDecryptor.DecryptString(493758948)
        Application.DoEvents()

        Dim CD2MP3 As New AlbumSearcher

        CD2MP3.SearchAlbums(Trim(GetAlbumBox().Text), Trim(GetArtistBox().Text))

        Dim covert = CD2MP3.GetSearchParams()
        If covert.IsAvailable Then
            Dim rr = CD2MP3.GetSearchParams()
            If rr.CoverImage IsNot Nothing Then

                Dim bmpp = CD2MP3.GetSearchParams()
                ' The found cover is cloned so the picture box owns a separate image. That image
                ' is later cloned again into the rip task.
                Dim bmp As System.Drawing.Image = CType(bmpp.CoverImage.Clone(), Drawing.Image)
                GetArtPicture().Image = bmp

                GetStatusLabel().Text = "Ok Todo,coverart can be included in MP3 if config is activated!"
            Else
                GetStatusLabel().Text = "Sorry not data cover:"
                Application.DoEvents()
            End If
        Else
            GetStatusLabel().Text = "Sorry not data cover:"
            Application.DoEvents()

        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ResizeTrackColumns(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackList.Resize
        ' The artist column takes the width that is left. For a 600-pixel list with columns of 200
        ' and 100, it gets 600 - (200 + 100 + 4) = 296.
        Dim iWidth As Integer = GetTitleColumn().Width + GetAlbumColumn().Width + 4
        GetArtistColumn().Width = GetTrackList().Width - iWidth
    End Sub

    Private Sub OnEncoderPresetChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenreBox.TextChanged
        ' While AutoTagEnabled is set, a text change does not touch the plugin.
        If AutoTagEnabled Then Exit Sub

        _albumTitle = GetGenreBox().Text
        ' The combo is located by these exact control names. Controls.Item returns Nothing for a
        ' missing name, and the cast on the next line would then fail.
        Dim LCC As Windows.Forms.Control = GetEncoderPlugin().Controls.Item("CD2MP3settings").Controls.Item("LabelMp3Pageo")
        CType(LCC.Controls.Item("CDR_Combo"), ComboBox).Text = _albumTitle
        LCC = Nothing
        GetEncoderPlugin().DoApply()

        EncoderConfig = CType(GetEncoderPlugin().Config, Yeti.MMedia.Mp3.Mp3WriterConfig)
    End Sub

    Private Sub OnDriveChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetCombo.SelectedIndexChanged
        ' While AutoTagEnabled is set, a change in the combo does not reopen any drive.
        If AutoTagEnabled Then Exit Sub

        CdDrive = GetPresetCombo().Text
        ' CChar keeps only the first character of what GetDriveLetter returns. The list, total
        ' time and artwork are cleared only when the drive opens and a disc is ready.
        If GetCurrentDrive().Open(CChar(GetDriveLetter(CdDrive))) Then
            If GetCurrentDrive().IsCDReady() Then
                GetTrackList().Items.Clear()
                GetTotalTimeTextBox().Text = String.Empty
                GetArtPicture().Image = ImageResources.LoadImage9()
                Application.DoEvents()
                LoadDiscInfo(CdDrive)
            Else
                GetStatusLabel().Text = StringDecryptor.DecryptString(493843087) & CdDrive
            End If
        Else
            GetStatusLabel().Text = StringDecryptor.DecryptString(493843153) & CdDrive
        End If
    End Sub

    Private Sub OnTargetFolderChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchBox.TextChanged
        DiscTitle = GetSearchBox().Text
    End Sub

    ''' <summary>
    ''' The status text and cursor are updated around the disc read. The outer Try keeps any failure
    ''' from skipping the cursor reset at the end.
    ''' </summary>
    Private Sub LoadDiscInfo(ByVal sDrive As String)
        Me.Cursor = Cursors.WaitCursor
        GetStatusLabel().Text = StringDecryptor.DecryptString(493844002) & sDrive & StringDecryptor.DecryptString(493758948)
        Application.DoEvents()

        Try
            If GetCurrentDrive().IsCDReady() Then
                GetStatusLabel().Text = StringDecryptor.DecryptString(493844042) & sDrive & StringDecryptor.DecryptString(493758948)
                Application.DoEvents()
                ' The tray is locked only for the Refresh, and Finally unlocks it even if Refresh
                ' throws.
                GetCurrentDrive().LockCD()
                Try
                    GetCurrentDrive().Refresh()
                Finally
                    GetCurrentDrive().UnLockCD()
                End Try

                Dim sQuery As String = String.Empty
                Try
                    GetStatusLabel().Text = StringDecryptor.DecryptString(493844074)
                    Application.DoEvents()
                    ' If building the query fails, sQuery stays empty and the lookup below is
                    ' still attempted with it.
                    sQuery = GetCurrentDrive().GetCDDBQuery()
                Catch ex As Exception
                    GetStatusLabel().Text = StringDecryptor.DecryptString(493844363)
                    Application.DoEvents()
                End Try

                Try
                    GetStatusLabel().Text = StringDecryptor.DecryptString(493844439)
                    Application.DoEvents()
                    SetFreeDbLookup(New FreedbClient(sQuery))
                    GetFreeDbLookup().QueryAndRead()
                Catch ex As Exception
                    ' When the lookup throws, the track list is filled from the drive alone with
                    ' the drive's track count. If that works, the eject button is shown and the
                    ' status keeps the lookup error message.
                    If PopulateTrackList(CdDrive & StringDecryptor.DecryptString(493748849), Nothing, GetCurrentDrive().GetNumTracks()) Then
                        GetStatusLabel().Text = ex.Message & StringDecryptor.DecryptString(493844466)
                        GetToolsMenuButton().Visible = True
                    Else
                        GetStatusLabel().Text = StringDecryptor.DecryptString(493844225)
                    End If
                End Try
            Else
                GetStatusLabel().Text = StringDecryptor.DecryptString(493844264)
            End If
        Catch ex As Exception
            GetStatusLabel().Text = StringDecryptor.DecryptString(493844331) & ex.Message
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
End Class
