' Represents one line of an update_cctransaction: the account, a description, the payment amount,
' ids for department, location, customer, vendor, employee, project, item and class, any custom
' fields, and a line_num attribute. The account is one String that can be written under either of
' two element names, and ItemElementName decides which. Every value is a string with no
' validation, and any left Nothing is omitted.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class updateccpayitem
    
    ''' <summary>
    ''' Holds the account text itself. Its element name comes from itemElementNameField, not from
    ''' this string.
    ''' </summary>
    Private itemField As String
    
    ''' <summary>
    ''' An enum field that is never set keeps its zero value. Item is then written under whichever
    ''' name that value maps to, and no error is raised.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType6
    
    Private descriptionField As String
    
    Private paymentamountField As String
    
    Private departmentidField As String
    
    Private locationidField As String
    
    Private customeridField As String
    
    Private vendoridField As String
    
    Private employeeidField As String
    
    Private projectidField As String
    
    Private itemidField As String
    
    Private classidField As String
    
    Private customfieldsField() As customfield
    
    Private line_numField As String
    
    ''' <summary>
    ''' accountlabel and glaccountno are both String, so XmlChoiceIdentifier uses ItemElementName to
    ''' choose between them. The same text, say 4000, becomes either an accountlabel or a
    ''' glaccountno element depending on that value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Not written to the XML itself. When reading, the serializer sets it to show which of the two
    ''' names the account arrived under.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType6
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The amount is kept as text. A value such as 250.00 is sent exactly as given, with no numeric
    ''' check.
    ''' </summary>
    Public Property paymentamount() As String
        Get
            Return Me.paymentamountField
        End Get
        Set
            Me.paymentamountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This and the following ids (location, customer, vendor, employee, project, item and class)
    ''' are optional strings. Each is written as a child element only when it is not Nothing.
    ''' </summary>
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Placed in a customfields wrapper with a customfield child for each entry. A Nothing array
    ''' drops the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute on updateccpayitem. Because it is held as text, numbering and
    ''' uniqueness across lines are left to the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set
            Me.line_numField = value
        End Set
    End Property
End Class

End Namespace
