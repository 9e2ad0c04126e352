''' <summary>
''' Lets the user keep a list of find-and-replace terms and choose which fields (artist, album,
''' title, file name) they apply to. Load calls SetFormValues to read the flags, window position and
''' stored terms from the application settings, then fills the checkboxes and the list view. The
''' list view is edited through frmDictionaryEditTerm dialogs, and OK copies it back into
''' ReplacementTerms and sets FormResult for the caller. Every close, whether by OK, Cancel or
''' otherwise, runs SaveFormValues, which writes the flags, position and terms back to the settings
''' and saves them.
''' </summary>
Public Class frmDictionaryReplace

    ''' <summary>
    ''' One term: whether it is ticked, the text to find, and its replacement, where an empty
    ''' replacement is shown in the list view as a localized placeholder string.
    ''' </summary>
    Public Structure ReplaceTermsStructure
        Dim booReplaceValueActive As Boolean
        Dim strValueToReplace As String
        Dim strReplacementValue As String
    End Structure

#Region "Form Properties"

    ''' <summary>
    ''' Stays True until Load has filled the checkboxes, so the CheckedChanged handlers ignore those
    ''' initial assignments.
    ''' </summary>
    Private FirstTimeFormLoaded As Boolean = True

    ''' <summary>
    ''' Assigned only by the OK and Cancel handlers, so closing the window any other way leaves it
    ''' at its default value.
    ''' </summary>
    Private _formResult As FormResultType

    ReadOnly Property FormResult() As FormResultType
        Get
            Return _formResult
        End Get
    End Property

    ''' <summary>
    ''' Filled from the settings by SetFormValues, displayed by Load, rebuilt from the list view by
    ''' OK, and written back by SaveFormValues.
    ''' </summary>
    Private frm_ReplacementTerms As New List(Of ReplaceTermsStructure)

    ''' <summary>
    ''' Terms read from the settings during Load are appended to whichever list is assigned here
    ''' before the form is shown.
    ''' </summary>
    Property ReplacementTerms() As List(Of ReplaceTermsStructure)
        Get
            Return frm_ReplacementTerms
        End Get
        Set(ByVal value As List(Of ReplaceTermsStructure))
            frm_ReplacementTerms = value
        End Set
    End Property

    ''' <summary>
    ''' The four apply flags follow their checkboxes once Load has finished, and are both read from
    ''' and saved to the settings.
    ''' </summary>
    Private _applyToArtist As Boolean = False

    ReadOnly Property ApplyToArtist() As Boolean
        Get
            Return _applyToArtist
        End Get
    End Property

    Private _applyToAlbum As Boolean = False

    ReadOnly Property ApplyToAlbum() As Boolean
        Get
            Return _applyToAlbum
        End Get
    End Property

    Private _applyToTitle As Boolean = False

    ReadOnly Property ApplyToTitle() As Boolean
        Get
            Return _applyToTitle
        End Get
    End Property

    Private _applyToFileName As Boolean = False

    ReadOnly Property ApplyToFileName() As Boolean
        Get
            Return _applyToFileName
        End Get
    End Property


#End Region

#Region "Form Events"

    Private Sub frmDictionaryReplace_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Set form location and values from app settings
        ' --------------------------------------------------------------------------------
        Call SetFormValues()

        ' Set checkbox controls
        ' --------------------------------------------------------------------------------
        Me.chkReplaceInArtist.Checked = _applyToArtist
        Me.chkReplaceInAlbum.Checked = _applyToAlbum
        Me.chkReplaceInTitle.Checked = _applyToTitle
        Me.chkReplaceInFileName.Checked = _applyToFileName

        ' Create and populate listview items
        ' --------------------------------------------------------------------------------
        For Each structReplacementTerm In frm_ReplacementTerms

            ' Each term becomes a checked or unchecked row whose first sub-item holds the
            ' replacement text.
            Dim NewListViewItem As New ListViewItem

            With NewListViewItem

                .Text = structReplacementTerm.strValueToReplace

                ' An empty replacement would leave a blank cell, so the placeholder is shown
                ' instead, and OK maps it back to an empty string.
                If structReplacementTerm.strReplacementValue.Length = 0 Then
                    .SubItems.Add(LocalizedStrings.GetString(1479174642))
                Else
                    .SubItems.Add(structReplacementTerm.strReplacementValue)
                End If

                .Checked = structReplacementTerm.booReplaceValueActive

            End With

            Me.lvReplacementTerms.Items.Add(NewListViewItem)

        Next

        ' Set form active control to the OK button
        '---------------------------------------------------------------------------------
        Me.ActiveControl = Me.btnOk

        ' Allow Some Form Controls To Fire
        ' --------------------------------------------------------------------------------
        FirstTimeFormLoaded = False

    End Sub

    ''' <summary>
    ''' Saving here covers OK, Cancel and the window's close box alike. Cancel does not copy the
    ''' list view back, so after Cancel the terms are saved as they were loaded, but checkbox
    ''' changes are still saved.
    ''' </summary>
    Private Sub frmDictionaryReplace_FormClosing(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FormClosing

        SaveFormValues()

    End Sub

    ' Handle Enter Key
    ' --------------------------------------------------------------------------------
    Private Sub frmDictionaryReplace_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter runs the same validation and save path as clicking OK, and marking the key as
        ' handled stops further processing of it.
        If e.KeyChar = Chr(Keys.Enter) Then
            Call btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Listview Events (Add, Edit, Remove)"

    Private Sub btnAddTerm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddTerm.Click

        ' The new-term dialog opens with the placeholder as its replacement value, matching what
        ' the list view shows for an empty replacement.
        Dim frmDictionaryEditTerm As New frmDictionaryEditTerm With {.TermMode = frmDictionaryEditTerm.TermModes.Add, .ReplacementValue = LocalizedStrings.GetString(1479174642)}
        frmDictionaryEditTerm.ShowDialog()

        If frmDictionaryEditTerm.FormResult = frmDictionaryEditTerm.TermResult.OK Then
            Dim NewListViewItem As New ListViewItem
            NewListViewItem.Text = frmDictionaryEditTerm.ValueToReplace
            ' An empty result from the dialog is stored as the placeholder so that OK can
            ' recognise it and turn it back into an empty string.
            If frmDictionaryEditTerm.ReplacementValue.Length = 0 Then
                NewListViewItem.SubItems.Add(LocalizedStrings.GetString(1479174642))
            Else
                NewListViewItem.SubItems.Add(frmDictionaryEditTerm.ReplacementValue)
            End If
            ' New terms are always added ticked, so they are active by default.
            Me.lvReplacementTerms.Items.Add(NewListViewItem).Checked = True
        End If
    End Sub

    Private Sub btnEditTerm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditTerm.Click

        ' Edit and Delete both act only on the first selected row, and a message replaces the
        ' action when nothing is selected.
        If Me.lvReplacementTerms.SelectedItems.Count = 0 Then
            MsgBox(LocalizedStrings.GetString(1479174058))
            Exit Sub
        End If

        ' The dialog receives the displayed sub-item text, so an empty replacement reaches it as
        ' the placeholder, just as when adding a term.
        Dim frmDictionaryEditTerm As New frmDictionaryEditTerm With {.TermMode = frmDictionaryEditTerm.TermModes.Edit, .ValueToReplace = Me.lvReplacementTerms.SelectedItems.Item(0).Text, .ReplacementValue = Me.lvReplacementTerms.SelectedItems.Item(0).SubItems(1).Text}
        frmDictionaryEditTerm.ShowDialog()

        If frmDictionaryEditTerm.FormResult = frmDictionaryEditTerm.TermResult.OK Then
            Me.lvReplacementTerms.SelectedItems.Item(0).Text = frmDictionaryEditTerm.ValueToReplace
            If frmDictionaryEditTerm.ReplacementValue.Length = 0 Then
                Me.lvReplacementTerms.SelectedItems.Item(0).SubItems(1).Text = LocalizedStrings.GetString(1479174642)
            Else
                Me.lvReplacementTerms.SelectedItems.Item(0).SubItems(1).Text = frmDictionaryEditTerm.ReplacementValue
            End If
        End If

        Me.ActiveControl = Me.lvReplacementTerms

    End Sub

    Private Sub btnDeleteTerm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteTerm.Click

        If Me.lvReplacementTerms.SelectedItems.Count = 0 Then
            MsgBox(LocalizedStrings.GetString(1479174058))
            Exit Sub
        End If

        ' After a confirmed delete the method returns early and does not move focus back to the
        ' list view. Focus moves there only when the user answers No.
        If MsgBox(LocalizedStrings.GetString(1479174081), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.lvReplacementTerms.SelectedItems.Item(0).Remove()
            Exit Sub
        End If

        Me.ActiveControl = Me.lvReplacementTerms

    End Sub

#End Region

#Region "Button Click Events (OK, Cancel)"

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click

        ' At least one target field must be ticked. Otherwise the form stays open, and the terms
        ' and result are left unchanged.
        If _applyToArtist = False AndAlso _applyToAlbum = False AndAlso _applyToTitle = False AndAlso _applyToFileName = False Then
            MsgBox(LocalizedStrings.GetString(1479174133))
            Exit Sub
        End If

        ' The list is rebuilt from the list view rows in display order, so added, edited, deleted
        ' and unticked rows all carry through.
        Me.frm_ReplacementTerms.Clear()

        For Each objListItem As ListViewItem In Me.lvReplacementTerms.Items

            Dim TempReplacementStructure As New ReplaceTermsStructure

            With TempReplacementStructure

                .strValueToReplace = objListItem.Text

                ' Any replacement cell whose text equals the placeholder becomes an empty string,
                ' including one where the user typed that same text.
                If objListItem.SubItems(1).Text = LocalizedStrings.GetString(1479174642) Then
                    .strReplacementValue = String.Empty
                Else
                    .strReplacementValue = objListItem.SubItems(1).Text
                End If

                .booReplaceValueActive = objListItem.Checked

            End With

            Me.frm_ReplacementTerms.Add(TempReplacementStructure)

        Next

        _formResult = FormResultType.OK

        ' SaveFormValues writes the same four flags again during FormClosing, which is triggered
        ' by the Close call below.
        AppContext2.appSettings.frmDictionaryReplaceApplyToArtist = _applyToArtist
        AppContext2.appSettings.frmDictionaryReplaceApplyToAlbum = _applyToAlbum
        AppContext2.appSettings.frmDictionaryReplaceApplyToTitle = Me._applyToTitle
        AppContext2.appSettings.frmDictionaryReplaceApplyToFileName = Me._applyToFileName

        ' Closing raises FormClosing, which persists the rebuilt terms and calls Save on the
        ' settings.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

        _formResult = FormResultType.Cancel
        Me.Close()

    End Sub

#End Region

#Region "Check Box Events (Artist, Album, Title, File Name)"

    Private Sub chkArtist_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkReplaceInArtist.CheckedChanged
        ' Because the flag is cleared only at the end of Load, the assignments Load makes to the
        ' checkboxes do not pass through these handlers.
        If FirstTimeFormLoaded Then
            Exit Sub
        ElseIf Me.chkReplaceInArtist.Checked Then
            _applyToArtist = True
        Else
            _applyToArtist = False
        End If
    End Sub

    Private Sub chkAlbum_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkReplaceInAlbum.CheckedChanged
        If FirstTimeFormLoaded Then
            Exit Sub
        ElseIf Me.chkReplaceInAlbum.Checked Then
            _applyToAlbum = True
        Else
            _applyToAlbum = False
        End If
    End Sub

    Private Sub chkTitle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkReplaceInTitle.CheckedChanged
        If FirstTimeFormLoaded Then
            Exit Sub
        ElseIf Me.chkReplaceInTitle.Checked Then
            _applyToTitle = True
        Else
            _applyToTitle = False
        End If
    End Sub

    Private Sub chkFilename_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkReplaceInFileName.CheckedChanged
        If FirstTimeFormLoaded Then
            Exit Sub
        ElseIf Me.chkReplaceInFileName.Checked Then
            _applyToFileName = True
        Else
            _applyToFileName = False
        End If
    End Sub

#End Region

#Region "Form Functions (Get And Save Values)"

    ''' <summary>
    ''' Settings are read in this order: flags, then location, then terms. Load needs the flags
    ''' before it sets the checkboxes and the terms before it fills the list view.
    ''' </summary>
    Private Sub SetFormValues()

        ' Get values from app settings
        ' --------------------------------------------------------------------------------
        _applyToArtist = AppContext2.appSettings.frmDictionaryReplaceApplyToArtist
        _applyToAlbum = AppContext2.appSettings.frmDictionaryReplaceApplyToAlbum
        _applyToTitle = AppContext2.appSettings.frmDictionaryReplaceApplyToTitle
        _applyToFileName = AppContext2.appSettings.frmDictionaryReplaceApplyToFileName

        ' Set form location
        ' --------------------------------------------------------------------------------
        If AppContext2.appSettings.frmDictionaryReplaceLocation.IsEmpty Then
            ' Point.IsEmpty is true when both X and Y are zero, so a stored position of 0,0 is
            ' treated as unset and the form is centred.
            Me.CenterToScreen()
        Else
            Me.Location = AppContext2.appSettings.frmDictionaryReplaceLocation
        End If

        ' Set Previous Replacement Terms
        ' --------------------------------------------------------------------------------
        If AppContext2.appSettings.frmDictionaryReplaceReplacementTerms IsNot Nothing Then

            Dim structAddOneReplacementTerm As New ReplaceTermsStructure

            ' Terms are stored as a flat string collection, three entries per term: active marker,
            ' encoded find text and encoded replacement. A count of 6 gives i = 0 and i = 3, which
            ' makes two terms.
            For i As Integer = 0 To AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Count - 1 Step 3

                ' With a step of 3, i is always a multiple of 3, so this test holds on every pass
                ' and each term starts from a fresh structure.
                If i Mod 3 = 0 Then
                    structAddOneReplacementTerm = New ReplaceTermsStructure
                End If

                ' A term counts as active only if its marker matches the localized string that
                ' SaveFormValues writes for ticked terms. Any other value makes it inactive.
                If AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Item(i + 0) = LocalizedStrings.GetString(1479161385) Then
                    structAddOneReplacementTerm.booReplaceValueActive = True
                Else
                    structAddOneReplacementTerm.booReplaceValueActive = False
                End If

                ' WrapperDecode reverses the WrapperEncode applied in SaveFormValues for both text
                ' entries.
                structAddOneReplacementTerm.strValueToReplace = Formatter.WrapperDecode(AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Item(i + 1))
                structAddOneReplacementTerm.strReplacementValue = Formatter.WrapperDecode(AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Item(i + 2))

                ' ReplaceTermsStructure is a value type, so Add stores a copy, and reusing the
                ' variable does not change terms already in the list.
                Me.frm_ReplacementTerms.Add(structAddOneReplacementTerm)

            Next

        End If

    End Sub

    ''' <summary>
    ''' Each call overwrites the stored location, flags and terms, then saves the settings, so the
    ''' last close wins.
    ''' </summary>
    Private Sub SaveFormValues()

        ' Save form location to app settings
        ' --------------------------------------------------------------------------------
        AppContext2.appSettings.frmDictionaryReplaceLocation = Me.Location

        ' Save form values to app settings
        ' --------------------------------------------------------------------------------
        AppContext2.appSettings.frmDictionaryReplaceApplyToArtist = _applyToArtist
        AppContext2.appSettings.frmDictionaryReplaceApplyToAlbum = _applyToAlbum
        AppContext2.appSettings.frmDictionaryReplaceApplyToTitle = _applyToTitle
        AppContext2.appSettings.frmDictionaryReplaceApplyToFileName = _applyToFileName

        ' Save replace terms to app settings
        ' --------------------------------------------------------------------------------
        If Me.frm_ReplacementTerms.Count > 0 Then

            ' The settings collection is created if it is missing and then cleared, so the stored
            ' triples always match the current list with no entries left over.
            If AppContext2.appSettings.frmDictionaryReplaceReplacementTerms Is Nothing Then AppContext2.appSettings.frmDictionaryReplaceReplacementTerms = New Specialized.StringCollection
            AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Clear()

            For Each structReplacementText As ReplaceTermsStructure In Me.frm_ReplacementTerms

                ' Active and inactive terms get two different localized markers. Only the active
                ' marker is recognised again by SetFormValues.
                If structReplacementText.booReplaceValueActive Then
                    AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Add(LocalizedStrings.GetString(1479161385))
                Else
                    AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Add(LocalizedStrings.GetString(1479173998))
                End If

                ' Both texts are encoded before storage, and SetFormValues decodes them with
                ' WrapperDecode.
                AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Add(Formatter.WrapperEncode(structReplacementText.strValueToReplace))
                AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Add(Formatter.WrapperEncode(structReplacementText.strReplacementValue))

            Next

        Else

            ' An empty list still leaves an empty, non-null collection, so the next load reads no
            ' terms.
            If AppContext2.appSettings.frmDictionaryReplaceReplacementTerms Is Nothing Then AppContext2.appSettings.frmDictionaryReplaceReplacementTerms = New Specialized.StringCollection
            AppContext2.appSettings.frmDictionaryReplaceReplacementTerms.Clear()

        End If

        ' Nothing is kept beyond this session until Save is called. Up to this point, only the
        ' in-memory settings have changed.
        AppContext2.appSettings.Save()

    End Sub

#End Region

End Class
