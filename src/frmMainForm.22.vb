Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class frmMainForm
    Inherits Form

#Region "Variable Declarations"


#End Region

#Region "PlayList Buttons' Handlers"

    ''' <summary>
    ''' Handler for the reload button. It passes straight to ReloadList, as HandleReloadEvent does
    ''' for the menu path, so both routes rebuild the list the same way.
    ''' </summary>
    Private Sub ReloadTagList(ByVal sender As Button)
        ReloadList()
    End Sub

    ''' <summary>
    ''' Acts as a combined play and pause button with three cases. If the secondary tag source
    ''' reports playing, it pauses. If the search control is paused partway through a track, it
    ''' resumes. Otherwise it starts a row from the beginning. Each case returns keyboard focus to
    ''' the focus button.
    ''' </summary>
    Private Sub TogglePlayback(ByVal sender As Button)
        If GetTagSourceSecondary().IsPlaying() Then
            GetSearchControl().TogglePause()
            GetTagSourceSecondary().SetPlaying(False)
            GetFocusButton().Focus()
        Else
            ' A paused position of 0 means no track was ever started, so that case falls through
            ' and loads a row fresh instead of resuming.
            If GetSearchControl().IsPaused() AndAlso GetSearchControl().GetPositionSeconds() > 0 Then
                GetSearchControl().TogglePause()
                GetTagSourceSecondary().SetPlaying(True)
                GetFocusButton().Focus()
            Else
                ' The focused row takes priority over the remembered index. With no focused row,
                ' _selectedIndex keeps its last value. A value of -1 with at least one row falls
                ' back to row 0, and an empty list stays at -1 so nothing plays.
                If GetFileList().FocusedItem IsNot Nothing Then
                    _selectedIndex = GetFileList().FocusedItem.Index
                End If
                If _selectedIndex = -1 AndAlso GetFileList().Items.Count > 0 Then
                    _selectedIndex = 0
                End If
                ' The playing flag is raised only when LoadTagsForItem reports success, which
                ' means the file opened with a positive length.
                If _selectedIndex <> -1 AndAlso LoadTagsForItem(GetFileList().Items(_selectedIndex)) Then
                    GetTagSourceSecondary().SetPlaying(True)
                End If
                GetFocusButton().Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops playback and clears the display. The current row's colour is set back to DimGray, the
    ''' normal row colour that LoadPlaylist also applies. _selectedIndex itself is kept, so a later
    ''' play with no focused row starts that same row again.
    ''' </summary>
    Private Sub ClearSelection(ByVal sender As Button)
        If _selectedIndex <> -1 Then
            GetFileList().Items(_selectedIndex).BackColor = Color.DimGray
        End If
        GetSearchControl().Stop()
        If GetFileList().FocusedItem IsNot Nothing Then
            GetFileList().FocusedItem.Focused = False
        End If
        GetTagSourceSecondary().SetPlaying(False)
        ShowFileInfo(String.Empty)
        GetFocusButton().Focus()
    End Sub

    ''' <summary>
    ''' The button does not wrap around. From -1 the index is first treated as row 0, so the first
    ''' press loads row 1. For example, with 3 rows the index goes from -1 to 0 to 1. On the last
    ''' row the button does nothing.
    ''' </summary>
    Private Sub SelectNextItem(ByVal sender As Button)
        If _selectedIndex = -1 AndAlso GetFileList().Items.Count > 0 Then
            _selectedIndex = 0
        End If
        If _selectedIndex + 1 < GetFileList().Items.Count Then
            ' Un-highlights the row being left before the index moves, because after the increment
            ' the old row can no longer be reached through _selectedIndex.
            GetFileList().Items(_selectedIndex).BackColor = Color.DimGray
            _selectedIndex += 1
            If LoadTagsForItem(GetFileList().Items(_selectedIndex)) Then
                GetTagSourceSecondary().SetPlaying(True)
            End If
            GetFocusButton().Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors SelectNextItem in the other direction. When the index is -1 it is treated as 0, and
    ''' at row 0 the condition fails, so nothing happens and the button does not wrap to the end.
    ''' </summary>
    Private Sub SelectPreviousItem(ByVal sender As Button)
        If _selectedIndex = -1 AndAlso GetFileList().Items.Count > 0 Then
            _selectedIndex = 0
        End If
        If _selectedIndex > 0 Then
            GetFileList().Items(_selectedIndex).BackColor = Color.DimGray
            _selectedIndex -= 1
            If LoadTagsForItem(GetFileList().Items(_selectedIndex)) Then
                GetTagSourceSecondary().SetPlaying(True)
            End If
            GetFocusButton().Focus()
        End If
    End Sub

    ''' <summary>
    ''' Takes each selected row out of the list and reinserts it at a counter that starts at 0 and
    ''' rises by one per row, so the moved rows land at the top in the order the loop visits them.
    ''' </summary>
    Private Sub MoveSelectedItemsUp(ByVal sender As Object, ByVal e As EventArgs)

        Dim index As Integer = 0
        If GetFileList().SelectedItems.Count > 0 Then
            For Each item As ListViewItem In GetFileList().SelectedItems
                Dim moved As ListViewItem = item
                item.Remove()
                GetFileList().Items.Insert(index, moved)
                index += 1
            Next item
        End If
    End Sub

    ''' <summary>
    ''' Each selected row is removed and appended, which places the selected rows after all
    ''' unselected ones.
    ''' </summary>
    Private Sub MoveSelectedItemsToEnd(ByVal sender As Object, ByVal e As EventArgs)

        If GetFileList().SelectedItems.Count > 0 Then
            For Each item As ListViewItem In GetFileList().SelectedItems
                Dim moved As ListViewItem = item
                item.Remove()
                GetFileList().Items.Add(moved)
            Next item
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected rows while keeping _selectedIndex on the same playing row. Each removed
    ''' row that lay above it lowers the index by one. For example, index 3 with rows 0 and 1
    ''' removed ends at 1. The final clamp pulls the index back to the last row, or to -1 when the
    ''' list is empty.
    ''' </summary>
    Private Sub RemoveSelectedItems2(ByVal sender As Object, ByVal e As EventArgs)

        For Each item As ListViewItem In GetFileList().SelectedItems
            If item.Index < _selectedIndex Then _selectedIndex -= 1
            item.Remove()
        Next item
        _selectedIndex = Math.Min(_selectedIndex, GetFileList().Items.Count - 1)
    End Sub

    Private Sub HandleReloadEvent(ByVal sender As Object, ByVal e As EventArgs)
        ReloadList()
    End Sub

    ''' <summary>
    ''' Opens a row's file in the search control and starts it at second 0. The path is read from
    ''' the sub-item under GetArtistColumn's index. Success is judged by a positive length. A length
    ''' of 0 or less puts a message plus the path in the status label and returns False. Any
    ''' exception also returns False, but shows no message.
    ''' </summary>
    Private Function LoadTagsForItem(ByVal item As ListViewItem) As Boolean
        Try
            GetSearchControl().SetFilePath(item.SubItems(GetArtistColumn().Index).Text)
            GetSearchControl().Play(0)
            If GetSearchControl().GetLengthSeconds() > 0 Then
                ' The slider's maximum is the track length in whole seconds, so slider positions
                ' map directly to seconds.
                GetPositionSlider().Maximum = GetSearchControl().GetLengthSeconds()
                GetElapsedLabel().Text = Utilities.FormatSeconds(GetSearchControl().GetLengthSeconds(), StringDecryptor.DecryptString(493764554))
                ' The loop state must be set before ApplyTagValues, because that method copies the
                ' search control's loop state into the command set.
                GetSearchControl().SetLoop(GetTagCommandSet().GetLoopMenuItem().Checked)
                ApplyTagValues(item)
                ' The old highlighted row is reset before _selectedIndex is reassigned. Swapping
                ' these two steps would leave the old row highlighted.
                GetFileList().Items(_selectedIndex).BackColor = Color.DimGray
                _selectedIndex = item.Index
                GetFileList().Items(_selectedIndex).BackColor = Color.FromKnownColor(KnownColor.Highlight)
                GetPathLabel().Text = GetSearchControl().GetFilePath()
                ShowFileInfo(GetSearchControl().GetFilePath())
                Return True
            End If
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493814310) & GetSearchControl().GetFilePath()
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the song label, the second label and the cover image from a file's tags. An empty name
    ''' clears the labels and shows the default bitmap without opening anything. If the tag reader
    ''' reports an error message, the labels are cleared. An exception sends its message to the
    ''' status label and leaves the labels as they were.
    ''' </summary>
    Private Sub ShowFileInfo(ByVal fileName As String)
        Dim file As TagEditor
        Dim artist As String
        Dim title As String
        Dim album As String
        Dim genre As String
        If fileName.Length = 0 Then
            GetSongLabel().Text = String.Empty
            GetDurationLabel().Text = String.Empty
            GetCoverPicture().Image = UiResources.GetBitmap19()
            GetPathLabel().Text = String.Empty
            Exit Sub
        End If
        Try
            ' The path label is set before the tags are read, so it still shows the file when
            ' reading fails.
            GetPathLabel().Text = fileName
            file = New TagEditor(fileName)
            file.ReadTags()
            If file.GetErrorMessage().Length = 0 Then
                artist = file.GetArtist()
                title = file.GetTitle()
                album = file.GetAlbum()
                genre = String.Empty
                ' The ID3v2 genre takes priority. The other genre field is used only when the
                ' ID3v2 one is empty, and with both empty the genre stays empty.
                If file.GetId3v2Genre().Length > 0 Then
                    genre = file.GetId3v2Genre()
                ElseIf file.GetGenre().Length > 0 Then
                    genre = file.GetGenre()
                End If
                ' Artist and title are joined with a separator only when both are present. Either
                ' one alone is shown by itself, and with both empty a fixed placeholder text is
                ' shown.
                If artist.Length > 0 AndAlso title.Length > 0 Then
                    GetSongLabel().Text = file.GetArtist() & StringDecryptor.DecryptString(493763111) & file.GetTitle()
                ElseIf artist.Length > 0 AndAlso title.Length = 0 Then
                    GetSongLabel().Text = file.GetArtist()
                ElseIf artist.Length = 0 AndAlso title.Length > 0 Then
                    GetSongLabel().Text = file.GetTitle()
                Else
                    GetSongLabel().Text = StringDecryptor.DecryptString(493814366)
                End If
                ' Album and genre are combined the same way, with the genre placed between two
                ' decrypted strings when both are present.
                If album.Length > 0 AndAlso genre.Length > 0 Then
                    GetDurationLabel().Text = file.GetAlbum() & StringDecryptor.DecryptString(493770943) & genre & StringDecryptor.DecryptString(493764602)
                ElseIf album.Length > 0 AndAlso genre.Length = 0 Then
                    GetDurationLabel().Text = file.GetAlbum()
                ElseIf album.Length = 0 AndAlso genre.Length > 0 Then
                    GetDurationLabel().Text = genre
                Else
                    GetDurationLabel().Text = StringDecryptor.DecryptString(493814393)
                End If
                ' The cover is loaded only when the file reports a picture, so files without one
                ' show the default bitmap.
                If file.GetHasPicture() Then
                    file.LoadCover()
                    GetCoverPicture().Image = file.GetCover()
                Else
                    GetCoverPicture().Image = UiResources.GetBitmap19()
                End If
            Else
                GetSongLabel().Text = String.Empty
                GetDurationLabel().Text = String.Empty
                GetCoverPicture().Image = UiResources.GetBitmap19()
            End If
        Catch ex As Exception
            GetStatusLabel2().Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Applies the equalizer settings stored in a row's equalizer column. Empty text leaves the
    ''' current settings untouched. Otherwise the text is split, and fields 0 to 9 become the band
    ''' gains while field 10 becomes the preamp. Fewer than 11 fields, or a field that is not a
    ''' number, throws. When the call comes from LoadTagsForItem, that exception is caught there and
    ''' the load returns False.
    ''' </summary>
    Private Sub ApplyTagValues(ByVal item As ListViewItem)
        Dim values As String = item.SubItems(GetEqualizerColumn().Index).Text
        If Len(values) > 0 Then
            Dim s() As String = Split(item.SubItems(GetEqualizerColumn().Index).Text, StringDecryptor.DecryptString(493749221))
            GetSearchControl().SetBand0Gain(CInt(s(0)))
            GetSearchControl().SetBand1Gain(CInt(s(1)))
            GetSearchControl().SetBand2Gain(CInt(s(2)))
            GetSearchControl().SetBand3Gain(CInt(s(3)))
            GetSearchControl().SetBand4Gain(CInt(s(4)))
            GetSearchControl().SetBand5Gain(CInt(s(5)))
            GetSearchControl().SetBand6Gain(CInt(s(6)))
            GetSearchControl().SetBand7Gain(CInt(s(7)))
            GetSearchControl().SetBand8Gain(CInt(s(8)))
            GetSearchControl().SetBand9Gain(CInt(s(9)))
            GetSearchControl().SetPreamp(CInt(s(10)))
            ' The command set is filled by reading back from the search control rather than from
            ' the split strings. The command set numbers its bands 1 to 10, so Band1Value receives
            ' band 0's gain and so on.
            GetTagCommandSet().SetLoop(GetSearchControl().GetLoop())
            GetTagCommandSet().SetMasterGain(GetSearchControl().GetPreamp())
            GetTagCommandSet().SetBand1Value(GetSearchControl().GetBand0Gain())
            GetTagCommandSet().SetBand2Value(GetSearchControl().GetBand1Gain())
            GetTagCommandSet().SetBand3Value(GetSearchControl().GetBand2Gain())
            GetTagCommandSet().SetBand4Value(GetSearchControl().GetBand3Gain())
            GetTagCommandSet().SetBand5Value(GetSearchControl().GetBand4Gain())
            GetTagCommandSet().SetBand6Value(GetSearchControl().GetBand5Gain())
            GetTagCommandSet().SetBand7Value(GetSearchControl().GetBand6Gain())
            GetTagCommandSet().SetBand8Value(GetSearchControl().GetBand7Gain())
            GetTagCommandSet().SetBand9Value(GetSearchControl().GetBand8Gain())
            GetTagCommandSet().SetBand10Value(GetSearchControl().GetBand9Gain())
        End If
    End Sub

    ''' <summary>
    ''' Randomises the row order by copying the rows' text into a 2D string array in random order
    ''' and then rebuilding the list from that array. Lists with fewer than two rows show a message
    ''' and are left alone. Only the text and the sub-item text are carried over, so colours and
    ''' other row properties take their defaults when the rows are re-added.
    ''' </summary>
    Private Sub ShuffleList()
        Dim row As Integer
        Dim itemCount As Integer = GetFileList().Items.Count
        If itemCount < 2 Then
            MsgBox(StringDecryptor.DecryptString(493814709))
            Exit Sub
        End If
        ' Seeding with Environment.TickCount gives a different order on each run.
        Dim rand As New Random(Environment.TickCount)
        Dim lines(itemCount - 1, GetFileList().Columns.Count - 1) As String
        ' BeginUpdate and EndUpdate stop the list redrawing for every remove and add while it is
        ' rebuilt.
        GetFileList().BeginUpdate()
        For Each item As ListViewItem In GetFileList().Items
            ' need random number to use for index
            Dim pick As Integer = rand.Next(0, GetFileList().Items.Count)
            ' Each removal shrinks Items.Count by one, and Random.Next excludes its upper bound,
            ' so pick always names a row that still exists.
            lines(row, 0) = GetFileList().Items(pick).Text
            For col As Integer = 1 To GetFileList().Columns.Count - 1
                lines(row, col) = GetFileList().Items(pick).SubItems(col).Text
            Next col
            GetFileList().Items(pick).Remove()
            row += 1
        Next item
        For row = 0 To itemCount - 1
            ' read in lines from random array and write to list
            GetFileList().Items.Add(lines(row, 0))
            For col As Integer = 1 To GetFileList().Columns.Count - 1
                GetFileList().Items(GetFileList().Items.Count - 1).SubItems.Add(lines(row, col))
            Next col
        Next row
        GetFileList().EndUpdate()
    End Sub

    ''' <summary>
    ''' Restores the list from a binary file, using the same default file in the data folder as
    ''' SavePlaylist. Deserialisation goes through PlaylistBinder. Any failure, including a missing
    ''' file or a rejected type, is swallowed without any message.
    ''' </summary>
    Private Sub LoadPlaylist(ByVal fileName As String)
        If fileName = String.Empty Then fileName = AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493814772)
        Try
            Dim bf As New BinaryFormatter With {.Binder = New PlaylistBinder()}
            Dim fs As New FileStream(fileName, FileMode.Open)
            ' Reads a member, named by a decrypted string, from the deserialised object, then
            ' passes the result to a method of the item collection, also named by a decrypted
            ' string.
            CallByName(GetFileList().Items, StringDecryptor.DecryptString(493814761), CallType.Method, CallByName(bf.Deserialize(fs), StringDecryptor.DecryptString(493814554), CallType.Get, GetType(ListViewItem)))
            fs.Close()
            ' A row that was saved while highlighted is set back to the normal DimGray and
            ' WhiteSmoke colours, so no row appears selected after loading.
            For Each fil As ListViewItem In GetFileList().Items
                If fil.BackColor <> Color.DimGray Then
                    fil.BackColor = Color.DimGray
                    fil.ForeColor = Color.WhiteSmoke
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes the list to a binary file. With no rows, it deletes any existing file instead of
    ''' writing one, so the next LoadPlaylist finds nothing and leaves the list empty.
    ''' </summary>
    Private Sub SavePlaylist(ByVal fileName As String)

        If fileName = String.Empty Then fileName = AppGlobals._paths.GetDataFolder() & StringDecryptor.DecryptString(493814772)

        If GetFileList().Items.Count = 0 Then
            If File.Exists(fileName) Then Kill(fileName)
            Exit Sub
        End If

        Dim f As New BinaryFormatter
        Dim fs As New FileStream(fileName, FileMode.Create)
        ' Wrapping the rows in an ArrayList gives a root type that PlaylistBinder accepts when the
        ' file is loaded again.
        f.Serialize(fs, New ArrayList(GetFileList().Items))
        fs.Close()
    End Sub

    ''' <summary>
    ''' Lets a playlist file name only the types a saved playlist holds: the list, its rows, and
    ''' their colours and fonts. Any other type stops the load.
    ''' </summary>
    Private NotInheritable Class PlaylistBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Passing False to Type.GetType returns Nothing for an unknown type instead of
            ' throwing, so the comparisons below can run, and the SerializationException at the
            ' end rejects that type.
            Dim found As Type = Type.GetType(typeName & ", " & assemblyName, False)
            If found Is GetType(ArrayList) OrElse found Is GetType(ListViewItem) OrElse found Is GetType(ListViewItem.ListViewSubItem) _
                OrElse (found IsNot Nothing AndAlso found.DeclaringType Is GetType(ListViewItem.ListViewSubItem)) _
                OrElse found Is GetType(Color) OrElse found Is GetType(Font) OrElse found Is GetType(FontStyle) OrElse found Is GetType(GraphicsUnit) Then
                Return found
            End If
            Throw New System.Runtime.Serialization.SerializationException(typeName)
        End Function
    End Class

