<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module SettingsProvider

    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module
