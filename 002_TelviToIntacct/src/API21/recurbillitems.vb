' Holds an array of recurlineitem objects so XmlSerializer can map them to and from a
' recurbillitems root element in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class recurbillitems

    Private recurlineitemField() As recurlineitem

    ''' <summary>
    ''' Flattened by XmlElement: every entry is its own recurlineitem child directly under
    ''' recurbillitems, and a Nothing array produces no children.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("recurlineitem")>  _
    Public Property recurlineitem() As recurlineitem()
        Get
            Return Me.recurlineitemField
        End Get
        Set(ByVal value As recurlineitem())
            Me.recurlineitemField = value
        End Set
    End Property
End Class
End Namespace
