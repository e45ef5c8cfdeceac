' Represents a delete_achbankconfiguration request that identifies the record only by its id. The
' id is written as an attribute on an otherwise empty element.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class delete_achbankconfiguration
    
    Private achbankidField As String
    
    ''' <summary>
    ''' Because this is an attribute, a Nothing achbankid omits it entirely and leaves an empty
    ''' element with no target.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property achbankid() As String
        Get
            Return Me.achbankidField
        End Get
        Set
            Me.achbankidField = value
        End Set
    End Property
End Class

End Namespace
