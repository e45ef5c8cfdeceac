' Exposes the server addresses under a second set of names: each QuadaTix_ property has no storage
' of its own and passes its get and set straight through to the BelbeNix_Server_ member with the
' same suffix. Both names therefore share one value, and assigning either is seen at once through
' the other. Nothing is checked, trimmed or defaulted on the way.
Partial Public Class WC_ApplicationManager

    ' The desktop client's web service proxies read their addresses under these names; they are
    ' the server addresses the settings load into the BelbeNix_Server_* properties.

    Public Property QuadaTix_ETWebService_Interface As String
        Get
            ' Returns whatever the BelbeNix_Server_ member holds at the moment of the call; no
            ' fallback address is substituted here.
            Return BelbeNix_Server_ETWebService_Interface
        End Get
        Set(value As String)
            BelbeNix_Server_ETWebService_Interface = value
        End Set
    End Property

    Public Property QuadaTix_net_authorize_api_Service As String
        Get
            Return BelbeNix_Server_net_authorize_api_Service
        End Get
        Set(value As String)
            BelbeNix_Server_net_authorize_api_Service = value
        End Set
    End Property

    Public Property QuadaTix_wsReports_EVRATOR_Reports As String
        Get
            Return BelbeNix_Server_wsReports_EVRATOR_Reports
        End Get
        Set(value As String)
            BelbeNix_Server_wsReports_EVRATOR_Reports = value
        End Set
    End Property

    ''' <summary>
    ''' The plain, _2 and _3 CapWiz names map to three separate backing members, so setting one of
    ''' them leaves the other two unchanged.
    ''' </summary>
    Public Property QuadaTix_ws_CapWiz_2_capwizxc As String
        Get
            Return BelbeNix_Server_ws_CapWiz_2_capwizxc
        End Get
        Set(value As String)
            BelbeNix_Server_ws_CapWiz_2_capwizxc = value
        End Set
    End Property

    Public Property QuadaTix_ws_CapWiz_3_capwizxc As String
        Get
            Return BelbeNix_Server_ws_CapWiz_3_capwizxc
        End Get
        Set(value As String)
            BelbeNix_Server_ws_CapWiz_3_capwizxc = value
        End Set
    End Property

    Public Property QuadaTix_ws_WCExternalService_WCExternalService As String
        Get
            Return BelbeNix_Server_ws_WCExternalService_WCExternalService
        End Get
        Set(value As String)
            BelbeNix_Server_ws_WCExternalService_WCExternalService = value
        End Set
    End Property

    Public Property QuadaTix_ws_WCInternalService_WCInternalService As String
        Get
            Return BelbeNix_Server_ws_WCInternalService_WCInternalService
        End Get
        Set(value As String)
            BelbeNix_Server_ws_WCInternalService_WCInternalService = value
        End Set
    End Property

    Public Property QuadaTix_ws_WCWebControlServices_WCWebControlService As String
        Get
            Return BelbeNix_Server_ws_WCWebControlServices_WCWebControlService
        End Get
        Set(value As String)
            BelbeNix_Server_ws_WCWebControlServices_WCWebControlService = value
        End Set
    End Property

    Public Property QuadaTix_ws_CapWiz_capwizxc As String
        Get
            Return BelbeNix_Server_ws_CapWiz_capwizxc
        End Get
        Set(value As String)
            BelbeNix_Server_ws_CapWiz_capwizxc = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same pass-through as the others, so the stored text reaches the proxy exactly as it
    ''' was set.
    ''' </summary>
    Public Property QuadaTix_ws_ZipCode_USZip As String
        Get
            Return BelbeNix_Server_ws_ZipCode_USZip
        End Get
        Set(value As String)
            BelbeNix_Server_ws_ZipCode_USZip = value
        End Set
    End Property

End Class
