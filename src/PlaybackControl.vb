''' <summary>
''' Forwards clicks on the previous, play, stop and next buttons as the control's own events,
''' passing the clicked button along, and holds a playing flag that switches the play button's
''' image. Clicks never change the flag, so the owner must call SetPlaying after handling
''' PlayClicked.
''' </summary>
Friend NotInheritable Class PlaybackControl
    ''' <summary>
    ''' Starts false and is written only by SetPlaying, so IsPlaying returns whatever the owner last
    ''' reported.
    ''' </summary>
    Private _Playing As Boolean = False

    Public Delegate Sub PlayClickedHandler(ByVal sender As Button)
    Public Delegate Sub StopClickedHandler(ByVal sender As Button)
    Public Delegate Sub PreviousClickedHandler(ByVal sender As Button)
    Public Delegate Sub NextClickedHandler(ByVal sender As Button)

    Public Event PlayClicked As PlayClickedHandler
    Public Event StopClicked As StopClickedHandler
    Public Event PreviousClicked As PreviousClickedHandler
    Public Event NextClicked As NextClickedHandler

    Public Function IsPlaying() As Boolean
        Return _Playing
    End Function

    ''' <summary>
    ''' Stores the flag first, then picks the play button's image from it: one image for true,
    ''' another for false.
    ''' </summary>
    Public Sub SetPlaying(ByVal value As Boolean)
        _Playing = value
        If _Playing Then
            btnPlay.Image = ImageResources.LoadImage13()
        Else
            btnPlay.Image = ImageResources.LoadImage14()
        End If
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' The Object sender is passed straight to the Button parameter of the event.
        RaiseEvent PreviousClicked(sender)
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        RaiseEvent PlayClicked(sender)
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        RaiseEvent StopClicked(sender)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent NextClicked(sender)
    End Sub

    Private Sub btnPlay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnPlay.KeyPress
        ' Swallows a key press whose character code equals Keys.CapsLock, which is 20.
        If e.KeyChar = ChrW(Keys.CapsLock) Then
            e.Handled = True
        End If
    End Sub
End Class
