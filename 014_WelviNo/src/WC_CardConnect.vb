' Holds the values for card authorization/capture and refund calls, and the refund reply, as plain
' mutable objects. No method here builds, sends or parses a message: callers fill the request
' objects and read results back through the response object. Every field except the Integer
' ccgatewayid is a String with no initializer, so an unset value reads back as Nothing rather than
' an empty string. Nothing checks format, length or numeric content. The refund reply has one
' derived member, Succeeded, which is computed from respstat each time it is read.
Imports Belbenix_Helper

''' <summary>
''' Request shape for an auth/capture call. Each property is a direct getter and setter over one
''' private field, with no change notification or validation, unlike the WC_DataStructureBase
''' classes elsewhere in this document.
''' </summary>
Public Class WC_CardConnectAuthCaptureRequest

    'Request Fields
    Private m_ccgatewayid As Integer
    Private m_merchid As String
    Private m_accttype As String
    Private m_account As String
    Private m_expiry As String
    ''' <summary>
    ''' amount, like every other value here, is kept as text exactly as assigned. Any formatting,
    ''' such as decimal places or separators, must be done by the caller before setting it.
    ''' </summary>
    Private m_amount As String
    Private m_currency As String
    Private m_name As String
    Private m_address As String
    Private m_city As String
    Private m_region As String
    Private m_country As String
    Private m_phone As String
    Private m_postal As String
    Private m_email As String
    ''' <summary>
    ''' ecomind, cvv2 and the fields after it are stored verbatim. A caller that leaves one unset
    ''' passes Nothing on to whatever reads it.
    ''' </summary>
    Private m_ecomind As String
    Private m_cvv2 As String
    Private m_orderid As String
    Private m_track As String
    Private m_bankaba As String
    ''' <summary>
    ''' tokenize and capture are held as strings, not Booleans. Whatever text the caller assigns is
    ''' kept unchanged, so the reader of these objects decides which strings count as on or off.
    ''' </summary>
    Private m_tokenize As String
    Private m_termid As String
    Private m_capture As String
    Private m_authcode As String
    Private m_signature As String
    Private m_taxexempt As String
    Private m_invoiceid As String
    ''' <summary>
    ''' _profile uses a different prefix from the m_ fields but is read and written the same way.
    ''' </summary>
    Private _profile As String


    Public Property ccgatewayid() As Integer
        Get
            Return m_ccgatewayid
        End Get
        Set(ByVal value As Integer)
            m_ccgatewayid = value
        End Set
    End Property

    Public Property merchid() As String
        Get
            Return m_merchid
        End Get
        Set(ByVal value As String)
            m_merchid = value
        End Set
    End Property

    Public Property accttype() As String
        Get
            Return m_accttype
        End Get
        Set(ByVal value As String)
            m_accttype = value
        End Set
    End Property

    Public Property account() As String
        Get
            Return m_account
        End Get
        Set(ByVal value As String)
            m_account = value
        End Set
    End Property

    Public Property expiry() As String
        Get
            Return m_expiry
        End Get
        Set(ByVal value As String)
            m_expiry = value
        End Set
    End Property

    Public Property amount() As String
        Get
            Return m_amount
        End Get
        Set(ByVal value As String)
            m_amount = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return m_currency
        End Get
        Set(ByVal value As String)
            m_currency = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return m_name
        End Get
        Set(ByVal value As String)
            m_name = value
        End Set
    End Property

    Public Property address() As String
        Get
            Return m_address
        End Get
        Set(ByVal value As String)
            m_address = value
        End Set
    End Property

    Public Property city() As String
        Get
            Return m_city
        End Get
        Set(ByVal value As String)
            m_city = value
        End Set
    End Property

    Public Property region() As String
        Get
            Return m_region
        End Get
        Set(ByVal value As String)
            m_region = value
        End Set
    End Property

    Public Property country() As String
        Get
            Return m_country
        End Get
        Set(ByVal value As String)
            m_country = value
        End Set
    End Property

    Public Property phone() As String
        Get
            Return m_phone
        End Get
        Set(ByVal value As String)
            m_phone = value
        End Set
    End Property

    Public Property postal() As String
        Get
            Return m_postal
        End Get
        Set(ByVal value As String)
            m_postal = value
        End Set
    End Property

    Public Property email() As String
        Get
            Return m_email
        End Get
        Set(ByVal value As String)
            m_email = value
        End Set
    End Property

    Public Property ecomind() As String
        Get
            Return m_ecomind
        End Get
        Set(ByVal value As String)
            m_ecomind = value
        End Set
    End Property

    Public Property cvv2() As String
        Get
            Return m_cvv2
        End Get
        Set(ByVal value As String)
            m_cvv2 = value
        End Set
    End Property

    Public Property orderid() As String
        Get
            Return m_orderid
        End Get
        Set(ByVal value As String)
            m_orderid = value
        End Set
    End Property

    Public Property track() As String
        Get
            Return m_track
        End Get
        Set(ByVal value As String)
            m_track = value
        End Set
    End Property

    Public Property bankaba() As String
        Get
            Return m_bankaba
        End Get
        Set(ByVal value As String)
            m_bankaba = value
        End Set
    End Property

    Public Property tokenize() As String
        Get
            Return m_tokenize
        End Get
        Set(ByVal value As String)
            m_tokenize = value
        End Set
    End Property

    Public Property termid() As String
        Get
            Return m_termid
        End Get
        Set(ByVal value As String)
            m_termid = value
        End Set
    End Property

    Public Property capture() As String
        Get
            Return m_capture
        End Get
        Set(ByVal value As String)
            m_capture = value
        End Set
    End Property

    Public Property authcode() As String
        Get
            Return m_authcode
        End Get
        Set(ByVal value As String)
            m_authcode = value
        End Set
    End Property

    Public Property signature() As String
        Get
            Return m_signature
        End Get
        Set(ByVal value As String)
            m_signature = value
        End Set
    End Property

    Public Property taxexempt() As String
        Get
            Return m_taxexempt
        End Get
        Set(ByVal value As String)
            m_taxexempt = value
        End Set
    End Property

    Public Property invoiceid() As String
        Get
            Return m_invoiceid
        End Get
        Set(ByVal value As String)
            m_invoiceid = value
        End Set
    End Property

    ''' <summary>
    ''' The setter leaves out ByVal, which is the Visual Basic default, so it receives its value
    ''' exactly as the other setters do.
    ''' </summary>
    Public Property profile As String
        Get
            Return _profile
        End Get
        Set(value As String)
            _profile = value
        End Set
    End Property

