' Holds the main window's menu and toolbar handlers. Many of them pass a click straight to one
' form routine. The rest check for an empty or unselected tagging list, confirm clears, flip
' option flags and saved settings, open dialogs and font pickers, or launch web links. Every clear
' goes through the same steps: the list's suspended flag, the player control's Reset, and
' SetAnchorIndex(0) with ClearTagFields(False). OptionsShowToolTips is read by
' LoadAlbumLookupSettings when it builds the album lookup presenter and written by ToggleToolTips,
' while ListViewFont is set by ChooseListViewFont and reapplied by ApplyListFonts.
Partial Class frmMainForm
    Inherits Form

    ''' <summary>
    ''' Reapplies the stored ListViewFont and LyricsFont to their controls, so a font chosen
    ''' earlier, for example through ChooseListViewFont, shows up again on these controls.
    ''' </summary>
    Private Sub ApplyListFonts()
        GetPlayListView().Font = ListViewFont
        GetLyricsWindow().GetTextControl().Font = LyricsFont
    End Sub


    Private Sub LoadAlbumLookupSettings()
        ' Creates a new presenter and registers it through SetBrowser; every later GetBrowser()
        ' call in this method and in ToggleToolTips works on this instance.
        SetBrowser(New AlbumLookupPresenter(StringDecryptor.DecryptString(493757217)))

        ' Starts the presenter's tool-tip flag from the saved setting, so it matches the state
        ' that ToggleToolTips last persisted.
        GetBrowser().SetFormFlag(SettingsHolder.Settings().OptionsShowToolTips)
        ' An empty saved size or location is skipped, so the presenter keeps its own defaults, for
        ' example on a first run with nothing stored.
        If Not SettingsHolder.Settings().AlbumLookupFormSize.IsEmpty Then GetBrowser().SetSize(SettingsHolder.Settings().AlbumLookupFormSize)
        If Not SettingsHolder.Settings().AlbumLookupFormLocation.IsEmpty Then GetBrowser().SetLocation(SettingsHolder.Settings().AlbumLookupFormLocation)
        ' A saved Minimized state is restored as Normal, so the lookup window never reopens
        ' minimized; Normal and Maximized are restored unchanged.
        If SettingsHolder.Settings().AlbumLookupWindowState <> FormWindowState.Minimized Then
            GetBrowser().SetWindowState(SettingsHolder.Settings().AlbumLookupWindowState)
        Else
            GetBrowser().SetWindowState(FormWindowState.Normal)
        End If
        ' The saved splitter position is passed as is to SetSelectedIndex.
        GetBrowser().SetSelectedIndex(SettingsHolder.Settings().AlbumLookupTrackListSplitterPosition)
    End Sub


    ''' <summary>
    ''' Runs DownloadTextContent on a new thread and returns at once without waiting for it.
    ''' </summary>
    Private Sub StartBackgroundWork()
        ' IsBackground is not set, so this is a foreground thread, and the process stays alive
        ' until DownloadTextContent returns.
        Dim launchThread As New Threading.Thread(AddressOf DownloadTextContent)
        launchThread.Start()
    End Sub


    ''' <summary>
    ''' Performs the same action as HandleUndoCommand.
    ''' </summary>
    Private Sub HandleExitCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFilesToList()
    End Sub


    ''' <summary>
    ''' Adds a folder's files to the list when this command is raised.
    ''' </summary>
    Private Sub HandleSaveCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFolderToList()
    End Sub

    ''' <summary>
    ''' Performs the same action as HandleRevertCommand.
    ''' </summary>
    Private Sub HandleRenameCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFiles()
    End Sub


    ''' <summary>
    ''' Opens a folder when this command is raised.
    ''' </summary>
    Private Sub HandleReloadCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFolder()
    End Sub


    ''' <summary>
    ''' Performs the same action as HandleEditCommand and HandleRedoCommand.
    ''' </summary>
    Private Sub HandleRefreshCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowFolderBrowser()
    End Sub


    Private Sub HandleCopyCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveSelectedTags()
    End Sub

    ''' <summary>
    ''' Performs the same action as HandleSelectCommand.
    ''' </summary>
    Private Sub HandleFindCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tmpAux As Integer = SaveAllTags()


    End Sub


    Private Sub HandleSortCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyCheckedTracks()
    End Sub


    ''' <summary>
    ''' Handles three cases. An empty list only shows a notice. A suspended list offers to undo the
    ''' earlier changes. Otherwise the user confirms a reload from current metadata. Answering No in
    ''' either prompt leaves the list untouched.
    ''' </summary>
    Private Sub ClearTaggingList(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetPlayListView().Items.Count = 0 Then
            MsgBox("There are no files loaded in the tagging list.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If AppGlobals.MainForm.GetPlayListView().IsSuspended() Then
            If MsgBox("You have made changes to tagging data in a preceding step." & vbNewLine & vbNewLine & _
                   "Do you want to undo the changes and reload the original data?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                ' Answering Yes clears the suspended flag and resets the player control before the
                ' list is cleared below.
                AppGlobals.MainForm.GetPlayListView().SetSuspended(False)
                GetPlayerControl().Reset()
            End If
        Else
            If MsgBox("The file(s) on the tagging list will be reloaded from their current metadata." & vbNewLine & vbNewLine & _
                    "Do you want to continue?", MsgBoxStyle.YesNo, "Load tagging list from current metadata") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        GetPlayListView().Items.Clear()
        ' The list's file count (anchorIndex, read by the trial cap) is reset together with the
        ' cleared items.
        AppGlobals.MainForm.GetPlayListView().SetAnchorIndex(0)

        ' Runs on both confirmation paths, after the items are cleared.
        ClearTagFields(False)
    End Sub


    Private Sub RemoveSelectedItems(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetMainFileList().Items.Count = 0 Then
            MsgBox("There are no files loaded in the tagging list.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim lvi As ListViewItem

        ' BeginUpdate and EndUpdate stop the list from repainting once per removed item.
        GetMainFileList().BeginUpdate()

        For Each lvi In GetMainFileList().SelectedItems
            lvi.Remove()
        Next

        GetMainFileList().EndUpdate()

        ' After the last item is removed, the list-dependent buttons and the picture are hidden,
        ' and the list's file count (anchorIndex, read by the trial cap) returns to 0.
        If GetMainFileList().Items.Count = 0 Then
            ' Hiding the multi-panel button here matches UpdateTabVisibility, which only shows
            ' that button while the second button is visible.
            GetSecondButton().Visible = False
            GetMultiPanelButton().Visible = False
            GetFirstPictureBox().Image = Nothing
            AppGlobals.MainForm.GetMainFileList().SetAnchorIndex(0)
        End If

        ' Lets pending window messages, such as repaints after the removal, run before the handler
        ' returns.
        Application.DoEvents()
    End Sub


    Private Sub CloseMainForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Selects every item and then moves focus to the list, so the selection is visible and the
    ''' list takes keyboard input; HandleListFocusCommand does the same.
    ''' </summary>
    Private Sub HandleFocusCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectAllItems()
        GetPlayListView().Focus()
    End Sub


    ''' <summary>
    ''' Selects each item in turn and calls DoEvents after each one, so the list repaints as the
    ''' selection grows; with 500 items that means 500 message-pump passes.
    ''' </summary>
    Private Sub SelectAllItems(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetMainFileList().Items.Count = 0 Then
            MsgBox("There are no files loaded in the tagging list.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim lvi As New ListViewItem

        If GetMainFileList().Items.Count > 0 Then
            For Each lvi In GetMainFileList().Items
                lvi.Selected = True
                Application.DoEvents()
            Next
        End If
    End Sub


    ''' <summary>
    ''' Does nothing when the player control reports no changes.
    ''' </summary>
    Private Sub ApplyTagsToSelection(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetPlayerControl().GetHasChanges() Then
            Dim list As ListView = GetPlayListView()
            ' UndoLastChange gets the current list view.
            GetPlayerControl().UndoLastChange(list)
            ' The same view is handed back to SetPlayListView, so it must be a ReorderableListView
            ' or CType throws an InvalidCastException.
            SetPlayListView(CType(list, ReorderableListView))
        End If
    End Sub


    ''' <summary>
    ''' Flips the menu check mark and keeps Options.ThirdFlag equal to it; ToggleFileList and
    ''' TogglePreview follow the same pattern for FirstFlag and SecondFlag.
    ''' </summary>
    Private Sub ToggleHeaderBar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not GetClickItem08().Checked Then
            GetClickItem08().Checked = True
            Options.ThirdFlag = True
        Else
            GetClickItem08().Checked = False
            Options.ThirdFlag = False
        End If
    End Sub


    Private Sub HandleLookupCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowColumnVisibility()
    End Sub


    ''' <summary>
    ''' The menu check mark is the source of truth for tool tips. Each branch updates the shared
    ''' binder, the lyrics window and the album lookup presenter, then stores the new value in
    ''' settings, where LoadAlbumLookupSettings reads it next time.
    ''' </summary>
    Private Sub ToggleToolTips(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetClickItem11().Checked Then
            GetClickItem11().Checked = False
            ToolTipBinder.ClearToolTips()
            GetLyricsWindow().ShowToolTips = False
            GetBrowser().SetFormFlag(False)
            SettingsHolder.Settings().OptionsShowToolTips = False
        Else
            GetClickItem11().Checked = True
            ToolTipBinder.ApplyToolTips()
            GetLyricsWindow().ShowToolTips = True
            GetBrowser().SetFormFlag(True)
            SettingsHolder.Settings().OptionsShowToolTips = True
        End If
    End Sub


    Private Sub ToggleFileList(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not GetMenuItemFifteen().Checked Then
            GetMenuItemFifteen().Checked = True
            Options.FirstFlag = True
        Else
            GetMenuItemFifteen().Checked = False
            Options.FirstFlag = False
        End If
    End Sub


    Private Sub TogglePreview(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not GetMenuItemSeventeen().Checked Then
            GetMenuItemSeventeen().Checked = True
            Options.SecondFlag = True
        Else
            GetMenuItemSeventeen().Checked = False
            Options.SecondFlag = False
        End If
    End Sub


    Private Sub ShowSeparatorCharsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmGlobalSeparatorChars
        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' The colors and grid-line choice are read from the dialog only when it was not cancelled, so
    ''' cancelling keeps the current look.
    ''' </summary>
    Private Sub ShowListViewColorsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmSetListViewColors
        frm.ShowDialog()
        If Not frm.WasCancelled Then
            GetPlayListView().BackColor = frm.ListViewBgColor
            GetPlayListView().ForeColor = frm.ListViewFgColor
            GetPlayListView().GridLines = frm.ShowGridLines
        End If
    End Sub


    Private Sub ChooseListViewFont(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' _activeControl is assigned before SelectFont runs, and the list's current font is passed
        ' in as the starting choice.
        _activeControl = GetPlayListView()
        ' The chosen font is stored in ListViewFont as well as applied, so ApplyListFonts can
        ' reapply it later.
        ListViewFont = SelectFont(_activeControl.Font)
        GetPlayListView().Font = ListViewFont
    End Sub


    Private Sub ShowMaxUndoLevelsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmSetMaxUndoLevels
        frm.ShowDialog()
        frm = Nothing
    End Sub


    Private Sub ChooseControlFont(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' OrElse short-circuits, so GetTreeControl is only called when the explorer exists; if
        ' either one is Nothing, a notice is shown and no font dialog opens.
        If GetFileExplorer() Is Nothing OrElse GetFileExplorer().GetTreeControl() Is Nothing Then
            MsgBox("Cannot carry out this action.  Single-track tagging controls are not available.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        _activeControl = GetFileExplorer().GetTreeControl()
        BrowserFont = SelectFont(_activeControl.Font)
        ' The tree control is cast to Control before its Font is set.
        CType(GetFileExplorer().GetTreeControl(), Control).Font = BrowserFont
    End Sub

    Private Sub HandleStatusCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReloadTags()
    End Sub


    ''' <summary>
    ''' Needs at least one loaded item and one selected item, each checked with its own message.
    ''' Only the first selected item is used, even when several are selected.
    ''' </summary>
    Private Sub OpenSelectedTrackItem(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetPlayListView().Items.Count = 0 Then
            MsgBox("There are no files loaded in the tagging list.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If GetPlayListView().SelectedItems.Count = 0 Then
            MsgBox("You need to select one (or more) track(s) from the tagging list before you can run this command.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The file path is read from the cell under the full-file-name column, found by that
        ' column's Index.
        ShowLyricsForTrack(GetPlayListView().SelectedItems(0).SubItems(GetTaggingFullFileNameColumn().Index).Text)
    End Sub


    Private Sub HandleTrimCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToggleArtworkWindow()
    End Sub


    Private Sub HandleEditCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowFolderBrowser()
    End Sub

    Private Sub HandleMoveCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToggleSidePanel()
    End Sub


    Private Sub HandleCompareCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetListViewSorter()
    End Sub


    ''' <summary>
    ''' Tries to start the stored key with the shell. If there is no key, or if Process.Start
    ''' throws, pth is set to True and a fallback dialog is shown instead.
    ''' </summary>
    Private Sub OpenHelpLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim pth As Boolean = False
        Dim pth1 As New DatabaseKeyStore

        If pth1.HasKey() Then
            Try
                Process.Start(pth1.GetKey())
            Catch excp As Exception
                pth = True
            End Try
        Else
            pth = True
        End If

        If pth Then
            ' The message is built from the entry-point path joined with two decoded strings. The
            ' dialog gets a fixed 460 by 210 size, a single button and no don't-show-again box.
            Dim dlg As New ConfirmDialog(AppGlobals._paths.GetEntryPointPath() & StringDecryptor.DecryptString(493807920) & AppGlobals._paths.GetEntryPointPath() & StringDecryptor.DecryptString(493809356), "Version Info", False)
            dlg.SetDesignWidth(460)
            dlg.SetDesignHeight(210)
            dlg.SetShowDontShowAgain(False)
            dlg.SetSingleButton(True)
            dlg.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Any exception from Process.Start becomes one generic message; the support, donation and
    ''' homepage handlers do the same.
    ''' </summary>
    Private Sub OpenProjectLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(AppGlobals._paths.GetProjectUrl())
        Catch exc As Exception
            MsgBox("Cannot launch your browser.", MsgBoxStyle.OkOnly)
        End Try
    End Sub


    Private Sub HandleExportCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckForUpdatesOnStartup()
    End Sub


    Private Sub HandleImportCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RegisterApplication()
    End Sub


    Private Sub OpenSupportLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(AppGlobals._paths.GetSupportUrl())
        Catch exc As Exception
            MsgBox("Cannot launch your browser.", MsgBoxStyle.OkOnly)
        End Try
    End Sub


    Private Sub OpenDonationLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(AppGlobals._paths.GetDonationUrl())
        Catch exc As Exception
            MsgBox("Cannot launch your browser.", MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' Has an empty body, so the click it is bound to has no effect.
    ''' </summary>
    Private Sub HandleNoOpClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ShowAboutDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New frmAbout()
        dlg.ShowDialog()
    End Sub


    Private Sub OpenHomepageLink(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(AppGlobals._paths.GetHomepageUrl())
        Catch exc As Exception
            MsgBox("Cannot launch your browser.", MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' Compares the selected tab with the known pages by Name. Or evaluates all four comparisons,
    ''' not just the first match. A tab matching neither branch leaves every item's visibility as it
    ''' was.
    ''' </summary>
    Private Sub UpdateTabVisibility()
        If GetMainTabControl().SelectedTab.Name = GetFirstTabPage().Name Or GetMainTabControl().SelectedTab.Name = GetSecondTabPage().Name Or _
            GetMainTabControl().SelectedTab.Name = GetFourthTabPage().Name Or GetMainTabControl().SelectedTab.Name = GetMainTab().Name Then

            GetRulesAddItem().Visible = True
            GetClickItem01().Visible = True
            GetClickItem03().Visible = True
            GetClickItem04().Visible = True
            GetClickItem05().Visible = True
            GetClickItem06().Visible = True

            GetMultiPanelButton().Visible = False
            GetTemplateSeparator().Visible = False

            GetSingleTemplateItem().Visible = False
            GetAutoTemplateItem().Visible = False

            GetClickItem07().Visible = True
            GetRulesSeparatorItem().Visible = False
        ElseIf GetMainTabControl().SelectedTab.Name = GetThirdTabPage().Name Then
            GetRulesAddItem().Visible = False
            GetClickItem01().Visible = False
            GetClickItem03().Visible = False
            GetClickItem04().Visible = False
            GetClickItem05().Visible = False
            GetClickItem06().Visible = False
            ' The multi-panel button is shown on the third tab only while the second button is
            ' visible; RemoveSelectedItems hides both once the list is empty.
            If GetSecondButton().Visible Then
                GetMultiPanelButton().Visible = True
            End If
            GetTemplateSeparator().Visible = True

            GetSingleTemplateItem().Visible = True
            GetAutoTemplateItem().Visible = True

            GetClickItem07().Visible = False
            GetRulesSeparatorItem().Visible = True
        End If
    End Sub


    Private Sub HandleRevertCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFiles()
    End Sub


    Private Sub HandleUndoCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFilesToList()
    End Sub


    Private Sub RunPendingTagWork()
        GetViewController().Search()
    End Sub


    Private Sub RunPendingRenameWork()
        GetPlaylistController().Start()
    End Sub


    Private Sub HandleRedoCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowFolderBrowser()
    End Sub


    Private Sub HandleListFocusCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectAllItems()
        GetPlayListView().Focus()
    End Sub


    Private Sub HandleSelectCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tmpAux As Integer = SaveAllTags()
    End Sub


    Private Sub HandleSettingsCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReloadTags()
    End Sub


    ''' <summary>
    ''' Sets doClear in one of three branches and clears in one place at the end. A suspended list
    ''' still asks to undo its changes. Otherwise the confirm dialog appears only while
    ''' ConfirmClearTaggingList is on, and when it is off the list is cleared without asking.
    ''' </summary>
    Private Sub ClearListWithConfirmation(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetPlayListView().Items.Count = 0 Then
            MsgBox("There are no files loaded in the tagging list.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim doClear As Boolean = False

        If AppGlobals.MainForm.GetPlayListView().IsSuspended() Then
            If MsgBox("You have made changes to tagging data in a preceding step." & vbNewLine & vbNewLine & _
                   "Do you want to undo the changes and reload the original data?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            AppGlobals.MainForm.GetPlayListView().SetSuspended(False)
            GetPlayerControl().Reset()
            doClear = True
        ElseIf SettingsHolder.Settings().ConfirmClearTaggingList Then
            ' The message and title come from decoded strings, and the dialog is fixed at 325 by
            ' 145.
            Dim dlg As New ConfirmDialog(StringDecryptor.DecryptString(493809592), StringDecryptor.DecryptString(493809604), False)
            dlg.SetDesignWidth(325)
            dlg.SetDesignHeight(145)
            dlg.SetShowDontShowAgain(True)
            dlg.ShowDialog()
            If dlg.GetResult() = ConfirmChoice.Yes Then
                doClear = True
            End If
            ' The don't-show-again choice is saved right away, whatever the answer. Choosing No
            ' with the box ticked keeps the list now, but the next clear runs without a prompt.
            If dlg.GetDontShowAgainChecked() Then
                SettingsHolder.Settings().ConfirmClearTaggingList = False
                SettingsHolder.Settings().Save()
            End If
        Else
            doClear = True
        End If

        ' The same steps as ClearTaggingList: empty the items, reset the anchor index to 0, then
        ' clear the tag fields.
        If doClear Then
            GetPlayListView().Items.Clear()
            AppGlobals.MainForm.GetPlayListView().SetAnchorIndex(0)
            ClearTagFields(False)
        End If
    End Sub


    ''' <summary>
    ''' This handler and the ones after it each pass the click to one tag-editing routine, one
    ''' routine per handler.
    ''' </summary>
    Private Sub HandlePasteCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditArtistTags()
    End Sub


    Private Sub HandleCutCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditAlbumArtistTags()
    End Sub


    Private Sub HandleZoomInCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditAlbumTags()
    End Sub


    Private Sub HandleZoomOutCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditTrackTitleTags()
    End Sub


    Private Sub HandleResetCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditComposersTags()
    End Sub


    Private Sub HandleApplyCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditGenreTags()
    End Sub


    Private Sub HandleDiscardCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditTagComments()
    End Sub


    Private Sub HandleNextCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditMultipleTags()
    End Sub


    Private Sub HandlePreviousCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EditTagGrouping()
    End Sub


    ''' <summary>
    ''' Applies the trim options to the selected tracks when this command is raised.
    ''' </summary>
    Private Sub HandleNumberingCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyTrimOptionsToSelection()
    End Sub


    Private Sub HandleCaseCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyTagsWithFirstOptions()
    End Sub


    Private Sub HandleCleanupCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyTagsWithSecondOptions()
    End Sub


    ''' <summary>
    ''' Applies a tag prefix or suffix when this command is raised.
    ''' </summary>
    Private Sub HandleDeleteCommand(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyTagPrefixOrSuffix()
    End Sub

End Class
