Partial Public Class frmMainForm
    Inherits Form

    ''' <summary>
    ''' Keeps the playlist player's current equalizer (bands 0 to 9, then the preamp) on the
    ''' selected playlist rows, in the column and with the separator ApplyTagValues reads when the
    ''' row is played again; SavePlaylist writes it to the playlist file with the rows.
    ''' </summary>
    Private Sub ReloadList()
        Dim values As String = String.Join(StringDecryptor.DecryptString(493749221), New String() {
            GetSearchControl().GetBand0Gain().ToString(), GetSearchControl().GetBand1Gain().ToString(),
            GetSearchControl().GetBand2Gain().ToString(), GetSearchControl().GetBand3Gain().ToString(),
            GetSearchControl().GetBand4Gain().ToString(), GetSearchControl().GetBand5Gain().ToString(),
            GetSearchControl().GetBand6Gain().ToString(), GetSearchControl().GetBand7Gain().ToString(),
            GetSearchControl().GetBand8Gain().ToString(), GetSearchControl().GetBand9Gain().ToString(),
            GetSearchControl().GetPreamp().ToString()})
        For Each item As ListViewItem In GetFileList().SelectedItems
            ' Rows added from the library are one column short of the equalizer column.
            While item.SubItems.Count <= GetEqualizerColumn().Index
                item.SubItems.Add(String.Empty)
            End While
            item.SubItems(GetEqualizerColumn().Index).Text = values
        Next
    End Sub

End Class
