''' <summary>
''' Holds a person's name both as one whole string and as separate parts (first, last, middle
''' initial, prefix, suffix), alongside ReportName and ASF, each as an independent string property.
''' Nothing here splits Name into the parts or joins the parts back together, so callers must fill
''' them in and keep them consistent. Unlike the other classes in this set, it has no base class and
''' raises no change notification.
''' </summary>
Public Class WC_NameObject
    ''' <summary>
    ''' Backs the Name property. Every field starts as an empty string, so getters return "" until
    ''' set, but the setters accept Nothing and will then return it.
    ''' </summary>
    Private mstr_SourceName As String = ""
    Private mstr_FirstName As String = ""
    Private mstr_LastName As String = ""
    Private mstr_Mi As String = ""
    Private mstr_Prefix As String = ""
    Private mstr_Suffix As String = ""
    Private mstr_ReportName As String = ""
    Private mstr_ASF As String = ""

    Public Property Name() As String
        Get
            Return mstr_SourceName
        End Get
        Set(ByVal value As String)
            mstr_SourceName = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mstr_FirstName
        End Get
        Set(ByVal value As String)
            mstr_FirstName = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstr_LastName
        End Get
        Set(ByVal value As String)
            mstr_LastName = value
        End Set
    End Property

    Public Property Mi() As String
        Get
            Return mstr_Mi
        End Get
        Set(ByVal value As String)
            mstr_Mi = value
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal value As String)
            mstr_Prefix = value
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal value As String)
            mstr_Suffix = value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return mstr_ReportName
        End Get
        Set(ByVal value As String)
            mstr_ReportName = value
        End Set
    End Property
    Public Property ASF() As String
        Get
            Return mstr_ASF
        End Get
        Set(ByVal value As String)
            mstr_ASF = value
        End Set
    End Property
End Class
