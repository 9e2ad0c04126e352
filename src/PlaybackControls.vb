' Turns clicks on the previous, play, stop and next buttons into events, and each event passes the
' clicked button to its subscribers. One play-state flag is set only from outside through
' SetIsPlayBack, which also swaps the play button's image. Clicking play does not change the flag,
' so the owner must call SetIsPlayBack to keep the flag and the image in step.
Partial Friend NotInheritable Class PlaybackControls
    Public Delegate Sub NextClickHandler(ByVal sender As System.Windows.Forms.Button)
    Public Delegate Sub PlayClickHandler(ByVal sender As System.Windows.Forms.Button)
    Public Delegate Sub PreviousClickHandler(ByVal sender As System.Windows.Forms.Button)
    Public Delegate Sub StopClickHandler(ByVal sender As System.Windows.Forms.Button)

    Public Event OnClickPrevious As PreviousClickHandler
    Public Event OnClickPlay As PlayClickHandler
    Public Event OnClickStop As StopClickHandler
    Public Event OnClickNext As NextClickHandler

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub

    Private mbIsPlayBack As Boolean = False
    Public Function IsPlayBack() As Boolean
        Return mbIsPlayBack
    End Function
    ''' <summary>
    ''' True shows the second bitmap and False the third. The constructor never calls this, so the
    ''' image stays as designed until the first call.
    ''' </summary>
    Public Sub SetIsPlayBack(ByVal PlayBack As Boolean)
        mbIsPlayBack = PlayBack

        If mbIsPlayBack Then
            btnPlay.Image = ImageResources2.GetBitmapSecond()
        Else
            btnPlay.Image = ImageResources2.GetBitmapThird()
        End If
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' The cast holds because each handler is wired to its one button.
        RaiseEvent OnClickPrevious(CType(sender, Button))
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        RaiseEvent OnClickPlay(CType(sender, Button))
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        RaiseEvent OnClickStop(CType(sender, Button))
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent OnClickNext(CType(sender, Button))
    End Sub

    Private Sub btnPlay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnPlay.KeyPress

        ' Marking only this character as handled stops the button from processing it further,
        ' while every other key passes through.
        If e.KeyChar = Chr(20) Then
            e.Handled = True
        End If
    End Sub

End Class
