' Stand-in for wininet.dll's InternetGetConnectedState, which can't be had outside Windows.
Imports System.Net.NetworkInformation

Public Class NativeMethods

    <Flags()>
    Public Enum ConnectionState As Integer
        INTERNET_CONNECTION_LAN = &H2
    End Enum

    ''' <summary>
    ''' True, with the LAN flag, when this machine has a network interface that is up. The loopback
    ''' interface counts, whose state Mono reports as Unknown: the icon-search stand-in listens there.
    ''' </summary>
    Public Shared Function InternetGetConnectedState(ByRef lpdwFlags As ConnectionState, ByVal dwReserved As Integer) As Boolean
        lpdwFlags = 0
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If adapter.OperationalStatus = OperationalStatus.Up OrElse
               adapter.NetworkInterfaceType = NetworkInterfaceType.Loopback Then
                lpdwFlags = ConnectionState.INTERNET_CONNECTION_LAN
                Return True
            End If
        Next
        Return False
    End Function

End Class