#End Region

    ''' <summary>
    ''' Applies the saved window bounds, the view options and the list colours. An empty saved size
    ''' falls back to the screen's working area minus 40 pixels on each axis, and an empty saved
    ''' location centres the form. A saved Minimized state is replaced with Normal, so the window
    ''' never opens minimized.
    ''' </summary>
    Private Sub RestoreWindowLayout()
        If My.Settings.frmMainFormSize.IsEmpty Then
            Width = Screen.PrimaryScreen.WorkingArea.Width - 40
            Height = Screen.PrimaryScreen.WorkingArea.Height - 40
        Else
            Size = My.Settings.frmMainFormSize
        End If
        If My.Settings.frmMainFormLocation.IsEmpty Then
            CenterToScreen()
        Else
            Location = My.Settings.frmMainFormLocation
        End If
        If My.Settings.frmMainFormWindowState <> FormWindowState.Minimized Then
            WindowState = My.Settings.frmMainFormWindowState
        Else
            WindowState = FormWindowState.Normal
        End If
        With New MainFormSettings
            .ApplySettingsToView()
        End With
        GetVolumeFader().Value = My.Settings.AudioPlayerVolume
        GetPlayerControl().SetMaxUndoLevels(My.Settings.OptionsMaxUndoLevels)
        ' The three option flags are copied from settings first and then mirrored into their menu
        ' checks, so the menu shows the stored values.
        Options.FirstFlag = My.Settings.OptionsNoTagsOnly
        Options.SecondFlag = My.Settings.OptionsShowRowHeadersInTaggingList
        Options.ThirdFlag = My.Settings.OptionsAutoClearListWhenAddingFiles
        GetMenuItemFifteen().Checked = Options.FirstFlag
        GetMenuItemSeventeen().Checked = Options.SecondFlag
        GetClickItem08().Checked = Options.ThirdFlag
        GetLyricsWindow().ShowToolTips = My.Settings.OptionsShowToolTips
        ' Tooltips are bound only when they are enabled. Turning them off here only sets
        ' ShowToolTips on the lyrics window.
        If My.Settings.OptionsShowToolTips Then
            ToolTipBinder.ApplyToolTips()
        End If
        If My.Settings.OptionsShowTaggingAudioPanel Then
            GetContentPanel2().Visible = True
        Else
            GetContentPanel2().Visible = False
        End If
        ' Both list views take the same foreground colour, background colour and grid-line
        ' settings.
        GetPlayListView().ForeColor = My.Settings.OptionsListViewFgColor
        GetPlayListView().BackColor = My.Settings.OptionsListViewBgColor
        GetPlayListView().GridLines = My.Settings.OptionsListViewShowGridLines
        GetTrackListView().ForeColor = My.Settings.OptionsListViewFgColor
        GetTrackListView().BackColor = My.Settings.OptionsListViewBgColor
        GetTrackListView().GridLines = My.Settings.OptionsListViewShowGridLines
    End Sub

    ''' <summary>
    ''' Location and size are stored only in the Normal state, so maximized bounds never overwrite
    ''' the restore bounds. The window state is always stored, and My.Settings.Save writes
    ''' everything at the end.
    ''' </summary>
    Private Sub SaveWindowLayout()
        If WindowState = FormWindowState.Normal Then
            My.Settings.frmMainFormLocation = Location
            My.Settings.frmMainFormSize = Size
        End If

        My.Settings.frmMainFormWindowState = WindowState
        With New MainFormSettings
            .SaveViewToSettings()
        End With
        My.Settings.OptionsShowRowHeadersInTaggingList = Options.SecondFlag
        My.Settings.OptionsAutoClearListWhenAddingFiles = Options.ThirdFlag
        My.Settings.Save()
    End Sub

#Region "Click Events"

    Private Sub OnViewRefresh(ByVal sender As Object, ByVal e As EventArgs)
        ApplyDiscRipperSettings()
    End Sub

    ''' <summary>
    ''' Copies the disc-ripper window's state and options into settings, then disposes it. The
    ''' getters feed settings with different names, for example GetLastFilter into
    ''' DiscRipperBasePath and GetSearchText into DiscRipperBitRate. Location and size are stored
    ''' only when that window is in the Normal state.
    ''' </summary>
    Private Sub OnDiscRipperClosing(ByVal sender As WindowStateKeeper)
        If GetTracker() IsNot Nothing Then
            If GetTracker().GetWindowState() = FormWindowState.Normal Then
                My.Settings.DiscRipperFormLocation = GetTracker().GetWindowLocation()
                My.Settings.DiscRipperFormSize = GetTracker().GetWindowSize()
            End If
            My.Settings.DiscRipperWindowState = GetTracker().GetWindowState()
            My.Settings.DiscRipperBasePath = GetTracker().GetLastFilter()
            My.Settings.DiscRipperTrackListFont = GetTracker().GetFont()
            My.Settings.DiscRipperCreateFolderForArtist = GetTracker().GetOption1Enabled()
            My.Settings.DiscRipperCreateFolderForCDTitle = GetTracker().GetOption2Enabled()
            My.Settings.DiscRipperPrefixTitleFolderWithYear = GetTracker().GetOption3Enabled()
            My.Settings.DiscRipperAutoPrefixFileNameWithTrackNum = GetTracker().GetOption4Enabled()
            My.Settings.DiscRipperAutoPrefixWithTrackNumOnTrackTitles = GetTracker().GetOption5Enabled()
            My.Settings.DiscRipperMp3EncodeEnabled = GetTracker().GetOption6Enabled()
            My.Settings.DiscRipperAutoTagTracks = GetTracker().GetOption7Enabled()
            My.Settings.DiscRipperAutoEjectAfterRip = GetTracker().GetOption8Enabled()
            My.Settings.DiscRipperCreateM3uPlaylist = GetTracker().GetOption9Enabled()
            My.Settings.DiscRipperKeepWaveFiles = GetTracker().GetOption10Enabled()
            My.Settings.DiscRipperBitRate = GetTracker().GetSearchText()
            My.Settings.DiscRipperLastDeviceLetter = GetTracker().GetLastFolder()
            ' The tracker is disposed and then cleared, so a later call finds Nothing and skips
            ' the whole block.
            GetTracker().Dispose()
            SetTracker(Nothing)
        End If
    End Sub

#End Region

End Class
