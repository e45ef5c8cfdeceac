' Defines the productline root element for XmlSerializer. Every field is a String written as a
' same-named child element and skipped when Nothing.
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
    Public Class productline
        Public Property productlineid As String
        ''' <summary>
        ''' parentid is only a string. Nothing here checks that it names an existing productlineid
        ''' or stops a line from naming itself.
        ''' </summary>
        Public Property parentid As String
        Public Property productlinedesc As String
        Public Property status As String
    End Class

End Namespace
