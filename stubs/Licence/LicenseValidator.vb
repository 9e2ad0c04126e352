' Stand-in for the licence server's key validator (LicenseValidator), which no registry serves.
' This stand-in has issued no key, so it refuses every key: an empty key for its length, any
' other key as one it does not know. The trial stays in force.
Public NotInheritable Class LicenseValidator

    Public Enum ValidationResult
        None = 0
        SuccessfulRegistarion
        InvalidCodeLength
        InvalidCodeStructure
        WrongCheckSumDigit
        InvalidPrivateCodeStructure
        InvalidProfileNumber
        WrongVersionCode
        RegistrationOnFake
    End Enum

    Private ReadOnly _keyCode As String

    Public Sub New(ByVal productCode As Integer, ByVal serialNumber As Integer, ByVal keyCode As String)
        _keyCode = If(keyCode, String.Empty)
    End Sub

    Public Function RegisterCode() As ValidationResult
        If _keyCode.Length = 0 Then
            Return ValidationResult.InvalidCodeLength
        End If
        Return ValidationResult.InvalidCodeStructure
    End Function

End Class
