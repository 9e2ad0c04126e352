Public Class frmEditTagAlbumArtist

    Public Enum AlbumArtistEditResult
        None
        Accepted
        Cancel
    End Enum

#Region " PUBLIC PROPERTIES "
    ''' <summary>
    ''' Assigned only by OK or Cancel. Closing the window any other way leaves it None.
    ''' </summary>
    Public ReadOnly Property FormResult() As AlbumArtistEditResult
        Get
            Return FFormResult
        End Get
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
    Private FFormResult As AlbumArtistEditResult = AlbumArtistEditResult.None
    Private FAlbumArtist As String = String.Empty
#End Region

#Region " FORM "
    Private Sub frmEditTagAlbumArtist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        txtAlbumArtist.Text = FAlbumArtist
        ActiveControl = txtAlbumArtist
    End Sub

    Private Sub frmEditTagAlbumArtist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview lets the form see Enter before the text box, so Enter confirms.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            OK_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub
#End Region

#Region " BUTTONS "
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        FFormResult = AlbumArtistEditResult.Accepted
        FAlbumArtist = txtAlbumArtist.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        FFormResult = AlbumArtistEditResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
