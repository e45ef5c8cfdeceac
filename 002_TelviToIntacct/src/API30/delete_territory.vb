' Describes a delete_territory request carried entirely in attributes of an otherwise empty root:
' territoryid as a plain string and externalkey as an enum.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class delete_territory

    ''' <summary>
    ''' A Nothing value removes the territoryid attribute from the output, while an empty string
    ''' writes it with no value.
    ''' </summary>
    Private territoryidField As String

    ''' <summary>
    ''' Same false value as the DefaultValueAttribute, so only a changed value is serialized.
    ''' </summary>
    Private externalkeyField As delete_territoryExternalkey = delete_territoryExternalkey.false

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
    System.ComponentModel.DefaultValueAttribute(delete_territoryExternalkey.false)>
    Public Property externalkey() As delete_territoryExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_territoryExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
