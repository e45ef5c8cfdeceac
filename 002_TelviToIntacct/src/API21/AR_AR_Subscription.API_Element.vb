' Defines the subscription element as a plain XML-serializable class. XmlSerializer writes each
' String property as a child element named after it and skips any property left Nothing, so
' callers fill only the fields a request needs.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Xml
Imports Belbenix.Logging
Imports System.Xml.Schema
Imports WelviNo

Namespace API21

    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class subscription
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Object, and the element name stays object.
        ''' </summary>
        Public Property [object] As String
        Public Property intacctid As String
        Public Property subscriber As String
        Public Property externalid As String
    End Class
End Namespace
