' Describes a delete_department request made only of attributes. departmentid and externalkey are
' written on an empty delete_department element by XmlSerializer.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_department

    Private departmentidField As String

    ''' <summary>
    ''' Kept equal to its DefaultValue, so externalkey is written only once given another value. If
    ''' departmentid is Nothing, its attribute is dropped too.
    ''' </summary>
    Private externalkeyField As delete_departmentExternalkey = delete_departmentExternalkey.false

    '''<remarks/>
    <XmlAttribute()>
    Public Property departmentid As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_departmentExternalkey.false)>
    Public Property externalkey As delete_departmentExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_departmentExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
