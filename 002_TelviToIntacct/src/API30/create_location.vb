' Builds a create_location request: a root element of that name with no namespace, twelve child
' elements in declaration order, and one optional ignoreduplicates attribute. Most members are
' single child elements. customfields becomes a wrapper element holding one customfield element
' per array entry, and ignoreduplicates sits on the root as an attribute. Members left as Nothing
' are skipped. The attribute is written only when its value differs from its false default.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_location

    Private locationidField As locationid

    Private nameField As name

    Private parentidField As parentid

    Private supervisoridField As supervisorid

    Private startdateField As startdate

    Private enddateField As enddate

    Private statusField As status

    Private externalidField As externalid

    Private primaryField As primary

    Private shiptoField As shipto

    ''' <summary>
    ''' The array is held as assigned, so changing its entries after setting the property changes
    ''' what is serialized. Nothing leaves out the customfields wrapper, while an empty array writes
    ''' the wrapper with no customfield children.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As custtitle

    ''' <summary>
    ''' Starts at false, matching the DefaultValueAttribute on the property, so a fresh instance
    ''' writes no ignoreduplicates attribute. Reading XML that lacks the attribute leaves the value
    ''' at false.
    ''' </summary>
    Private ignoreduplicatesField As create_locationIgnoreduplicates = create_locationIgnoreduplicates.false

    '''<remarks/>
    Public Property locationid() As locationid
        Get
            Return Me.locationidField
        End Get
        Set(value As locationid)
            Me.locationidField = value
        End Set
    End Property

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
    Public Property externalid() As externalid
        Get
            Return Me.externalidField
        End Get
        Set(value As externalid)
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
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value As customfield())
            ' Null entries in the array are not written as nil elements, because the item
            ' attribute sets IsNullable to false.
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
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(create_locationIgnoreduplicates.false)>
    Public Property ignoreduplicates() As create_locationIgnoreduplicates
        Get
            ' Because of the DefaultValueAttribute, XmlSerializer compares this value with false
            ' and writes the attribute only when they differ. For example, setting any member
            ' other than false adds ignoreduplicates to the root.
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_locationIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property

End Class

End Namespace
