''' <summary>
''' Entry point on an STA thread, delegating all startup to AppGlobals.Startup.Main.
''' </summary>
Friend Module Program
    <STAThread()> _
    Sub Main()
        AppGlobals.Startup.Main()
    End Sub
End Module
