''' <summary>
''' Dialog for editing a composers string: the caller sets Composers before showing it, the load
''' handler copies it into the text box, and after closing the caller reads Composers and
''' FormResult. The OK button or Enter records DialogOutcome.OK and Cancel records
''' DialogOutcome.Cancel; closing any other way leaves FormResult at its default value.
''' </summary>
Public Class frmEditTagComposers
    Private _FormResult As DialogOutcome

    Public ReadOnly Property FormResult() As DialogOutcome
        Get
            Return _FormResult
        End Get
    End Property

    Private _Composers As String = String.Empty
    Public Property Composers() As String
        Get
            Return _Composers
        End Get
        Set(ByVal value As String)
            _Composers = value
        End Set
    End Property

    Private Sub frmEditTagArtist_Load(ByVal sender As Object, e As System.EventArgs) Handles MyBase.Load
        SetFormLocation()

        Me.txtComposers.Text = _Composers

        Me.ActiveControl = Me.txtComposers
    End Sub

    Private Sub frmEditTagArtist_FormClosing(ByVal sender As Object, e As System.EventArgs) Handles MyBase.FormClosing
        SaveFormLocation()
    End Sub

    Private Sub frmEditTagArtist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter goes through the OK handler, and marking the key handled stops further
            ' processing of it.
            btnOk_Click(New Object, New System.EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        _FormResult = DialogOutcome.OK
        _Composers = Me.txtComposers.Text

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _FormResult = DialogOutcome.Cancel

        Me.Close()
    End Sub

    Private Sub txtArtist_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComposers.TextChanged
        ' Every edit updates the stored value, so after Cancel Composers still holds the edited
        ' text and callers must check FormResult.
        _Composers = Me.txtComposers.Text
    End Sub

    Private Sub SetFormLocation()
        ' An empty point (0,0) means no position was saved, so a window saved exactly at the
        ' top-left corner is also re-centred.
        If My.Settings.frmEditTagComposersLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmEditTagComposersLocation
        End If
    End Sub

    Private Sub SaveFormLocation()
        My.Settings.frmEditTagComposersLocation = Me.Location
        My.Settings.Save()
    End Sub
End Class
