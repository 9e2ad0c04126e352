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

Namespace My
    ' The same stand-in for the texts TagEditor hides as hexadecimal codes: no decoding, a token
    ' made only from the code, so equal codes agree.
    Friend Module EncodingDecoding
        Public Function TextDecode(ByVal hexText As String) As String
            Return "h" & hexText
        End Function
    End Module
End Namespace
