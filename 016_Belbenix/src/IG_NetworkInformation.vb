' Collects host name, domain name, a local IP address, a MAC address, a gateway address and a DNS
' server address once, in the constructor, and exposes them through read-only properties. Each
' network value comes from the first entry of the list the platform returns. Any lookup failure
' propagates out of the constructor, so no instance is created without all six values set.
Option Strict On
Option Explicit On

Imports System.Globalization.CultureInfo
Imports System.Net
Imports System.Net.NetworkInformation

Public Class IG_NetworkInformation

    ''' <summary>
    ''' These fields start as empty strings and are written only by the constructor.
    ''' </summary>
    Private mstr_HostName As String = ""
    Public ReadOnly Property Hostname() As String
        Get
            Hostname = mstr_HostName
        End Get
    End Property

    Private mstr_LoacalIPAddress As String = ""
    Public ReadOnly Property LocalIPAddress() As String
        Get
            LocalIPAddress = mstr_LoacalIPAddress
        End Get
    End Property

    Private mstr_DomainName As String = ""
    Public ReadOnly Property DomainName() As String
        Get
            DomainName = mstr_DomainName
        End Get
    End Property

    Private mstr_MACAddress As String = ""
    Public ReadOnly Property MACAddress() As String
        Get
            MACAddress = mstr_MACAddress
        End Get
    End Property

    Private mstr_GatewayIPAddress As String = ""
    Public ReadOnly Property GatewayIPAddress() As String
        Get
            GatewayIPAddress = mstr_GatewayIPAddress
        End Get
    End Property

    Private mstr_DNSIPAddress As String = ""
    Public ReadOnly Property DNSIPAddress() As String
        Get
            DNSIPAddress = mstr_DNSIPAddress
        End Get
    End Property

    Public Sub New()

        ' The first interface in GetAllNetworkInterfaces order supplies MAC, gateway and DNS; if
        ' it has no gateway or DNS entry, the (0) index throws and construction fails.
        ' LocalIPAddress uses the numeric Address property of the first resolved host address, so
        ' it holds a decimal number rather than dotted text.
        Try

            'required to ensure that programs behave the same on every computer
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")

            'Set locals
            Dim objIPGP As System.Net.NetworkInformation.IPGlobalProperties = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()

            'Get Host Name
            mstr_HostName = objIPGP.HostName

            'Get Domain Name
            mstr_DomainName = objIPGP.DomainName

            'Get Local IP Address
            mstr_LoacalIPAddress = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName()).AddressList(0).Address.ToString

            'Get the MAC Address
            mstr_MACAddress = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(0).GetPhysicalAddress().ToString

            'Get the gateway address
            mstr_GatewayIPAddress = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(0).GetIPProperties.GatewayAddresses(0).Address.ToString

            'Get the DNS server address
            mstr_DNSIPAddress = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(0).GetIPProperties.DnsAddresses(0).Address.ToString

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

End Class
