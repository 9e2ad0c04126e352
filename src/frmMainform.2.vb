' Sets up the main form's starting state and frees its components on disposal. The constructor
' gives each field a neutral value and passes newly created helper objects and child windows to
' setter methods. Only after that does it build the designer controls. Dispose releases the
' component container before the base form disposes.
Imports Core
Imports DeviceController
Imports Bass.Net
Imports System.ComponentModel
Imports System.Data.SQLite
Imports Exptreelib
Imports NAudio
Imports NAudio.Wave

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ' Fields

    Public Sub New()

        MyBase.New()

        ListViewFont = Nothing
        BrowserFont = Nothing
        LyricsFont = Nothing
        AutoLookupFont = Nothing
        _activeControl = Nothing
        _isBusy = False
        Settings = Nothing
        _isDirty = False
        ' -1 lies outside any zero-based index, so it can't be mistaken for the first item.
        _lastTrackIndex = -1
        SetPlayerControl(New ListViewHistory())
        SetTreeControl(New GenreCatalog())
        SetListControl(New AudioPlayer())
        _statusReporter = New ListViewClipboard()
        SetLyricsWindow(New frmLyrics())
        SetArtworkWindow(New frmArtworkViewer())
        SetMultiEditWindow(New frmEditTagMulti())
        ' Empty strings rather than Nothing, so these fields hold a usable string from the start.
        _libraryPath = String.Empty
        _currentArtist = String.Empty
        _currentAlbum = String.Empty
        _currentTitle = String.Empty
        ' The playlist tab gets its own AudioPlayer, separate from the tagging tab's.
        SetSearchControl(New AudioPlayer())
        _selectedIndex = -1
        _isDragging = False
        _isFiltered = False
        _isClosing = False
        _closeRequested = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                ' The check skips the container when it was never created.
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
