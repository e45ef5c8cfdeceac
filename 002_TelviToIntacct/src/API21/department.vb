' Models one department record that XmlSerializer reads and writes. Each property maps to a child
' element of the same name. The constructor gives five of the six strings a starting value of "",
' which decides whether they appear in the output when unset. The create_glbook class embeds this
' same type as its department member.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class department
    ''' <summary>
    ''' Sets five strings to "" so that, when never assigned, they serialize as empty elements
    ''' rather than being dropped. XmlSerializer runs this constructor before reading, so an element
    ''' missing from the input leaves its property as "" rather than Nothing. departmentid is not
    ''' initialized here, so it alone stays Nothing and is omitted when unset.
    ''' </summary>
    Public Sub New()
        Me.title = ""
        Me.parentid = ""
        Me.supervisorid = ""
        Me.whenmodified = ""
        Me.status = ""
    End Sub

    Private departmentidField As String

    Private _title As String
    Private _parentid As String
    Private _supervisorid As String
    Private _whenmodified As String
    Private _status As String

    '''<remarks/>
    Public Property departmentid() As String

        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    ''' <summary>
    ''' The XmlElement names fix the XML names independently of the property names. Renaming one of
    ''' these properties would leave its element name unchanged.
    ''' </summary>
    <XmlElement("title")>
    Public Property title As String
        Get
            Return _title
        End Get
        Set
            _title = Value
        End Set
    End Property

    <XmlElement("parentid")>
    Public Property parentid As String
        Get
            Return _parentid
        End Get
        Set
            _parentid = Value
        End Set
    End Property

    <XmlElement("supervisorid")>
    Public Property supervisorid As String
        Get
            Return _supervisorid
        End Get
        Set
            _supervisorid = Value
        End Set
    End Property

    <XmlElement("whenmodified")>
    Public Property whenmodified As String
        Get
            Return _whenmodified
        End Get
        Set
            _whenmodified = Value
        End Set
    End Property

    <XmlElement("status")>
    Public Property status As String
        Get
            Return _status
        End Get
        Set
            _status = Value
        End Set
    End Property
End Class
End Namespace
