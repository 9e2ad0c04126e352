' Shows a dialog that collects text to append to an album or artist value, along with whether a
' separator should be used. The caller builds it with a mode, shows it, and after it closes reads
' the outcome, the text and the separator flag through the getters. OK records Append only when
' text was entered, and Cancel records Cancel. The window position and separator choice are
' restored on load and saved on close through SettingsHolder.
Imports System.Windows.Forms
Imports System.Drawing

Public NotInheritable Class AppendTextForm

    Private FirstActivation As Boolean = True

    Private _ActionType As AppendMode

    Private _OperationType As DialogOutcome

    Private _AppendToValue As String = String.Empty

    Private _UseSeparator As Boolean = False

    ''' <summary>
    ''' The mode only picks the window title; any mode other than Album or Artist keeps the
    ''' designer's title.
    ''' </summary>
    Public Sub New(ByVal action As AppendMode)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me._ActionType = action

    End Sub

    Public Function GetMode() As AppendMode
        Return _ActionType
    End Function

    Public Function GetOutcome() As DialogOutcome

        Return _OperationType

    End Function

    Public Function GetAppendedValue() As String

        Return _AppendToValue

    End Function

    Public Function GetUseSeparator() As Boolean

        Return _UseSeparator

    End Function

#Region "Form Events"

    Private Sub frmAppendText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.InitialiseFormToPreviousSettings()

        If (_ActionType = AppendMode.Album) Then
            Me.Text = "Append To Album Value"
        ElseIf (_ActionType = AppendMode.Artist) Then
            Me.Text = "Append To Artist Value"
        End If

        Me.ActiveControl = Me.btnOk

        ' Focus ends on the text box, so the user can type straight away.
        Me.ActiveControl = Me.txtValueToAppend

        Me.FirstActivation = False

    End Sub

    Private Sub frmAppendText_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Me.SaveFormSettings()

    End Sub

    Private Sub btnAppendValuePaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppendValuePaste.Click

        ' Replaces the box's whole content instead of inserting at the caret.
        txtValueToAppend.Text = CStr(Clipboard.GetData(DataFormats.Text))

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' Empty input keeps the dialog open and leaves the value, outcome and separator flag
        ' unchanged.
        If (txtValueToAppend.Text.Length > 0) Then
            _AppendToValue = txtValueToAppend.Text
        Else
            MsgBox("Please insert text to append.")
            Exit Sub
        End If

        _OperationType = DialogOutcome.Append
        _UseSeparator = Me.chkUseSeparator.Checked

        ' Closing raises Closing, which saves the settings.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        _OperationType = DialogOutcome.Cancel

        Me.Close()

    End Sub

    Private Sub frmReplace_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter goes through the OK handler, so it gets the same empty-text check.
        If (e.KeyChar = Chr(Keys.Enter)) Then
            Call Me.btnOK_Click(New Object, New EventArgs)
            e.Handled = True
        End If

    End Sub

#End Region

#Region "Form Settings"

    Private Sub InitialiseFormToPreviousSettings()

        ' A saved location of (0,0) counts as empty, so a window last closed exactly there is
        ' centred instead.
        If (SettingsHolder.Settings().frmAppendTextLocation.IsEmpty) Then
            Me.CenterToScreen()
        Else
            Me.Location = SettingsHolder.Settings().frmAppendTextLocation
        End If

        Me.chkUseSeparator.Checked = SettingsHolder.Settings().frmAppendTextUseSeperator

    End Sub

    Private Sub SaveFormSettings()

        ' Runs on every close, including Cancel.
        SettingsHolder.Settings().frmAppendTextLocation = Me.Location
        SettingsHolder.Settings().frmAppendTextUseSeperator = Me.chkUseSeparator.Checked
        SettingsHolder.Settings().Save()

    End Sub

#End Region

End Class
