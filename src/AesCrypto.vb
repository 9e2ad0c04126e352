Imports System.IO
Imports System.Security.Cryptography

Public NotInheritable Class AesCrypto
    Private Shared aes As New System.Security.Cryptography.AesManaged
    Private Shared utf8 As New System.Text.UTF8Encoding
    Private Shared hash As System.Security.Cryptography.HashAlgorithm = New System.Security.Cryptography.SHA256Managed

    Public Enum CryptoMode
        Encrypt
        Decrypt
    End Enum

    Public Shared Function TransformText(ByVal sData As String,
                                        ByVal sKey As String,
                                        ByVal sCryptType As CryptoMode) As String
        ' Convert the text to a byte array.
        Dim bDataIn() As Byte = utf8.GetBytes(sData)

        ' Get the key and save it to a byte array.
        Dim bKey() As Byte = hashKey(sKey)
        ' Call the function that encyrpts or decrypts the text.
        Return TransformBytes(bDataIn, bKey, sCryptType)
    End Function

    Public Shared Function TransformTextWithKeyBytes(ByVal sData As String,
                                       ByVal bKey() As Byte,
                                       ByVal sCryptType As CryptoMode) As String
        ' Convert the text to a byte array.
        Dim bDataIn() As Byte = utf8.GetBytes(sData)
        ' Hash the key.
        Dim bHashedKey() As Byte = hashKey(bKey)
        Return TransformBytes(bDataIn, bHashedKey, sCryptType)
    End Function

    Public Shared Function TransformBytesWithKey(ByVal bDataIn() As Byte,
                                       ByVal sKey As String,
                                       ByVal sCryptType As CryptoMode) As String
        ' Get the key and save it to a byte array.
        Dim bKey() As Byte = hashKey(sKey)
        ' Call the function that encyrpts or decrypts the text.
        Return TransformBytes(bDataIn, bKey, sCryptType)
    End Function

    Public Shared Function TransformBytes(ByVal bDataIn() As Byte,
                                        ByVal bKey() As Byte,
                                        ByVal sCryptType As CryptoMode) As String
        If bKey.Length <> 32 Then bKey = hashKey(bKey)

        ' Get the initialization vector from the encryption key
        Dim bIV() As Byte = hashIV(bKey)

        ' Call the function that encyrpts or decrypts the text.
        Try
            Select Case sCryptType
                Case CryptoMode.Encrypt
                    Using outputStream As New MemoryStream()
                        Using csEncrypt As CryptoStream = New CryptoStream(outputStream,
                                                                                aes.CreateEncryptor(bKey, bIV),
                                                                                CryptoStreamMode.Write)
                            csEncrypt.Write(bDataIn, 0, bDataIn.Length)
                        End Using
                        Return Convert.ToBase64String(outputStream.ToArray)
                    End Using
                Case CryptoMode.Decrypt
                    Dim cipherText As Byte() = Convert.FromBase64String(utf8.GetString(bDataIn))
                    Using inputStream As New MemoryStream(cipherText)
                        Dim data As Byte() = New Byte(cipherText.Length) {}
                        Dim bytesRead As Integer = 0
                        Using csDecrypt As CryptoStream = New CryptoStream(inputStream,
                                                                                aes.CreateDecryptor(bKey, bIV),
                                                                                CryptoStreamMode.Read)
                            bytesRead = csDecrypt.Read(data, 0, data.Length)
                        End Using
                        Return utf8.GetString(data, 0, bytesRead)
                    End Using
                Case Else
                    Return Nothing
            End Select
        Catch ex As System.Security.Cryptography.CryptographicException
            Return "A Cryptographic error occured: " & vbCrLf
        End Try
    End Function

    Private Shared Function hashKey(ByVal sKey As String) As Byte()
        ' Convert the key from a string to a byte array.
        Dim bKey() As Byte = utf8.GetBytes(sKey)

        ' Hash the key and save it in byte array.
        Return hashKey(bKey)
    End Function

    Private Shared Function hashKey(ByVal bKey() As Byte) As Byte()
        ' Hash the key and save it in byte array.
        Return hash.ComputeHash(bKey)
    End Function

    Private Shared Function hashIV(ByVal sKey As String) As Byte()
        ' Convert the key from a string to a byte array
        Dim bIV() As Byte = utf8.GetBytes(sKey)
        Return hashIV(bIV)
    End Function

    Private Shared Function hashIV(ByVal bKey() As Byte) As Byte()
        Dim newKey As String = Enumerable.Reverse(Of Char)(utf8.GetString(bKey).ToCharArray()).ToString()
        ' Hash the key and put a copy in a 16 byte array that will be the IV
        Dim rtnBytes(0 To 15) As Byte
        Dim tmp() As Byte = hash.ComputeHash(utf8.GetBytes(newKey))
        System.Array.Copy(tmp, rtnBytes, 15)
        Return rtnBytes
    End Function
End Class
