''' <summary>
''' A dialog that collects a search text and a replacement text, lets the user choose which of four
''' fields (artist, album, title, file name) a replace should touch, and reports Ok or Cancel
''' through FormResult. On load it restores the four field flags and the window position from
''' My.Settings and copies the caller-set OrgText into its textbox. Only then does it clear
''' blnLoadOptionsFromStart, so the checkbox and textbox handlers begin mirroring control changes
''' into the private fields. Ok validates the input, captures both texts and writes the flags into
''' settings, and every close persists settings to disk.
''' </summary>
Public Class frmReplaceText


    ''' <summary>
    ''' While True, the CheckedChanged and TextChanged handlers return at once, so setting the
    ''' controls during Load does not write back into the fields; it starts True and is cleared at
    ''' the end of Load.
    ''' </summary>
    Private blnLoadOptionsFromStart As Boolean = True
    ''' <summary>
    ''' Only Ok or Cancel assigns this, so closing the window any other way leaves the enum's
    ''' default value.
    ''' </summary>
    Private _FormResult As ReplaceOutcome
    Private _OrgText As String = String.Empty
    Private _NewText As String = String.Empty
    Private _ApplyToArtist As Boolean = False
    Private _ApplyToAlbum As Boolean = False
    Private _ApplyToTitle As Boolean = False
    Private _ApplyToFileName As Boolean = False
    Private _ReplaceFirstOccurranceOnly As Boolean = False

    ''' <summary>
    ''' Returned value from text replace form -> cancel was hittet or not.
    ''' </summary>
    Public ReadOnly Property FormResult() As ReplaceOutcome
        Get
            Return _FormResult
        End Get
    End Property

    ''' <summary>
    ''' Beinhaltet anzuzeigenden originalen Text.
    ''' </summary>
    Public Property OrgText() As String
        Get
            Return _OrgText
        End Get
        Set(ByVal value As String)
            _OrgText = value
        End Set
    End Property

    ''' <summary>
    ''' Buinhaltet den neuen Text, der eingesetzt werden soll.
    ''' </summary>
    Public Property NewText() As String
        Get
            Return _NewText
        End Get
        Set(ByVal value As String)
            _NewText = value
        End Set
    End Property

    ''' <summary>
    ''' Gibt Auskunft ob auch das Artist Feld im Replace Text Prozess enthalten sein soll.
    ''' </summary>
    Public ReadOnly Property ApplyToArtist() As Boolean
        Get
            Return _ApplyToArtist
        End Get
    End Property

    ''' <summary>
    ''' Gibt Auskunft ob auch das Album Feld im Replace Text Prozess enthalten sein soll.
    ''' </summary>
    Public ReadOnly Property ApplyToAlbum() As Boolean
        Get
            Return _ApplyToAlbum
        End Get
    End Property

    ''' <summary>
    ''' Gibt Auskunft ob auch das Title Feld im Replace Text Prozess enthalten sein soll.
    ''' </summary>
    Public ReadOnly Property ApplyToTitle() As Boolean
        Get
            Return _ApplyToTitle
        End Get
    End Property

    ''' <summary>
    ''' Gibt Auskunft ob auch das FileName Feld im Replace Text Prozess enthalten sein soll.
    ''' </summary>
    Public ReadOnly Property ApplyToFileName() As Boolean
        Get
            Return _ApplyToFileName
        End Get
    End Property

    ''' <summary>
    ''' Indicates if only the first occurrence of orgText should be replaced.
    ''' </summary>
    Public Property ReplaceFirstOccurrenceOnly() As Boolean
        Get
            ' The getter re-reads the checkbox on every call, so it returns the control's current
            ' state rather than the last value assigned.
            _ReplaceFirstOccurranceOnly = chkReplaceFirstOccurranceOnly.Checked
            Return _ReplaceFirstOccurranceOnly
        End Get
        Set(ByVal value As Boolean)
            _ReplaceFirstOccurranceOnly = value
            ' The setter pushes the value straight into the checkbox, so a caller can preset it
            ' before showing the form.
            chkReplaceFirstOccurranceOnly.Checked = _ReplaceFirstOccurranceOnly
        End Set
    End Property

    Private Sub frmReplaceText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before the checkboxes are set below, because it fills the _ApplyTo fields they
        ' are set from.
        Call LoadOptions()
        Me.txtOrgText.Text = _OrgText
        Me.ActiveControl = Me.txtOrgText
        Me.chkReplaceInArtist.Checked = _ApplyToArtist
        Me.chkReplaceInAlbum.Checked = _ApplyToAlbum
        Me.chkReplaceInTitle.Checked = _ApplyToTitle
        Me.chkReplaceInFileName.Checked = _ApplyToFileName

        ' From here on, user edits to the checkboxes and the new-text box update the private
        ' fields.
        blnLoadOptionsFromStart = False
    End Sub

    Private Sub frmReplaceText_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Call SaveOptions()
    End Sub

    Private Sub frmReplaceText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Chr(13) is Enter, so pressing it runs the same validation and close path as the Ok
        ' button.
        If e.KeyChar = Chr(13) Then
            btnOk_Click(New Object, New System.EventArgs)
            e.Handled = True
        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' The CheckedChanged handlers keep these flags in step with the checkboxes, so this
        ' rejects a submit with all four boxes unchecked.
        If _ApplyToArtist = False AndAlso _ApplyToAlbum = False AndAlso _ApplyToTitle = False AndAlso _ApplyToFileName = False Then
            MsgBox("There is no field selected to apply to. Please select one before you click on 'Ok'.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Me.txtOrgText.Text.Length = 0 Then
            MsgBox("Replace text cannot be empty.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        _FormResult = ReplaceOutcome.Ok
        _OrgText = Me.txtOrgText.Text
        ' The literal word "Empty" means replace with nothing; any other content, including an
        ' empty box, is used as typed.
        If Me.txtNewText.Text = "Empty" Then
            _NewText = String.Empty
        Else
            _NewText = Me.txtNewText.Text
        End If

        ' These assignments reach disk only when SaveOptions runs on close; Cancel skips them, so
        ' checkbox changes made before cancelling are not remembered.
        My.Settings.frmReplaceTextApplyToArtist = _ApplyToArtist
        My.Settings.frmReplaceTextApplyToAlbum = _ApplyToAlbum
        My.Settings.frmReplaceTextApplyToTitle = _ApplyToTitle
        My.Settings.frmReplaceTextApplyToFileName = _ApplyToFileName

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _FormResult = ReplaceOutcome.Cancel
        Me.Close()
    End Sub

    Private Sub btnPasteText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteToOrgText.Click
        ' Overwrites, rather than appends to, the textbox with the clipboard's text content.
        Me.txtOrgText.Text = CStr(Clipboard.GetData(DataFormats.Text))
    End Sub

    Private Sub btnPasteToNewText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteToNewText.Click
        Me.txtNewText.Text = CStr(Clipboard.GetData(DataFormats.Text))
    End Sub

    ''' <summary>
    ''' Wird aufgerufen wenn in der Textbox etwas verändert wird
    ''' </summary>
    Private Sub txtNewText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewText.TextChanged
        If blnLoadOptionsFromStart = True Then Exit Sub

        ' btnOk_Click reassigns _NewText anyway, applying the "Empty" rule, so this value matters
        ' only before Ok is clicked.
        _NewText = Me.txtNewText.Text
    End Sub

    Private Sub chkReplaceInArtist_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInArtist.CheckedChanged
        If blnLoadOptionsFromStart = True Then Exit Sub

        ' Mirrors the checkbox into the flag that btnOk_Click validates and saves; the album,
        ' title and file-name handlers below follow the same pattern.
        If chkReplaceInArtist.Checked = True Then
            _ApplyToArtist = True
        Else
            _ApplyToArtist = False
        End If

    End Sub

    Private Sub chkReplaceInAlbum_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInAlbum.CheckedChanged
        If blnLoadOptionsFromStart = True Then Exit Sub

        If chkReplaceInAlbum.Checked = True Then
            _ApplyToAlbum = True
        Else
            _ApplyToAlbum = False
        End If
    End Sub

    Private Sub chkReplaceInTitle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInTitle.CheckedChanged
        If blnLoadOptionsFromStart = True Then Exit Sub

        If chkReplaceInTitle.Checked = True Then
            _ApplyToTitle = True
        Else
            _ApplyToTitle = False
        End If
    End Sub

    Private Sub chkReplaceInFileName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceInFileName.CheckedChanged
        If blnLoadOptionsFromStart = True Then Exit Sub

        If chkReplaceInFileName.Checked = True Then
            _ApplyToFileName = True
        Else
            _ApplyToFileName = False
        End If
    End Sub

    Private Sub LoadOptions()
        _ApplyToArtist = My.Settings.frmReplaceTextApplyToArtist
        _ApplyToAlbum = My.Settings.frmReplaceTextApplyToAlbum
        _ApplyToTitle = My.Settings.frmReplaceTextApplyToTitle
        _ApplyToFileName = My.Settings.frmReplaceTextApplyToFileName

        ' A zero Point counts as empty, so with no stored position the dialog is centred; a window
        ' really placed at 0,0 will also be centred next time.
        If My.Settings.frmReplaceTextLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmReplaceTextLocation
        End If

        ' Tooltips follow the application-wide option rather than a per-form setting.
        Me.ToolTip1.Active = My.Settings.OptionsShowToolTips

    End Sub

    Private Sub SaveOptions()
        ' Runs on every close path, so the position is always stored, and Save also persists any
        ' flags Ok assigned just before closing.
        My.Settings.frmReplaceTextLocation = Me.Location
        My.Settings.Save()
    End Sub

End Class
