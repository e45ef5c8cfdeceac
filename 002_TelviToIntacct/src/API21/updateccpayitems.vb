' Wraps a mixed list of pay item lines under one updateccpayitems element. Each line is either a
' ccpayitem or an updateccpayitem.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class updateccpayitems
    
    Private itemsField() As Object
    
    ''' <summary>
    ''' Each entry is written directly under the wrapper, named after its runtime type. When
    ''' reading, the element name decides which of the two classes is created for each entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ccpayitem", GetType(ccpayitem)),  _
     System.Xml.Serialization.XmlElementAttribute("updateccpayitem", GetType(updateccpayitem))>  _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class

End Namespace
