''' <summary>
''' Holds one shared GainUiForm reference that callers store and read through the setter and getter.
''' </summary>
Module FormGainUiHolder
    Public WithEvents FormGainUI As GainUiForm

    Public Function GetFormGainUI() As GainUiForm
        Return FormGainUI
    End Function

    Public Sub SetFormGainUI(ByVal value As GainUiForm)
        FormGainUI = value
    End Sub
End Module
