''' <summary>
''' Copies values from the main form's tagging ListView to the clipboard as text, and pastes
''' clipboard text, a captured row or a clipboard image back into the selected rows. Copy methods
''' read the first selected row or every selected non-header row and join values with vbCrLf. Paste
''' methods split the clipboard text on '|' and hand elements to the selected non-header rows in
''' selection order, wrapping the loop in SetStatus calls. The stored text steers how PasteValues
''' treats composers, and CaptureFocusedItem must run before ApplyAnchorToSelection, which reads the
''' row it captured.
''' </summary>
Public NotInheritable Class ListViewClipboard
    ' Field keys: the same keys the main form passes to CopyCell and PasteValues for each column.
    Private ReadOnly TAG_ARTIST As String = StringDecryptor.DecryptString(493759477)
    Private ReadOnly TAG_ALBUMARTIST As String = StringDecryptor.DecryptString(493759456)
    Private ReadOnly TAG_ALBUM As String = StringDecryptor.DecryptString(493759254)
    Private ReadOnly TAG_TITLE As String = StringDecryptor.DecryptString(493759280)
    Private ReadOnly TAG_ISRC As String = StringDecryptor.DecryptString(493759280)
    Private ReadOnly TAG_GENRE As String = StringDecryptor.DecryptString(493759277)
    Private ReadOnly TAG_YEAR As String = StringDecryptor.DecryptString(493759348)
    Private ReadOnly TAG_COMMENT As String = StringDecryptor.DecryptString(493758526)
    Private ReadOnly TAG_GROUPING As String = StringDecryptor.DecryptString(493759307)
    ''' <summary>
    ''' The composers key; composers are copied and pasted as a list split by TAG_SPLIT.
    ''' </summary>
    Private ReadOnly CHANGED_METHOD_COPY As String = StringDecryptor.DecryptString(493763061)
    ''' <summary>
    ''' A literal key. CopyCell uses it to copy artist and title as two lines, and PasteValues uses
    ''' it to take the first two '|' elements as artist and title.
    ''' </summary>
    Private Const TAG_ARTISTTITLE As String = "ArtistTitle"
    ''' <summary>
    ''' The separator TagEditor joins several composers with.
    ''' </summary>
    Private Const TAG_SPLIT As String = " ; "
    ''' <summary>
    ''' Marker for a missing value. CopySplitValues writes it for a row with no composers, and
    ''' PasteValues leaves a column alone when the element it would write equals this text.
    ''' </summary>
    Private Const ERR_TAG_NOTFOUND As String = "<not found>"
    ''' <summary>
    ''' Both aliases hold ERR_TAG_NOTFOUND. A title cell holding it makes CopyCell copy the artist
    ''' alone, and a clipboard holding only it is refused by PasteValues.
    ''' </summary>
    Private Const TAG_TITLE_NOTFOUND As String = ERR_TAG_NOTFOUND
    Private Const TAG_CLIPBOARD_NOT_FOUND As String = ERR_TAG_NOTFOUND
    ' Artwork column texts: empty means no picture, and a pasted picture shows the has-picture mark.
    Private Const TAG_NOT_FOUND As String = ""
    Private ReadOnly TAG_NOT_FOUND_DESC As String = StringDecryptor.DecryptString(493759120)
    Private ReadOnly TAG_FOUND_DESC As String = StringDecryptor.DecryptString(493759120)
    ''' <summary>
    ''' The status text TrackListEditor gives an edited row, so a save writes it.
    ''' </summary>
    Private ReadOnly MSG_BARMODIFIED As String = StringDecryptor.DecryptString(493761692)
    ''' <summary>
    ''' Prefix written into a row's status column, followed by the exception message, when storing
    ''' the pasted image in that row fails.
    ''' </summary>
    Private Const MSG_NOT_OK As String = "Error:"
    Private Const MSG_RowNotSelected As String = "Please select a row first."
    Private Const MSG_PasteNotSelected As String = "Please select the rows to paste into first."
    Private Const MSG_RowNoClipboardData As String = "The clipboard holds no text to paste."
    Private Const MSG_ColumNoClipboardData As String = "The clipboard holds no column values to paste."
    Private Const MSG_ListNoClipboardData As String = "The clipboard holds no list to paste."
    Private Const MSG_ClipboardImage As String = "The clipboard holds no image."
    ''' <summary>
    ''' PasteValues puts the field key between these two texts for its status line, e.g. "Pasting "
    ''' &amp; key &amp; " ...".
    ''' </summary>
    Private Const INF_ClipboardPasteStart As String = "Pasting "
    Private Const INF_ClipboardPasteEnd As String = " ..."
    Private Const INF_ClipboardPasteList As String = "Pasting list ..."
    Private Const INF_ClipboardPasteRows As String = "Pasting rows ..."
    Private Const INF_ClipboardPasteRow As String = "Pasting row values ..."
    Private Const INF_ClipboardImage As String = "Pasting image ..."
    ''' <summary>
    ''' Set through SetStoredText. PasteValues only checks whether it equals CHANGED_METHOD_COPY;
    ''' when it does, each element is cut to its first TAG_SPLIT part.
    ''' </summary>
    Private mStrClipboardAction As String = String.Empty
    ''' <summary>
    ''' Clone made by CaptureFocusedItem. It stays Nothing until that runs, and
    ''' ApplyAnchorToSelection reads its sub-items.
    ''' </summary>
    Private mRowClipboard As ListViewItem = Nothing
    Public Function GetStoredText() As String
        Return mStrClipboardAction
    End Function
    Public Sub SetStoredText(ByVal value As String)
        mStrClipboardAction = value
    End Sub
    ''' <summary>
    ''' Returns the held clone itself, so changes made through this reference show up in later
    ''' ApplyAnchorToSelection calls.
    ''' </summary>
    Public Function GetAnchorItem() As ListViewItem
        Return mRowClipboard
    End Function
    ''' <summary>
    ''' Copies one trimmed cell of the first selected row, with the column chosen by the field key.
    ''' A key that matches no case leaves the clipboard as it was.
    ''' </summary>
    Public Sub CopyCell(ByVal value As String)

        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        ' Only SelectedItems(0) is tested, so if that row is a header nothing is copied, even when
        ' other selected rows are not headers.
        If AppGlobals.MainForm.IsRowHeader(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0)) Then
            Exit Sub
        Else
            Dim mcopy As String = value
            Select Case mcopy
                Case TAG_ARTIST
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text))
                Case TAG_ALBUMARTIST
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text))
                Case TAG_TITLE
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text))
                Case TAG_ALBUM
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text))
                Case TAG_ARTISTTITLE
                    ' Example: artist "A" and title "<not found>" copy "A"; artist "A" and title
                    ' "T" copy "A" & vbCrLf & "T".
                    If (AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = TAG_TITLE_NOTFOUND) Then
                        Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text))
                    Else
                        Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text) & vbCrLf & Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text))
                    End If
                Case TAG_GENRE
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text))
                Case TAG_YEAR
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text))
                Case TAG_COMMENT
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingCommentsColumn.Index).Text))
                Case TAG_GROUPING
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm._fileTaggingListView.SelectedItems(0).SubItems(AppGlobals.MainForm._taggingGroupingColumn.Index).Text))
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Copies the titles of the selected rows as lines of one text. Header rows are skipped and
    ''' leave no empty line.
    ''' </summary>
    Public Sub CopyColumnValues()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' One title per non-header row, in selection order, each followed by vbCrLf.
                myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text & vbCrLf
            End If
        Next
        ' Drops the vbCrLf added after the last row, so n rows give n lines with no trailing
        ' break.
        If Right(myTmp, 2) = vbCrLf Then myTmp = Left(myTmp, Len(myTmp) - 2)
        ' Trim acts on the whole text, so it strips the leading spaces of the first title and the
        ' trailing spaces of the last, but leaves inner lines untouched.
        Clipboard.SetDataObject(Trim(myTmp))
    End Sub
    ''' <summary>
    ''' Copies the composers of each selected non-header row, one line per row, with the separators
    ''' rewritten to TAG_SPLIT.
    ''' </summary>
    Public Sub CopySplitValues()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim myTmp As String = String.Empty
        Dim myTmpRow As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                myTmpRow = String.Empty
                If Len(String.Empty & objItem2.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text) > 0 Then
                    myTmpRow = objItem2.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text
                    ' Splits on ";" alone, so both ";" and " ; " separate names. Each part is
                    ' trimmed and rejoined with TAG_SPLIT; e.g. "A;B ; C" becomes "A ; B ; C".
                    Dim myArr As String() = Split(myTmpRow, ";")
                    Dim myElement As String
                    If myArr.Length > 0 Then
                        For Each myElement In myArr
                            myTmp = myTmp & Trim(myElement) & TAG_SPLIT
                        Next
                        ' Cuts the TAG_SPLIT added after this row's last part. Earlier rows
                        ' already end in vbCrLf, so only this row's tail is affected.
                        If Right(myTmp, 3) = TAG_SPLIT Then
                            myTmp = Left(myTmp, Len(myTmp) - 3)
                        End If
                        myTmp = myTmp & vbCrLf
                    End If
                Else
                    ' A row with an empty composers cell still gets a line holding
                    ' ERR_TAG_NOTFOUND, so line n always belongs to the n-th copied row.
                    myTmp = myTmp & ERR_TAG_NOTFOUND & vbCrLf
                End If
            End If
        Next
        If Right(myTmp, 2) = vbCrLf Then myTmp = Left(myTmp, Len(myTmp) - 2)
        ' This copy is not trimmed, so the spacing of the first and last lines is kept as built.
        Clipboard.SetDataObject(myTmp)
    End Sub
    ''' <summary>
    ''' Copies file names without their extension: one name when a single row is selected, otherwise
    ''' one name per line.
    ''' </summary>
    Public Sub CopyItemText()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' The test counts selected rows including headers. With one row, myTmp is
                ' replaced; with several it is appended to, so a header plus one file row takes
                ' the append path.
                If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 1 Then
                    myTmp = objItem2.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
                    myTmp = Utilities.GetNameWithoutExtension(myTmp)
                Else
                    If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count > 1 Then
                        myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text
                        myTmp = Utilities.GetNameWithoutExtension(myTmp)
                        myTmp = myTmp & vbCrLf

                    End If
                End If
            End If
        Next
        ' Only the append path adds vbCrLf, so the trailing break is cut only when several rows
        ' are selected.
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count > 1 Then
            If Right(myTmp, 2) = vbCrLf Then myTmp = Left(myTmp, Len(myTmp) - 2)
        End If
        Clipboard.SetDataObject(myTmp)
    End Sub
    ''' <summary>
    ''' Uses FocusedItem rather than the selection, so the captured row is the one with keyboard
    ''' focus.
    ''' </summary>
    Public Sub CaptureFocusedItem()
        If AppGlobals.MainForm._fileTaggingListView.FocusedItem Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        ' Clone gives a separate ListViewItem, so later edits to the source row do not change the
        ' captured values.
        mRowClipboard = CType(AppGlobals.MainForm._fileTaggingListView.FocusedItem.Clone, ListViewItem)
    End Sub
    ''' <summary>
    ''' Works like CopyColumnValues but reads the artist column. It has no empty-selection check:
    ''' with nothing selected the loop does nothing and an empty text is passed on.
    ''' </summary>
    Public Sub CopyPrimaryColumn()
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text & vbCrLf
            End If
        Next
        If Right(myTmp, 2) = vbCrLf Then myTmp = Left(myTmp, Len(myTmp) - 2)
        Clipboard.SetDataObject(Trim(myTmp))
    End Sub
    ''' <summary>
    ''' Writes clipboard text into the column named by Value in each selected non-header row.
    ''' Returns the number of rows handled, or 0 when nothing is selected or the clipboard has no
    ''' usable text.
    ''' </summary>
    Public Function PasteValues(ByVal Value As String) As Integer
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Return 0
        End If

        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty

        Try
            ' Any exception while reading the clipboard counts as no text and leads to the message
            ' below.
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
            ' GetData gives Nothing when the clipboard holds no text.
            If myClipboard Is Nothing Then myClipboard = String.Empty
        Catch ex As Exception
            myClipboard = String.Empty
        End Try

        If myClipboard.Length = 0 Then
            MsgBox(MSG_RowNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Return 0
        End If

        ' Splits only on '|'. "A|B|C" gives three elements, but multi-line text without '|' stays
        ' one element.
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        ' A clipboard holding exactly ERR_TAG_NOTFOUND is refused. A one-row CopySplitValues of an
        ' empty composers cell produces that text.
        If myClipboard = String.Empty Or myClipboard = TAG_CLIPBOARD_NOT_FOUND Then
            MsgBox(MSG_RowNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Return 0
        End If
        AppGlobals.MainForm.SetStatus(INF_ClipboardPasteStart & Value & INF_ClipboardPasteEnd, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If Not AppGlobals.MainForm.IsRowHeader(objItem2) Then

                ' With one element, every row gets the same value; with the composers stored text,
                ' "A ; B" is cut to "A". The ArtistTitle and composers keys skip this step and
                ' read arrElements directly below.
                If arrElements.Length = 1 AndAlso Value <> TAG_ARTISTTITLE AndAlso Value <> CHANGED_METHOD_COPY Then
                    myClipboard = arrElements(0)
                    If GetStoredText() = CHANGED_METHOD_COPY Then
                        Dim myTmpArr() As String = Split(myClipboard, TAG_SPLIT)
                        If myTmpArr.Length > 0 Then
                            myClipboard = myTmpArr(0)
                        End If
                    End If
                ElseIf arrElements.Length > 1 AndAlso Value <> TAG_ARTISTTITLE AndAlso Value <> CHANGED_METHOD_COPY Then
                    ' Several elements go out in order, one per row. Once they run out,
                    ' myClipboard keeps the last one, so "X|Y" on three rows writes X, Y, Y.
                    If arrPosSeq < arrElements.Length Then
                        myClipboard = arrElements(arrPosSeq)
                        If GetStoredText() = CHANGED_METHOD_COPY Then
                            Dim myTmpArr() As String = Split(myClipboard, TAG_SPLIT)
                            If myTmpArr.Length > 0 Then
                                myClipboard = myTmpArr(0)
                            End If
                        End If
                        arrPosSeq = arrPosSeq + 1
                    End If
                End If

                Select Case Value
                    Case TAG_ARTIST
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = Trim(myClipboard)
                    Case TAG_ALBUMARTIST
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = Trim(myClipboard)
                    ' myClipboard was not split for this key. When the stored text equals the key,
                    ' every row gets the whole first element; otherwise every row gets the whole
                    ' clipboard text, '|' included.
                    Case CHANGED_METHOD_COPY
                        If Not myClipboard = ERR_TAG_NOTFOUND Then
                            If GetStoredText() = CHANGED_METHOD_COPY Then
                                objItem2.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = Trim(arrElements(0))
                            Else
                                objItem2.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = Trim(myClipboard)
                            End If
                        End If
                    Case TAG_TITLE
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(myClipboard)
                    Case TAG_GENRE
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text = Trim(myClipboard)
                    Case TAG_ALBUM
                        objItem2.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = Trim(myClipboard)
                    Case TAG_ARTISTTITLE
                        ' Example: "A|T" writes artist A and title T, and "T" alone writes only
                        ' the title. arrPosSeq is not used here, so every row gets the same pair.
                        If arrElements.Length > 1 Then
                            objItem2.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = Trim(arrElements(0))
                            objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(arrElements(1))
                        Else
                            If arrElements.Length = 1 Then objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(arrElements(0))
                        End If
                    Case TAG_YEAR
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text = Trim(myClipboard)
                    Case TAG_COMMENT
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingCommentsColumn.Index).Text = Trim(myClipboard)
                    Case TAG_GROUPING
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingGroupingColumn.Index).Text = Trim(myClipboard)
                    Case TAG_ISRC
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(myClipboard)
                End Select
                ' Runs for every non-header row, so a row is marked and counted even when the
                ' value was ERR_TAG_NOTFOUND and no cell changed, or when Value matched no case.
                objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_BARMODIFIED
                cntlines = cntlines + 1
            End If

            ' Lets the form handle pending events, such as repainting, between rows.
            Application.DoEvents()
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
        Return cntlines
    End Function
    ''' <summary>
    ''' Pastes the '|'-separated clipboard elements into the title column, one per selected
    ''' non-header row, and marks each filled row modified.
    ''' </summary>
    Public Sub PasteSequentially()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty
        Try
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
            ' GetData gives Nothing when the clipboard holds no text.
            If myClipboard Is Nothing Then myClipboard = String.Empty
        Catch ex As Exception
            myClipboard = String.Empty
        End Try
        If myClipboard.Length = 0 Then
            MsgBox(MSG_ColumNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        AppGlobals.MainForm.SetStatus(INF_ClipboardPasteList, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem

            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else

                ' With a single element, the whole trimmed text goes into every selected
                ' non-header row and the loop runs to the end.
                If arrElements.Length > 1 Then
                    objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(arrElements(arrPosSeq))
                    arrPosSeq = arrPosSeq + 1
                Else
                    objItem2.SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text = Trim(myClipboard)
                End If
                objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_BARMODIFIED
                If arrElements.Length > 1 Then
                    ' Stops after the last element. Rows past that point keep their title and are
                    ' not marked modified. "X|Y|Z" on five rows changes only the first three.
                    If arrPosSeq = arrElements.Length Then
                        Exit For
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub
    ''' <summary>
    ''' Uses the same element-per-row scheme as PasteSequentially, but writes to the album artist
    ''' column and marks a row modified only when it receives an element.
    ''' </summary>
    Public Sub PasteIntoRows()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty

        Try
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
            ' GetData gives Nothing when the clipboard holds no text.
            If myClipboard Is Nothing Then myClipboard = String.Empty
        Catch ex As Exception
            myClipboard = String.Empty
        End Try
        If myClipboard.Length = 0 Then
            MsgBox(MSG_ListNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        AppGlobals.MainForm.SetStatus(INF_ClipboardPasteRows, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem

            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                If arrPosSeq < arrElements.Length Then
                    objItem2.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = Trim(arrElements(arrPosSeq))
                    objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_BARMODIFIED
                    arrPosSeq = arrPosSeq + 1
                End If
                ' With a single element, only the first non-header row is filled: arrPosSeq
                ' becomes 1, so the check above skips later rows, and the loop still runs on
                ' because this exit needs more than one element.
                If arrElements.Length > 1 Then
                    If arrPosSeq = arrElements.Length Then
                        Exit For
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub
    ''' <summary>
    ''' Copies the artist, composers, year, disc number, album, album artist and genre cells of the
    ''' captured row into each selected non-header row. The values are copied as stored, without
    ''' Trim; title, file name and other columns stay as they are.
    ''' </summary>
    Public Sub ApplyAnchorToSelection()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If

        AppGlobals.MainForm.SetStatus(INF_ClipboardPasteRow, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                objItem2.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text
                objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_BARMODIFIED
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub
    Public Sub SetImageToSelection()
        If AppGlobals.MainForm._fileTaggingListView.SelectedItems.Count = 0 Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm._fileTaggingListView.Focus()
            Exit Sub
        End If

        Dim myImage As Image = Nothing
        Try
            ' GetImage gives Nothing when the clipboard holds no image, and Clone then throws. Any
            ' exception here is rethrown with MSG_ClipboardImage before the status is set or any
            ' row changes.
            Dim newtempObj = CType(Clipboard.GetImage().Clone(), Image)
            myImage = newtempObj
        Catch ex As Exception
            Throw New Exception(MSG_ClipboardImage)
        End Try

        AppGlobals.MainForm.SetStatus(INF_ClipboardImage, True)

        For Each objitem As ListViewItem In AppGlobals.MainForm._fileTaggingListView.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' The artwork text is chosen and written before the Tag is set, so a row whose
                ' image store fails below still has this text changed.
                If objItem2.SubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index).Text = TAG_NOT_FOUND Then
                    objItem2.SubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index).Text = TAG_NOT_FOUND_DESC
                Else
                    objItem2.SubItems(AppGlobals.MainForm._taggingHasArtworkColumn.Index).Text = TAG_FOUND_DESC
                End If

                Try
                    ' Each row gets its own Clone, so no two rows share one Image object.
                    objItem2.Tag = myImage.Clone
                    objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_BARMODIFIED
                Catch ex As Exception
                    objItem2.SubItems(AppGlobals.MainForm._taggingStatusColumn.Index).Text = MSG_NOT_OK & " " & ex.Message
                End Try
            End If
        Next
        AppGlobals.MainForm.SetStatus(String.Empty, False)
    End Sub
End Class
