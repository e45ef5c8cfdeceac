' Holds the credentials and endpoint URL for an Authorize.Net SOAP service and hands out proxy
' objects already configured from them. Callers set Username, TransactionKey and APIURL first.
' Each read of MerchantAuthentication or Service then builds a new object from the current field
' values, so a later property change never reaches an object that was already handed out.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class IG_AuthNetSoapAPIUtilities

    Sub New()
        ' Switches the calling thread's culture to en-US, not just this object's, so number and
        ' date formatting on that thread follows US rules from here on.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

#Region "Authorization and Service Properties"
    'Authorization
    Private mstr_Username As String = ""
    Private mstr_TransactionKey As String = ""
    Private mstr_APIURL As String = ""

    ''' <summary>
    ''' User Name For Authorization
    ''' </summary>
    Public Property Username() As String
        Get
            Username = mstr_Username
        End Get
        Set(ByVal value As String)
            mstr_Username = value
        End Set
    End Property

    ''' <summary>
    ''' Transaction Key For Authorization
    ''' </summary>
    Public Property TransactionKey() As String
        Get
            TransactionKey = mstr_TransactionKey
        End Get
        Set(ByVal value As String)
            mstr_TransactionKey = value
        End Set
    End Property

    ''' <summary>
    ''' URL Of Service
    ''' </summary>
    Public Property APIURL() As String
        Get
            APIURL = mstr_APIURL
        End Get
        Set(ByVal value As String)
            mstr_APIURL = value
        End Set
    End Property

    Dim m_Auth As New ws_AuthorizeNetServiceAPI.MerchantAuthenticationType

    ''' <summary>
    ''' Merchant Auth
    ''' </summary>
    Public ReadOnly Property MerchantAuthentication() As ws_AuthorizeNetServiceAPI.MerchantAuthenticationType
        Get
            ' A new object on every read means a caller's earlier copy keeps the credentials it
            ' was built with.
            m_Auth = New ws_AuthorizeNetServiceAPI.MerchantAuthenticationType
            m_Auth.name = mstr_Username
            m_Auth.transactionKey = mstr_TransactionKey
            MerchantAuthentication = m_Auth
        End Get
    End Property

    Dim m_Service As New ws_AuthorizeNetServiceAPI.Service
    ''' <summary>
    ''' Service Access
    ''' </summary>
    Public ReadOnly Property Service() As ws_AuthorizeNetServiceAPI.Service
        Get
            m_Service = New ws_AuthorizeNetServiceAPI.Service
            m_Service.Url = mstr_APIURL
            Service = m_Service
        End Get
    End Property
#End Region

End Class
