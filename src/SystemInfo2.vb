''' <summary>
''' Machine details for SystemInfo without WMI: the computer-system values are read from the
''' environment, and a property this machine cannot give raises ArgumentException.
''' </summary>
Public NotInheritable Class SystemInfo2

    Public Function GetWmiValue(ByVal propertyName As String) As String
        Select Case propertyName.ToLowerInvariant()
            Case "name", "csname", "dnshostname"
                Return Environment.MachineName
            Case "username"
                Return Environment.UserName
            Case "domain"
                Return Environment.UserDomainName
            Case "numberofprocessors", "numberoflogicalprocessors"
                Return Environment.ProcessorCount.ToString()
        End Select
        Throw New ArgumentException("Unknown computer-system property: " & propertyName)
    End Function

    Public Function GetProcessorSerial() As String
        Dim id As String = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
        If String.IsNullOrEmpty(id) AndAlso IO.File.Exists("/proc/cpuinfo") Then
            For Each line As String In IO.File.ReadAllLines("/proc/cpuinfo")
                If line.StartsWith("model name") OrElse line.StartsWith("Serial") Then
                    Return line.Substring(line.IndexOf(":"c) + 1).Trim()
                End If
            Next
        End If
        Return If(id, String.Empty)
    End Function
End Class
