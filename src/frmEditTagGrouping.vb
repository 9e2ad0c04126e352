''' <summary>
''' Lets the user edit a grouping string: the caller sets Grouping before showing the form, Load
''' copies it into the text box, and every text change copies it back. OK or Enter records
''' DialogOutcome.OK and closes, while Cancel records DialogOutcome.Cancel and closes. Because
''' TextChanged keeps m_grouping current, Grouping returns the edited text even after Cancel, so
''' callers should check FormResult first. The window position is restored on load and saved to
''' settings when the form closes.
''' </summary>
Public Class frmEditTagGrouping
    Private m_formResult As frmEditTagGrouping.DialogOutcome
    Private m_grouping As String = String.Empty

    'properties
    Public ReadOnly Property FormResult() As frmEditTagGrouping.DialogOutcome
        Get
            Return Me.m_formResult
        End Get
    End Property
    Public Property Grouping() As String
        Get
            Return Me.m_grouping
        End Get
        Set(ByVal value As String)
            Me.m_grouping = value
        End Set
    End Property

    Private Sub frmEditTagGrouping_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.setWindowLocation()
        Me.txtGrouping.Text = Me.m_grouping
        Me.ActiveControl = Me.txtGrouping
    End Sub
    Private Sub frmEditTagGrouping_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Me.saveWindowLocation()
    End Sub
    Private Sub frmEditTagGrouping_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character 13 is Enter, which runs the same path as the OK button; marking it handled
        ' stops further processing of the key.
        If e.KeyChar = Chr(13) Then
            Me.btnOK_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    'events
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        'formResult
        Me.m_formResult = DialogOutcome.OK

        'grouping
        Me.m_grouping = Me.txtGrouping.Text

        'close form
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'formResult
        Me.m_formResult = DialogOutcome.Cancel

        'close form
        Me.Close()
    End Sub
    Private Sub txtRenamePattern_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrouping.TextChanged
        Me.m_grouping = Me.txtGrouping.Text
    End Sub

    'methods
    Private Sub setWindowLocation()
        ' Point.IsEmpty is true only at (0,0), so a position saved exactly there is also treated
        ' as none and the form centers.
        If My.Settings.frmEditTagGroupingLocation.IsEmpty = True Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmEditTagGroupingLocation
        End If
    End Sub
    Private Sub saveWindowLocation()
        ' Saving here writes the location at once rather than relying on settings being saved
        ' elsewhere.
        My.Settings.frmEditTagGroupingLocation = Me.Location
        My.Settings.Save()
    End Sub
End Class
