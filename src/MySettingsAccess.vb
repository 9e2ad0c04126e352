''' <summary>
''' Exposes the application's default settings instance as Settings, reachable without naming the
''' module.
''' </summary>
<Global.Microsoft.VisualBasic.HideModuleName(), Global.System.Diagnostics.DebuggerNonUserCode()>
Friend Module MySettingsAccess
    Friend ReadOnly Property Settings() As My.MySettings
        Get
            Return My.MySettings.Default
        End Get
    End Property
End Module
