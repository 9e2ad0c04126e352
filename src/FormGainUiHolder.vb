''' <summary>
''' GainUiForm instance held WithEvents so handlers in other modules can attach to its events.
''' </summary>
Module FormGainUiHolder
    Public WithEvents FormGainUI As GainUiForm
End Module
