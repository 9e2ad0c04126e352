''' <summary>
''' Options > global separator characters: the text placed between the parts of built names and
''' captions (SharedState.SharedValue), kept in the OptionsGlobalSeperatorChars setting.
''' </summary>
Public Class frmGlobalSeparatorChars

    Private Sub frmGlobalSeparatorChars_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtSeparatorChars.Text = SettingsHolder.Settings.OptionsGlobalSeperatorChars
        Me.ActiveControl = Me.txtSeparatorChars
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SettingsHolder.Settings.OptionsGlobalSeperatorChars = Me.txtSeparatorChars.Text
        SettingsHolder.Settings.Save()
        SharedState.SharedValue = Me.txtSeparatorChars.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
