' Holds one create_glbooklocations request, pairing a bookkey with a locationid and an optional
' bookentityjournal object. XmlSerializer writes these three as child elements and
' ignoreduplicates as an attribute of the root.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_glbooklocations

    Private bookkeyField As String

    Private locationidField As String

    ''' <summary>
    ''' When Nothing, the bookentityjournal element is left out. When set, it is nested with that
    ''' type's own serialized members.
    ''' </summary>
    Private bookentityjournalField As bookentityjournal

    ''' <summary>
    ''' Matches the DefaultValue, so the ignoreduplicates attribute is absent from the XML until the
    ''' caller assigns a value other than false.
    ''' </summary>
    Private ignoreduplicatesField As create_glbooklocationsIgnoreduplicates = create_glbooklocationsIgnoreduplicates.false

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
    Public Property bookentityjournal As bookentityjournal
        Get
            Return Me.bookentityjournalField
        End Get
        Set(value As bookentityjournal)
            Me.bookentityjournalField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_glbooklocationsIgnoreduplicates.false)>
    Public Property ignoreduplicates As create_glbooklocationsIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_glbooklocationsIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
