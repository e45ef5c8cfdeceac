' Models an update_location request for XmlSerializer: ten child elements from name through
' custtitle in declaration order, and locationid, set_nulls and externalkey as attributes on the
' namespace-free root. Unlike create_location, locationid is an attribute here, and there is no
' externalid element. customfields becomes a wrapper with one customfield child per array entry.
' Children left as Nothing are omitted. set_nulls and externalkey are each written only when
' changed from their false defaults.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_location

    ''' <summary>
    ''' First child element; the declaration order of the element-backed fields is the order in
    ''' which they are written.
    ''' </summary>
    Private nameField As name

    Private parentidField As parentid

    Private supervisoridField As supervisorid

    Private startdateField As startdate

    Private enddateField As enddate

    Private statusField As status

    Private primaryField As primary

    Private shiptoField As shipto

    ''' <summary>
    ''' Stored by reference, so edits to the array after it is assigned show up when it is
    ''' serialized. Nothing omits the wrapper, and an empty array writes it empty.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As custtitle

    ''' <summary>
    ''' Written as the locationid attribute; Nothing leaves the root without it.
    ''' </summary>
    Private locationidField As String

    ''' <summary>
    ''' Begins at false to match its DefaultValueAttribute, so set_nulls is omitted unless it is
    ''' explicitly changed. It is independent of externalkey even though both share the same
    ''' default.
    ''' </summary>
    Private set_nullsField As update_locationSet_nulls = update_locationSet_nulls.false

    ''' <summary>
    ''' Same pattern as set_nulls: starting at false keeps externalkey off new requests.
    ''' </summary>
    Private externalkeyField As update_locationExternalkey = update_locationExternalkey.false

    '''<remarks/>
    Public Property name() As name
        Get
            Return Me.nameField
        End Get
        Set(value As name)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property parentid() As parentid
        Get
            Return Me.parentidField
        End Get
        Set(value As parentid)
            Me.parentidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property supervisorid() As supervisorid
        Get
            Return Me.supervisoridField
        End Get
        Set(value As supervisorid)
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
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set(value As status)
            Me.statusField = value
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
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value As customfield())
            ' Null entries inside the array are skipped rather than written as nil, because the
            ' item attribute sets IsNullable to false.
            Me.customfieldsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property custtitle() As custtitle
        Get
            Return Me.custtitleField
        End Get
        Set(value As custtitle)
            Me.custtitleField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_locationSet_nulls.false)>
    Public Property set_nulls() As update_locationSet_nulls
        Get
            ' Reads as false when incoming XML lacks the attribute, because the field
            ' initializer's value is left untouched.
            Return Me.set_nullsField
        End Get
        Set(value As update_locationSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_locationExternalkey.false)>
    Public Property externalkey() As update_locationExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_locationExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
