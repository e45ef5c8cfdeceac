' Holds a delete_glbooklocations request, with bookkey and locationid written by XmlSerializer as
' child elements. externalkey is written as an attribute of the root.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_glbooklocations

    ''' <summary>
    ''' Both keys are plain child elements. Nothing here checks that they are filled in, and a
    ''' Nothing value omits the element.
    ''' </summary>
    Private bookkeyField As String

    Private locationidField As String

    ''' <summary>
    ''' Equal to its DefaultValue at start, so externalkey is not written until it is changed.
    ''' </summary>
    Private externalkeyField As delete_glbooklocationsExternalkey = delete_glbooklocationsExternalkey.false

    '''<remarks/>
    Public Property bookkey As String
        Get
            Return Me.bookkeyField
        End Get
        Set(value As String)
            Me.bookkeyField = value
        End Set
    End Property

    '''<remarks/>
    Public Property locationid As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_glbooklocationsExternalkey.false)>
    Public Property externalkey As delete_glbooklocationsExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_glbooklocationsExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
