Public Class frmAbout

    ''' <summary>
    ''' Wired to the Close button by its Handles clause; it closes only this dialog.
    ''' </summary>
    Private Sub btnHelpAboutOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpAboutClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelpAboutEULA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpAboutEULA.Click
        ' Hands off to the shared main form, which displays the EULA.
        AppGlobals.MainForm.ShowEula(True)
    End Sub

    Private Sub LinkLabelVisitHomePage_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelVisitHomePage.LinkClicked
        Try
            ' Opens the bug-report address, not the homepage, with the system's default handler;
            ' any failure is caught below and reported as a connection problem.
            Process.Start(AppGlobals._paths.BugReport())
        Catch
            MsgBox("Please ensure you are connected to the internet and try again.")
        End Try
    End Sub

    Private Sub PicBoxLastFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBoxLastFM.Click
        Try
            ' Same pattern as the link label, but opens the homepage URL.
            Process.Start(AppGlobals._paths.GetHomepageUrl())
        Catch
            MsgBox("Internet connection requidred.")
        End Try
    End Sub
End Class
