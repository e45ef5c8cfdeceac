' Defines the icitem root element for XmlSerializer. Each scalar field, including numeric and
' flag-like values such as costs, unit factors and precisions, is a String, so the text passes
' through unparsed and no number or range is checked in this class. Dates use nested element
' classes, and four repeating groups are arrays serialized as wrapper elements with named item
' children. Any property left Nothing is omitted from the output.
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
    Public Class icitem
        Public Property itemid As String
        Public Property itemname As String
        Public Property extdescription As String
        Public Property productlineid As String
        Public Property glgroupname As String
        Public Property substituteid As String
        Public Property shipweight As String
        Public Property standardunit As String
        Public Property purchasingunit As String
        ''' <summary>
        ''' The value is kept as text, so a value such as "12" round-trips unchanged, and a
        ''' non-numeric value is accepted without error during serialization.
        ''' </summary>
        Public Property purchasingunitfactor As String
        Public Property salesunit As String
        Public Property salesunitfactor As String
        Public Property costmethod As String
        Public Property standardcost As String
        Public Property averagecost As String
        Public Property whenlastsold As whenlastsold
        Public Property whenlastreceived As whenlastreceived
        Public Property taxable As String
        Public Property taxgroup As String
        Public Property defaultwhse As String
        Public Property note As String
        Public Property itemtype As String
        Public Property whenmodified As String
        Public Property status As String
        Public Property upc As String
        Public Property hasstartenddates As String
        Public Property termperiod As String
        Public Property totalperiods As String
        Public Property computeforshortterm As String
        ''' <summary>
        ''' This is written as a customfields element containing one customfield child per entry.
        ''' Nothing entries are skipped because IsNullable is False.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields As customfield()
        Public Property taxcode As String
        Public Property revenue_posting As String
        Public Property vsoecategory As String
        Public Property vsoedlvrstatus As String
        Public Property vsoerevdefstatus As String
        Public Property enable_bins As String
        Public Property inventory_precision As String
        Public Property purchasing_precision As String
        Public Property sales_precision As String
        ''' <summary>
        ''' whslineitems, vendlineitems and complineitems all follow the same layout: a wrapper
        ''' element named after the property, with singular item children. An empty array yields an
        ''' empty wrapper, while Nothing yields no element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("whslineitem", IsNullable:=False)>
        Public Property whslineitems As whslineitem()
        <System.Xml.Serialization.XmlArrayItemAttribute("vendlineitem", IsNullable:=False)>
        Public Property vendlineitems As vendlineitem()
        <System.Xml.Serialization.XmlArrayItemAttribute("complineitem", IsNullable:=False)>
        Public Property complineitems As complineitem()

    End Class


End Namespace
