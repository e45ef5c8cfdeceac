' Represents the top of a reply: one control element followed by a mixed list of errormessage and
' operation elements. When writing, XmlSerializer emits control before the list because that is
' the declaration order. When reading, it keeps the list entries in the order they appear.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class response
    
    Private controlField As control
    
    Private itemsField() As Object
    
    Public Property control() As control
        Get
            Return Me.controlField
        End Get
        Set
            Me.controlField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each element name maps to a different class, so no separate name array is needed. When
    ''' writing, an errormessage instance becomes an errormessage element and an operation instance
    ''' becomes an operation element. Any other type in the array makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("errormessage", GetType(errormessage)),  _
     System.Xml.Serialization.XmlElementAttribute("operation", GetType(operation))>  _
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
