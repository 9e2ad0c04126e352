Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Module SettingsModule

    ''' <summary>
    ''' This returns the shared default instance, so every caller reads and writes the same
    ''' settings.
    ''' </summary>
    Friend Function GetSettings() As Global.Mp3TagExpress.My.MySettings
        Return Global.Mp3TagExpress.My.MySettings.Default
    End Function
End Module
