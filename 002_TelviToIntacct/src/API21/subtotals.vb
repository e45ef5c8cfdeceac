' Holds an array of subtotal objects so XmlSerializer can map them to and from a subtotals root
' element in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class subtotals

    Private subtotalField() As subtotal

    ''' <summary>
    ''' Flattened by XmlElement: entries are written as repeated subtotal children in array order,
    ''' and a Nothing array writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("subtotal")>  _
    Public Property subtotal() As subtotal()
        Get
            Return Me.subtotalField
        End Get
        Set(ByVal value As subtotal())
            Me.subtotalField = value
        End Set
    End Property
End Class
End Namespace
