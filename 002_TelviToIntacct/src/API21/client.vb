' Serializes a client element whose only child is a clientid, carried as text.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class client
    
    ''' <summary>
    ''' If this is left Nothing, the serializer still writes the client element, but with no
    ''' clientid child inside it.
    ''' </summary>
    Private clientidField As String
    
    Public Property clientid() As String
        Get
            Return Me.clientidField
        End Get
        Set
            Me.clientidField = value
        End Set
    End Property
End Class

End Namespace
