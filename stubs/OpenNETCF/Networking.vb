' Stand-in for OpenNETCF.Net.Networking, AdapterCollection and Adapter (Smart Device Framework), for
' the desktop: the device's WLAN card is played by this machine's network interface
' (System.Net.NetworkInformation). It is reported as wireless with a fixed good signal, because the
' client only talks to the server while a wireless adapter with a signal is there.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace OpenNETCF.Net

    ''' <summary>
    ''' Network adapters of the machine.
    ''' </summary>
    Public Class Networking

        ''' <summary>
        ''' Every interface that is up, not loopback and has an IPv4 address. When there is none, the
        ''' loopback interface stands in with 127.0.0.1.
        ''' </summary>
        Public Shared Function GetAdapters() As AdapterCollection
            Dim Adapters As New AdapterCollection
            Dim Loopback As NetworkInterface = Nothing
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If ni.NetworkInterfaceType = NetworkInterfaceType.Loopback Then
                    Loopback = ni
                ElseIf ni.OperationalStatus = OperationalStatus.Up Then
                    Dim ip As String = IPv4(ni)
                    If ip IsNot Nothing Then Adapters.Add(New Adapter(ni, ip))
                End If
            Next
            If Adapters.Count = 0 Then Adapters.Add(New Adapter(Loopback, "127.0.0.1"))
            Return Adapters
        End Function

        Private Shared Function IPv4(ByVal ni As NetworkInterface) As String
            For Each ua As UnicastIPAddressInformation In ni.GetIPProperties().UnicastAddresses
                If ua.Address.AddressFamily = AddressFamily.InterNetwork Then Return ua.Address.ToString()
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' The adapters GetAdapters found, in the order of the machine's interface list.
    ''' </summary>
    Public Class AdapterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Adapter)
    End Class

    ''' <summary>
    ''' One network adapter, read when GetAdapters runs.
    ''' </summary>
    Public Class Adapter
        ''' <summary>Signal strength reported for every adapter: good reception.</summary>
        Private Const FixedSignal As Integer = -55
        Private sIP As String
        Private bMac As Byte()
        Private sName As String

        ''' <param name="ni">The interface, or Nothing when the machine lists no loopback either.</param>
        Friend Sub New(ByVal ni As NetworkInterface, ByVal ip As String)
            sIP = ip
            If ni Is Nothing Then
                bMac = New Byte() {}
                sName = "lo"
            Else
                bMac = ni.GetPhysicalAddress().GetAddressBytes()
                sName = ni.Name
            End If
        End Sub

        Public ReadOnly Property CurrentIpAddress As String
            Get
                Return sIP
            End Get
        End Property

        ''' <summary>Hardware address; empty for the loopback interface.</summary>
        Public ReadOnly Property MacAddress As Byte()
            Get
                Return bMac
            End Get
        End Property

        ''' <summary>Always True: the interface plays the device's WLAN card.</summary>
        Public ReadOnly Property IsWireless As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property SignalStrengthInDecibels As Integer
            Get
                Return FixedSignal
            End Get
        End Property

        ''' <summary>There is no access point; the interface name is shown in its place.</summary>
        Public ReadOnly Property AssociatedAccessPoint As String
            Get
                Return sName
            End Get
        End Property
    End Class

End Namespace
