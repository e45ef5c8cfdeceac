' Declares the request payloads, enumerations and asynchronous-completion types that a SOAP
' payment client sends and receives through XmlSerializer. A caller fills one of the request
' classes, each a thin set of read/write properties over private fields, and the serializer writes
' those public properties as XML elements in the XML namespace set on each type, with enum members
' written by name rather than number. When an asynchronous call finishes, the returned values
' arrive as an object array in the matching CompletedEventArgs class. Its Result property rethrows
' any failure or cancellation before casting the array's first element to the typed result. The
' delegates fix the signatures that completed-event handlers must match.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PayPointWS

    ''' <summary>
    ''' Settles a payment identified by its confirmation number for a given amount.
    ''' SerializableAttribute also allows runtime serialization, DebuggerStepThrough makes the
    ''' debugger step over these accessors, and DesignerCategory("code") opens the class as code
    ''' rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPaySettlePaymentRequest
        Inherits EPayRequest

        ''' <summary>
        ''' A string left as Nothing is omitted from the XML by XmlSerializer rather than sent as an
        ''' empty element, so the service cannot tell "unset" from "absent".
        ''' </summary>
        Private confirmationNumberField As String

        ''' <summary>
        ''' Decimal is a value type with no DefaultValue or Specified companion, so it is always
        ''' serialized; an amount never assigned goes out as 0 rather than being left out.
        ''' </summary>
        Private amountField As Decimal

        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries a single card number string; nothing in this class checks its format or length, so
    ''' whatever is assigned is sent as element text exactly as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayPINlessDebitCheckRequest
        Inherits EPayRequest

        Private cardNumberField As String

        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRecurringPaymentInquiryRequest
        Inherits EPayRequest

        ''' <summary>
        ''' The only payload of the inquiry besides whatever EPayRequest contributes; leaving it
        ''' Nothing drops the element entirely.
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

    ''' <summary>
    ''' One request type covers several recurring-payment operations: Action picks the operation
    ''' while the same object carries both the full payment details and an existing ID, and nothing
    ''' here enforces which of them must be filled for a given Action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRecurringPaymentCRDRequest
        Inherits EPayRequest

        Private actionField As RecurringPaymentAction

        ''' <summary>
        ''' Nested complex object written as a child element; when Nothing, the element is omitted
        ''' and no partial structure is sent.
        ''' </summary>
        Private recurringPaymentInfoField As EPayRecurringPaymentInfo

        ''' <summary>
        ''' Same name and shape as RecurringID on the inquiry request, but the two classes share no
        ''' code, so a change to one does not reach the other.
        ''' </summary>
        Private recurringIDField As String

        Public Property Action() As RecurringPaymentAction
            Get
                Return Me.actionField
            End Get
            Set
                Me.actionField = value
            End Set
        End Property

        Public Property RecurringPaymentInfo() As EPayRecurringPaymentInfo
            Get
                Return Me.recurringPaymentInfoField
            End Get
            Set
                Me.recurringPaymentInfoField = value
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
    End Class

    ''' <summary>
    ''' Looks up a registration by a key type plus key ID and security key, together with a
    ''' registration ID and a lookup string; all five values travel as sibling elements of one
    ''' request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRegistrationLookupFSRequest
        Inherits EPayRequest

        ''' <summary>
        ''' DataProviderKeyType has no DefaultValue here, so the element is always written; an
        ''' unassigned field holds 0 and goes out as "Unknown".
        ''' </summary>
        Private keyTypeField As DataProviderKeyType

        Private keyIDField As String

        ''' <summary>
        ''' Held and serialized as plain element text; this class neither masks nor transforms it
        ''' before it reaches the serializer.
        ''' </summary>
        Private securityKeyField As String

        Private registrationIDField As String

        ''' <summary>
        ''' Distinct from LookupReference on EPayRegistrationLookupRequest: different element name,
        ''' so the two requests are not interchangeable on the wire even though both carry a lookup
        ''' string.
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

    ''' <summary>
    ''' Minimal lookup request whose only own element is the lookup reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRegistrationLookupRequest
        Inherits EPayRequest

        Private lookupReferenceField As String

        Public Property LookupReference() As String
            Get
                Return Me.lookupReferenceField
            End Get
            Set
                Me.lookupReferenceField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inquiry keyed solely by registration ID; if the ID is Nothing the request carries no
    ''' identifying element of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRegistrationInquiryRequest
        Inherits EPayRequest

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

    ''' <summary>
    ''' Create/read/update/delete-style request for a registration: Action selects the operation,
    ''' and the ID, lookup reference, flags and payment details travel together regardless of which
    ''' action is chosen.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayRegistrationCRDRequest
        Inherits EPayRequest

        ''' <summary>
        ''' EPayCRDAction's zero value is Unknown, so a request built without setting Action
        ''' serializes as "Unknown" rather than failing locally.
        ''' </summary>
        Private actionField As EPayCRDAction

        ''' <summary>
        ''' Boolean has no DefaultValue here, so it is always written; an unset field sends "false".
        ''' </summary>
        Private agreedToTermsField As Boolean

        Private registrationIDField As String

        Private lookupReferenceField As String

        Private registrationFlagsField As EPayRegistrationFlags

        ''' <summary>
        ''' Nested payment details serialized as a child element; Nothing omits it, which matters
        ''' for actions such as Delete where no details may be wanted.
        ''' </summary>
        Private paymentInfoField As EPayPaymentInfo

        ''' <summary>
        ''' The constructor brings the flags field into line with its DefaultValue. Without it the
        ''' field would start at 0, which matches neither None (1) nor Disabled (2), so the element
        ''' would be written with a value that names no member.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Because None is 1, not 0, this assignment is what makes a fresh instance equal to
            ' its DefaultValue and so lets the serializer leave the element out.
            Me.registrationFlagsField = EPayRegistrationFlags.None
        End Sub

        Public Property Action() As EPayCRDAction
            Get
                Return Me.actionField
            End Get
            Set
                Me.actionField = value
            End Set
        End Property

        Public Property AgreedToTerms() As Boolean
            Get
                Return Me.agreedToTermsField
            End Get
            Set
                Me.agreedToTermsField = value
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

        Public Property LookupReference() As String
            Get
                Return Me.lookupReferenceField
            End Get
            Set
                Me.lookupReferenceField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer skips a member whose value equals its DefaultValue. With None = 1: a fresh
        ''' request holds 1 and writes no RegistrationFlags element, whereas setting Disabled (2)
        ''' writes "Disabled", and None Or Disabled (3) writes "None Disabled".
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(EPayRegistrationFlags.None)>  _
        Public Property RegistrationFlags() As EPayRegistrationFlags
            Get
                Return Me.registrationFlagsField
            End Get
            Set
                Me.registrationFlagsField = value
            End Set
        End Property

        Public Property PaymentInfo() As EPayPaymentInfo
            Get
                Return Me.paymentInfoField
            End Get
            Set
                Me.paymentInfoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Asks for a convenience fee from an amount, an account number and a payment medium; the
    ''' medium is the only member with a default that suppresses its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayCalculateConvenienceFeeRequest
        Inherits EPayRequest

        ''' <summary>
        ''' Always serialized; an unset amount asks for the fee on 0.
        ''' </summary>
        Private paymentAmountField As Decimal

        Private accountNumberField As String

        Private paymentMediumField As EPayPaymentMedium

        ''' <summary>
        ''' Unknown is the implicit first member and so already equals 0, the field's initial value;
        ''' the explicit assignment keeps the constructor and the DefaultValue below visibly in
        ''' step.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.paymentMediumField = EPayPaymentMedium.Unknown
        End Sub

        Public Property PaymentAmount() As Decimal
            Get
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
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

        ''' <summary>
        ''' When the medium is left at Unknown the element is omitted, so the service sees no medium
        ''' at all rather than the word "Unknown"; any other member is written by name, for example
        ''' CreditCard (value 2) as "CreditCard".
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(EPayPaymentMedium.Unknown)>  _
        Public Property PaymentMedium() As EPayPaymentMedium
            Get
                Return Me.paymentMediumField
            End Get
            Set
                Me.paymentMediumField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cancel request naming the payment by confirmation number, with separate refund amounts for
    ''' principal and convenience fee plus optional card-present and expiry data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayCancelPaymentRequest
        Inherits EPayRequest

        Private confirmationNumberField As String

        ''' <summary>
        ''' Both refund amounts are Decimal with no DefaultValue, so each is always written; leaving
        ''' one unset sends 0 for that part instead of omitting it.
        ''' </summary>
        Private refundAmountField As Decimal

        ''' <summary>
        ''' Kept separate from RefundAmount, so the caller chooses each part; this class does not
        ''' add or compare the two.
        ''' </summary>
        Private convenienceFeeRefundAmountField As Decimal

        ''' <summary>
        ''' Track and PIN values are ordinary strings held in memory and written as element text;
        ''' any that stay Nothing are simply left out.
        ''' </summary>
        Private trackDataField As String

        Private pINDataField As String

        Private pINKeySerialNumberField As String

        ''' <summary>
        ''' The expiry can be given as one string and also as separate month and year strings; the
        ''' three are independent fields and nothing here keeps them consistent with each other.
        ''' </summary>
        Private expirationDateField As String

        Private expirationMonthField As String

        Private expirationYearField As String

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

        Public Property ConvenienceFeeRefundAmount() As Decimal
            Get
                Return Me.convenienceFeeRefundAmountField
            End Get
            Set
                Me.convenienceFeeRefundAmountField = value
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
    End Class

    ''' <summary>
    ''' Status lookup with two optional identifiers; each one left as Nothing is omitted, so either
    ''' or both can be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Class EPayPaymentStatusRequest
        Inherits EPayRequest

        Private confirmationNumberField As String

        Private referenceField As String

        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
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
    End Class

    ''' <summary>
    ''' Completed-event arguments for the asynchronous MakePayment call, following the same shape as
    ''' every other CompletedEventArgs class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MakePaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the return values of the finished call; the typed result is always taken from
        ''' index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend keeps construction inside this assembly, so only code here builds these
        ''' arguments; exception, cancelled and userState go straight to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result first calls RaiseExceptionIfNecessary, which throws a
        ''' TargetInvocationException wrapping Error when the call failed, or an
        ''' InvalidOperationException when it was cancelled; only on success is results(0) touched.
        ''' </summary>
        Public ReadOnly Property Result() As EPayMakePaymentResult
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on an Object element yields Nothing if the slot holds Nothing and throws
                ' InvalidCastException if it holds another type; because failure is checked first,
                ' a failed call never reaches this cast.
                Return CType(Me.results(0),EPayMakePaymentResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for PaymentStatus: a handler should check Error or Cancelled, or be ready for
    ''' Result to throw, before reading the status result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PaymentStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayPaymentStatusResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayPaymentStatusResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for CancelPayment; Result is typed as EPayCancelPaymentResult but is
    ''' still read from the untyped results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayCancelPaymentResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayCancelPaymentResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for CalculateConvenienceFee, paired with the
    ''' CalculateConvenienceFeeCompletedEventHandler delegate declared below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CalculateConvenienceFeeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayCalculateConvenienceFeeResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayCalculateConvenienceFeeResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RegistrationCRD; the result type is shared across all actions of
    ''' that request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrationCRDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRegistrationCRDResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRegistrationCRDResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RegistrationInquiry; the userState passed to the base lets a
    ''' handler match this completion to the call that started it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrationInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRegistrationInquiryResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRegistrationInquiryResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RegistrationLookup, distinct from the FS variant below even though
    ''' both unwrap results(0) the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrationLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRegistrationLookupResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRegistrationLookupResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the FS lookup; its result type differs from the plain lookup's, so
    ''' the two cannot share a handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrationLookupFSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRegistrationLookupFSResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRegistrationLookupFSResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RecurringPaymentCRD; as elsewhere, a cancelled call makes Result
    ''' throw instead of returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RecurringPaymentCRDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRecurringPaymentCRDResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRecurringPaymentCRDResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RecurringPaymentInquiry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RecurringPaymentInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRecurringPaymentInquiryResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRecurringPaymentInquiryResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for PINlessDebitCheck.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PINlessDebitCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayPINlessDebitCheckResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayPINlessDebitCheckResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for SettlePayment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SettlePaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPaySettlePaymentResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPaySettlePaymentResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RetrievePayments; the Ex and FS variants that follow each unwrap a
    ''' different result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrievePaymentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRetrievePaymentsResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRetrievePaymentsResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RetrievePaymentsEx, whose Result casts to
    ''' EPayRetrievePaymentsResultEx.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrievePaymentsExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRetrievePaymentsResultEx
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRetrievePaymentsResultEx)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RetrievePaymentsFS, whose Result casts to
    ''' EPayRetrievePaymentsResultFS.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrievePaymentsFSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRetrievePaymentsResultFS
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRetrievePaymentsResultFS)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for RetrieveSchedules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveSchedulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As EPayRetrieveSchedulesResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EPayRetrieveSchedulesResult)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Signature a handler must have to subscribe to the convenience-fee completion; sender is the
    ''' object raising the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CalculateConvenienceFeeCompletedEventHandler(ByVal sender As Object, ByVal e As CalculateConvenienceFeeCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the cancel completion; the arguments type fixes Result as
    ''' EPayCancelPaymentResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CancelPaymentCompletedEventHandler(ByVal sender As Object, ByVal e As CancelPaymentCompletedEventArgs)

    ''' <summary>
    ''' Members take implicit values from 0 in declaration order (Unknown 0, Site 1, Agency 2,
    ''' Application 3); the XML carries the names, so renaming a member changes the wire text while
    ''' reordering changes only the numbers seen in code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum DataProviderKeyType

        Unknown

        Site

        Agency

        Application
    End Enum

    ''' <summary>
    ''' Twenty-five members numbered 0 to 24 by position, for example Sale_Complete is 4 and
    ''' Server_Plugin_Completed is 24; inserting a member shifts every later number but leaves the
    ''' serialized names unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum DataProviderNetworkStatus

        Unknown

        Auth_Request

        Auth_Complete

        Sale_Request

        Sale_Complete

        Settlement_Request

        Settlement_Complete

        Refund_Request

        Refund_Complete

        Void_Request

        Void_Complete

        Notice_of_Change_Request

        Notice_of_Change_Complete

        Non_Sufficient_Funds

        Chargeback

        Declined

        Communication_Error

        Chargeback_Reversal

        Sale_Prep

        Cancel_Prep

        Settlement_Response

        Payment_Error

        Settlement_ACH_Submitted

        Settlement_ACH_Refund_Submitted

        Server_Plugin_Completed
    End Enum

    ''' <summary>
    ''' Unknown is 0, so it is what any unset EPayCRDAction field holds and sends; Delete is 3 and
    ''' UpdateNonSensitive is 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayCRDAction

        Unknown

        Create

        Update

        Delete

        UpdateNonSensitive

        Enable

        Disable
    End Enum

    ''' <summary>
    ''' The member names are written verbatim, so MC serializes as "MC"; UNKW (11) is a different
    ''' member from Unknown (0) and carries a different value on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayCardType

        Unknown

        TEST

        VISA

        MC

        AMEX

        DISC

        DCCB

        CBLN

        JAL

        JCB

        ENRT

        UNKW

        STAR

        Pulse

        NYCE

        DEBIT

        SEAR
    End Enum

    ''' <summary>
    ''' Four states numbered 0 to 3, with Unknown at 0 as the default for any unset field of this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayCreditCardStatusFlag

        Unknown

        Not_Present

        Present

        Swiped
    End Enum

    ''' <summary>
    ''' Unknown 0, Checking 1, Savings 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayEFTAccountType

        Unknown

        Checking

        Savings
    End Enum

    ''' <summary>
    ''' Unknown 0 through Escalated 4, in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayExceptionStatus

        Unknown

        Open

        ClosedResolved

        ClosedUnresolved

        Escalated
    End Enum

    ''' <summary>
    ''' A flags enum whose lowest member is 1, not 0, so there is no named "nothing set" value;
    ''' combinations are written as space-separated names, for example None Or No_Dupe_Check (3)
    ''' becomes "None No_Dupe_Check".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay"),  _
     System.FlagsAttribute()>  _
    Public Enum EPayMakePaymentFlags

        ''' <summary>
        ''' Because None is 1, testing (flags And None) &lt;&gt; 0 is true whenever None is
        ''' included, which differs from the usual convention where None is 0.
        ''' </summary>
        None = 1

        No_Dupe_Check = 2
    End Enum

    ''' <summary>
    ''' Unknown 0 up to Bulk 8; Recurring is 7.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayPaymentChannel

        Unknown

        Web

        IVR

        WalkIn

        Voice

        Fax

        Mail

        Recurring

        Bulk
    End Enum

    ''' <summary>
    ''' Thirteen members numbered 0 to 12; Unknown 0 is the value the convenience-fee request treats
    ''' as its omitted default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayPaymentMedium

        Unknown

        eCheck

        CreditCard

        CommercialCreditCard

        CheckCard

        BusinessCheck

        PINlessDebit

        PINDebit

        POS

        Cash

        ACHCredit

        LockBox

        RemoteCapture
    End Enum

    ''' <summary>
    ''' Unknown 0 through PreNote_Success 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayPreNoteStatus

        Unknown

        PreNote_Created

        PreNote_Waiting

        PreNote_Failed

        PreNote_Success
    End Enum

    ''' <summary>
    ''' Has no Unknown member, so the zero value and therefore the default of any unset field of
    ''' this type is S, with R as 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayRecurringIndicator

        S

        R
    End Enum

    ''' <summary>
    ''' Unknown 0, Daily 1, Monthly 2, Yearly 3, AutoPay 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayRecurringIntervalType

        Unknown

        Daily

        Monthly

        Yearly

        AutoPay
    End Enum

    ''' <summary>
    ''' Flags enum read by the RegistrationFlags property, whose DefaultValue of None relies on None
    ''' being 1 as declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay"),  _
     System.FlagsAttribute()>  _
    Public Enum EPayRegistrationFlags

        ''' <summary>
        ''' Changing this value would also change what the DefaultValue check and the registration
        ''' request's constructor treat as the omitted default.
        ''' </summary>
        None = 1

        Disabled = 2
    End Enum

    ''' <summary>
    ''' Forty-one members numbered 0 to 40 by position, for example Success 1, Payment_Success 2,
    ''' Cancel_Success 3, Error 4 and OverPayment 40; several codes express success, so a check for
    ''' success must name each one it accepts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum EPayResultCode

        Unknown

        Success

        Payment_Success

        Cancel_Success

        ''' <summary>
        ''' Brackets let the keyword Error be used as a member name; the serializer still writes and
        ''' reads it as "Error".
        ''' </summary>
        [Error]

        Declined

        Verification_Failed

        Communication_Error

        Settled

        Settlement_Error

        Network_Error

        Processor_Mismatch

        CreditCards_Disabled

        Unaccepted_Card_Type

        Payment_Exceeds_System_Limit

        Payment_Exceeds_Allowable_Limit

        Possible_Duplicate_Payment

        Unresolved_Cancellation

        Undefined_Item

        Chargeback

        Chargeback_Reversal

        Settlement_Incomplete

        Partial_Settlement

        Settlement_Pending

        eChecks_Disabled

        Missing_Identification

        Waiting_On_PreNote

        PreNote_Failed

        Stop_Payment_Issued

        Non_Sufficient_Funds

        Final_Non_Sufficient_Funds

        Account_Invalid

        Payment_Pending

        Post_Date_Too_Large

        Refund_Settlement_Pending

        Pre_Auth_Success

        Eligible

        Not_Eligible

        PINLessDebit_Disabled

        PINDebit_Disabled

        OverPayment
    End Enum

    ''' <summary>
    ''' Handler signature for the MakePayment completion; its arguments class rethrows failures from
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MakePaymentCompletedEventHandler(ByVal sender As Object, ByVal e As MakePaymentCompletedEventArgs)

End Namespace
