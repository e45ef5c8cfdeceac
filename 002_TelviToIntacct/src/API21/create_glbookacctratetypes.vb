' Holds one create_glbookacctratetypes request, made of bookkey, glaccountno and glacctratetypes.
' XmlSerializer writes each of these as a child element of the same name. ignoreduplicates is the
' only member written as an attribute of the root element.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_glbookacctratetypes

    Private bookkeyField As String

    Private glaccountnoField As String

    ''' <summary>
    ''' A single string, not an array, so one request carries one glacctratetypes value. Leaving it
    ''' at Nothing omits the element.
    ''' </summary>
    Private glacctratetypesField As String

    ''' <summary>
    ''' The attribute is written only after it is set to something other than false. While it equals
    ''' the DefaultValue, the serializer skips it.
    ''' </summary>
    Private ignoreduplicatesField As create_glbookacctratetypesIgnoreduplicates = create_glbookacctratetypesIgnoreduplicates.false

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
    Public Property glacctratetypes As String
        Get
            Return Me.glacctratetypesField
        End Get
        Set(value As String)
            Me.glacctratetypesField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_glbookacctratetypesIgnoreduplicates.false)>
    Public Property ignoreduplicates As create_glbookacctratetypesIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_glbookacctratetypesIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
