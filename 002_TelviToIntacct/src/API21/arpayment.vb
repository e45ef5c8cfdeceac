' Carries one receivables payment for XmlSerializer: customer, amounts, undeposited-funds
' settings, the received date, and three ways to express what the payment covers. arpaymentitems
' and lineitems are arrays written under wrapper elements, while arpaymentitemdetails is a single
' nested object. The accessors only store values, so nothing checks that paymentapplied plus
' paymentunapplied equals paymentamount. An arpaymentbatch holds these as repeated children.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class arpayment
    
    Private customeridField As String
    
    ''' <summary>
    ''' Amounts are strings, so 100.00, 60.00 and 40.00 would pass through as written; the caller
    ''' does any arithmetic and consistency check.
    ''' </summary>
    Private paymentamountField As String
    
    Private paymentappliedField As String
    
    Private paymentunappliedField As String
    
    Private batchkeyField As String
    
    Private refidField As String
    
    Private stateField As String
    
    ''' <summary>
    ''' datereceived is a nested object, and its element is omitted when it is Nothing.
    ''' </summary>
    Private datereceivedField As datereceived
    
    ''' <summary>
    ''' key is declared after datereceived rather than first, so with declaration-order output its
    ''' element appears in that position.
    ''' </summary>
    Private keyField As String
    
    Private batchtitleField As String
    
    Private paymentmethodField As String
    
    ''' <summary>
    ''' The three undep fields are independent strings; nothing here requires an account number or
    ''' label when undeposited is set.
    ''' </summary>
    Private undepglaccountnoField As String
    
    Private undepaccountlabelField As String
    
    Private undepositedField As String
    
    Private whenmodifiedField As String
    
    ''' <summary>
    ''' The arrays and the details object are held by reference, and the getters return the same
    ''' instances.
    ''' </summary>
    Private arpaymentitemsField() As arpaymentitem
    
    Private arpaymentitemdetailsField As arpaymentitemdetails
    
    Private lineitemsField() As lineitem
    
    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property paymentamount() As String
        Get
            Return Me.paymentamountField
        End Get
        Set
            Me.paymentamountField = value
        End Set
    End Property
    
    Public Property paymentapplied() As String
        Get
            Return Me.paymentappliedField
        End Get
        Set
            Me.paymentappliedField = value
        End Set
    End Property
    
    Public Property paymentunapplied() As String
        Get
            Return Me.paymentunappliedField
        End Get
        Set
            Me.paymentunappliedField = value
        End Set
    End Property
    
    Public Property batchkey() As String
        Get
            Return Me.batchkeyField
        End Get
        Set
            Me.batchkeyField = value
        End Set
    End Property
    
    Public Property refid() As String
        Get
            Return Me.refidField
        End Get
        Set
            Me.refidField = value
        End Set
    End Property
    
    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    Public Property datereceived() As datereceived
        Get
            Return Me.datereceivedField
        End Get
        Set
            Me.datereceivedField = value
        End Set
    End Property
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property batchtitle() As String
        Get
            Return Me.batchtitleField
        End Get
        Set
            Me.batchtitleField = value
        End Set
    End Property
    
    Public Property paymentmethod() As String
        Get
            Return Me.paymentmethodField
        End Get
        Set
            Me.paymentmethodField = value
        End Set
    End Property
    
    Public Property undepglaccountno() As String
        Get
            Return Me.undepglaccountnoField
        End Get
        Set
            Me.undepglaccountnoField = value
        End Set
    End Property
    
    Public Property undepaccountlabel() As String
        Get
            Return Me.undepaccountlabelField
        End Get
        Set
            Me.undepaccountlabelField = value
        End Set
    End Property
    
    Public Property undeposited() As String
        Get
            Return Me.undepositedField
        End Get
        Set
            Me.undepositedField = value
        End Set
    End Property
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an arpaymentitems wrapper with one arpaymentitem child per entry. Nothing entries
    ''' are skipped, and a Nothing array drops the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("arpaymentitem", IsNullable:=false)>  _
    Public Property arpaymentitems() As arpaymentitem()
        Get
            Return Me.arpaymentitemsField
        End Get
        Set
            Me.arpaymentitemsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This single nested element is omitted when it is Nothing; it is not an array, so it appears
    ''' at most once.
    ''' </summary>
    Public Property arpaymentitemdetails() As arpaymentitemdetails
        Get
            Return Me.arpaymentitemdetailsField
        End Get
        Set
            Me.arpaymentitemdetailsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a lineitems wrapper with lineitem children. It can be filled alongside
    ''' arpaymentitems, since nothing here makes the two exclusive.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
    Public Property lineitems() As lineitem()
        Get
            Return Me.lineitemsField
        End Get
        Set
            Me.lineitemsField = value
        End Set
    End Property
End Class
End Namespace
