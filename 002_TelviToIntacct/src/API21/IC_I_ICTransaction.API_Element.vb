' Defines two root elements for XmlSerializer in one namespace, so either can be read from or
' written into the same XML document. ictransaction nests other element classes for its date, line
' items and subtotals, and a Nothing nested object or array makes the serializer omit that child
' entirely.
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

    ''' <summary>
    ''' Both fields are plain strings, so no value or combination is checked here.
    ''' </summary>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class ictransactiondef
        Public Property transdefid As String
        Public Property transclass As String

    End Class

    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class ictransaction
        Public Property key As String
        Public Property transactiontype As String
        Public Property transactionid As String
        ''' <summary>
        ''' This is typed as the datecreated class rather than a string, so the date is written as a
        ''' nested element with that class's own children.
        ''' </summary>
        Public Property datecreated As datecreated
        Public Property createdfrom As String
        Public Property documentno As String
        Public Property referenceno As String
        Public Property message As String
        Public Property transactionstate As String
        Public Property whenmodified As String

        ''' <summary>
        ''' This is serialized as an ictransitems wrapper holding one ictransitem element per array
        ''' entry. IsNullable False drops Nothing entries instead of writing nil markers.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ictransitem", IsNullable:=False)>
        Public Property ictransitems As ictransitem()
        ''' <summary>
        ''' This uses the same wrapper-and-item layout as ictransitems, with subtotal children under
        ''' a subtotals element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals As subtotal()
    End Class

End Namespace
