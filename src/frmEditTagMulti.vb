' Edits tag values for the items selected in the main form's tagging list view, either as a plain
' dialog or in a navigational mode that steps through the list one item at a time. The caller sets
' the public properties before showing the form. Load copies them into the controls, and the
' TextChanged handlers copy edits back into the backing fields. OK then either closes with a Save
' result for the caller to read, or raises CommitChangesToListViewItem with the selected index and
' stays open. In navigational mode the Next and Last buttons move the main list view's selection
' by one and reload the fields from that row's subitems, offering to commit first when mCanSave is
' set.
Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Security.Permissions

Public Class frmEditTagMulti

    '***********************
    '* Class Level Members *
    '***********************

#Region " Class Level Members "

    ''' <summary>
    ''' True while Load is still filling the controls; the TextChanged handlers only set mCanSave
    ''' once this is False, so the initial population does not count as a user edit.
    ''' </summary>
    Private mIsFormLoaded As Boolean = True
    ''' <summary>
    ''' Set by any TextChanged handler that sees non-empty text after loading; Next and Last prompt
    ''' to commit only when it is True, and it is reset after a commit or after a new item is
    ''' loaded.
    ''' </summary>
    Private mCanSave As Boolean = False

    ''' <summary>
    ''' Stays at the enum's default value unless Cancel or a non-navigational OK sets it, so closing
    ''' the form any other way leaves it at that default.
    ''' </summary>
    Private mFormResult As EditResult

    Private mStringArtist As String = String.Empty
    Private mStringAlbumArtist As String = String.Empty
    Private mStringAlbum As String = String.Empty

    ''' <summary>
    ''' Zero means no year; Load leaves the year box blank for it, and clearing the box sets it back
    ''' to 0.
    ''' </summary>
    Private mUintYear As UInteger = 0
    Private mUintDisc As UInteger = 0

    Private mStringV1Genre As String = String.Empty
    Private mStringV2Genre As String = String.Empty
    Private mStringParentFolder As String = String.Empty

    ''' <summary>
    ''' Chooses between the two modes: when True the track, title and composers controls are enabled
    ''' and the navigation buttons are kept; when False they are disabled or hidden.
    ''' </summary>
    Private mIsNavigationalEditingEnabled As Boolean = False
    Private mUintTrack As UInteger = 0
    Private mStringTrackTitle As String = String.Empty
    Private mStringGrouping As String = String.Empty
    Private mStringComposers As String = String.Empty

#End Region

#Region " Delegates & Events "

#Region " Delegates "

    ''' <summary>
    ''' The Integer passed is the index of the first selected item in the main form's tagging list
    ''' view at the moment of commit.
    ''' </summary>
    Public Delegate Sub ItemCommitHandler(ByVal p0 As Integer)

#End Region

#Region " Events "

    ' Event handler for consumers of this form to implement
    Public Event CommitChangesToListViewItem As ItemCommitHandler

#End Region

#End Region

#Region " Properties "

    ''' <summary>
    ''' Read by the caller after the form closes to tell a Save from a Cancel.
    ''' </summary>
    Public ReadOnly Property FormResult() As EditResult
        Get
            Return mFormResult
        End Get
    End Property

    ''' <summary>
    ''' Each property is a plain wrapper over its backing field; the TextChanged handlers and
    ''' btnOk_Click update those fields, so after a Save the caller reads the edited values back
    ''' through these properties.
    ''' </summary>
    Public Property Artist() As String
        Get
            Return mStringArtist
        End Get
        Set(ByVal value As String)
            mStringArtist = value
        End Set
    End Property

    Public Property AlbumArtist() As String
        Get
            Return mStringAlbumArtist
        End Get
        Set(ByVal value As String)
            mStringAlbumArtist = value
        End Set
    End Property

    Public Property Album() As String
        Get
            Return mStringAlbum
        End Get
        Set(ByVal value As String)
            mStringAlbum = value
        End Set
    End Property

    Public Property Year() As UInteger
        Get
            Return mUintYear
        End Get
        Set(ByVal value As UInteger)
            mUintYear = value
        End Set
    End Property

    Public Property DiscNumber() As UInteger
        Get
            Return mUintDisc
        End Get
        Set(ByVal value As UInteger)
            mUintDisc = value
        End Set
    End Property

    Public Property V1Genre() As String
        Get
            Return mStringV1Genre
        End Get
        Set(ByVal value As String)
            mStringV1Genre = value
        End Set
    End Property

    Public Property V2Genre() As String
        Get
            Return mStringV2Genre
        End Get
        Set(ByVal value As String)
            mStringV2Genre = value
        End Set
    End Property

    ''' <summary>
    ''' Only used by the folder-name button as the album text; nothing in this form derives it, so
    ''' the caller must set it.
    ''' </summary>
    Public Property ParentFolder() As String
        Get
            Return mStringParentFolder
        End Get
        Set(ByVal value As String)
            mStringParentFolder = value
        End Set
    End Property

    Public Property IsNavigationalEditingEnabled() As Boolean
        Get
            Return mIsNavigationalEditingEnabled
        End Get
        Set(ByVal value As Boolean)
            mIsNavigationalEditingEnabled = value
        End Set
    End Property
    ''' <summary>
    ''' TrackNumber, TrackTitle and Composers are shown and written back by OK only in navigational
    ''' mode.
    ''' </summary>
    Public Property TrackNumber() As UInteger
        Get
            Return mUintTrack
        End Get
        Set(ByVal value As UInteger)
            mUintTrack = value
        End Set
    End Property

    Public Property TrackTitle() As String
        Get
            Return mStringTrackTitle
        End Get
        Set(ByVal value As String)
            mStringTrackTitle = value
        End Set
    End Property

    Public Property Grouping() As String
        Get
            Return mStringGrouping
        End Get
        Set(ByVal value As String)
            mStringGrouping = value
        End Set
    End Property

    Public Property Composers() As String
        Get
            Return mStringComposers
        End Get
        Set(ByVal value As String)
            mStringComposers = value
        End Set
    End Property

#End Region

#Region "Event Handlers"
    Private Sub frmEditTagMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Positions the window before any control is filled, using the saved location when there
        ' is one.
        Me.PositionFormAtLastLocationOrCenter()
        ArtistTextBox.Text = mStringArtist
        AlbumArtistTextBox.Text = mStringAlbumArtist
        AlbumTextBox.Text = mStringAlbum
        ' A zero year or disc leaves its box empty rather than showing "0".
        If mUintYear > 0 Then YearTextBox.Text = Utilities.ToStringOrEmpty(mUintYear)
        If mUintDisc > 0 Then DiscNumberTextBox.Text = Utilities.ToStringOrEmpty(mUintDisc)

        ' Specifically populating all available genre names from Db to display on cbo list
        V1GenreComboBox.DataSource = AppGlobals.MainForm._genreCatalog.GetArray()

        ' Text is assigned after DataSource, because binding the list to a ComboBox selects its
        ' first entry and would otherwise override the caller's genre.
        V1GenreComboBox.Text = mStringV1Genre
        V2GenreTextBox.Text = mStringV2Genre
        GroupingTextBox.Text = mStringGrouping

        ' Updated to set active control to artist on selected item load.
        Me.ActiveControl = ArtistTextBox

        If (mIsNavigationalEditingEnabled) Then

            ' Unlike the year and disc, the track number is written even when it is 0, so the box
            ' then shows "0".
            TrackNumberTextBox.Text = mUintTrack.ToString
            TrackTitleTextBox.Text = mStringTrackTitle
            TrackNumberTextBox.Enabled = True
            TrackTitleTextBox.Enabled = True

            ' Composers status
            ComposersTextBox.Text = mStringComposers
            ComposersTextBox.Enabled = True

            ' Only the captions change here; the handlers still define the behavior, and in this
            ' mode OK commits through the event without closing the form.
            CancelButton.Text = "Update & Find Previous"
            OkButton.Text = "Update and Find Next Item"

        Else
            TrackNumberTextBox.Enabled = False
            TrackTitleTextBox.Enabled = False
            UseFileNameButton.Visible = False
            ComposersTextBox.Enabled = False
            EditCommentsButton.Visible = False
            LastButton.Visible = False
            NextButton.Visible = False

            ComposersFormatLabel.Visible = False
        End If

        ' Cleared last, after every control has been filled, so every TextChanged event raised
        ' above ran with the flag still True.
        mIsFormLoaded = False

    End Sub

    Private Sub frmEditTagMulti_FormClosing(sender As Object, e As System.EventArgs) Handles MyBase.FormClosing
        ' Runs on every close, including Cancel, so the last position is always persisted.
        Me.SaveCurrentFormLocation()
    End Sub

    Private Sub frmEditTagMulti_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter takes the same path as clicking OK, and marking it handled stops any further
        ' processing of the key.
        If e.KeyChar = ControlChars.Cr Then
            btnOk_Click(New Object(), New EventArgs())
            e.Handled = True
        End If
    End Sub

#Region "Button Click Events"
    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles PasteArtistButton.Click
        ' Replaces the artist text with the clipboard's text content instead of appending to it.
        ArtistTextBox.Text = CType(Clipboard.GetData(DataFormats.Text), String)
    End Sub

    Private Sub btnPasteToAlbumArtistFromArtist_Click(sender As Object, e As EventArgs) Handles PasteAlbumArtistButton.Click
        AlbumArtistTextBox.Text = ArtistTextBox.Text
    End Sub

    Private Sub btnUseFolderForAlbumName_Click(sender As Object, e As EventArgs) Handles UseFolderNameButton.Click
        ' Uses the ParentFolder property set by the caller.
        AlbumTextBox.Text = Me.ParentFolder
    End Sub

    Private Sub btnCopyV1GenreToV2Genre_Click(sender As Object, e As EventArgs) Handles CopyGenreButton.Click
        V2GenreTextBox.Text = V1GenreComboBox.Text
    End Sub

    Private Sub btnPasteToGrouping_Click(sender As Object, e As EventArgs) Handles PasteGroupingButton.Click
        GroupingTextBox.Text = CType(Clipboard.GetData(DataFormats.Text), String)

    End Sub

    Private Sub btnUseFileNameForTrackTitle_Click(sender As Object, e As EventArgs) Handles UseFileNameButton.Click
        ' Assumes the main list view has a selection; SelectedIndices(0) throws when nothing is
        ' selected. The title becomes that row's full file name with the extension removed.
        Dim fn = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        Dim stringFn = AppGlobals.MainForm._fileTaggingListView.Items(fn).SubItems(AppGlobals.MainForm._taggingFullFileNameColumn.Index).Text
        Me.TrackTitleTextBox.Text = Utilities.GetNameWithoutExtension(stringFn)
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Sets the Cancel result before closing, so the caller ignores the edited fields.
        mFormResult = EditResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles OkButton.Click

        ' The string fields are copied first, so if a numeric parse below fails and returns, these
        ' values have already been updated.
        Me.Artist = ArtistTextBox.Text
        Me.AlbumArtist = AlbumArtistTextBox.Text
        Me.Album = AlbumTextBox.Text

        ' An empty box skips parsing; txtYear_TextChanged has already set the year to 0 in that
        ' case. A value that does not convert, such as "abc" or "-1", shows a message and aborts
        ' the whole OK before the disc and later fields are read.
        If YearTextBox.Text.Length > 0 Then
            Try
                Me.Year = CType(YearTextBox.Text, UInteger)
            Catch ex As Exception
                MsgBox("Invalid Value for Year Field")
                Return
            End Try
        End If

        If DiscNumberTextBox.Text.Length > 0 Then
            Try
                mUintDisc = CType(DiscNumberTextBox.Text, UInteger)
            Catch ex As Exception
                MsgBox("Invalid Value for Disc Field")
                Return
            End Try
        End If

        mStringV1Genre = V1GenreComboBox.Text
        mStringV2Genre = V2GenreTextBox.Text
        mStringGrouping = GroupingTextBox.Text
        ' The track fields are read only in navigational mode; otherwise they stay as the caller
        ' set them.
        If (mIsNavigationalEditingEnabled) Then
            If TrackNumberTextBox.Text.Length > 0 Then
                Try
                    mUintTrack = CType(TrackNumberTextBox.Text, UInteger)
                Catch ex As Exception
                    MsgBox("Invalid Value for Track Number Field")
                    Return
                End Try
            End If
            mStringTrackTitle = TrackTitleTextBox.Text
            mStringComposers = ComposersTextBox.Text

        End If
        ' In navigational mode the owner applies the values to the currently selected row and the
        ' form stays open for the next item; otherwise the form closes with Save.
        If (mIsNavigationalEditingEnabled) Then

            'Save changes from the current form values into the list view item
            RaiseEvent CommitChangesToListViewItem(AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0))

            'Until the save is invoked and averts this, this bool is reset
            Me.mCanSave = False
        Else
            mFormResult = EditResult.Save
            Me.Close()
        End If
    End Sub

    Private Sub btnEditComments_Click(sender As Object, e As EventArgs) Handles EditCommentsButton.Click
        Me.SpawnCommentEditForm()
    End Sub

#End Region

#Region "Navigation Button Click Events"

    ''' <summary>
    ''' Searches the listview in forward, step of 1 in idx, direction.
    ''' Prompts to save if needed, saves forward direction, finds next item
    ''' and loads the new file's values into the form
    ''' Then, sets the focus back to the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles NextButton.Click

        ' fn is the first selected index. At the end of the list this returns early: with 5 items
        ' and fn = 4, 4 + 1 >= 5, so nothing happens.
        Dim fn = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        If fn + 1 >= AppGlobals.MainForm._fileTaggingListView.Items.Count Then Return
        ' Any commit goes to the current row fn, before the selection moves.
        If mCanSave Then

            If MsgBox("There are unsaved changes in the form. Save changes before navigating?", MsgBoxStyle.YesNo, "Save Changes?") = MsgBoxResult.Yes Then
                RaiseEvent CommitChangesToListViewItem(fn)
                Me.mCanSave = False
            End If
        End If

        'Update the selection
        'De-select the current item
        AppGlobals.MainForm._fileTaggingListView.FocusedItem.Selected = False
        'Move the selection, set focus
        AppGlobals.MainForm._fileTaggingListView.Items(fn + 1).Focused = True
        'Select the next file
        AppGlobals.MainForm._fileTaggingListView.Items(fn + 1).Selected = True
        ' Load errors are swallowed, so the selection can move even when the form could not be
        ' refreshed.
        Try
            PopulateFormFromFocusedListViewItem(fn + 1)
            ' Filling the controls fires TextChanged after loading and so sets mCanSave; it is
            ' cleared here so the freshly loaded item does not count as unsaved.
            mCanSave = False
        Catch ex As Exception

        End Try
        ' When the new row is the last one, Next is disabled and focus moves to the panel.
        ' Example: with 5 items and fn = 3, the new index is 4 = Count - 1.
        If fn + 1 = AppGlobals.MainForm._fileTaggingListView.Items.Count - 1 Then
            NextButton.Enabled = False
            BackgroundPanel.Focus()
        End If
        'Ensure the last button can be used:
        LastButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Searches the listview in backward, step of 1 in idx, direction.
    ''' Prompts to save if needed, saves backward direction, finds prior item
    ''' and loads the new file's values into the form
    ''' Then, sets the focus back to the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles LastButton.Click


        ' Mirrors btnNext_Click in the other direction; at index 0 there is no earlier row, so it
        ' returns.
        Dim fn = AppGlobals.MainForm._fileTaggingListView.SelectedIndices(0)
        If fn < 1 Then Return

        If mCanSave Then

            If MsgBox("There are unsaved changes in the form. Save changes before navigating?", MsgBoxStyle.YesNo, "Save Changes?") = MsgBoxResult.Yes Then
                ' Commits to the current row fn before the selection moves; unlike Next, mCanSave
                ' is not cleared here, but the reset after loading below clears it anyway.
                RaiseEvent CommitChangesToListViewItem(fn)
            End If
        End If

        'Update the selection
        'De-select the current item
        AppGlobals.MainForm._fileTaggingListView.FocusedItem.Selected = False
        'Move the selection, set focus
        AppGlobals.MainForm._fileTaggingListView.Items(fn - 1).Focused = True
        'Select the previous file
        AppGlobals.MainForm._fileTaggingListView.Items(fn - 1).Selected = True
        Try
            ' As in Next, any failure while loading is swallowed, and mCanSave is cleared because
            ' filling the controls set it.
            PopulateFormFromFocusedListViewItem(fn - 1)
            Me.mCanSave = False
        Catch ex As Exception

        End Try
        'constrain the focus and select the first item to avoid complexity of
        'checking for calling below 0.
        If fn - 1 = 0 Then
            ' Reaching index 0 disables Last, so the method never has to handle stepping below 0.
            LastButton.Enabled = False
            BackgroundPanel.Focus()
        End If
        'Ensure the next button can be used:
        NextButton.Enabled = True
    End Sub

#End Region

#Region "Text Change Events"
    Private Sub txtArtist_TextChanged(sender As Object, e As EventArgs) Handles ArtistTextBox.TextChanged
        ' Each text handler mirrors its box into the backing field. Clearing a box resets the
        ' field but does not set mCanSave; only non-empty text after loading marks the form as
        ' changed.
        If ArtistTextBox.Text.Length = 0 Then
            mStringArtist = String.Empty
        Else
            mStringArtist = ArtistTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub

    Private Sub txtAlbumArtist_TextChanged(sender As Object, e As EventArgs) Handles AlbumArtistTextBox.TextChanged
        If AlbumArtistTextBox.Text.Length = 0 Then
            mStringAlbumArtist = String.Empty
        Else
            mStringAlbumArtist = AlbumArtistTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub

    Private Sub txtAlbum_TextChanged(sender As Object, e As EventArgs) Handles AlbumTextBox.TextChanged
        If AlbumTextBox.Text.Length = 0 Then
            mStringAlbum = String.Empty
        Else
            mStringAlbum = AlbumTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub

    Private Sub txtYear_TextChanged(sender As Object, e As EventArgs) Handles YearTextBox.TextChanged
        ' The conversion runs on every keystroke. An invalid entry shows a message and keeps the
        ' last good value, so typing "19a" leaves the year at 19.
        If YearTextBox.Text.Length = 0 Then
            mUintYear = 0
        Else
            Try
                Me.mUintYear = CType(YearTextBox.Text, UInteger)
                If Not mIsFormLoaded Then
                    Me.mCanSave = True
                End If
            Catch ex As Exception
                MsgBox("Invalid Value for Year Field")
            End Try
        End If
    End Sub


#End Region

#Region "Custom Field Events"
    Private Sub txtDiscNumber_TextChanged(sender As Object, e As System.EventArgs) Handles DiscNumberTextBox.TextChanged
        ' Same pattern as the year: an empty box gives 0, and a value that does not convert shows
        ' a message and keeps the previous disc number.
        If DiscNumberTextBox.Text.Length = 0 Then
            mUintDisc = 0
        Else
            Try
                mUintDisc = CType(DiscNumberTextBox.Text, UInteger)
                If Not mIsFormLoaded Then
                    Me.mCanSave = True
                End If
            Catch ex As Exception
                MsgBox("Invalid Value for Disc Field")
            End Try
        End If
    End Sub

#Region "Navigation Controls"
    Private Sub txtTrackNumber_TextChanged(sender As Object, e As EventArgs) Handles TrackNumberTextBox.TextChanged
        ' Same pattern as the year and disc; this box is editable only in navigational mode.
        If TrackNumberTextBox.Text.Length = 0 Then
            mUintTrack = 0
        Else
            Try
                mUintTrack = CType(TrackNumberTextBox.Text, UInteger)
                If Not mIsFormLoaded Then
                    Me.mCanSave = True
                End If
            Catch ex As Exception
                MsgBox("Invalid Value for Track Number Field")
            End Try
        End If
    End Sub

    Private Sub txtTrackTitle_TextChanged(sender As Object, e As EventArgs) Handles TrackTitleTextBox.TextChanged
        If TrackTitleTextBox.Text.Length = 0 Then
            mStringTrackTitle = String.Empty
        Else
            mStringTrackTitle = TrackTitleTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub

    Private Sub txtGrouping_TextChanged(sender As Object, e As EventArgs) Handles GroupingTextBox.TextChanged
        If GroupingTextBox.Text.Length = 0 Then
            mStringGrouping = String.Empty
        Else
            mStringGrouping = GroupingTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub

    Private Sub txtComposers_TextChanged(sender As Object, e As EventArgs) Handles ComposersTextBox.TextChanged
        If ComposersTextBox.Text.Length = 0 Then
            mStringComposers = String.Empty
        Else
            mStringComposers = ComposersTextBox.Text
            If Not mIsFormLoaded Then
                Me.mCanSave = True
            End If
        End If
    End Sub
#End Region
#End Region

#End Region

#Region "Helper Subs"

#Region "Form Methods"
    ''' <summary>
    ''' Helper routine to position a form based on the UserSetting
    ''' frmEditTagMultiLocation
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PositionFormAtLastLocationOrCenter()

        ' An empty stored location, meaning none has been saved, centers the form; otherwise the
        ' last saved position is reused.
        If SettingsHolder.Settings.frmEditTagMultiLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings.frmEditTagMultiLocation
        End If

    End Sub

    ''' <summary>
    ''' Helper routine to save the latest location of this form at closing
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveCurrentFormLocation()

        ' Persists the position immediately so the next Load can restore it.
        SettingsHolder.Settings.frmEditTagMultiLocation = Me.Location
        SettingsHolder.Settings.Save()

    End Sub
