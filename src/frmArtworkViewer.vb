''' <summary>
''' A small window that shows one artwork image, scaled to fit. Its place and size are kept in the
''' frmArtworkViewerLocation / frmArtworkViewerSize settings by SavePreferences.
''' </summary>
Public Class frmArtworkViewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents picArtwork As System.Windows.Forms.PictureBox
    Private _isCalledFromAutoMusicLookup As Boolean = False

    Public Sub New()
        Me.picArtwork = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        Me.picArtwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picArtwork.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picArtwork.BackColor = System.Drawing.Color.Black
        Me.picArtwork.Name = "picArtwork"
        Me.Controls.Add(Me.picArtwork)
        Me.ClientSize = New System.Drawing.Size(394, 394)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmArtworkViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Artwork"
        Me.ResumeLayout(False)
    End Sub

    Public Property ArtworkImage() As System.Drawing.Image
        Get
            Return picArtwork.Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            picArtwork.Image = value
        End Set
    End Property

    ''' <summary>
    ''' True while the window shows the artwork of the lookup tab rather than of the tagging list.
    ''' </summary>
    Public Property IsCalledFromAutoMusicLookup() As Boolean
        Get
            Return _isCalledFromAutoMusicLookup
        End Get
        Set(ByVal value As Boolean)
            _isCalledFromAutoMusicLookup = value
        End Set
    End Property

    Public Sub SavePreferences()
        My.Settings.frmArtworkViewerLocation = Me.Location
        My.Settings.frmArtworkViewerSize = Me.Size
    End Sub

    Private Sub frmArtworkViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Point (0, 0) counts as never saved, so the window then opens centered.
        If My.Settings.frmArtworkViewerLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmArtworkViewerLocation
        End If
        If Not My.Settings.frmArtworkViewerSize.IsEmpty Then Me.Size = My.Settings.frmArtworkViewerSize
    End Sub

    ''' <summary>
    ''' Closing only hides the window, so the main form can show it again.
    ''' </summary>
    Private Sub frmArtworkViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SavePreferences()
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
