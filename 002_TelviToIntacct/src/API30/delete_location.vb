' Forms a delete_location request in which locationid is an attribute on the root rather than a
' child element, next to an optional externalkey attribute; the element itself has no content. A
' Nothing locationid leaves the root with no locationid attribute at all.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class delete_location

    Private locationidField As String

    ''' <summary>
    ''' While left at false, externalkey is not written, matching the property's declared default.
    ''' </summary>
    Private externalkeyField As delete_locationExternalkey = delete_locationExternalkey.false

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
    System.ComponentModel.DefaultValueAttribute(delete_locationExternalkey.false)>
    Public Property externalkey() As delete_locationExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_locationExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
