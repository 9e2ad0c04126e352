' The test run opens its connection to the display before any test starts, so the first window a
' test opens, on whichever thread, finds the display already open.
<Assembly: TestFramework("Mp3TagExpress.Tests.DisplayFirst", "Mp3TagExpress.Tests")>

Public Class DisplayFirst
    Inherits Xunit.Sdk.XunitTestFramework

    Public Sub New(ByVal messageSink As Xunit.Abstractions.IMessageSink)
        MyBase.New(messageSink)
        Using c As New Control()
            c.CreateControl()
        End Using
    End Sub

End Class
