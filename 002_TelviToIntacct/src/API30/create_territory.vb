' Shapes a create_territory request for XmlSerializer: seven child elements in declaration order
' under a namespace-free root, and an ignoreduplicates attribute on that root. customfields is
' written as a wrapper element holding one customfield child per array entry. Members left as
' Nothing are dropped. The attribute only appears once it is set away from its false default.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_territory

    Private territoryidField As territoryid

    Private nameField As name

    Private parentidField As parentid

    Private manageridField As managerid

    Private statusField As status

    Private externalidField As externalid

    ''' <summary>
    ''' The array is stored by reference. A Nothing value omits the customfields wrapper, and an
    ''' empty array still writes the wrapper with no children.
    ''' </summary>
    Private customfieldsField() As customfield

    ''' <summary>
    ''' The false default agrees with the property's DefaultValueAttribute; if the two disagreed, a
    ''' new instance would write the attribute even when no caller had touched it.
    ''' </summary>
    Private ignoreduplicatesField As create_territoryIgnoreduplicates = create_territoryIgnoreduplicates.false

    '''<remarks/>
    Public Property territoryid() As territoryid
        Get
            Return Me.territoryidField
        End Get
        Set(value As territoryid)
            Me.territoryidField = value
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
    Public Property externalid() As externalid
        Get
            Return Me.externalidField
        End Get
        Set(value As externalid)
            Me.externalidField = value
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
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(create_territoryIgnoreduplicates.false)>
    Public Property ignoreduplicates() As create_territoryIgnoreduplicates
        Get
            ' Reads back as false when the attribute is absent from incoming XML, because the
            ' serializer leaves the field initializer's value in place.
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_territoryIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property

End Class

End Namespace
