' Describes a delete_glbook request as an empty delete_glbook element. Its bookkey and externalkey
' properties are both written by XmlSerializer as attributes.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_glbook

    Private bookkeyField As String

    ''' <summary>
    ''' Externalkey stays out of the XML while it equals the false default. A Nothing bookkey
    ''' likewise produces no bookkey attribute.
    ''' </summary>
    Private externalkeyField As delete_glbookExternalkey = delete_glbookExternalkey.false

    '''<remarks/>
    <XmlAttribute()>
    Public Property bookkey As String
        Get
            Return Me.bookkeyField
        End Get
        Set(value As String)
            Me.bookkeyField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_glbookExternalkey.false)>
    Public Property externalkey As delete_glbookExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_glbookExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
