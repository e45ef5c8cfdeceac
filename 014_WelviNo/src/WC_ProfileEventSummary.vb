''' <summary>
''' Plain summary row for one event entry: a type label, the sign-up id, the event id and name, the
''' date as text, attendance, the invoice number and a paid flag. Unlike the other records, it does
''' not inherit WC_DataStructureBase and raises no change notifications. Its properties are simple
''' get and set wrappers over the fields.
''' </summary>
Public Class WC_ProfileEventSummary

    ''' <summary>
    ''' Type is free text; no set of allowed values is enforced here.
    ''' </summary>
    Private _Type As String = ""
    Private _Id As Int32 = 0 'event signup id
    Private _EventId As Int32 = 0
    Private _EventName As String = ""
    ''' <summary>
    ''' EventDate is a string, not a Date. Its default is the construction-day date converted with
    ''' CStr, which formats it in the current culture, so reading it back as a date must use that
    ''' same culture.
    ''' </summary>
    Private _EventDate As String = CStr(Date.Today)
    Private _Attended As Boolean = False
    ''' <summary>
    ''' HasAttendees and Attended are independent flags; neither is derived from the other or from
    ''' any count.
    ''' </summary>
    Private _HasAttendees As Boolean = False
    ''' <summary>
    ''' InvoiceNum starts at 0, and this class gives 0 no other meaning.
    ''' </summary>
    Private _InvoiceNum As Int32 = 0
    Private _Paid As Boolean = False

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal Value As String)
            _Type = Value
        End Set
    End Property

    Public Property Id() As Int32
        Get
            Return _Id
        End Get
        Set(ByVal Value As Int32)
            _Id = Value
        End Set
    End Property

    Public Property EventId() As Int32
        Get
            Return _EventId
        End Get
        Set(ByVal Value As Int32)
            _EventId = Value
        End Set
    End Property

    Public Property EventName() As String
        Get
            Return _EventName
        End Get
        Set(ByVal Value As String)
            _EventName = Value
        End Set
    End Property

    Public Property EventDate() As String
        Get
            Return _EventDate
        End Get
        Set(ByVal Value As String)
            _EventDate = Value
        End Set
    End Property

    Public Property Attended() As Boolean
        Get
            Return _Attended
        End Get
        Set(ByVal Value As Boolean)
            _Attended = Value
        End Set
    End Property

    Public Property HasAttendees() As Boolean
        Get
            Return _HasAttendees
        End Get
        Set(ByVal Value As Boolean)
            _HasAttendees = Value
        End Set
    End Property

    Public Property InvoiceNum() As Int32
        Get
            Return _InvoiceNum
        End Get
        Set(ByVal Value As Int32)
            _InvoiceNum = Value
        End Set
    End Property

    Public Property Paid() As Boolean
        Get
            Return _Paid
        End Get
        Set(ByVal Value As Boolean)
            _Paid = Value
        End Set
    End Property

End Class
