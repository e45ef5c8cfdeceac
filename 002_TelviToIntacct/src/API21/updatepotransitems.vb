' Lets one XML list hold both potransitem and updatepotransitem elements by storing them in an
' Object array that XmlSerializer maps under an updatepotransitems root.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class updatepotransitems

    Private itemsField() As Object

    ''' <summary>
    ''' The runtime type of each item picks its element name on write, and the element name picks
    ''' the type created on read. The two kinds may be interleaved in any order. Items of other
    ''' types cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("potransitem", GetType(potransitem)),  _
     System.Xml.Serialization.XmlElementAttribute("updatepotransitem", GetType(updatepotransitem))>  _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As Object())
            Me.itemsField = value
        End Set
    End Property
End Class
End Namespace
