Friend Module CryptoHelper
#Region "Members"
#End Region

#Region "Methods"
    Public Function Encrypt(ByVal stoEncrypt As String, ByVal stoPhrase As String) As String
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        ' Convert the text to a byte array
        Dim lngLen As Integer
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(stoEncrypt)
        '
        ' we use the stoPhrase to create the password, so the password is always the same
        ' (unless, of course, the given stoPhrase is changed!)
        '
        lngLen = stoPhrase.Length
        Dim bytSalt() As Byte = System.Text.Encoding.ASCII.GetBytes(lngLen.ToString)
        Dim objPassword As New System.Security.Cryptography.PasswordDeriveBytes(stoPhrase, bytSalt)

        'Create the encoder to write to a stream 
        Dim objEncryptor As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor(objPassword.GetBytes(32), objPassword.GetBytes(16))
        ' Create the stream to write
        Dim msEncrypt As New System.IO.MemoryStream()
        Dim csEncrypt As New System.Security.Cryptography.CryptoStream(msEncrypt, objEncryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        ' Write to the stream.
        csEncrypt.Write(plaintextBytes, 0, plaintextBytes.Length)
        csEncrypt.FlushFinalBlock()

        Dim outBytes As Byte() = msEncrypt.ToArray

        'clean up 
        msEncrypt.Close()
        csEncrypt.Close()

        Dim outString As String = Convert.ToBase64String(outBytes)

        Return outString

    End Function
    Public Function Decrypt(ByVal stoEncrypted As String, ByVal stoPhrase As String) As String
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim cipherBytes As Byte() = Convert.FromBase64String(stoEncrypted)

        '
        ' we use the stoPhrase to create the password, so the password is always the same
        ' (unless, of course, the given stoPhrase is changed!)
        '
        Dim lngLen As Integer = stoPhrase.Length
        Dim bytSalt() As Byte = System.Text.Encoding.ASCII.GetBytes(lngLen.ToString)
        Dim objPassword As New System.Security.Cryptography.PasswordDeriveBytes(stoPhrase, bytSalt)
        Dim objEncryptor As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor(objPassword.GetBytes(32), objPassword.GetBytes(16))
        Dim msDecrypt As New System.IO.MemoryStream(cipherBytes)
        Dim csDecrypt As New System.Security.Cryptography.CryptoStream(msDecrypt, objEncryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        Dim dypDecrypted(cipherBytes.Length) As Byte
        Dim lngCount As Integer

        Try
            lngCount = csDecrypt.Read(dypDecrypted, 0, dypDecrypted.Length)
            msDecrypt.Close()
            csDecrypt.Close()

            Dim outString As String = System.Text.Encoding.Unicode.GetString(dypDecrypted, 0, lngCount)
            Return outString
        Catch exp As Exception
            Try
                msDecrypt.Close()
                csDecrypt.Close()
            Catch exp2 As Exception
            End Try
            Return String.Empty
        End Try

    End Function
#End Region

End Module
