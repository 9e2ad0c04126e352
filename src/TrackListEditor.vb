' Edits the rows selected in AppGlobals.MainForm._fileTaggingListView in bulk. Some methods only
' rewrite tag columns and mark the list modified; others rename, move or copy the files on disk
' and then update the file-name and full-path columns to match. Each batch method loops over
' lstSelFiles, passes over rows that AppGlobals.MainForm.IsRowHeader reports, and records a result
' per row in the status column, so a failing file usually leaves the rest of the batch running.
' The Set methods only store a value and raise its flag; nothing reaches the rows until
' ApplyPendingEdits runs. Several batch methods reuse the same value fields as scratch space, so a
' Get call after a batch can return the last row's text.
Imports System.IO

' Batch Class
Partial Public NotInheritable Class TrackListEditor
    ''' <summary>
    ''' Batch operations on the selected rows of AppGlobals.MainForm._fileTaggingListView. lstSelFiles is a live
    ''' view of the list's selection, because SelectedListViewItemCollection follows the current
    ''' selection. The rows processed are the ones selected when a method runs, not the ones
    ''' selected at construction.
    ''' </summary>
    Dim lstSelFiles As ListView.SelectedListViewItemCollection
    ''' <summary>
    ''' Each value field below is paired with a Setting flag. The Set method stores the value and
    ''' raises the flag, and ApplyPendingEdits writes a value only when its flag is True. Nothing in
    ''' this class lowers a flag, so a second ApplyPendingEdits on the same instance writes every
    ''' earlier value again. ApplyFindReplace, ApplyTextCaseToFields, ApplyFieldOperation and
    ''' RenameNumberedFiles also assign some of these value fields while they work and leave the
    ''' flags alone. A flagged value can therefore be replaced by the last processed row's text
    ''' before ApplyPendingEdits runs.
    ''' </summary>
    Dim strArtist As String = String.Empty
    Dim blnArtistSetting As Boolean = False
    Dim strAlbum As String = String.Empty
    Dim blnAlbumSetting As Boolean = False
    ''' <summary>
    ''' The numeric fields are UInteger, so they read 0 until set and cannot hold a negative value.
    ''' ApplyPendingEdits turns them into column text through Utilities.ToStringOrEmpty rather than
    ''' ToString.
    ''' </summary>
    Dim intTrackNumber As UInteger = 0
    Dim blnTrackNumberSetting As Boolean = False
    Dim strTitle As String = String.Empty
    Dim blnTitleSetting As Boolean = False
    Dim intDiscNumber As UInteger = 0
    Dim blnDiscNumberSetting As Boolean = False
    Dim intYear As UInteger = 0
    Dim blnYearSetting As Boolean = False
    Dim strGenre As String = String.Empty
    Dim blnGenreSetting As Boolean = False
    Dim strComment As String = String.Empty
    Dim blnCommentSetting As Boolean = False
    Dim strComposer As String = String.Empty
    Dim blnComposerSetting As Boolean = False
    Dim strAlbumArtist As String = String.Empty
    Dim blnAlbumArtistSetting As Boolean = False
    Dim strLyrics As String = String.Empty
    Dim blnLyricsSetting As Boolean = False
    ''' <summary>
    ''' strFileName is the working copy of each new name in the rename branches of ApplyFindReplace,
    ''' ApplyTextCaseToFields, RenameNumberedFiles and ApplyFieldOperation. After one of those calls
    ''' it holds the name built for the last renamed row.
    ''' </summary>
    Dim strFileName As String = String.Empty
    Dim blnFileNameSetting As Boolean = False
    Dim strCopyright As String = String.Empty
    Dim blnCopyrightSetting As Boolean = False

    ''' <summary>
    ''' Leaves lstSelFiles as Nothing. Any method that runs For Each over lstSelFiles then throws
    ''' NullReferenceException, so those methods need the other constructor. SortByTrackNumber reads
    ''' the ListView's SelectedItems directly and works with either constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Only the reference is stored. ByRef adds nothing, because the constructor never assigns to
    ''' the parameter itself.
    ''' </summary>
    Public Sub New(ByRef lstSelFiles As ListView.SelectedListViewItemCollection)
        MyBase.New()
        Me.lstSelFiles = lstSelFiles
    End Sub

    Public Function GetArtist() As String
        Return strArtist
    End Function

    ''' <summary>
    ''' Storing a value always raises its flag, so even an empty string is later written to every
    ''' selected row by ApplyPendingEdits. Every Set method below follows the same pattern.
    ''' </summary>
    Public Sub SetArtist(ByVal strArtist As String)
        Me.strArtist = strArtist
        blnArtistSetting = True
    End Sub

    Public Function GetAlbum() As String
        Return strAlbum
    End Function

    Public Sub SetAlbum(ByVal strAlbum As String)
        Me.strAlbum = strAlbum
        blnAlbumSetting = True
    End Sub

    Public Function GetTrackNumber() As UInteger
        Return intTrackNumber
    End Function

    ''' <summary>
    ''' Zero counts as a real request: the flag is raised, and ApplyPendingEdits writes whatever
    ''' Utilities.ToStringOrEmpty returns for 0.
    ''' </summary>
    Public Sub SetTrackNumber(ByVal intTrackNumber As UInteger)
        Me.intTrackNumber = intTrackNumber
        blnTrackNumberSetting = True
    End Sub

    Public Function GetTitle() As String
        Return strTitle
    End Function

    Public Sub SetTitle(ByVal strTitle As String)
        Me.strTitle = strTitle
        blnTitleSetting = True
    End Sub

    Public Function GetDiscNumber() As UInteger
        Return intDiscNumber
    End Function

    Public Sub SetDiscNumber(ByVal intDiscNumber As UInteger)
        Me.intDiscNumber = intDiscNumber
        blnDiscNumberSetting = True
    End Sub

    Public Function GetYear() As UInteger
        Return intYear
    End Function

    Public Sub SetYear(ByVal intYear As UInteger)
        Me.intYear = intYear
        blnYearSetting = True
    End Sub

    Public Function GetGenre() As String
        Return strGenre
    End Function

    Public Sub SetGenre(ByVal strGenre As String)
        Me.strGenre = strGenre
        blnGenreSetting = True
    End Sub

    Public Function GetComment() As String
        Return strComment
    End Function

    Public Sub SetComment(ByVal strComment As String)
        Me.strComment = strComment
        blnCommentSetting = True
    End Sub

    Public Function GetComposer() As String
        Return strComposer
    End Function

    Public Sub SetComposer(ByVal strComposer As String)
        Me.strComposer = strComposer
        blnComposerSetting = True
    End Sub

    Public Function GetAlbumArtist() As String
        Return strAlbumArtist
    End Function

    Public Sub SetAlbumArtist(ByVal strAlbumArtist As String)
        Me.strAlbumArtist = strAlbumArtist
        blnAlbumArtistSetting = True
    End Sub

    Public Function GetLyrics() As String
        Return strLyrics
    End Function

    Public Sub SetLyrics(ByVal strLyrics As String)
        Me.strLyrics = strLyrics
        blnLyricsSetting = True
    End Sub

    Public Function GetFileName() As String
        Return strFileName
    End Function

    Public Sub SetFileName(ByVal strFileName As String)
        Me.strFileName = strFileName
        blnFileNameSetting = True
    End Sub

    Public Function GetCopyright() As String
        Return strCopyright
    End Function

    Public Sub SetCopyright(ByVal strCopyright As String)
        Me.strCopyright = strCopyright
        blnCopyrightSetting = True
    End Sub

    ''' <summary>
    ''' Copies every flagged value into each selected non-header row. No file on disk is touched.
    ''' Each such row then gets the 493761692 status and a SetModified(True) call on the list view,
    ''' even when no flag at all is set.
    ''' </summary>
    Public Sub ApplyPendingEdits()
        ' The opening SetStatus call with True pairs with the closing SetStatus(String.Empty,
        ' False) at the end. If a row throws, the method leaves before the closing call runs and
        ' the opening status stays shown. Most methods below use the same bracket.
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493762403), True)
        For Each item As ListViewItem In lstSelFiles
            ' Rows that IsRowHeader reports get no edit, no status and no modified mark here.
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            ' Destinations, in order: artist goes to _taggingArtistColumn, album to
            ' _taggingAlbumArtistColumn, track number to _taggingDiscNumberColumn, title to
            ' _taggingAlbumColumn, disc number to _taggingYearColumn, year to
            ' _taggingTrackNumberColumn, genre to _taggingTitleColumn and comment to
            ' _taggingComposersColumn. Changing where a value lands means editing only its own
            ' line.
            If blnArtistSetting Then item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtist
            If blnAlbumSetting Then item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = strAlbum
            If blnTrackNumberSetting Then item.SubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index).Text = Utilities.ToStringOrEmpty(intTrackNumber)
            If blnTitleSetting Then item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitle
            If blnDiscNumberSetting Then item.SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text = Utilities.ToStringOrEmpty(intDiscNumber)
            If blnYearSetting Then item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text = Utilities.ToStringOrEmpty(intYear)
            If blnGenreSetting Then item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenre
            If blnCommentSetting Then item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = strComment
            If blnComposerSetting Then item.SubItems(AppGlobals.MainForm._taggingV1GenreColumn.Index).Text = strComposer
            If blnAlbumArtistSetting Then item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text = strAlbumArtist
            If blnCopyrightSetting Then item.SubItems(AppGlobals.MainForm._taggingGroupingColumn.Index).Text = strCopyright
            If blnLyricsSetting Then item.SubItems(AppGlobals.MainForm._taggingCommentsColumn.Index).Text = strLyrics
            ' This class writes the 493761692 status after column edits, paired with SetModified.
            ' Disk renames write 493761776 instead. Failures write the 493760228 prefix followed
            ' by the exception message.
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Inserts strText into each selected row's _taggingTitleColumn text. With blnAddToStart,
    ''' strText goes in front of the whole text. Without it, strText goes after a leading number and
    ''' the separator characters that follow it, so the number stays first. When either the column
    ''' text or strText is empty, the column is simply set to strText as given.
    ''' </summary>
    Public Sub ApplyNumberedNames(ByVal blnAddToStart As Boolean, ByVal strText As String)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761677), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strGenreText As String = String.Empty
            Dim strNewGenre As String = String.Empty
            ' The text is trimmed first so that leading spaces do not hide a leading digit from
            ' the scan below.
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            If strGenreText.Length > 0 And strText.Length > 0 Then
                Dim strNumber As String = String.Empty
                Dim strSeparators As String = String.Empty
                Dim strRest As String = String.Empty
                If blnAddToStart Then
                    strNewGenre = strText & strGenreText
                Else
                    ' Scans left to right. Characters with codes 48 to 57 (the ASCII digits 0 to
                    ' 9) accumulate in strNumber, and the first other character ends the scan.
                    ' Both paths under the Else exit the loop, so only a leading digit run is ever
                    ' collected.
                    For intCounter As Integer = 1 To Len(strGenreText)
                        If Asc(Mid(strGenreText, intCounter, 1)) > 47 And Asc(Mid(strGenreText, intCounter, 1)) < 58 Then
                            strNumber = strNumber & Mid(strGenreText, intCounter, 1)
                        Else
                            ' A number was found. strNewGenre becomes the text from this character
                            ' on. The inner loop then moves the run of characters that equal one
                            ' of the four decrypted separator strings into strSeparators, and
                            ' keeps the trimmed text after them in strRest. Example: 12, two
                            ' separator characters and then Intro give strNumber 12, strSeparators
                            ' those two characters and strRest Intro.
                            If Len(strNumber) > 0 Then
                                strNewGenre = Right(strGenreText, Len(strGenreText) - (intCounter - 1))
                                For intCounter2 As Integer = 1 To Len(strNewGenre)
                                    If Mid(strNewGenre, intCounter2, 1) = StringDecryptor.DecryptString(493748272) Or
                                       Mid(strNewGenre, intCounter2, 1) = StringDecryptor.DecryptString(493761706) Or
                                       Mid(strNewGenre, intCounter2, 1) = StringDecryptor.DecryptString(493751079) Or
                                       Mid(strNewGenre, intCounter2, 1) = StringDecryptor.DecryptString(493761746) Then
                                        strSeparators = strSeparators & Mid(strNewGenre, intCounter2, 1)
                                    Else
                                        strRest = Trim(Right(strNewGenre, Len(strNewGenre) - (intCounter2 - 1)))
                                        Exit For
                                    End If
                                Next
                                Exit For
                            End If
                            ' Reached only when the very first character is not a digit. The text
                            ' has no leading number, so strText is simply placed in front of it.
                            strNewGenre = strText & strGenreText
                            Exit For
                        End If
                    Next
                    ' Only a number followed by real text is rebuilt as number, separators,
                    ' strText and rest. Continuing the example with strText New, the result is 12,
                    ' the same separators, New, then Intro. Otherwise strNewGenre keeps whatever
                    ' the scan left in it.
                    If Len(strNumber) > 0 AndAlso Len(strRest) > 0 Then
                        strNewGenre = strNumber & strSeparators & strText & strRest
                    End If
                End If
                ' Trim removes spaces that strText or the kept separators may leave at either end
                ' of the result.
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
            Else
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strText
            End If
            ' Every processed row gets the 493761692 status and the modified mark, whether or not
            ' its text actually changed.
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Renames each selected file on disk by putting strText in front of the name shown in
    ''' _taggingFileNameColumn, keeping the file in its directory. It then updates the file-name,
    ''' full-path and status columns. It does not call SetModified and does not stop
    ''' AppGlobals.MainForm._audioFilePlayer first, unlike the later rename methods.
    ''' </summary>
    Public Sub PrependFileNameText(ByVal strText As String)
        Dim intCounter As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761754), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFileNameText As String = String.Empty
            Dim strNewFileName As String = String.Empty
            strFileNameText = item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
            ' Rows with an empty name, and every row when strText is empty, are skipped without
            ' any status change.
            If Not (strFileNameText.Length > 0 And strText.Length > 0) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strDirectoryName As String = String.Empty
            Dim strFileType As String = String.Empty
            Try
                ' The new path is FileInfo.DirectoryName, then the joining piece from
                ' DecryptString(493748849), then the trimmed new name. FileInfo.MoveTo throws if
                ' the source is missing or the target already exists. The catch then writes the
                ' error status, and the columns keep their old values because they are updated
                ' only after MoveTo returns. Every rename in this class follows that order.
                Dim fiFileName As New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                strNewFileName = strText & strFileNameText
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intCounter = intCounter + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message.ToString()
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Appends strText to the end of each selected row's _taggingTitleColumn text without inserting
    ''' anything between them. For example, title Song with strText ' Live' gives 'Song Live'. An
    ''' empty title, or an empty strText, sets the column to strText as given.
    ''' </summary>
    Public Sub AppendToGenre(ByVal strText As String)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761762), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strGenreText As String = String.Empty
            Dim strNewGenre As String = String.Empty
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            If strGenreText.Length > 0 And strText.Length > 0 Then
                strNewGenre = strGenreText & strText
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
            Else
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strText
            End If
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' For each selected row, opens the file through TagEditor, calls RemovePictures, clears
    ''' _taggingHasArtworkColumn and writes the 493761606 status. A file that
    ''' AppGlobals.MainForm._audioFilePlayer reports as its current path is stopped before the
    ''' TagEditor opens it.
    ''' </summary>
    Public Sub ClearFirstTagField()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761577), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strAudioFileName As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strAudioFileName Then
                AppGlobals.MainForm._audioFilePlayer.Stop()
            End If
            Dim flAudioFile As New TagEditor(strAudioFileName)
            ' A failure in RemovePictures puts the bare exception message in the status column,
            ' without the error prefix the rename methods use. Finally disposes the TagEditor on
            ' both paths, so each one is disposed before the next row starts.
            Try
                flAudioFile.RemovePictures()
                item.SubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index).Text = String.Empty
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761606)
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = ex.Message
            Finally
                flAudioFile.Dispose()
                flAudioFile = Nothing
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Same flow as ClearFirstTagField, but calls ClearLyrics, empties _taggingHasLyricsColumn and
    ''' writes the 493761942 status.
    ''' </summary>
    Public Sub ClearSecondTagField()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761656), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strAudioFileName As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strAudioFileName Then
                AppGlobals.MainForm._audioFilePlayer.Stop()
            End If
            Dim flAudioFile As New TagEditor(strAudioFileName)
            Try
                flAudioFile.ClearLyrics()
                item.SubItems(AppGlobals.MainForm._taggingHasLyricsColumn.Index).Text = String.Empty
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761942)
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = ex.Message
            Finally
                flAudioFile.Dispose()
                flAudioFile = Nothing
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Changes no letter case. For Title or All, it strips a leading number group and a trailing
    ''' number group, each with its adjacent separator characters, from _taggingAlbumColumn. For
    ''' FileName or All, it strips the leading number group and separators from the file name and
    ''' renames the file on disk.
    ''' </summary>
    Public Sub ApplyCaseRule(ByVal mode As CaseMode)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761929), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            ' Mode All runs this block and then the file-name block below on the same row.
            If mode = CaseMode.Title Or mode = CaseMode.All Then
                Dim strOrigTitle As String = String.Empty
                Dim strNewTitle As String = String.Empty
                strOrigTitle = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
                ' Leading pass: digits are skipped. At the first other character the rest of the
                ' text is taken, its leading separator characters are skipped, and what remains is
                ' trimmed. Both loops exit there, so only the first number group is removed.
                ' Example, where Song stands for text that starts and ends with characters that
                ' are neither digits nor separators: 03, separators, Song, separators, 2 becomes
                ' Song, separators, 2. A text made only of digits leaves strNewTitle empty.
                For intCounter As Integer = 1 To Len(strOrigTitle)
                    If Asc(Mid(strOrigTitle, intCounter, 1)) > 47 And Asc(Mid(strOrigTitle, intCounter, 1)) < 58 Then Continue For
                    strNewTitle = Right(strOrigTitle, Len(strOrigTitle) - (intCounter - 1))
                    For intCounter2 As Integer = 1 To Len(strNewTitle)
                        If Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493748272) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493761706) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493751079) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493761746) Then
                            Continue For
                        End If
                        strNewTitle = Trim(Right(strNewTitle, Len(strNewTitle) - (intCounter2 - 1)))
                        Exit For
                    Next
                    Exit For
                Next
                ' Trailing pass, the mirror of the leading one. From the end, trailing digits are
                ' skipped, the text is cut after the last non-digit, and then trailing separator
                ' characters are cut and the result trimmed. Continuing the example, Song,
                ' separators, 2 becomes Song.
                For intCounter As Integer = Len(strNewTitle) To 1 Step -1
                    If Asc(Mid(strNewTitle, intCounter, 1)) > 47 And Asc(Mid(strNewTitle, intCounter, 1)) < 58 Then Continue For
                    strNewTitle = Left(strNewTitle, intCounter)
                    For intCounter2 As Integer = Len(strNewTitle) To 1 Step -1
                        If Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493748272) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493761706) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493751079) Or
                           Mid(strNewTitle, intCounter2, 1) = StringDecryptor.DecryptString(493761746) Then
                            Continue For
                        End If
                        strNewTitle = Trim(Left(strNewTitle, intCounter2))
                        Exit For
                    Next
                    Exit For
                Next
                ' The row is written only when the text changed, so untouched rows keep their
                ' status and do not raise the modified mark.
                If strNewTitle <> strOrigTitle Then
                    item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = Trim(strNewTitle)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If mode = CaseMode.FileName Or mode = CaseMode.All Then
                Dim strFileNameText As String = String.Empty
                Dim strFilePath As String = String.Empty
                Dim strNewFileName As String = String.Empty
                strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                strFileNameText = item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
                ' The file name gets only the leading pass, with no trailing pass. Characters at
                ' the end of the name, extension included, are therefore kept. Example: 07,
                ' separators, Track.ext becomes Track.ext.
                For intCounter As Integer = 1 To Len(strFileNameText)
                    If Asc(Mid(strFileNameText, intCounter, 1)) > 47 And Asc(Mid(strFileNameText, intCounter, 1)) < 58 Then Continue For
                    strNewFileName = Trim(Right(strFileNameText, Len(strFileNameText) - (intCounter - 1)))
                    For intCounter2 As Integer = 1 To Len(strNewFileName)
                        If Mid(strNewFileName, intCounter2, 1) = StringDecryptor.DecryptString(493748272) Or
                           Mid(strNewFileName, intCounter2, 1) = StringDecryptor.DecryptString(493761706) Or
                           Mid(strNewFileName, intCounter2, 1) = StringDecryptor.DecryptString(493751079) Or
                           Mid(strNewFileName, intCounter2, 1) = StringDecryptor.DecryptString(493761746) Then
                            Continue For
                        End If
                        strNewFileName = Trim(Right(strNewFileName, Len(strNewFileName) - (intCounter2 - 1)))
                        Exit For
                    Next
                    Exit For
                Next
                ' A rename happens only for a non-empty result that differs from the current name.
                ' The player is stopped if it holds this path, MoveTo runs, and the columns change
                ' only after it succeeds.
                If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                    Try
                        Dim fiFileName As New FileInfo(strFilePath)
                        Dim strDirectoryName As String = fiFileName.DirectoryName
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                        intRenamed = intRenamed + 1
                        ' In All mode, a successful rename gets the 493761692 status and the
                        ' modified mark, and Continue For then skips the rename status on the next
                        ' line. In FileName mode the row gets the 493761776 rename status instead.
                        If mode = CaseMode.All Then
                            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                            Continue For
                        End If
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' For each row, removes the first case-insensitive occurrence of the artist text from
    ''' _taggingAlbumColumn through RemoveFirstOccurrence. With blnNormalize, the result then passes
    ''' through MediaHelpers.NormalizeTitle with both flags False. The column is written back only
    ''' when the text changed, and rows missing either text are skipped.
    ''' </summary>
    Public Sub ReformatArtistNames(ByVal blnNormalize As Boolean)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strArtistText As String = String.Empty
            Dim strTitleText As String = String.Empty
            Dim strNewTitle As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            If Not (strTitleText.Length > 0 And strArtistText.Length > 0) Then Continue For
            strNewTitle = RemoveFirstOccurrence(strTitleText, strArtistText)
            ' Normalization runs even when nothing was removed, so with blnNormalize a row can
            ' change purely through NormalizeTitle.
            If blnNormalize Then strNewTitle = MediaHelpers.NormalizeTitle(strNewTitle, False, False)
            If strNewTitle <> strTitleText Then
                item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = Trim(strNewTitle)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Same flow as ReformatArtistNames, but removes the artist text from _taggingTitleColumn and
    ''' calls NormalizeTitle with its third argument True.
    ''' </summary>
    Public Sub ReformatAlbumNames(ByVal blnNormalize As Boolean)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strArtistText As String = String.Empty
            Dim strGenreText As String = String.Empty
            Dim strNewGenre As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            If Not (strGenreText.Length > 0 And strArtistText.Length > 0) Then Continue For
            strNewGenre = RemoveFirstOccurrence(strGenreText, strArtistText)
            If blnNormalize Then strNewGenre = MediaHelpers.NormalizeTitle(strNewGenre, False, True)
            If strNewGenre <> strGenreText Then
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Renames files by removing the artist text from the name in _taggingFileNameColumn and
    ''' optionally normalizing the result. In one special case it rebuilds the name from the digits
    ''' of the old name, the artist and the last three characters of the candidate. Unlike its
    ''' neighbours, it neither sets nor clears the status bar text.
    ''' </summary>
    Public Sub ReorderArticleTitles(ByVal blnNormalize As Boolean)
        Dim intRenamed As Integer = 0
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strArtistText As String = String.Empty
            Dim strFileNameText As String = String.Empty
            Dim strNewFileName As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strFileNameText = Trim(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
            ' Only the artist text must be present. An empty file name makes RemoveFirstOccurrence
            ' return an empty string, which the length check below then skips.
            If strArtistText.Length <= 0 Then Continue For
            strNewFileName = RemoveFirstOccurrence(strFileNameText, strArtistText)
            If blnNormalize Then strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
            ' blnLengthChanged compares lengths after the first optional normalization, so it is
            ' True when removal or NormalizeTitle shortened the name. With blnNormalize, a shorter
            ' name then gets a second NormalizeTitle call on text that was already normalized
            ' once.
            Dim blnLengthChanged As Boolean = False
            If Len(strNewFileName) < Len(strFileNameText) Then blnLengthChanged = True
            If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                If blnNormalize And blnLengthChanged Then
                    strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                End If
                ' The candidate minus its last character is normalized with the first flag True,
                ' lower-cased and compared with DecryptString(493762013). The name is rebuilt only
                ' when they match; otherwise the candidate is used as is. Left with Len - 1 cannot
                ' go negative here, because the enclosing check guarantees a length of at least 1.
                Dim strCheckForNumericTemp As String = MediaHelpers.NormalizeTitle(Left(strNewFileName, Len(strNewFileName) - 1), True, False)
                If LCase(strCheckForNumericTemp) = StringDecryptor.DecryptString(493762013) Then
                    Dim strTrack As String = String.Empty
                    ' Collects every digit in the old name, not only leading ones, up to the first
                    ' position where the three-character window equals DecryptString(493761988).
                    ' The loop stops one position before the last character. Example: if the only
                    ' digits before that marker are 0 and 4, strTrack is 04.
                    For intCounter As Integer = 1 To Len(strFileNameText) - 1
                        If Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493761988) Then Exit For
                        If Asc(Mid(strFileNameText, intCounter, 1)) > 47 And Asc(Mid(strFileNameText, intCounter, 1)) < 58 Then
                            strTrack = strTrack & Mid(strFileNameText, intCounter, 1)
                        End If
                    Next
                    ' With digits, the new name is strTrack, SharedState.SharedValue, the artist,
                    ' DecryptString(493751079) and the lower-cased last three characters of the
                    ' candidate. Without digits, the track and SharedValue are left out. The
                    ' 493751079 piece is also one of the four strings the separator scans in this
                    ' class test for.
                    If strTrack.Length > 0 Then
                        strNewFileName = strTrack & SharedState.SharedValue & strArtistText & StringDecryptor.DecryptString(493751079) & LCase(Right(strNewFileName, 3))
                    Else
                        strNewFileName = strTrack & strArtistText & StringDecryptor.DecryptString(493751079) & LCase(Right(strNewFileName, 3))
                    End If
                End If
                ' Checked again because the rebuild can produce the old name. An equal name is
                ' left alone and no MoveTo is attempted.
                If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                    Try
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        Dim fiFileName As New FileInfo(strFilePath)
                        Dim strDirectoryName As String = fiFileName.DirectoryName
                        fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        intRenamed = intRenamed + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs three artist-removal steps on each row in one pass. The artist text is removed from
    ''' _taggingAlbumColumn, from _taggingTitleColumn and from the file name, and the file is
    ''' renamed using the same rebuild rule as ReorderArticleTitles. Unlike ReorderArticleTitles, it
    ''' sets and clears the status bar text.
    ''' </summary>
    Public Sub ReformatAllTagFields(ByVal blnNormalize As Boolean)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strFileNameText As String = String.Empty
            Dim strArtistText As String = String.Empty
            Dim strTitleText As String = String.Empty
            Dim strGenreText As String = String.Empty
            Dim strNewTitle As String = String.Empty
            Dim strNewGenre As String = String.Empty
            Dim strNewFileName As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            strFileNameText = Trim(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
            ' All four texts are read before any write, so each step works on the row's original
            ' values, independent of the column edits made above it.
            If strTitleText.Length > 0 And strArtistText.Length > 0 Then
                strNewTitle = RemoveFirstOccurrence(strTitleText, strArtistText)
                If blnNormalize Then strNewTitle = MediaHelpers.NormalizeTitle(strNewTitle, False, False)
                If strNewTitle <> strTitleText Then
                    item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = Trim(strNewTitle)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If strGenreText.Length > 0 And strArtistText.Length > 0 Then
                strNewGenre = RemoveFirstOccurrence(strGenreText, strArtistText)
                If blnNormalize Then strNewGenre = MediaHelpers.NormalizeTitle(strNewGenre, False, True)
                If strNewGenre <> strGenreText Then
                    item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If strArtistText.Length > 0 Then
                strNewFileName = RemoveFirstOccurrence(strFileNameText, strArtistText)
                ' As in ReorderArticleTitles, blnNormalize can run NormalizeTitle twice on the
                ' file name when the first pass shortened it.
                If blnNormalize Then strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                Dim blnLengthChanged As Boolean = False
                If Len(strNewFileName) < Len(strFileNameText) Then blnLengthChanged = True
                If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                    If blnNormalize And blnLengthChanged Then
                        strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                    End If
                    Dim strCheckForNumericTemp As String = MediaHelpers.NormalizeTitle(Left(strNewFileName, Len(strNewFileName) - 1), True, False)
                    If LCase(strCheckForNumericTemp) = StringDecryptor.DecryptString(493762013) Then
                        Dim strTrack As String = String.Empty
                        For intCounter As Integer = 1 To Len(strFileNameText) - 1
                            If Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493761988) Then Exit For
                            If Asc(Mid(strFileNameText, intCounter, 1)) > 47 And Asc(Mid(strFileNameText, intCounter, 1)) < 58 Then
                                strTrack = strTrack & Mid(strFileNameText, intCounter, 1)
                            End If
                        Next
                        ' IIf evaluates both branches and returns Object, hence the ToString.
                        ' SharedState.SharedValue is inserted only when digits were found,
                        ' matching the two-branch form in ReorderArticleTitles.
                        strNewFileName = strTrack & IIf(Len(strTrack) > 0, SharedState.SharedValue, String.Empty).ToString() & strArtistText & StringDecryptor.DecryptString(493751079) & LCase(Right(strNewFileName, 3))
                    End If
                    If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                        Try
                            If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                                AppGlobals.MainForm._audioFilePlayer.Stop()
                            End If
                            Dim fiFileName As New FileInfo(strFilePath)
                            Dim strDirectoryName As String = fiFileName.DirectoryName
                            fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                            item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                            item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                            intRenamed = intRenamed + 1
                            ' The length tests only ask whether the album or title step produced
                            ' text, not whether that text differed. When either did, the row ends
                            ' with the 493761692 status and the modified mark instead of the
                            ' rename status.
                            If strNewTitle.Length > 0 Or strNewGenre.Length > 0 Then
                                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                                Continue For
                            End If
                            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        Catch ex As Exception
                            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                        End Try
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Removes the album text from _taggingArtistColumn, the reverse direction of
    ''' ReformatArtistNames. With blnNormalize, the result passes through NormalizeTitle with both
    ''' flags False. Rows missing either text are skipped.
    ''' </summary>
    Public Sub ReformatArtistAndAlbum(ByVal blnNormalize As Boolean)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strArtistText As String = String.Empty
            Dim strTitleText As String = String.Empty
            Dim strNewArtist As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            If Not (strTitleText.Length > 0 And strArtistText.Length > 0) Then Continue For
            strNewArtist = RemoveFirstOccurrence(strArtistText, strTitleText)
            If blnNormalize Then strNewArtist = MediaHelpers.NormalizeTitle(strNewArtist, False, False)
            If strNewArtist <> strArtistText Then
                item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = Trim(strNewArtist)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Removes the album text from _taggingTitleColumn and normalizes with the third flag True. The
    ''' artist column is not read.
    ''' </summary>
    Public Sub ReformatAlbumAndTitle(ByVal blnNormalize As Boolean)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strTitleText As String = String.Empty
            Dim strGenreText As String = String.Empty
            Dim strNewGenre As String = String.Empty
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            If Not (strGenreText.Length > 0 And strTitleText.Length > 0) Then Continue For
            strNewGenre = RemoveFirstOccurrence(strGenreText, strTitleText)
            If blnNormalize Then strNewGenre = MediaHelpers.NormalizeTitle(strNewGenre, False, True)
            If strNewGenre <> strGenreText Then
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' File-name counterpart of ReorderArticleTitles keyed on _taggingAlbumColumn. The album text
    ''' is removed from the name, and in the rebuild case the album text takes the artist's place.
    ''' It sets and clears the status bar text, which ReorderArticleTitles does not.
    ''' </summary>
    Public Sub ReorderArticleAlbums(ByVal blnNormalize As Boolean)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strTitleText As String = String.Empty
            Dim strFileNameText As String = String.Empty
            Dim strNewFileName As String = String.Empty
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            strFileNameText = Trim(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
            If strTitleText.Length <= 0 Then Continue For
            strNewFileName = RemoveFirstOccurrence(strFileNameText, strTitleText)
            If blnNormalize Then strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
            Dim blnLengthChanged As Boolean = False
            If Len(strNewFileName) < Len(strFileNameText) Then blnLengthChanged = True
            If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                If blnNormalize And blnLengthChanged Then
                    strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                End If
                Dim strCheckForNumericTemp As String = MediaHelpers.NormalizeTitle(Left(strNewFileName, Len(strNewFileName) - 1), True, False)
                If LCase(strCheckForNumericTemp) = StringDecryptor.DecryptString(493762013) Then
                    Dim strTrack As String = String.Empty
                    For intCounter As Integer = 1 To Len(strFileNameText) - 1
                        If Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493761988) Then Exit For
                        If Asc(Mid(strFileNameText, intCounter, 1)) > 47 And Asc(Mid(strFileNameText, intCounter, 1)) < 58 Then
                            strTrack = strTrack & Mid(strFileNameText, intCounter, 1)
                        End If
                    Next
                    strNewFileName = strTrack & IIf(Len(strTrack) > 0, SharedState.SharedValue, String.Empty).ToString() & strTitleText & StringDecryptor.DecryptString(493751079) & LCase(Right(strNewFileName, 3))
                End If
                If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                    Try
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        Dim fiFileName As New FileInfo(strFilePath)
                        Dim strDirectoryName As String = fiFileName.DirectoryName
                        fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        intRenamed = intRenamed + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Album-keyed version of ReformatAllTagFields. The album text is removed from the artist
    ''' column, from the title column and from the file name, in that order. Each step uses the
    ''' values read before any write.
    ''' </summary>
    Public Sub ReformatAllTagFieldsAlt(ByVal blnNormalize As Boolean)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strFileNameText As String = String.Empty
            Dim strArtistText As String = String.Empty
            Dim strTitleText As String = String.Empty
            Dim strGenreText As String = String.Empty
            Dim strNewFileName As String = String.Empty
            Dim strNewArtist As String = String.Empty
            Dim strNewGenre As String = String.Empty
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            strFileNameText = Trim(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
            ' The artist step needs both artist and album text, the title step needs title and
            ' album text, and the file step needs only album text.
            If strTitleText.Length > 0 And strArtistText.Length > 0 Then
                strNewArtist = RemoveFirstOccurrence(strArtistText, strTitleText)
                If blnNormalize Then strNewArtist = MediaHelpers.NormalizeTitle(strNewArtist, False, False)
                If strNewArtist <> strArtistText Then
                    item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = Trim(strNewArtist)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If strGenreText.Length > 0 And strTitleText.Length > 0 Then
                strNewGenre = RemoveFirstOccurrence(strGenreText, strTitleText)
                If blnNormalize Then strNewGenre = MediaHelpers.NormalizeTitle(strNewGenre, False, True)
                If strNewGenre <> strGenreText Then
                    item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If strTitleText.Length > 0 Then
                strNewFileName = RemoveFirstOccurrence(strFileNameText, strTitleText)
                If blnNormalize Then strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                Dim blnLengthChanged As Boolean = False
                If Len(strNewFileName) < Len(strFileNameText) Then blnLengthChanged = True
                If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                    If blnNormalize And blnLengthChanged Then
                        strNewFileName = MediaHelpers.NormalizeTitle(strNewFileName, False, True)
                    End If
                    Dim strCheckForNumericTemp As String = MediaHelpers.NormalizeTitle(Left(strNewFileName, Len(strNewFileName) - 1), True, False)
                    If LCase(strCheckForNumericTemp) = StringDecryptor.DecryptString(493762013) Then
                        Dim strTrack As String = String.Empty
                        For intCounter As Integer = 1 To Len(strFileNameText) - 1
                            If Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493761988) Then Exit For
                            If Asc(Mid(strFileNameText, intCounter, 1)) > 47 And Asc(Mid(strFileNameText, intCounter, 1)) < 58 Then
                                strTrack = strTrack & Mid(strFileNameText, intCounter, 1)
                            End If
                        Next
                        strNewFileName = strTrack & IIf(Len(strTrack) > 0, SharedState.SharedValue, String.Empty).ToString() & strTitleText & StringDecryptor.DecryptString(493751079) & LCase(Right(strNewFileName, 3))
                    End If
                    If Len(strNewFileName) > 0 AndAlso strNewFileName <> strFileNameText Then
                        Try
                            If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                                AppGlobals.MainForm._audioFilePlayer.Stop()
                            End If
                            Dim fiFileName As New FileInfo(strFilePath)
                            Dim strDirectoryName As String = fiFileName.DirectoryName
                            fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                            item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                            item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                            intRenamed = intRenamed + 1
                            ' As in ReformatAllTagFields, a non-empty artist or title result
                            ' switches the final status to 493761692 with the modified mark.
                            ' Otherwise the row keeps the rename status.
                            If strNewArtist.Length > 0 Or strNewGenre.Length > 0 Then
                                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                                Continue For
                            End If
                            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        Catch ex As Exception
                            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                        End Try
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Applies the replacement rules held by an open frmTrimSpecialChars to up to four targets per
    ''' row: the artist, album and title columns and the file name. Each enabled rule i replaces the
    ''' text built by Utilities.RepeatChar(arrReplaceTypes(i), arrReplaceQty(i)) with
    ''' arrReplaceValues(i). The rules run in index order, so a later rule sees the text left by
    ''' earlier ones.
    ''' </summary>
    Public Sub ApplyReplaceRules(ByVal frm As Mp3TagExpress.frmTrimSpecialChars)
        Dim intFilenameCount As Integer = 0
        ' Rules 0 through 10 are read, so the four per-rule collections on the form each need at
        ' least 11 entries, and arrReplaceInEnabled needs at least 4. A shorter collection makes
        ' the index access throw out of the method.
        Dim intReplaceMaxIndex As Integer = 10
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761960), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strArtistText As String = String.Empty
            Dim strTitleText As String = String.Empty
            Dim strGenreText As String = String.Empty
            Dim strFilenameText As String = String.Empty
            Dim strFilenameDir As String = String.Empty
            Dim artistTrimmed As String = String.Empty
            Dim titleTrimmed As String = String.Empty
            Dim genreTrimmed As String = String.Empty
            Dim filenameTrimmed As String = String.Empty
            Dim blnFilenameChanged As Boolean = False
            strArtistText = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
            strTitleText = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
            strGenreText = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            strFilenameDir = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            strFilenameText = item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
            ' The working copies start from the trimmed column texts, except the file name, which
            ' is not trimmed here. Each enabled rule's replacement then accumulates in them.
            artistTrimmed = strArtistText
            titleTrimmed = strTitleText
            genreTrimmed = strGenreText
            filenameTrimmed = strFilenameText
            ' arrReplaceInEnabled(0) selects the artist column, (1) the album column, (2) the
            ' title column and (3) the file name.
            If frm.arrReplaceInEnabled(0) Then
                For intCounter As Integer = 0 To intReplaceMaxIndex
                    If frm.arrReplaceTypesEnabled(intCounter) Then
                        Dim strSpecialChar As String = Utilities.RepeatChar(frm.arrReplaceTypes(intCounter), frm.arrReplaceQty(intCounter))
                        artistTrimmed = artistTrimmed.Replace(strSpecialChar, frm.arrReplaceValues(intCounter))
                    End If
                Next
                ' The comparison uses the untrimmed column text, so a value that only had
                ' surrounding spaces counts as changed and is written back trimmed.
                If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text <> Trim(artistTrimmed) Then
                    item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = Trim(artistTrimmed)
                    blnFilenameChanged = True
                End If
            End If
            If frm.arrReplaceInEnabled(1) Then
                For intCounter As Integer = 0 To intReplaceMaxIndex
                    If frm.arrReplaceTypesEnabled(intCounter) Then
                        Dim strSpecialChar As String = Utilities.RepeatChar(frm.arrReplaceTypes(intCounter), frm.arrReplaceQty(intCounter))
                        titleTrimmed = titleTrimmed.Replace(strSpecialChar, frm.arrReplaceValues(intCounter))
                    End If
                Next
                If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text <> Trim(titleTrimmed) Then
                    item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = Trim(titleTrimmed)
                    blnFilenameChanged = True
                End If
            End If
            If frm.arrReplaceInEnabled(2) Then
                For intCounter As Integer = 0 To intReplaceMaxIndex
                    If frm.arrReplaceTypesEnabled(intCounter) Then
                        Dim strSpecialChar As String = Utilities.RepeatChar(frm.arrReplaceTypes(intCounter), frm.arrReplaceQty(intCounter))
                        genreTrimmed = genreTrimmed.Replace(strSpecialChar, frm.arrReplaceValues(intCounter))
                        blnFilenameChanged = True
                    End If
                Next
                If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text <> Trim(genreTrimmed) Then
                    item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(genreTrimmed)
                    blnFilenameChanged = True
                End If
            End If
            ' The file-name branch trims after every rule. It then moves the file whenever branch
            ' 3 is enabled, using the directory that Utilities.GetDirectoryPath returns for the
            ' full-path column.
            If frm.arrReplaceInEnabled(3) Then
                For intCounter As Integer = 0 To intReplaceMaxIndex
                    If frm.arrReplaceTypesEnabled(intCounter) Then
                        Dim strSpecialChar As String = Utilities.RepeatChar(frm.arrReplaceTypes(intCounter), frm.arrReplaceQty(intCounter))
                        filenameTrimmed = Trim(filenameTrimmed.Replace(strSpecialChar, frm.arrReplaceValues(intCounter)))
                    End If
                Next
                Try
                    Dim strBaseDirectory As String = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                    If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilenameDir Then
                        AppGlobals.MainForm._audioFilePlayer.Stop()
                    End If
                    Dim fiFileName As New FileInfo(strFilenameDir)
                    fiFileName.MoveTo(strBaseDirectory & StringDecryptor.DecryptString(493748849) & Trim(filenameTrimmed))
                    item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strBaseDirectory & StringDecryptor.DecryptString(493748849) & Trim(filenameTrimmed)
                    item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(filenameTrimmed)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                    intFilenameCount = intFilenameCount + 1
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                End Try
            End If
            ' A tag change overrides the rename status with 493761692, so a row whose columns and
            ' file both changed shows the tag status. SetModified is called for every processed
            ' row, changed or not.
            If blnFilenameChanged Then
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            End If
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Renames each file by deleting every occurrence of DecryptString(493761809) from the name in
    ''' _taggingFileNameColumn. A name that becomes empty is skipped, and an unchanged name is left
    ''' alone. The name is not trimmed before these checks, only when the new path is built.
    ''' </summary>
    Public Sub RenameFilesFromTagText()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493762034), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFileNameText As String = String.Empty
            Dim strFilePath As String = String.Empty
            Dim strNewFileName As String = String.Empty
            strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            strFileNameText = item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
            strNewFileName = strFileNameText.Replace(StringDecryptor.DecryptString(493761809), String.Empty)
            If Len(strNewFileName) <= 0 Then Continue For
            If strNewFileName <> strFileNameText Then
                Try
                    Dim fiFileName As New FileInfo(strFilePath)
                    Dim strDirectoryName As String = fiFileName.DirectoryName
                    If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                        AppGlobals.MainForm._audioFilePlayer.Stop()
                    End If
                    fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                    item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                    item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                End Try
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Find and replace over the artist, album and title columns and the file name, each enabled by
    ''' its own flag. blnIgnoreCase routes through Utilities.ReplaceIgnoreCase; otherwise
    ''' String.Replace runs, which is ordinal and case-sensitive. On that path strReplaceText must
    ''' not be empty, because String.Replace throws ArgumentException for an empty search string.
    ''' </summary>
    Public Sub ApplyFindReplace(ByVal strReplaceText As String,
                                ByVal strReplaceWith As String,
                                ByVal blnArtist As Boolean,
                                ByVal blnTitle As Boolean,
                                ByVal blnGenre As Boolean,
                                ByVal blnFilename As Boolean,
                                ByVal blnIgnoreCase As Boolean)
        Dim intCounter2 As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761820), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            ' Empty columns are skipped, so find and replace never fills in an empty field. The
            ' text passes through the instance field strArtist, and below through strTitle and
            ' strGenre.
            If blnArtist AndAlso item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text.ToString().Length > 0 Then
                strArtist = item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
                If blnIgnoreCase Then
                    strArtist = Utilities.ReplaceIgnoreCase(strArtist, strReplaceText, strReplaceWith)
                Else
                    strArtist = strArtist.Replace(strReplaceText, strReplaceWith)
                End If
                If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text <> strArtist Then
                    item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtist
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            ' The album column goes through strTitle, and _taggingTitleColumn below goes through
            ' strGenre.
            If blnTitle AndAlso item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text.ToString().Length > 0 Then
                strTitle = item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text
                If blnIgnoreCase Then
                    strTitle = Utilities.ReplaceIgnoreCase(strTitle, strReplaceText, strReplaceWith)
                Else
                    strTitle = strTitle.Replace(strReplaceText, strReplaceWith)
                End If
                If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text <> strTitle Then
                    item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitle
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            If blnGenre AndAlso item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text.ToString().Length > 0 Then
                strGenre = item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text
                If blnIgnoreCase Then
                    strGenre = Utilities.ReplaceIgnoreCase(strGenre, strReplaceText, strReplaceWith)
                Else
                    strGenre = strGenre.Replace(strReplaceText, strReplaceWith)
                End If
                If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text <> strGenre Then
                    item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenre
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            ' The file branch stops the player if it holds this path before touching the file. Any
            ' exception is caught per row, so the tag edits made above for the same row stay in
            ' place.
            If blnFilename Then
                Dim fiFileName As FileInfo = Nothing
                Dim strFilenameDir As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                Dim strDirectoryName As String = String.Empty
                Try
                    If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilenameDir Then
                        AppGlobals.MainForm._audioFilePlayer.Stop()
                    End If
                    fiFileName = New FileInfo(strFilenameDir)
                    strDirectoryName = fiFileName.DirectoryName
                    ' strFileName comes from FileInfo.Name, which includes the extension, so the
                    ' replacement can reach the extension too.
                    strFileName = fiFileName.Name
                    If blnIgnoreCase Then
                        strFileName = Utilities.ReplaceIgnoreCase(strFileName, strReplaceText, strReplaceWith)
                    Else
                        strFileName = strFileName.Replace(strReplaceText, strReplaceWith)
                    End If
                    fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strFileName))
                    item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strFileName)
                    item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strFileName)
                    intCounter2 = intCounter2 + 1
                    ' When any tag flag was passed, the row ends with the 493761692 status and the
                    ' modified mark, whether or not those columns changed. Otherwise it keeps the
                    ' rename status.
                    If blnArtist Or blnTitle Or blnGenre Then
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                        AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                        Continue For
                    End If
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                End Try
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Applies StrConv with VbStrConv.ProperCase, which upper-cases the first letter of each word
    ''' and lower-cases the rest, so 'the BEATLES' becomes 'The Beatles'. It works on the columns
    ''' chosen by field. FileName and All also rename the file to a proper-cased base name plus its
    ''' original extension.
    ''' </summary>
    Public Sub ApplyTextCaseToFields(ByVal field As TextCaseField)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761851), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim blnChanged As Boolean = False
            Select Case field
                ' Artist covers two columns: _taggingArtistColumn and _taggingAlbumArtistColumn.
                Case TextCaseField.Artist
                    If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text.ToString().Length > 0 Then
                        strArtist = StrConv(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text <> strArtist Then
                            item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtist
                            blnChanged = True
                        End If
                    End If
                    If item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text.ToString().Length > 0 Then
                        strAlbum = StrConv(item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text <> strAlbum Then
                            item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = strAlbum
                            blnChanged = True
                        End If
                    End If
                ' Title maps to _taggingAlbumColumn, Genre to _taggingTitleColumn, Comment to
                ' _taggingComposersColumn and AlbumArtist to _taggingV2GenreColumn.
                Case TextCaseField.Title
                    If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text.ToString().Length > 0 Then
                        strTitle = StrConv(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text <> strTitle Then
                            item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitle
                            blnChanged = True
                        End If
                    End If
                Case TextCaseField.Genre
                    If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text.ToString().Length > 0 Then
                        strGenre = StrConv(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text <> strGenre Then
                            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenre
                            blnChanged = True
                        End If
                    End If
                Case TextCaseField.Comment
                    If item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text.ToString().Length > 0 Then
                        strComment = StrConv(item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text <> strComment Then
                            item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = strComment
                            blnChanged = True
                        End If
                    End If
                Case TextCaseField.AlbumArtist
                    If item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text.ToString().Length > 0 Then
                        strAlbumArtist = StrConv(item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text <> strAlbumArtist Then
                            item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text = strAlbumArtist
                            blnChanged = True
                        End If
                    End If
                Case TextCaseField.FileName
                    Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                    ' The base name comes from the file-name column, while the extension comes
                    ' from FileInfo on the full path. Only the base name is proper-cased, so the
                    ' extension keeps its original case.
                    Dim strBaseName As String = Utilities.GetNameWithoutExtension(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
                    Dim strFileType As String = String.Empty
                    Dim fiFileName As FileInfo = Nothing
                    Try
                        fiFileName = New FileInfo(strFilePath)
                        strFileType = fiFileName.Extension
                        strFileName = StrConv(strBaseName, VbStrConv.ProperCase) & strFileType
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        fiFileName.MoveTo(fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = strFileName
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        intRenamed = intRenamed + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
                ' All covers the artist, album, title, composers and V2 genre columns plus the
                ' rename. It does not reach _taggingAlbumArtistColumn, which only the Artist case
                ' changes.
                Case TextCaseField.All
                    If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text.ToString().Length > 0 Then
                        strArtist = StrConv(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text <> strArtist Then
                            item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtist
                            blnChanged = True
                        End If
                    End If
                    If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text.ToString().Length > 0 Then
                        strTitle = StrConv(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text <> strTitle Then
                            item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitle
                            blnChanged = True
                        End If
                    End If
                    If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text.ToString().Length > 0 Then
                        strGenre = StrConv(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text <> strGenre Then
                            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenre
                            blnChanged = True
                        End If
                    End If
                    If item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text.ToString().Length > 0 Then
                        strComment = StrConv(item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text <> strComment Then
                            item.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = strComment
                            blnChanged = True
                        End If
                    End If
                    If item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text.ToString().Length > 0 Then
                        strAlbumArtist = StrConv(item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text, VbStrConv.ProperCase)
                        If item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text <> strAlbumArtist Then
                            item.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text = strAlbumArtist
                            blnChanged = True
                        End If
                    End If
                    Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                    Dim strBaseName As String = Utilities.GetNameWithoutExtension(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
                    Dim strFileType As String = String.Empty
                    Dim fiFileName As FileInfo = Nothing
                    Try
                        fiFileName = New FileInfo(strFilePath)
                        strFileType = fiFileName.Extension
                        strFileName = StrConv(strBaseName, VbStrConv.ProperCase) & strFileType
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        fiFileName.MoveTo(fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = strFileName
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        intRenamed = intRenamed + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
            End Select
            ' The rename branches never set blnChanged. FileName alone therefore ends with the
            ' rename status and leaves the modified mark alone, while All with any column change
            ' ends with 493761692.
            If blnChanged Then
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into _taggingTrackNumberColumn in the order the selection
    ''' enumerates. Header rows are skipped without using up a number, and existing track numbers
    ''' are overwritten.
    ''' </summary>
    Public Sub NumberRows()
        Dim intCounter As UInteger = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493761872), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            intCounter = intCounter + 1
            item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text = intCounter.ToString()
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Prefixes each selected row's title with a padded track number followed by
    ''' SharedState.SharedValue. The format depends on the selection size: under 100, 100 to 999, or
    ''' 1000 to 9999 rows each pick one decrypted format string. At 10000 or more the format stays
    ''' empty, and String.Format with an empty format returns an empty string, leaving only
    ''' SharedValue.
    ''' </summary>
    Public Sub NumberTracksByPosition()
        Dim intCounter As UInteger = 0
        Dim strFixedLength As String = String.Empty
        ' Count is taken over the raw selection, so header rows count toward the size bands.
        If lstSelFiles.Count < 100 Then
            strFixedLength = StringDecryptor.DecryptString(493761906)
        ElseIf lstSelFiles.Count > 99 AndAlso lstSelFiles.Count < 1000 Then
            strFixedLength = StringDecryptor.DecryptString(493761917)
        ElseIf lstSelFiles.Count > 999 AndAlso lstSelFiles.Count < 10000 Then
            strFixedLength = StringDecryptor.DecryptString(493761903)
        End If
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763224), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strNumberLeader As String = String.Empty
            ' A row that has a track number keeps it; Val reads only its leading numeric part, so
            ' 7/12 gives 7. Only rows without one draw from the running counter. Example: tracks
            ' 5, empty and empty give leaders built from 5, 1 and 2.
            If item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text <> String.Empty Then
                strNumberLeader = String.Format(strFixedLength, Val(item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text)) & SharedState.SharedValue
            Else
                intCounter = intCounter + 1
                strNumberLeader = String.Format(strFixedLength, intCounter) & SharedState.SharedValue
            End If
            ' The leader is added even when the title already starts with a number, so running
            ' this twice produces two leaders.
            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strNumberLeader & Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Renames files by putting the formatted track number and SharedState.SharedValue in front of
    ''' the current name, using the same width bands as NumberTracksByPosition. Rows with an empty
    ''' track column are left untouched: there is no counter fallback and no status change.
    ''' </summary>
    Public Sub PrefixFileNamesWithNumber()
        Dim strFixedLength As String = String.Empty
        If lstSelFiles.Count < 100 Then
            strFixedLength = StringDecryptor.DecryptString(493761906)
        ElseIf lstSelFiles.Count > 99 AndAlso lstSelFiles.Count < 1000 Then
            strFixedLength = StringDecryptor.DecryptString(493761917)
        ElseIf lstSelFiles.Count > 999 AndAlso lstSelFiles.Count < 10000 Then
            strFixedLength = StringDecryptor.DecryptString(493761903)
        End If
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763224), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strNumberLeader As String = String.Empty
            Dim fiFileName As FileInfo = Nothing
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strDirectoryName As String = String.Empty
            Dim strOrigFileName As String = String.Empty
            Try
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                ' The player is stopped before the track column is checked, so a playing file is
                ' stopped even if its row is then left as it is.
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strOrigFileName = fiFileName.Name
                If item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text <> String.Empty Then
                    strNumberLeader = String.Format(strFixedLength, Val(item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text)) & SharedState.SharedValue
                    fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNumberLeader & strOrigFileName))
                    item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNumberLeader & strOrigFileName)
                    item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNumberLeader & strOrigFileName)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                End If
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Appends SharedState.SharedValue and the formatted track number to the title of each row that
    ''' has a track number. The format width is worked out again each time a row's directory differs
    ''' from the previous row's.
    ''' </summary>
    Public Sub RenumberByFolder()
        Dim strFixedLength As String = String.Empty
        Dim intStartIndex As Integer = 0
        Dim strLastDirectory As String = String.Empty
        If lstSelFiles.Count < 100 Then
            strFixedLength = StringDecryptor.DecryptString(493761906)
        ElseIf lstSelFiles.Count > 99 AndAlso lstSelFiles.Count < 1000 Then
            strFixedLength = StringDecryptor.DecryptString(493761917)
        ElseIf lstSelFiles.Count > 999 AndAlso lstSelFiles.Count < 10000 Then
            strFixedLength = StringDecryptor.DecryptString(493761903)
        End If
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763253), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim intOffset As Integer
            ' When the directory changes, intStartIndex becomes item.Index - 1, or 0 for the first
            ' row. The loop then walks lstSelFiles from there while entries share the directory.
            ' Each step picks the format for the current intOffset, so the last step decides the
            ' width: a run that reaches offset 150 leaves the 100-to-999 format.
            If strLastDirectory <> Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text) Then
                strLastDirectory = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                If item.Index > 0 Then
                    intStartIndex = item.Index - 1
                Else
                    intStartIndex = 0
                End If
                intOffset = 0
                Do While intStartIndex + intOffset < lstSelFiles.Count AndAlso strLastDirectory = Utilities.GetDirectoryPath(lstSelFiles(intStartIndex + intOffset).SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                    If intOffset < 100 Then
                        strFixedLength = StringDecryptor.DecryptString(493761906)
                    ElseIf intOffset > 99 AndAlso intOffset < 1000 Then
                        strFixedLength = StringDecryptor.DecryptString(493761917)
                    ElseIf intOffset > 999 AndAlso intOffset < 10000 Then
                        strFixedLength = StringDecryptor.DecryptString(493761903)
                    End If
                    intOffset = intOffset + 1
                Loop
            End If
            ' Rows with an empty track column are left untouched.
            Dim strNumberTrailer As String = String.Empty
            If item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text <> String.Empty Then
                strNumberTrailer = SharedState.SharedValue & String.Format(strFixedLength, Val(item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text))
                item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text & strNumberTrailer)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Uses the same folder-width logic as RenumberByFolder, with a counter fallback for rows that
    ''' lack a track number. It appends the trailer to _taggingTitleColumn and renames each file to
    ''' its proper-cased base name plus the original extension. The trailer goes only into the title
    ''' column, never into the new file name.
    ''' </summary>
    Public Sub RenameNumberedFiles()
        Dim intCounter As UInteger = 0
        Dim strFixedLength As String = String.Empty
        Dim intStartIndex As Integer = 0
        Dim strLastDirectory As String = String.Empty
        If lstSelFiles.Count < 100 Then
            strFixedLength = StringDecryptor.DecryptString(493761906)
        ElseIf lstSelFiles.Count > 99 AndAlso lstSelFiles.Count < 1000 Then
            strFixedLength = StringDecryptor.DecryptString(493761917)
        ElseIf lstSelFiles.Count > 999 AndAlso lstSelFiles.Count < 10000 Then
            strFixedLength = StringDecryptor.DecryptString(493761903)
        End If
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763253), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim intOffset As Integer
            If strLastDirectory <> Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text) Then
                strLastDirectory = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                If item.Index <= 0 Then
                    intStartIndex = 0
                Else
                    intStartIndex = item.Index - 1
                End If
                intOffset = 0
                Do While intStartIndex + intOffset < lstSelFiles.Count AndAlso strLastDirectory = Utilities.GetDirectoryPath(lstSelFiles(intStartIndex + intOffset).SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                    If intOffset < 100 Then
                        strFixedLength = StringDecryptor.DecryptString(493761906)
                    ElseIf intOffset > 99 AndAlso intOffset < 1000 Then
                        strFixedLength = StringDecryptor.DecryptString(493761917)
                    ElseIf intOffset > 999 AndAlso intOffset < 10000 Then
                        strFixedLength = StringDecryptor.DecryptString(493761903)
                    End If
                    intOffset = intOffset + 1
                Loop
            End If
            Dim strNumberTrailer As String = String.Empty
            If item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text <> String.Empty Then
                strNumberTrailer = SharedState.SharedValue & String.Format(strFixedLength, Val(item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text))
            Else
                ' The counter is never reset when the directory changes, so fallback numbers keep
                ' counting across the whole selection rather than per folder.
                intCounter = intCounter + 1
                strNumberTrailer = SharedState.SharedValue & String.Format(strFixedLength, intCounter)
            End If
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strBaseName As String = Utilities.GetNameWithoutExtension(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
            Dim strFileType As String = String.Empty
            Dim fiFileName As FileInfo = Nothing
            Try
                fiFileName = New FileInfo(strFilePath)
                strFileType = fiFileName.Extension
                ' After this Try, the title edit and the 493761692 status are written
                ' unconditionally. Every processed row therefore ends with that status, whether
                ' the rename succeeded or failed.
                strFileName = StrConv(strBaseName, VbStrConv.ProperCase) & strFileType
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                fiFileName.MoveTo(fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName)
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = strFileName
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            End Try
            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text & strNumberTrailer)
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Reorders the selected rows by the numeric value of their track column. It lifts the rows out
    ''' of the ListView, sorts them, and inserts them back as one block at the first selected row's
    ''' index. It reads _fileTaggingListView.SelectedItems directly instead of lstSelFiles and does
    ''' not skip header rows. SelectedItems(0) must exist, so an empty selection throws.
    ''' </summary>
    Public Sub SortByTrackNumber()
        ' VB array bounds are upper bounds, so arrItems has Count + 1 rows, and the extra last row
        ' stays Nothing in both columns. CUInt(Nothing) is 0, and the sort swaps only when the
        ' left key is strictly smaller, so that row can never move left. It stays last and is
        ' never inserted.
        Dim arrItems(AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count, 1) As Object
        Dim intFirstIndex As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).Index
        Dim intCount As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count
        Dim intRow As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763291), True)
        For Each item As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Try
                ' Track text that CUInt cannot convert, including an empty string or 7/12, throws
                ' and falls back to key 0.
                arrItems(intRow, 0) = CUInt(item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text)
            Catch ex As Exception
                arrItems(intRow, 0) = 0
            End Try
            arrItems(intRow, 1) = item
            ' Rows are removed as they are collected; their ListViewItem objects stay in arrItems
            ' until they are inserted again below.
            item.Remove()
            intRow = intRow + 1
        Next
        Dim intOuter As Integer = 0
        Dim intInner As Integer = 0
        Dim objTempKey As Object = Nothing
        Dim objTempItem As Object = Nothing
        ' Bubble sort into descending key order: each of intCount passes swaps neighbours whose
        ' left key is smaller. Every row is then inserted at the same index, which reverses the
        ' order, so the rows appear in ascending order. Example: keys 3, 1, 2 sort to 3, 2, 1, and
        ' inserting 3, then 2, then 1 at intFirstIndex leaves 1, 2, 3. Equal keys never swap, so
        ' rows with equal numbers end up in the reverse of their original order.
        For intOuter = 0 To intCount - 1
            For intInner = 0 To intCount - 1
                If CUInt(arrItems(intInner, 0)) < CUInt(arrItems(intInner + 1, 0)) Then
                    objTempKey = arrItems(intInner, 0)
                    objTempItem = arrItems(intInner, 1)
                    arrItems(intInner, 0) = arrItems(intInner + 1, 0)
                    arrItems(intInner, 1) = arrItems(intInner + 1, 1)
                    arrItems(intInner + 1, 0) = objTempKey
                    arrItems(intInner + 1, 1) = objTempItem
                End If
            Next
        Next
        For intIndex As Integer = 0 To intCount - 1
            AppGlobals.MainForm._fileTaggingListView.Items.Insert(intFirstIndex, DirectCast(arrItems(intIndex, 1), ListViewItem))
        Next
        ' Scrolls so that the row just above the block is at the top, or the first row when the
        ' block starts at index 0.
        If intFirstIndex > 0 Then
            AppGlobals.MainForm._fileTaggingListView.TopItem = AppGlobals.MainForm._fileTaggingListView.Items(intFirstIndex - 1)
        ElseIf intFirstIndex = 0 Then
            AppGlobals.MainForm._fileTaggingListView.TopItem = AppGlobals.MainForm._fileTaggingListView.Items(0)
        End If
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Empties _taggingTrackNumberColumn for every selected non-header row and marks each row
    ''' changed. No file is touched.
    ''' </summary>
    Public Sub ClearTrackNumbers()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763273), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            item.SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text = String.Empty
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Fills tag columns from the last three backslash-separated parts of the full path, each only
    ''' when its flag is set. The third-from-last part goes to the artist column and the
    ''' second-from-last to _taggingAlbumColumn. The last part goes to _taggingTitleColumn after
    ''' Utilities.GetNameWithoutExtension. Example: C:\Music\Band\Record\x.ext splits into five
    ''' parts, giving Band and Record.
    ''' </summary>
    Public Sub SplitPathIntoFields(ByVal blnArtist As Boolean, ByVal blnTitle As Boolean, ByVal blnGenre As Boolean)
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763304), True)
        For Each item As ListViewItem In lstSelFiles
            If Not AppGlobals.MainForm.IsRowHeader(item) Then
                Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                Dim arrPathParts As String() = strFilePath.Split("\"c)
                ' A path with fewer than four parts, such as C:\Record\x.ext with three, gets the
                ' 493763121 status and no field change, whichever flags are set.
                If arrPathParts.Length < 4 Then
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763121)
                Else
                    If blnArtist Then
                        Dim strArtistPart As String = arrPathParts(arrPathParts.Length - 3)
                        item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtistPart
                    End If
                    If blnTitle Then
                        Dim strTitlePart As String = arrPathParts(arrPathParts.Length - 2)
                        item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitlePart
                    End If
                    If blnGenre Then
                        Dim strGenrePart As String = Utilities.GetNameWithoutExtension(arrPathParts(arrPathParts.Length - 1))
                        item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenrePart
                    End If
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763078)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            ' DoEvents runs pending window messages after every row, header rows included, so the
            ' form keeps repainting during a long selection.
            Application.DoEvents()
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Reads the file name from the full-path column, not from the file-name column. It then looks
    ''' for the first three-character window equal to either of two decrypted marker strings. Text
    ''' before the marker becomes the artist, and text after it, minus its last four characters,
    ''' goes to _taggingTitleColumn. Rows without a marker are left unchanged.
    ''' </summary>
    Public Sub ParseLeadingNumbers()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763304), True)
        For Each item As ListViewItem In lstSelFiles
            If Not AppGlobals.MainForm.IsRowHeader(item) Then
                Dim strFileNameText As String = Utilities.GetFileNameFromPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                Dim strArtistText As String = item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
                Dim strNewGenre As String = String.Empty
                Dim blnFound As Boolean = False
                For intCounter As Integer = 1 To Len(strFileNameText)
                    If Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493763111) Or Mid(strFileNameText, intCounter, 3) = StringDecryptor.DecryptString(493763117) Then
                        ' If the name starts with two digits, the part before the marker is not
                        ' used as an artist: the artist column is kept, or set to
                        ' DecryptString(493763163) when blank. Otherwise Left(name, intCounter)
                        ' becomes the artist; it ends with the marker's first character, and Trim
                        ' then drops surrounding spaces.
                        If Asc(Left(strFileNameText, 1)) >= 48 And Asc(Left(strFileNameText, 1)) <= 57 And (Asc(Mid(strFileNameText, 2, 1)) >= 48 And Asc(Mid(strFileNameText, 2, 1)) <= 57) Then
                            If Trim(strArtistText) = String.Empty Then
                                strArtistText = StringDecryptor.DecryptString(493763163)
                            End If
                        Else
                            strArtistText = Trim(Left(strFileNameText, intCounter))
                        End If
                        ' Right takes the text after the three marker characters, and Left then
                        ' drops the last four characters. Example: in a 20-character name with the
                        ' marker at position 6, characters 9 to 20 are kept and trimmed, and then
                        ' all but their last four remain.
                        strNewGenre = Trim(Right(strFileNameText, Len(strFileNameText) - (intCounter + 2)))
                        strNewGenre = Left(strNewGenre, Len(strNewGenre) - 4)
                        Utilities.CapitalizeFirst(strArtistText)
                        Utilities.CapitalizeFirst(strNewGenre)
                        blnFound = True
                        Exit For
                    End If
                Next
                If blnFound Then
                    item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtistText
                    item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strNewGenre
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763078)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                End If
            End If
            Application.DoEvents()
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Sets _taggingAlbumColumn to the last segment of the file's directory, as
    ''' Utilities.GetLastPathSegment returns it. An empty segment writes the 493763121 status
    ''' instead. Any exception, for example from FileInfo on an invalid path, goes to that row's
    ''' status.
    ''' </summary>
    Public Sub FillFolderNameField()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763304), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Try
                Dim strFolderName As String = String.Empty
                Dim fiFileName As New FileInfo(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                Dim strLastSegment As String = Utilities.GetLastPathSegment(fiFileName.DirectoryName)
                If strLastSegment.Length > 0 Then
                    strFolderName = strLastSegment
                    item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strFolderName
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763078)
                    AppGlobals.MainForm._fileTaggingListView.SetModified(True)
                Else
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763121)
                End If
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Rewrites each row's _taggingTitleColumn text by inserting the artist text. A title that
    ''' starts with a digit keeps its leading run of digits and spaces and skips the separator
    ''' characters after it. It then becomes that run, SharedState.SharedValue, an optional spacer,
    ''' the artist, SharedState.SharedValue and the rest. Any other non-empty title becomes artist,
    ''' SharedValue, title, and an empty title becomes the artist alone.
    ''' </summary>
    Public Sub FormatTrackNumbers()
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763185), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strArtistText As String = item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
            Dim strGenreText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
            Dim strNewGenre As String = String.Empty
            Dim strSpacer As String = String.Empty
            If strGenreText.Length <= 0 Then
                strNewGenre = strArtistText
            ElseIf Asc(Mid(strGenreText, 1, 1)) > 47 And Asc(Mid(strGenreText, 1, 1)) < 58 Then
                For intCounter As Integer = 1 To Len(strGenreText)
                    ' And binds tighter than Or, so this reads as (digit) Or (code 32, a space).
                    ' Meeting a space sets strSpacer to DecryptString(493761746), which is used in
                    ' the final build.
                    If Asc(Mid(strGenreText, intCounter, 1)) > 47 And Asc(Mid(strGenreText, intCounter, 1)) < 58 Or Asc(Mid(strGenreText, intCounter, 1)) = 32 Then
                        If Asc(Mid(strGenreText, intCounter, 1)) = 32 Then
                            strSpacer = StringDecryptor.DecryptString(493761746)
                        End If
                        strNewGenre = strNewGenre & Mid(strGenreText, intCounter, 1)
                    Else
                        ' Moves intCounter past the separator characters, so the rest that is
                        ' copied starts at the first character that is not a separator.
                        Do While Mid(strGenreText, intCounter, 1) = StringDecryptor.DecryptString(493748272) Or
                                 Mid(strGenreText, intCounter, 1) = StringDecryptor.DecryptString(493761706) Or
                                 Mid(strGenreText, intCounter, 1) = StringDecryptor.DecryptString(493751079) Or
                                 Mid(strGenreText, intCounter, 1) = StringDecryptor.DecryptString(493761746)
                            intCounter = intCounter + 1
                        Loop
                        strNewGenre = strNewGenre & SharedState.SharedValue & strSpacer & strArtistText & SharedState.SharedValue & Mid(strGenreText, intCounter, Len(strGenreText) - intCounter + 1)
                        Exit For
                    End If
                Next
            End If
            ' Reached for titles that do not start with a digit. A title made only of digits and
            ' spaces already filled strNewGenre with itself above, so it stays as it was apart
            ' from trimming.
            If Len(strNewGenre) = 0 Then
                strNewGenre = strArtistText & SharedState.SharedValue & strGenreText
            End If
            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(strNewGenre)
            item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
            AppGlobals.MainForm._fileTaggingListView.SetModified(True)
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Renames every selected file with a running number formatted from strNumberMask. The number
    ''' goes before or after either strBaseName or the file's current name, joined by strSeparator.
    ''' The number starts at 0 and grows by intStep per row, or by 1 when intStep is 0, so the first
    ''' row gets intStep, or 1. It neither stops the player nor touches the status bar text.
    ''' </summary>
    Public Sub RenameSequentially(ByVal strNumberMask As String,
                                  ByVal intStep As Integer,
                                  ByVal blnNumberAfterName As Boolean,
                                  ByVal strSeparator As String,
                                  ByVal strBaseName As String)
        Dim strNumberText As String = String.Empty
        Dim strNewName As String = String.Empty
        Dim intNumber As Integer = 0
        Dim strFormat As String = StringDecryptor.DecryptString(493763176)
        Dim intRenamed As Integer = 0
        ' The format gets one DecryptString(493760029) piece for each '0' character (code 48) in
        ' the mask, placed between the start and end pieces. Other mask characters are ignored, so
        ' a mask with three zeros and two other characters gives three pieces.
        For intCounter As Integer = 1 To Len(strNumberMask)
            If Asc(Mid(strNumberMask, intCounter, 1)) = 48 Then
                strFormat = strFormat & StringDecryptor.DecryptString(493760029)
            End If
        Next
        strFormat = strFormat & StringDecryptor.DecryptString(493748271)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strFileNameText As String = item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
            Dim strDirectoryName As String = String.Empty
            Dim strFileType As String = String.Empty
            Dim fiFileName As FileInfo
            Try
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                ' The number advances before MoveTo, so a row whose rename fails still uses up its
                ' number. Header rows, skipped before the Try, do not use one.
                If intStep = 0 Then
                    intNumber = intNumber + 1
                Else
                    intNumber = intNumber + intStep
                End If
                strNumberText = String.Format(strFormat, intNumber)
                ' Four shapes, using base Track, separator _, number text N and extension .mp3.
                ' After the name with a base gives Track_N.mp3, and after the name without a base
                ' uses the current name minus its extension. Before the name with a base gives
                ' N_Track.mp3, and before the name without a base puts N_ in front of the whole
                ' current name, extension included.
                If blnNumberAfterName Then
                    If Len(strBaseName) > 0 Then
                        strNewName = strBaseName & strSeparator & strNumberText & strFileType
                    Else
                        strNewName = Utilities.GetNameWithoutExtension(strFileNameText) & strSeparator & strNumberText & strFileType
                    End If
                ElseIf Len(strBaseName) > 0 Then
                    strNewName = strNumberText & strSeparator & strBaseName & strFileType
                Else
                    strNewName = strNumberText & strSeparator & strFileNameText
                End If
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewName))
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewName)
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intRenamed = intRenamed + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message.ToString()
            Finally
                fiFileName = Nothing
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Renames each file to a number plus its original extension. intNumber starts at
    ''' intStartNumber - 1 and each row adds intStep, or 1 when intStep is 0. So start 1 with step 0
    ''' gives 1, 2, 3, while start 1 with step 2 gives 2, 4, 6. A name already present in the
    ''' directory makes MoveTo throw, and that row shows the error status.
    ''' </summary>
    Public Sub RenumberFiles(ByVal intStartNumber As Integer, ByVal intStep As Integer)
        Dim strNewFileName As String = String.Empty
        Dim intNumber As Integer = intStartNumber - 1
        Dim intRenamed As Integer = 0
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
            Dim strDirectoryName As String = String.Empty
            Dim strFileType As String = String.Empty
            Dim fiFileName As FileInfo
            Try
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                If intStep = 0 Then
                    intNumber = intNumber + 1
                Else
                    intNumber = intNumber + intStep
                End If
                strNewFileName = intNumber.ToString() & strFileType
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intRenamed = intRenamed + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message.ToString()
            Finally
                fiFileName = Nothing
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Renames each file to its trimmed _taggingTitleColumn text plus the original extension,
    ''' passed through Utilities.SanitizeFileName. Rows with a blank title get the 493763469 status.
    ''' The index prefix is built only when blnAddIndex is True: indices under 10 get the
    ''' DecryptString(493760029) piece in front, and every index is followed by
    ''' SharedState.SharedValue.
    ''' </summary>
    Public Sub RenameWithIndexPrefix()
        Dim strFilePath As String = String.Empty
        Dim strFileType As String = String.Empty
        Dim strNewFileName As String = String.Empty
        Dim strDirectoryName As String = String.Empty
        Dim intIndex As Integer = 0
        Dim blnAddIndex As Boolean = False
        Dim strIndexPrefix As String = String.Empty
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763478), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text) <> String.Empty Then
                If blnAddIndex Then
                    intIndex = intIndex + 1
                    If intIndex < 10 Then
                        strIndexPrefix = StringDecryptor.DecryptString(493760029) & intIndex.ToString() & SharedState.SharedValue
                    Else
                        strIndexPrefix = Trim(intIndex.ToString()) & SharedState.SharedValue
                    End If
                Else
                    strIndexPrefix = String.Empty
                End If
                Dim fiFileName As FileInfo
                Try
                    strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                    If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                        AppGlobals.MainForm._audioFilePlayer.Stop()
                    End If
                    fiFileName = New FileInfo(strFilePath)
                    strDirectoryName = fiFileName.DirectoryName
                    strFileType = fiFileName.Extension
                    ' Trim runs before sanitizing, and SanitizeFileName receives the whole name,
                    ' extension included.
                    strNewFileName = Trim(strIndexPrefix & Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text) & strFileType)
                    strNewFileName = Utilities.SanitizeFileName(strNewFileName)
                    fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                    item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                    item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                    intRenamed = intRenamed + 1
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                Finally
                    fiFileName = Nothing
                End Try
            Else
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763469)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Same flow as RenameWithIndexPrefix, but the name is the artist, SharedState.SharedValue and
    ''' the title, then the extension. Rows missing either text are skipped with no status written.
    ''' </summary>
    Public Sub RenameWithTrackPrefix()
        Dim strFilePath As String = String.Empty
        Dim strFileType As String = String.Empty
        Dim strNewFileName As String = String.Empty
        Dim strDirectoryName As String = String.Empty
        Dim intIndex As Integer = 0
        Dim blnAddIndex As Boolean = False
        Dim strIndexPrefix As String = String.Empty
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763478), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text) = String.Empty Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text) = String.Empty Then Continue For
            If blnAddIndex Then
                intIndex = intIndex + 1
                If intIndex < 10 Then
                    strIndexPrefix = StringDecryptor.DecryptString(493760029) & intIndex.ToString() & SharedState.SharedValue
                Else
                    strIndexPrefix = Trim(intIndex.ToString()) & SharedState.SharedValue
                End If
            Else
                strIndexPrefix = String.Empty
            End If
            Dim fiFileName As FileInfo
            Try
                strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                Dim strArtistText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
                Dim strGenreText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
                strNewFileName = Trim(strIndexPrefix & strArtistText & SharedState.SharedValue & strGenreText) & strFileType
                strNewFileName = Utilities.SanitizeFileName(strNewFileName)
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intRenamed = intRenamed + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            Finally
                fiFileName = Nothing
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Same flow, but the name is the _taggingAlbumColumn text, SharedState.SharedValue and the
    ''' title, then the extension. Rows missing either text are skipped silently.
    ''' </summary>
    Public Sub RenameWithGroupPrefix()
        Dim strFilePath As String = String.Empty
        Dim strFileType As String = String.Empty
        Dim strNewFileName As String = String.Empty
        Dim strDirectoryName As String = String.Empty
        Dim intIndex As Integer = 0
        Dim blnAddIndex As Boolean = False
        Dim strIndexPrefix As String = String.Empty
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763478), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text) = String.Empty Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text) = String.Empty Then Continue For
            If blnAddIndex Then
                intIndex = intIndex + 1
                If intIndex < 10 Then
                    strIndexPrefix = StringDecryptor.DecryptString(493760029) & intIndex.ToString() & SharedState.SharedValue
                Else
                    strIndexPrefix = Trim(intIndex.ToString()) & SharedState.SharedValue
                End If
            Else
                strIndexPrefix = String.Empty
            End If
            Dim fiFileName As FileInfo
            Try
                strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                Dim strTitleText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
                Dim strGenreText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
                strNewFileName = Trim(strIndexPrefix & strTitleText & SharedState.SharedValue & strGenreText) & strFileType
                strNewFileName = Utilities.SanitizeFileName(strNewFileName)
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intRenamed = intRenamed + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            Finally
                fiFileName = Nothing
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Same flow, with artist, album and title joined by SharedState.SharedValue, then the
    ''' extension. Rows where any of the three is blank are skipped silently.
    ''' </summary>
    Public Sub RenameWithFullPrefix()
        Dim strFilePath As String = String.Empty
        Dim strFileType As String = String.Empty
        Dim strNewFileName As String = String.Empty
        Dim strDirectoryName As String = String.Empty
        Dim intIndex As Integer = 0
        Dim blnAddIndex As Boolean = False
        Dim strIndexPrefix As String = String.Empty
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763478), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text) = String.Empty Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text) = String.Empty Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text) = String.Empty Then Continue For
            If blnAddIndex Then
                intIndex = intIndex + 1
                If intIndex < 10 Then
                    strIndexPrefix = StringDecryptor.DecryptString(493760029) & intIndex.ToString() & SharedState.SharedValue
                Else
                    strIndexPrefix = Trim(intIndex.ToString()) & SharedState.SharedValue
                End If
            Else
                strIndexPrefix = String.Empty
            End If
            Dim fiFileName As FileInfo
            Try
                strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                fiFileName = New FileInfo(strFilePath)
                strDirectoryName = fiFileName.DirectoryName
                strFileType = fiFileName.Extension
                Dim strArtistText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text)
                Dim strTitleText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
                Dim strGenreText As String = Trim(item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text)
                strNewFileName = Trim(strIndexPrefix & strArtistText & SharedState.SharedValue & strTitleText & SharedState.SharedValue & strGenreText) & strFileType
                strNewFileName = Utilities.SanitizeFileName(strNewFileName)
                fiFileName.MoveTo(strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName))
                item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = strDirectoryName & StringDecryptor.DecryptString(493748849) & Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = Trim(strNewFileName)
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                intRenamed = intRenamed + 1
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            Finally
                fiFileName = Nothing
            End Try
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Moves each selected file into strTargetFolder under its own name and removes moved rows from
    ''' the list. When a file of that name already exists there, it asks through
    ''' dlgFileOverwriteConfirm. Header rows are removed from the list rather than skipped. A
    ''' progress bar counts processed rows, and the final label carries the moved count.
    ''' </summary>
    Public Sub MoveFilesToFolder(ByVal strTargetFolder As String)
        ' The three All flags let one dialog answer apply to every later conflict in this call.
        ' They are locals, so the next call asks again.
        Dim blnSkipAll As Boolean = False
        Dim blnReplaceAll As Boolean = False
        Dim blnKeepBothAll As Boolean = False
        Dim intMoved As Integer = 0
        Dim intProcessed As Integer = 0
        Dim strFileNameText As String = String.Empty
        Dim strSourceDirectory As String = String.Empty
        Dim strTargetDirectory As String = String.Empty
        AppGlobals.MainForm._mainProgressBar.Maximum = lstSelFiles.Count
        AppGlobals.MainForm._mainProgressBar.Visible = True
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then
                item.Remove()
                Continue For
            End If
            strSourceDirectory = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
            strFileNameText = Utilities.GetFileNameFromPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
            AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493758771) & strFileNameText & StringDecryptor.DecryptString(493758948)
            strTargetDirectory = strTargetFolder
            Try
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                Dim blnMoved As Boolean = False
                Dim blnSkipped As Boolean = False
                Dim blnReplaced As Boolean = False
                Dim blnKeptBoth As Boolean = False
                Dim fiSource As New FileInfo(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                ' The conflict test is FileExists on the target path. The dialog shows the source
                ' path, and the sizes and creation times of both files.
                If My.Computer.FileSystem.FileExists(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText) Then
                    If Not blnSkipAll AndAlso Not blnReplaceAll AndAlso Not blnKeepBothAll Then
                        Dim fiTarget As New FileInfo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        Dim dlgConfirm As New Mp3TagExpress.dlgFileOverwriteConfirm()
                        dlgConfirm.GetFileToCopyLabel().Text = StringDecryptor.DecryptString(493758781)
                        dlgConfirm.FullFileName = fiSource.FullName
                        dlgConfirm.CopySize = fiSource.Length.ToString() & StringDecryptor.DecryptString(493758725)
                        dlgConfirm.CopyDate = fiSource.CreationTime.ToShortDateString() & StringDecryptor.DecryptString(493748256) & fiSource.CreationTime.ToShortTimeString()
                        dlgConfirm.ReplaceSize = fiTarget.Length.ToString() & StringDecryptor.DecryptString(493758725)
                        dlgConfirm.ReplaceDate = fiTarget.CreationTime.ToShortDateString() & StringDecryptor.DecryptString(493748256) & fiTarget.CreationTime.ToShortTimeString()
                        dlgConfirm.ShowDialog()
                        ' Dialog results, as handled here: 4 skips this file; 2 deletes the
                        ' existing target and moves; 8 skips this and every later conflict; 6
                        ' replaces this and every later conflict. 10 moves under a name from
                        ' Utilities.GetUniqueFileName, now and for later conflicts. Any other
                        ' result sets no flag, so the row stays listed with an unchanged status.
                        If dlgConfirm.dlgResult = 4 Then
                            blnSkipped = True
                        ElseIf dlgConfirm.dlgResult = 2 Then
                            ' The existing target is deleted first because FileInfo.MoveTo throws
                            ' when the destination file exists.
                            My.Computer.FileSystem.DeleteFile(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            blnReplaced = True
                        ElseIf dlgConfirm.dlgResult = 8 Then
                            blnSkipAll = True
                            blnSkipped = True
                        ElseIf dlgConfirm.dlgResult = 6 Then
                            blnReplaceAll = True
                            My.Computer.FileSystem.DeleteFile(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            blnReplaced = True
                        ElseIf dlgConfirm.dlgResult = 10 Then
                            blnKeepBothAll = True
                            Dim strUniqueName As String = Utilities.GetUniqueFileName(strTargetDirectory, strFileNameText)
                            fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strUniqueName)
                            blnKeptBoth = True
                        End If
                    ElseIf blnSkipAll Then
                        blnSkipped = True
                    ElseIf blnReplaceAll Then
                        My.Computer.FileSystem.DeleteFile(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        blnReplaced = True
                    ElseIf blnKeepBothAll Then
                        Dim strUniqueName As String = Utilities.GetUniqueFileName(strTargetDirectory, strFileNameText)
                        fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strUniqueName)
                        blnKeptBoth = True
                    End If
                Else
                    fiSource.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                    blnMoved = True
                End If
                ' Skipped rows keep their place with the 493763500 status. Moved, replaced and
                ' kept-both rows are removed from the ListView, which also takes them out of the
                ' selection.
                If blnSkipped Then
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763500)
                ElseIf blnMoved OrElse blnReplaced OrElse blnKeptBoth Then
                    item.Remove()
                    intMoved = intMoved + 1
                End If
            Catch ex As Exception
                ' A failure writes the 493763550 prefix plus the message, and the row stays
                ' listed.
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763550) & ex.Message
            End Try
            ' intProcessed counts non-header rows, successes and failures alike, while Maximum
            ' came from the raw selection count, which includes header rows.
            intProcessed = intProcessed + 1
            AppGlobals.MainForm._mainProgressBar.Value = intProcessed
        Next
        AppGlobals.MainForm._mainProgressBar.Value = 0
        AppGlobals.MainForm._mainProgressBar.Visible = False
        AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493763569) & Trim(intMoved.ToString()) & StringDecryptor.DecryptString(493763580)
    End Sub

    ''' <summary>
    ''' Moves whole source directories into strTargetFolder, each keeping its base name, and removes
    ''' every visited row from the list. A directory is moved only when its target path differs from
    ''' its current path and it differs from the last directory handled. A run of adjacent rows from
    ''' one folder therefore causes a single move.
    ''' </summary>
    Public Sub MoveFoldersToFolder(ByVal strTargetFolder As String)
        Dim intMoved As Integer = 0
        Dim strSourceDirectory As String = String.Empty
        Dim strLastDirectory As String = String.Empty
        Dim strFolderName As String = String.Empty
        Dim strNewDirectory As String = String.Empty
        For Each item As ListViewItem In lstSelFiles
            If Not AppGlobals.MainForm.IsRowHeader(item) Then
                strSourceDirectory = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                strFolderName = Utilities.GetBaseName(strSourceDirectory)
                strNewDirectory = strTargetFolder & StringDecryptor.DecryptString(493748849) & strFolderName
                If strSourceDirectory <> strNewDirectory AndAlso strLastDirectory <> strSourceDirectory Then
                    strLastDirectory = strSourceDirectory
                    AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493758771) & strFolderName & StringDecryptor.DecryptString(493758948)
                    Try
                        Dim diFolder As New DirectoryInfo(strLastDirectory)
                        diFolder.MoveTo(strNewDirectory)
                        intMoved = intMoved + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                        ' The first failure writes the error to that row, and Exit For ends the
                        ' whole operation. That row stays listed because the Remove below is
                        ' skipped, and later rows are not visited.
                        Exit For
                    End Try
                End If
            End If
            ' Each visited row is removed, including header rows and rows whose folder was already
            ' moved or needed no move.
            item.Remove()
        Next
        ' Str puts a leading space before non-negative numbers, which Trim removes.
        AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493763569) & Trim(Str(intMoved)) & StringDecryptor.DecryptString(493763566)
    End Sub

    ''' <summary>
    ''' Moves each file into a subfolder of its own directory named after the trimmed
    ''' _taggingAlbumColumn text. The subfolder is created when it is missing, and moved rows are
    ''' removed from the list. Rows with a blank album get the 493763387 status.
    ''' </summary>
    Public Sub MoveFilesIntoSubfolders()
        Dim strFilePath As String = String.Empty
        Dim strFolderName As String = String.Empty
        Dim strFileNameText As String = String.Empty
        Dim strDirectoryName As String = String.Empty
        Dim strTargetDirectory As String = String.Empty
        Dim intMoved As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763356), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            If Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text) <> String.Empty Then
                strFilePath = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                strFolderName = Trim(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text)
                strFileNameText = Utilities.GetFileNameFromPath(strFilePath)
                strDirectoryName = Utilities.GetDirectoryPath(strFilePath)
                strTargetDirectory = strDirectoryName & StringDecryptor.DecryptString(493748849) & strFolderName
                Dim diTarget As New DirectoryInfo(strTargetDirectory)
                If Not diTarget.Exists Then
                    diTarget.Create()
                End If
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                Try
                    Dim fiFileName As New FileInfo(strFilePath)
                    fiFileName.MoveTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                    intMoved = intMoved + 1
                    item.Remove()
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                End Try
            Else
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763387)
            End If
        Next
        ' The success message names strTargetDirectory, which holds only the subfolder computed
        ' for the last row that had an album.
        If intMoved > 0 Then
            AppGlobals.MainForm.SetStatus(intMoved.ToString() & StringDecryptor.DecryptString(493763368) & strTargetDirectory, False)
        Else
            AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493763403), False)
        End If
    End Sub

    ''' <summary>
    ''' Copy counterpart of MoveFilesToFolder, with the same dialog and the same All flags, but
    ''' using FileInfo.CopyTo. Copied rows stay listed with the 493763424 status, and header rows
    ''' are skipped instead of removed. The player is still stopped for a file it holds before
    ''' copying.
    ''' </summary>
    Public Sub CopyFilesToFolder(ByVal strTargetFolder As String)
        Dim blnSkipAll As Boolean = False
        Dim blnReplaceAll As Boolean = False
        Dim blnKeepBothAll As Boolean = False
        Dim intCopied As Integer = 0
        Dim intProcessed As Integer = 0
        Dim strFileNameText As String = String.Empty
        Dim strSourceDirectory As String = String.Empty
        Dim strTargetDirectory As String = String.Empty
        Dim strSourceFolderName As String = String.Empty
        Dim strCopyDirectory As String = String.Empty
        AppGlobals.MainForm._mainProgressBar.Maximum = lstSelFiles.Count
        AppGlobals.MainForm._mainProgressBar.Visible = True
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            strSourceDirectory = Utilities.GetDirectoryPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
            strFileNameText = Utilities.GetFileNameFromPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
            strSourceFolderName = Utilities.GetBaseName(strSourceDirectory)
            AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493758971) & strFileNameText & StringDecryptor.DecryptString(493758948)
            strCopyDirectory = strTargetFolder
            Try
                If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text Then
                    AppGlobals.MainForm._audioFilePlayer.Stop()
                End If
                Dim blnCopied As Boolean = False
                Dim blnSkipped As Boolean = False
                Dim blnReplaced As Boolean = False
                Dim blnKeptBoth As Boolean = False
                Dim fiSource As New FileInfo(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                ' Same result codes as in MoveFilesToFolder. Replace deletes the existing target
                ' first because FileInfo.CopyTo without an overwrite flag throws when the
                ' destination exists.
                If My.Computer.FileSystem.FileExists(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText) Then
                    If Not blnSkipAll AndAlso Not blnReplaceAll AndAlso Not blnKeepBothAll Then
                        Dim fiTarget As New FileInfo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        Dim dlgConfirm As New Mp3TagExpress.dlgFileOverwriteConfirm()
                        dlgConfirm.GetFileToCopyLabel().Text = StringDecryptor.DecryptString(493758781)
                        dlgConfirm.FullFileName = fiSource.FullName
                        dlgConfirm.CopySize = fiSource.Length.ToString() & StringDecryptor.DecryptString(493758725)
                        dlgConfirm.CopyDate = fiSource.CreationTime.ToShortDateString() & StringDecryptor.DecryptString(493748256) & fiSource.CreationTime.ToShortTimeString()
                        dlgConfirm.ReplaceSize = fiTarget.Length.ToString() & StringDecryptor.DecryptString(493758725)
                        dlgConfirm.ReplaceDate = fiTarget.CreationTime.ToShortDateString() & StringDecryptor.DecryptString(493748256) & fiTarget.CreationTime.ToShortTimeString()
                        dlgConfirm.ShowDialog()
                        If dlgConfirm.dlgResult = 4 Then
                            blnSkipped = True
                        ElseIf dlgConfirm.dlgResult = 2 Then
                            My.Computer.FileSystem.DeleteFile(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            blnReplaced = True
                        ElseIf dlgConfirm.dlgResult = 8 Then
                            blnSkipAll = True
                            blnSkipped = True
                        ElseIf dlgConfirm.dlgResult = 6 Then
                            blnReplaceAll = True
                            My.Computer.FileSystem.DeleteFile(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                            blnReplaced = True
                        ElseIf dlgConfirm.dlgResult = 10 Then
                            blnKeepBothAll = True
                            ' The unique name is computed and used in one expression.
                            ' Keep-both-all makes later conflicts call Utilities.GetUniqueFileName
                            ' again without asking.
                            fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & Utilities.GetUniqueFileName(strCopyDirectory, strFileNameText))
                            blnKeptBoth = True
                        End If
                    ElseIf blnSkipAll Then
                        blnSkipped = True
                    ElseIf blnReplaceAll Then
                        My.Computer.FileSystem.DeleteFile(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                        blnReplaced = True
                    ElseIf blnKeepBothAll Then
                        fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & Utilities.GetUniqueFileName(strCopyDirectory, strFileNameText))
                        blnKeptBoth = True
                    End If
                Else
                    fiSource.CopyTo(strCopyDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                    blnCopied = True
                End If
                If blnSkipped Then
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763500)
                ElseIf blnCopied OrElse blnReplaced OrElse blnKeptBoth Then
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763424)
                    intCopied = intCopied + 1
                End If
            Catch ex As Exception
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
            End Try
            intProcessed = intProcessed + 1
            AppGlobals.MainForm._mainProgressBar.Value = intProcessed
        Next
        AppGlobals.MainForm._mainProgressBar.Value = 0
        AppGlobals.MainForm._mainProgressBar.Visible = False
        AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493762707) & Trim(Str(intCopied)) & StringDecryptor.DecryptString(493763580)
    End Sub

    ''' <summary>
    ''' Copies each file into a folder tree under strTargetFolder built from the row's tags. The
    ''' tree is a decrypted root piece, then the artist, then the joining piece and the album when
    ''' present, created through Utilities.CreateDirectoryPath. FileInfo.CopyTo without an overwrite
    ''' flag throws if the file already exists there, and that shows as an error status.
    ''' </summary>
    Public Sub CopyFilesToFolderWithTags(ByVal strTargetFolder As String)
        Dim intProcessed As Integer = 0
        Dim strFileNameText As String = String.Empty
        Dim strFileType As String = String.Empty
        AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493762717) & strTargetFolder & StringDecryptor.DecryptString(493762747)
        AppGlobals.MainForm._mainProgressBar.Maximum = lstSelFiles.Count
        AppGlobals.MainForm._mainProgressBar.Visible = True
        For Each item As ListViewItem In lstSelFiles
            If Not AppGlobals.MainForm.IsRowHeader(item) Then
                strFileNameText = Utilities.GetFileNameFromPath(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                strFileType = Utilities.GetExtension(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493758971) & strFileNameText & StringDecryptor.DecryptString(493758948)
                Try
                    ' Parts are appended only when non-empty. An empty artist leaves the root
                    ' piece directly followed by the joining piece and the album.
                    Dim strSubFolder As String = StringDecryptor.DecryptString(493762721)
                    If Len(item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text) > 0 Then
                        strSubFolder = strSubFolder & item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
                    End If
                    If Len(item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text) > 0 Then
                        strSubFolder = strSubFolder & StringDecryptor.DecryptString(493748849) & item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text
                    End If
                    Dim strTargetDirectory As String = Utilities.CreateDirectoryPath(strTargetFolder, strSubFolder, False)
                    Dim fiFileName As New FileInfo(item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text)
                    fiFileName.CopyTo(strTargetDirectory & StringDecryptor.DecryptString(493748849) & strFileNameText)
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493763424)
                Catch ex As Exception
                    item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                End Try
                ' intProcessed also counts failures, and the final label reports that count rather
                ' than only successful copies.
                intProcessed = intProcessed + 1
                AppGlobals.MainForm._mainProgressBar.Value = intProcessed
            End If
            Application.DoEvents()
        Next
        AppGlobals.MainForm._mainProgressBar.Value = 0
        AppGlobals.MainForm._mainProgressBar.Visible = False
        AppGlobals.MainForm._mainStatusLabel.Text = StringDecryptor.DecryptString(493762707) & Trim(Str(intProcessed)) & StringDecryptor.DecryptString(493763580)
    End Sub

    ''' <summary>
    ''' Returns strText with its first case-insensitive occurrence of strRemove cut out, or
    ''' unchanged when there is none. A window as long as strRemove slides along the text. On the
    ''' first match the counter jumps past it; otherwise the window's first character is copied.
    ''' Once the window is shorter than strRemove, the remaining tail is appended whole and the loop
    ''' ends.
    ''' </summary>
    Private Function RemoveFirstOccurrence(ByVal strText As String, ByVal strRemove As String) As String
        Dim strResult As String = String.Empty
        Dim strPart As String = String.Empty
        Dim intFound As Integer = 0
        For intCounter As Integer = 1 To strText.Length
            strPart = Mid(strText, intCounter, strRemove.Length)
            ' Example with strText 'Abc - Song' and strRemove 'abc': at 1 the window Abc matches,
            ' the counter jumps to 3, and Next moves it to 4. Windows 4 to 8 copy ' - So' one
            ' character at a time. At 9 the window 'ng' is short, so it is appended and the loop
            ' ends, giving ' - Song', which callers trim. intFound limits removal to the first
            ' match; later matches are copied.
            If LCase(strPart) = LCase(strRemove) And intFound = 0 Then
                intCounter = intCounter + (strRemove.Length - 1)
                intFound = intFound + 1
            Else
                ' An empty strText skips the loop and returns an empty string. A strText shorter
                ' than strRemove reaches this branch on the first pass and is returned whole.
                If Len(strPart) < strRemove.Length Then
                    strResult = strResult & strPart
                    Exit For
                End If
                If Len(strPart) = strRemove.Length Then
                    strResult = strResult & Mid(strText, intCounter, 1)
                End If
            End If
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Removes every occurrence of DecryptString(493756755) from the chosen field and then tidies
    ''' the result with NormalizeSpacing. Artist maps to _taggingArtistColumn, Album to
    ''' _taggingAlbumArtistColumn, Title to _taggingAlbumColumn and Genre to _taggingTitleColumn.
    ''' FileName renames the file using its cleaned base name with the original extension appended.
    ''' </summary>
    Public Sub ApplyFieldOperation(ByVal operation As ReplaceOperation)
        Dim intRenamed As Integer = 0
        AppGlobals.MainForm.SetStatus(StringDecryptor.DecryptString(493762735), True)
        For Each item As ListViewItem In lstSelFiles
            If AppGlobals.MainForm.IsRowHeader(item) Then Continue For
            Dim blnChanged As Boolean = False
            Select Case operation
                Case ReplaceOperation.Artist
                    If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text.ToString().Length > 0 Then
                        strArtist = item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text.Replace(StringDecryptor.DecryptString(493756755), String.Empty)
                        strArtist = NormalizeSpacing(strArtist)
                        ' Only changed text is written back, and only changed tag columns set
                        ' blnChanged. The FileName branch never sets it, so that branch keeps the
                        ' rename status and does not raise the modified mark.
                        If item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text <> strArtist Then
                            item.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = strArtist
                            blnChanged = True
                        End If
                    End If
                Case ReplaceOperation.Album
                    If item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text.ToString().Length > 0 Then
                        strAlbum = item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text.Replace(StringDecryptor.DecryptString(493756755), String.Empty)
                        strAlbum = NormalizeSpacing(strAlbum)
                        If item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text <> strAlbum Then
                            item.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = strAlbum
                            blnChanged = True
                        End If
                    End If
                Case ReplaceOperation.Title
                    If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text.ToString().Length > 0 Then
                        strTitle = item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text.Replace(StringDecryptor.DecryptString(493756755), String.Empty)
                        strTitle = NormalizeSpacing(strTitle)
                        If item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text <> strTitle Then
                            item.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = strTitle
                            blnChanged = True
                        End If
                    End If
                Case ReplaceOperation.Genre
                    If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text.ToString().Length > 0 Then
                        strGenre = item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text.Replace(StringDecryptor.DecryptString(493756755), String.Empty)
                        strGenre = NormalizeSpacing(strGenre)
                        If item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text <> strGenre Then
                            item.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = strGenre
                            blnChanged = True
                        End If
                    End If
                Case ReplaceOperation.FileName
                    Dim strFilePath As String = item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
                    Dim strBaseName As String = Utilities.GetNameWithoutExtension(item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text)
                    Dim strFileType As String = String.Empty
                    Dim fiFileName As FileInfo = Nothing
                    Try
                        fiFileName = New FileInfo(strFilePath)
                        strFileType = fiFileName.Extension
                        strFileName = strBaseName.Replace(StringDecryptor.DecryptString(493756755), String.Empty)
                        strFileName = NormalizeSpacing(strFileName) & strFileType
                        If AppGlobals.MainForm._audioFilePlayer.GetFilePath() = strFilePath Then
                            AppGlobals.MainForm._audioFilePlayer.Stop()
                        End If
                        fiFileName.MoveTo(fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName)
                        item.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text = strFileName
                        item.SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text = fiFileName.DirectoryName & StringDecryptor.DecryptString(493748849) & strFileName
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761776)
                        intRenamed = intRenamed + 1
                    Catch ex As Exception
                        item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493760228) & ex.Message
                    End Try
            End Select
            If blnChanged Then
                item.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = StringDecryptor.DecryptString(493761692)
                AppGlobals.MainForm._fileTaggingListView.SetModified(True)
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Rebuilds strText one character at a time. Where the two characters starting at the current
    ''' position equal DecryptString(493762758), the run of consecutive DecryptString(493761746)
    ''' characters there is replaced by a single copy. Two Replace calls then delete every
    ''' DecryptString(493762765) and turn each DecryptString(493762804) into the 493761746 string.
    ''' An empty input is returned as it is.
    ''' </summary>
    Private Function NormalizeSpacing(ByVal strText As String) As String
        Dim strResult As String = String.Empty
        If strText.Length > 0 Then
            For intCounter As Integer = 1 To Len(strText)
                If Mid(strText, intCounter, 2) = StringDecryptor.DecryptString(493762758) Then
                    ' The inner loop stops at the last position without passing it. The step back
                    ' by one lets the For loop's Next land on the first character after the run,
                    ' so no character after the run is skipped.
                    Do While intCounter < Len(strText) AndAlso Mid(strText, intCounter, 1) = StringDecryptor.DecryptString(493761746)
                        intCounter = intCounter + 1
                    Loop
                    intCounter = intCounter - 1
                    strResult = strResult & StringDecryptor.DecryptString(493761746)
                Else
                    strResult = strResult & Mid(strText, intCounter, 1)
                End If
            Next
            strResult = strResult.Replace(StringDecryptor.DecryptString(493762765), String.Empty)
            strResult = strResult.Replace(StringDecryptor.DecryptString(493762804), StringDecryptor.DecryptString(493761746))
            Return strResult
        End If
        Return strText
    End Function

End Class
