' Small types that TagEditor and AudioTagEditor name: the ID3v2 header version and the tag
' holder of their private structures, and the hex text decoder TagEditor reads its fixed texts
' through (each argument is the hexadecimal code of the plain text, two digits a character).

Friend Enum EnumHEADER2Type
    ID3v22 = 2
    ID3v23 = 3
    ID3v24 = 4
End Enum

Friend NotInheritable Class TagData
    Public Version As EnumHEADER2Type
    Public Tag As TagLib.Tag
End Class

Namespace My
    Friend Module EncodingDecoding
        Public Function TextDecode(ByVal hexText As String) As String
            Dim sb As New System.Text.StringBuilder
            For i As Integer = 0 To hexText.Length - 2 Step 2
                sb.Append(Chr(Convert.ToInt32(hexText.Substring(i, 2), 16)))
            Next
            Return sb.ToString
        End Function
    End Module
End Namespace
