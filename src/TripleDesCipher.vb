Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts and decrypts strings as UTF-16 bytes with Triple DES and exchanges ciphertext as
''' Base64; the key and IV are fixed for each instance at construction.
''' </summary>
Public NotInheritable Class TripleDesCipher
    Private des As New TripleDESCryptoServiceProvider

    Sub New(key As String)
        des.Key = TruncateHash(key, des.KeySize \ 8)
        des.IV = TruncateHash(String.Empty, des.BlockSize \ 8)
    End Sub

    Private Function TruncateHash(key As String, length As Integer) As Byte()
        Dim hasher As New SHA1CryptoServiceProvider
        Dim keyBytes As Byte() = Encoding.Unicode.GetBytes(key)
        Dim hash As Byte() = hasher.ComputeHash(keyBytes)
        ' ReDim Preserve cuts or zero-pads the 20-byte SHA-1 hash: the default 24-byte key gains
        ' four zero bytes, while the 8-byte IV keeps only the first eight.
        ReDim Preserve hash(length - 1)

        Return hash
    End Function

    Public Function Encrypt(plainText As String) As String
        Dim plainBytes As Byte() = Encoding.Unicode.GetBytes(plainText)
        Dim ms As New MemoryStream
        Dim encStream As New CryptoStream(ms, des.CreateEncryptor, CryptoStreamMode.Write)
        encStream.Write(plainBytes, 0, plainBytes.Length)
        encStream.FlushFinalBlock()

        Return Convert.ToBase64String(ms.ToArray)
    End Function

    Public Function Decrypt(encryptedText As String) As String

        Try
            Dim encryptedBytes As Byte() = Convert.FromBase64String(encryptedText)

            Dim ms As New MemoryStream

            Dim decStream As New CryptoStream(ms, des.CreateDecryptor, CryptoStreamMode.Write)

            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()

            ' Decryption needs the same key string that was used in Encrypt; a wrong key or
            ' altered input usually fails at FlushFinalBlock on padding and is rethrown to the
            ' caller.
            Return Encoding.Unicode.GetString(ms.ToArray)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

End Class
