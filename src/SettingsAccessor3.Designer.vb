Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module SettingsAccessor3

    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function
End Module
