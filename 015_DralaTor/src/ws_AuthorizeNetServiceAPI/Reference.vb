' Defines the XML data shapes sent to and read from the payment gateway's SOAP interface: a shared
' response base, request bodies for batch and transaction listing, customer-profile transaction
' payloads, and the amount, order, customer, licence and schedule types they hold. Each class is a
' property bag whose public properties XmlSerializer reads and writes, so the element names come
' from the property names and XML attributes, not from the private fields. Optional value-type
' elements are paired with an XmlIgnore'd Specified flag that must be set to True before the
' element is written, and polymorphic members depend on XmlInclude lists so derived types can
' round-trip. Data flows one way per call: a caller fills an object graph, the serializer turns it
' into the SOAP body, and the reply is read back into the same classes. Option Strict Off lets
' narrowing assignments into these properties compile, so out-of-range numbers fail only at run
' time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_AuthorizeNetServiceAPI
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetUnsettledTransactionListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetTransactionListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetBatchStatisticsResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetSettledBatchListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetTransactionDetailsResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateSplitTenderGroupResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetHostedProfilePageResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetCustomerProfileIdsResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ValidateCustomerPaymentProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreateCustomerProfileTransactionResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteCustomerShippingAddressResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteCustomerPaymentProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteCustomerProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateCustomerShippingAddressResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateCustomerPaymentProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UpdateCustomerProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetCustomerShippingAddressResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetCustomerPaymentProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetCustomerProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreateCustomerShippingAddressResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreateCustomerPaymentProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreateCustomerProfileResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ARBGetSubscriptionStatusResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ARBCancelSubscriptionResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ARBUpdateSubscriptionResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ARBCreateSubscriptionResponseType))>  _
    Partial Public Class ANetApiResponseType
        
        ''' <summary>
        ''' Base of every response type in the XmlInclude list above the class. When a derived
        ''' response travels where this base is the declared type, the serializer writes and reads
        ''' it through that list; a derived response left off the list fails with an
        ''' InvalidOperationException. This enum has no Specified flag, so it is always written, and
        ''' an object that never had it set carries the enum's zero value.
        ''' </summary>
        Private resultCodeField As MessageTypeEnum
        
        ''' <summary>
        ''' Written as a messages container with one child per array entry, each child named after
        ''' its type (MessagesTypeMessage), because this property has no XmlElement attribute;
        ''' contrast lineItems further down, which has no wrapper. A Nothing array writes no element
        ''' at all.
        ''' </summary>
        Private messagesField() As MessagesTypeMessage
        
        '''<remarks/>
        Public Property resultCode() As MessageTypeEnum
            Get
                Return Me.resultCodeField
            End Get
            Set
                ' Stores any enum value without checking it; a value with no named enum member
                ' only fails later, when the serializer throws while writing it.
                Me.resultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messages() As MessagesTypeMessage()
            Get
                ' Hands out the stored array reference itself, so changing one of its entries
                ' changes this response's contents as well.
                Return Me.messagesField
            End Get
            Set
                ' Assigning Nothing drops the messages element from the next serialization instead
                ' of writing an empty container.
                Me.messagesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class MessagesTypeMessage
        
        ''' <summary>
        ''' Both code and text are plain strings that the serializer writes only when they are not
        ''' Nothing; nothing here checks their format or pairs one with the other.
        ''' </summary>
        Private codeField As String
        
        Private textField As String
        
        '''<remarks/>
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetUnsettledTransactionListRequestType
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetTransactionListRequestType
        
        ''' <summary>
        ''' The unsettled-list request just above has no members, so it serializes as an empty
        ''' element; this request carries a single batch identifier, kept as a string, that is left
        ''' out of the XML when Nothing.
        ''' </summary>
        Private batchIdField As String
        
        '''<remarks/>
        Public Property batchId() As String
            Get
                Return Me.batchIdField
            End Get
            Set
                Me.batchIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetBatchStatisticsRequestType
        
        ''' <summary>
        ''' Same single-field shape as the transaction-list request, kept as a separate class so the
        ''' serializer writes it under its own XML type name in the service namespace.
        ''' </summary>
        Private batchIdField As String
        
        '''<remarks/>
        Public Property batchId() As String
            Get
                Return Me.batchIdField
            End Get
            Set
                Me.batchIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetSettledBatchListRequestType
        
        ''' <summary>
        ''' Value-type fields cannot be Nothing, so each is paired with a Specified flag.
        ''' XmlSerializer writes the value only when its flag is True and sets the flag when it
        ''' reads the element. For example, includeStatistics = True with includeStatisticsSpecified
        ''' left False sends no includeStatistics element, so the service never sees the True.
        ''' </summary>
        Private includeStatisticsField As Boolean
        
        ''' <summary>
        ''' Hidden from the XML by XmlIgnore on its property; it controls only whether
        ''' includeStatistics is written and is never an element of its own.
        ''' </summary>
        Private includeStatisticsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds DateTime.MinValue until set. The serializer writes it in xs:dateTime form, and how
        ''' the time zone shows up follows the value's DateTimeKind, so a Local, Utc and Unspecified
        ''' value of the same clock time produce different text.
        ''' </summary>
        Private firstSettlementDateField As System.DateTime
        
        Private firstSettlementDateFieldSpecified As Boolean
        
        Private lastSettlementDateField As System.DateTime
        
        Private lastSettlementDateFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property includeStatistics() As Boolean
            Get
                Return Me.includeStatisticsField
            End Get
            Set
                ' Setting the value does not touch includeStatisticsFieldSpecified; the two
                ' setters are independent, so callers must set both.
                Me.includeStatisticsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property includeStatisticsSpecified() As Boolean
            Get
                Return Me.includeStatisticsFieldSpecified
            End Get
            Set
                Me.includeStatisticsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property firstSettlementDate() As System.DateTime
            Get
                ' For example, assigning a first settlement date but leaving
                ' firstSettlementDateSpecified False sends a request with no lower date bound at
                ' all.
                Return Me.firstSettlementDateField
            End Get
            Set
                Me.firstSettlementDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property firstSettlementDateSpecified() As Boolean
            Get
                Return Me.firstSettlementDateFieldSpecified
            End Get
            Set
                Me.firstSettlementDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastSettlementDate() As System.DateTime
            Get
                Return Me.lastSettlementDateField
            End Get
            Set
                Me.lastSettlementDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property lastSettlementDateSpecified() As Boolean
            Get
                ' Read back as True after deserializing a document that contained
                ' lastSettlementDate, and as False when the element was absent.
                Return Me.lastSettlementDateFieldSpecified
            End Get
            Set
                Me.lastSettlementDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class SettingType
        
        ''' <summary>
        ''' A name/value pair of strings, each written only when not Nothing; nothing here restricts
        ''' which names or values are allowed.
        ''' </summary>
        Private settingNameField As String
        
        Private settingValueField As String
        
        '''<remarks/>
        Public Property settingName() As String
            Get
                Return Me.settingNameField
            End Get
            Set
                Me.settingNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property settingValue() As String
            Get
                Return Me.settingValueField
            End Get
            Set
                Me.settingValueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransVoidType
        
        ''' <summary>
        ''' A void carries three Long identifiers, each with its own Specified flag, plus a
        ''' transaction ID string. For example, customerProfileId = 123 with
        ''' customerProfileIdSpecified left False sends only transId, because the Long is written
        ''' only when its flag is True.
        ''' </summary>
        Private customerProfileIdField As Long
        
        Private customerProfileIdFieldSpecified As Boolean
        
        Private customerPaymentProfileIdField As Long
        
        Private customerPaymentProfileIdFieldSpecified As Boolean
        
        Private customerShippingAddressIdField As Long
        
        Private customerShippingAddressIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike the three Long identifiers, this string needs no flag: it is omitted when Nothing
        ''' and written otherwise, even when empty.
        ''' </summary>
        Private transIdField As String
        
        '''<remarks/>
        Public Property customerProfileId() As Long
            Get
                Return Me.customerProfileIdField
            End Get
            Set
                Me.customerProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerProfileIdSpecified() As Boolean
            Get
                Return Me.customerProfileIdFieldSpecified
            End Get
            Set
                Me.customerProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerPaymentProfileId() As Long
            Get
                Return Me.customerPaymentProfileIdField
            End Get
            Set
                Me.customerPaymentProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerPaymentProfileIdSpecified() As Boolean
            Get
                Return Me.customerPaymentProfileIdFieldSpecified
            End Get
            Set
                Me.customerPaymentProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerShippingAddressId() As Long
            Get
                Return Me.customerShippingAddressIdField
            End Get
            Set
                Me.customerShippingAddressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerShippingAddressIdSpecified() As Boolean
            Get
                Return Me.customerShippingAddressIdFieldSpecified
            End Get
            Set
                Me.customerShippingAddressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transId() As String
            Get
                Return Me.transIdField
            End Get
            Set
                Me.transIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransPriorAuthCaptureType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransRefundType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransOrderType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAuthOnlyType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransCaptureOnlyType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAuthCaptureType))>  _
    Partial Public Class ProfileTransAmountType
        
        ''' <summary>
        ''' Base for the prior-auth capture, refund and order transaction shapes, and through the
        ''' order shape for the auth-only, capture-only and auth-capture shapes. Amount has no
        ''' Specified flag, so every one of those payloads writes an amount element, 0 when the
        ''' caller never set it.
        ''' </summary>
        Private amountField As Decimal
        
        ''' <summary>
        ''' Tax, shipping and duty are object references, written only when assigned; a Nothing
        ''' reference leaves that element out.
        ''' </summary>
        Private taxField As ExtendedAmountType
        
        Private shippingField As ExtendedAmountType
        
        Private dutyField As ExtendedAmountType
        
        ''' <summary>
        ''' The XmlElement attribute on lineItems writes each entry as its own lineItems element
        ''' straight under the parent, with no wrapping container. For example, three items give
        ''' three sibling lineItems elements, and an empty or Nothing array gives none.
        ''' </summary>
        Private lineItemsField() As LineItemType
        
        '''<remarks/>
        Public Property amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tax() As ExtendedAmountType
            Get
                Return Me.taxField
            End Get
            Set
                Me.taxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipping() As ExtendedAmountType
            Get
                Return Me.shippingField
            End Get
            Set
                Me.shippingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property duty() As ExtendedAmountType
            Get
                Return Me.dutyField
            End Get
            Set
                Me.dutyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lineItems")>  _
        Public Property lineItems() As LineItemType()
            Get
                ' Returns the stored array reference, so replacing an entry in the returned array
                ' changes this payload too.
                Return Me.lineItemsField
            End Get
            Set
                Me.lineItemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ExtendedAmountType
        
        ''' <summary>
        ''' The amount is always written, 0 when unset, while name and description are written only
        ''' when not Nothing.
        ''' </summary>
        Private amountField As Decimal
        
        Private nameField As String
        
        Private descriptionField As String
        
        '''<remarks/>
        Public Property amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class LineItemType
        
        ''' <summary>
        ''' Strings here are written only when not Nothing, but quantity and unitPrice are Decimal
        ''' without Specified flags, so both are always written, 0 when unset. Decimals go out in
        ''' culture-invariant form, for example 2.5 as "2.5" whatever the thread's culture. Nothing
        ''' here multiplies quantity by unitPrice or checks the line against the parent amount.
        ''' </summary>
        Private itemIdField As String
        
        Private nameField As String
        
        Private descriptionField As String
        
        Private quantityField As Decimal
        
        Private unitPriceField As Decimal
        
        Private taxableField As Boolean
        
        ''' <summary>
        ''' taxable is written only when this flag is True, so False with the flag set sends taxable
        ''' false, while the flag left False sends no taxable element.
        ''' </summary>
        Private taxableFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property itemId() As String
            Get
                Return Me.itemIdField
            End Get
            Set
                Me.itemIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Decimal
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitPrice() As Decimal
            Get
                Return Me.unitPriceField
            End Get
            Set
                Me.unitPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxable() As Boolean
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxableSpecified() As Boolean
            Get
                Return Me.taxableFieldSpecified
            End Get
            Set
                Me.taxableFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransPriorAuthCaptureType
        Inherits ProfileTransAmountType
        
        ''' <summary>
        ''' Adds the same three flagged Long identifiers and transaction ID as the void shape to the
        ''' inherited amount members. The serializer writes base-class members first, so the element
        ''' order is amount, tax, shipping, duty, lineItems, then these; the inherited amount is
        ''' always present.
        ''' </summary>
        Private customerProfileIdField As Long
        
        Private customerProfileIdFieldSpecified As Boolean
        
        Private customerPaymentProfileIdField As Long
        
        Private customerPaymentProfileIdFieldSpecified As Boolean
        
        Private customerShippingAddressIdField As Long
        
        Private customerShippingAddressIdFieldSpecified As Boolean
        
        Private transIdField As String
        
        '''<remarks/>
        Public Property customerProfileId() As Long
            Get
                Return Me.customerProfileIdField
            End Get
            Set
                Me.customerProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerProfileIdSpecified() As Boolean
            Get
                Return Me.customerProfileIdFieldSpecified
            End Get
            Set
                Me.customerProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerPaymentProfileId() As Long
            Get
                Return Me.customerPaymentProfileIdField
            End Get
            Set
                Me.customerPaymentProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerPaymentProfileIdSpecified() As Boolean
            Get
                Return Me.customerPaymentProfileIdFieldSpecified
            End Get
            Set
                Me.customerPaymentProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerShippingAddressId() As Long
            Get
                Return Me.customerShippingAddressIdField
            End Get
            Set
                Me.customerShippingAddressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerShippingAddressIdSpecified() As Boolean
            Get
                Return Me.customerShippingAddressIdFieldSpecified
            End Get
            Set
                Me.customerShippingAddressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transId() As String
            Get
                Return Me.transIdField
            End Get
            Set
                Me.transIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransRefundType
        Inherits ProfileTransAmountType
        
        ''' <summary>
        ''' Refund adds masked card and bank strings and an order on top of the inherited amount
        ''' members and the three flagged identifiers. As with every subtype here, base-class
        ''' elements come first in the XML, followed by these members in declaration order.
        ''' </summary>
        Private customerProfileIdField As Long
        
        Private customerProfileIdFieldSpecified As Boolean
        
        Private customerPaymentProfileIdField As Long
        
        Private customerPaymentProfileIdFieldSpecified As Boolean
        
        Private customerShippingAddressIdField As Long
        
        Private customerShippingAddressIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' These strings are stored and sent exactly as given; no masking is done here, so what
        ''' reaches the wire is whatever the caller assigned.
        ''' </summary>
        Private creditCardNumberMaskedField As String
        
        Private bankRoutingNumberMaskedField As String
        
        Private bankAccountNumberMaskedField As String
        
        ''' <summary>
        ''' Declared as OrderExType, so an assigned order is written without an xsi:type attribute
        ''' and is omitted entirely when Nothing.
        ''' </summary>
        Private orderField As OrderExType
        
        Private transIdField As String
        
        '''<remarks/>
        Public Property customerProfileId() As Long
            Get
                Return Me.customerProfileIdField
            End Get
            Set
                Me.customerProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerProfileIdSpecified() As Boolean
            Get
                Return Me.customerProfileIdFieldSpecified
            End Get
            Set
                Me.customerProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerPaymentProfileId() As Long
            Get
                Return Me.customerPaymentProfileIdField
            End Get
            Set
                Me.customerPaymentProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerPaymentProfileIdSpecified() As Boolean
            Get
                Return Me.customerPaymentProfileIdFieldSpecified
            End Get
            Set
                Me.customerPaymentProfileIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerShippingAddressId() As Long
            Get
                Return Me.customerShippingAddressIdField
            End Get
            Set
                Me.customerShippingAddressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerShippingAddressIdSpecified() As Boolean
            Get
                Return Me.customerShippingAddressIdFieldSpecified
            End Get
            Set
                Me.customerShippingAddressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property creditCardNumberMasked() As String
            Get
                Return Me.creditCardNumberMaskedField
            End Get
            Set
                Me.creditCardNumberMaskedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bankRoutingNumberMasked() As String
            Get
                Return Me.bankRoutingNumberMaskedField
            End Get
            Set
                Me.bankRoutingNumberMaskedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bankAccountNumberMasked() As String
            Get
                Return Me.bankAccountNumberMaskedField
            End Get
            Set
                Me.bankAccountNumberMaskedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property order() As OrderExType
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transId() As String
            Get
                Return Me.transIdField
            End Get
            Set
                Me.transIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class OrderExType
        Inherits OrderType
        
        ''' <summary>
        ''' Adds purchaseOrderNumber to the inherited invoiceNumber and description, and the
        ''' serializer writes it after them because base members come first.
        ''' </summary>
        Private purchaseOrderNumberField As String
        
        '''<remarks/>
        Public Property purchaseOrderNumber() As String
            Get
                Return Me.purchaseOrderNumberField
            End Get
            Set
                Me.purchaseOrderNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OrderExType))>  _
    Partial Public Class OrderType
        
        ''' <summary>
        ''' The XmlInclude on this class lets an OrderExType stand where OrderType is the declared
        ''' type; the serializer then marks it with xsi:type. Both strings are omitted when Nothing.
        ''' </summary>
        Private invoiceNumberField As String
        
        Private descriptionField As String
        
        '''<remarks/>
        Public Property invoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAuthOnlyType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransCaptureOnlyType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAuthCaptureType))>  _
    Partial Public Class ProfileTransOrderType
        Inherits ProfileTransAmountType
        
        ''' <summary>
        ''' Unlike the void, prior-auth and refund shapes, customerProfileId and
        ''' customerPaymentProfileId here have no Specified flags, so both are always written, 0
        ''' when unset; callers must assign them. Only the shipping address ID is optional through
        ''' its flag.
        ''' </summary>
        Private customerProfileIdField As Long
        
        Private customerPaymentProfileIdField As Long
        
        Private customerShippingAddressIdField As Long
        
        Private customerShippingAddressIdFieldSpecified As Boolean
        
        Private orderField As OrderExType
        
        ''' <summary>
        ''' taxExempt and recurringBilling each go out only when their Specified flag is True, so
        ''' leaving a flag False sends no element rather than a false value.
        ''' </summary>
        Private taxExemptField As Boolean
        
        Private taxExemptFieldSpecified As Boolean
        
        Private recurringBillingField As Boolean
        
        Private recurringBillingFieldSpecified As Boolean
        
        ''' <summary>
        ''' cardCode is written only when not Nothing; its content and length are not checked here.
        ''' </summary>
        Private cardCodeField As String
        
        ''' <summary>
        ''' splitTenderId follows the same flag rule: 0 with splitTenderIdSpecified True is sent as
        ''' 0, while leaving the flag False sends no element.
        ''' </summary>
        Private splitTenderIdField As Long
        
        Private splitTenderIdFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property customerProfileId() As Long
            Get
                Return Me.customerProfileIdField
            End Get
            Set
                Me.customerProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerPaymentProfileId() As Long
            Get
                Return Me.customerPaymentProfileIdField
            End Get
            Set
                Me.customerPaymentProfileIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerShippingAddressId() As Long
            Get
                Return Me.customerShippingAddressIdField
            End Get
            Set
                Me.customerShippingAddressIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerShippingAddressIdSpecified() As Boolean
            Get
                Return Me.customerShippingAddressIdFieldSpecified
            End Get
            Set
                Me.customerShippingAddressIdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property order() As OrderExType
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxExempt() As Boolean
            Get
                Return Me.taxExemptField
            End Get
            Set
                Me.taxExemptField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxExemptSpecified() As Boolean
            Get
                Return Me.taxExemptFieldSpecified
            End Get
            Set
                Me.taxExemptFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property recurringBilling() As Boolean
            Get
                Return Me.recurringBillingField
            End Get
            Set
                Me.recurringBillingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recurringBillingSpecified() As Boolean
            Get
                Return Me.recurringBillingFieldSpecified
            End Get
            Set
                Me.recurringBillingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cardCode() As String
            Get
                Return Me.cardCodeField
            End Get
            Set
                Me.cardCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property splitTenderId() As Long
            Get
                Return Me.splitTenderIdField
            End Get
            Set
                Me.splitTenderIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property splitTenderIdSpecified() As Boolean
            Get
                ' The inherited order members are shared by the auth-only, capture-only and
                ' auth-capture subtypes listed in this class's XmlInclude attributes.
                Return Me.splitTenderIdFieldSpecified
            End Get
            Set
                Me.splitTenderIdFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransAuthOnlyType
        Inherits ProfileTransOrderType
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransCaptureOnlyType
        Inherits ProfileTransOrderType
        
        ''' <summary>
        ''' Capture-only is the one order subtype here that adds a member, the approval code string,
        ''' omitted when Nothing. The auth-only and auth-capture subtypes declare nothing of their
        ''' own and differ from each other only by class, which ProfileTransactionType.Item turns
        ''' into different element names.
        ''' </summary>
        Private approvalCodeField As String
        
        '''<remarks/>
        Public Property approvalCode() As String
            Get
                Return Me.approvalCodeField
            End Get
            Set
                Me.approvalCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransAuthCaptureType
        Inherits ProfileTransOrderType
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ProfileTransactionType
        
        ''' <summary>
        ''' Holds exactly one transaction payload, chosen by its runtime type. For example,
        ''' assigning a ProfileTransRefundType writes a profileTransRefund element. An instance of
        ''' any class not listed in the attributes, including ProfileTransOrderType or
        ''' ProfileTransAmountType themselves, makes serialization throw an
        ''' InvalidOperationException. Nothing writes no element, and on reading, the element name
        ''' decides which class is created.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("profileTransAuthCapture", GetType(ProfileTransAuthCaptureType)),  _
         System.Xml.Serialization.XmlElementAttribute("profileTransAuthOnly", GetType(ProfileTransAuthOnlyType)),  _
         System.Xml.Serialization.XmlElementAttribute("profileTransCaptureOnly", GetType(ProfileTransCaptureOnlyType)),  _
         System.Xml.Serialization.XmlElementAttribute("profileTransPriorAuthCapture", GetType(ProfileTransPriorAuthCaptureType)),  _
         System.Xml.Serialization.XmlElementAttribute("profileTransRefund", GetType(ProfileTransRefundType)),  _
         System.Xml.Serialization.XmlElementAttribute("profileTransVoid", GetType(ProfileTransVoidType))>  _
        Public Property Item() As Object
            Get
                ' Callers get back an Object and should test its runtime type, for example with
                ' TypeOf, before reading members. Under Option Strict Off a late-bound member
                ' access also compiles but fails at run time when the actual payload lacks that
                ' member.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerType
        
        ''' <summary>
        ''' The customer type enum goes out only when typeSpecified is True; otherwise the element
        ''' is left out, even if type holds a nonzero value.
        ''' </summary>
        Private typeField As CustomerTypeEnum
        
        Private typeFieldSpecified As Boolean
        
        ''' <summary>
        ''' id, email, phone, fax and tax ID are plain strings written when not Nothing; this class
        ''' does not check their format.
        ''' </summary>
        Private idField As String
        
        Private emailField As String
        
        Private phoneNumberField As String
        
        Private faxNumberField As String
        
        ''' <summary>
        ''' Declared as DriversLicenseType, so it can hold that class or a subtype of it; the masked
        ''' licence derives from the shared base rather than from this class, so it does not fit
        ''' here.
        ''' </summary>
        Private driversLicenseField As DriversLicenseType
        
        Private taxIdField As String
        
        '''<remarks/>
        Public Property type() As CustomerTypeEnum
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property faxNumber() As String
            Get
                Return Me.faxNumberField
            End Get
            Set
                Me.faxNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property driversLicense() As DriversLicenseType
            Get
                Return Me.driversLicenseField
            End Get
            Set
                Me.driversLicenseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxId() As String
            Get
                Return Me.taxIdField
            End Get
            Set
                Me.taxIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class DriversLicenseType
        Inherits DriversLicenseBaseType
        
        ''' <summary>
        ''' Adds number and dateOfBirth strings after the inherited state element. dateOfBirth is
        ''' kept as a string, so no date parsing or format check happens before it is sent.
        ''' </summary>
        Private numberField As String
        
        Private dateOfBirthField As String
        
        '''<remarks/>
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DriversLicenseMaskedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DriversLicenseType))>  _
    Partial Public Class DriversLicenseBaseType
        
        ''' <summary>
        ''' Base for the plain and masked licence shapes, both listed in XmlInclude so either can
        ''' travel where this base is the declared type. The state is written first in both, and
        ''' omitted when Nothing.
        ''' </summary>
        Private stateField As String
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class DriversLicenseMaskedType
        Inherits DriversLicenseBaseType
        
        ''' <summary>
        ''' Same members and element names as DriversLicenseType; the two are told apart only by
        ''' their class, which the serializer records as xsi:type when the declared type is the
        ''' shared base.
        ''' </summary>
        Private numberField As String
        
        Private dateOfBirthField As String
        
        '''<remarks/>
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class PaymentScheduleTypeInterval
        
        ''' <summary>
        ''' Neither length nor unit has a Specified flag, so both are always written; unset values
        ''' go out as 0 and as the enum's zero value. length is a Short, so under Option Strict Off
        ''' an Integer such as 40000 assigned here compiles but throws an OverflowException at run
        ''' time.
        ''' </summary>
        Private lengthField As Short
        
        Private unitField As ARBSubscriptionUnitEnum
        
        '''<remarks/>
        Public Property length() As Short
            Get
                Return Me.lengthField
            End Get
            Set
                ' Any Short is accepted here, including zero and negative values; no range check
                ' happens before serialization.
                Me.lengthField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unit() As ARBSubscriptionUnitEnum
            Get
                Return Me.unitField
            End Get
            Set
                ' Stores whatever unit value is given; a value with no named enum member makes the
                ' serializer throw when it writes this object.
                Me.unitField = value
            End Set
        End Property
    End Class
    
End Namespace
