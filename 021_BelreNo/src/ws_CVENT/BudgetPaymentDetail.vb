' Represents one budget payment entry as the attributes of an XML element, exchanged through
' XmlSerializer in the 2006-11 schema namespace. Text fields such as the id, name, type, reference
' number and both currency fields are written whenever they are non-null. The payment date and the
' amount are value types, so each has a Specified flag that decides whether it is written and
' reports whether it was present when read.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class BudgetPaymentDetail
    
    Private paymentDetailIdField As String
        
    Private paymentNameField As String
        
    Private paymentTypeField As String
        
    Private paymentDateField As Date

    ''' <summary>
    ''' Stays False until it is set, so a new instance writes no PaymentDate even after a date has
    ''' been assigned. Callers must set both the date and this flag.
    ''' </summary>
    Private paymentDateFieldSpecified As Boolean

    Private amountField As Decimal

    Private amountFieldSpecified As Boolean

    Private referenceNumberField As String
        
    Private currencyField As String
        
    Private currencyCodeField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property PaymentDetailId() As String
            Get
                Return Me.paymentDetailIdField
            End Get
            Set
                Me.paymentDetailIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property PaymentName() As String
            Get
                Return Me.paymentNameField
            End Get
            Set
                Me.paymentNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property PaymentType() As String
            Get
                Return Me.paymentTypeField
            End Get
            Set
                Me.paymentTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an xs:dateTime attribute. When the attribute is absent on input, the value
        ''' stays at Date.MinValue and PaymentDateSpecified stays False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property PaymentDate() As Date
            Get
                Return Me.paymentDateField
            End Get
            Set
                Me.paymentDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property PaymentDateSpecified() As Boolean
            Get
                Return Me.paymentDateFieldSpecified
            End Get
            Set
                Me.paymentDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal keeps its scale through serialization, so 100.50 is written as 100.50, not
        ''' 100.5.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for Amount to be sent. An intended amount of 0 with this flag False can't
        ''' be told apart from having no amount.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                Me.referenceNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Currency and CurrencyCode are independent attributes. No code here links them, so each
        ''' is written exactly as assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
End Class
End Namespace
