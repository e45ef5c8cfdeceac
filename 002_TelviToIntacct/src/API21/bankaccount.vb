' Describes one bank account for XmlSerializer as mostly flat strings, with a nested
' lastreconcileddate and a nested mailaddress. Each property only stores or returns its field, so
' numbers, balances and status pass through unvalidated. Other records, such as arpaymentbatch,
' can refer to it through a bankaccountid string rather than holding the object.
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' XmlRoot lets this class be a document root, and IsNullable false keeps the root from being
''' written as nil. With no Order attributes, elements follow the declaration order below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class bankaccount
    
    Private bankaccountidField As String
    
    ''' <summary>
    ''' Account and routing numbers are strings, so a value such as 012345 keeps its leading zero,
    ''' which numeric parsing would lose.
    ''' </summary>
    Private bankaccountnoField As String
    
    Private glaccountnoField As String
    
    Private banknameField As String
    
    Private routingnoField As String
    
    Private branchidField As String
    
    Private bankaccounttypeField As String
    
    Private phoneField As String
    
    ''' <summary>
    ''' nextcheck is text, so nothing here increments it or checks that it is numeric.
    ''' </summary>
    Private nextcheckField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' The balance is a string, so a value like 1500.00 passes through unchanged and must be parsed
    ''' before any comparison.
    ''' </summary>
    Private lastreconciledbalanceField As String
    
    ''' <summary>
    ''' The date and the address are nested objects, and each element is omitted when its value is
    ''' Nothing.
    ''' </summary>
    Private lastreconcileddateField As lastreconcileddate
    
    ''' <summary>
    ''' currency is free text, with no code list checked here.
    ''' </summary>
    Private currencyField As String
    
    Private mailaddressField As mailaddress
    
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property bankaccountno() As String
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As String
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As String
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property bankaccounttype() As String
        Get
            Return Me.bankaccounttypeField
        End Get
        Set
            Me.bankaccounttypeField = value
        End Set
    End Property
    
    Public Property phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
    
    Public Property nextcheck() As String
        Get
            Return Me.nextcheckField
        End Get
        Set
            Me.nextcheckField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property lastreconciledbalance() As String
        Get
            Return Me.lastreconciledbalanceField
        End Get
        Set
            Me.lastreconciledbalanceField = value
        End Set
    End Property
    
    Public Property lastreconcileddate() As lastreconcileddate
        Get
            Return Me.lastreconcileddateField
        End Get
        Set
            Me.lastreconcileddateField = value
        End Set
    End Property
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property
End Class
End Namespace
