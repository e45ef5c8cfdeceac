' Holds an array of lineitem objects for XmlSerializer under a receiptitems root. The children are
' named lineitem, not after the class.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class receiptitems

    Private lineitemField() As lineitem

    ''' <summary>
    ''' Each array entry becomes a lineitem element directly under receiptitems, and reading gathers
    ''' those children back in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
    Public Property lineitem() As lineitem()
        Get
            Return Me.lineitemField
        End Get
        Set(ByVal value As lineitem())
            Me.lineitemField = value
        End Set
    End Property
End Class
End Namespace
