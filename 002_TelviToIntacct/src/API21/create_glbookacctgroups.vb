' Holds the two keys of a create_glbookacctgroups request. XmlSerializer writes bookkey and
' acctgroupkey as child elements of those names, and ignoreduplicates as an attribute on the root
' element.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_glbookacctgroups

    ''' <summary>
    ''' Sent as element text unchanged. A Nothing key drops its element, and nothing here checks
    ''' that either key is filled in.
    ''' </summary>
    Private bookkeyField As String

    Private acctgroupkeyField As String

    ''' <summary>
    ''' Kept at false, equal to its DefaultValue, so no ignoreduplicates attribute is written unless
    ''' the caller changes it.
    ''' </summary>
    Private ignoreduplicatesField As create_glbookacctgroupsIgnoreduplicates = create_glbookacctgroupsIgnoreduplicates.false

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
    <System.ComponentModel.DefaultValueAttribute(create_glbookacctgroupsIgnoreduplicates.false)>
    Public Property ignoreduplicates As create_glbookacctgroupsIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_glbookacctgroupsIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
