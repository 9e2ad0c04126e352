''' <summary>
''' Gives module-level access to the application's default My.MySettings instance.
''' </summary>
<HideModuleName(), DebuggerNonUserCode()>
Friend Module SettingsAccessor2

    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module
