''' <summary>
''' Asks for a starting number and reports the choice through FormResult and StartingValue, which
''' the caller reads after the form closes. OK sets Ok and StartingValue only when the text passes
''' IsNumeric, and pressing Enter takes the same path. Cancel sets Cancel. The window position is
''' restored from settings on load and written back on closing.
''' </summary>
Public Class frmRenameFilesWithNumber
    Public Enum RenameDialogResult
        [Nothing]
        Ok
        Cancel
        ''' <summary>
        ''' ReNameResults shares Ok's value. Nothing is the default, so closing the window without
        ''' either button leaves FormResult as Nothing.
        ''' </summary>
        ReNameResults = Ok
    End Enum

    Private PrFormResult As RenameDialogResult
    Private PrStartingValue As Integer = 0

    Public ReadOnly Property FormResult() As RenameDialogResult
        Get
            Return PrFormResult
        End Get
    End Property

    Public ReadOnly Property StartingValue() As Integer
        Get
            Return PrStartingValue
        End Get
    End Property

    Private Sub frmRenameFilesWithNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FormLocation()
    End Sub

    Private Sub frmRenameFilesWithNumber_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Call FormLocationSaving()
    End Sub

    Private Sub frmRenameFilesWithNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Call btnOk_Click(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If Not IsNumeric(txtStartingValue.Text) Then
            MessageBox.Show("Please enter a number for the starting value.")
            txtStartingValue.Focus()
            Exit Sub
        End If
        PrFormResult = RenameDialogResult.Ok
        ' IsNumeric also accepts decimals, which CInt rounds, so "3.7" gives 4.
        PrStartingValue = CInt(txtStartingValue.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        PrFormResult = RenameDialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FormLocation()

        ' A saved position of exactly (0,0) also counts as empty, so the form is centred.
        If My.Settings.frmRenameFilesWithNumberLocation.IsEmpty Then
            Me.CenterToScreen()
        Else
            Me.Location = My.Settings.frmRenameFilesWithNumberLocation
        End If

    End Sub

    Private Sub FormLocationSaving()
        My.Settings.frmRenameFilesWithNumberLocation = Me.Location
        My.Settings.Save()
    End Sub

End Class
