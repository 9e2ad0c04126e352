''' <summary>
''' Lets the user name a playlist and saves the main form's playlist items to a file of that name in
''' the playlist folder. PlaylistName seeds the text box on load and, after OK, holds the final name
''' with its suffix. OK, or Enter, checks the name, asks before replacing an existing file, then
''' writes the items with binary serialization.
''' </summary>
Public Class frmSavePlaylist
    Private _playlistName As String = String.Empty

    Public Property PlaylistName() As String
        Get
            Return _playlistName
        End Get
        Set(ByVal value As String)
            _playlistName = value
        End Set
    End Property

    Private Sub frmSavePlaylist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPlaylistName.Text = _playlistName
    End Sub

    Private Sub frmSavePlaylist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter takes the same path as OK, and marking the key handled stops further processing of
        ' it.
        If e.KeyChar = ControlChars.Cr Then
            btnOk_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtPlaylistName.Text.Length = 0 Then
            MsgBox(StringDecryptor.DecryptString(493818209))
            Return
        End If

        Try
            _playlistName = txtPlaylistName.Text
            ' The suffix is added only when the last four characters, compared in lower case,
            ' differ from it, so a name that already ends with it is not doubled.
            If LCase(Microsoft.VisualBasic.Right(_playlistName, 4)) <> StringDecryptor.DecryptString(493819571) Then _playlistName &= StringDecryptor.DecryptString(493819571)

            Dim f As New IO.FileInfo(AppGlobals._paths.GetPlaylistFolder() & StringDecryptor.DecryptString(493748849) & _playlistName)

            If f.Exists Then
                If MsgBox(Utilities.GetNameWithoutExtension(_playlistName) & StringDecryptor.DecryptString(493819576), vbYesNo, StringDecryptor.DecryptString(493819596)) = vbNo Then Return
                ' Answering No returns before Me.Close, so the form stays open for another name.
                Kill(AppGlobals._paths.GetPlaylistFolder() & StringDecryptor.DecryptString(493748849) & _playlistName)
            End If

            Dim b As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim w As New System.IO.FileStream(AppGlobals._paths.GetPlaylistFolder() & StringDecryptor.DecryptString(493748849) & _playlistName, System.IO.FileMode.Create)
            b.Serialize(w, New System.Collections.ArrayList(AppGlobals.MainForm._audioPlaylistListView.Items))
            w.Close()
        Catch ex As Exception
            ' Any failure is reported, and the form still closes below.
            MsgBox(StringDecryptor.DecryptString(493819411) & _playlistName & StringDecryptor.DecryptString(493756708) & ex.Message)
        End Try
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
