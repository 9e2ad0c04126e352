' Handles the main form's tagging commands, most of which pass a click straight to one tag,
' status, rename, folder or artwork routine. A few handlers do their own work, and they all read
' the playlist list view. They find a track's file through the full-file-name column of the first
' selected row, and they guard with a message or an early exit when the list or the selection is
' empty. ClearTagFields blanks the detail labels and the preview picture box, and when asked it
' also stops the list control and resets the tagging play button. Several separate commands reach
' the same routine, so changing that routine changes every command wired to it.
Partial Public Class frmMainForm
    Inherits Form

    ''' <summary>
    ''' Resets the tag display. When clearSources is True it also stops the tagging player and shows
    ''' its play button as stopped. The labels and preview image are blanked either way,
    ''' so False keeps the loaded sources and clears only what is shown.
    ''' </summary>
    Private Sub ClearTagFields(ByVal clearSources As Boolean)
        If clearSources Then
            ' The list control is stopped before the play button is set to not playing, so the
            ' button change follows an actual stop rather than announcing one that has not
            ' happened yet.
            GetListControl().Stop()
            GetTagSourcePrimary().SetPlaying(False)
        End If

        ' Labels are set to String.Empty rather than Nothing, so code that later reads their Text
        ' gets an empty string and no null check is needed.
        GetTitleLabel().Text = String.Empty
        GetLabelThree().Text = String.Empty
        GetLabelTwo().Text = String.Empty
        GetLabelOne().Text = String.Empty
        GetDurationLabel2().Text = String.Empty
        GetBitrateLabel().Text = String.Empty
        GetCommentLabel().Text = String.Empty
        GetLabel26().Text = String.Empty
        GetLabel28().Text = String.Empty
        ' Only the preview picture box is cleared here, and any Image object it held is not
        ' disposed. Code that set that image still decides what happens to it.
        GetLogoPictureBox().Image = Nothing
        ' The artwork window is touched only while it is visible, so a hidden artwork window keeps
        ' whatever image it last held until something else replaces it.
        If GetArtworkWindow().Visible Then
            GetArtworkWindow().ArtworkImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cancels the pending operation whenever the playlist has no items at all. Selection plays no
    ''' part in this check. For example, with 0 items Cancel becomes True, and with 3 items, none of
    ''' them selected, Cancel becomes False and the operation goes ahead.
    ''' </summary>
    Private Sub CancelCloseWhenListEmpty(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If GetPlayListView().Items.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Cancel is set to False explicitly so that a non-empty list always lets the operation
        ' proceed, even if the arguments arrived with Cancel already set.
        e.Cancel = False

    End Sub

    ''' <summary>
    ''' Each OnCommandNNClick handler is a one-line forwarder that takes no notice of sender or e
    ''' and adds no checks of its own. Any validation of the list or the selection is left to the
    ''' routine it calls.
    ''' </summary>
    Private Sub OnCommand01Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditMultipleTags()
    End Sub

    Private Sub OnCommand02Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditArtistTags()
    End Sub

    Private Sub OnCommand03Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditAlbumArtistTags()
    End Sub

    Private Sub OnCommand04Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditAlbumTags()
    End Sub

    Private Sub OnCommand05Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditTrackTitleTags()
    End Sub

    Private Sub OnCommand06Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditComposersTags()
    End Sub

    Private Sub OnCommand07Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditGenreTags()
    End Sub

    Private Sub OnCommand08Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditTagGrouping()
    End Sub

    Private Sub OnCommand09Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditTagComments()
    End Sub

    ''' <summary>
    ''' ApplyTrimOptionsToSelection is also reached from OnCommand67Click, so two separate commands
    ''' share this behaviour.
    ''' </summary>
    Private Sub OnCommand10Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTrimOptionsToSelection()
    End Sub

    Private Sub OnCommand11Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagsWithFirstOptions()
    End Sub

    Private Sub OnCommand12Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagsWithSecondOptions()
    End Sub

    Private Sub OnCommand13Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPrefixOrSuffix()
    End Sub

    ''' <summary>
    ''' Only the first selected row is used even when several are selected, and its full-file-name
    ''' column supplies the path handed to ShowLyricsForTrack.
    ''' </summary>
    Private Sub EditSelectedItem(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The empty-list check runs before the no-selection check, so an empty playlist gets its
        ' own message instead of the generic no-selection one. Each check shows a message box and
        ' leaves before SelectedItems(0) is indexed, which would fail with no selection.
        If GetPlayListView().Items.Count = 0 Then MsgBox(StringDecryptor.DecryptString(493808012)) : Exit Sub
        If GetPlayListView().SelectedItems.Count = 0 Then MsgBox(StringDecryptor.DecryptString(493808123)) : Exit Sub
        ShowLyricsForTrack(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)

    End Sub

    Private Sub OnCommand14Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveAllTagsWithAdvisory()
    End Sub

    ''' <summary>
    ''' Shares EditRemoveArtwork with OnCommand88Click, so both commands remove artwork the same
    ''' way.
    ''' </summary>
    Private Sub RemoveArtworkClick(ByVal sender As Object, ByVal e As System.EventArgs)
        EditRemoveArtwork()
    End Sub

    Private Sub OnCommand15Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveLyricsWithAdvisory()
    End Sub

    Private Sub OnCommand16Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionB()
    End Sub

    Private Sub OnCommand17Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagL()
    End Sub

    Private Sub OnCommand18Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagM()
    End Sub

    Private Sub OnCommand19Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagN()
    End Sub

    Private Sub OnCommand20Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagO()
    End Sub

    Private Sub OnCommand21Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagP()
    End Sub

    Private Sub OnCommand22Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagQ()
    End Sub

    Private Sub OnCommand23Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagR()
    End Sub

    Private Sub OnCommand24Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagFlagS()
    End Sub

    Private Sub OnCommand25Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseOne()
    End Sub

    Private Sub OnCommand26Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseTwo()
    End Sub

    Private Sub OnCommand27Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ConvertTagCaseTen()
    End Sub

    Private Sub OnCommand28Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TrimSpecialChars()
    End Sub

    Private Sub OnCommand29Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ReplaceTextInTags()
    End Sub

    Private Sub OnCommand30Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetOne()
    End Sub

    Private Sub OnCommand31Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetTwo()
    End Sub

    Private Sub OnCommand32Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetThree()
    End Sub

    Private Sub OnCommand33Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetFour()
    End Sub

    Private Sub OnCommand34Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetFive()
    End Sub

    Private Sub OnCommand35Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetNine()
    End Sub

    Private Sub OnCommand36Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagPresetTen()
    End Sub

    Private Sub OnCommand37Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionX()
    End Sub

    Private Sub OnCommand38Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionY()
    End Sub

    Private Sub OnCommand39Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionZ()
    End Sub

    Private Sub OnCommand40Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagActionA()
    End Sub

    Private Sub OnEmptyHandler01(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand41Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateSelectionStatus()
    End Sub

    Private Sub OnCommand42Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionOne()
    End Sub

    Private Sub OnCommand43Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionTwo()
    End Sub

    Private Sub OnCommand44Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionThree()
    End Sub

    Private Sub OnCommand45Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' CopyArtworkToClipboard is also called from OnCommand86Click and OnCommand92Click, so all
        ' three commands copy artwork identically.
        CopyArtworkToClipboard()
    End Sub

    Private Sub OnCommand46Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionFive()
    End Sub

    Private Sub OnCommand47Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionSix()
    End Sub

    Private Sub OnCommand48Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionSeven()
    End Sub

    Private Sub OnCommand49Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionEight()
    End Sub

    Private Sub OnCommand50Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionNine()
    End Sub

    Private Sub OnCommand51Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionTen()
    End Sub

    Private Sub OnCommand52Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStatusActionEleven()
    End Sub

    Private Sub OnCommand53Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFirst()
    End Sub

    Private Sub OnCommand54Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowSingleOrMultipleStatus()
    End Sub

    Private Sub OnCommand55Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSecond()
    End Sub

    Private Sub OnCommand56Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ValidateStatusAndSet()
    End Sub

    Private Sub OnCommand57Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' PasteClipboardImage is likewise reached from OnCommand87Click and OnCommand93Click.
        PasteClipboardImage()
    End Sub

    Private Sub OnCommand58Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionThird()
    End Sub

    Private Sub OnCommand59Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ConfirmAndSetStatusByName()
    End Sub

    Private Sub OnCommand60Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFourth()
    End Sub

    Private Sub OnCommand61Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionFifth()
    End Sub

    Private Sub OnCommand62Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSixth()
    End Sub

    Private Sub OnCommand63Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SetStatusForSelectionSeventh()
    End Sub

    Private Sub OnCommand64Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyCaseOptionsToSelection()
    End Sub

    Private Sub OnEmptyHandler02(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnEmptyHandler03(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand65Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyFormatOptionsToSelection()
    End Sub

    Private Sub OnCommand66Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyStyleOptionsToSelection()
    End Sub

    Private Sub OnCommand67Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTrimOptionsToSelection()
    End Sub

    Private Sub OnCommand68Click(ByVal sender As Object, ByVal e As System.EventArgs)
        BulkRenameSelectedFiles(String.Empty)
    End Sub

    Private Sub OnCommand69Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RenameSelectedFile()
    End Sub

    Private Sub OnCommand70Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyCompactOptionsToSelection()
    End Sub

    Private Sub OnCommand71Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RenameFilesWithNumbering(0)
    End Sub

    Private Sub OnEmptyHandler04(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand72Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyPadOptionsToSelection()
    End Sub

    Private Sub OnCommand73Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyReplaceOptionsToSelection()
    End Sub

    Private Sub OnCommand74Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyInsertOptionsToSelection()
    End Sub

    Private Sub OnCommand75Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForFirstAction()
    End Sub

    Private Sub OnCommand76Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForSecondAction()
    End Sub

    Private Sub OnCommand77Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyRemoveOptionsToSelection()
    End Sub

    Private Sub OnEmptyHandler05(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand78Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForThirdAction()
    End Sub

    Private Sub OnCommand79Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ChooseFolderForFourthAction()
    End Sub

    Private Sub OnEmptyHandler06(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand80Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DeleteSelectedFiles()
    End Sub

    ''' <summary>
    ''' Opens the folder that holds the first selected track. IsListViewSelection is the guard, so
    ''' nothing happens when there is no selection. The folder comes from that row's full-file-name
    ''' column through Utilities.GetDirectoryPath.
    ''' </summary>
    Private Sub OpenSelectedItemPath(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub
        Dim folderPath As String = Utilities.GetDirectoryPath(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)
        ' A zero-length folder path means no directory could be taken from the file name. In that
        ' case a status message is shown instead of calling OpenInExplorer with an empty path.
        If folderPath.Length > 0 Then
            Utilities.OpenInExplorer(folderPath, True)
        Else
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493812301)
            ' DoEvents lets the status label repaint right away, before the handler returns to the
            ' message loop.
            Application.DoEvents()
        End If
    End Sub

    Private Sub OnCommand81Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyTagsFromSelection()
    End Sub

    Private Sub OnCommand82Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AddSelectedTracks()
    End Sub

    Private Sub OnCommand83Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ReadSelectedTags()
    End Sub

    Private Sub OnCommand84Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FetchLyricsForSelection()
    End Sub

    Private Sub OnEmptyHandler07(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand85Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ToggleArtworkWindow is also the target of OnCommand91Click.
        ToggleArtworkWindow()
    End Sub

    Private Sub OnCommand86Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CopyArtworkToClipboard()
    End Sub

    Private Sub OnCommand87Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PasteClipboardImage()
    End Sub

    Private Sub LoadArtworkPreview(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim artwork As Image = BrowseArtwork()
    End Sub

    ''' <summary>
    ''' Saving needs an image in the preview picture box. Without one, a message is shown and
    ''' nothing is passed on.
    ''' </summary>
    Private Sub SaveArtworkToSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        If GetLogoPictureBox().Image Is Nothing Then MsgBox(StringDecryptor.DecryptString(493774782)) : Exit Sub
        ' The picture box itself, not just its Image, is handed to SaveArtwork on the form held in
        ' AppGlobals.MainForm, so that method reads whatever the box shows at the moment of the
        ' call.
        AppGlobals.MainForm.SaveArtwork(GetLogoPictureBox())
    End Sub

    Private Sub OnCommand88Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EditRemoveArtwork()
    End Sub

    Private Sub OnEmptyHandler08(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCommand89Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ImportSelectedTracks()
    End Sub

    ''' <summary>
    ''' Works only with a selection. It first loads the selected rows into the player control and
    ''' then renames their files from tag text through a TrackListEditor built over those same rows.
    ''' </summary>
    Private Sub ExportSelectedItems(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsListViewSelection(GetPlayListView()) Then Exit Sub
        ' LoadSelection runs before the editor is created, so the player control sees the
        ' selection as it was before any file is renamed.
        GetPlayerControl().LoadSelection(GetPlayListView().SelectedItems)
        ' SelectedItems is a view of the list's current selection and not a snapshot, so the
        ' editor works on the same rows the player control was just given.
        Dim selectedItems As ListView.SelectedListViewItemCollection = GetPlayListView().SelectedItems
        Dim editor As New TrackListEditor(selectedItems)
        editor.RenameFilesFromTagText()
        editor = Nothing
    End Sub

    Private Sub OnCommand90Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveSelectedItems()
    End Sub

    ''' <summary>
    ''' Copies every selected playlist row except row headers into the file list as a new row. The
    ''' new row is built from the playlist's tagging columns by column index, not by position.
    ''' </summary>
    Private Sub CopySelectedItems(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newItem As ListViewItem
        ' Nothing is checked against rows already in the file list, so running this twice on the
        ' same selection adds the same tracks twice.
        For Each item As ListViewItem In GetPlayListView().SelectedItems
            ' Rows that IsRowHeader reports as headers are skipped, so only track rows are copied.
            If Not AppGlobals.MainForm.IsRowHeader(item) Then
                newItem = New ListViewItem()
                ' The series id becomes the new row's main text. Every SubItems.Add after it is
                ' positional, so this order must match the file list's column order: full file
                ' name, file name, artist, album, track number, title, time, has-lyrics, then one
                ' empty cell.
                newItem.Text = item.SubItems(GetTaggingSeriesIdColumn().Index).Text
                newItem.SubItems.Add(item.SubItems(GetTaggingFullFileNameColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingFileNameColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingArtistColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingAlbumColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingTrackNumberColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingTitleColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingTimeColumn().Index).Text)
                newItem.SubItems.Add(item.SubItems(GetTaggingHasLyricsColumn().Index).Text)
                ' The trailing empty cell makes each copied row carry ten cells in all, counting
                ' the main text.
                newItem.SubItems.Add(String.Empty)
                GetFileList().Items.Add(newItem)
                ' Copied rows get a DimGray background and WhiteSmoke text. The colours are set
                ' through the index of the last row in the file list after the Add.
                GetFileList().Items(GetFileList().Items.Count - 1).BackColor = Color.DimGray
                GetFileList().Items(GetFileList().Items.Count - 1).ForeColor = Color.WhiteSmoke
            End If
        Next
    End Sub

    Private Sub OnCommand91Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ToggleArtworkWindow()
    End Sub

    Private Sub OnCommand92Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CopyArtworkToClipboard()
    End Sub

    Private Sub OnCommand93Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PasteClipboardImage()
    End Sub

    Private Sub LoadArtworkFromSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim artwork As Image = BrowseArtwork()
    End Sub

End Class
