Imports System.Drawing.Drawing2D
Imports System.Threading
Public Class frmAppUpdateNotify
    Public Delegate Sub GetUpdateHandler()
    Public Delegate Sub UpdateProgressHandler(ByVal p0 As Double)
    Public Delegate Sub SkipUpdateHandler()
    Public Delegate Sub NotifyHandler()
    Public Delegate Sub CancelUpdateHandler()

    Public Event GetUpdate As GetUpdateHandler
    Public Event CancelUpdate As CancelUpdateHandler
    Public Event SkipUpdate As SkipUpdateHandler

    Private mblnIsManualCheck As Boolean = False
    Private mblnProceedWithUpdate As Boolean = False
    Private msngDownloadStatus As String = String.Empty
    Private mintSizeOfUpdateInBytes As Integer = 0
    Private mdblDownloadProgress As Double = 0.0#
    Private mstrCurrentVersion As String = String.Empty
    Private mstrNewVersion As String = String.Empty
    Private mstrUpdateDetails As String = String.Empty
    Private mblnWasSkipped As Boolean = True
    Private mblnWasAborted As Boolean = False

    Public Property IsManualCheck() As Boolean
        Get
            Return mblnIsManualCheck
        End Get
        Set(ByVal Value As Boolean)
            mblnIsManualCheck = Value
        End Set
    End Property

    Public ReadOnly Property ProceedWithUpdate() As Boolean
        Get
            Return Me.mblnProceedWithUpdate
        End Get
    End Property

    Public Property DownloadStatus() As String
        Get
            Return Me.msngDownloadStatus
        End Get
        Set(ByVal Value As String)
            Me.msngDownloadStatus = Value
            Me.txtUpdateDetails.Text = Me.msngDownloadStatus
            Application.DoEvents()
        End Set
    End Property

    Public Property SizeOfUpdateInBytes() As Integer
        Get
            Return Me.mintSizeOfUpdateInBytes
        End Get
        Set(ByVal Value As Integer)
            Me.mintSizeOfUpdateInBytes = Value
            Me.prgBarPlusCurrentProgress.SetMaximum(Me.mintSizeOfUpdateInBytes)
        End Set
    End Property

    Public Property DownloadProgress() As Double
        Get
            Return Me.mdblDownloadProgress
        End Get
        Set(ByVal Value As Double)
            Me.mdblDownloadProgress = Value
            Dim pPA As New UpdateProgressHandler(AddressOf UpdateProgress)
            Me.Invoke(pPA, New Object() {Me.mdblDownloadProgress})
        End Set
    End Property

    Public Property CurrentVersion() As String
        Get
            Return Me.mstrCurrentVersion
        End Get
        Set(ByVal Value As String)
            Me.mstrCurrentVersion = Value
            Me.lblCurrentVersion.Text = "Current version: " & Me.mstrCurrentVersion
        End Set
    End Property

    Public Property NewVersion() As String
        Get
            Return Me.mstrNewVersion
        End Get
        Set(ByVal Value As String)
            Me.mstrNewVersion = "New Version: " & Value
        End Set
    End Property

    Public Property UpdateDetails() As String
        Get
            Return Me.mstrUpdateDetails
        End Get
        Set(ByVal Value As String)
            Me.mstrUpdateDetails = Value
            Me.txtUpdateDetails.Text = Me.mstrNewVersion & vbCrLf & Me.mstrUpdateDetails
        End Set
    End Property

    Public ReadOnly Property WasSkipped() As Boolean
        Get
            Return Me.mblnWasSkipped
        End Get
    End Property

    Public Property WasAborted() As Boolean
        Get
            Return Me.mblnWasAborted
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnWasAborted = Value
        End Set
    End Property

    Private Sub frmAppUpdateNotify_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = Me.Top - 50

        If Me.mblnIsManualCheck Then
            Me.cboRemindFrequency.Visible = False
        Else
            Me.cboRemindFrequency.SelectedIndex = 0
        End If

        Me.ToolTip1.Active = SettingsHolder.Settings().OptionsShowToolTips
        ' Set initial focus.
        Me.ActiveControl = Me.btnGetUpdate
    End Sub

    Private Sub frmAppUpdateNotify_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        If (Me.mblnWasSkipped) AndAlso (Not Me.mblnIsManualCheck) Then
            Dim ndtNextReminderDate As Date = Nothing
            Select Case Me.cboRemindFrequency.SelectedIndex
                Case 0
                    ndtNextReminderDate = Now.AddDays(1)
                Case 1
                    ndtNextReminderDate = Now.AddDays(7)
                Case 2
                    ndtNextReminderDate = Now.AddDays(30)
                Case 3
            End Select

            SettingsHolder.Settings().OptionsUpdateProductNextReminderDate = ndtNextReminderDate.Date
            SettingsHolder.Settings().Save()
        End If
    End Sub

    Private Sub btnSkipUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipUpdate.Click
        Me.mblnWasSkipped = True
        Me.Close()
        RaiseEvent SkipUpdate()
    End Sub

    Private Sub btnGetUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetUpdate.Click
        ' Deactivate the reminder postpone timer (just incase user decides to abort on completing update)
        SettingsHolder.Settings().OptionsUpdateProductNextReminderDate = Nothing
        SettingsHolder.Settings().Save()

        Me.mblnWasSkipped = False
        Me.mblnWasAborted = False
        Me.btnCancel.Visible = True
        Me.btnGetUpdate.Visible = False
        Me.btnSkipUpdate.Visible = False
        Me.cboRemindFrequency.Visible = False
        Me.prgBarPlusCurrentProgress.SetValue(0)
        Me.prgBarPlusCurrentProgress.Visible = True
        Me.mblnProceedWithUpdate = True

        ' Set focus on Cancel button.
        Me.ActiveControl = Me.btnCancel

        RaiseEvent GetUpdate()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent CancelUpdate()
    End Sub

    Public Sub ResetUI()
        Me.btnCancel.Visible = False
        Me.btnGetUpdate.Visible = True
        Me.btnSkipUpdate.Visible = True
        If Not Me.mblnIsManualCheck Then
            Me.cboRemindFrequency.Visible = True
        End If
        Me.mblnWasSkipped = True
        Me.prgBarPlusCurrentProgress.Visible = False
        ' Set focus
        Me.ActiveControl = Me.btnGetUpdate
        If Me.mblnWasAborted Then
            Me.txtUpdateDetails.Text = Me.mstrNewVersion & vbCrLf & Me.mstrUpdateDetails
        End If
    End Sub

    Public Sub UpdateProgress(ByVal p_dblDownloadProgress As Double)
        Me.prgBarPlusCurrentProgress.SetValue(CInt(p_dblDownloadProgress * 100))
    End Sub

    Public Sub DownloadComplete()
        UpdateAvailable()
    End Sub

    Private Sub UpdateAvailable()
        Me.Close()
    End Sub
End Class
