''' <summary>
''' Shows the saved maximum undo level count in a numeric control; Save writes the chosen count to
''' settings and to the main form's tagging undo manager, and Cancel closes without changing either.
''' </summary>
Public Class frmSetMaxUndoLevels

    Private Sub frmSetMaxUndoLevels_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.NumUpDnMaxUndoLevels.Value = SettingsHolder.Settings.OptionsMaxUndoLevels
    End Sub


    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SettingsHolder.Settings.OptionsMaxUndoLevels = CInt(Me.NumUpDnMaxUndoLevels.Value)
        ' The count also goes to the undo manager that is already running, not only to the stored
        ' settings.
        AppGlobals.MainForm._taggingUndoManager.SetPendingCount(CInt(Me.NumUpDnMaxUndoLevels.Value))
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
