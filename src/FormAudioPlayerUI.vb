''' <summary>
''' The pop-up preview player that AudioPlayerHost shows: one file, play/stop, elapsed and total
''' time and a position bar, played through its own AudioPlayer. Closing the window stops it.
''' </summary>
Public Class FormAudioPlayerUI
    Inherits System.Windows.Forms.Form

    Private WithEvents m_player As New AudioPlayer
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents tbPosition As System.Windows.Forms.TrackBar
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblFile = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.tbPosition = New System.Windows.Forms.TrackBar
        Me.btnPlay = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        CType(Me.tbPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFile
        '
        Me.lblFile.AutoEllipsis = True
        Me.lblFile.Location = New System.Drawing.Point(8, 8)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(336, 18)
        '
        'tbPosition
        '
        Me.tbPosition.Location = New System.Drawing.Point(4, 30)
        Me.tbPosition.Name = "tbPosition"
        Me.tbPosition.Size = New System.Drawing.Size(344, 45)
        Me.tbPosition.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'btnPlay
        '
        Me.btnPlay.Location = New System.Drawing.Point(8, 74)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(75, 24)
        Me.btnPlay.Text = "Play"
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(89, 74)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 24)
        Me.btnStop.Text = "Stop"
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(184, 78)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(160, 18)
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormAudioPlayerUI
        '
        Me.ClientSize = New System.Drawing.Size(352, 106)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.tbPosition)
        Me.Controls.Add(Me.btnPlay)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.lblTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormAudioPlayerUI"
        Me.Text = "Preview"
        CType(Me.tbPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>Takes the file to play; playback starts with Play.</summary>
    Public Sub OpenFile(ByVal fileName As String)
        m_player.Stop()
        m_player.SetFilePath(fileName)
        lblFile.Text = IO.Path.GetFileName(fileName)
        Me.Text = lblFile.Text
    End Sub

    Public Sub Play()
        m_player.SetVolume(100)
        m_player.Play(0)
        tbPosition.Maximum = Math.Max(1, m_player.GetLengthSeconds())
        ShowPosition()
    End Sub

    Public Shadows Sub [Stop]()
        m_player.Stop()
        tbPosition.Value = 0
    End Sub

    Private Sub ShowPosition()
        Dim pos As Integer = Math.Min(Math.Max(0, m_player.GetPositionSeconds()), tbPosition.Maximum)
        If Not tbPosition.Capture Then tbPosition.Value = pos
        lblTime.Text = Utilities.FormatSeconds(pos, ":") & " / " & Utilities.FormatSeconds(m_player.GetLengthSeconds(), ":")
    End Sub

    ''' <summary>The player raises this on each clock tick and when it stops.</summary>
    Private Sub m_player_PlaybackEnded() Handles m_player.PlaybackEnded
        ShowPosition()
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        Play()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        [Stop]()
    End Sub

    Private Sub tbPosition_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbPosition.MouseUp
        m_player.Seek(tbPosition.Value)
    End Sub

    Private Sub FormAudioPlayerUI_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_player.Stop()
    End Sub

End Class
