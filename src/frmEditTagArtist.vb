''' <summary>
''' A dialog for editing an artist and album artist pair: the caller sets Artist and AlbumArtist,
''' shows the form, then reads FormResult and both properties. Load copies the properties into the
''' text boxes, and the TextChanged handlers copy each edit back into the fields. As a result, the
''' properties hold the typed text even after Cancel, and only FormResult tells the outcomes apart.
''' The window position is restored on load and written to settings on every close.
''' </summary>
Public Class frmEditTagArtist

#Region " PUBLIC PROPERTIES "
    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            Return FFormResult
        End Get
    End Property

    Public Property Artist() As String
        Get
            Return FArtist
        End Get
        Set(ByVal value As String)
            FArtist = value
        End Set
    End Property

    Public Property AlbumArtist() As String
        Get
            Return FAlbumArtist
        End Get
        Set(ByVal value As String)
            FAlbumArtist = value
        End Set
    End Property
#End Region

#Region " PRIVATE DATA "
    Private FFormResult As DialogOutcome
    Private FArtist As String = String.Empty
    Private FAlbumArtist As String = String.Empty
#End Region

#Region " FORM "
    Private Sub frmEditTagArtist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeFormPosition()

        txtArtist.Text = FArtist
        txtAlbumArtist.Text = FAlbumArtist
        ' Focus starts in the artist box.
        ActiveControl = txtArtist

    End Sub

    Private Sub frmEditTagArtist_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        SaveFormPosition()
    End Sub

    Private Sub frmEditTagArtist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter confirms like the OK button, and marking the key handled keeps it from being
        ' processed further.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            OK_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub
#End Region

#Region " BUTTONS "
    Private Sub btnCopyFromArtist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyFromArtist.Click
        ' Assigning the text raises txtAlbumArtist_TextChanged, so FAlbumArtist follows the copy.
        txtAlbumArtist.Text = txtArtist.Text
    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        FFormResult = DialogOutcome.OK
        FArtist = txtArtist.Text
        FAlbumArtist = txtAlbumArtist.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        FFormResult = DialogOutcome.Cancel
        Me.Close()
    End Sub
#End Region

#Region " TEXT BOX "
    Private Sub txtArtist_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArtist.TextChanged
        FArtist = txtArtist.Text
    End Sub

    Private Sub txtAlbumArtist_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlbumArtist.TextChanged
        FAlbumArtist = txtAlbumArtist.Text
    End Sub
#End Region

#Region " METHODS "
    Private Sub InitializeFormPosition()
        ' Point.IsEmpty is true for (0,0), so a position saved at the screen's top-left corner is
        ' also treated as unset and the form is centered.
        If SettingsHolder.Settings().frmEditTagArtistLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings().frmEditTagArtistLocation
        End If
    End Sub

    Private Sub SaveFormPosition()
        ' Runs on every close, whether OK or Cancel, so the last position is kept.
        SettingsHolder.Settings().frmEditTagArtistLocation = Me.Location
        SettingsHolder.Settings().Save()
    End Sub
#End Region

End Class
