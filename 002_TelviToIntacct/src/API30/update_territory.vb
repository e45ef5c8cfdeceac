' Represents an update_territory request: name, parentid, managerid, status and a customfields
' wrapper are child elements, and territoryid and externalkey are attributes on the root. Compared
' with create_territory, it has no externalid element and no ignoreduplicates attribute. Unset
' children are omitted. externalkey only appears when it is set to something other than false.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_territory

    Private nameField As name

    Private parentidField As parentid

    Private manageridField As managerid

    Private statusField As status

    ''' <summary>
    ''' Kept by reference; a Nothing array drops the customfields wrapper, and an empty one writes
    ''' it with no customfield children.
    ''' </summary>
    Private customfieldsField() As customfield

    ''' <summary>
    ''' Here territoryid is an attribute string, not a child element as in create_territory.
    ''' </summary>
    Private territoryidField As String

    ''' <summary>
    ''' Initialised to false in line with the property's default, so untouched requests omit
    ''' externalkey.
    ''' </summary>
    Private externalkeyField As update_territoryExternalkey = update_territoryExternalkey.false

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
    Public Property managerid() As managerid
        Get
            Return Me.manageridField
        End Get
        Set(value As managerid)
            Me.manageridField = value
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
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property territoryid() As String
        Get
            Return Me.territoryidField
        End Get
        Set(value As String)
            Me.territoryidField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_territoryExternalkey.false)>
    Public Property externalkey() As update_territoryExternalkey
        Get
            ' Returns false after deserializing XML that has no externalkey attribute, because the
            ' initializer's value stays in place.
            Return Me.externalkeyField
        End Get
        Set(value As update_territoryExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
