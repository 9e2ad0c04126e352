Public NotInheritable Class ListViewClipboard
    ''' <summary>
    ''' Mode text compared with CHANGED_METHOD_COPY in PasteValues to decide whether only the first
    ''' TAG_SPLIT part is pasted.
    ''' </summary>
    Private mStrClipboardAction As String = String.Empty
    ''' <summary>
    ''' Row set by CaptureFocusedItem and read by ApplyAnchorToSelection, which needs a capture
    ''' first.
    ''' </summary>
    Private mRowClipboard As ListViewItem = Nothing
    Public Function GetStoredText() As String
        Return mStrClipboardAction
    End Function
    Public Sub SetStoredText(ByVal value As String)
        mStrClipboardAction = value
    End Sub
    Public Function GetAnchorItem() As ListViewItem
        Return mRowClipboard
    End Function
    Public Sub CopyCell(ByVal value As String)

        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        ' Only the first selected row is copied, and a row header copies nothing.
        If AppGlobals.MainForm.IsRowHeader(AppGlobals.MainForm.lvwFiles.SelectedItems(0)) Then
            Exit Sub
        Else
            Dim mcopy As String = value
            Select Case mcopy
                Case TAG_ARTIST
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_ARTIST.Index).Text))
                Case TAG_ALBUMARTIST
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_ALBUMARTIST.Index).Text))
                Case TAG_TITLE
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_TITLE.Index).Text))
                Case TAG_ALBUM
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_ALBUM.Index).Text))
                Case TAG_ARTISTTITLE
                    ' Copies only the artist when the title column holds TAG_TITLE_NOTFOUND,
                    ' otherwise artist and title on two lines.
                    If (AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text = TAG_TITLE_NOTFOUND) Then
                        Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_ARTIST_REPLACEMENTS.Index).Text))
                    Else
                        Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_ARTIST_REPLACEMENTS.Index).Text) & vbCrLf & Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text))
                    End If
                Case TAG_GENRE
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_GENRE.Index).Text))
                Case TAG_YEAR
                    Clipboard.SetDataObject(Trim(AppGlobals.MainForm.lvwFiles.SelectedItems(0).SubItems(AppGlobals.MainForm.columTAG_YEAR.Index).Text))
            End Select
        End If
    End Sub
    Public Sub CopyColumnValues()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' One ISRC value per non-header row, in selection order, each followed by vbCrLf.
                myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm.columTAG_ISRC.Index).Text & vbCrLf
            End If
        Next
        myTmp = Left(myTmp, Len(myTmp) - 1)
        Clipboard.SetDataObject(Trim(myTmp))
    End Sub
    Public Sub CopySplitValues()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim myTmp As String = String.Empty
        Dim myTmpRow As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                myTmpRow = String.Empty
                If Len(String.Empty & objItem2.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text) > 0 Then
                    myTmpRow = objItem2.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text
                    ' Parts are trimmed and joined with TAG_SPLIT: "a; b" becomes "a" & TAG_SPLIT
                    ' & "b".
                    Dim myArr As String() = Split(myTmpRow, ";")
                    Dim myElement As String
                    If myArr.Length > 0 Then
                        For Each myElement In myArr
                            myTmp = myTmp & Trim(myElement) & TAG_SPLIT
                        Next
                        ' The check and the cut of 3 characters assume TAG_SPLIT is three
                        ' characters long. If its length changes, both must change with it.
                        If Right(myTmp, 3) = TAG_SPLIT Then
                            myTmp = Left(myTmp, Len(myTmp) - 3)
                        End If
                        myTmp = myTmp & vbCrLf
                    End If
                Else
                    ' Rows with an empty value still get a line, so there is one line per
                    ' non-header row. Paste ignores ERR_TAG_NOTFOUND for most columns, so those
                    ' rows keep their value.
                    myTmp = myTmp & ERR_TAG_NOTFOUND & vbCrLf
                End If
            End If
        Next
        If Right(myTmp, 1) = vbCrLf Then myTmp = Left(myTmp, Len(myTmp) - 1)
        Clipboard.SetDataObject(myTmp)
    End Sub
    Public Sub CopyItemText()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' A single selection copies one file name without its extension. Several selected
                ' rows build a list instead.
                If AppGlobals.MainForm.lvwFiles.SelectedItems.Count = 1 Then
                    myTmp = objItem2.SubItems(AppGlobals.MainForm.columTAG_FILE.Index).Text
                    myTmp = Utilities.GetNameWithoutExtension(myTmp)
                Else
                    If AppGlobals.MainForm.lvwFiles.SelectedItems.Count > 1 Then
                        myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm.columTAG_FILE.Index).Text
                        myTmp = Utilities.GetNameWithoutExtension(myTmp)
                        myTmp = myTmp & vbCrLf

                    End If
                End If
            End If
        Next
        If AppGlobals.MainForm.lvwFiles.SelectedItems.Count > 1 Then
            myTmp = Left(myTmp, Len(myTmp) - 1)
        End If
        Clipboard.SetDataObject(myTmp)
    End Sub
    Public Sub CaptureFocusedItem()
        If AppGlobals.MainForm.lvwFiles.FocusedItem Is Nothing Then
            MsgBox(MSG_RowNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        ' A clone is stored, so edits made to the focused row after capture do not change what
        ' ApplyAnchorToSelection writes.
        mRowClipboard = CType(AppGlobals.MainForm.lvwFiles.FocusedItem.Clone, ListViewItem)
    End Sub
    Public Sub CopyPrimaryColumn()
        Dim myTmp As String = String.Empty
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' Copies the artist column of each non-header row, one per line. This method has
                ' no selection check.
                myTmp = myTmp & objItem2.SubItems(AppGlobals.MainForm.columTAG_ARTIST.Index).Text & vbCrLf
            End If
        Next
        myTmp = Left(myTmp, Len(myTmp) - 1)
        Clipboard.SetDataObject(Trim(myTmp))
    End Sub
    ''' <summary>
    ''' Returns the number of non-header rows processed, or 0 when the paste is refused.
    ''' </summary>
    Public Function PasteValues(ByVal Value As String) As Integer
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
            Return 0
        End If

        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty

        Try
            ' A clipboard read that throws, for example while another process holds it, is treated
            ' as empty.
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
        Catch ex As Exception
            myClipboard = String.Empty
        End Try

        If myClipboard.Length = 0 Then
            MsgBox(MSG_RowNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
            Return 0
        End If

        ' Each "|" element is meant for the next selected non-header row, in SelectedItems order.
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        ' The TAG_CLIPBOARD_NOT_FOUND marker is refused like an empty clipboard, and nothing is
        ' changed.
        If myClipboard = String.Empty Or myClipboard = TAG_CLIPBOARD_NOT_FOUND Then
            MsgBox(MSG_RowNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
            Return 0
        End If
        AppGlobals.MainForm.Loading(INF_ClipboardPasteStart & Value & INF_ClipboardPasteEnd, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If Not AppGlobals.MainForm.IsRowHeader(objItem2) Then

                ' A single element goes to every selected row. TAG_ARTISTTITLE and
                ' CHANGED_METHOD_COPY skip this per-row pick and read arrElements directly below.
                If arrElements.Length = 1 AndAlso Value <> TAG_ARTISTTITLE AndAlso Value <> CHANGED_METHOD_COPY Then
                    myClipboard = arrElements(0)
                    ' When the stored text equals CHANGED_METHOD_COPY, only the part before the
                    ' first TAG_SPLIT is kept, so "A" & TAG_SPLIT & "B" pastes as "A".
                    If GetStoredText() = CHANGED_METHOD_COPY Then
                        Dim myTmpArr() As String = Split(myClipboard, TAG_SPLIT)
                        If myTmpArr.Length > 0 Then
                            myClipboard = myTmpArr(0)
                        End If
                    End If
                ElseIf arrElements.Length > 1 AndAlso Value <> TAG_ARTISTTITLE AndAlso Value <> CHANGED_METHOD_COPY Then
                    ' Once the elements run out, myClipboard keeps the last element, so later rows
                    ' repeat it: "A|B" pasted onto three rows gives A, B, B.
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
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_ARTIST.Index).Text = Trim(myClipboard)
                    Case TAG_ALBUMARTIST
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_ALBUMARTIST.Index).Text = Trim(myClipboard)
                    Case CHANGED_METHOD_COPY
                        If Not myClipboard = ERR_TAG_NOTFOUND Then
                            ' In copy mode the first "|" element is written. Otherwise myClipboard
                            ' still holds the whole clipboard text, including any "|".
                            If GetStoredText() = CHANGED_METHOD_COPY Then
                                objItem2.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text = Trim(arrElements(0))
                            Else
                                objItem2.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text = Trim(myClipboard)
                            End If
                        End If
                    Case TAG_TITLE
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_TITLE.Index).Text = Trim(myClipboard)
                    Case TAG_GENRE
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_GENRE.Index).Text = Trim(myClipboard)
                    Case TAG_ALBUM
                        ' This case has no ERR_TAG_NOTFOUND check, so the placeholder is written
                        ' into the album column as text.
                        objItem2.SubItems(AppGlobals.MainForm.columTAG_ALBUM.Index).Text = Trim(myClipboard)
                    Case TAG_ARTISTTITLE
                        ' Every row gets the same pair. "Artist|Title" sets both columns, while a
                        ' text without "|" sets only the title column.
                        If arrElements.Length > 1 Then
                            objItem2.SubItems(AppGlobals.MainForm.columTAG_ARTIST_REPLACEMENTS.Index).Text = Trim(arrElements(0))
                            objItem2.SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text = Trim(arrElements(1))
                        Else
                            If arrElements.Length = 1 Then objItem2.SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text = Trim(arrElements(0))
                        End If
                    Case TAG_YEAR
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_YEAR.Index).Text = Trim(myClipboard)
                    Case TAG_ISRC
                        If Not myClipboard = ERR_TAG_NOTFOUND Then objItem2.SubItems(AppGlobals.MainForm.columTAG_ISRC.Index).Text = Trim(myClipboard)
                End Select
                ' The row is marked modified even when the value was skipped as ERR_TAG_NOTFOUND
                ' or Value matched no case, and cntlines counts it too.
                objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_BARMODIFIED
                cntlines = cntlines + 1
            End If

            ' Lets the Loading indicator repaint and the form respond while many rows are updated.
            Application.DoEvents()
        Next
        AppGlobals.MainForm.Loading(String.Empty, False)
        Return cntlines
    End Function
    Public Sub PasteSequentially()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty
        Try
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
        Catch ex As Exception
            myClipboard = String.Empty
        End Try
        If myClipboard.Length = 0 Then
            MsgBox(MSG_ColumNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        AppGlobals.MainForm.Loading(INF_ClipboardPasteList, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem

            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else

                ' With several elements, each row takes the next one in selection order. A single
                ' element is written to every selected row.
                If arrElements.Length > 1 Then
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_ISRC.Index).Text = Trim(arrElements(arrPosSeq))
                    arrPosSeq = arrPosSeq + 1
                Else
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_ISRC.Index).Text = Trim(myClipboard)
                End If
                objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_BARMODIFIED
                If arrElements.Length > 1 Then
                    ' Stops after the last element. Rows past that point keep their ISRC and are
                    ' not marked modified. "X|Y|Z" on five rows changes only the first three.
                    If arrPosSeq = arrElements.Length Then
                        Exit For
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.Loading(String.Empty, False)
    End Sub
    Public Sub PasteIntoRows()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim cntlines As Integer = 0
        Dim myClipboard As String = String.Empty

        Try
            myClipboard = CStr(Clipboard.GetData(DataFormats.Text))
        Catch ex As Exception
            myClipboard = String.Empty
        End Try
        If myClipboard.Length = 0 Then
            MsgBox(MSG_ListNoClipboardData, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If
        Dim arrElements() As String = myClipboard.Split("|"c)
        Dim arrPosSeq As Integer = 0


        AppGlobals.MainForm.Loading(INF_ClipboardPasteRows, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem

            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' Rows past the number of elements are left untouched. A text without "|"
                ' therefore reaches only the first non-header row.
                If arrPosSeq < arrElements.Length Then
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_ALBUMARTIST.Index).Text = Trim(arrElements(arrPosSeq))
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_BARMODIFIED
                    arrPosSeq = arrPosSeq + 1
                End If
                If arrElements.Length > 1 Then
                    If arrPosSeq = arrElements.Length Then
                        Exit For
                    End If
                End If
            End If
        Next
        AppGlobals.MainForm.Loading(String.Empty, False)
    End Sub
    Public Sub ApplyAnchorToSelection()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If

        AppGlobals.MainForm.Loading(INF_ClipboardPasteRow, True)
        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' Only these seven columns come from the captured row; all others keep their
                ' values. Column indexes come from the main form, so the captured row needs the
                ' same column layout.
                objItem2.SubItems(AppGlobals.MainForm.columTAG_ARTIST.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_ARTIST.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_REPLACEMENTS.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_TITLE.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_TITLE.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_DISCDESCRIPTION.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_DISCDESCRIPTION.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_ALBUM.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_ALBUM.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_ARTIST_REPLACEMENTS.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_ARTIST_REPLACEMENTS.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text = mRowClipboard.SubItems(AppGlobals.MainForm.columTAG_TITLE_REPLACEMENTS.Index).Text
                objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_BARMODIFIED
            End If
        Next
        AppGlobals.MainForm.Loading(String.Empty, False)
    End Sub
    Public Sub SetImageToSelection()
        If AppGlobals.MainForm.lvwFiles.SelectedItems Is Nothing Then
            MsgBox(MSG_PasteNotSelected, MsgBoxStyle.OkOnly)
            AppGlobals.MainForm.lvwFiles.Focus()
        End If

        Dim myImage As Image = Nothing
        Try
            ' Clipboard.GetImage returns Nothing when there is no image, and the failed Clone is
            ' reported as MSG_ClipboardImage before any row changes.
            Dim newtempObj = CType(Clipboard.GetImage().Clone(), Image)
            myImage = newtempObj
        Catch ex As Exception
            Throw New Exception(MSG_ClipboardImage)
        End Try

        AppGlobals.MainForm.Loading(INF_ClipboardImage, True)

        For Each objitem As ListViewItem In AppGlobals.MainForm.lvwFiles.SelectedItems
            Dim objItem2 As ListViewItem = objitem
            If AppGlobals.MainForm.IsRowHeader(objItem2) Then
                Continue For
            Else
                ' TAG_NOT_FOUND maps to TAG_NOT_FOUND_DESC, and any other value maps to
                ' TAG_FOUND_DESC.
                If objItem2.SubItems(AppGlobals.MainForm.columTAG_IMAGEAVAILABLE.Index).Text = TAG_NOT_FOUND Then
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_IMAGEAVAILABLE.Index).Text = TAG_NOT_FOUND_DESC
                Else
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_IMAGEAVAILABLE.Index).Text = TAG_FOUND_DESC
                End If

                Try
                    ' Each row gets its own clone in Tag, so disposing one row's image leaves the
                    ' others intact.
                    objItem2.Tag = myImage.Clone
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_BARMODIFIED
                Catch ex As Exception
                    objItem2.SubItems(AppGlobals.MainForm.columTAG_SAVED.Index).Text = MSG_NOT_OK & " " & ex.Message
                End Try
            End If
        Next
        AppGlobals.MainForm.Loading(String.Empty, False)
    End Sub
End Class
