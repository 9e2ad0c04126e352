' Stand-in for the program's hidden-string table (not in the tree). It decodes nothing: each id
' gives a fixed token made only from the id, a letter and its decimal digits, so equal ids agree.
Public NotInheritable Class StringDecryptor
    Public Shared Function DecryptString(ByVal id As Integer) As String
        If id < 0 Then Return "n" & (-CLng(id)).ToString()
        Return "s" & id.ToString()
    End Function
End Class

Public NotInheritable Class StringTable
    Public Shared Function DecryptString(ByVal id As Integer) As String
        Return StringDecryptor.DecryptString(id)
    End Function

    Public Shared Function GetString(ByVal id As Integer) As String
        Return StringDecryptor.DecryptString(id)
    End Function
End Class

Public NotInheritable Class ResourceStrings
    Public Shared Function GetString(ByVal id As Integer) As String
        Return StringDecryptor.DecryptString(id)
    End Function
End Class
