''' <summary>
''' Scans a file name from its last character backward for the marker character from StringDecryptor
''' and returns everything to its right. For example, a name of length 10 with the marker at
''' position 7 gives its last 3 characters. An empty or Nothing name, a name with no marker, or a
''' trailing marker gives an empty string.
''' </summary>
Module FileNameHelper
    ' -------------------------------------------------------------------------------------------------------
    ' GetFileExtension   - Gets the extension of a file from the right side of a string
    ' -------------------------------------------------------------------------------------------------------
    Public Function GetFileExtension(ByVal Filename As String) As String
        Dim iDotPosition As Integer
        For iDotPosition = Len(Filename) To 1 Step -1
            If Mid(Filename, iDotPosition, 1) = StringDecryptor.DecryptString(493751079) Then
                Return Right(Filename, Len(Filename) - iDotPosition)
            Else
                Continue For
            End If
        Next
        Return String.Empty
    End Function

End Module
