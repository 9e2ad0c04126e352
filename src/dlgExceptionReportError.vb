''' <summary>
''' Holds an error report dialog. Submit copies the comment and contact email text boxes into fields
''' and records Submitted, Cancel records Cancelled, and any other close leaves Aborted. Callers
''' read the three properties once the form has closed.
''' </summary>
Public Class dlgExceptionReportError

    Public Enum ReportChoice
        None
        Submitted
        Cancelled
        Aborted
    End Enum

    ''' <summary>
    ''' Stays Aborted if the window is closed without either button.
    ''' </summary>
    Private _resultCode As ReportChoice = ReportChoice.Aborted
    ''' <summary>
    ''' This stays empty unless Submit runs, so callers get an empty string, not Nothing, after
    ''' Cancel or Abort.
    ''' </summary>
    Private _comments As String = String.Empty
    Private _contactEmailAddress As String = String.Empty

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public ReadOnly Property ErrorDialogResult() As ReportChoice
        Get
            Return Me._resultCode
        End Get
    End Property

    Public ReadOnly Property ErrorComments() As String
        Get
            Return Me._comments
        End Get
    End Property

    Public ReadOnly Property ContactEmailAddress() As String
        Get
            Return Me._contactEmailAddress
        End Get
    End Property

    Private Sub dlgExceptionReportError_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Setting TopMost on and then off brings the window to the front once without keeping it
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.CenterToScreen()
        'fix focus
        Me.ActiveControl = Me.txtErrorReportComments

    End Sub

    Private Sub btnSubmitReport_Click(sender As Object, e As EventArgs) Handles btnSubmitReport.Click

        Me._comments = Me.txtErrorReportComments.Text
        Me._contactEmailAddress = Me.txtErrorReportContactEmailAddress.Text
        Me._resultCode = ReportChoice.Submitted
        ' The fields are filled before Close, so they are ready when the caller reads them.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' The comments and email are not copied here, so they stay empty.
        Me._resultCode = ReportChoice.Cancelled
        Me.Close()

    End Sub

End Class
