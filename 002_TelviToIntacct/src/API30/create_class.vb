' Holds the body of a create_class request that XmlSerializer writes as a root element named
' create_class with no XML namespace. Each of the five properties becomes a child element, written
' in the order the properties are declared. A child left as Nothing is left out of the output
' rather than written as an empty or nil element. No property checks its value, so completeness is
' up to whoever fills the object in.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_class

    ''' <summary>
    ''' Backing store for the first child element; because it is declared first, classid comes first
    ''' in the written XML.
    ''' </summary>
    Private classidField As classid

    Private nameField As name

    Private descriptionField As description

    Private parentidField As parentid

    Private statusField As status

    '''<remarks/>
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set(value As classid)
            Me.classidField = value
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
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set(value As description)
            Me.descriptionField = value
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
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set(value As status)
            Me.statusField = value
        End Set
    End Property

End Class

End Namespace
