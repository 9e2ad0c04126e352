''' <summary>
''' Keeps a copy of a CD ripper window's layout, font, drive, disc title, genre text and ten
''' checkbox states, and moves those values between that copy and the live form it creates. When the
''' form raises FormSettingsChanged, ImportPreference copies the form's values into the fields and
''' then raises StateLoaded. RestoreFormState writes the stored values back onto the form and shows
''' it, so any stored values should be set before it is called. Closing the form releases and clears
''' the form reference, so the methods that touch the form cannot be used after that. Options 11 to
''' 15, lastTitle, lastPath, lastUrl and selectedIndex are only stored, and lastName is only written
''' to the form's status text.
''' </summary>
Friend NotInheritable Class WindowStateKeeper
    Implements IDisposable

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below bind to this form's events, and setting
    ''' the field to Nothing during release detaches them again.
    ''' </summary>
    Private WithEvents FormRipperUI As CdRipperForm

    ''' <summary>
    ''' Raised at the end of ImportPreference with this keeper, so a handler can read the fresh
    ''' snapshot through the getters.
    ''' </summary>
    Public Event StateLoaded As StateLoadedHandler

    Public Delegate Sub StateLoadedHandler(ByVal keeper As WindowStateKeeper)

    ''' <summary>
    ''' Gives callers a way to subscribe a StateLoadedHandler with a method call; subscribing twice
    ''' adds the handler twice.
    ''' </summary>
    Public Sub AddStateLoadedHandler(ByVal handler As StateLoadedHandler)
        AddHandler StateLoaded, handler
    End Sub

    ''' <summary>
    ''' Mirrors disposed and is what GetDisposed reports; ReleaseResources sets both flags together.
    ''' </summary>
    Private isDisposed As Boolean
    ''' <summary>
    ''' True from the form's first FormActivated event until its FormClosing event, not tied to
    ''' focus in between.
    ''' </summary>
    Private formActive As Boolean
    Private windowLocation As Point 'empty means default position
    Private windowSize As Size
    Private windowState As FormWindowState
    Private formFont As Font
    ''' <summary>
    ''' lastFolder holds the form's CdDrive value and lastFilter holds its DiscTitle value, despite
    ''' their names.
    ''' </summary>
    Private lastFolder As String = String.Empty
    Private lastFilter As String = String.Empty
    Private option1Enabled As Boolean = False
    Private option2Enabled As Boolean = False
    Private option3Enabled As Boolean = False
    Private option4Enabled As Boolean = False
    Private option5Enabled As Boolean = False
    Private option6Enabled As Boolean = False
    Private option7Enabled As Boolean = False
    Private option8Enabled As Boolean = False
    Private option9Enabled As Boolean = False
    Private option10Enabled As Boolean = False
    ''' <summary>
    ''' Holds the text of the form's genre box.
    ''' </summary>
    Private searchText As String = String.Empty
    Private option11Enabled As Boolean = False
    Private option12Enabled As Boolean = False
    Private option13Enabled As Boolean = False
    Private option14Enabled As Boolean = False
    Private option15Enabled As Boolean = False
    Private lastTitle As String = String.Empty
    Private lastPath As String = String.Empty
    Private lastUrl As String = String.Empty
    Private selectedIndex As Integer = 0
    Private lastName As String = String.Empty
    ''' <summary>
    ''' Guards ReleaseResources so the form is disposed at most once, whether release comes from
    ''' Dispose or from the form closing.
    ''' </summary>
    Private disposed As Boolean = False

    ''' <summary>
    ''' classCode is compared with the string returned by StringDecryptor.DecryptString. On a
    ''' mismatch a message is shown and Application.Exit is called, but the form is still created on
    ''' the next line.
    ''' </summary>
    Sub New(ByVal classCode As String)
        If classCode <> StringDecryptor.DecryptString(493757217) Then
            MsgBox("Class Constructor prohibited!")
            Application.Exit()
        End If
        Me.FormRipperUI = New CdRipperForm()
    End Sub

#Region "Properties (public)"
    Public Function GetDisposed() As Boolean
        Return Me.isDisposed
    End Function

    Public Function GetFormActive() As Boolean
        Return Me.formActive
    End Function

    Public Function GetWindowLocation() As Point
        Return Me.windowLocation
    End Function

    Public Sub SetWindowLocation(ByVal value As Point)
        Me.windowLocation = value
    End Sub

    Public Function GetWindowSize() As Size
        Return Me.windowSize
    End Function

    Public Sub SetWindowSize(ByVal value As Size)
        Me.windowSize = value
    End Sub

    Public Function GetWindowState() As FormWindowState
        Return Me.windowState
    End Function

    Public Sub SetWindowState(ByVal value As FormWindowState)
        Me.windowState = value
    End Sub

    Public Function GetFont() As Font
        Return Me.formFont
    End Function

    Public Sub SetFont(ByVal value As Font)
        Me.formFont = value
    End Sub

    ''' <summary>
    ''' Not stored in this class; reads the form's tooltip state each time it is called.
    ''' </summary>
    Public Function IsFormReady() As Boolean
        Return Me.FormRipperUI.IsTooltipActive()
    End Function

    ''' <summary>
    ''' Writes straight through to the form's tooltip state and does not change any field here.
    ''' </summary>
    Public Sub SetFormFlag(ByVal value As Boolean)
        Me.FormRipperUI.SetTooltipActive(value)
    End Sub

    Public Function GetLastFolder() As String
        Return Me.lastFolder
    End Function

    Public Sub SetLastFolder(ByVal value As String)
        Me.lastFolder = value
    End Sub

    Public Function GetLastFilter() As String
        Return Me.lastFilter
    End Function

    Public Sub SetLastFilter(ByVal value As String)
        Me.lastFilter = value
    End Sub

    Public Function GetOption1Enabled() As Boolean
        Return Me.option1Enabled
    End Function

    Public Sub SetOption1Enabled(ByVal value As Boolean)
        Me.option1Enabled = value
    End Sub

    Public Function GetOption2Enabled() As Boolean
        Return Me.option2Enabled
    End Function

    Public Sub SetOption2Enabled(ByVal value As Boolean)
        Me.option2Enabled = value
    End Sub

    Public Function GetOption3Enabled() As Boolean
        Return Me.option3Enabled
    End Function

    Public Sub SetOption3Enabled(ByVal value As Boolean)
        Me.option3Enabled = value
    End Sub

    Public Function GetOption4Enabled() As Boolean
        Return Me.option4Enabled
    End Function

    Public Sub SetOption4Enabled(ByVal value As Boolean)
        Me.option4Enabled = value
    End Sub

    Public Function GetOption5Enabled() As Boolean
        Return Me.option5Enabled
    End Function

    Public Sub SetOption5Enabled(ByVal value As Boolean)
        Me.option5Enabled = value
    End Sub

    Public Function GetOption6Enabled() As Boolean
        Return Me.option6Enabled
    End Function

    Public Sub SetOption6Enabled(ByVal value As Boolean)
        Me.option6Enabled = value
    End Sub

    Public Function GetOption7Enabled() As Boolean
        Return Me.option7Enabled
    End Function

    Public Sub SetOption7Enabled(ByVal value As Boolean)
        Me.option7Enabled = value
    End Sub

    Public Function GetOption8Enabled() As Boolean
        Return Me.option8Enabled
    End Function

    Public Sub SetOption8Enabled(ByVal value As Boolean)
        Me.option8Enabled = value
    End Sub

    Public Function GetOption9Enabled() As Boolean
        Return Me.option9Enabled
    End Function

    Public Sub SetOption9Enabled(ByVal value As Boolean)
        Me.option9Enabled = value
    End Sub

    Public Function GetOption10Enabled() As Boolean
        Return Me.option10Enabled
    End Function

    Public Sub SetOption10Enabled(ByVal value As Boolean)
        Me.option10Enabled = value
    End Sub

    Public Function GetSearchText() As String
        Return Me.searchText
    End Function

    Public Sub SetSearchText(ByVal value As String)
        Me.searchText = value
    End Sub

    Public Function GetOption11Enabled() As Boolean
        Return Me.option11Enabled
    End Function

    Public Sub SetOption11Enabled(ByVal value As Boolean)
        Me.option11Enabled = value
    End Sub

    Public Function GetOption12Enabled() As Boolean
        Return Me.option12Enabled
    End Function

    Public Sub SetOption12Enabled(ByVal value As Boolean)
        Me.option12Enabled = value
    End Sub

    Public Function GetOption13Enabled() As Boolean
        Return Me.option13Enabled
    End Function

    Public Sub SetOption13Enabled(ByVal value As Boolean)
        Me.option13Enabled = value
    End Sub

    Public Function GetOption14Enabled() As Boolean
        Return Me.option14Enabled
    End Function

    Public Sub SetOption14Enabled(ByVal value As Boolean)
        Me.option14Enabled = value
    End Sub

    Public Function GetOption15Enabled() As Boolean
        Return Me.option15Enabled
    End Function

    Public Sub SetOption15Enabled(ByVal value As Boolean)
        Me.option15Enabled = value
    End Sub

    Public Function GetLastTitle() As String
        Return Me.lastTitle
    End Function

    Public Sub SetLastTitle(ByVal value As String)
        Me.lastTitle = value
    End Sub

    Public Function GetLastPath() As String
        Return Me.lastPath
    End Function

    Public Sub SetLastPath(ByVal value As String)
        Me.lastPath = value
    End Sub

    Public Function GetLastUrl() As String
        Return Me.lastUrl
    End Function

    Public Sub SetLastUrl(ByVal value As String)
        Me.lastUrl = value
    End Sub

    Public Function GetSelectedIndex() As Integer
        Return Me.selectedIndex
    End Function

    Public Sub SetSelectedIndex(ByVal value As Integer)
        Me.selectedIndex = value
    End Sub

    Public Function GetLastName() As String
        Return Me.lastName
    End Function

    Public Sub SetLastName(ByVal value As String)
        Me.lastName = value
    End Sub
#End Region

    ''' <summary>
    ''' The form is disposed only on the first call and only when disposing is True. Both flags are
    ''' set even when disposing is False, so a later call with True would not dispose the form.
    ''' </summary>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                Me.FormRipperUI.Dispose()
                Me.FormRipperUI = Nothing
            End If
        End If
        Me.disposed = True
        Me.isDisposed = True
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in ReleaseResources(ByVal disposing As Boolean) above.
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' When the form closes, it is disposed and the reference is cleared. Any later call to
    ''' RestoreFormState, ActivateWindow, CloseForm, BringFormToFront, IsFormReady or SetFormFlag
    ''' then finds the field set to Nothing.
    ''' </summary>
    Private Sub FormRipperUI_Closing() Handles FormRipperUI.FormClosed
        Me.ReleaseResources(True)
    End Sub

    Private Sub FormRipperUI_FormActivated() Handles FormRipperUI.FormActivated
        Me.formActive = True
    End Sub

    ''' <summary>
    ''' FormClosing comes before FormClosed, so formActive is already False by the time the form is
    ''' released.
    ''' </summary>
    Private Sub FormRipperUI_FormClosing() Handles FormRipperUI.FormClosing
        Me.formActive = False
    End Sub

    ''' <summary>
    ''' Pulls the form's current values into the fields in the same order that RestoreFormState
    ''' pushes them. The event is raised only after every field is updated, so handlers never see a
    ''' half-copied state.
    ''' </summary>
    Private Sub ImportPreference() Handles FormRipperUI.FormSettingsChanged
        Me.windowLocation = Me.FormRipperUI.Location
        Me.windowSize = Me.FormRipperUI.Size
        Me.windowState = Me.FormRipperUI.WindowState
        Me.formFont = Me.FormRipperUI.DisplayFont
        Me.lastFolder = Me.FormRipperUI.CdDrive
        Me.lastFilter = Me.FormRipperUI.DiscTitle
        Me.option1Enabled = Me.FormRipperUI.GetPaddingCheck().Checked
        Me.option2Enabled = Me.FormRipperUI.GetStripTagCheck().Checked
        Me.option3Enabled = Me.FormRipperUI.GetKeepDateCheck().Checked
        Me.option4Enabled = Me.FormRipperUI.GetKeepTagCheck().Checked
        Me.option5Enabled = Me.FormRipperUI.GetExtraOptionCheck().Checked
        Me.option6Enabled = Me.FormRipperUI.GetWriteTagCheck().Checked
        Me.option7Enabled = Me.FormRipperUI.GetCoverCheck().Checked
        Me.option8Enabled = Me.FormRipperUI.GetCrcCheck().Checked
        Me.option9Enabled = Me.FormRipperUI.GetVbrCheck().Checked
        Me.option10Enabled = Me.FormRipperUI.GetLameCheck().Checked
        Me.searchText = Me.FormRipperUI.GetGenreBox().Text

        RaiseEvent StateLoaded(Me)
    End Sub

    Public Sub RestoreFormState()
        ' Point.IsEmpty is True only for (0,0). A stored location of (0,0) therefore centres the
        ' window instead of placing it in the top-left corner, while (10,0) is applied as given.
        If Me.windowLocation.IsEmpty Then
            ' StartPosition only takes effect on the first Show, which is why Show is the last
            ' step of this method.
            Me.FormRipperUI.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.FormRipperUI.Location = Me.windowLocation
        End If
        Me.FormRipperUI.Size = Me.windowSize

        ' A window stored as Minimized reopens as Normal so it is visible. Maximized or Normal is
        ' applied as stored.
        If Me.windowState <> FormWindowState.Minimized Then
            Me.FormRipperUI.WindowState = Me.windowState
        Else
            Me.FormRipperUI.WindowState = FormWindowState.Normal
        End If

        Me.FormRipperUI.DisplayFont = Me.GetFont()
        ' Always set to True, whatever the user had before; no field here keeps this setting.
        Me.FormRipperUI.AutoTagEnabled = True
        Me.FormRipperUI.CdDrive = Me.GetLastFolder()
        Me.FormRipperUI.DiscTitle = Me.GetLastFilter()
        ' Each checkbox gets the option number that ImportPreference reads from it, so the two
        ' methods must stay in step when a checkbox is added or reordered.
        Me.FormRipperUI.GetPaddingCheck().Checked = Me.GetOption1Enabled()
        Me.FormRipperUI.GetStripTagCheck().Checked = Me.GetOption2Enabled()
        Me.FormRipperUI.GetKeepDateCheck().Checked = Me.GetOption3Enabled()
        Me.FormRipperUI.GetKeepTagCheck().Checked = Me.GetOption4Enabled()
        Me.FormRipperUI.GetExtraOptionCheck().Checked = Me.GetOption5Enabled()
        Me.FormRipperUI.GetWriteTagCheck().Checked = Me.GetOption6Enabled()
        Me.FormRipperUI.GetCoverCheck().Checked = Me.GetOption7Enabled()
        Me.FormRipperUI.GetCrcCheck().Checked = Me.GetOption8Enabled()
        Me.FormRipperUI.GetVbrCheck().Checked = Me.GetOption9Enabled()
        Me.FormRipperUI.GetLameCheck().Checked = Me.GetOption10Enabled()
        Me.FormRipperUI.GetGenreBox().Text = Me.GetSearchText()

        ' lastName is never filled from the form; only a caller's SetLastName value reaches the
        ' status text.
        Me.FormRipperUI.SetStatusText(Me.GetLastName())
        Me.FormRipperUI.Show()
    End Sub

    Public Sub ActivateWindow()
        ' BringToFront alone would not un-minimize the window, so it is restored to Normal first.
        If Me.FormRipperUI.WindowState = FormWindowState.Minimized Then
            Me.FormRipperUI.WindowState = FormWindowState.Normal 'need to restore from minimized
        End If
        Me.FormRipperUI.BringToFront()
    End Sub

    Public Sub CloseForm()
        ' Closing raises FormClosing and then FormClosed, which clears formActive and releases the
        ' form, so this keeper cannot show the form again.
        Me.FormRipperUI.Close()
    End Sub

    Public Sub BringFormToFront()
        ' Unlike ActivateWindow, this leaves a minimized window minimized.
        Me.FormRipperUI.BringToFront()
    End Sub

End Class
