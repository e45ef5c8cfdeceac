' Holds an array of updatesubtotal objects so XmlSerializer can map them to and from an
' updatesubtotals root element in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class updatesubtotals

    Private updatesubtotalField() As updatesubtotal

    ''' <summary>
    ''' Flattened by XmlElement: entries are written as repeated updatesubtotal children in array
    ''' order, and a Nothing array writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("updatesubtotal")>  _
    Public Property updatesubtotal() As updatesubtotal()
        Get
            Return Me.updatesubtotalField
        End Get
        Set(ByVal value As updatesubtotal())
            Me.updatesubtotalField = value
        End Set
    End Property
End Class
End Namespace
