' Holds an array of revrecentry objects so XmlSerializer can map them to and from a revrecentries
' root element in the class's declared namespace.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class revrecentries

    Private revrecentryField() As revrecentry

    ''' <summary>
    ''' Each entry becomes a sibling revrecentry element with no wrapper, and reading collects those
    ''' children back in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("revrecentry")>  _
    Public Property revrecentry() As revrecentry()
        Get
            Return Me.revrecentryField
        End Get
        Set(ByVal value As revrecentry())
            Me.revrecentryField = value
        End Set
    End Property
End Class
End Namespace
