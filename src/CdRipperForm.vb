' Partial form class holding the CD ripper window's controls and the state its other parts share.
' It has fields for ripping, playback, eject, refresh and encoding progress, the encoder and
' wave-writer settings, and disc, album and artist text. The constructor builds the designer
' controls first, so the fields above can refer to live controls. Dispose frees the designer's
' component container and then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class CdRipperForm
    Inherits System.Windows.Forms.Form

#Region "*** Declarations Region ***"

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets event handlers attach to them through Handles
    ''' clauses; replacing a control instance moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents AutoPrefixCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RefreshDeviceButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PrintTrackListButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CopyTrackNamesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NormalizeTrackNamesButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TotalTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CdDiscNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiscNumberLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip8 As System.Windows.Forms.ToolTip
    Friend WithEvents SelectTracksMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UncheckAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckSelectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckSelectedMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "*** Class Level Variables Declarations ***"

    Private _discTitleCache As String = String.Empty
    Friend DiscTitle As String = String.Empty
    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1, not 0, so any loop over the ripped files must
    ''' start at 1.
    ''' </summary>
    Private _rippedFiles As Collection = New Collection()
    Friend EncoderConfig As Yeti.MMedia.Mp3.Mp3WriterConfig = Nothing
    Friend ArtistName As String = String.Empty
    Private _albumTitle As String = String.Empty
    Private _isRipping As Boolean = False
    Private _isPlaying As Boolean = False
    Private _isDiscLoaded As Boolean = False
    Private _isRefreshing As Boolean = False
    Private _advancedEnabled As Boolean = False
    Private _advancedValue1 As String = String.Empty
    Private _advancedValue2 As String = String.Empty
    Private _advancedValue3 As String = String.Empty
    Private _advancedTrackValue As Integer = 0
    Friend CdDrive As String = String.Empty
    Private _isEjecting As Boolean = False
    Friend AutoTagEnabled As Boolean = False
    Private _isBusy As Boolean = False
    ''' <summary>
    ''' There is no initializer, so this stays Nothing until something assigns it and must be
    ''' checked before use.
    ''' </summary>
    Friend DisplayFont As Font
    Friend WithEvents _cdDrive As Ripper.CDDrive
    Private _driveLetters As Char()
    Private _waveWriter As Yeti.MMedia.WaveWriter = Nothing
    Private _isEncoding As Boolean = False
    Private _currentTrackName As String
    Private _currentTrackIndex As Integer
    Private _progressCompleted As ProgressCompletedHandler
    Private _playbackStatus As PlaybackState
    Private _ejectStatus As EjectState
    Private _volumeMixer As VolumeMixer = New VolumeMixer()
    ''' <summary>
    ''' Because this is WithEvents, assigning a new TrackRipper unhooks the handlers from the old
    ''' job and hooks them to the new one.
    ''' </summary>
    Friend WithEvents _ripJob As TrackRipper
    Private _discId As String = String.Empty
#End Region

#Region "*** Global Variables Region ***"

    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point for the platform. The same string yields the same
    ''' message number in every process, and zero means the call failed.
    ''' </summary>
    Public Declare Auto Function RegisterWindowMessage Lib "User32.Dll" (ByVal lpString As String) As Integer
    Public Declare Auto Function SetWindowLong Lib "User32.Dll" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
#End Region

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the components
        ' throws.
        Try
            ' When disposing is False, as in a finalizer, managed components are left alone and
            ' only the base cleanup runs.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
