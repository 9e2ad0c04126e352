''' <summary>
''' True while the program is starting; the main form clears it when it loads.
''' </summary>
Public NotInheritable Class StartupState
    Private Shared _isStarting As Boolean = True

    Public Shared Sub SetFlag(ByVal value As Boolean)
        _isStarting = value
    End Sub
End Class
