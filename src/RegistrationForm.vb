''' <summary>
''' A form offering registration from within a trial, which also holds a trial mode and a credit
''' balance that other code can set. The register button opens a registration dialog, builds a
''' LicenseValidator from the product code, serial number and key code entered there, and runs
''' RegisterCode. Each result is then turned into a localized message box. The other two buttons
''' either end the application after a Yes/No confirmation or open a page on the product website.
''' </summary>
Public Class RegistrationForm

#Region " Private Values "
    Private _trialMode As TrialLicense.TrialModes
    ''' <summary>
    ''' Starts at zero until a caller sets CreditBalance.
    ''' </summary>
    Private _creditBalance As Integer = 0
#End Region

#Region " Public Properties "
    Public Property TrialMode() As TrialLicense.TrialModes
        Get
            Return _trialMode
        End Get
        Set(ByVal value As TrialLicense.TrialModes)
            _trialMode = value
        End Set
    End Property
    Public Property CreditBalance() As Integer
        Get
            Return _creditBalance
        End Get
        Set(ByVal value As Integer)
            _creditBalance = value
        End Set
    End Property
#End Region

#Region " Event Handlers "

    Private Sub RegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ZENVOZO_CancelRegistratoin_CLick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrationFinish.Click
        ' Answering Yes ends the whole application with End, not just this form; answering No
        ' leaves the form open.
        If MsgBox(LocalizedStrings.GetString(1479182140), MsgBoxStyle.YesNo, "Cancel Get A Free Trial Offer Promotion") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub PromoCodeLearnMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrationLearnMore.Click
        Try
            ' Joins the site URL with a localized path and opens it in the default handler; if
            ' launching fails, a localized message is shown instead.
            System.Diagnostics.Process.Start(AppGlobals._paths.GetWebSiteURL() & LocalizedStrings.GetString(1479183945))
        Catch ex As Exception
            MsgBox(LocalizedStrings.GetString(1479183998), MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim Cancelled As Boolean = False
        Dim Registration As New frmAppRegister

        ' ShowDialog blocks until the dialog closes, so its entered values and WasCancelled are
        ' read only after the user finishes.
        Registration.ShowDialog()

        If Registration.WasCancelled = True Then
            MsgBox(LocalizedStrings.GetString(1479183860), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' CInt throws on non-numeric product or serial values, and this runs before the Try, so
        ' such a failure is not handled by the Catch below.
        Dim regOb As New LicenseValidator(CInt(Registration.ProductCode), CInt(Registration.SerialNumber), Registration.KeyCode)
        ' Nothing for an enum gives its zero value, which holds until RegisterCode returns.
        Dim RegCodeStatus As LicenseValidator.ValidationResult = Nothing
        Try
            ' Hides the promotional labels and shows a progress caption while registration runs;
            ' the Finally block restores them.
            Me.Cursor = Cursors.WaitCursor
            Me.lblZENVOZOAdvisory.Visible = False
            Me.lblGAOTDPromotionTerms.Visible = False
            Me.lblGAOTDPurchasing.Visible = False
            Me.lblMainCaption.Text = "Registering VelnoDor Client Code..."

            ' DoEvents lets the form repaint the cursor and caption before RegisterCode blocks the
            ' UI thread.
            System.Windows.Forms.Application.DoEvents()

            RegCodeStatus = regOb.RegisterCode()
            Me.Cursor = Cursors.Arrow

            ' Success shows a confirmation naming the product and then ends the application. Each
            ' listed failure has its own localized message, and any other result shows nothing.
            If RegCodeStatus = LicenseValidator.ValidationResult.SuccessfulRegistarion Then
                Me.lblMainCaption.Text = "Checking Prime Registration Status..."

                System.Windows.Forms.Application.DoEvents()

                MsgBox(LocalizedStrings.GetString(1479183689) & AppGlobals._paths.GetProductName() & LocalizedStrings.GetString(1479153074), MsgBoxStyle.OkOnly)
                End

            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.InvalidCodeLength Then
                MsgBox(LocalizedStrings.GetString(1479183474), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.InvalidCodeStructure Then
                MsgBox(LocalizedStrings.GetString(1479183322), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.WrongCheckSumDigit Then
                MsgBox(LocalizedStrings.GetString(1479183120), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.InvalidPrivateCodeStructure Then
                MsgBox(LocalizedStrings.GetString(1479183189), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.InvalidProfileNumber Then
                MsgBox(LocalizedStrings.GetString(1479182194), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.WrongVersionCode Then
                MsgBox(LocalizedStrings.GetString(1479182968), MsgBoxStyle.OkOnly)
            ElseIf RegCodeStatus = LicenseValidator.ValidationResult.RegistrationOnFake Then
                MsgBox(LocalizedStrings.GetString(1479182758) & AppGlobals._paths.GetProductName() & LocalizedStrings.GetString(1479182799), MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' An exception's message is appended to a localized prefix.
            MsgBox(LocalizedStrings.GetString(1479182711) & ex.Message, MsgBoxStyle.OkOnly)
        Finally
            Me.Cursor = Cursors.Arrow
            ' Runs after every failure result and after exceptions, putting back the cursor, a
            ' running caption and the hidden labels.
            Me.lblMainCaption.Text = AppGlobals._paths.GetProductName() & " is Running"
            Me.lblZENVOZOAdvisory.Visible = True
            Me.lblGAOTDPromotionTerms.Visible = True
            Me.lblGAOTDPurchasing.Visible = True
        End Try
    End Sub

#End Region

End Class