#End Region

#Region "Control Methods"
    Private Sub SpawnCommentEditForm()
        ' Nothing happens unless the main list view has a selection.
        If Not AppGlobals.MainForm.IsListViewSelection(AppGlobals.MainForm._fileTaggingListView) Then
            Exit Sub
        End If

        ' The comments dialog is seeded from the first selected row only and shown modally.
        Dim f As New frmEditTagComments()
        Dim result As frmEditTagComments.EditResult

        ' populate comment field
        f.Comments =
            AppGlobals.MainForm._fileTaggingListView.SelectedItems(index:=0).
                    SubItems(AppGlobals.MainForm._taggingCommentsColumn.Index).Text
        f.ShowDialog()
        result = f.FormResult

        If result = frmEditTagComments.EditResult.OK Then
            Dim bSame As Boolean
            ' The change test compares against the first selected row only. If the text matches
            ' that row, nothing is applied to any selected row, even when other rows hold
            ' different comments.
            bSame = (f.Comments =
                                AppGlobals.MainForm._fileTaggingListView.SelectedItems(index:=0).
                                SubItems(AppGlobals.MainForm._taggingCommentsColumn.Index).Text)
            If Not bSame Then
                ' comments modified
                AppGlobals.MainForm._taggingUndoManager.RecordSelection(AppGlobals.MainForm._fileTaggingListView.SelectedItems)
                ' The new text is queued for every selected item through SetLyrics and then
                ' written in one ApplyPendingEdits call.
                With New TrackListEditor(AppGlobals.MainForm._fileTaggingListView.SelectedItems)
                    ' queue commit
                    .SetLyrics(f.Comments)
                    ' commit changes
                    .ApplyPendingEdits()
                End With
            End If
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its result and text have been read.
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the values of the list view item at the given index into the form
    ''' </summary>
    Private Sub PopulateFormFromFocusedListViewItem(ByVal index As Integer)
        ' Each field is read from the row's subitem for its column, then copied into its control.
        ' Assigning a control fires its TextChanged handler after loading, which sets mCanSave, so
        ' the navigation methods clear that flag after calling this.
        mStringArtist = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingArtistColumn.Index).Text
        ArtistTextBox.Text = mStringArtist
        mStringAlbumArtist = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingAlbumArtistColumn.Index).Text
        AlbumArtistTextBox.Text = mStringAlbumArtist
        mStringAlbum = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingAlbumColumn.Index).Text
        AlbumTextBox.Text = mStringAlbum

        Try
            ' A track number that does not convert to UInteger, such as an empty cell, becomes 0
            ' with an empty box, so one bad cell does not stop the other fields from loading.
            mUintTrack = CType(AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingTrackNumberColumn.Index).Text, UInteger)
            TrackNumberTextBox.Text = mUintTrack.ToString
        Catch ex As Exception
            mUintTrack = 0
            TrackNumberTextBox.Text = String.Empty
        End Try

        mStringTrackTitle = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingTitleColumn.Index).Text
        TrackTitleTextBox.Text = mStringTrackTitle

        Try
            ' Same fallback for the year: an unreadable cell gives 0 and an empty box.
            mUintYear = CType(AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingYearColumn.Index).Text, UInteger)
            YearTextBox.Text = mUintYear.ToString
        Catch ex As Exception
            mUintYear = 0
            YearTextBox.Text = String.Empty
        End Try

        Try
            ' Same fallback for the disc number.
            mUintDisc = CType(AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingDiscNumberColumn.Index).Text, UInteger)
            DiscNumberTextBox.Text = mUintDisc.ToString
        Catch ex As Exception
            mUintDisc = 0
            DiscNumberTextBox.Text = String.Empty
        End Try

        ' Here the V1 genre is set only through Text, without touching the combo's DataSource.
        mStringV1Genre = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingV1GenreColumn.Index).Text
        V1GenreComboBox.Text = mStringV1Genre
        mStringV2Genre = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingV2GenreColumn.Index).Text
        V2GenreTextBox.Text = mStringV2Genre
        mStringGrouping = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingGroupingColumn.Index).Text
        GroupingTextBox.Text = mStringGrouping
        mStringComposers = AppGlobals.MainForm._fileTaggingListView.Items(index).SubItems(AppGlobals.MainForm._taggingComposersColumn.Index).Text
        ComposersTextBox.Text = mStringComposers
    End Sub
#End Region

#End Region

End Class
