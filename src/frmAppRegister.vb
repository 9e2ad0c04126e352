''' <summary>
''' Registration dialog that collects a first name, last name, email address and key number, which
''' callers read through its read-only properties after it closes. OK copies the four text boxes
''' into the backing fields only when all are filled in, then closes. Cancel sets the cancel flag
''' before closing, and the closing handler asks for confirmation only while that flag is set.
''' </summary>
Public Class frmAppRegister

    Private _wasCancelled As Boolean = False
    Private _firstName As String = String.Empty
    Private _lastName As String = String.Empty
    Private _emailAddress As String = String.Empty
    Private _keyNumber As String = String.Empty

    Public ReadOnly Property WasCancelled As Boolean
        Get
            Return _wasCancelled
        End Get
    End Property

    Public ReadOnly Property FirstName As String
        Get
            Return _firstName
        End Get
    End Property

    Public ReadOnly Property LastName As String
        Get
            Return _lastName
        End Get
    End Property

    Public ReadOnly Property EmailAddress As String
        Get
            Return _emailAddress
        End Get
    End Property

    Public ReadOnly Property KeyNumber As String
        Get
            Return _keyNumber
        End Get
    End Property

    ''' <summary>
    ''' The key number is written product-serial-key; these read its three parts.
    ''' </summary>
    Public ReadOnly Property ProductCode As String
        Get
            Return GetKeyPart(0)
        End Get
    End Property

    Public ReadOnly Property SerialNumber As String
        Get
            Return GetKeyPart(1)
        End Get
    End Property

    Public ReadOnly Property KeyCode As String
        Get
            Return GetKeyPart(2)
        End Get
    End Property

    Private Function GetKeyPart(ByVal index As Integer) As String
        ' For example, "AB-123-XYZ" gives AB, 123 and XYZ. "AB-123" has no third part, so KeyCode
        ' returns an empty string. Any parts past the third are ignored.
        Dim parts() As String = Split(_keyNumber, "-")
        If index < parts.Length Then Return parts(index)
        Return String.Empty
    End Function

    Private Sub frmAppRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Focus starts on the first name.
        Me.ActiveControl = txtFirstName

    End Sub

    Private Sub frmAppRegister_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If _wasCancelled Then
            If MsgBox("Are you sure you want to cancel the registration process?", MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.No Then
                e.Cancel = True
                ' Clearing the flag means a later close through OK neither prompts again nor
                ' reports WasCancelled as True.
                _wasCancelled = False

                Me.ActiveControl = txtFirstName

            End If
        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' The checks run in order, and only the first missing group is reported and focused. On
        ' any failure the fields keep their earlier values.
        If txtFirstName.Text.Length = 0 Or txtLastName.Text.Length = 0 Then
            MsgBox("First name and last name are required fields.", MsgBoxStyle.OkOnly)
            Me.ActiveControl = txtFirstName
        ElseIf txtEmailAddress.Text.Length = 0 Then
            MsgBox("Email address is a required field.", MsgBoxStyle.OkOnly)
            Me.ActiveControl = txtEmailAddress
        ElseIf txtKeyNumber.Text.Length = 0 Then
            MsgBox("Key number is a required field.", MsgBoxStyle.OkOnly)
            Me.ActiveControl = txtKeyNumber
        Else
            _firstName = txtFirstName.Text
            _lastName = txtLastName.Text
            _emailAddress = txtEmailAddress.Text
            _keyNumber = txtKeyNumber.Text

            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' The flag must be set before Close so that FormClosing sees it and asks for confirmation.
        _wasCancelled = True

        Me.Close()

    End Sub

End Class
