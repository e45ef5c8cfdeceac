' Holds the values of a get_accountbalances element for XmlSerializer. Two untyped arrays carry
' choice elements written inline, without wrappers. Items may contain startdate, enddate and
' reportingperiodname objects. Items1 may contain accountgroupname, startaccountno, endaccountno
' and glaccountno objects. The optional locationid, departmentid and showzerobalances children
' follow in that order.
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
Public Class get_accountbalances
    
    ''' <summary>
    ''' Element names come from each item's runtime type, not from this field's name. Any item of an
    ''' unlisted type makes serialization throw InvalidOperationException, even though Object
    ''' accepts it at compile time.
    ''' </summary>
    Private itemsField() As Object
    
    Private items1Field() As Object
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private showzerobalancesField As showzerobalances
    
    ''' <summary>
    ''' For example, an array holding a startdate and an enddate object writes
    ''' &lt;startdate&gt;…&lt;/startdate&gt;&lt;enddate&gt;…&lt;/enddate&gt; directly under the
    ''' root, in array order. Reading fills the array in document order from whichever of the three
    ''' names appear.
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
    ''' Written after all Items elements and before locationid, because serialization follows
    ''' property order; the four listed types are the only ones it can hold.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountgroupname", GetType(accountgroupname)),  _
     System.Xml.Serialization.XmlElementAttribute("endaccountno", GetType(endaccountno)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno)),  _
     System.Xml.Serialization.XmlElementAttribute("startaccountno", GetType(startaccountno))>  _
    Public Property Items1() As Object()
        Get
            Return Me.items1Field
        End Get
        Set
            Me.items1Field = value
        End Set
    End Property
    
    Public Property locationid() As locationid
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property showzerobalances() As showzerobalances
        Get
            Return Me.showzerobalancesField
        End Get
        Set
            Me.showzerobalancesField = value
        End Set
    End Property
End Class

End Namespace
