' Wraps a SecureString with editing methods, a plain-text export, and a round trip through bytes
' encrypted with ProtectedData under the current Windows user's scope and a fixed entropy. Bytes
' from ToProtectedBytes can be passed to the byte-array constructor to rebuild the same text, as
' long as the same user and entropy are used. Every edit method except SetText raises
' SecureStringChanged after the change. Temporary plaintext strings and byte buffers are
' overwritten after use where possible, through TryWipeString. After Dispose the wrapped
' SecureString is Nothing, so any member that touches it throws NullReferenceException.
Imports System.Security.Cryptography
Imports System.Security
Imports System.Runtime.InteropServices

<Serializable> _
Public NotInheritable Class SimpleSecureString
    Implements IDisposable

    ''' <summary>
    ''' Serialization skips this field, so a deserialized instance holds Nothing here and every
    ''' member that uses the wrapped string fails.
    ''' </summary>
    <NonSerialized> _
    Private mSecureString As SecureString

    ''' <summary>
    ''' Overwrites memory in place; TryWipeString uses it on a pinned string's characters, and the
    ''' length argument is in bytes, not characters.
    ''' </summary>
    Private Declare Unicode Sub RtlZeroMemory Lib "kernel32.dll" (ByVal dst As IntPtr, ByVal length As Integer)

