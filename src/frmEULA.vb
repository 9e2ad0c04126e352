''' <summary>
''' Shows the end-user licence agreement, read from EULA.txt beside the program. The Close button
''' shows only when booShowCloseButton is set.
''' </summary>
Public Class frmEULA

    Public booShowCloseButton As Boolean = False

    Private Sub frmEULA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim eulaFile As String = IO.Path.Combine(Application.StartupPath, "EULA.txt")
        If IO.File.Exists(eulaFile) Then
            Me.txtEULA.Text = IO.File.ReadAllText(eulaFile)
        Else
            Me.txtEULA.Text = "The licence agreement file " & eulaFile & " was not found."
        End If
        Me.btnClose.Visible = booShowCloseButton
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
