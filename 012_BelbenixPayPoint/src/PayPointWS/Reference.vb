' Defines the plain data classes that XmlSerializer turns into, and reads back from, the XML
' elements of the ePay service's requests and results. Every class is a set of private fields
' behind pass-through properties, so values are stored and returned exactly as given, with no
' validation, parsing or derived values. A payment request nests EPayPaymentInfo, which holds an
' EFT or card block, and the EFT block nests billing and shipping EPayAddress objects. Results
' derive from EPayResult, and payment records and schedules come back as their own types. Defaults
' come from field initializers paired with DefaultValueAttribute, which decides which elements are
' left out of the XML.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PayPointWS
    
    ''' <summary>
    ''' Request body for making a payment. It extends EPayRequest, so the serializer writes the
    ''' inherited members along with the ones below. XmlType places the element in the service's XML
    ''' namespace, and changing that namespace stops the element names from matching what the
    ''' service expects. Serializable allows runtime serialization of the private fields.
    ''' DebuggerStepThrough makes the debugger step over these accessors. DesignerCategory("code")
    ''' keeps the file out of the visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayMakePaymentRequest
        Inherits EPayRequest
        
        ''' <summary>
        ''' String fields start as Nothing, and XmlSerializer writes no element for a Nothing
        ''' string. A request that never sets GroupID therefore carries no GroupID element at all,
        ''' rather than an empty one.
        ''' </summary>
        Private groupIDField As String
        
        ''' <summary>
        ''' RegistrationID, RecurringPaymentID and Reference are passed through as opaque strings.
        ''' The same property names appear on the schedule, payment and registration types below, so
        ''' an ID read from one of those results can be copied here as is.
        ''' </summary>
        Private registrationIDField As String
        
        Private recurringPaymentIDField As String
        
        Private transactionBatchIDField As String
        
        Private referenceField As String
        
        Private aAAUserIDField As String
        
        ''' <summary>
        ''' The field initializer and the DefaultValueAttribute on PaymentFlags both use None. While
        ''' the value stays None, XmlSerializer omits the element. A receiver that finds no element
        ''' leaves its own field at the initializer's None, so the two ends agree. If the attribute
        ''' and the initializer are ever changed, they must change together.
        ''' </summary>
        Private paymentFlagsField As EPayMakePaymentFlags = EPayMakePaymentFlags.None
        
        ''' <summary>
        ''' PaymentDate is a String, not a DateTime, so nothing here parses, formats or checks it.
        ''' Whatever text the caller assigns is written into the XML character for character.
        ''' </summary>
        Private paymentDateField As String
        
        ''' <summary>
        ''' Decimal is a value type with no DefaultValueAttribute, so XmlSerializer always writes
        ''' this element. An untouched amount goes out as 0, not as a missing element.
        ''' </summary>
        Private paymentAmountField As Decimal
        
        ''' <summary>
        ''' ConvenienceFee and TaxAmount are sent as separate elements beside PaymentAmount, and the
        ''' class never adds them. For example, 100.00, 2.50 and 0 are written as three elements,
        ''' and no total of 102.50 appears anywhere in this type.
        ''' </summary>
        Private convenienceFeeField As Decimal
        
        Private taxAmountField As Decimal
        
        ''' <summary>
        ''' PaymentInfo holds the payment method. If it is left as Nothing, the element is omitted
        ''' and the request carries no account or card data.
        ''' </summary>
        Private paymentInfoField As EPayPaymentInfo
        
        '''<remarks/>
        Public Property GroupID() As String
            Get
                Return Me.groupIDField
            End Get
            Set
                ' Every setter in these classes stores the value directly. A maintainer who needs
                ' validation or normalisation must add it in the calling code, because assigning a
                ' property never rejects input here.
                Me.groupIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionBatchID() As String
            Get
                Return Me.transactionBatchIDField
            End Get
            Set
                Me.transactionBatchIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reference() As String
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AAAUserID() As String
            Get
                Return Me.aAAUserIDField
            End Get
            Set
                Me.aAAUserIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayMakePaymentFlags.None)>  _
        Public Property PaymentFlags() As EPayMakePaymentFlags
            Get
                Return Me.paymentFlagsField
            End Get
            Set
                Me.paymentFlagsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentDate() As String
            Get
                Return Me.paymentDateField
            End Get
            Set
                Me.paymentDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConvenienceFee() As Decimal
            Get
                Return Me.convenienceFeeField
            End Get
            Set
                Me.convenienceFeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxAmount() As Decimal
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentInfo() As EPayPaymentInfo
            Get
                Return Me.paymentInfoField
            End Get
            Set
                Me.paymentInfoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayPaymentInfo
        
        ''' <summary>
        ''' EPayPaymentInfo wraps the payment method. PaymentMedium is an enum tag, and
        ''' PaymentInfoEFT and PaymentInfoCC are separate optional blocks. Nothing in this class
        ''' ties the tag to which block is filled, so both blocks, one block or neither can be set.
        ''' Each one that is not Nothing is serialized.
        ''' </summary>
        Private paymentMediumField As EPayPaymentMedium = EPayPaymentMedium.Unknown
        
        ''' <summary>
        ''' The EFT block holds bank account details. When PaymentInfoEFT is Nothing, no element is
        ''' written for it.
        ''' </summary>
        Private paymentInfoEFTField As EPayPaymentInfoEFT
        
        ''' <summary>
        ''' The card block's type is EPayPaymentInfoCC. When PaymentInfoCC is Nothing, its element
        ''' is omitted, the same as for the EFT block.
        ''' </summary>
        Private paymentInfoCCField As EPayPaymentInfoCC
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayPaymentMedium.Unknown)>  _
        Public Property PaymentMedium() As EPayPaymentMedium
            Get
                ' PaymentMedium starts at Unknown, and its DefaultValueAttribute matches. A
                ' payment built without setting the medium therefore sends no PaymentMedium
                ' element, rather than sending Unknown explicitly.
                Return Me.paymentMediumField
            End Get
            Set
                Me.paymentMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentInfoEFT() As EPayPaymentInfoEFT
            Get
                Return Me.paymentInfoEFTField
            End Get
            Set
                Me.paymentInfoEFTField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentInfoCC() As EPayPaymentInfoCC
            Get
                Return Me.paymentInfoCCField
            End Get
            Set
                Me.paymentInfoCCField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayPaymentInfoEFT
        
        ''' <summary>
        ''' EPayPaymentInfoEFT groups bank-account payment data, identity fields, the authorization
        ''' channel and two addresses. Its four enum fields are initialized to values that match
        ''' their DefaultValueAttributes. Any of them left at that value is dropped from the XML,
        ''' while every string that is not Nothing is written.
        ''' </summary>
        Private accountTypeField As EPayEFTAccountType = EPayEFTAccountType.Unknown
        
        ''' <summary>
        ''' BankRoutingNumber and BankAccountNumber are kept as strings, so leading zeros survive.
        ''' Their length and digits are not checked here.
        ''' </summary>
        Private bankRoutingNumberField As String
        
        Private bankAccountNumberField As String
        
        Private bankStateField As String
        
        Private bankNameField As String
        
        ''' <summary>
        ''' DriversLicenseNumber and DriversLicenseState are independent strings. Setting one does
        ''' not require setting the other.
        ''' </summary>
        Private driversLicenseNumberField As String
        
        Private driversLicenseStateField As String
        
        ''' <summary>
        ''' SSN, like the other identity fields, is held and serialized exactly as the caller gives
        ''' it. No masking or formatting is applied by this class.
        ''' </summary>
        Private sSNField As String
        
        Private businessNameField As String
        
        Private federalTaxIDField As String
        
        ''' <summary>
        ''' UserIPAddress is free text. It is not parsed as an address, so any string, including an
        ''' empty one, is sent unchanged.
        ''' </summary>
        Private userIPAddressField As String
        
        ''' <summary>
        ''' AuthorizationMedium uses the same EPayPaymentChannel enum as PaymentChannel on the
        ''' payment records below. It starts at Unknown and is omitted while it stays there.
        ''' </summary>
        Private authorizationMediumField As EPayPaymentChannel = EPayPaymentChannel.Unknown
        
        ''' <summary>
        ''' PreNoteStatus follows the same pattern. Its initializer and its DefaultValueAttribute
        ''' are both Unknown, so an unset status produces no element.
        ''' </summary>
        Private preNoteStatusField As EPayPreNoteStatus = EPayPreNoteStatus.Unknown
        
        ''' <summary>
        ''' RecurringIndicator defaults to EPayRecurringIndicator.S, not to an Unknown member. An
        ''' EFT block whose indicator is never changed goes out with no RecurringIndicator element,
        ''' and a receiver reading it keeps S.
        ''' </summary>
        Private recurringIndicatorField As EPayRecurringIndicator = EPayRecurringIndicator.S
        
        ''' <summary>
        ''' AddressShipping and AddressBilling may point to the same EPayAddress instance.
        ''' XmlSerializer does not preserve references, so that shared instance is written out twice
        ''' as two independent copies.
        ''' </summary>
        Private addressShippingField As EPayAddress
        
        Private addressBillingField As EPayAddress
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayEFTAccountType.Unknown)>  _
        Public Property AccountType() As EPayEFTAccountType
            Get
                ' Every getter returns the stored field with no fallback logic. A value read back
                ' is the last value assigned, or the field initializer's value.
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BankRoutingNumber() As String
            Get
                Return Me.bankRoutingNumberField
            End Get
            Set
                Me.bankRoutingNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BankAccountNumber() As String
            Get
                Return Me.bankAccountNumberField
            End Get
            Set
                Me.bankAccountNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BankState() As String
            Get
                Return Me.bankStateField
            End Get
            Set
                Me.bankStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BankName() As String
            Get
                Return Me.bankNameField
            End Get
            Set
                Me.bankNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DriversLicenseNumber() As String
            Get
                Return Me.driversLicenseNumberField
            End Get
            Set
                Me.driversLicenseNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DriversLicenseState() As String
            Get
                Return Me.driversLicenseStateField
            End Get
            Set
                Me.driversLicenseStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BusinessName() As String
            Get
                Return Me.businessNameField
            End Get
            Set
                Me.businessNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FederalTaxID() As String
            Get
                Return Me.federalTaxIDField
            End Get
            Set
                Me.federalTaxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserIPAddress() As String
            Get
                Return Me.userIPAddressField
            End Get
            Set
                Me.userIPAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayPaymentChannel.Unknown)>  _
        Public Property AuthorizationMedium() As EPayPaymentChannel
            Get
                Return Me.authorizationMediumField
            End Get
            Set
                Me.authorizationMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayPreNoteStatus.Unknown)>  _
        Public Property PreNoteStatus() As EPayPreNoteStatus
            Get
                Return Me.preNoteStatusField
            End Get
            Set
                Me.preNoteStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayRecurringIndicator.S)>  _
        Public Property RecurringIndicator() As EPayRecurringIndicator
            Get
                Return Me.recurringIndicatorField
            End Get
            Set
                Me.recurringIndicatorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressShipping() As EPayAddress
            Get
                Return Me.addressShippingField
            End Get
            Set
                Me.addressShippingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressBilling() As EPayAddress
            Get
                Return Me.addressBillingField
            End Get
            Set
                Me.addressBillingField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayAddress
        
        ''' <summary>
        ''' EPayAddress holds a person's name parts, contact details and postal fields, all as plain
        ''' strings. NameFull is the only field with a non-Nothing default. The first, last and
        ''' middle names are never combined into NameFull by this class.
        ''' </summary>
        Private nameFirstField As String
        
        Private nameLastField As String
        
        Private nameMiddleField As String
        
        ''' <summary>
        ''' NameFull starts as "No Name", and its DefaultValueAttribute uses the same text. An
        ''' address whose NameFull is still "No Name" is serialized without a NameFull element. On
        ''' the receiving side the initializer restores "No Name". A real name such as "Pat Lee" is
        ''' written normally.
        ''' </summary>
        Private nameFullField As String = "No Name"
        
        Private phone1Field As String
        
        Private phone2Field As String
        
        Private emailField As String
        
        Private street1Field As String
        
        Private street2Field As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        Private countryField As String
        
        '''<remarks/>
        Public Property NameFirst() As String
            Get
                ' NameFirst, NameLast and NameMiddle are separate optional strings. Filling them
                ' does not update NameFull, so callers must keep the two forms consistent
                ' themselves.
                Return Me.nameFirstField
            End Get
            Set
                Me.nameFirstField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NameLast() As String
            Get
                Return Me.nameLastField
            End Get
            Set
                Me.nameLastField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NameMiddle() As String
            Get
                Return Me.nameMiddleField
            End Get
            Set
                Me.nameMiddleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("No Name")>  _
        Public Property NameFull() As String
            Get
                Return Me.nameFullField
            End Get
            Set
                ' Assigning Nothing to NameFull also suppresses the element, because Nothing
                ' strings are not written. Any receiver that deserializes into this class will
                ' then read the name back as "No Name", not as Nothing.
                Me.nameFullField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone1() As String
            Get
                ' Phone1, Phone2 and Email are stored exactly as given, with no format check.
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone2() As String
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Street1() As String
            Get
                Return Me.street1Field
            End Get
            Set
                Me.street1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Street2() As String
            Get
                Return Me.street2Field
            End Get
            Set
                Me.street2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Zip() As String
            Get
                ' Zip and Country are strings, so postal codes with letters, dashes or leading
                ' zeros pass through unchanged.
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayWSRecurringSchedule
        
        ''' <summary>
        ''' EPayWSRecurringSchedule describes one recurring payment schedule as returned in schedule
        ''' results. It carries IDs, four date strings, the interval definition, amounts and a
        ''' disabled state. None of the dates are parsed, and NextPayDate is not computed from
        ''' BeginDate or the interval here.
        ''' </summary>
        Private appIDField As String
        
        Private recurringPaymentIDField As String
        
        Private registrationIDField As String
        
        ''' <summary>
        ''' BeginDate, EndDate, NextPayDate and CreatedDate are strings. Their order and format are
        ''' whatever the service sent, and comparing them as text does not compare them as dates.
        ''' </summary>
        Private beginDateField As String
        
        Private endDateField As String
        
        Private nextPayDateField As String
        
        Private createdDateField As String
        
        ''' <summary>
        ''' RecurringIntervalType has no initializer and no DefaultValueAttribute. It therefore
        ''' starts at the enum's zero-valued member and is always written.
        ''' </summary>
        Private recurringIntervalTypeField As EPayRecurringIntervalType
        
        ''' <summary>
        ''' The four IntervalParam strings carry the interval settings as raw text. Nothing in this
        ''' class checks them against RecurringIntervalType or requires any of them to be set.
        ''' </summary>
        Private intervalParam1Field As String
        
        Private intervalParam2Field As String
        
        Private intervalParam3Field As String
        
        Private intervalParam4Field As String
        
        ''' <summary>
        ''' PaymentAmount and ConvFeeAmount are both always serialized as Decimals. Neither is
        ''' derived from the other.
        ''' </summary>
        Private paymentAmountField As Decimal
        
        Private convFeeAmountField As Decimal
        
        Private referenceField As String
        
        ''' <summary>
        ''' ScheduleType is a raw Integer rather than an enum, so any number, including 0 for an
        ''' unset value, is accepted and written.
        ''' </summary>
        Private scheduleTypeField As Integer
        
        Private disabledReasonField As String
        
        ''' <summary>
        ''' IsDisabled defaults to False and is always written. DisabledReason is independent of it,
        ''' so the flag can be True with a Nothing reason, or False with a reason present.
        ''' </summary>
        Private isDisabledField As Boolean
        
        '''<remarks/>
        Public Property AppID() As String
            Get
                Return Me.appIDField
            End Get
            Set
                Me.appIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BeginDate() As String
            Get
                Return Me.beginDateField
            End Get
            Set
                Me.beginDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NextPayDate() As String
            Get
                Return Me.nextPayDateField
            End Get
            Set
                Me.nextPayDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatedDate() As String
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecurringIntervalType() As EPayRecurringIntervalType
            Get
                Return Me.recurringIntervalTypeField
            End Get
            Set
                Me.recurringIntervalTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IntervalParam1() As String
            Get
                Return Me.intervalParam1Field
            End Get
            Set
                Me.intervalParam1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IntervalParam2() As String
            Get
                Return Me.intervalParam2Field
            End Get
            Set
                Me.intervalParam2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IntervalParam3() As String
            Get
                Return Me.intervalParam3Field
            End Get
            Set
                Me.intervalParam3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IntervalParam4() As String
            Get
                Return Me.intervalParam4Field
            End Get
            Set
                Me.intervalParam4Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConvFeeAmount() As Decimal
            Get
                Return Me.convFeeAmountField
            End Get
            Set
                Me.convFeeAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reference() As String
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ScheduleType() As Integer
            Get
                Return Me.scheduleTypeField
            End Get
            Set
                Me.scheduleTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DisabledReason() As String
            Get
                Return Me.disabledReasonField
            End Get
            Set
                Me.disabledReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDisabled() As Boolean
            Get
                Return Me.isDisabledField
            End Get
            Set
                Me.isDisabledField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayWSPaymentFS
        
        ''' <summary>
        ''' EPayWSPaymentFS is a single flat payment record. It has most of the fields of
        ''' EPayWSPayment plus the PaymentCommand and PaymentCode of EPayWSPaymentEx, but it has no
        ''' PaymentResultCode and no LastPaymentStatus. It does not inherit from either type, so
        ''' values must be copied field by field to convert between them.
        ''' </summary>
        Private transactionIDField As String
        
        Private paymentIDField As String
        
        Private appIDField As String
        
        ''' <summary>
        ''' XmlSerializer writes elements in property declaration order. Here ConfirmationNumber
        ''' comes right after AppID, while in EPayWSPayment it comes near the end. Moving a property
        ''' changes the order of elements on the wire.
        ''' </summary>
        Private confirmationNumberField As String
        
        ''' <summary>
        ''' TransactionResultCode has no DefaultValueAttribute, so it is always written, even when
        ''' it still holds the enum's zero-valued member.
        ''' </summary>
        Private transactionResultCodeField As EPayResultCode
        
        Private paymentTimestampField As String
        
        Private paymentPostDateField As String
        
        ''' <summary>
        ''' PaymentAmount, OriginalTransactionAmount and NetTransactionAmount are three independent
        ''' Decimals. The class does not compute the net amount from the others.
        ''' </summary>
        Private paymentAmountField As Decimal
        
        Private originalTransactionAmountField As Decimal
        
        Private netTransactionAmountField As Decimal
        
        Private customReferenceField As String
        
        Private registrationIDField As String
        
        Private recurringPaymentIDField As String
        
        Private fullNameField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' AccountNumber and RoutingNumber are strings, so leading zeros are kept. In this type
        ''' RoutingNumber directly follows AccountNumber, which is not the case in EPayWSPayment.
        ''' </summary>
        Private accountNumberField As String
        
        Private routingNumberField As String
        
        ''' <summary>
        ''' PaymentMedium, EFTAccountType, CardType and PaymentChannel have no initializers or
        ''' DefaultValueAttributes. Each starts at its enum's zero member and always appears in the
        ''' output.
        ''' </summary>
        Private paymentMediumField As EPayPaymentMedium
        
        Private eFTAccountTypeField As EPayEFTAccountType
        
        Private cardTypeField As EPayCardType
        
        Private paymentChannelField As EPayPaymentChannel
        
        Private userIDField As String
        
        ''' <summary>
        ''' ACHReturnCode is carried as text. An empty or Nothing value only means no code was
        ''' supplied, and Nothing omits the element.
        ''' </summary>
        Private aCHReturnCodeField As String
        
        Private paymentCommandField As String
        
        ''' <summary>
        ''' PaymentCommand and PaymentCode appear here as ordinary members. On EPayWSPaymentEx the
        ''' same two names are added by subclassing instead.
        ''' </summary>
        Private paymentCodeField As String
        
        '''<remarks/>
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentID() As String
            Get
                Return Me.paymentIDField
            End Get
            Set
                Me.paymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AppID() As String
            Get
                Return Me.appIDField
            End Get
            Set
                Me.appIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionResultCode() As EPayResultCode
            Get
                Return Me.transactionResultCodeField
            End Get
            Set
                Me.transactionResultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentTimestamp() As String
            Get
                Return Me.paymentTimestampField
            End Get
            Set
                Me.paymentTimestampField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentPostDate() As String
            Get
                Return Me.paymentPostDateField
            End Get
            Set
                Me.paymentPostDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OriginalTransactionAmount() As Decimal
            Get
                Return Me.originalTransactionAmountField
            End Get
            Set
                Me.originalTransactionAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NetTransactionAmount() As Decimal
            Get
                Return Me.netTransactionAmountField
            End Get
            Set
                Me.netTransactionAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomReference() As String
            Get
                Return Me.customReferenceField
            End Get
            Set
                Me.customReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoutingNumber() As String
            Get
                Return Me.routingNumberField
            End Get
            Set
                Me.routingNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMedium() As EPayPaymentMedium
            Get
                Return Me.paymentMediumField
            End Get
            Set
                Me.paymentMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EFTAccountType() As EPayEFTAccountType
            Get
                Return Me.eFTAccountTypeField
            End Get
            Set
                Me.eFTAccountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardType() As EPayCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentChannel() As EPayPaymentChannel
            Get
                Return Me.paymentChannelField
            End Get
            Set
                Me.paymentChannelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ACHReturnCode() As String
            Get
                Return Me.aCHReturnCodeField
            End Get
            Set
                Me.aCHReturnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentCommand() As String
            Get
                Return Me.paymentCommandField
            End Get
            Set
                Me.paymentCommandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentCode() As String
            Get
                Return Me.paymentCodeField
            End Get
            Set
                Me.paymentCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayWSPaymentEx)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayWSPayment
        
        ''' <summary>
        ''' EPayWSPayment is a payment record. Its XmlInclude of EPayWSPaymentEx lets XmlSerializer
        ''' write and read that subclass wherever this type is declared, using an xsi:type marker.
        ''' Any further subclass needs its own XmlInclude entry here, or serializing it through this
        ''' type fails.
        ''' </summary>
        Private transactionIDField As String
        
        Private paymentIDField As String
        
        Private appIDField As String
        
        ''' <summary>
        ''' TransactionResultCode and PaymentResultCode are separate EPayResultCode values. Both are
        ''' always written, and neither is derived from the other.
        ''' </summary>
        Private transactionResultCodeField As EPayResultCode
        
        Private paymentResultCodeField As EPayResultCode
        
        Private paymentTimestampField As String
        
        Private paymentAmountField As Decimal
        
        Private originalTransactionAmountField As Decimal
        
        Private netTransactionAmountField As Decimal
        
        Private customReferenceField As String
        
        Private registrationIDField As String
        
        Private recurringPaymentIDField As String
        
        Private fullNameField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private accountNumberField As String
        
        Private paymentMediumField As EPayPaymentMedium
        
        Private eFTAccountTypeField As EPayEFTAccountType
        
        Private cardTypeField As EPayCardType
        
        Private paymentChannelField As EPayPaymentChannel
        
        ''' <summary>
        ''' LastPaymentStatus uses the DataProviderNetworkStatus enum. It has no default attribute,
        ''' so it is always serialized, and an unset value is the enum's zero member.
        ''' </summary>
        Private lastPaymentStatusField As DataProviderNetworkStatus
        
        Private userIDField As String
        
        ''' <summary>
        ''' PaymentPostDate, ConfirmationNumber, RoutingNumber and ACHReturnCode are declared after
        ''' the enums in this class. Their elements therefore follow LastPaymentStatus and UserID in
        ''' the XML.
        ''' </summary>
        Private paymentPostDateField As String
        
        Private confirmationNumberField As String
        
        Private routingNumberField As String
        
        Private aCHReturnCodeField As String
        
        '''<remarks/>
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentID() As String
            Get
                Return Me.paymentIDField
            End Get
            Set
                Me.paymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AppID() As String
            Get
                Return Me.appIDField
            End Get
            Set
                Me.appIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionResultCode() As EPayResultCode
            Get
                Return Me.transactionResultCodeField
            End Get
            Set
                Me.transactionResultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentResultCode() As EPayResultCode
            Get
                Return Me.paymentResultCodeField
            End Get
            Set
                Me.paymentResultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentTimestamp() As String
            Get
                Return Me.paymentTimestampField
            End Get
            Set
                Me.paymentTimestampField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OriginalTransactionAmount() As Decimal
            Get
                Return Me.originalTransactionAmountField
            End Get
            Set
                Me.originalTransactionAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NetTransactionAmount() As Decimal
            Get
                Return Me.netTransactionAmountField
            End Get
            Set
                Me.netTransactionAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomReference() As String
            Get
                Return Me.customReferenceField
            End Get
            Set
                Me.customReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMedium() As EPayPaymentMedium
            Get
                Return Me.paymentMediumField
            End Get
            Set
                Me.paymentMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EFTAccountType() As EPayEFTAccountType
            Get
                Return Me.eFTAccountTypeField
            End Get
            Set
                Me.eFTAccountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardType() As EPayCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentChannel() As EPayPaymentChannel
            Get
                Return Me.paymentChannelField
            End Get
            Set
                Me.paymentChannelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastPaymentStatus() As DataProviderNetworkStatus
            Get
                Return Me.lastPaymentStatusField
            End Get
            Set
                Me.lastPaymentStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentPostDate() As String
            Get
                Return Me.paymentPostDateField
            End Get
            Set
                Me.paymentPostDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoutingNumber() As String
            Get
                Return Me.routingNumberField
            End Get
            Set
                Me.routingNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ACHReturnCode() As String
            Get
                Return Me.aCHReturnCodeField
            End Get
            Set
                Me.aCHReturnCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayWSPaymentEx
        Inherits EPayWSPayment
        
        ''' <summary>
        ''' EPayWSPaymentEx adds PaymentCommand and PaymentCode to the inherited payment fields.
        ''' XmlSerializer writes the base class's elements first, followed by these two. An instance
        ''' placed where an EPayWSPayment is expected is tagged with xsi:type, using the XmlInclude
        ''' on the base.
        ''' </summary>
        Private paymentCommandField As String
        
        Private paymentCodeField As String
        
        '''<remarks/>
        Public Property PaymentCommand() As String
            Get
                Return Me.paymentCommandField
            End Get
            Set
                Me.paymentCommandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentCode() As String
            Get
                Return Me.paymentCodeField
            End Get
            Set
                Me.paymentCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayWSRegistration
        
        ''' <summary>
        ''' EPayWSRegistration is a stored payment method as returned by the service, covering bank
        ''' and card fields together. Most of its strings are initialized to "" with matching
        ''' DefaultValueAttributes. RegistrationID, CreatedDate and LastActive have no initializer
        ''' and start as Nothing.
        ''' </summary>
        Private registrationIDField As String
        
        ''' <summary>
        ''' RegistrationFlags defaults to None on both the field and the attribute, so an unflagged
        ''' registration has no RegistrationFlags element.
        ''' </summary>
        Private registrationFlagsField As EPayRegistrationFlags = EPayRegistrationFlags.None
        
        Private createdDateField As String
        
        Private lastActiveField As String
        
        ''' <summary>
        ''' PaymentMedium has no default pair, so it is always written. It still does not control
        ''' which of the bank or card fields are filled.
        ''' </summary>
        Private paymentMediumField As EPayPaymentMedium
        
        ''' <summary>
        ''' With "" as both the initializer and the DefaultValue, an empty string is treated as the
        ''' default and omitted. A missing element deserializes as "" rather than Nothing. For
        ''' example, a card registration with no bank data sends no BankAccount element and reads
        ''' back BankAccount = "".
        ''' </summary>
        Private nameFirstField As String = ""
        
        Private nameLastField As String = ""
        
        Private nameFullField As String = ""
        
        Private accountTypeField As EPayEFTAccountType = EPayEFTAccountType.Unknown
        
        Private bankAccountField As String = ""
        
        Private bankRoutingField As String = ""
        
        ''' <summary>
        ''' CardNumber and ExpDate are plain strings. No length, digit or date check is made, and
        ''' ExpDate is not parsed as a date.
        ''' </summary>
        Private cardNumberField As String = ""
        
        Private expDateField As String = ""
        
        ''' <summary>
        ''' CardType starts at Unknown and is omitted while it stays there, which matches how
        ''' AccountType is handled above.
        ''' </summary>
        Private cardTypeField As EPayCardType = EPayCardType.Unknown
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayRegistrationFlags.None)>  _
        Public Property RegistrationFlags() As EPayRegistrationFlags
            Get
                Return Me.registrationFlagsField
            End Get
            Set
                Me.registrationFlagsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatedDate() As String
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastActive() As String
            Get
                Return Me.lastActiveField
            End Get
            Set
                Me.lastActiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMedium() As EPayPaymentMedium
            Get
                Return Me.paymentMediumField
            End Get
            Set
                Me.paymentMediumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property NameFirst() As String
            Get
                Return Me.nameFirstField
            End Get
            Set
                Me.nameFirstField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property NameLast() As String
            Get
                Return Me.nameLastField
            End Get
            Set
                Me.nameLastField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property NameFull() As String
            Get
                Return Me.nameFullField
            End Get
            Set
                Me.nameFullField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayEFTAccountType.Unknown)>  _
        Public Property AccountType() As EPayEFTAccountType
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property BankAccount() As String
            Get
                Return Me.bankAccountField
            End Get
            Set
                Me.bankAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property BankRouting() As String
            Get
                Return Me.bankRoutingField
            End Get
            Set
                Me.bankRoutingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property ExpDate() As String
            Get
                Return Me.expDateField
            End Get
            Set
                Me.expDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayCardType.Unknown)>  _
        Public Property CardType() As EPayCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRegistration
        
        ''' <summary>
        ''' EPayRegistration is the nested form of a registration. It holds the full EPayPaymentInfo
        ''' object, while EPayWSRegistration flattens the fields. A PaymentInfo of Nothing means no
        ''' payment details are serialized for the registration.
        ''' </summary>
        Private paymentInfoField As EPayPaymentInfo
        
        Private registrationIDField As String
        
        ''' <summary>
        ''' LastUsed and CreatedDate are unparsed date strings. LastUsed here and LastActive on
        ''' EPayWSRegistration are separate properties and are not linked by any code.
        ''' </summary>
        Private lastUsedField As String
        
        Private createdDateField As String
        
        Private registrationFlagsField As EPayRegistrationFlags = EPayRegistrationFlags.None
        
        '''<remarks/>
        Public Property PaymentInfo() As EPayPaymentInfo
            Get
                Return Me.paymentInfoField
            End Get
            Set
                Me.paymentInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastUsed() As String
            Get
                Return Me.lastUsedField
            End Get
            Set
                Me.lastUsedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatedDate() As String
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(EPayRegistrationFlags.None)>  _
        Public Property RegistrationFlags() As EPayRegistrationFlags
            Get
                ' As on the other registration type, RegistrationFlags equal to None is left out
                ' of the XML.
                Return Me.registrationFlagsField
            End Get
            Set
                Me.registrationFlagsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrieveSchedulesResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrievePaymentsResultFS)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrievePaymentsResultEx)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrievePaymentsResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPaySettlePaymentResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayPINlessDebitCheckResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRecurringPaymentInquiryResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRecurringPaymentCRDResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationLookupFSResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationLookupResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationInquiryResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationCRDResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayCalculateConvenienceFeeResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayCancelPaymentResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayPaymentStatusResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayMakePaymentResult)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayResult
        
        ''' <summary>
        ''' EPayResult is the common base of every result type. It holds the return code, a message
        ''' and a timeout value. Its XmlInclude list names 16 derived result types, so that
        ''' XmlSerializer can write and read each of them through an EPayResult reference. A new
        ''' result subclass must be added to this list, or serialization through the base type
        ''' fails.
        ''' </summary>
        Private returnCodeField As EPayResultCode
        
        ''' <summary>
        ''' ResultMessage is free text and may be Nothing, in which case no element is written.
        ''' </summary>
        Private resultMessageField As String
        
        ''' <summary>
        ''' TimeoutLimit is a plain Integer with no range check. It is always serialized, and is
        ''' written as 0 when it is never set.
        ''' </summary>
        Private timeoutLimitField As Integer
        
        '''<remarks/>
        Public Property ReturnCode() As EPayResultCode
            Get
                ' ReturnCode has no DefaultValueAttribute, so every result carries it, including
                ' when it holds the enum's zero member.
                Return Me.returnCodeField
            End Get
            Set
                Me.returnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultMessage() As String
            Get
                Return Me.resultMessageField
            End Get
            Set
                Me.resultMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimeoutLimit() As Integer
            Get
                Return Me.timeoutLimitField
            End Get
            Set
                Me.timeoutLimitField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRetrieveSchedulesResult
        Inherits EPayResult
        
        ''' <summary>
        ''' EPayRetrieveSchedulesResult adds a schedule list and paging information to the base
        ''' result. MaxResultsLimit, ScheduleCount and ResultsExceededLimit are stored independently
        ''' of the array, and none of them is recalculated from Schedules.
        ''' </summary>
        Private maxResultsLimitField As Integer
        
        ''' <summary>
        ''' ScheduleCount is not tied to Schedules.Length. For example, the count can read 5 while
        ''' the array holds 3 items, so code that loops over the schedules should use the array
        ''' itself.
        ''' </summary>
        Private scheduleCountField As Integer
        
        ''' <summary>
        ''' ResultsExceededLimit is a stored Boolean. It is not computed by comparing ScheduleCount
        ''' with MaxResultsLimit in this class.
        ''' </summary>
        Private resultsExceededLimitField As Boolean
        
        Private schedulesField() As EPayWSRecurringSchedule
        
        '''<remarks/>
        Public Property MaxResultsLimit() As Integer
            Get
                Return Me.maxResultsLimitField
            End Get
            Set
                Me.maxResultsLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ScheduleCount() As Integer
            Get
                Return Me.scheduleCountField
            End Get
            Set
                Me.scheduleCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultsExceededLimit() As Boolean
            Get
                Return Me.resultsExceededLimitField
            End Get
            Set
                Me.resultsExceededLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("Schedule")>  _
        Public Property Schedules() As EPayWSRecurringSchedule()
            Get
                ' XmlArrayItem("Schedule") writes the array as a Schedules element with one
                ' Schedule child per item. For example, two schedules produce two Schedule
                ' children. If the Schedules element is missing, the property stays Nothing, so
                ' check it before iterating.
                Return Me.schedulesField
            End Get
            Set
                Me.schedulesField = value
            End Set
        End Property
    End Class
    
End Namespace
