''' <summary>
''' Wraps four designer-created buttons (previous, play, stop, next) and re-exposes their clicks as
''' private events that callers can join only through the Add/Remove method pairs. Each button's
''' Click is caught by a Handles method that casts the sender to Button and raises the matching
''' event, so subscribers receive the clicked button itself. The playing flag is held here but
''' changed only by callers through SetPlaying, which also swaps the play button's image; clicking
''' play does not toggle it. The constructor must run InitializeComponent first so the buttons exist
''' before any handler fires.
''' </summary>
Public NotInheritable Class PlaybackControl2

    Public Delegate Sub PreviousHandler(ByVal btn As Button)
    Public Delegate Sub PlayHandler(ByVal btn As Button)
    Public Delegate Sub NextHandler(ByVal btn As Button)
    Public Delegate Sub StopHandler(ByVal btn As Button)

    ''' <summary>
    ''' Being Private, these events are reachable from outside only through the Add/Remove pairs; a
    ''' handler added twice is called twice, and each Remove drops one copy.
    ''' </summary>
    Private Shadows Event btnPrevious_Click As PreviousHandler
    Private Shadows Event btnPlay_Click As PlayHandler
    Private Shadows Event btnStop_Click As StopHandler
    Private Shadows Event btnNext_Click As NextHandler

    Private playing As Boolean = False

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    Public Sub AddPreviousClicked(ByVal handler As PreviousHandler)
        AddHandler Me.btnPrevious_Click, handler
    End Sub

    Public Sub RemovePreviousClicked(ByVal handler As PreviousHandler)
        RemoveHandler Me.btnPrevious_Click, handler
    End Sub

    Public Sub AddPlayClicked(ByVal handler As PlayHandler)
        AddHandler Me.btnPlay_Click, handler
    End Sub

    Public Sub RemovePlayClicked(ByVal handler As PlayHandler)
        RemoveHandler Me.btnPlay_Click, handler
    End Sub

    Public Sub AddStopClicked(ByVal handler As StopHandler)
        AddHandler Me.btnStop_Click, handler
    End Sub

    Public Sub RemoveStopClicked(ByVal handler As StopHandler)
        RemoveHandler Me.btnStop_Click, handler
    End Sub

    Public Sub AddNextClicked(ByVal handler As NextHandler)
        AddHandler Me.btnNext_Click, handler
    End Sub

    Public Sub RemoveNextClicked(ByVal handler As NextHandler)
        RemoveHandler Me.btnNext_Click, handler
    End Sub

    Public Function IsPlaying() As Boolean
        Return Me.playing
    End Function

    ''' <summary>
    ''' IsPlaying reports only the value last passed here, so callers must call this after starting
    ''' or stopping playback to keep the flag and the image in step.
    ''' </summary>
    Public Sub SetPlaying(ByVal value As Boolean)
        Me.playing = value

        If Me.playing Then
            Me.btnPlay.Image = UiResources.GetBitmap21()
        Else
            Me.btnPlay.Image = UiResources.GetBitmap22()
        End If
    End Sub

    Private Sub ClickPrevious(ByVal thesender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        RaiseEvent btnPrevious_Click(CType(thesender, System.Windows.Forms.Button))
    End Sub

    Private Sub ClickPlay(ByVal thesender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        RaiseEvent btnPlay_Click(CType(thesender, System.Windows.Forms.Button))
    End Sub

    Private Sub ClickStop(ByVal thesender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        RaiseEvent btnStop_Click(CType(thesender, System.Windows.Forms.Button))
    End Sub

    Private Sub ClickNext(ByVal thesender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent btnNext_Click(CType(thesender, System.Windows.Forms.Button))
    End Sub

    Private Sub btnPlay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnPlay.KeyPress
        ' A key press with character code 20 is marked handled so the play button does not process
        ' it further; every other key passes through unchanged.
        If e.KeyChar = ChrW(20) Then
            e.Handled = True
        End If
    End Sub

End Class
