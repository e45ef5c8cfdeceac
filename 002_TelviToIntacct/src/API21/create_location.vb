' Carries one create_location request for XmlSerializer. Plain strings such as locationid and name
' become text child elements. startdate, enddate, primary and shipto hold objects of their own
' types and are nested as child elements. customfields becomes a wrapper element with one
' customfield element per entry, and ignoreduplicates is the one attribute on the root. Any member
' left at Nothing is dropped from the XML, so a location can be created from a partial set of
' fields.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_location

    Private locationidField As String

    Private nameField As String

    Private parentidField As String

    Private supervisoridField As String

    ''' <summary>
    ''' startdate and enddate are their own types, not strings or Date values. The date text that
    ''' reaches the XML therefore comes from how those types serialize, not from any formatting
    ''' here.
    ''' </summary>
    Private startdateField As startdate

    Private enddateField As enddate

    Private statusField As String

    Private externalidField As String

    ''' <summary>
    ''' primary and shipto are nested objects. Each is omitted entirely while Nothing and written as
    ''' a child element with its own members once set.
    ''' </summary>
    Private primaryField As primary

    Private shiptoField As shipto

    ''' <summary>
    ''' Serialized as a customfields wrapper containing customfield items. A Nothing array writes no
    ''' wrapper element.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As String

    ''' <summary>
    ''' Equal to the DefaultValue, so the ignoreduplicates attribute is suppressed until it is set
    ''' to something else.
    ''' </summary>
    Private ignoreduplicatesField As create_locationIgnoreduplicates = create_locationIgnoreduplicates.false

    '''<remarks/>
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set(value As String)
            Me.parentidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property supervisorid() As String
        Get
            Return Me.supervisoridField
        End Get
        Set(value As String)
            Me.supervisoridField = value
        End Set
    End Property

    '''<remarks/>
    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set(value As startdate)
            Me.startdateField = value
        End Set
    End Property

    '''<remarks/>
    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set(value As enddate)
            Me.enddateField = value
        End Set
    End Property

    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(value As String)
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(value As String)
            Me.externalidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set(value As primary)
            Me.primaryField = value
        End Set
    End Property

    '''<remarks/>
    Public Property shipto() As shipto
        Get
            Return Me.shiptoField
        End Get
        Set(value As shipto)
            Me.shiptoField = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItem("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            ' Hands back the stored array itself. Edits to its elements by the caller show up in
            ' the next serialization.
            Return Me.customfieldsField
        End Get
        Set(value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property custtitle() As String
        Get
            Return Me.custtitleField
        End Get
        Set(value As String)
            Me.custtitleField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_locationIgnoreduplicates.false)>
    Public Property ignoreduplicates() As create_locationIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_locationIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