#Region "Constructors &c"

    Public Sub New()
        mSecureString = New SecureString()
    End Sub

    ''' <summary>
    ''' Copying means the caller can dispose or change its own SecureString without affecting this
    ''' instance.
    ''' </summary>
    Public Sub New(ByVal psecstr As SecureString)
        mSecureString = psecstr.Copy()
    End Sub

    Public Sub New(ByVal pstr As String)
        mSecureString = New SecureString()
        ' SetText raises no event, and no handler could be attached yet anyway.
        SetText(pstr)
    End Sub

    ''' <summary>
    ''' Both Protect and Unprotect use this entropy, so bytes saved with one value can only be read
    ''' back with the same value; changing the text makes stored bytes undecryptable.
    ''' </summary>
    Shared sEntropy() As Byte = Text.Encoding.Unicode.GetBytes("Hi mencle pampalino o dan'l ble" & _
            "ma ngka: El dominus's vobiscum. Voorwerp Orde  Kangkung ra pakai minyak atanapi s" & _
            "amin.")

    Public Sub New(ByVal pencrypted() As Byte)
        mSecureString = New SecureString()
        ' Throws CryptographicException when the data was protected by another user or with
        ' different entropy.
        Dim bstr() As Byte = ProtectedData.Unprotect(pencrypted, sEntropy, DataProtectionScope.CurrentUser)
        Dim sstr As String = Text.Encoding.Unicode.GetString(bstr)
        ' The decrypted bytes are cleared once the string holds its own copy of the text.
        For byteIdx As Integer = 0 To bstr.Length - 1
            bstr(byteIdx) = CByte(0)
        Next
        ' Pinning keeps the GC from moving the string while its characters are copied and then
        ' overwritten.
        Dim gch As GCHandle = GCHandle.Alloc(sstr, GCHandleType.Pinned)
        SetText(sstr)
        If String.IsInterned(sstr) Is Nothing Then TryWipeString(sstr)
        gch.Free()
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ReleaseResources(True)
    End Sub

    ''' <summary>
    ''' Setting the field to Nothing turns a second call into a no-op.
    ''' </summary>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If disposing Then System.GC.SuppressFinalize(Me)
        If mSecureString IsNot Nothing Then
            mSecureString.Dispose()
            mSecureString = Nothing
        End If
    End Sub

#End Region

    ' Zero-out the memory holding a string to eliminate an encryption key from strings
    ' that are not interned (interned strings can't be cleaned up.)
    Public Shared Function TryWipeString(ByRef ps As String) As Boolean

        ' Interned strings can't be cleaned up
        If String.IsInterned(ps) IsNot Nothing Then Return False

        ' Overwrite the characters of a string that isn't interned
        Dim wipeHandle As GCHandle = GCHandle.Alloc(ps, GCHandleType.Pinned)
        Try
            ' Each UTF-16 character takes two bytes, so an 8-character string clears 16 bytes; the
            ' caller's string keeps its length but holds only zero characters afterwards.
            RtlZeroMemory(wipeHandle.AddrOfPinnedObject(), ps.Length * 2)
        Finally
            wipeHandle.Free()
        End Try

        ' True is returned only on the path that actually overwrote the string.
        Return True
    End Function


#Region "Public "

    Public Function GetLength() As Integer
        Return mSecureString.Length
    End Function

    Public Sub SetText(ByVal pstr As String)
        ' Clear comes first so the new text replaces the old content instead of being appended; an
        ' empty pstr leaves the content empty.
        mSecureString.Clear()
        For Each c As Char In pstr
            mSecureString.AppendChar(c)
        Next
    End Sub

    Public Sub Append(ByVal c As Char)
        mSecureString.AppendChar(c)
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    Public Sub Insert(ByVal ptr As Integer, ByVal c As Char)
        mSecureString.InsertAt(ptr, c)
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    Public Sub ReplaceAt(ByVal ptr As Integer, ByVal c As Char)
        mSecureString.SetAt(ptr, c)
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    Public Sub RemoveAt(ByVal ptr As Integer)
        mSecureString.RemoveAt(ptr)
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Removes len characters at ptr, then inserts pstr one character at a time while advancing
    ''' ptr. For "abcdef", ptr 1, len 2 and "XYZ": removal gives "adef", and the inserts give
    ''' "aXdef", "aXYdef", "aXYZdef". A len of zero or less removes nothing, and only one event is
    ''' raised.
    ''' </summary>
    Public Sub ReplaceRange(ByVal pstr As String, ByVal ptr As Integer, ByVal len As Integer)
        For x As Integer = 0 To len - 1
            mSecureString.RemoveAt(ptr)
        Next
        For Each c As Char In pstr
            mSecureString.InsertAt(ptr, c)
            ptr += 1
        Next
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    Public Sub Clear()
        mSecureString.Clear()
        OnSecureStringChanged(EventArgs.Empty)
    End Sub

    Public Function IsReadOnly() As Boolean
        Return mSecureString.IsReadOnly()
    End Function

    Public Sub MakeReadOnly()
        ' After this call, every edit method throws InvalidOperationException from SecureString.
        mSecureString.MakeReadOnly()
    End Sub

    Public Function GetCopy() As SecureString
        Return mSecureString.Copy()
    End Function

    Public Overloads Function ToPlainString() As String
        ' The unmanaged BSTR is zeroed and freed in Finally, but the managed string it returns is
        ' not cleared here.
        Dim bstr As IntPtr = Marshal.SecureStringToBSTR(mSecureString)
        Try
            Dim pstr As String
            pstr = Marshal.PtrToStringBSTR(bstr)
            Return pstr
        Finally
            Marshal.ZeroFreeBSTR(bstr)
        End Try
    End Function

    ' Retrieve an encrypted array of bytes
    Public Function ToProtectedBytes() As Byte()
        Dim pstr As String = ToPlainString()
        ' The string is pinned before it is encoded, so it stays in place until TryWipeString
        ' overwrites it.
        Dim gch As GCHandle = GCHandle.Alloc(pstr, GCHandleType.Pinned)
        Dim bstr() As Byte = Text.Encoding.Unicode.GetBytes(pstr)
        ' The result is the input accepted by the byte-array constructor.
        Dim destr() As Byte = ProtectedData.Protect(bstr, sEntropy, DataProtectionScope.CurrentUser)
        For byteIdx As Integer = 0 To bstr.Length - 1
            bstr(byteIdx) = CByte(0)
        Next
        If String.IsInterned(pstr) Is Nothing Then TryWipeString(pstr)
        gch.Free()
        Return destr
    End Function

#End Region

#Region "Events and Delegates"

    Public Delegate Sub SecureStringChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Raised by Append, Insert, ReplaceAt, RemoveAt, ReplaceRange and Clear, but not by SetText,
    ''' the constructors or MakeReadOnly.
    ''' </summary>
    Public Event SecureStringChanged As SecureStringChangedHandler

    Protected Sub OnSecureStringChanged(ByVal e As EventArgs)
        RaiseEvent SecureStringChanged(Me, e)
    End Sub

#End Region

End Class
