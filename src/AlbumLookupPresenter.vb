''' <summary>
''' Owns one SelectionState form and keeps its window and search state between showings. Closing the
''' form disposes the presenter, so a new presenter is needed to show the window again.
''' </summary>
Friend NotInheritable Class AlbumLookupPresenter
    Implements IDisposable

#Region "Properties and members"
    Private WithEvents FormAlbumLookupUI As SelectionState
    Public Event StateSaved As StateSavedHandler
    Public Event FormReady As FormReadyHandler
    Private m_IsDisposed As Boolean
    ''' <summary>
    ''' Stored state starts as Point.Empty, Size.Empty, Normal and tab 0 until the form reports its
    ''' start or a setter is called.
    ''' </summary>
    Private m_state_WindowLocation As Point
    Private m_state_WindowSize As Size
    Private m_state_WindowState As FormWindowState

    Private m_state_SelectedIndex As Integer = 0
    Private m_state_SearchQuery As String = String.Empty
    Private m_state_ArtistName As String = String.Empty
    Private m_state_AlbumTitle As String = String.Empty
    Private m_DisposedValue As Boolean = False

#End Region

    ''' <summary>
    ''' Creates a new presenter and its form.  You must call RestoreFormState() to display it.
    ''' </summary>
    ''' <param name="RequestingAssembly">Name of the requesting assembly.</param>
    Public Sub New(ByVal RequestingAssembly As String)
        ' * This should be enough to stop people for now..
        If Not RequestingAssembly = StringDecryptor.DecryptString(493757217) Then
            MsgBox("Invalid create call, please contact developer.")
            Application.Exit()
        End If

        FormAlbumLookupUI = New SelectionState()

    End Sub


#Region "Properties"
    ''' <summary>
    ''' Returns true when the form has been closed and released.
    ''' </summary>
    Public Function IsDisposed() As Boolean
        Return Me.m_IsDisposed
    End Function

    Public Function GetLocation() As Point
        Return Me.m_state_WindowLocation
    End Function

    Public Sub SetLocation(ByVal value As Point)
        Me.m_state_WindowLocation = value
    End Sub

    Public Function GetSize() As Size
        Return Me.m_state_WindowSize
    End Function

    Public Sub SetSize(ByVal value As Size)
        Me.m_state_WindowSize = value
    End Sub

    Public Function GetWindowState() As FormWindowState
        Return Me.m_state_WindowState
    End Function

    Public Sub SetWindowState(ByVal value As FormWindowState)
        Me.m_state_WindowState = value
    End Sub

    Public Function GetSelectedIndex() As Integer
        Return Me.m_state_SelectedIndex
    End Function

    Public Sub SetSelectedIndex(ByVal value As Integer)
        Me.m_state_SelectedIndex = value
    End Sub

    ''' <summary>
    ''' Unlike the other getters, this reads the form directly, so it needs the form to exist; after
    ''' disposal the reference is Nothing.
    ''' </summary>
    Public Function GetFormFlag() As Boolean
        Return Me.FormAlbumLookupUI.SetTagsToFilesChecked
    End Function

    Public Sub SetFormFlag(ByVal value As Boolean)
        Me.FormAlbumLookupUI.SetTagsToFilesChecked = value
    End Sub

    Public Function GetSearchQuery() As String
        Return Me.m_state_SearchQuery
    End Function

    Public Sub SetSearchQuery(ByVal value As String)
        Me.m_state_SearchQuery = value
    End Sub

    Public Function GetArtistName() As String
        Return Me.m_state_ArtistName
    End Function

    Public Sub SetArtistName(ByVal value As String)
        Me.m_state_ArtistName = value
    End Sub

    ''' <summary>
    ''' The lookup window itself (Nothing once it has been closed).
    ''' </summary>
    Public Function GetForm() As SelectionState
        Return Me.FormAlbumLookupUI
    End Function

    Public Function GetAlbumTitle() As String
        Return Me.m_state_AlbumTitle
    End Function

    Public Sub SetAlbumTitle(ByVal value As String)
        Me.m_state_AlbumTitle = value
    End Sub
