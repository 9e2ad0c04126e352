''' <summary>
''' Wraps a FormAudioPlayerUI window in a host that callers drive through method calls. The
''' constructor checks the supplied key before it creates the form. Callers set the track name
''' first, and LoadAndShow then opens that file and shows the window. The other methods forward to
''' the same form, and closing the window, by any route, is reported through CloseRequested.
''' </summary>
Friend NotInheritable Class AudioPlayerHost
    Implements IDisposable

#Region " Custom Proc "
    Public Sub New(ByVal key As String)
        ' If the key does not match, a message is shown and the application is asked to exit.
        ' Application.Exit returns normally, so the form below is still created.
        If key <> StringDecryptor.DecryptString(493757217) Then
            MsgBox(StringDecryptor.DecryptString(493838027))
            Application.Exit()
        End If
        AudioPlayerUI = New FormAudioPlayerUI
    End Sub
#End Region

#Region "Properties"

#Region "Locale"
    Private WithEvents AudioPlayerUI As FormAudioPlayerUI
#End Region

#Region "Private"

#Region "Async Data"
    Private Closing As Boolean
    Private IsAlreadyOpening As Boolean
#End Region

#Region "Form Data"
    Private fl As String = String.Empty
    Private p As Point
    Private alreadyDisposed As Boolean = False
#End Region

#End Region

#End Region

#Region "Events"

#Region "Public"
    Public Event CloseRequested As CloseRequestedHandler
    ''' <summary>
    ''' Reports the flag set by Dispose, not whether the window itself has closed.
    ''' </summary>
    Public Function IsDisposed() As Boolean
        Return Closing
    End Function
    Public Function IsLoaded() As Boolean
        Return IsAlreadyOpening
    End Function
    Public Function GetTrackName() As String
        Return fl
    End Function
    Public Sub SetTrackName(ByVal value As String)
        fl = value
    End Sub
    Public Function GetWindowLocation() As Point
        Return p
    End Function
    Public Sub SetWindowLocation(ByVal value As Point)
        p = value
    End Sub
#Region "Async Data"
    ''' <summary>
    ''' Only the first call disposes the form and clears the reference, so the forwarding methods
    ''' have no form to use after Dispose. Both flags are set on every call.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If Not alreadyDisposed Then
            If disposing Then
                AudioPlayerUI.Dispose() : AudioPlayerUI = Nothing
            End If
        End If
        alreadyDisposed = True
        Closing = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True) : GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Sub LoadAndShow()
        ' Opens the name last passed to SetTrackName, which is empty if none was set.
        AudioPlayerUI.OpenFile(fl) : AudioPlayerUI.Show()
    End Sub
    Public Sub RestoreWindow()
        If AudioPlayerUI.WindowState = FormWindowState.Minimized Then AudioPlayerUI.WindowState = FormWindowState.Normal
        AudioPlayerUI.BringToFront()
    End Sub
    Public Sub CloseWindow()
        ' Closing a form whose handle was never created raises no Closed event, so the host raises
        ' CloseRequested here. Otherwise AudioPlayerUI_Closed raises it.
        Dim wasOpen As Boolean = AudioPlayerUI.IsHandleCreated
        AudioPlayerUI.Close() : If Not wasOpen Then RaiseEvent CloseRequested(Me)
    End Sub
    Public Sub BringWindowToFront()
        AudioPlayerUI.BringToFront()
    End Sub
    Public Sub Play()
        AudioPlayerUI.Play()
    End Sub
    Public Sub [Stop]()
        AudioPlayerUI.Stop()
    End Sub
#End Region

#Region "Private"
    Private Sub AudioPlayerUI_Closed() Handles AudioPlayerUI.Closed
        RaiseEvent CloseRequested(Me)
    End Sub
#End Region

#End Region

    Public Delegate Sub CloseRequestedHandler(ByVal sender As AudioPlayerHost)

End Class
