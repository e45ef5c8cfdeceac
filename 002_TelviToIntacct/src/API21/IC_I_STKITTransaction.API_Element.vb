' Defines the stkittransaction root element for XmlSerializer. It has header text fields, a nested
' datecreated element, and its lines in a single stkittransitems object.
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
    Public Class stkittransaction
        Public Property transactiontype As String
        Public Property transactionid As String
        Public Property datecreated As datecreated
        Public Property createdfrom As String
        Public Property documentno As String
        Public Property referenceno As String
        Public Property message As String
        Public Property transactionstate As String
        Public Property whenmodified As String
        ''' <summary>
        ''' Unlike the array properties on ictransaction or sotransaction, this is one object of
        ''' type stkittransitems. It serializes as a single child element whose inner layout comes
        ''' from that class.
        ''' </summary>
        Public Property stkittransitems As stkittransitems
    End Class

End Namespace
