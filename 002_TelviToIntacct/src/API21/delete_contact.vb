' Describes a delete_contact request that has no child elements. XmlSerializer writes both
' contactname and externalkey as attributes on an otherwise empty delete_contact element.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_contact

    Private contactnameField As String

    ''' <summary>
    ''' Defaults to false, matching its DefaultValue, so externalkey is left off unless set. A
    ''' Nothing contactname leaves that attribute off as well.
    ''' </summary>
    Private externalkeyField As delete_contactExternalkey = delete_contactExternalkey.false

    '''<remarks/>
    <XmlAttribute()>
    Public Property contactname As String
        Get
            Return Me.contactnameField
        End Get
        Set(value As String)
            Me.contactnameField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_contactExternalkey.false)>
    Public Property externalkey As delete_contactExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_contactExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
