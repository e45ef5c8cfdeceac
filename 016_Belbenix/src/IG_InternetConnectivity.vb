' Offers shared connectivity checks. ConnectedToInternet reports True when at least one network
' interface other than loopback or tunnel adapters is up. It looks only at local adapter state and
' sends no traffic, so a LAN without internet access still counts.
Imports System.Net.NetworkInformation
Imports System.Threading
Imports System.Globalization

Public Class IG_InternetConnectivity

#Region "Constructors"
    Sub New()
        'This sub defines us and then defines us to the US as this causes havoc when saving to the database.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
#End Region

#Region "Shared Functions"

    Public Shared Function ConnectToWCApplicationServer() As Boolean
        Dim Request As Net.HttpWebRequest
        Dim Response As Net.HttpWebResponse
        Dim blnAvailable As Boolean = True

        Try
        Catch ex As Exception
            blnAvailable = False
        End Try
        Return blnAvailable
    End Function

    ''' <summary>
    ''' Returns False if listing the interfaces throws or no qualifying interface is up.
    ''' </summary>
    Public Shared Function ConnectedToInternet() As Boolean
        Dim blnConnected As Boolean = False

        Try
            Dim Interfaces() As NetworkInterface
            Interfaces = NetworkInterface.GetAllNetworkInterfaces()
            For Each i As NetworkInterface In Interfaces
                If i.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    If i.NetworkInterfaceType <> NetworkInterfaceType.Tunnel Then
                        If i.OperationalStatus = OperationalStatus.Up Then
                            blnConnected = True
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            blnConnected = False
        End Try

        Return blnConnected

    End Function
#End Region


End Class
