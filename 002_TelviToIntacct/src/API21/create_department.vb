' Holds the values for one create_department request and has the .NET XmlSerializer turn them into
' XML, which it does by reading each public property in turn. The class does no checks of its own.
' Every property except ignoreduplicates becomes a child element named after the property, and
' ignoreduplicates becomes an attribute on the create_department root element. A property left at
' Nothing is left out of the output, so a caller sets only the members it wants sent.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_department

    Private departmentidField As String

    Private titleField As String

    Private parentidField As String

    Private supervisoridField As String

    Private statusField As String

    Private externalidField As String

    ''' <summary>
    ''' Written as a customfields wrapper element that holds one customfield element per array
    ''' entry. If the array is Nothing, no wrapper is written at all.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As String

    ''' <summary>
    ''' Starts at false, which equals the DefaultValue on ignoreduplicates. The serializer leaves an
    ''' attribute out when it equals its default, so a new request carries no ignoreduplicates
    ''' attribute until the caller assigns another value.
    ''' </summary>
    Private ignoreduplicatesField As create_departmentIgnoreduplicates = create_departmentIgnoreduplicates.false

    '''<remarks/>
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property title() As String
        Get
            Return Me.titleField
        End Get
        Set(value As String)
            Me.titleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set(value As String)
            Me.parentidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property supervisorid() As String
        Get
            Return Me.supervisoridField
        End Get
        Set(value As String)
            Me.supervisoridField = value
        End Set
    End Property

    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(value As String)
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(value As String)
            Me.externalidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItem("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            ' Returns the stored array itself, not a copy. Changing its items after assignment
            ' changes what is later serialized.
            Return Me.customfieldsField
        End Get
        Set(value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property custtitle() As String
        Get
            Return Me.custtitleField
        End Get
        Set(value As String)
            Me.custtitleField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_departmentIgnoreduplicates.false)>
    Public Property ignoreduplicates() As create_departmentIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_departmentIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
