''' <summary>
''' Shows a wait message and a status line while the caller works. Each property setter stores the
''' value, updates its control and calls DoEvents so the change is painted even when the UI thread
''' is busy.
''' </summary>
Public Class frmLoadingWindow
#Region "Member Data"
    Private _waitMessage As String = String.Empty
    Private _currentStatus As String = String.Empty
#End Region

#Region "Properties"
    Public Property WaitMessage() As String
        Get
            Return _waitMessage
        End Get
        Set(ByVal value As String)
            _waitMessage = value
            grdPnlLoading.SetText(_waitMessage)
            ' DoEvents also runs other queued messages, so event handlers may run re-entrantly
            ' here.
            Application.DoEvents()
        End Set
    End Property

    Public Property CurrentStatus() As String
        Get
            Return _currentStatus
        End Get
        Set(ByVal value As String)
            _currentStatus = value
            ' Any assignment, even an empty string, makes the label visible, and this class never
            ' hides it again.
            If Not lblCurrentStatus.Visible Then
                lblCurrentStatus.Visible = True
            End If
            lblCurrentStatus.Text = _currentStatus
            Application.DoEvents()
        End Set
    End Property
#End Region

End Class
