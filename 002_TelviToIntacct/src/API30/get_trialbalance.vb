' Holds the values of a get_trialbalance element for XmlSerializer: an inline choice array of
' startdate, enddate and reportingperiodname elements, then the showzerobalances, showdeptdetail
' and showlocdetail children.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class get_trialbalance
    
    ''' <summary>
    ''' Typed as Object, so the compiler accepts anything, but only instances of the three listed
    ''' types serialize; others raise InvalidOperationException.
    ''' </summary>
    Private itemsField() As Object
    
    Private showzerobalancesField As showzerobalances
    
    Private showdeptdetailField As showdeptdetail
    
    Private showlocdetailField As showlocdetail
    
    ''' <summary>
    ''' Each item is written without a wrapper, named by its runtime type, in array order, and ahead
    ''' of the three flag elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),  _
     System.Xml.Serialization.XmlElementAttribute("reportingperiodname", GetType(reportingperiodname)),  _
     System.Xml.Serialization.XmlElementAttribute("startdate", GetType(startdate))>  _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' These three members are single optional elements written after Items in this order, each
    ''' omitted when Nothing.
    ''' </summary>
    Public Property showzerobalances() As showzerobalances
        Get
            Return Me.showzerobalancesField
        End Get
        Set
            Me.showzerobalancesField = value
        End Set
    End Property
    
    Public Property showdeptdetail() As showdeptdetail
        Get
            Return Me.showdeptdetailField
        End Get
        Set
            Me.showdeptdetailField = value
        End Set
    End Property
    
    Public Property showlocdetail() As showlocdetail
        Get
            Return Me.showlocdetailField
        End Get
        Set
            Me.showlocdetailField = value
        End Set
    End Property
End Class

End Namespace
