' Groups the error entries of a reply into one array, filled in document order by XmlSerializer.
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
Public Class errormessage
    
    Private errorField() As [error]
    
    ''' <summary>
    ''' XmlElement on the array flattens it, so each error element sits directly inside errormessage
    ''' with no extra wrapper. It stays Nothing when no error was given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("error")>  _
    Public Property [error]() As [error]()
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
End Class
End Namespace
