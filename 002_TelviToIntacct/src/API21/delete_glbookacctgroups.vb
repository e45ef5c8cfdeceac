' Holds a delete_glbookacctgroups request for XmlSerializer, with externalkey as the only
' attribute on the root.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_glbookacctgroups

    ''' <summary>
    ''' bookkey and acctgroupkey have no XmlAttribute, unlike the bookkey in delete_glbook, so both
    ''' are written as child elements. Leaving either at Nothing drops its element.
    ''' </summary>
    Private bookkeyField As String

    Private acctgroupkeyField As String

    ''' <summary>
    ''' Matches its DefaultValue, so the externalkey attribute is absent until a different value is
    ''' assigned.
    ''' </summary>
    Private externalkeyField As delete_glbookacctgroupsExternalkey = delete_glbookacctgroupsExternalkey.false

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
    Public Property acctgroupkey As String
        Get
            Return Me.acctgroupkeyField
        End Get
        Set(value As String)
            Me.acctgroupkeyField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_glbookacctgroupsExternalkey.false)>
    Public Property externalkey As delete_glbookacctgroupsExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_glbookacctgroupsExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
