''' <summary>
''' A progress dialog whose properties keep a copy of each value and also push it into its controls.
''' Maximum resets and resizes the bar, Value moves it, ProgressMsg updates the action label, and
''' TaskTitle becomes the caption when the form loads. The Cancel button's handler only sets a flag,
''' which callers read through IsCancelled.
''' </summary>
Public Class frmProgress

#Region "Members"
    Private _taskTitle As String = String.Empty
    Private _maximum As Integer = 0
    Private _value As Integer = 0
    Private _progressMsg As String = String.Empty
    ''' <summary>
    ''' Once set by Cancel it is never cleared, so it stays True for the life of this instance.
    ''' </summary>
    Private _isCancelled As Boolean = False
#End Region

#Region "Create"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

    Public Property TaskTitle() As String
        Get
            Return _taskTitle
        End Get
        Set(ByVal value As String)
            _taskTitle = value
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return _maximum
        End Get
        Set(ByVal value As Integer)
            _maximum = value
            'Reset the value first so that it never exceeds the new maximum.
            prgBarPlusCurrentProgress.Value = 0
            prgBarPlusCurrentProgress.Maximum = _maximum
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal value As Integer)
            _value = value
            ' This writes straight to the bar, so the value should lie between zero and the
            ' Maximum set earlier.
            prgBarPlusCurrentProgress.Value = _value
        End Set
    End Property
    Public Property ProgressMsg() As String
        Get
            Return _progressMsg
        End Get
        Set(ByVal value As String)
            _progressMsg = value
            lblCurrentAction.Text = _progressMsg
        End Set
    End Property

    Public ReadOnly Property IsCancelled() As Boolean
        Get
            Return _isCancelled
        End Get
    End Property

    Friend Function GetProgressBar() As GradientProgressBar
        ' Changes made through the returned bar bypass _value, so the Value getter can then differ
        ' from what the bar shows.
        Return prgBarPlusCurrentProgress
    End Function

    Public Function GetCurrentActionLabel() As Label
        Return lblCurrentAction
    End Function
#Region "Event Handlers"

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is read only at load, so setting TaskTitle after the form is shown leaves the
        ' caption unchanged.
        Me.Text = _taskTitle
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _isCancelled = True
    End Sub
#End Region

End Class