End Class

''' <summary>
''' Refund request with four values. Like the auth/capture request, it carries ccgatewayid as an
''' Integer and everything else as unchecked text.
''' </summary>
Public Class WC_CardConnectRefundRequest
    Private m_ccgatewayid As Integer
    Private m_merchid As String
    Private m_amount As String
    Private m_retref As String


    Public Property ccgatewayid() As Integer
        Get
            Return m_ccgatewayid
        End Get
        Set(ByVal value As Integer)
            m_ccgatewayid = value
        End Set
    End Property

    Public Property merchid() As String
        Get
            Return m_merchid
        End Get
        Set(ByVal value As String)
            m_merchid = value
        End Set
    End Property

    Public Property amount() As String
        Get
            Return m_amount
        End Get
        Set(ByVal value As String)
            m_amount = value
        End Set
    End Property

    Public Property retref() As String
        Get
            Return m_retref
        End Get
        Set(ByVal value As String)
            m_retref = value
        End Set
    End Property

End Class

''' <summary>
''' The reply has no ccgatewayid, so a caller that needs to know which gateway answered must keep
''' that value from the matching request.
''' </summary>
Public Class WC_CardConnectRefundResponse
    Private m_merchid As String
    Private m_amount As String
    Private m_retref As String
    Private m_respcode As String
    Private m_respproc As String
    Private m_respstat As String
    Private m_resptext As String


    ''' <summary>
    ''' Succeeded is False only when respstat equals "C". For example, respstat "C" gives False,
    ''' while "A", an empty string or Nothing gives True, because in Visual Basic Nothing compares
    ''' equal to "" and so not equal to "C".
    ''' </summary>
    Public ReadOnly Property Succeeded() As Boolean
        Get
            ' This is the only status value tested. respcode, respproc and resptext play no part
            ' in the result.
            If respstat = "C" Then
                Return False
            End If
            Return True
        End Get
    End Property

    Public Property merchid() As String
        Get
            Return m_merchid
        End Get
        Set(ByVal value As String)
            m_merchid = value
        End Set
    End Property

    Public Property amount() As String
        Get
            Return m_amount
        End Get
        Set(ByVal value As String)
            m_amount = value
        End Set
    End Property

    Public Property retref() As String
        Get
            Return m_retref
        End Get
        Set(ByVal value As String)
            m_retref = value
        End Set
    End Property

    Public Property respcode() As String
        Get
            Return m_respcode
        End Get
        Set(ByVal value As String)
            m_respcode = value
        End Set
    End Property

    Public Property respproc() As String
        Get
            Return m_respproc
        End Get
        Set(ByVal value As String)
            m_respproc = value
        End Set
    End Property

    Public Property respstat() As String
        Get
            Return m_respstat
        End Get
        Set(ByVal value As String)
            m_respstat = value
        End Set
    End Property

    Public Property resptext() As String
        Get
            Return m_resptext
        End Get
        Set(ByVal value As String)
            m_resptext = value
        End Set
    End Property

End Class
