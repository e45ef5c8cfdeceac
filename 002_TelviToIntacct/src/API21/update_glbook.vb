' Carries an update_glbook request for XmlSerializer. description and the bookcontact object are
' child elements, while bookid, set_nulls and externalkey are attributes of the root. Members left
' at Nothing, and enum attributes still at false, are left out of the XML.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class update_glbook
    Private descriptionField As String

    ''' <summary>
    ''' When Nothing, no bookcontact element is written. When set, the object's members are nested
    ''' inside that element.
    ''' </summary>
    Private bookcontactField As bookcontact

    ''' <summary>
    ''' Serialized as an attribute on update_glbook, so the book being changed is named on the start
    ''' tag. A Nothing value drops the attribute.
    ''' </summary>
    Private bookidField As String

    ''' <summary>
    ''' Starts equal to its DefaultValue, so set_nulls appears only after another member of
    ''' update_glbookSet_nulls is assigned.
    ''' </summary>
    Private set_nullsField As update_glbookSet_nulls = update_glbookSet_nulls.false

    ''' <summary>
    ''' Kept at false like its DefaultValue, so the externalkey attribute is omitted until changed.
    ''' </summary>
    Private externalkeyField As update_glbookExternalkey = update_glbookExternalkey.false

    '''<remarks/>
    Public Property description As String
        Get
            Return Me.descriptionField
        End Get
        Set(value As String)
            Me.descriptionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bookcontact As bookcontact
        Get
            Return Me.bookcontactField
        End Get
        Set(value As bookcontact)
            Me.bookcontactField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    Public Property bookid As String
        Get
            Return Me.bookidField
        End Get
        Set(value As String)
            Me.bookidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_glbookSet_nulls.false)>
    Public Property set_nulls As update_glbookSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(value As update_glbookSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_glbookExternalkey.false)>
    Public Property externalkey As update_glbookExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_glbookExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
