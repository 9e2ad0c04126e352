Public Class frmRenameFile
    ''' <summary>
    ''' True until Load has filled the text box, so the TextChanged that the initial fill raises is
    ''' not taken as a user edit.
    ''' </summary>
    Private m_blnStartingUp As Boolean = True
    Private m_blnFileRenameActionPending As Boolean = False
    Public Event CommitFileRenameToListViewItem As CommitRenameHandler
    ''' <summary>
    ''' Stays Forward unless Cancel is pressed; closing from the title bar leaves it Forward.
    ''' </summary>
    Private m_FormResult As NavigationResult = NavigationResult.Forward
    Public ReadOnly Property FormResult() As NavigationResult
        Get
            Return m_FormResult
        End Get
    End Property
    Private m_strFileName As String = String.Empty
    Public Property FileName As String
        Set(value As String)
            m_strFileName = value
        End Set
        Get
            Return m_strFileName
        End Get
    End Property

    ''' <summary>
    ''' Carries only the list view row index; the new name is read back through FileName, which
    ''' TextChanged keeps equal to the text box.
    ''' </summary>
    Public Delegate Sub CommitRenameHandler(ByVal itemIndex As Integer)

    Private Sub frmNavRenameFile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'restore the saved form position, or center it on screen
        LoadLocation()

        'set the filename
        txtFileName.Text = m_strFileName

        'set the active control, else user doesn't know where to type
        ActiveControl = txtFileName
        ' Cleared only after the initial fill, so from here on any change to the text marks a
        ' rename as pending.
        m_blnStartingUp = False
    End Sub

    Private Sub frmNavRenameFile_FormClosing(sender As Object, e As EventArgs) Handles MyBase.FormClosing
        'check to see if there is a file rename action that is pending
        Dim li As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        If m_blnFileRenameActionPending = True Then
            ' No commits the pending name to the selected row; Yes closes without committing it.
            If MsgBox("In order to commit the change please press the [Apply] button." & vbCrLf & vbCrLf & "OK to exit the form and lose your change?", MsgBoxStyle.YesNo, "File Rename") = MsgBoxResult.No Then
                RaiseEvent CommitFileRenameToListViewItem(li)
                m_blnFileRenameActionPending = False
            End If
        End If
        'save the form location
        SaveLocation()
    End Sub

    Private Sub frmNavRenameFile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is set in the designer, so Enter reaches this handler even while the text box
        ' has focus.
        If e.KeyChar = ChrW(Keys.Return) Then
            btnApply_Click(New Object, New EventArgs)
            'this "deadens" the [enter]
            e.Handled = True
        End If
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        ' When the clipboard holds no text, CStr turns Nothing into an empty string, which Apply
        ' then refuses.
        Me.txtFileName.Text = CStr(Clipboard.GetData("Text"))
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' Only the empty string is refused; whitespace-only names pass through.
        If txtFileName.Text.Length = 0 Then
            MsgBox(prompt:="You cannot enter a filename that has length zero")
        Else
            m_strFileName = txtFileName.Text
            RaiseEvent CommitFileRenameToListViewItem(AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0))
            ' Cleared before MoveNextRow so that the move does not ask about a change that was
            ' just committed.
            m_blnFileRenameActionPending = False
            Dim li As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
            'This is to catch a final use case, the literal "last item" in the listview.
            If li < AppGlobals.MainForm._fileTaggingListView.Items.Count - 1 Then
                'move on to the next row, the next item
                Call MoveNextRow()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        m_FormResult = NavigationResult.Back
        Me.Close()
    End Sub


    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        'save the filename to the listview object
        Call MovePriorRow()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        'save the filename to the listview object
        Call MoveNextRow()
    End Sub

    Private Sub txtFileName_TextChanged(sender As Object, e As EventArgs) Handles txtFileName.TextChanged
        'set the global filename as the user types the filename
        m_strFileName = txtFileName.Text
        ' Ignores the text set during Load.
        If Not m_blnStartingUp = True Then
            m_blnFileRenameActionPending = True
        End If
    End Sub

    Private Sub LoadLocation()
        ' Point.IsEmpty is also true for a saved position of (0, 0), so a form left at the
        ' top-left corner opens centered next time.
        If My.Settings.frmRenameFileLocation.IsEmpty Then
            CenterToScreen()
        Else
            Me.Location = My.Settings.frmRenameFileLocation
        End If
    End Sub

    Private Sub SaveLocation()
        'get the form location and save
        My.Settings.frmRenameFileLocation = Location
        ' Writes the position to user settings now instead of waiting for the application to exit.
        My.Settings.Save()
    End Sub

    Private Sub MoveNextRow()

        If AppGlobals.MainForm._fileTaggingListView.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        Dim li As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        'apply whatever changes to the listview object
        If m_blnFileRenameActionPending = True Then
            ' No commits to the row being left, before the selection moves.
            If MsgBox("In order to commit the change please press the [Apply] button." & vbCrLf & vbCrLf & "OK to exit the form and lose your change?", MsgBoxStyle.YesNo, "File Rename") = MsgBoxResult.No Then
                RaiseEvent CommitFileRenameToListViewItem(li)
                m_blnFileRenameActionPending = False
            End If
        End If

        ' And does not short-circuit, so IsRowHeader runs even when the bound test fails; any
        ' exception leaves the selection unchanged.
        Try
            'the idea here is to loop ahead (in the listview) until the next item (if there is one)
            'is the file row
            While li < AppGlobals.MainForm._fileTaggingListView.Items.Count And AppGlobals.MainForm.IsRowHeader(AppGlobals.MainForm._fileTaggingListView.Items(li + 1))
                ' Afterwards li + 1 is the first non-header row, e.g. row 3 selected and row 4 a
                ' header gives li = 4 and target row 5.
                li += 1
            End While
        Catch ex As Exception
            'just go back to the original item, if not anything else can be done
            Exit Sub
        End Try

        'unselect the current row
        AppGlobals.MainForm._fileTaggingListView.FocusedItem.Selected = False
        'put the focus on the next item that is *NOT* a row header
        AppGlobals.MainForm._fileTaggingListView.Items(li + 1).Focused = True
        'select the focused item
        AppGlobals.MainForm._fileTaggingListView.Items(li + 1).Selected = True
        Try
            ' Setting the text raises TextChanged, which marks a rename pending, so the flag is
            ' cleared after this call.
            Call MoveFileNameToTextBox(li + 1)
            'commit the changes
            m_blnFileRenameActionPending = False
        Catch ex As Exception
            'not anything that can be done (here)
        End Try

        'bring the selected row into view
        AppGlobals.MainForm._fileTaggingListView.EnsureVisible(li + 1)

        'if we are on the last item, then disable the [next item] button
        'so that the user cannot click past the end of the listview
        If li + 1 = AppGlobals.MainForm._fileTaggingListView.Items.Count - 1 Then
            btnNext.Enabled = False
            Call grdPnlBackground.Focus()
        End If

        'always enable the back pointing navigation button, so that the user
        'can navigate, well, "back"
        btnLast.Enabled = True
    End Sub

    Private Sub MovePriorRow()

        If AppGlobals.MainForm._fileTaggingListView.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        Dim li As Integer = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        'apply whatever changes to the listview object
        If m_blnFileRenameActionPending = True Then
            If MsgBox("In order to commit the change please press the [Apply] button." & vbCrLf & vbCrLf & "OK to exit the form and lose your change?", MsgBoxStyle.YesNo, "File Rename") = MsgBoxResult.No Then
                RaiseEvent CommitFileRenameToListViewItem(li)
            End If
        End If

        ' E.g. row 5 selected and row 4 a header gives li = 4 and target row 3.
        While li > 0 And AppGlobals.MainForm.IsRowHeader(AppGlobals.MainForm._fileTaggingListView.Items(li - 1))
            li -= 1
        End While

        'unselect the current row
        AppGlobals.MainForm._fileTaggingListView.FocusedItem.Selected = False
        'put the focus on the prior item that is *NOT* a row header
        AppGlobals.MainForm._fileTaggingListView.Items(li - 1).Focused = True
        'select the focused item
        AppGlobals.MainForm._fileTaggingListView.Items(li - 1).Selected = True
        Try
            Call MoveFileNameToTextBox(li - 1)
            'commit the changes
            m_blnFileRenameActionPending = False
        Catch ex As Exception
            'not anything that can be done (here)
        End Try

        'bring the selected row into view
        AppGlobals.MainForm._fileTaggingListView.EnsureVisible(li - 1)

        'if we are on the first item, then disable the [last item] button
        'so that the user cannot click past the start of the listview

        If li - 1 = 0 Or li = 2 And AppGlobals.MainForm.IsRowHeader(AppGlobals.MainForm._fileTaggingListView.Items(0)) Then
            btnLast.Enabled = False
            Call grdPnlBackground.Focus()
        End If

        'always enable the forward pointing navigation button, so that the user
        'can navigate "forward"
        btnNext.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the file name column by its index in the main list view.
    ''' </summary>
    Private Sub MoveFileNameToTextBox(ByVal itemIndex As Integer)

        'get the file name from the newly selected listview row
        m_strFileName = AppGlobals.MainForm._fileTaggingListView.Items(itemIndex).SubItems(AppGlobals.MainForm._taggingFileNameColumn.Index).Text

        txtFileName.Text = m_strFileName
    End Sub
End Class
