' Collects contactitem entries under one contactlist element.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class contactlist
    
    Private contactitemField() As contactitem
    
    ''' <summary>
    ''' Each array entry becomes a contactitem child written directly under contactlist, with no
    ''' wrapper. When the XML is read back, those repeated elements fill this array again.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("contactitem")>  _
    Public Property contactitem() As contactitem()
        Get
            Return Me.contactitemField
        End Get
        Set
            Me.contactitemField = value
        End Set
    End Property
End Class

End Namespace
