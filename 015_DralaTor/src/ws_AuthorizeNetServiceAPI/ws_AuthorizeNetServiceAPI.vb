' Data classes that the XML serializer turns into and out of elements in the SOAP namespace named
' by each XmlType attribute, covering recurring subscriptions, payment methods, customer and
' address records, transaction summaries and settlement batch statistics. Each class only stores
' values in private fields behind get/set properties; all behaviour comes from the serializer,
' which uses property names as element names unless an attribute overrides them. Optional
' value-type members are paired with a Boolean xxxSpecified property that decides whether the
' element is written and reports whether it was read. Members declared as a base type rely on
' XmlInclude, and PaymentType relies on XmlElement, so the serializer knows which subclass an
' element stands for. Option Strict Off lets narrowing numeric assignments compile, so a value too
' large for a Short or Integer property fails only at run time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_AuthorizeNetServiceAPI

    ''' <summary>
    ''' Schedule part of a subscription: billing interval, first billing day, and how many regular
    ''' and trial occurrences to bill. XmlType puts the type's elements in the service's SOAP
    ''' namespace, SerializableAttribute allows runtime serialization besides XML,
    ''' DebuggerStepThrough makes the debugger step over these one-line accessors, and
    ''' DesignerCategory("code") makes the IDE open the class as code rather than in a designer;
    ''' every class below carries the same set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class PaymentScheduleType

        Private intervalField As PaymentScheduleTypeInterval

        ''' <summary>
        ''' A Date field starts at Date.MinValue, which looks like any other value; whether
        ''' startDate goes on the wire is decided by startDateFieldSpecified, not by this value.
        ''' </summary>
        Private startDateField As Date

        ''' <summary>
        ''' Presence flag behind startDateSpecified. XmlSerializer looks for a Boolean member named
        ''' after a property plus "Specified": when writing it emits startDate only if the flag is
        ''' True, and when reading it sets the flag True if the element was present. A caller who
        ''' sets startDate but not the flag sends no date at all.
        ''' </summary>
        Private startDateFieldSpecified As Boolean

        ''' <summary>
        ''' Stored as a 16-bit Short, so the count must lie between -32768 and 32767; under Option
        ''' Strict Off an Integer of 40000 assigned to totalOccurrences compiles but throws
        ''' OverflowException when run.
        ''' </summary>
        Private totalOccurrencesField As Short

        ''' <summary>
        ''' Same rule as the start date: totalOccurrences 0 with this False writes nothing, while 0
        ''' with it True writes an element holding 0, so the flag is the only way to send an
        ''' explicit zero.
        ''' </summary>
        Private totalOccurrencesFieldSpecified As Boolean

        ''' <summary>
        ''' Trial count, also a Short with its own presence flag; it is independent of
        ''' totalOccurrences, and nothing here checks how the two relate.
        ''' </summary>
        Private trialOccurrencesField As Short

        Private trialOccurrencesFieldSpecified As Boolean

        Public Property interval() As PaymentScheduleTypeInterval
            Get
                Return Me.intervalField
            End Get
            Set(value As PaymentScheduleTypeInterval)
                Me.intervalField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" makes the serializer write xs:date, the calendar day only in yyyy-MM-dd
        ''' form; any time of day on the Date is dropped, and a value read back has its time at
        ''' midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set(value As Date)
                Me.startDateField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer still consults it through
        ''' the naming rule described on startDateFieldSpecified. Every plain xxxSpecified property
        ''' in these classes follows the same pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.startDateFieldSpecified = value
            End Set
        End Property

        Public Property totalOccurrences() As Short
            Get
                Return Me.totalOccurrencesField
            End Get
            Set(value As Short)
                Me.totalOccurrencesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property totalOccurrencesSpecified() As Boolean
            Get
                Return Me.totalOccurrencesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.totalOccurrencesFieldSpecified = value
            End Set
        End Property

        Public Property trialOccurrences() As Short
            Get
                Return Me.trialOccurrencesField
            End Get
            Set(value As Short)
                Me.trialOccurrencesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property trialOccurrencesSpecified() As Boolean
            Get
                Return Me.trialOccurrencesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.trialOccurrencesFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Full subscription record: a name, a schedule, regular and trial amounts, and nested payment,
    ''' order, customer and address objects. Reference-typed members that stay Nothing produce no
    ''' element, so a caller fills only the parts a request needs and the rest are left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class ARBSubscriptionType

        Private nameField As String

        Private paymentScheduleField As PaymentScheduleType

        Private amountField As Decimal

        Private amountFieldSpecified As Boolean

        Private trialAmountField As Decimal

        Private trialAmountFieldSpecified As Boolean

        Private paymentField As PaymentType

        Private orderField As OrderType

        Private customerField As CustomerType

        Private billToField As NameAndAddressType

        Private shipToField As NameAndAddressType

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Nested schedule; when Nothing the whole paymentSchedule element is omitted, and with it
        ''' every start date and occurrence count regardless of their flags.
        ''' </summary>
        Public Property paymentSchedule() As PaymentScheduleType
            Get
                Return Me.paymentScheduleField
            End Get
            Set(value As PaymentScheduleType)
                Me.paymentScheduleField = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps base-10 values exact, so 19.99 is stored and written as 19.99 with no
        ''' binary rounding; like the schedule counts it is sent only when amountSpecified is True.
        ''' </summary>
        Public Property amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set(value As Decimal)
                Me.amountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property amountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.amountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The trial amount has its own flag, so a trial price of 0 must be sent with
        ''' trialAmountSpecified True; leaving the flag False omits the element instead of sending
        ''' 0.
        ''' </summary>
        Public Property trialAmount() As Decimal
            Get
                Return Me.trialAmountField
            End Get
            Set(value As Decimal)
                Me.trialAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property trialAmountSpecified() As Boolean
            Get
                Return Me.trialAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.trialAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Wraps the payment method so that either a bank account or a card can sit in the same
        ''' position; PaymentType decides which element name is used.
        ''' </summary>
        Public Property payment() As PaymentType
            Get
                Return Me.paymentField
            End Get
            Set(value As PaymentType)
                Me.paymentField = value
            End Set
        End Property

        Public Property order() As OrderType
            Get
                Return Me.orderField
            End Get
            Set(value As OrderType)
                Me.orderField = value
            End Set
        End Property

        Public Property customer() As CustomerType
            Get
                Return Me.customerField
            End Get
            Set(value As CustomerType)
                Me.customerField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared as the base address type; because NameAndAddressType lists its subclasses with
        ''' XmlInclude, this member may hold a CustomerAddressType or CustomerAddressExType, which
        ''' the serializer writes with an xsi:type attribute naming the subclass and recreates as
        ''' that subclass on reading.
        ''' </summary>
        Public Property billTo() As NameAndAddressType
            Get
                Return Me.billToField
            End Get
            Set(value As NameAndAddressType)
                Me.billToField = value
            End Set
        End Property

        ''' <summary>
        ''' Same typing rules as billTo. The setter stores the reference it is given, so assigning
        ''' billTo's object here makes both members refer to one instance, and a later change to one
        ''' shows in both.
        ''' </summary>
        Public Property shipTo() As NameAndAddressType
            Get
                Return Me.shipToField
            End Get
            Set(value As NameAndAddressType)
                Me.shipToField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One payment method expressed as an XML choice: a single child element whose name,
    ''' bankAccount or creditCard, depends on the run-time type of Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class PaymentType

        ''' <summary>
        ''' Typed as Object because it holds one of two unrelated classes; readers must test it with
        ''' TypeOf before casting, and a new PaymentType holds Nothing, which writes no child
        ''' element.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Each XmlElement attribute ties an element name to a type in both directions: a
        ''' BankAccountType is written as bankAccount and a CreditCardType as creditCard, and
        ''' reading either element builds the matching object. Any other object, such as a
        ''' BankAccountMaskedType or a plain CreditCardSimpleType, matches neither entry and makes
        ''' serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bankAccount", GetType(BankAccountType)),  _
         System.Xml.Serialization.XmlElementAttribute("creditCard", GetType(CreditCardType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unmasked bank account: adds routing and account numbers to the shared fields of
    ''' BankAccountBaseType; the serializer writes the inherited elements first and these two after
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class BankAccountType
        Inherits BankAccountBaseType

        Private routingNumberField As String

        Private accountNumberField As String

        Public Property routingNumber() As String
            Get
                Return Me.routingNumberField
            End Get
            Set(value As String)
                Me.routingNumberField = value
            End Set
        End Property

        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set(value As String)
                Me.accountNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Fields common to the full and masked bank-account forms. The two XmlInclude attributes
    ''' register both subclasses so a member declared as this base type can carry either one, told
    ''' apart in XML by xsi:type; a subclass without an entry is rejected in base-typed positions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BankAccountMaskedType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BankAccountType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class BankAccountBaseType

        ''' <summary>
        ''' An enum defaults to its zero value, so accountTypeFieldSpecified is what separates "not
        ''' given" from that value; the serializer writes the enum as a name, not as its number.
        ''' </summary>
        Private accountTypeField As BankAccountTypeEnum

        Private accountTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Strings need no flag: Nothing writes no element, while an empty string writes an empty
        ''' element, so the two differ on the wire.
        ''' </summary>
        Private nameOnAccountField As String

        ''' <summary>
        ''' Same enum-plus-flag pattern as accountType; the two flags are independent, so either
        ''' value can be sent without the other.
        ''' </summary>
        Private echeckTypeField As EcheckTypeEnum

        Private echeckTypeFieldSpecified As Boolean

        Private bankNameField As String

        Public Property accountType() As BankAccountTypeEnum
            Get
                Return Me.accountTypeField
            End Get
            Set(value As BankAccountTypeEnum)
                Me.accountTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property accountTypeSpecified() As Boolean
            Get
                Return Me.accountTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.accountTypeFieldSpecified = value
            End Set
        End Property

        Public Property nameOnAccount() As String
            Get
                Return Me.nameOnAccountField
            End Get
            Set(value As String)
                Me.nameOnAccountField = value
            End Set
        End Property

        Public Property echeckType() As EcheckTypeEnum
            Get
                Return Me.echeckTypeField
            End Get
            Set(value As EcheckTypeEnum)
                Me.echeckTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property echeckTypeSpecified() As Boolean
            Get
                Return Me.echeckTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.echeckTypeFieldSpecified = value
            End Set
        End Property

        Public Property bankName() As String
            Get
                Return Me.bankNameField
            End Get
            Set(value As String)
                Me.bankNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same two extra members as BankAccountType but a distinct XML type, and neither class derives
    ''' from the other; code reading a base-typed member has to test for each subclass separately,
    ''' and PaymentType.Item accepts only the unmasked form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class BankAccountMaskedType
        Inherits BankAccountBaseType

        Private routingNumberField As String

        Private accountNumberField As String

        Public Property routingNumber() As String
            Get
                Return Me.routingNumberField
            End Get
            Set(value As String)
                Me.routingNumberField = value
            End Set
        End Property

        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set(value As String)
                Me.accountNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Card details: adds cardCode and a text accountType to the number and expiry inherited from
    ''' CreditCardSimpleType. Here accountType is a String, unlike the enum of the same name on
    ''' BankAccountBaseType, so any text is passed through unchecked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class CreditCardType
        Inherits CreditCardSimpleType

        Private cardCodeField As String

        Private accountTypeField As String

        Public Property cardCode() As String
            Get
                Return Me.cardCodeField
            End Get
            Set(value As String)
                Me.cardCodeField = value
            End Set
        End Property

        Public Property accountType() As String
            Get
                Return Me.accountTypeField
            End Get
            Set(value As String)
                Me.accountTypeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Card number and expiry only. XmlInclude registers CreditCardType so a member declared as
    ''' this type can also carry the fuller form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreditCardType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class CreditCardSimpleType

        ''' <summary>
        ''' Kept as a String, so leading zeros and length are preserved exactly as given; nothing
        ''' here checks the digits.
        ''' </summary>
        Private cardNumberField As String

        Private expirationDateField As String

        Public Property cardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set(value As String)
                Me.cardNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as a String marked xs:gYearMonth: the class does no date formatting, so the caller
        ''' supplies text already in year-month form such as YYYY-MM, and reading returns the text
        ''' as received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="gYearMonth")>
        Public Property expirationDate() As String
            Get
                Return Me.expirationDateField
            End Get
            Set(value As String)
                Me.expirationDateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base address record in which every member is a String, so each element is optional by
    ''' leaving it Nothing. XmlInclude registers both derived address types, which is what lets
    ''' billTo and shipTo on ARBSubscriptionType hold them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerAddressType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerAddressExType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class NameAndAddressType

        Private firstNameField As String

        Private lastNameField As String

        Private companyField As String

        Private addressField As String

        Private cityField As String

        Private stateField As String

        Private zipField As String

        Private countryField As String

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property company() As String
            Get
                Return Me.companyField
            End Get
            Set(value As String)
                Me.companyField = value
            End Set
        End Property

        Public Property address() As String
            Get
                Return Me.addressField
            End Get
            Set(value As String)
                Me.addressField = value
            End Set
        End Property

        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set(value As String)
                Me.cityField = value
            End Set
        End Property

        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set(value As String)
                Me.stateField = value
            End Set
        End Property

        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set(value As String)
                Me.zipField = value
            End Set
        End Property

        Public Property country() As String
            Get
                Return Me.countryField
            End Get
            Set(value As String)
                Me.countryField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds phone and fax to the base address. It repeats XmlInclude for CustomerAddressExType so
    ''' that a member declared as this middle type can also hold the extended form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerAddressExType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class CustomerAddressType
        Inherits NameAndAddressType

        Private phoneNumberField As String

        Private faxNumberField As String

        Public Property phoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set(value As String)
                Me.phoneNumberField = value
            End Set
        End Property

        Public Property faxNumber() As String
            Get
                Return Me.faxNumberField
            End Get
            Set(value As String)
                Me.faxNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Third level of the address chain after NameAndAddressType and CustomerAddressType; an
    ''' instance carries the ten inherited string members plus an id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class CustomerAddressExType
        Inherits CustomerAddressType

        ''' <summary>
        ''' A Long with no Specified partner, so customerAddressId is always written; an address
        ''' whose id was never set sends 0.
        ''' </summary>
        Private customerAddressIdField As Long

        Public Property customerAddressId() As Long
            Get
                Return Me.customerAddressIdField
            End Get
            Set(value As Long)
                Me.customerAddressIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Credentials block holding a login name and a transaction key as plain strings; the class
    ''' stores them as given and applies no formatting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class MerchantAuthenticationType

        Private nameField As String

        Private transactionKeyField As String

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        Public Property transactionKey() As String
            Get
                Return Me.transactionKeyField
            End Get
            Set(value As String)
                Me.transactionKeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Read-side summary of one transaction. Its Date and Decimal members have no Specified flags,
    ''' so they are always written when serialized, and if input lacks one of them the property
    ''' keeps its default, Date.MinValue or 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class TransactionSummaryType

        Private transIdField As String

        ''' <summary>
        ''' No DataType is given, so the serializer uses xs:dateTime and keeps the time of day,
        ''' unlike PaymentScheduleType.startDate.
        ''' </summary>
        Private submitTimeUTCField As Date

        ''' <summary>
        ''' Local and UTC times are separate fields filled from separate elements; the class does
        ''' not derive one from the other, so they agree only if the incoming data does.
        ''' </summary>
        Private submitTimeLocalField As Date

        Private transactionStatusField As String

        Private invoiceNumberField As String

        Private firstNameField As String

        Private lastNameField As String

        Private accountTypeField As String

        Private accountNumberField As String

        ''' <summary>
        ''' A settled amount of 0 and a missing settleAmount element read back the same, as 0.
        ''' </summary>
        Private settleAmountField As Decimal

        ''' <summary>
        ''' Nested subscription link; stays Nothing when the input has no subscription element.
        ''' </summary>
        Private subscriptionField As SubscriptionDataType

        Public Property transId() As String
            Get
                Return Me.transIdField
            End Get
            Set(value As String)
                Me.transIdField = value
            End Set
        End Property

        Public Property submitTimeUTC() As Date
            Get
                Return Me.submitTimeUTCField
            End Get
            Set(value As Date)
                Me.submitTimeUTCField = value
            End Set
        End Property

        Public Property submitTimeLocal() As Date
            Get
                Return Me.submitTimeLocalField
            End Get
            Set(value As Date)
                Me.submitTimeLocalField = value
            End Set
        End Property

        Public Property transactionStatus() As String
            Get
                Return Me.transactionStatusField
            End Get
            Set(value As String)
                Me.transactionStatusField = value
            End Set
        End Property

        Public Property invoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set(value As String)
                Me.invoiceNumberField = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(value As String)
                Me.firstNameField = value
            End Set
        End Property

        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property accountType() As String
            Get
                Return Me.accountTypeField
            End Get
            Set(value As String)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set(value As String)
                Me.accountNumberField = value
            End Set
        End Property

        Public Property settleAmount() As Decimal
            Get
                Return Me.settleAmountField
            End Get
            Set(value As Decimal)
                Me.settleAmountField = value
            End Set
        End Property

        Public Property subscription() As SubscriptionDataType
            Get
                Return Me.subscriptionField
            End Get
            Set(value As SubscriptionDataType)
                Me.subscriptionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Links a transaction to a subscription by id and payment number, both kept as strings rather
    ''' than numbers, so an id with leading zeros survives unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class SubscriptionDataType

        Private idField As String

        Private payNumField As String

        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set(value As String)
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Element names follow property names exactly and case-sensitively, so this property reads
        ''' and writes an element named PayNum; renaming it to the lower-case style of its
        ''' neighbours would change the element name and stop incoming values from binding.
        ''' </summary>
        Public Property PayNum() As String
            Get
                Return Me.payNumField
            End Get
            Set(value As String)
                Me.payNumField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Customer identity data: a typed customer kind with its presence flag, plus id, email,
    ''' driver's licence and tax id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class CustomerDataType

        Private typeField As CustomerTypeEnum

        ''' <summary>
        ''' Presence flag for type; while False the customer kind is left out no matter what enum
        ''' value the field holds.
        ''' </summary>
        Private typeFieldSpecified As Boolean

        Private idField As String

        Private emailField As String

        ''' <summary>
        ''' Nested licence record; Nothing writes no element.
        ''' </summary>
        Private driversLicenseField As DriversLicenseType

        Private taxIdField As String

        Public Property type() As CustomerTypeEnum
            Get
                Return Me.typeField
            End Get
            Set(value As CustomerTypeEnum)
                Me.typeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.typeFieldSpecified = value
            End Set
        End Property

        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set(value As String)
                Me.idField = value
            End Set
        End Property

        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set(value As String)
                Me.emailField = value
            End Set
        End Property

        Public Property driversLicense() As DriversLicenseType
            Get
                Return Me.driversLicenseField
            End Get
            Set(value As DriversLicenseType)
                Me.driversLicenseField = value
            End Set
        End Property

        Public Property taxId() As String
            Get
                Return Me.taxIdField
            End Get
            Set(value As String)
                Me.taxIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Totals for one account type in a settlement batch. The seven numeric members before the
    ''' flagged groups have no flags and are always written, while accountType and currencyCode are
    ''' omitted when Nothing. Each of the thirteen later statistics has two Booleans beside it: an
    ''' XmlIgnore'd xxxSpecified that gates the value element, and an xxxSpecified1 mapped to an XML
    ''' element literally named xxxSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class BatchStatisticType

        Private accountTypeField As String

        Private currencyCodeField As String

        ''' <summary>
        ''' Charge and refund totals pair an exact Decimal amount with an Integer count; because
        ''' none has a flag, a batch with no refunds still writes refundAmount 0 and refundCount 0.
        ''' </summary>
        Private chargeAmountField As Decimal

        Private chargeCountField As Integer

        Private refundAmountField As Decimal

        Private refundCountField As Integer

        ''' <summary>
        ''' Counts are 32-bit Integers; nothing here keeps them non-negative or checks them against
        ''' the amounts.
        ''' </summary>
        Private voidCountField As Integer

        Private declineCountField As Integer

        Private errorCountField As Integer

        ''' <summary>
        ''' From here on each statistic uses three fields: the value, the presence flag the
        ''' serializer's naming rule looks for, and a data Boolean whose element name collides with
        ''' that rule. The collision is why the data Boolean's member carries the suffix 1 while its
        ''' XML name does not.
        ''' </summary>
        Private returnedItemAmountField As Decimal

        Private returnedItemAmountFieldSpecified As Boolean

        ''' <summary>
        ''' Backs returnedItemAmountSpecified1, the Boolean carried in the XML element named
        ''' returnedItemAmountSpecified, not the presence flag.
        ''' </summary>
        Private returnedItemAmountSpecified1Field As Boolean

        Private returnedItemCountField As Integer

        Private returnedItemCountFieldSpecified As Boolean

        Private returnedItemCountSpecified1Field As Boolean

        Private chargebackAmountField As Decimal

        Private chargebackAmountFieldSpecified As Boolean

        Private chargebackAmountSpecified1Field As Boolean

        Private chargebackCountField As Integer

        Private chargebackCountFieldSpecified As Boolean

        Private chargebackCountSpecified1Field As Boolean

        Private correctionNoticeCountField As Integer

        Private correctionNoticeCountFieldSpecified As Boolean

        Private correctionNoticeCountSpecified1Field As Boolean

        Private chargeChargeBackAmountField As Decimal

        Private chargeChargeBackAmountFieldSpecified As Boolean

        Private chargeChargeBackAmountSpecified1Field As Boolean

        Private chargeChargeBackCountField As Integer

        Private chargeChargeBackCountFieldSpecified As Boolean

        Private chargeChargeBackCountSpecified1Field As Boolean

        Private refundChargeBackAmountField As Decimal

        Private refundChargeBackAmountFieldSpecified As Boolean

        Private refundChargeBackAmountSpecified1Field As Boolean

        Private refundChargeBackCountField As Integer

        Private refundChargeBackCountFieldSpecified As Boolean

        Private refundChargeBackCountSpecified1Field As Boolean

        Private chargeReturnedItemsAmountField As Decimal

        Private chargeReturnedItemsAmountFieldSpecified As Boolean

        Private chargeReturnedItemsAmountSpecified1Field As Boolean

        Private chargeReturnedItemsCountField As Integer

        Private chargeReturnedItemsCountFieldSpecified As Boolean

        Private chargeReturnedItemsCountSpecified1Field As Boolean

        Private refundReturnedItemsAmountField As Decimal

        Private refundReturnedItemsAmountFieldSpecified As Boolean

        Private refundReturnedItemsAmountSpecified1Field As Boolean

        Private refundReturnedItemsCountField As Integer

        Private refundReturnedItemsCountFieldSpecified As Boolean

        Private refundReturnedItemsCountSpecified1Field As Boolean

        Public Property accountType() As String
            Get
                Return Me.accountTypeField
            End Get
            Set(value As String)
                Me.accountTypeField = value
            End Set
        End Property

        Public Property currencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set(value As String)
                Me.currencyCodeField = value
            End Set
        End Property

        Public Property chargeAmount() As Decimal
            Get
                Return Me.chargeAmountField
            End Get
            Set(value As Decimal)
                Me.chargeAmountField = value
            End Set
        End Property

        Public Property chargeCount() As Integer
            Get
                Return Me.chargeCountField
            End Get
            Set(value As Integer)
                Me.chargeCountField = value
            End Set
        End Property

        Public Property refundAmount() As Decimal
            Get
                Return Me.refundAmountField
            End Get
            Set(value As Decimal)
                Me.refundAmountField = value
            End Set
        End Property

        Public Property refundCount() As Integer
            Get
                Return Me.refundCountField
            End Get
            Set(value As Integer)
                Me.refundCountField = value
            End Set
        End Property

        Public Property voidCount() As Integer
            Get
                Return Me.voidCountField
            End Get
            Set(value As Integer)
                Me.voidCountField = value
            End Set
        End Property

        Public Property declineCount() As Integer
            Get
                Return Me.declineCountField
            End Get
            Set(value As Integer)
                Me.declineCountField = value
            End Set
        End Property

        Public Property errorCount() As Integer
            Get
                Return Me.errorCountField
            End Get
            Set(value As Integer)
                Me.errorCountField = value
            End Set
        End Property

        Public Property returnedItemAmount() As Decimal
            Get
                Return Me.returnedItemAmountField
            End Get
            Set(value As Decimal)
                Me.returnedItemAmountField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for returnedItemAmount only: True writes that amount element and reading
        ''' the element sets it True. It has no bearing on the element of the same name, which
        ''' belongs to returnedItemAmountSpecified1.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property returnedItemAmountSpecified() As Boolean
            Get
                Return Me.returnedItemAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.returnedItemAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Maps to the element named returnedItemAmountSpecified. Having no flag of its own, it is
        ''' always written as true or false. Worked case: returnedItemAmount 12.50 with
        ''' returnedItemAmountSpecified True and this property False writes a returnedItemAmount
        ''' element of 12.50 followed by a returnedItemAmountSpecified element of false; with the
        ''' presence flag False instead, only the false element appears.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("returnedItemAmountSpecified")>
        Public Property returnedItemAmountSpecified1() As Boolean
            Get
                Return Me.returnedItemAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.returnedItemAmountSpecified1Field = value
            End Set
        End Property

        Public Property returnedItemCount() As Integer
            Get
                Return Me.returnedItemCountField
            End Get
            Set(value As Integer)
                Me.returnedItemCountField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates returnedItemCount; a count of 0 with this flag True writes an explicit 0, while
        ''' False leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property returnedItemCountSpecified() As Boolean
            Get
                Return Me.returnedItemCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.returnedItemCountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this True does not make returnedItemCount appear, because only
        ''' returnedItemCountSpecified controls that; this value only fills its own Boolean element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("returnedItemCountSpecified")>
        Public Property returnedItemCountSpecified1() As Boolean
            Get
                Return Me.returnedItemCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.returnedItemCountSpecified1Field = value
            End Set
        End Property

        Public Property chargebackAmount() As Decimal
            Get
                Return Me.chargebackAmountField
            End Get
            Set(value As Decimal)
                Me.chargebackAmountField = value
            End Set
        End Property

        ''' <summary>
        ''' The chargeback amount follows the same three-part pattern: this XmlIgnore'd flag alone
        ''' decides whether chargebackAmount is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargebackAmountSpecified() As Boolean
            Get
                Return Me.chargebackAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargebackAmountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("chargebackAmountSpecified")>
        Public Property chargebackAmountSpecified1() As Boolean
            Get
                Return Me.chargebackAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargebackAmountSpecified1Field = value
            End Set
        End Property

        Public Property chargebackCount() As Integer
            Get
                Return Me.chargebackCountField
            End Get
            Set(value As Integer)
                Me.chargebackCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargebackCountSpecified() As Boolean
            Get
                Return Me.chargebackCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargebackCountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reading traces the other way: input with a chargebackCountSpecified element of true but
        ''' no chargebackCount element leaves chargebackCount 0 and chargebackCountSpecified False,
        ''' while this property becomes True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("chargebackCountSpecified")>
        Public Property chargebackCountSpecified1() As Boolean
            Get
                Return Me.chargebackCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargebackCountSpecified1Field = value
            End Set
        End Property

        Public Property correctionNoticeCount() As Integer
            Get
                Return Me.correctionNoticeCountField
            End Get
            Set(value As Integer)
                Me.correctionNoticeCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property correctionNoticeCountSpecified() As Boolean
            Get
                Return Me.correctionNoticeCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.correctionNoticeCountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Copying a statistic between objects needs all three values of a group moved, the value,
        ''' the XmlIgnore'd flag and this Boolean, or the copy omits the value or sends a different
        ''' data Boolean.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("correctionNoticeCountSpecified")>
        Public Property correctionNoticeCountSpecified1() As Boolean
            Get
                Return Me.correctionNoticeCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.correctionNoticeCountSpecified1Field = value
            End Set
        End Property

        Public Property chargeChargeBackAmount() As Decimal
            Get
                Return Me.chargeChargeBackAmountField
            End Get
            Set(value As Decimal)
                Me.chargeChargeBackAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargeChargeBackAmountSpecified() As Boolean
            Get
                Return Me.chargeChargeBackAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargeChargeBackAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The charge and refund chargeback and returned-items groups repeat the chargeback pattern
        ''' exactly, each with an amount group and a count group; a new statistic needs all three
        ''' fields and all three properties to behave the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("chargeChargeBackAmountSpecified")>
        Public Property chargeChargeBackAmountSpecified1() As Boolean
            Get
                Return Me.chargeChargeBackAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargeChargeBackAmountSpecified1Field = value
            End Set
        End Property

        Public Property chargeChargeBackCount() As Integer
            Get
                Return Me.chargeChargeBackCountField
            End Get
            Set(value As Integer)
                Me.chargeChargeBackCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargeChargeBackCountSpecified() As Boolean
            Get
                Return Me.chargeChargeBackCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargeChargeBackCountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("chargeChargeBackCountSpecified")>
        Public Property chargeChargeBackCountSpecified1() As Boolean
            Get
                Return Me.chargeChargeBackCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargeChargeBackCountSpecified1Field = value
            End Set
        End Property

        Public Property refundChargeBackAmount() As Decimal
            Get
                Return Me.refundChargeBackAmountField
            End Get
            Set(value As Decimal)
                Me.refundChargeBackAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property refundChargeBackAmountSpecified() As Boolean
            Get
                Return Me.refundChargeBackAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.refundChargeBackAmountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("refundChargeBackAmountSpecified")>
        Public Property refundChargeBackAmountSpecified1() As Boolean
            Get
                Return Me.refundChargeBackAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.refundChargeBackAmountSpecified1Field = value
            End Set
        End Property

        Public Property refundChargeBackCount() As Integer
            Get
                Return Me.refundChargeBackCountField
            End Get
            Set(value As Integer)
                Me.refundChargeBackCountField = value
            End Set
        End Property

        ''' <summary>
        ''' A refund chargeback count of 3 is sent only with refundChargeBackCount set to 3 and this
        ''' flag True; refundChargeBackCountSpecified1 is a separate data value that goes out either
        ''' way.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property refundChargeBackCountSpecified() As Boolean
            Get
                Return Me.refundChargeBackCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.refundChargeBackCountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("refundChargeBackCountSpecified")>
        Public Property refundChargeBackCountSpecified1() As Boolean
            Get
                Return Me.refundChargeBackCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.refundChargeBackCountSpecified1Field = value
            End Set
        End Property

        Public Property chargeReturnedItemsAmount() As Decimal
            Get
                Return Me.chargeReturnedItemsAmountField
            End Get
            Set(value As Decimal)
                Me.chargeReturnedItemsAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargeReturnedItemsAmountSpecified() As Boolean
            Get
                Return Me.chargeReturnedItemsAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargeReturnedItemsAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like every Specified1 property, this is a plain Boolean element: its False default is
        ''' written as false, not omitted, so output always holds one such element per flagged
        ''' statistic.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("chargeReturnedItemsAmountSpecified")>
        Public Property chargeReturnedItemsAmountSpecified1() As Boolean
            Get
                Return Me.chargeReturnedItemsAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargeReturnedItemsAmountSpecified1Field = value
            End Set
        End Property

        Public Property chargeReturnedItemsCount() As Integer
            Get
                Return Me.chargeReturnedItemsCountField
            End Get
            Set(value As Integer)
                Me.chargeReturnedItemsCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property chargeReturnedItemsCountSpecified() As Boolean
            Get
                Return Me.chargeReturnedItemsCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.chargeReturnedItemsCountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("chargeReturnedItemsCountSpecified")>
        Public Property chargeReturnedItemsCountSpecified1() As Boolean
            Get
                Return Me.chargeReturnedItemsCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.chargeReturnedItemsCountSpecified1Field = value
            End Set
        End Property

        Public Property refundReturnedItemsAmount() As Decimal
            Get
                Return Me.refundReturnedItemsAmountField
            End Get
            Set(value As Decimal)
                Me.refundReturnedItemsAmountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property refundReturnedItemsAmountSpecified() As Boolean
            Get
                Return Me.refundReturnedItemsAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.refundReturnedItemsAmountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("refundReturnedItemsAmountSpecified")>
        Public Property refundReturnedItemsAmountSpecified1() As Boolean
            Get
                Return Me.refundReturnedItemsAmountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.refundReturnedItemsAmountSpecified1Field = value
            End Set
        End Property

        Public Property refundReturnedItemsCount() As Integer
            Get
                Return Me.refundReturnedItemsCountField
            End Get
            Set(value As Integer)
                Me.refundReturnedItemsCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property refundReturnedItemsCountSpecified() As Boolean
            Get
                Return Me.refundReturnedItemsCountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.refundReturnedItemsCountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Last of the thirteen groups. A serialized statistic therefore holds at least 20
        ''' elements, the seven unflagged numbers plus thirteen data Booleans, and at most 35 when
        ''' both strings are set and every presence flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("refundReturnedItemsCountSpecified")>
        Public Property refundReturnedItemsCountSpecified1() As Boolean
            Get
                Return Me.refundReturnedItemsCountSpecified1Field
            End Get
            Set(value As Boolean)
                Me.refundReturnedItemsCountSpecified1Field = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One settlement batch: id, settlement times, state, payment method, and an array of
    ''' per-account-type statistics.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://api.authorize.net/soap/v1/")>  _
    Public Class BatchDetailsType

        Private batchIdField As String

        Private settlementTimeUTCField As Date

        ''' <summary>
        ''' Unlike the times on TransactionSummaryType, these carry Specified flags, so a batch read
        ''' without a settlement time reports False here rather than only Date.MinValue.
        ''' </summary>
        Private settlementTimeUTCFieldSpecified As Boolean

        Private settlementTimeLocalField As Date

        Private settlementTimeLocalFieldSpecified As Boolean

        Private settlementStateField As String

        Private paymentMethodField As String

        ''' <summary>
        ''' Held as an array; on reading, the serializer builds a new array sized to the number of
        ''' statistic elements found.
        ''' </summary>
        Private statisticsField() As BatchStatisticType

        Public Property batchId() As String
            Get
                Return Me.batchIdField
            End Get
            Set(value As String)
                Me.batchIdField = value
            End Set
        End Property

        Public Property settlementTimeUTC() As Date
            Get
                Return Me.settlementTimeUTCField
            End Get
            Set(value As Date)
                Me.settlementTimeUTCField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property settlementTimeUTCSpecified() As Boolean
            Get
                Return Me.settlementTimeUTCFieldSpecified
            End Get
            Set(value As Boolean)
                Me.settlementTimeUTCFieldSpecified = value
            End Set
        End Property

        Public Property settlementTimeLocal() As Date
            Get
                Return Me.settlementTimeLocalField
            End Get
            Set(value As Date)
                Me.settlementTimeLocalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property settlementTimeLocalSpecified() As Boolean
            Get
                Return Me.settlementTimeLocalFieldSpecified
            End Get
            Set(value As Boolean)
                Me.settlementTimeLocalFieldSpecified = value
            End Set
        End Property

        Public Property settlementState() As String
            Get
                Return Me.settlementStateField
            End Get
            Set(value As String)
                Me.settlementStateField = value
            End Set
        End Property

        Public Property paymentMethod() As String
            Get
                Return Me.paymentMethodField
            End Get
            Set(value As String)
                Me.paymentMethodField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a statistics wrapper element with one statistic child per entry. IsNullable
        ''' False makes Nothing entries be skipped rather than written as nil. Example: three
        ''' entries with the middle one Nothing serialize as a wrapper with two statistic children,
        ''' and reading that back gives a two-element array. A Nothing array writes no wrapper,
        ''' while an empty array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("statistic", IsNullable:=False)>
        Public Property statistics() As BatchStatisticType()
            Get
                Return Me.statisticsField
            End Get
            Set(value As BatchStatisticType())
                Me.statisticsField = value
            End Set
        End Property
    End Class
End Namespace
