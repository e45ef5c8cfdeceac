' Holds a delete_glbookacctratetypes request, with bookkey and glaccountno written by
' XmlSerializer as child elements. Its only attribute is named ignoreduplicates rather than
' externalkey.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class delete_glbookacctratetypes

    ''' <summary>
    ''' Neither key is marked XmlAttribute, so both appear as child elements. A Nothing value drops
    ''' its element.
    ''' </summary>
    Private bookkeyField As String

    Private glaccountnoField As String

    ''' <summary>
    ''' Kept equal to its DefaultValue, so the ignoreduplicates attribute is written only once the
    ''' caller sets another member of delete_glbookacctratetypesIgnoreduplicates.
    ''' </summary>
    Private ignoreduplicatesField As delete_glbookacctratetypesIgnoreduplicates = delete_glbookacctratetypesIgnoreduplicates.false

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
    Public Property glaccountno As String
        Get
            Return Me.glaccountnoField
        End Get
        Set(value As String)
            Me.glaccountnoField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(delete_glbookacctratetypesIgnoreduplicates.false)>
    Public Property ignoreduplicates As delete_glbookacctratetypesIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As delete_glbookacctratetypesIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
