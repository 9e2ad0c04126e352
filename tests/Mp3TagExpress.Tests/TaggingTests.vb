' The tagging tab's jobs through the program's own classes, on real MP3 files made at run time
' with Debian's sox and lame in a temporary folder. Needs a display (xvfb-run) and MONO_IOMAP=all
' for the code's backslash paths.
Imports System.Diagnostics
Imports System.Reflection

Public Class TaggingTests

    Private Shared Sub Run(ByVal exe As String, ByVal args As String)
        Dim p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .CreateNoWindow = True})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    ''' <summary>
    ''' Makes a half-second MP3 at path; lameTags are lame's tag options ("" for a file without tags).
    ''' </summary>
    Private Shared Function MakeMp3(ByVal path As String, ByVal lameTags As String) As String
        Dim wav As String = path & ".wav"
        Run("sox", "-n -r 22050 -c 1 """ & wav & """ synth 0.5 sine 440")
        Run("lame", "--quiet " & lameTags & " """ & wav & """ """ & path & """")
        File.Delete(wav)
        Return path
    End Function

    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "mp3te_tagging_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' A main form as the program makes it, its tagging list filled from dir the way AddFolderToList
    ''' does (FileLoader, subfolders included). Returns the rows that are files, not folder headers.
    ''' </summary>
    Private Shared Function LoadFolder(ByVal dir As String, Optional ByVal pattern As String = "*.mp3") As List(Of ListViewItem)
        AppGlobals._paths = New AppPaths()
        AppGlobals._licenseChecker = New TrialLicense()
        AppGlobals._sharedState = New FileLoadErrorLog()
        AppGlobals.MainForm = New frmMainForm()
        Dim f As frmMainForm = AppGlobals.MainForm
        Dim lv As ListView = f._fileTaggingListView
        Dim handle As IntPtr = lv.Handle
        ' The undo depth the main form's start sets from the settings.
        f._taggingUndoManager.SetMaxUndoLevels(SettingsHolder.Settings.OptionsMaxUndoLevels)
        Dim loader As New FileLoader(lv, dir, pattern, True, False, False)
        loader.Search()
        lv.Items.AddRange(CType(loader.GetItems().ToArray(GetType(ListViewItem)), ListViewItem()))
        Return lv.Items.Cast(Of ListViewItem)().Where(Function(r) Not f.IsRowHeader(r)).ToList()
    End Function

    ''' <summary>
    ''' Runs action while a timer hands each dialog it opens to onDialog (which must close it).
    ''' </summary>
    Private Shared Sub WithDialogs(ByVal action As Action, ByVal onDialog As Action(Of Form))
        Dim busy As Boolean = False
        Dim tmr As New Timer() With {.Interval = 150}
        AddHandler tmr.Tick, Sub()
                                 If busy Then Exit Sub
                                 busy = True
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If frm IsNot AppGlobals.MainForm AndAlso frm.Visible AndAlso frm.Modal Then onDialog(frm)
                                 Next
                                 busy = False
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text).
    ''' </summary>
    Private Shared Function MessageText(ByVal frm As Form) As String
        Dim fi As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, Nothing, CStr(fi.GetValue(frm)))
    End Function

    <Fact>
    Public Sub AddFolderLoadsSubfoldersWithTheirTagsAndFileNames()
        Dim dir As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        MakeMp3(Path.Combine(dir, "top.mp3"), "--ta ""Top Artist""")
        MakeMp3(Path.Combine(dir, "sub", "inner.mp3"), "--ta ""Inner Artist""")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        Dim f As frmMainForm = AppGlobals.MainForm
        Assert.Equal({"Inner Artist", "Top Artist"}, rows.Select(Function(r) r.SubItems(f._taggingArtistColumn.Index).Text).OrderBy(Function(s) s).ToArray())
        Assert.Equal({"inner.mp3", "top.mp3"}, rows.Select(Function(r) r.SubItems(f._taggingFileNameColumn.Index).Text).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub EditingTheArtistOfTwoRowsAndSavingWritesBothFiles()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "a.mp3"), "--ta ""Old A""")
        MakeMp3(Path.Combine(dir, "b.mp3"), "--ta ""Old B""")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        Dim f As frmMainForm = AppGlobals.MainForm
        rows.ForEach(Sub(r) r.Selected = True)
        Dim editor As New TrackListEditor(f._fileTaggingListView.SelectedItems)
        editor.SetArtist("New Artist")
        editor.ApplyPendingEdits()
        Assert.Equal(2, f.SaveAllTags())
        For Each row As ListViewItem In rows
            Assert.Equal("New Artist", TagLib.File.Create(row.SubItems(f._taggingFullFileNameColumn.Index).Text).Tag.FirstPerformer)
        Next
    End Sub

    <Fact>
    Public Sub MultiEditOfOneRowCommitsTrackTitleAndComposersToTheFile()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "a.mp3"), "--ta X --tt Old --tn 1")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        Dim f As frmMainForm = AppGlobals.MainForm
        rows(0).Selected = True
        WithDialogs(Sub() f._taggingMultiEditCommonTagsMenuItem.PerformClick(),
                    Sub(dlg)
                        Dim frm As frmEditTagMulti = CType(dlg, frmEditTagMulti)
                        frm.TrackNumberTextBox.Text = "7"
                        frm.TrackTitleTextBox.Text = "New Title"
                        frm.ComposersTextBox.Text = "New Composer"
                        frm.OkButton.PerformClick()
                        frm.CancelButton.PerformClick()
                    End Sub)
        Assert.Equal(1, f.SaveAllTags())
        Dim tag As TagLib.Tag = TagLib.File.Create(Path.Combine(dir, "a.mp3")).Tag
        Assert.Equal(7UI, tag.Track)
        Assert.Equal("New Title", tag.Title)
        Assert.Equal("New Composer", tag.FirstComposer)
    End Sub

    <Fact>
    Public Sub RenameSelectedFileMovesTheFileAndItsRow()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "x.mp3"), "--ta X")
        MakeMp3(Path.Combine(dir, "y.mp3"), "--ta X")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        Dim f As frmMainForm = AppGlobals.MainForm
        Dim other As String = rows(1).SubItems(f._taggingFileNameColumn.Index).Text
        rows(0).Selected = True
        rows(0).Focused = True
        ' Apply renames the shown row's file and moves the dialog to the next row; closing then
        ' renames nothing more.
        WithDialogs(Sub() f._taggingRenameSelectedFileMenuItem.PerformClick(),
                    Sub(dlg)
                        Dim frm As frmRenameFile = CType(dlg, frmRenameFile)
                        frm.txtFileName.Text = "new.mp3"
                        frm.btnApply.PerformClick()
                        frm.Close()
                    End Sub)
        Assert.Equal({"new.mp3", other}, Directory.GetFiles(dir).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(s) s).ToArray())
        Assert.Equal("new.mp3", rows(0).SubItems(f._taggingFileNameColumn.Index).Text)
    End Sub

    ''' <summary>
    ''' Closing the rename window with an edited name asks whether to lose the change; Yes renames
    ''' nothing.
    ''' </summary>
    <Fact>
    Public Sub RenameWindowClosedAnsweringYesToLoseTheChangeRenamesNothing()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "x.mp3"), "--ta X")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        Dim f As frmMainForm = AppGlobals.MainForm
        rows(0).Selected = True
        rows(0).Focused = True
        Dim asked As Integer = 0
        WithDialogs(Sub() f._taggingRenameSelectedFileMenuItem.PerformClick(),
                    Sub(dlg)
                        Dim frm As frmRenameFile = TryCast(dlg, frmRenameFile)
                        If frm Is Nothing Then
                            asked += 1
                            dlg.AcceptButton.PerformClick()
                        ElseIf frm.txtFileName.Text <> "new.mp3" Then
                            frm.txtFileName.Text = "new.mp3"
                            frm.BeginInvoke(New MethodInvoker(AddressOf frm.Close))
                        End If
                    End Sub)
        Assert.Equal(1, asked)
        Assert.Equal({"x.mp3"}, Directory.GetFiles(dir).Select(Function(p) Path.GetFileName(p)).ToArray())
        Assert.Equal("x.mp3", rows(0).SubItems(f._taggingFileNameColumn.Index).Text)
    End Sub

    ''' <summary>
    ''' Open in explorer hands the selected track's folder to Explorer, whose stand-in (stubs/ on
    ''' the PATH) adds each call as a line to ~/opened.log.
    ''' </summary>
    <Fact>
    Public Sub OpenInExplorerHandsTheTracksFolderToExplorer()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "a.mp3"), "--ta X")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir)
        rows(0).Selected = True
        Dim log As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "opened.log")
        Dim before As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        AppGlobals.MainForm._taggingListOpenInExplorerMenuItem.PerformClick()
        Dim deadline As Date = Date.Now.AddSeconds(10)
        While (Not File.Exists(log) OrElse File.ReadAllLines(log).Length = before) AndAlso Date.Now < deadline
            Threading.Thread.Sleep(200)
        End While
        Assert.Equal({"explorer /sw=0 " & dir}, File.ReadAllLines(log).Skip(before).ToArray())
    End Sub

    <Fact>
    Public Sub AppendDialogRefusesAnEmptyTextWithItsMessage()
        Dim messages As New List(Of String)
        Using dlg As New AppendTextForm(AppendTextForm.AppendMode.Artist)
            dlg.Show()
            dlg.txtValueToAppend.Text = String.Empty
            WithDialogs(Sub() dlg.btnOk.PerformClick(),
                        Sub(box)
                            messages.Add(MessageText(box))
                            box.Close()
                        End Sub)
            Assert.Equal({"Please insert text to append."}, messages.ToArray())
            Assert.True(dlg.Visible)
            Assert.NotEqual(AppendTextForm.DialogOutcome.Append, dlg.GetOutcome())
        End Using
    End Sub

    ''' <summary>
    ''' With nothing on the clipboard, Paste Artist, Title (parts in turn) and Album artist (into rows,
    ''' as the list holds two) each show their message and leave the rows as they were.
    ''' </summary>
    <Fact>
    Public Sub PasteWithAnEmptyClipboardChangesNothing()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "a.mp3"), "--ta ""Keep Me"" --tt ""Keep Title""")
        MakeMp3(Path.Combine(dir, "b.mp3"), "--ta Other")
        Dim rows As List(Of ListViewItem) = LoadFolder(dir).OrderBy(Function(r) r.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text).ToList()
        Dim f As frmMainForm = AppGlobals.MainForm
        Dim status As String = rows(0).SubItems(f._taggingStatusColumn.Index).Text
        rows(0).Selected = True
        Clipboard.Clear()
        Dim shown As Integer = 0
        For Each item As ToolStripMenuItem In {f._taggingPasteArtistMenuItem, f._taggingPasteTitleMenuItem, f._taggingPasteAlbumArtistMenuItem}
            WithDialogs(Sub() item.PerformClick(),
                        Sub(box)
                            shown += 1
                            box.Close()
                        End Sub)
        Next
        Assert.Equal(3, shown)
        Assert.Equal("Keep Me", rows(0).SubItems(f._taggingArtistColumn.Index).Text)
        Assert.Equal("Keep Title", rows(0).SubItems(f._taggingTitleColumn.Index).Text)
        Assert.Equal(status, rows(0).SubItems(f._taggingStatusColumn.Index).Text)
    End Sub

    <Fact>
    Public Sub CopyOfSeveralRowsPutsOneLinePerRowWithNoLineBreakAfterTheLast()
        Dim dir As String = NewFolder()
        MakeMp3(Path.Combine(dir, "a.mp3"), "--ta ArtA --tt TitleA")
        MakeMp3(Path.Combine(dir, "b.mp3"), "--ta ArtB --tt TitleB")
        For Each row As ListViewItem In LoadFolder(dir)
            row.Selected = True
        Next
        Dim f As frmMainForm = AppGlobals.MainForm
        f._taggingCopyTitleMenuItem.PerformClick()
        Assert.Equal("TitleA" & vbCrLf & "TitleB", Clipboard.GetText())
        f._taggingCopyArtistMenuItem.PerformClick()
        Assert.Equal("ArtA" & vbCrLf & "ArtB", Clipboard.GetText())
        f._taggingCopyFileNameMenuItem.PerformClick()
        Assert.Equal("a" & vbCrLf & "b", Clipboard.GetText())
        f._taggingCopyComposersMenuItem.PerformClick()
        Assert.False(Clipboard.GetText().EndsWith(vbLf))
    End Sub

    <Fact>
    Public Sub Mp3WithoutId3v2LoadsAndOnlyAnUntaggedFileHasNoTags()
        Dim dir As String = NewFolder()
        Dim v1 As New TagEditor(MakeMp3(Path.Combine(dir, "v1.mp3"), "--id3v1-only --ta ""Only V1"""), ".mp3")
        v1.ReadTags()
        Assert.Equal(String.Empty, v1.GetErrorMessage())
        Assert.Equal("Only V1", v1.GetArtist())
        Assert.False(v1.HasNoTags())
        Dim bare As New TagEditor(MakeMp3(Path.Combine(dir, "bare.mp3"), ""), ".mp3")
        bare.ReadTags()
        Assert.True(bare.HasNoTags())
    End Sub

    <Fact>
    Public Sub RemoveLyricsClearsThemFromAFileWithoutId3v1()
        Dim dir As String = NewFolder()
        Dim flac As String = Path.Combine(dir, "a.flac")
        Run("sox", "-n -r 22050 -c 1 """ & flac & """ synth 0.5 sine 440")
        Dim tagFile As TagLib.File = TagLib.File.Create(flac)
        tagFile.Tag.Lyrics = "Some words"
        tagFile.Save()
        Dim rows As List(Of ListViewItem) = LoadFolder(dir, "*.flac")
        rows(0).Selected = True
        WithDialogs(Sub() AppGlobals.MainForm._taggingListRemoveLyricsMenuItem.PerformClick(),
                    Sub(dlg) dlg.AcceptButton.PerformClick())
        Assert.True(String.IsNullOrEmpty(TagLib.File.Create(flac).Tag.Lyrics))
    End Sub

    <Fact>
    Public Sub FileSearcherEntersSubfoldersOnlyWhenAsked()
        Dim dir As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        File.WriteAllText(Path.Combine(dir, "top.mp3"), "x")
        File.WriteAllText(Path.Combine(dir, "sub", "inner.mp3"), "x")
        Dim all As New FileSearcher()
        all.StartSearch(dir, "*.mp3", Nothing, True)
        Assert.Equal(2, all.GetFiles().Count)
        Dim topOnly As New FileSearcher()
        topOnly.StartSearch(dir, "*.mp3", Nothing, False)
        Assert.Equal(1, topOnly.GetFiles().Count)
    End Sub

End Class
