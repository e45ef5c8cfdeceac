' Defines the sotransactiondef and sotransaction root elements for XmlSerializer. sotransaction
' carries header text fields, nested date and address element classes, currency fields, and three
' repeating groups: custom fields, line items and subtotals. Each group is written as a wrapper
' element with named item children. Properties left Nothing, including whole arrays, are omitted
' from the serialized XML.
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
    Public Class sotransactiondef
        Public Property transdefid As String
        Public Property transclass As String
    End Class


    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class sotransaction
        Public Property key As String
        Public Property transactiontype As String
        Public Property transactionid As String
        ''' <summary>
        ''' This is named documentnumber here, while ictransaction and stkittransaction use
        ''' documentno, so the element names differ between these classes.
        ''' </summary>
        Public Property documentnumber As String
        Public Property datecreated As datecreated
        Public Property dateposted As dateposted
        Public Property createdfrom As String
        Public Property customerid As String
        Public Property referenceno As String
        Public Property termname As String
        Public Property datedue As datedue
        Public Property message As String
        Public Property shippingmethod As String
        ''' <summary>
        ''' shipto and billto are separate objects, so one may be set while the other stays Nothing
        ''' and is left out.
        ''' </summary>
        Public Property shipto As shipto
        Public Property billto As billto
        Public Property supdocid As String
        Public Property transactionstate As String
        Public Property whenmodified As String
        ''' <summary>
        ''' Currency and exchange-rate values are plain strings, with no cross-check between
        ''' basecurr, currency and exchrate.
        ''' </summary>
        Public Property basecurr As String
        Public Property currency As String
        Public Property exchratedate As exchratedate
        Public Property exchratetype As String
        Public Property exchratetypeid As String
        Public Property exchrate As String
        Public Property vsoepricelist As String
        ''' <summary>
        ''' This is a customfields wrapper element holding one customfield child per entry, and
        ''' Nothing entries are skipped since IsNullable is False. sotransitems and subtotals below
        ''' use the same layout.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields As customfield()
        <System.Xml.Serialization.XmlArrayItemAttribute("sotransitem", IsNullable:=False)>
        Public Property sotransitems As sotransitem()
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals As subtotal()
    End Class

End Namespace
