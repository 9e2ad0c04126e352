''' <summary>
''' Holds the address the Help link opens: the help page under the web server address setting.
''' </summary>
Public NotInheritable Class DatabaseKeyStore
    Private ReadOnly _key As String = String.Empty

    Public Sub New()
        If AppGlobals._paths.GetWebSiteURL().Length > 0 Then
            _key = AppGlobals._paths.GetWebSiteURL() & "/help"
        End If
    End Sub

    Public Function HasKey() As Boolean
        Return _key.Length > 0
    End Function

    Public Function GetKey() As String
        Return _key
    End Function
End Class
