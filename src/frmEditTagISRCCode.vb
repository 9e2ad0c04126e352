' Dialog for editing a 12-character ISRC code. The caller sets ISRCCode before showing it, and
' Load copies that value into the text box. OK, or Enter, checks the length, then writes the text
' back to ISRCCode and sets FormResult to ok before closing. Cancel sets FormResult to cancel;
' closing any other way leaves FormResult at its initial value. Each close saves the window
' position to settings, and SetLocation restores it on the next load.
Partial Public Class frmEditTagISRCCode

#Region "Class Member Declarations"
    Private _formResult As DialogOutcome
    Private _isrcCode As String = String.Empty
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Class Property Declarations"
    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            Return Me._formResult
        End Get
    End Property
    Public Property ISRCCode() As String
        Get
            Return Me._isrcCode
        End Get
        Set(value As String)
            Me._isrcCode = value
        End Set
    End Property
#End Region

#Region "Form Event Handlers"
    Private Sub frmEditTagISRCCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetLocation()
        Me.txtISRCCode.Text = Me._isrcCode
        Me.ActiveControl = Me.txtISRCCode
    End Sub

    Private Sub frmEditTagISRCCode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.SaveState()
    End Sub

    ''' <summary>
    ''' Enter goes through the same length check as the OK button, and marking the key handled stops
    ''' further processing of it.
    ''' </summary>
    Private Sub frmEditTagISRCCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPaste.Click
        Try
            ' A failure reading the clipboard is shown in a message box instead of being thrown.
            txtISRCCode.Text = CStr(Clipboard.GetData(DataFormats.UnicodeText))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only the length is checked, not the characters: 11 characters are rejected and focus
        ' returns to the box with ISRCCode unchanged, while any 12 characters pass.
        If Me.txtISRCCode.Text.Length <> 12 Then
            MsgBox("The ISRC Code should be 12 characters, please enter the ISRC Code and then click on the OK button.")
            Me.ActiveControl = Me.txtISRCCode
            Exit Sub
        End If
        Me._formResult = DialogOutcome.ok
        Me.ISRCCode = Me.txtISRCCode.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me._formResult = DialogOutcome.cancel
        Me.Close()
    End Sub
#End Region

#Region "Form Helper Methods"
    Private Sub SetLocation()
        ' An empty point, where X and Y are both 0, counts as having no saved position, so the
        ' form is centred.
        If My.Settings.frmEditTagISRCCodeLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmEditTagISRCCodeLocation
        End If
    End Sub

    Private Sub SaveState()
        My.Settings.frmEditTagISRCCodeLocation = Me.Location
        My.Settings.Save()
    End Sub
#End Region
End Class
