''' <summary>
''' Looks up license records for an email address in a MySQL table and shows them as text, keeping
''' the product number, serial number and key code of the last record parsed in read-only
''' properties. The retrieve button checks the input, calls RetrieveLicense, and then sets the text
''' and the copy button's visibility from WasCalledFromAppRegisterForm. Load also reads that flag,
''' so the caller must set it before the form loads. An Enter keypress reaching the form's KeyPress
''' handler stores Success and the shown text, then closes the form. The close button stores
''' Cancelled, and any other way of closing leaves FormResult at None.
''' </summary>
Public Class frmRetrieveLicense
    Private ReadOnly lishArtnameCollect As Microsoft.VisualBasic.Collection = New Collection
    Private _formresult As DialogOutcome
    Private _wascalledfromappregisterform As Boolean
    Private _AppProductNumber As String = String.Empty
    Private _AppProductSerialNum As String = String.Empty
    Private _AppKeyCode As String = String.Empty
    Private _licensedetails As String = String.Empty
    Enum DialogOutcome
        Success = 1
        None = 0
        Cancelled = 3
    End Enum
    ''' <summary>
    ''' RetrieveLicense returns these, and the retrieve click treats every value other than Success
    ''' as an error.
    ''' </summary>
    Enum RetrieveStatus As Byte
        Success = 0
        NoDetailsFoundForKey = 1
        Failure = 4
        ConnectionOpenFailure = 5
    End Enum
    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            Return _formresult
        End Get
    End Property
    Public Property WasCalledFromAppRegisterForm() As Boolean
        Get
            Return _wascalledfromappregisterform
        End Get
        Set(ByVal value As Boolean)
            _wascalledfromappregisterform = value
        End Set
    End Property

    Public ReadOnly Property ProductNumber() As String
        Get
            Return _AppProductNumber
        End Get
    End Property

    Public ReadOnly Property ProductSerialNumber() As String
        Get
            Return _AppProductSerialNum
        End Get
    End Property

    Public ReadOnly Property KeyCode() As String
        Get
            Return _AppKeyCode
        End Get
    End Property

    Public ReadOnly Property LicenseDetails() As String
        Get
            Return _licensedetails
        End Get
    End Property
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs before the user can interact, so a later change to the flag only takes effect
        ' on the next retrieval.
        If Me.WasCalledFromAppRegisterForm() = True Then
            Me.btnCopyToClipboard.Visible = False
        Else
            Me.btnCopyToClipboard.Visible = True
        End If
        Me.ActiveControl = Me.txtEmailAddress
    End Sub

    Private Sub frmSelectArtistYear_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub frmSelectArtistYear_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Enter converted by ChrW is carriage return (13), the character an Enter keypress
        ' delivers.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Calls the save handler directly, so Enter accepts whatever the text box holds, even
            ' if no retrieval was done.
            Call btnSaveReturn_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnRetrieveLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetrieveLicense.Click

        Dim tmpLicenseDetails As String = String.Empty

        ' Only a zero-length entry is rejected; a value of spaces is sent to the query as typed.
        If Me.txtEmailAddress.Text.Length = 0 Then

            MsgBox("ENTER EMAIL ADDRESS .....")
            Me.ActiveControl = Me.txtEmailAddress
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If RetrieveLicense(Me.txtEmailAddress.Text, tmpLicenseDetails) <> RetrieveStatus.Success Then
            MsgBox("ERROR - UNABLE TO RETRIEVE LICENSE")
        Else
            ' Success with empty text means no row was found, or every matching row had empty key
            ' details.
            If tmpLicenseDetails.Length = 0 Then
                Me.txtLicenseDetails.Text = "No License details found for the email address entered"
                Me.btnCopyToClipboard.Visible = False
            Else
                If Me.WasCalledFromAppRegisterForm Then
                    Me.txtLicenseDetails.Text = tmpLicenseDetails & vbCrLf & "You can now close this screen...."
                    Me.ActiveControl = Me.btnClose
                Else
                    Me.txtLicenseDetails.Text = tmpLicenseDetails
                End If
                If Me.WasCalledFromAppRegisterForm Then
                    Me.btnCopyToClipboard.Visible = False
                Else
                    Me.btnCopyToClipboard.Visible = True
                End If
            End If
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSaveReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _formresult = DialogOutcome.Success
        ' Captures the box as displayed, including the appended close hint or the not-found
        ' message.
        _licensedetails = Me.txtLicenseDetails.Text
        Me.Close()
    End Sub

    Private Sub btnReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        _formresult = DialogOutcome.Cancelled
        Me.Close()
    End Sub

    Private Sub btnCopyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyToClipboard.Click

        System.Windows.Forms.Clipboard.SetDataObject(Me.txtLicenseDetails.Text)
        MsgBox("License details copied to Clipboard")
    End Sub

    ''' <summary>
    ''' Returns Success with the formatted text in licenserecords, or a failure status with
    ''' licenserecords left untouched. It also overwrites the three product fields for each usable
    ''' row.
    ''' </summary>
    Private Function RetrieveLicense(ByVal EmailAddress As String, ByRef licenserecords As String) As RetrieveStatus
        Dim connectionstr() As String
        Dim licensedetailsbuilder As New System.Text.StringBuilder
        Dim MSSqlCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim MSSqlDa As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim sqlstr_loario As String = String.Empty
        Dim MSSqlConnection As New MySql.Data.MySqlClient.MySqlConnection
        With MSSqlConnection
            'Central server connection
            connectionstr = New String() {DirectCast(AppGlobals._paths.MySqlSettings(1), String), ";", DirectCast(AppGlobals._paths.MySqlSettings(2), String), ";", DirectCast(AppGlobals._paths.MySqlSettings(3), String), ";", DirectCast(AppGlobals._paths.MySqlSettings(4), String), ";", DirectCast(AppGlobals._paths.MySqlSettings(5), String), ";"}
            ' Joins settings 1 to 5, each followed by a semicolon, so five entries a to e give
            ' "a;b;c;d;e;".
            .ConnectionString = String.Concat(connectionstr)
            ' Replace is case-sensitive, so only lowercase "server" is changed and other spellings
            ' stay as they are.
            Dim uppercaseString As String = MSSqlConnection.ConnectionString.Replace("server", "SERVER")
            MSSqlConnection.ConnectionString = uppercaseString
        End With
        Try
            ' Only a MySqlException is mapped to ConnectionOpenFailure, and the function then
            ' returns before any query runs.
            MSSqlConnection.Open()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            Return RetrieveStatus.ConnectionOpenFailure
        End Try
        Try
            MSSqlCmd.Connection = MSSqlConnection
            MSSqlDa.SelectCommand = MSSqlCmd
            sqlstr_loario = "SELECT FirstName,LastName,LicenseCreated,EncyptedLicenseKeyDetails FROM TRegisteredUsers WHERE EmailAddress = @EmailAddress"
            MSSqlCmd.Connection = MSSqlConnection
            MSSqlDa.SelectCommand = MSSqlCmd
            MSSqlCmd.CommandText = sqlstr_loario 'Also set Command Text to the Select Statement.
            ' The email is bound as a parameter rather than concatenated into the SQL text.
            MSSqlCmd.Parameters.AddWithValue("@EmailAddress", EmailAddress)
            Dim SqlDs As New DataSet
            MSSqlDa.Fill(SqlDs, "TRegisteredUserList")
            Dim R As DataRow
            ' Each matching row adds its own block, so the product properties end up holding the
            ' values from the last row whose key details are non-empty.
            For Each R In SqlDs.Tables(0).Rows
                ' ToString on a database null gives an empty string, so such rows fail the length
                ' check below.
                Dim licensekeydetails As String = String.Empty & R("EncyptedLicenseKeyDetails").ToString
                ' Expects at least three dash-separated parts: "A-B-C" gives product A, serial B
                ' and key C, and any parts after the third are ignored.
                Dim Displayvariablesplit() As String = Split(licensekeydetails, "-")
                If licensekeydetails.Length > 0 Then
                    licensedetailsbuilder.AppendLine("LICENSE DETAILS")
                    licensedetailsbuilder.AppendLine("Purchased By: " & String.Empty & R("FirstName").ToString & " " & String.Empty & R("LastName").ToString)
                    ' The cast requires LicenseCreated to hold a date value for every row that
                    ' passes the length check.
                    Dim licensecreated As Date = CType(R("LicenseCreated"), DateTime)
                    licensedetailsbuilder.AppendLine("Date Purchased:" & licensecreated.ToLongDateString())
                    licensedetailsbuilder.AppendLine("Product Number:" & Displayvariablesplit(0))
                    licensedetailsbuilder.AppendLine("Serial Number :" & Displayvariablesplit(1))
                    licensedetailsbuilder.AppendLine("Key Code      :" & Displayvariablesplit(2))
                    ' A blank line separates the blocks when several rows match.
                    licensedetailsbuilder.AppendLine()
                    _AppProductNumber = Displayvariablesplit(0)
                    _AppProductSerialNum = Displayvariablesplit(1)
                    _AppKeyCode = Displayvariablesplit(2)
                End If
            Next
            licenserecords = licensedetailsbuilder.ToString
            Return RetrieveStatus.Success
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            Return RetrieveStatus.Failure
        Finally
            ' Runs on both the success and the failure return, so the connection opened above is
            ' closed either way.
            If MSSqlConnection.State <> ConnectionState.Closed Then
                MSSqlConnection.Close()
            End If
        End Try
    End Function
End Class
