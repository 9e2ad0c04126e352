''' <summary>
''' Outcome of a trial check (TrialLicense.ValidateLoadState / ValidateSaveState).
''' </summary>
Public Enum TrialStatus
    ic_Is_NotFile = 0
    ic_NotExpired = 1
    ic_Expired = 2
    ic_NoConnection = 3
    ic_ExpDateEx_NoInternet = 4
    ic_NoMoreUsesEx_CountError = 5
    ic_Grace_Is_More = 6
    ic_Grace_Is_Zero = 7
End Enum

''' <summary>
''' Outcome of one licence-server call.
''' </summary>
Public Enum DbResult
    LoadLimit_Success = 0
    LoadLimit_NoInternet = 1
    LoadLimit_GenericReturn = 2
End Enum

''' <summary>
''' This machine's details that the trial check sends to the licence server. Only what the machine
''' itself knows is read; no outside service is asked, so the public address stays empty.
''' </summary>
Public NotInheritable Class LicenseInfo
    Private _privateIP As String = String.Empty
    Private _hardwareId As String = String.Empty

    Public Sub New()
        For Each nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If nic.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up AndAlso nic.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback Then
                If _hardwareId.Length = 0 Then
                    _hardwareId = nic.GetPhysicalAddress().ToString()
                End If
                For Each addr As System.Net.NetworkInformation.UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                    If _privateIP.Length = 0 AndAlso addr.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                        _privateIP = addr.Address.ToString()
                    End If
                Next
            End If
        Next
    End Sub

    Public Function CheckInternetConnection() As Boolean
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    Public Function CheckingPrivateIP() As String
        Return _privateIP
    End Function

    Public Function CheckingPublicIP() As String
        Return String.Empty
    End Function

    Public Function HardwareId() As String
        Return _hardwareId
    End Function

    Public Function Company() As String
        Return String.Empty
    End Function

    Public Function Location() As String
        Return String.Empty
    End Function

    Public Function PhoneNumber() As String
        Return String.Empty
    End Function
End Class
