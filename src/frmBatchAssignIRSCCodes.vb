' Dialog that collects a country code, registrant code, two-digit year and starting designation
' code, and hands them back to the caller through properties. OK or Enter runs the validation in
' btnOk_Click, and only a full pass copies the text boxes into the backing fields and sets
' FormResult to OK. Cancel sets Cancel. On load, the form restores its last position and entries
' from My.Settings, and it writes them back on every close.
Imports System.Windows.Forms

Public Class frmBatchAssignIRSCCodes
    Public Enum SubmitResult
        OK = 1
        Cancel = 2
    End Enum
    ''' <summary>
    ''' Starts at 0, which matches neither enum member, so closing the form any other way than OK or
    ''' Cancel leaves FormResult at 0.
    ''' </summary>
    Private fr As SubmitResult
    ''' <summary>
    ''' Backing fields for the four properties; btnOk_Click overwrites them only after every check
    ''' passes.
    ''' </summary>
    Private sCC As String = String.Empty, sRC As String = String.Empty, sYR As String = String.Empty, sSD As String = String.Empty


    Public ReadOnly Property FormResult() As SubmitResult

        Get
            Return fr
        End Get

    End Property

    Public Property CountryCode() As String
        Get
            Return sCC
        End Get
        Set(ByVal value As String)
            sCC = value
        End Set
    End Property

    Public Property RegistrantCode() As String
        Get
            Return sRC
        End Get
        Set(ByVal value As String)
            sRC = value
        End Set
    End Property

    Public Property YearOfReference() As String
        Get
            Return sYR
        End Get
        Set(ByVal value As String)
            sYR = value
        End Set
    End Property

    Public Property StartingDesignationCode() As String
        Get
            Return sSD
        End Get
        Set(ByVal value As String)
            sSD = value
        End Set
    End Property

    Private Sub frmBatchAssignIRSCCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SetShowingLocation()

        Me.ActiveControl = grdPnlBackground

    End Sub

    Private Sub frmBatchAssignIRSCCodes_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing

        SaveSettings()

    End Sub

    Private Sub frmBatchAssignIRSCCodes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Chr(13) is Enter, which runs the same validation as clicking OK.
        If e.KeyChar = Chr(13) Then

            'UPDATE ISRC CODES

            btnOk_Click(New Object, New System.EventArgs)

            ' Marks the key as handled so it is not processed further.
            e.Handled = True

        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim iChar As Integer

        'Validate entries

        If Not System.Text.RegularExpressions.Regex.IsMatch(txtCountryCode.Text, "^[A-Z]{2}\z") Then

            MsgBox("Malformed country code. Only two uppercase alphabetic characters allowed.")

            Me.ActiveControl = txtCountryCode

            Exit Sub

        End If

        If Not System.Text.RegularExpressions.Regex.IsMatch(txtRegistrantCode.Text, "^[A-Z0-9]{3}\z") Then

            MsgBox("Malformed registrant code. Only three uppercase alphanumeric characters allowed.")

            Me.ActiveControl = txtRegistrantCode

            Exit Sub

        End If

        ' Mid is 1-based, and each character is compared as a string against "0" and "9". An empty
        ' box skips this loop and is caught by the length check below.
        For iChar = 1 To txtYearOfReference.Text.Length

            If Mid(txtYearOfReference.Text, iChar, 1) < "0" Or _
               Mid(txtYearOfReference.Text, iChar, 1) > "9" Then

                MsgBox("Malformed project year. Only two numeric characters allowed.")

                Me.ActiveControl = txtYearOfReference

                Exit Sub

            End If

        Next

        If txtYearOfReference.Text.Length <> 2 Then

            MsgBox("Malformed project year. Only two numeric characters allowed.")

            Me.ActiveControl = txtYearOfReference

            Exit Sub

        End If

        For iChar = 1 To txtStartingDesignationCode.Text.Length

            If Mid(txtStartingDesignationCode.Text, iChar, 1) < "0" Or _
               Mid(txtStartingDesignationCode.Text, iChar, 1) > "9" Then

                MsgBox("Malformed designation code. Only five numeric characters allowed or none at all.")

                Me.ActiveControl = txtStartingDesignationCode

                Exit Sub

            End If

        Next

        ' Fewer than five digits pass here. If Enter is pressed while this box has focus, its
        ' Leave handler has not padded it yet, so the stored value is padded below, e.g. "00042".
        If txtStartingDesignationCode.Text.Length > 5 Then

            MsgBox("Malformed designation code. Only five numeric characters allowed or none at all.")

            Me.ActiveControl = txtStartingDesignationCode

            Exit Sub

        Else

            If txtStartingDesignationCode.Text.Length = 0 Then

                MsgBox("Starting designation code must be specified.")

                Me.ActiveControl = txtStartingDesignationCode

                Exit Sub

            End If

        End If

        ' The result and all four fields are set before Close, so the caller sees them once the
        ' form has closed.
        fr = SubmitResult.OK

        sCC = txtCountryCode.Text
        sRC = txtRegistrantCode.Text
        sYR = txtYearOfReference.Text
        ' Pads short input, e.g. "42" becomes "00042". Input that is already five digits is
        ' unchanged.
        sSD = txtStartingDesignationCode.Text.PadLeft(5, "0"c)

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        fr = SubmitResult.Cancel

        Me.Close()

    End Sub

    Private Sub txtStartingDesignationCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingDesignationCode.Leave

        Try

            ' PadLeft never truncates, so six or more digits stay as typed and are rejected on OK.
            ' Leaving the box empty turns it into "00000", which then passes the empty check in
            ' btnOk_Click.
            txtStartingDesignationCode.Text = txtStartingDesignationCode.Text.PadLeft(5, "0"c)

        Catch ex As Exception

            Application.DoEvents()

        End Try

    End Sub

    Private Sub SetShowingLocation()

        ' IsEmpty is true for Point (0,0), the value before any location has been saved, so the
        ' form is centred on first use.
        If My.Settings.frmBatchAssignIRSCCodesLocation.IsEmpty = True Then

            Me.CenterToScreen()

        Else

            Me.Location = My.Settings.frmBatchAssignIRSCCodesLocation

        End If

        'Restore text box entries

        txtCountryCode.Text = My.Settings.frmBatchAssignIRSCCodesCountryCode
        txtRegistrantCode.Text = My.Settings.frmBatchAssignIRSCCodesRegistrant
        txtYearOfReference.Text = My.Settings.frmBatchAssignIRSCCodesYear
        txtStartingDesignationCode.Text = My.Settings.frmBatchAssignIRSCCodesLastUsedDesignation

    End Sub

    Private Sub SaveSettings()

        ' Runs on every close, including Cancel, so whatever is in the boxes is saved, whether or
        ' not it passed validation.
        My.Settings.frmBatchAssignIRSCCodesLocation = Me.Location

        'Save current entries

        My.Settings.frmBatchAssignIRSCCodesCountryCode = txtCountryCode.Text
        My.Settings.frmBatchAssignIRSCCodesRegistrant = txtRegistrantCode.Text
        My.Settings.frmBatchAssignIRSCCodesYear = txtYearOfReference.Text
        My.Settings.frmBatchAssignIRSCCodesLastUsedDesignation = txtStartingDesignationCode.Text

        ' Without this call the assigned values would last only for the current run.
        My.Settings.Save()

    End Sub

End Class
