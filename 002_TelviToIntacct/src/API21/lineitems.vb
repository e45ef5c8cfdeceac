' Wraps an array of lineitem objects so a list of line items can be serialized as its own root
' element. XmlElement on the property writes each entry as a lineitem child directly under
' lineitems, with no extra wrapper.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class lineitems
    
    ''' <summary>
    ''' Both Nothing and a zero-length array produce a lineitems element with no children.
    ''' </summary>
    Private lineitemField() As lineitem
    
    <System.Xml.Serialization.XmlElementAttribute("lineitem")>  _
    Public Property lineitem() As lineitem()
        Get
            Return Me.lineitemField
        End Get
        Set
            Me.lineitemField = value
        End Set
    End Property
End Class
End Namespace
