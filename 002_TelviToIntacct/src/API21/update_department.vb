' Carries an update_department request for XmlSerializer. departmentid, set_nulls and externalkey
' become attributes on the root element. title, parentid, supervisorid, status and custtitle
' become child elements, and customfields becomes a wrapper of customfield items. Any member left
' at Nothing is omitted, so only the assigned fields travel in the request.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class update_department

    ''' <summary>
    ''' The element fields are declared before the attribute fields. Only the element declarations
    ''' affect child element order, since attributes sit on the start tag wherever they are
    ''' declared.
    ''' </summary>
    Private titleField As String

    Private parentidField As String

    Private supervisoridField As String

    Private statusField As String

    ''' <summary>
    ''' Written as a customfields wrapper with one customfield element per entry. A Nothing array
    ''' means no wrapper element.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As String

    ''' <summary>
    ''' Marked XmlAttribute below, so the department being updated is named on the update_department
    ''' start tag, not in a child element.
    ''' </summary>
    Private departmentidField As String

    ''' <summary>
    ''' Begins equal to its DefaultValue, so no set_nulls attribute is written until the caller
    ''' picks another value.
    ''' </summary>
    Private set_nullsField As update_departmentSet_nulls = update_departmentSet_nulls.false

    ''' <summary>
    ''' Also equal to its DefaultValue at start, which keeps externalkey out of the XML unless it is
    ''' changed.
    ''' </summary>
    Private externalkeyField As update_departmentExternalkey = update_departmentExternalkey.false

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
    <XmlArrayItem("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            ' Returns the stored array itself. Changing its items after assignment changes the
            ' next serialized output.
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
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_departmentSet_nulls.false)>
    Public Property set_nulls() As update_departmentSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(value As update_departmentSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_departmentExternalkey.false)>
    Public Property externalkey() As update_departmentExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_departmentExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
