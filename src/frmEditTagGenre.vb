''' <summary>
''' A dialog for editing two genre strings. The caller sets V1Genre and V2Genre before showing it,
''' then reads them and FormResult after it closes. On load it restores the saved position and copy
''' option, fills the combo from the main form's genre catalog, and shows the current values. OK or
''' Enter copies the control text back into the fields; Cancel leaves them as they were. Closing by
''' any route saves the settings, and closing with the window's close box leaves FormResult at None.
''' </summary>
Public Class frmEditTagGenre

    ''' <summary>
    ''' Accepted and resOK are aliases with the same value as OK, so a comparison against any of the
    ''' three matches.
    ''' </summary>
    Public Enum FormResultKind
        None
        OK
        Cancel
        Accepted = OK
        resOK = OK
    End Enum

    Private _formResult As FormResultKind
    Public ReadOnly Property FormResult() As FormResultKind
        Get
            Return _formResult
        End Get
    End Property

    Private _v1Genre As String = String.Empty
    Public Property V1Genre() As String
        Get
            Return _v1Genre
        End Get
        Set(ByVal value As String)
            _v1Genre = value
        End Set
    End Property

    Private _v2Genre As String = String.Empty
    Public Property V2Genre() As String
        Get
            Return _v2Genre
        End Get
        Set(ByVal value As String)
            _v2Genre = value
        End Set
    End Property

    Private Sub frmEditTagGenre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Applying settings first can fire CheckedChanged and overwrite txtV2Genre, so the text
        ' assignments below must come after it.
        SetPropertiesFromMySettings()
        cboV1Genre.DataSource = AppGlobals.MainForm._genreCatalog.GetArray()
        ' The Text is set after DataSource because binding the list selects its first item.
        cboV1Genre.Text = _v1Genre
        txtV2Genre.Text = _v2Genre
        Me.ActiveControl = cboV1Genre
    End Sub

    Private Sub frmEditTagGenre_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        SetMySettingsFromProperties()
    End Sub

    Private Sub frmEditTagGenre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                ' Enter does not raise Leave, so the copy step runs here to keep txtV2Genre in
                ' step before OK reads it.
                If Me.ActiveControl Is cboV1Genre Then
                    cboV1Genre_Leave(cboV1Genre, EventArgs.Empty)
                End If
                Me.btnOK_Click(New Object(), New EventArgs())
                e.Handled = True
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        _formResult = FormResultKind.OK
        _v1Genre = cboV1Genre.Text
        _v2Genre = txtV2Genre.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _formResult = FormResultKind.Cancel
        Me.Close()
    End Sub

    Private Sub chkCopyToV2Genre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCopyToV2Genre.CheckedChanged
        If chkCopyToV2Genre.CheckState = CheckState.Checked Then
            txtV2Genre.Text = cboV1Genre.Text
        Else
            ' Unchecking discards typed edits and restores the value the form was given.
            txtV2Genre.Text = _v2Genre
        End If
    End Sub

    Private Sub cboV1Genre_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboV1Genre.Leave
        If chkCopyToV2Genre.CheckState = CheckState.Checked Then
            txtV2Genre.Text = cboV1Genre.Text
        End If
    End Sub

#Region "Settings"

    Private Sub SetPropertiesFromMySettings()
        ' An all-zero saved point counts as empty, so the form is centered instead.
        If SettingsHolder.Settings.frmEditTagGenreLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings.frmEditTagGenreLocation
        End If

        chkCopyToV2Genre.Checked = SettingsHolder.Settings.frmEditTagGenreOptionCopyToV2Genre
    End Sub

    Private Sub SetMySettingsFromProperties()
        SettingsHolder.Settings.frmEditTagGenreLocation = Me.Location
        SettingsHolder.Settings.frmEditTagGenreOptionCopyToV2Genre = chkCopyToV2Genre.Checked

        SettingsHolder.Settings.Save()
    End Sub

#End Region

End Class
