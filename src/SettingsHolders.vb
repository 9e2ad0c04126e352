''' <summary>
''' Four modules each expose a Settings function returning the same My.MySettings.Default instance,
''' so every holder reads and writes one shared settings object; HideModuleName lets callers omit
''' the module name.
''' </summary>
<HideModuleName(), DebuggerNonUserCode()> _
Friend Module SettingsHolder

    Friend Function Settings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module

<DebuggerNonUserCode(), HideModuleName()> _
Friend Module PrintSettingsHolder

    Friend Function Settings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module

<HideModuleName(), DebuggerNonUserCode()> _
Friend Module AudioSettingsHolder

    Friend Function Settings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module

<HideModuleName(), DebuggerNonUserCode()> _
Friend Module GainSettingsHolder

    Friend Function Settings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module
