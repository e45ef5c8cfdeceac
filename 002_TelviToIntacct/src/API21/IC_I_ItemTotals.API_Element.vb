' Defines two independent root elements, ictotal and icitemtotal, that share a totalname field but
' have no link in code. Matching an icitemtotal to an ictotal by that name is not done here.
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
    Public Class ictotal
        Public Property totalname As String
        Public Property status As String
    End Class

    ''' <summary>
    ''' Carries warehouseid, itemid and totalname alongside quantity. Nothing here enforces any link
    ''' or uniqueness among them.
    ''' </summary>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class icitemtotal
        Public Property warehouseid As String
        Public Property itemid As String
        Public Property totalname As String
        ''' <summary>
        ''' The value is held as text, so a value like "4.50" keeps its exact formatting instead of
        ''' being reparsed into a numeric type.
        ''' </summary>
        Public Property quantity As String
    End Class

End Namespace
