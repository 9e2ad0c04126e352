' Dialog that collects a pattern, a replacement string and four field choices (artist, album,
' title, file name), which the caller reads through the public properties once it closes. On load
' it restores the field choices, window position and tooltip setting from application settings and
' then fills the controls. The check-box and replacement-text handlers keep the private fields in
' step with the controls. The OK path checks those fields and the pattern box before it records
' OkDone, copies the choices into settings and closes. Every close goes through FormClosing, which
' saves the location and writes settings to disk.
Imports System.Windows.Forms

Public Class frmReplaceTextRegEx
    ''' <summary>
    ''' Stays True until Load has copied the restored values into the controls, so the change
    ''' handlers skip their write-back while the form is being filled.
    ''' </summary>
    Private startUp As Boolean = True
    'This form's properties
    'Property for the regex string and the
    'replacement string
    'Whether to apply the regex replace to
    '     Artist, Album, Title, FileName
    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            ' Set to OkDone only after OK passes validation, and to CancelDone by Cancel; closing
            ' the form any other way leaves whatever value it already held.
            Return Me.pFormResult
        End Get
    End Property

    Public Property RegEx() As String
        Get
            Return Me.pRegEx
        End Get
        Set(ByVal value As String)
            Me.pRegEx = value
        End Set
    End Property

    Public Property ReplacementValue() As String
        Get
            Return Me.pReplacementValue
        End Get
        Set(ByVal value As String)
            Me.pReplacementValue = value
        End Set
    End Property

    Public ReadOnly Property ApplyToArtist() As Boolean
        Get
            Return Me.pApplyToArtist
        End Get
    End Property

    Public ReadOnly Property ApplyToAlbum() As Boolean
        Get
            Return Me.pApplyToAlbum
        End Get
    End Property

    Public ReadOnly Property ApplyToTitle() As Boolean
        Get
            Return Me.pApplyToTitle
        End Get
    End Property

    Public ReadOnly Property ApplyToFileName() As Boolean
        Get
            Return Me.pApplyToFileName
        End Get
    End Property

    'Form's module level variables
    Private pFormResult As DialogOutcome
    ''' <summary>
    ''' Field choices start False but are overwritten from settings by LoadSavedSettings during
    ''' Load.
    ''' </summary>
    Private pRegEx As String = String.Empty
    Private pReplacementValue As String = String.Empty
    Private pApplyToArtist As Boolean = False
    Private pApplyToAlbum As Boolean = False
    Private pApplyToTitle As Boolean = False
    Private pApplyToFileName As Boolean = False

    Private Sub frmReplaceTextRegEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run first, because the lines below copy the fields it fills into the controls.
        LoadSavedSettings()
        ' Shows whatever the caller assigned to RegEx before showing the form, or an empty box
        ' otherwise.
        Me.txtRegEx.Text = Me.pRegEx
        Me.chkReplaceInArtist.Checked = Me.pApplyToArtist
        Me.chkReplaceInAlbum.Checked = Me.pApplyToAlbum
        Me.chkReplaceInTitle.Checked = Me.pApplyToTitle
        Me.chkReplaceInFileName.Checked = Me.pApplyToFileName
        Me.ActiveControl = Me.txtRegEx
        startUp = False
    End Sub

    Private Sub frmReplaceTextRegEx_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    Private Sub frmReplaceTextRegEx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'When user hit enter, the default act is the click of OK button
        If e.KeyChar = Chr(13) Then
            ' Pressing Enter (character 13) runs the same validation and close as clicking OK, and
            ' marking it handled stops the key from reaching the focused control.
            btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        'check for at least one field selected
        If Me.pApplyToArtist = False AndAlso _
            Me.pApplyToAlbum = False AndAlso _
            Me.pApplyToTitle = False AndAlso _
            Me.pApplyToFileName = False Then
            ' Tests the fields rather than the check boxes, which works because the CheckedChanged
            ' handlers keep them in step.
            MsgBox("Select fields to replace values in and then try again.")
            Return
        End If


        'First check for a RegEx in text field - if blank
        'don't proceed
        If Me.txtRegEx.Text.Length = 0 Then
            MsgBox("No pattern to replace has been entered; type a text pattern to replace.")
            Return
        End If

        'Set local variables from control values
        Me.pFormResult = DialogOutcome.OkDone
        Me.pRegEx = Me.txtRegEx.Text

        ' The placeholder prompt counts as no replacement, so the prompt text itself is never
        ' returned as the value.
        If Me.txtReplacementValue.Text = "[enter replace text]" Then
            Me.pReplacementValue = String.Empty
        Else
            Me.pReplacementValue = Me.txtReplacementValue.Text
        End If

        'Set saved settings values
        My.Settings.frmReplaceTextRegExApplyToArtist = Me.pApplyToArtist
        ' These assignments only reach disk when Close below raises FormClosing, whose handler
        ' calls My.Settings.Save.
        My.Settings.frmReplaceTextRegExApplyToAlbum = Me.pApplyToAlbum
        My.Settings.frmReplaceTextRegExApplyToTitle = Me.pApplyToTitle
        My.Settings.frmReplaceTextRegExApplyToFileName = Me.pApplyToFileName

        Me.pFormResult = DialogOutcome.OkDone

        'Close the form
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.pFormResult = DialogOutcome.CancelDone
        Me.Close()
    End Sub

    Private Sub btnPasteToRegExText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteToRegExText.Click
        ' Replaces the whole pattern box with the clipboard text instead of inserting it at the
        ' caret.
        Me.txtRegEx.Text = CStr(Clipboard.GetData(DataFormats.Text))
    End Sub

    Private Sub btnPasteToReplaceValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteToReplaceValue.Click
        Me.txtReplacementValue.Text = CStr(Clipboard.GetData(DataFormats.Text))
    End Sub

    Private Sub txtReplacementValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplacementValue.TextChanged
        If Me.startUp Then
            Return
        End If

        ' Keeps the field current as the user types; OK reads the box again before closing.
        Me.pReplacementValue = Me.txtReplacementValue.Text

    End Sub

    Private Sub chkReplaceInArtist_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInArtist.CheckedChanged
        If Me.startUp Then
            Return
        End If

        ' Mirrors the box into the field that both the OK check and ApplyToArtist read; the three
        ' handlers below do the same for their own fields.
        If Me.chkReplaceInArtist.Checked Then
            Me.pApplyToArtist = True
        Else
            Me.pApplyToArtist = False
        End If
    End Sub

    Private Sub chkReplaceInAlbum_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInAlbum.CheckedChanged
        If Me.startUp Then
            Return
        End If

        If Me.chkReplaceInAlbum.Checked Then
            Me.pApplyToAlbum = True
        Else
            Me.pApplyToAlbum = False
        End If
    End Sub

    Private Sub chkReplaceInTitle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInTitle.CheckedChanged
        If Me.startUp Then
            Return
        End If

        If Me.chkReplaceInTitle.Checked Then
            Me.pApplyToTitle = True
        Else
            Me.pApplyToTitle = False
        End If
    End Sub

    Private Sub chkReplaceInFileName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInFileName.CheckedChanged
        If Me.startUp Then
            Return
        End If

        If Me.chkReplaceInFileName.Checked Then
            Me.pApplyToFileName = True
        Else
            Me.pApplyToFileName = False
        End If
    End Sub

    Private Sub LoadSavedSettings()
        Me.pApplyToArtist = My.Settings.frmReplaceTextRegExApplyToArtist
        Me.pApplyToAlbum = My.Settings.frmReplaceTextRegExApplyToAlbum
        Me.pApplyToTitle = My.Settings.frmReplaceTextRegExApplyToTitle
        Me.pApplyToFileName = My.Settings.frmReplaceTextRegExApplyToFileName
        ' An empty Point means (0,0), the value before any location has been saved, so the form is
        ' centred; a saved position of exactly (0,0) is centred the same way.
        If My.Settings.frmReplaceTextRegExLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmReplaceTextRegExLocation
        End If
        ' Tooltips follow the application-wide option each time the form loads.
        Me.ToolTip1.Active = My.Settings.OptionsShowToolTips
    End Sub

    Private Sub SaveSettings()
        ' Runs on every close, OK or Cancel, so the last position is restored next time.
        My.Settings.frmReplaceTextRegExLocation = Me.Location
        My.Settings.Save()
    End Sub

End Class
