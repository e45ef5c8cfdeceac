' Wraps a billing party as an XML element with a single child that is either a full contact or
' only a contact name. The runtime type of Item decides which one is written.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class billto
    
    Private itemField As Object
    
    ''' <summary>
    ''' A contact object is written as a contact element and a String as a contactname element. Any
    ''' other type makes the serializer throw, and Nothing writes no child at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
     System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

End Namespace
