' Defines the XML data shapes sent to and received from the payment web service. There is one
' abstract request type, EPayRequest, which carries an EPayHeader and a user ID, and a set of
' request types derived from it. There are also result types derived from EPayResult, plus plain
' holders for card details, headers and recurring schedules. Every class is only private backing
' fields behind public read/write properties, which XmlSerializer maps to elements by property
' name. Nothing converts, validates or cross-checks a value, so dates travel as the exact strings
' set and amounts as Decimal. Types connect only through property types and the XmlInclude list on
' EPayRequest.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PayPointWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrievePaymentsResultFS
        Inherits EPayResult
        
        ''' <summary>
        ''' Holds the payment-retrieval response whose items are EPayWSPaymentFS.
        ''' EPayRetrievePaymentsResultEx and EPayRetrievePaymentsResult repeat these same four
        ''' members and differ only in the element type of Payments. Because the class inherits
        ''' EPayResult, XmlSerializer writes the base class's members before these.
        ''' </summary>
        Private paymentsField() As EPayWSPaymentFS
        
        ''' <summary>
        ''' Stored separately from Payments. No code here keeps it equal to Payments.Length, so a
        ''' reader should use whichever value the response filled rather than derive one from the
        ''' other.
        ''' </summary>
        Private paymentCountField As Integer
        
        ''' <summary>
        ''' A Boolean with no DefaultValueAttribute is always serialized, so an unset value is
        ''' written as false rather than omitted.
        ''' </summary>
        Private resultsExceededLimitField As Boolean
        
        ''' <summary>
        ''' An Integer with no default attribute, so 0 is sent or read back when no value was set.
        ''' No code here relates it to PaymentCount.
        ''' </summary>
        Private maxResultsLimitField As Integer
        
        ''' <summary>
        ''' Renames each array element. For example, two payments serialize as a Payments wrapper
        ''' holding two Payment elements, not elements named after the EPayWSPaymentFS type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Payment")>  _
        Public Property Payments() As EPayWSPaymentFS()
            Get
                ' Returns the stored array itself, not a copy, so changing an element of the
                ' returned array changes this object's content.
                Return Me.paymentsField
            End Get
            Set
                ' Nothing is accepted. A Nothing array leaves the Payments element out of the XML,
                ' while an empty array writes an empty wrapper. When reading, a missing wrapper
                ' leaves this property Nothing, so check it before using Length.
                Me.paymentsField = value
            End Set
        End Property
        
        Public Property PaymentCount() As Integer
            Get
                Return Me.paymentCountField
            End Get
            Set
                Me.paymentCountField = value
            End Set
        End Property
        
        Public Property ResultsExceededLimit() As Boolean
            Get
                Return Me.resultsExceededLimitField
            End Get
            Set
                Me.resultsExceededLimitField = value
            End Set
        End Property
        
        Public Property MaxResultsLimit() As Integer
            Get
                Return Me.maxResultsLimitField
            End Get
            Set
                Me.maxResultsLimitField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrievePaymentsResultEx
        Inherits EPayResult
        
        ''' <summary>
        ''' Same layout as the FS result above, with items typed EPayWSPaymentEx. PaymentCount is
        ''' again stored independently of the array.
        ''' </summary>
        Private paymentsField() As EPayWSPaymentEx
        
        Private paymentCountField As Integer
        
        Private resultsExceededLimitField As Boolean
        
        Private maxResultsLimitField As Integer
        
        ''' <summary>
        ''' Uses the same Payment item name as its two siblings, so the three responses differ in
        ''' XML only by the content inside each Payment element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Payment")>  _
        Public Property Payments() As EPayWSPaymentEx()
            Get
                Return Me.paymentsField
            End Get
            Set
                Me.paymentsField = value
            End Set
        End Property
        
        Public Property PaymentCount() As Integer
            Get
                Return Me.paymentCountField
            End Get
            Set
                Me.paymentCountField = value
            End Set
        End Property
        
        Public Property ResultsExceededLimit() As Boolean
            Get
                Return Me.resultsExceededLimitField
            End Get
            Set
                Me.resultsExceededLimitField = value
            End Set
        End Property
        
        Public Property MaxResultsLimit() As Integer
            Get
                Return Me.maxResultsLimitField
            End Get
            Set
                Me.maxResultsLimitField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrievePaymentsResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Third variant of the payment-retrieval result, with items typed EPayWSPayment. Its count
        ''' and limit members behave as in the other two.
        ''' </summary>
        Private paymentsField() As EPayWSPayment
        
        Private paymentCountField As Integer
        
        Private resultsExceededLimitField As Boolean
        
        Private maxResultsLimitField As Integer
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Payment")>  _
        Public Property Payments() As EPayWSPayment()
            Get
                Return Me.paymentsField
            End Get
            Set
                Me.paymentsField = value
            End Set
        End Property
        
        Public Property PaymentCount() As Integer
            Get
                Return Me.paymentCountField
            End Get
            Set
                Me.paymentCountField = value
            End Set
        End Property
        
        Public Property ResultsExceededLimit() As Boolean
            Get
                Return Me.resultsExceededLimitField
            End Get
            Set
                Me.resultsExceededLimitField = value
            End Set
        End Property
        
        Public Property MaxResultsLimit() As Integer
            Get
                Return Me.maxResultsLimitField
            End Get
            Set
                Me.maxResultsLimitField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPaySettlePaymentResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Decimal holds base-10 amounts exactly, so a value such as 19.99 round-trips without the
        ''' binary rounding a Double would add. It reads 0 when the response had no Amount element.
        ''' </summary>
        Private amountField As Decimal
        
        ''' <summary>
        ''' Kept as text with no parsing, so its format is whatever the service sent. A caller that
        ''' needs a DateTime must parse it with an explicit format.
        ''' </summary>
        Private settlementSubmissionDateField As String
        
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Public Property SettlementSubmissionDate() As String
            Get
                Return Me.settlementSubmissionDateField
            End Get
            Set
                Me.settlementSubmissionDateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayPINlessDebitCheckResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Has no initializer or DefaultValueAttribute, so it starts at the enum type's default
        ''' value and is always written. XmlSerializer writes enums by member name, so the value
        ''' must be a defined EPayCardType member when serialized.
        ''' </summary>
        Private networkTypeField As EPayCardType
        
        ''' <summary>
        ''' Always serialized, with false when unset.
        ''' </summary>
        Private signatureEligibleField As Boolean
        
        Public Property NetworkType() As EPayCardType
            Get
                Return Me.networkTypeField
            End Get
            Set
                Me.networkTypeField = value
            End Set
        End Property
        
        Public Property SignatureEligible() As Boolean
            Get
                Return Me.signatureEligibleField
            End Get
            Set
                Me.signatureEligibleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRecurringPaymentInquiryResult
        Inherits EPayResult
        
        ''' <summary>
        ''' A reference to a nested EPayRecurringPaymentInfo. When it is Nothing the element is
        ''' omitted, and a response without it leaves the property Nothing.
        ''' </summary>
        Private recurringPaymentInfoField As EPayRecurringPaymentInfo
        
        Public Property RecurringPaymentInfo() As EPayRecurringPaymentInfo
            Get
                Return Me.recurringPaymentInfoField
            End Get
            Set
                Me.recurringPaymentInfoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRecurringPaymentInfo
        
        ''' <summary>
        ''' A schedule record that does not inherit EPayResult, so it carries no result base
        ''' members. Here it appears only nested inside EPayRecurringPaymentInquiryResult. Every
        ''' date in it is a string, and the counts and amounts are independent values, with no code
        ''' relating one to another.
        ''' </summary>
        Private recurringPaymentIDField As String
        
        Private registrationIDField As String
        
        ''' <summary>
        ''' The begin, end, next-pay, disabled and created dates are all plain strings. Nothing
        ''' orders them or checks that BeginDate precedes EndDate.
        ''' </summary>
        Private beginDateField As String
        
        Private endDateField As String
        
        Private nextPayDateField As String
        
        Private disabledDateField As String
        
        Private createdDateField As String
        
        ''' <summary>
        ''' The initializer matches the DefaultValueAttribute on RecurringIntervalType.
        ''' XmlSerializer skips the element when the value equals the declared default, and a
        ''' deserialized object that lacks the element keeps Unknown from this initializer.
        ''' </summary>
        Private recurringIntervalTypeField As EPayRecurringIntervalType = EPayRecurringIntervalType.Unknown
        
        ''' <summary>
        ''' IntervalParam1 through IntervalParam4 are four untyped strings passed through unchanged.
        ''' No code here interprets them or ties them to RecurringIntervalType.
        ''' </summary>
        Private intervalParam1Field As String
        
        Private intervalParam2Field As String
        
        Private intervalParam3Field As String
        
        Private intervalParam4Field As String
        
        ''' <summary>
        ''' PaymentAmount and ConvFeeAmount are separate Decimals. No total is computed from them in
        ''' this class.
        ''' </summary>
        Private paymentAmountField As Decimal
        
        Private convFeeAmountField As Decimal
        
        Private referenceField As String
        
        ''' <summary>
        ''' Paired with DefaultValueAttribute(false), so false is never written and only a true
        ''' value produces an IsDisabled element. DisabledDate and DisabledReason are not linked to
        ''' this flag by any code.
        ''' </summary>
        Private isDisabledField As Boolean = false
        
        ''' <summary>
        ''' A plain Integer rather than an enum, so any number round-trips without a range check or
        ''' a name lookup.
        ''' </summary>
        Private scheduleTypeField As Integer
        
        ''' <summary>
        ''' PaymentCount and FailedCount hold counters exactly as received. Both read 0 when absent,
        ''' because Integer members have no default attribute.
        ''' </summary>
        Private paymentCountField As Integer
        
        Private failedCountField As Integer
        
        ''' <summary>
        ''' AmountPaid and TargetAmount are stored independently. No comparison or remaining balance
        ''' is derived from them here.
        ''' </summary>
        Private amountPaidField As Decimal
        
        Private targetAmountField As Decimal
        
        Private disabledReasonField As String
        
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        Public Property BeginDate() As String
            Get
                Return Me.beginDateField
            End Get
            Set
                Me.beginDateField = value
            End Set
        End Property
        
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        Public Property NextPayDate() As String
            Get
                Return Me.nextPayDateField
            End Get
            Set
                Me.nextPayDateField = value
            End Set
        End Property
        
        Public Property DisabledDate() As String
            Get
                Return Me.disabledDateField
            End Get
            Set
                Me.disabledDateField = value
            End Set
        End Property
        
        Public Property CreatedDate() As String
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keep this attribute and the field initializer naming the same member. If they differed,
        ''' an unset value would be written out, while a value equal to the declared default would
        ''' be silently dropped from the XML.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(EPayRecurringIntervalType.Unknown)>  _
        Public Property RecurringIntervalType() As EPayRecurringIntervalType
            Get
                Return Me.recurringIntervalTypeField
            End Get
            Set
                Me.recurringIntervalTypeField = value
            End Set
        End Property
        
        Public Property IntervalParam1() As String
            Get
                Return Me.intervalParam1Field
            End Get
            Set
                Me.intervalParam1Field = value
            End Set
        End Property
        
        Public Property IntervalParam2() As String
            Get
                Return Me.intervalParam2Field
            End Get
            Set
                Me.intervalParam2Field = value
            End Set
        End Property
        
        Public Property IntervalParam3() As String
            Get
                Return Me.intervalParam3Field
            End Get
            Set
                Me.intervalParam3Field = value
            End Set
        End Property
        
        Public Property IntervalParam4() As String
            Get
                Return Me.intervalParam4Field
            End Get
            Set
                Me.intervalParam4Field = value
            End Set
        End Property
        
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        Public Property ConvFeeAmount() As Decimal
            Get
                Return Me.convFeeAmountField
            End Get
            Set
                Me.convFeeAmountField = value
            End Set
        End Property
        
        Public Property Reference() As String
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, IsDisabled = False produces no element, and True produces an IsDisabled
        ''' element containing true. A reader that finds no element keeps False.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property IsDisabled() As Boolean
            Get
                Return Me.isDisabledField
            End Get
            Set
                Me.isDisabledField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any integer is accepted and serialized as is.
        ''' </summary>
        Public Property ScheduleType() As Integer
            Get
                Return Me.scheduleTypeField
            End Get
            Set
                Me.scheduleTypeField = value
            End Set
        End Property
        
        Public Property PaymentCount() As Integer
            Get
                Return Me.paymentCountField
            End Get
            Set
                Me.paymentCountField = value
            End Set
        End Property
        
        Public Property FailedCount() As Integer
            Get
                Return Me.failedCountField
            End Get
            Set
                Me.failedCountField = value
            End Set
        End Property
        
        Public Property AmountPaid() As Decimal
            Get
                Return Me.amountPaidField
            End Get
            Set
                Me.amountPaidField = value
            End Set
        End Property
        
        Public Property TargetAmount() As Decimal
            Get
                Return Me.targetAmountField
            End Get
            Set
                Me.targetAmountField = value
            End Set
        End Property
        
        Public Property DisabledReason() As String
            Get
                Return Me.disabledReasonField
            End Get
            Set
                Me.disabledReasonField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRecurringPaymentCRDResult
        Inherits EPayResult
        
        ''' <summary>
        ''' A single identifier string. It is Nothing when the response carried no RecurringID
        ''' element.
        ''' </summary>
        Private recurringIDField As String
        
        Public Property RecurringID() As String
            Get
                Return Me.recurringIDField
            End Get
            Set
                Me.recurringIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRegistrationLookupFSResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Carries the same count and limit trio as the payment results, but declares
        ''' MaxResultsLimit first. XmlSerializer writes elements in the order the properties are
        ''' declared, so this element order differs from the payment results.
        ''' </summary>
        Private maxResultsLimitField As Integer
        
        ''' <summary>
        ''' Not tied to Registrations.Length by any code here.
        ''' </summary>
        Private registrationCountField As Integer
        
        Private resultsExceededLimitField As Boolean
        
        Private registrationsField() As EPayWSRegistration
        
        Public Property MaxResultsLimit() As Integer
            Get
                Return Me.maxResultsLimitField
            End Get
            Set
                Me.maxResultsLimitField = value
            End Set
        End Property
        
        Public Property RegistrationCount() As Integer
            Get
                Return Me.registrationCountField
            End Get
            Set
                Me.registrationCountField = value
            End Set
        End Property
        
        Public Property ResultsExceededLimit() As Boolean
            Get
                Return Me.resultsExceededLimitField
            End Get
            Set
                Me.resultsExceededLimitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With this attribute, two registrations serialize as a Registrations wrapper holding two
        ''' Registration elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Registration")>  _
        Public Property Registrations() As EPayWSRegistration()
            Get
                Return Me.registrationsField
            End Get
            Set
                Me.registrationsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRegistrationLookupResult
        Inherits EPayResult
        
        ''' <summary>
        ''' No XmlArrayItemAttribute is given here, so each item element takes the item type's name.
        ''' Two items become a Registrations wrapper holding two EPayRegistration elements, unlike
        ''' the FS lookup result above.
        ''' </summary>
        Private registrationsField() As EPayRegistration
        
        ''' <summary>
        ''' The count is set independently of the array and may be read even when Registrations is
        ''' Nothing.
        ''' </summary>
        Private registrationCountField As Integer
        
        Public Property Registrations() As EPayRegistration()
            Get
                Return Me.registrationsField
            End Get
            Set
                Me.registrationsField = value
            End Set
        End Property
        
        Public Property RegistrationCount() As Integer
            Get
                Return Me.registrationCountField
            End Get
            Set
                Me.registrationCountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRegistrationInquiryResult
        Inherits EPayResult
        
        ''' <summary>
        ''' A nested EPayPaymentInfo reference, which is Nothing when the response omitted it.
        ''' </summary>
        Private paymentInfoField As EPayPaymentInfo
        
        Public Property PaymentInfo() As EPayPaymentInfo
            Get
                Return Me.paymentInfoField
            End Get
            Set
                Me.paymentInfoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRegistrationCRDResult
        Inherits EPayResult
        
        ''' <summary>
        ''' A single identifier string that is Nothing when absent.
        ''' </summary>
        Private registrationIDField As String
        
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayCalculateConvenienceFeeResult
        Inherits EPayResult
        
        ''' <summary>
        ''' ConvenienceFee, PaymentAmount and TotalAmount are three independent Decimals.
        ''' TotalAmount is whatever was deserialized; no code here adds the other two to produce it.
        ''' </summary>
        Private convenienceFeeField As Decimal
        
        Private paymentAmountField As Decimal
        
        Private totalAmountField As Decimal
        
        Public Property ConvenienceFee() As Decimal
            Get
                Return Me.convenienceFeeField
            End Get
            Set
                Me.convenienceFeeField = value
            End Set
        End Property
        
        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        Public Property TotalAmount() As Decimal
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayCancelPaymentResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Holds the cancellation outcome: a confirmation string, a refund amount and a settlement
        ''' date string, each copied straight from the response.
        ''' </summary>
        Private confirmationNumberField As String
        
        ''' <summary>
        ''' Decimal, so amounts keep exact cents. It reads 0 when the response had no RefundAmount
        ''' element.
        ''' </summary>
        Private refundAmountField As Decimal
        
        Private settlementSubmissionDateField As String
        
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        Public Property RefundAmount() As Decimal
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        Public Property SettlementSubmissionDate() As String
            Get
                Return Me.settlementSubmissionDateField
            End Get
            Set
                Me.settlementSubmissionDateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayPaymentStatusResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Typed with EPayResultCode, the same enum EPayRetrievePaymentsRequest.ResultCodes filters
        ''' on. No default attribute applies, so the value is always written.
        ''' </summary>
        Private paymentStatusField As EPayResultCode
        
        Private confirmationNumberField As String
        
        ''' <summary>
        ''' NetAmount and GrossAmount are stored separately, and no difference between them is
        ''' computed in this class.
        ''' </summary>
        Private netAmountField As Decimal
        
        Private grossAmountField As Decimal
        
        ''' <summary>
        ''' PaymentTimestamp and PaymentPostDate are strings with no parsing. Their precision and
        ''' format are whatever the response carried.
        ''' </summary>
        Private paymentTimestampField As String
        
        Private paymentPostDateField As String
        
        ''' <summary>
        ''' AuthorizationCode and CustomReference are plain strings. Each is Nothing when the
        ''' element is absent.
        ''' </summary>
        Private authorizationCodeField As String
        
        Private customReferenceField As String
        
        Public Property PaymentStatus() As EPayResultCode
            Get
                Return Me.paymentStatusField
            End Get
            Set
                Me.paymentStatusField = value
            End Set
        End Property
        
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        Public Property NetAmount() As Decimal
            Get
                Return Me.netAmountField
            End Get
            Set
                Me.netAmountField = value
            End Set
        End Property
        
        Public Property GrossAmount() As Decimal
            Get
                Return Me.grossAmountField
            End Get
            Set
                Me.grossAmountField = value
            End Set
        End Property
        
        Public Property PaymentTimestamp() As String
            Get
                Return Me.paymentTimestampField
            End Get
            Set
                Me.paymentTimestampField = value
            End Set
        End Property
        
        Public Property PaymentPostDate() As String
            Get
                Return Me.paymentPostDateField
            End Get
            Set
                Me.paymentPostDateField = value
            End Set
        End Property
        
        Public Property AuthorizationCode() As String
            Get
                Return Me.authorizationCodeField
            End Get
            Set
                Me.authorizationCodeField = value
            End Set
        End Property
        
        Public Property CustomReference() As String
            Get
                Return Me.customReferenceField
            End Get
            Set
                Me.customReferenceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayMakePaymentResult
        Inherits EPayResult
        
        ''' <summary>
        ''' Holds the outcome of a payment call: a confirmation string, a total, a settlement date
        ''' string, the card type and an authorization code.
        ''' </summary>
        Private confirmationNumberField As String
        
        Private totalAmountField As Decimal
        
        Private settlementSubmissionDateField As String
        
        ''' <summary>
        ''' Unlike EPayPaymentInfoCC.CardType, this field has no Unknown initializer and no
        ''' DefaultValueAttribute. It starts at the enum type's default value and is always
        ''' serialized.
        ''' </summary>
        Private cardTypeField As EPayCardType
        
        Private authorizationCodeField As String
        
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        Public Property TotalAmount() As Decimal
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
        
        Public Property SettlementSubmissionDate() As String
            Get
                Return Me.settlementSubmissionDateField
            End Get
            Set
                Me.settlementSubmissionDateField = value
            End Set
        End Property
        
        Public Property CardType() As EPayCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        Public Property AuthorizationCode() As String
            Get
                Return Me.authorizationCodeField
            End Get
            Set
                Me.authorizationCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayPaymentInfoCC
        
        ''' <summary>
        ''' Card details for a payment. The class does not inherit EPayRequest, so it only reaches
        ''' the wire nested in another object. Every value, including the card number, CVV2, track
        ''' data and PIN data, is a String written as element text exactly as set. No formatting,
        ''' masking or length check is applied here.
        ''' </summary>
        Private cardNumberField As String
        
        ''' <summary>
        ''' ExpirationDate, ExpirationMonth and ExpirationYear are three independent strings.
        ''' Nothing reconciles them, so any of them that are set are sent side by side.
        ''' </summary>
        Private expirationDateField As String
        
        Private expirationMonthField As String
        
        Private expirationYearField As String
        
        ''' <summary>
        ''' PurchaseID is passed through as text, and each string left Nothing is omitted from the
        ''' XML.
        ''' </summary>
        Private purchaseIDField As String
        
        ''' <summary>
        ''' Stored and serialized as an ordinary string, like the other card fields.
        ''' </summary>
        Private trackDataField As String
        
        Private cVV2Field As String
        
        ''' <summary>
        ''' Kept as a string with no address parsing or validation.
        ''' </summary>
        Private userIPAddressField As String
        
        ''' <summary>
        ''' BillingAddress and ShippingAddress are EPayAddress references. Each one left Nothing is
        ''' omitted, so either can be sent alone.
        ''' </summary>
        Private billingAddressField As EPayAddress
        
        Private shippingAddressField As EPayAddress
        
        ''' <summary>
        ''' Initialized to the same member that the DefaultValueAttribute on CardType names. A card
        ''' whose type is never set therefore sends no CardType element, and one read without the
        ''' element stays Unknown.
        ''' </summary>
        Private cardTypeField As EPayCardType = EPayCardType.Unknown
        
        ''' <summary>
        ''' Follows the same pattern as CardType: the initializer and the DefaultValueAttribute both
        ''' use Unknown, so an unset flag is left out of the XML.
        ''' </summary>
        Private cardStatusFlagField As EPayCreditCardStatusFlag = EPayCreditCardStatusFlag.Unknown
        
        ''' <summary>
        ''' ECommerceGoodsFlag and Installment are Booleans with no default attribute. Both are
        ''' always written, with false when unset.
        ''' </summary>
        Private eCommerceGoodsFlagField As Boolean
        
        Private installmentField As Boolean
        
        ''' <summary>
        ''' InstallmentSequence and InstallmentCount are plain Integers. No code checks that the
        ''' sequence stays within the count, and both are sent as 0 when unset.
        ''' </summary>
        Private installmentSequenceField As Integer
        
        Private installmentCountField As Integer
        
        ''' <summary>
        ''' PINData and PINKeySerialNumber are two separate strings. Nothing here requires them to
        ''' be set together.
        ''' </summary>
        Private pINDataField As String
        
        Private pINKeySerialNumberField As String
        
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        Public Property ExpirationDate() As String
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        Public Property ExpirationMonth() As String
            Get
                Return Me.expirationMonthField
            End Get
            Set
                Me.expirationMonthField = value
            End Set
        End Property
        
        Public Property ExpirationYear() As String
            Get
                Return Me.expirationYearField
            End Get
            Set
                Me.expirationYearField = value
            End Set
        End Property
        
        Public Property PurchaseID() As String
            Get
                Return Me.purchaseIDField
            End Get
            Set
                Me.purchaseIDField = value
            End Set
        End Property
        
        Public Property TrackData() As String
            Get
                Return Me.trackDataField
            End Get
            Set
                Me.trackDataField = value
            End Set
        End Property
        
        Public Property CVV2() As String
            Get
                Return Me.cVV2Field
            End Get
            Set
                Me.cVV2Field = value
            End Set
        End Property
        
        Public Property UserIPAddress() As String
            Get
                Return Me.userIPAddressField
            End Get
            Set
                Me.userIPAddressField = value
            End Set
        End Property
        
        Public Property BillingAddress() As EPayAddress
            Get
                Return Me.billingAddressField
            End Get
            Set
                Me.billingAddressField = value
            End Set
        End Property
        
        Public Property ShippingAddress() As EPayAddress
            Get
                Return Me.shippingAddressField
            End Get
            Set
                Me.shippingAddressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The enum member here must match the field initializer for the omit-when-default
        ''' behaviour described on the field.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(EPayCardType.Unknown)>  _
        Public Property CardType() As EPayCardType
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must name the same member as the cardStatusFlagField initializer. Otherwise an unset
        ''' flag would be written out explicitly.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(EPayCreditCardStatusFlag.Unknown)>  _
        Public Property CardStatusFlag() As EPayCreditCardStatusFlag
            Get
                Return Me.cardStatusFlagField
            End Get
            Set
                Me.cardStatusFlagField = value
            End Set
        End Property
        
        Public Property ECommerceGoodsFlag() As Boolean
            Get
                Return Me.eCommerceGoodsFlagField
            End Get
            Set
                Me.eCommerceGoodsFlagField = value
            End Set
        End Property
        
        Public Property Installment() As Boolean
            Get
                Return Me.installmentField
            End Get
            Set
                Me.installmentField = value
            End Set
        End Property
        
        Public Property InstallmentSequence() As Integer
            Get
                Return Me.installmentSequenceField
            End Get
            Set
                Me.installmentSequenceField = value
            End Set
        End Property
        
        Public Property InstallmentCount() As Integer
            Get
                Return Me.installmentCountField
            End Get
            Set
                Me.installmentCountField = value
            End Set
        End Property
        
        Public Property PINData() As String
            Get
                Return Me.pINDataField
            End Get
            Set
                Me.pINDataField = value
            End Set
        End Property
        
        Public Property PINKeySerialNumber() As String
            Get
                Return Me.pINKeySerialNumberField
            End Get
            Set
                Me.pINKeySerialNumberField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayHeader
        
        ''' <summary>
        ''' Header values carried by every EPayRequest through its Header property. The class holds
        ''' only the application ID, security key, payment channel and source IP.
        ''' </summary>
        Private applicationIDField As String
        
        ''' <summary>
        ''' This key is independent of the SecurityKey property that several request classes declare
        ''' for themselves. Setting one never sets the other, and both are serialized when set.
        ''' </summary>
        Private securityKeyField As String
        
        ''' <summary>
        ''' Unknown is both the initializer and the declared default. A header whose channel was
        ''' never chosen omits PaymentChannel from the XML.
        ''' </summary>
        Private paymentChannelField As EPayPaymentChannel = EPayPaymentChannel.Unknown
        
        ''' <summary>
        ''' A plain string with no IP format check.
        ''' </summary>
        Private sourceIPField As String
        
        Public Property ApplicationID() As String
            Get
                Return Me.applicationIDField
            End Get
            Set
                Me.applicationIDField = value
            End Set
        End Property
        
        Public Property SecurityKey() As String
            Get
                Return Me.securityKeyField
            End Get
            Set
                Me.securityKeyField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute(EPayPaymentChannel.Unknown)>  _
        Public Property PaymentChannel() As EPayPaymentChannel
            Get
                Return Me.paymentChannelField
            End Get
            Set
                Me.paymentChannelField = value
            End Set
        End Property
        
        Public Property SourceIP() As String
            Get
                Return Me.sourceIPField
            End Get
            Set
                Me.sourceIPField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrieveSchedulesRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrievePaymentsRequestFS)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRetrievePaymentsRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPaySettlePaymentRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayPINlessDebitCheckRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRecurringPaymentInquiryRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRecurringPaymentCRDRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationLookupFSRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationLookupRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationInquiryRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRegistrationCRDRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayCalculateConvenienceFeeRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayCancelPaymentRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayPaymentStatusRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayMakePaymentRequest))>  _
    Partial Public MustInherit Class EPayRequest
        
        ''' <summary>
        ''' EPayRequest is MustInherit, so only the derived request classes can be created. The
        ''' fifteen XmlInclude entries let XmlSerializer accept each of them where the declared type
        ''' is EPayRequest, marking the actual type with xsi:type. A new subclass missing from that
        ''' list fails to serialize there with an InvalidOperationException.
        ''' </summary>
        Private headerField As EPayHeader
        
        ''' <summary>
        ''' A plain string, omitted from the XML when Nothing.
        ''' </summary>
        Private userIDField As String
        
        ''' <summary>
        ''' When Nothing, no Header element is written, and none of the header values travel with
        ''' the request.
        ''' </summary>
        Public Property Header() As EPayHeader
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrieveSchedulesRequest
        Inherits EPayRequest
        
        ''' <summary>
        ''' KeyType has no initializer, so it holds the enum type's default value until set and is
        ''' always serialized. It is sent together with KeyID.
        ''' </summary>
        Private keyTypeField As DataProviderKeyType
        
        Private keyIDField As String
        
        ''' <summary>
        ''' A request-level SecurityKey that is separate from Header.SecurityKey. Each is stored and
        ''' sent on its own.
        ''' </summary>
        Private securityKeyField As String
        
        ''' <summary>
        ''' RecurringID, RegistrationID and RegistrationLookup are optional strings. Any left
        ''' Nothing are omitted, so only the identifiers actually set appear in the XML.
        ''' </summary>
        Private recurringIDField As String
        
        Private registrationIDField As String
        
        Private registrationLookupField As String
        
        Public Property KeyType() As DataProviderKeyType
            Get
                Return Me.keyTypeField
            End Get
            Set
                Me.keyTypeField = value
            End Set
        End Property
        
        Public Property KeyID() As String
            Get
                Return Me.keyIDField
            End Get
            Set
                Me.keyIDField = value
            End Set
        End Property
        
        Public Property SecurityKey() As String
            Get
                Return Me.securityKeyField
            End Get
            Set
                Me.securityKeyField = value
            End Set
        End Property
        
        Public Property RecurringID() As String
            Get
                Return Me.recurringIDField
            End Get
            Set
                Me.recurringIDField = value
            End Set
        End Property
        
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        Public Property RegistrationLookup() As String
            Get
                Return Me.registrationLookupField
            End Get
            Set
                Me.registrationLookupField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrievePaymentsRequestFS
        Inherits EPayRequest
        
        ''' <summary>
        ''' Shares KeyType, KeyID and SecurityKey with the other retrieval requests, and adds a
        ''' string date range and a registration filter. Start and end are strings that are not
        ''' parsed or checked for order.
        ''' </summary>
        Private keyTypeField As DataProviderKeyType
        
        Private keyIDField As String
        
        Private securityKeyField As String
        
        Private startDateField As String
        
        Private endDateField As String
        
        ''' <summary>
        ''' A Boolean with no default attribute, so a false value is sent explicitly rather than
        ''' omitted.
        ''' </summary>
        Private dateRangeIsPostDateField As Boolean
        
        Private registrationIDField As String
        
        Private registrationLookupField As String
        
        Public Property KeyType() As DataProviderKeyType
            Get
                Return Me.keyTypeField
            End Get
            Set
                Me.keyTypeField = value
            End Set
        End Property
        
        Public Property KeyID() As String
            Get
                Return Me.keyIDField
            End Get
            Set
                Me.keyIDField = value
            End Set
        End Property
        
        Public Property SecurityKey() As String
            Get
                Return Me.securityKeyField
            End Get
            Set
                Me.securityKeyField = value
            End Set
        End Property
        
        Public Property StartDate() As String
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        Public Property DateRangeIsPostDate() As Boolean
            Get
                Return Me.dateRangeIsPostDateField
            End Get
            Set
                Me.dateRangeIsPostDateField = value
            End Set
        End Property
        
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        Public Property RegistrationLookup() As String
            Get
                Return Me.registrationLookupField
            End Get
            Set
                Me.registrationLookupField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Partial Public Class EPayRetrievePaymentsRequest
        Inherits EPayRequest
        
        ''' <summary>
        ''' The broadest payment filter. It combines the date range with account, confirmation,
        ''' name, reference, identifier, result code and exception criteria. Each string left
        ''' Nothing is dropped from the XML, so only the filters actually set are sent.
        ''' </summary>
        Private keyTypeField As DataProviderKeyType
        
        Private keyIDField As String
        
        Private securityKeyField As String
        
        Private startDateField As String
        
        Private endDateField As String
        
        ''' <summary>
        ''' Always serialized, with false when unset, just like the equivalent member of the FS
        ''' request.
        ''' </summary>
        Private dateRangeIsPostDateField As Boolean
        
        Private accountNumberField As String
        
        Private confirmationNumberField As String
        
        Private nameField As String
        
        Private customReferenceField As String
        
        Private registrationIDField As String
        
        Private recurringPaymentIDField As String
        
        Private transactionIDField As String
        
        Private paymentIDField As String
        
        ''' <summary>
        ''' An enum array with no XmlArrayItemAttribute, so each item element is named after the
        ''' enum type. For example, two codes become a ResultCodes wrapper holding two
        ''' EPayResultCode elements. A Nothing array omits ResultCodes entirely.
        ''' </summary>
        Private resultCodesField() As EPayResultCode
        
        Private paymentUserIDField As String
        
        ''' <summary>
        ''' ExceptionStatus has no initializer or default attribute, so its default value is always
        ''' written even when no exception filter is intended.
        ''' </summary>
        Private exceptionStatusField As EPayExceptionStatus
        
        Private exceptionUserIDField As String
        
        ''' <summary>
        ''' Sent only when set, like the other optional string filters in this class.
        ''' </summary>
        Private registrationLookupField As String
        
        Public Property KeyType() As DataProviderKeyType
            Get
                Return Me.keyTypeField
            End Get
            Set
                Me.keyTypeField = value
            End Set
        End Property
        
        Public Property KeyID() As String
            Get
                Return Me.keyIDField
            End Get
            Set
                Me.keyIDField = value
            End Set
        End Property
        
        Public Property SecurityKey() As String
            Get
                Return Me.securityKeyField
            End Get
            Set
                Me.securityKeyField = value
            End Set
        End Property
        
        Public Property StartDate() As String
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        Public Property DateRangeIsPostDate() As Boolean
            Get
                Return Me.dateRangeIsPostDateField
            End Get
            Set
                Me.dateRangeIsPostDateField = value
            End Set
        End Property
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property CustomReference() As String
            Get
                Return Me.customReferenceField
            End Get
            Set
                Me.customReferenceField = value
            End Set
        End Property
        
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        Public Property RecurringPaymentID() As String
            Get
                Return Me.recurringPaymentIDField
            End Get
            Set
                Me.recurringPaymentIDField = value
            End Set
        End Property
        
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        Public Property PaymentID() As String
            Get
                Return Me.paymentIDField
            End Get
            Set
                Me.paymentIDField = value
            End Set
        End Property
        
        Public Property ResultCodes() As EPayResultCode()
            Get
                Return Me.resultCodesField
            End Get
            Set
                Me.resultCodesField = value
            End Set
        End Property
        
        Public Property PaymentUserID() As String
            Get
                Return Me.paymentUserIDField
            End Get
            Set
                Me.paymentUserIDField = value
            End Set
        End Property
        
        Public Property ExceptionStatus() As EPayExceptionStatus
            Get
                Return Me.exceptionStatusField
            End Get
            Set
                Me.exceptionStatusField = value
            End Set
        End Property
        
        Public Property ExceptionUserID() As String
            Get
                Return Me.exceptionUserIDField
            End Get
            Set
                Me.exceptionUserIDField = value
            End Set
        End Property
        
        Public Property RegistrationLookup() As String
            Get
                Return Me.registrationLookupField
            End Get
            Set
                Me.registrationLookupField = value
            End Set
        End Property
    End Class
    
End Namespace
