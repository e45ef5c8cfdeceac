' Represents a create_locationgroup request: id, name and members are child elements, in that
' order, under a namespace-free root, and ignoreduplicates is an attribute on that root. The
' attribute is written only when it is set to something other than false. Any child left as
' Nothing is omitted.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_locationgroup

    Private idField As id

    Private nameField As name

    ''' <summary>
    ''' Unlike customfields in the location and territory requests, members is a single element
    ''' here, not an array property with an item attribute.
    ''' </summary>
    Private membersField As members

    ''' <summary>
    ''' Initialised to false to match the default declared on the property, so the attribute stays
    ''' out of new requests.
    ''' </summary>
    Private ignoreduplicatesField As create_locationgroupIgnoreduplicates = create_locationgroupIgnoreduplicates.false

    '''<remarks/>
    Public Property id() As id
        Get
            Return Me.idField
        End Get
        Set(value As id)
            Me.idField = value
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
    Public Property members() As members
        Get
            Return Me.membersField
        End Get
        Set(value As members)
            Me.membersField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(create_locationgroupIgnoreduplicates.false)>
    Public Property ignoreduplicates() As create_locationgroupIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_locationgroupIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property

End Class

End Namespace