#End Region
#Region "Methods"
#Region "IDisposable Support"
    ''' <summary>
    ''' Releases the form.
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        ' A second call skips the form's Dispose, so closing and then calling Dispose does not
        ' dispose the form twice.
        If Not Me.m_DisposedValue Then
            If disposing Then
                Me.FormAlbumLookupUI.Dispose()
                Me.FormAlbumLookupUI = Nothing
            End If
        End If
        ' Both flags are set even when disposing is False, so IsDisposed reports True either way.
        Me.m_DisposedValue = True
        Me.m_IsDisposed = True
    End Sub

    ''' <summary>
    ''' Disposes the object
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Releases the form once it has been closed.
    ''' </summary>
    Private Sub DisposeOnClose()
        Me.ReleaseResources(True)
    End Sub
#End Region
    ''' <summary>
    ''' Stores the current state of the selected window.
    ''' **Any changes to state of window values might need added here.
    ''' </summary>
    Private Sub StoreCurrentState()
        ' * Store our current state to remember upon load
        ' * *****************************************************
        Me.m_state_WindowLocation = FormAlbumLookupUI.Location

        Me.m_state_WindowSize = FormAlbumLookupUI.Size

        Me.m_state_WindowState = FormAlbumLookupUI.WindowState

        Me.m_state_SelectedIndex = FormAlbumLookupUI.SelectedTabIndex

        ' Only bounds, window state and tab are captured here; the search query, artist and album
        ' values come only from their setters. Listeners are told after all four values are
        ' stored.
        RaiseEvent StateSaved(Me)

    End Sub

    ''' <summary>
    ''' Passes the form on to the listeners once the form reports that it is ready.
    ''' </summary>
    Private Sub NotifyFormReady() Handles FormAlbumLookupUI.FormReady_CB
        ' Listeners receive the form instance, not the presenter.
        RaiseEvent FormReady(FormAlbumLookupUI)

    End Sub

    ''' <summary>
    ''' **This function brings the window to the front again also!
    ''' Shows the form if not shown and restores its stored state.
    ''' </summary>
    ''' <remarks>Form will automatically dispose of the object when closed.</remarks>
    Public Sub RestoreFormState()
        ' Empty size or location means nothing has been stored yet, so the form keeps its own. A
        ' stored location of exactly (0,0) is also treated as unset.
        If Not Me.m_state_WindowSize.IsEmpty Then
            Me.FormAlbumLookupUI.WindowSize = Me.m_state_WindowSize
        End If

        If Not Me.m_state_WindowLocation.IsEmpty Then
            Me.FormAlbumLookupUI.WindowLocation = Me.m_state_WindowLocation
        End If

        Me.FormAlbumLookupUI.IsStoringState = True

        ' * This is the selected tab
        Me.FormAlbumLookupUI.SelectedTabIndex = Me.m_state_SelectedIndex

        Me.FormAlbumLookupUI.ArtistName = Me.m_state_ArtistName

        Me.FormAlbumLookupUI.AlbumTitle = Me.m_state_AlbumTitle

        ' Show runs before the window state is applied, so the stored state acts on a visible
        ' window.
        If Not Me.FormAlbumLookupUI.Visible Then Me.FormAlbumLookupUI.Show()

        ' A minimized form is brought back to Normal rather than to the stored state; otherwise
        ' the stored state, such as Maximized, is reapplied.
        If Not Me.FormAlbumLookupUI.WindowState = FormWindowState.Minimized Then
            Me.FormAlbumLookupUI.WindowState = Me.GetWindowState()
        Else
            If Me.FormAlbumLookupUI.WindowState = FormWindowState.Minimized Then _
            Me.FormAlbumLookupUI.WindowState = FormWindowState.Normal
        End If

        Me.FormAlbumLookupUI.BringToFront()

    End Sub

    ''' <summary>
    ''' Restores the window if minimized and brings it to the front
    ''' </summary>
    Public Sub ActivateForm()
        If Me.FormAlbumLookupUI.WindowState = FormWindowState.Minimized Then _
        Me.FormAlbumLookupUI.WindowState = FormWindowState.Normal

        Me.FormAlbumLookupUI.BringToFront()
    End Sub

    ''' <summary>
    ''' Closes the form
    ''' </summary>
    Public Sub CloseForm()
        ' Close raises FormClosed, which disposes this presenter.
        Me.FormAlbumLookupUI.Close()
    End Sub

    ''' <summary>
    ''' Brings the window to the front
    ''' </summary>
    Public Sub FocusForm()
        Me.FormAlbumLookupUI.BringToFront()
    End Sub

    ''' <summary>
    ''' The form reference becomes Nothing here, so RestoreFormState, ActivateForm, FocusForm,
    ''' CloseForm and the form flag accessors must not be called afterwards.
    ''' </summary>
    Private Sub FormAlbumLookupUI_FormClosedEvent(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles FormAlbumLookupUI.FormClosed
        Me.DisposeOnClose()
    End Sub

    ''' <summary>
    ''' Private callback event handler
    ''' </summary>
    ''' <param name="sender"></param>
    Private Sub FormAlbumLookupUI_FormStart_CB(ByVal sender As SelectionState) Handles FormAlbumLookupUI.FormStart_CB
        ' The form's start callback snapshots its current bounds and tab before listeners hear
        ' StateSaved.
        Me.StoreCurrentState()
    End Sub
#End Region

    Public Delegate Sub FormReadyHandler(ByVal sender As SelectionState)
    Public Delegate Sub StateSavedHandler(ByVal sender As AlbumLookupPresenter)
End Class
