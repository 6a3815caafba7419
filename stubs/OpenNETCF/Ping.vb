' Stand-in for OpenNETCF.Net.NetworkInformation.Ping, PingReply and IPStatus (Smart Device Framework),
' for the desktop: the echo request is sent by System.Net.NetworkInformation.Ping.
Namespace OpenNETCF.Net.NetworkInformation

    ''' <summary>
    ''' Result of an echo request. The values are those of System.Net.NetworkInformation.IPStatus;
    ''' any other status keeps its number.
    ''' </summary>
    Public Enum IPStatus
        Unknown = -1
        Success = 0
        DestinationNetworkUnreachable = 11002
        DestinationHostUnreachable = 11003
        TimedOut = 11010
    End Enum

    ''' <summary>
    ''' Answer to one echo request.
    ''' </summary>
    Public Class PingReply
        Private eStatus As IPStatus

        Friend Sub New(ByVal Status As IPStatus)
            eStatus = Status
        End Sub

        Public ReadOnly Property Status As IPStatus
            Get
                Return eStatus
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Sends ICMP echo requests. A host that cannot be resolved throws, as on the device.
    ''' </summary>
    Public Class Ping
        Private MyPing As New System.Net.NetworkInformation.Ping

        ''' <param name="timeout">Milliseconds to wait for the answer.</param>
        Public Function Send(ByVal hostNameOrAddress As String, ByVal timeout As Integer) As PingReply
            Return New PingReply(CType(CInt(MyPing.Send(hostNameOrAddress, timeout).Status), IPStatus))
        End Function
    End Class

End Namespace
