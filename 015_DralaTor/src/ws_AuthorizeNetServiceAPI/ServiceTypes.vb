' Declares the XML shapes that calls to the Authorize.Net SOAP service exchange: response classes
' built on ANetApiResponseType, customer-profile, payment and transaction-detail classes, and the
' enums they use. It also declares the delegate and event-args pairs that deliver asynchronous
' call results. XmlSerializer maps each public property to an element in the service namespace.
' XmlArrayItem, XmlElement and XmlIgnore attributes set element names, list layout and which
' values are optional. An asynchronous result arrives as element 0 of an object array, and each
' Result property rethrows a failure before casting that element to the response class. Option
' Strict Off allows implicit narrowing and late binding anywhere in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' Response, customer-profile and detail types and the enums of the service, which the other
''' pieces of this proxy name and no file held. They follow the service's schema (namespace
''' https://api.authorize.net/soap/v1/) with the members that the proxy and its callers use.
Namespace ws_AuthorizeNetServiceAPI

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ARBCreateSubscriptionResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The service assigns this Long to a new recurring subscription. It has no Specified flag,
        ''' so a missing element leaves it at 0.
        ''' </summary>
        Public Property subscriptionId() As Long
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ARBUpdateSubscriptionResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ARBCancelSubscriptionResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ARBGetSubscriptionStatusResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The status element is read into an enum whose first member, active, is also the default
        ''' 0. A missing element and an active subscription therefore look the same through this
        ''' property alone.
        ''' </summary>
        Public Property status() As ARBSubscriptionStatusEnum

        ''' <summary>
        ''' XmlSerializer pairs a Boolean named with the Specified suffix with the property it
        ''' extends. On reading, the flag is set True when the status element is present; on
        ''' writing, status is emitted only when the flag is True. XmlIgnore keeps the flag out of
        ''' the XML. Check it before trusting status.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property statusSpecified() As Boolean
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CreateCustomerProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' This Long id of the newly created profile is the same kind of value that
        ''' CustomerProfileExType carries in its customerProfileId.
        ''' </summary>
        Public Property customerProfileId() As Long

        ''' <summary>
        ''' XmlArrayItem("long") writes the array as a wrapper element with one child named long per
        ''' id. For example, ids 5 and 7 appear as a customerPaymentProfileIdList element holding
        ''' two long elements, 5 then 7. If the wrapper is absent, the property stays Nothing, so
        ''' test it before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("long")>  _
        Public Property customerPaymentProfileIdList() As Long()

        ''' <summary>
        ''' Uses the same wrapper-plus-long-children layout as the payment-profile list, here
        ''' holding shipping address ids.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("long")>  _
        Public Property customerShippingAddressIdList() As Long()

        ''' <summary>
        ''' Holds raw direct-response strings, each a child element named string inside the wrapper.
        ''' Nothing in this file splits them into fields.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("string")>  _
        Public Property validationDirectResponseList() As String()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CreateCustomerPaymentProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The Long id of the added payment profile. CustomerPaymentProfileExType and
        ''' CustomerPaymentProfileMaskedType carry ids of the same kind.
        ''' </summary>
        Public Property customerPaymentProfileId() As Long

        ''' <summary>
        ''' Raw validation text for the added payment profile, kept unparsed. It is Nothing when the
        ''' element is absent.
        ''' </summary>
        Public Property validationDirectResponse() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CreateCustomerShippingAddressResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The Long id given to the new shipping address. It stays 0 if the element does not come
        ''' back.
        ''' </summary>
        Public Property customerAddressId() As Long
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetCustomerProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The profile comes back as CustomerProfileMaskedType. That type holds the id and masked
        ''' payment profiles and addresses, not the full-detail CustomerProfileType.
        ''' </summary>
        Public Property profile() As CustomerProfileMaskedType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetCustomerPaymentProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The payment profile comes back masked, so its payment holds a CreditCardMaskedType or
        ''' BankAccountMaskedType rather than full payment data.
        ''' </summary>
        Public Property paymentProfile() As CustomerPaymentProfileMaskedType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetCustomerShippingAddressResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The address is returned as CustomerAddressExType, the same type used for the masked
        ''' profile's shipToList entries.
        ''' </summary>
        Public Property address() As CustomerAddressExType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class UpdateCustomerProfileResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class UpdateCustomerPaymentProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' Unparsed validation text for the updated payment profile. It is Nothing if the element
        ''' is missing.
        ''' </summary>
        Public Property validationDirectResponse() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class UpdateCustomerShippingAddressResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class DeleteCustomerProfileResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class DeleteCustomerPaymentProfileResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class DeleteCustomerShippingAddressResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CreateCustomerProfileTransactionResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The transaction outcome arrives as one raw direct-response string. No type here breaks
        ''' it into fields, so callers must split it themselves.
        ''' </summary>
        Public Property directResponse() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class ValidateCustomerPaymentProfileResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' Validation of a stored payment profile also answers with one raw direct-response string,
        ''' laid out as in the transaction response.
        ''' </summary>
        Public Property directResponse() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetCustomerProfileIdsResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' Customer profile ids come as a wrapper element with long children, read into a Long
        ''' array. The property is Nothing when the wrapper is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("long")>  _
        Public Property ids() As Long()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetHostedProfilePageResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The hosted-page token is passed through as plain text and not checked here.
        ''' </summary>
        Public Property token() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class UpdateSplitTenderGroupResponseType
        Inherits ANetApiResponseType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetTransactionDetailsResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' A single transaction is returned as the full TransactionDetailsType record, including
        ''' its batch, amounts, masked payment and addresses.
        ''' </summary>
        Public Property transaction() As TransactionDetailsType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetSettledBatchListResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' XmlArrayItem("batch") names each child of the batchList wrapper, so every batch element
        ''' becomes one BatchDetailsType entry in the array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("batch")>  _
        Public Property batchList() As BatchDetailsType()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetBatchStatisticsResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' Batch statistics come back as a single BatchDetailsType, the same type used for each
        ''' entry of a settled batch list.
        ''' </summary>
        Public Property batch() As BatchDetailsType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetTransactionListResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' Each transaction element inside the wrapper becomes one TransactionSummaryType. A
        ''' missing wrapper leaves the array Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("transaction")>  _
        Public Property transactions() As TransactionSummaryType()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class GetUnsettledTransactionListResponseType
        Inherits ANetApiResponseType

        ''' <summary>
        ''' The unsettled list uses the same layout and item type as the settled transaction list,
        ''' so code reading one can read the other.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("transaction")>  _
        Public Property transactions() As TransactionSummaryType()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerProfileBaseType

        ''' <summary>
        ''' Fields shared by every profile shape. XmlSerializer writes base-class members before a
        ''' subclass's own, so merchantCustomerId, description and email come before paymentProfiles
        ''' and shipToList or customerProfileId.
        ''' </summary>
        Public Property merchantCustomerId() As String

        Public Property description() As String

        Public Property email() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerProfileType
        Inherits CustomerProfileBaseType

        ''' <summary>
        ''' XmlElementAttribute on an array drops the wrapper. Each payment profile is written as
        ''' its own repeated paymentProfiles element directly under the profile, unlike the
        ''' XmlArrayItem lists in the response classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("paymentProfiles")>  _
        Public Property paymentProfiles() As CustomerPaymentProfileType()

        ''' <summary>
        ''' Addresses repeat as sibling shipToList elements with no wrapper. With no elements, the
        ''' array stays Nothing rather than empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipToList")>  _
        Public Property shipToList() As CustomerAddressType()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerProfileExType
        Inherits CustomerProfileBaseType

        ''' <summary>
        ''' CustomerProfileExType adds the service-assigned Long id to the base fields.
        ''' CustomerProfileMaskedType derives from it, so every masked profile carries this id.
        ''' </summary>
        Public Property customerProfileId() As Long
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerProfileMaskedType
        Inherits CustomerProfileExType

        ''' <summary>
        ''' CustomerProfileMaskedType does not inherit CustomerProfileType, so these are its own
        ''' properties. They use the same unwrapped repeated-element layout, typed to the masked
        ''' payment profile.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("paymentProfiles")>  _
        Public Property paymentProfiles() As CustomerPaymentProfileMaskedType()

        ''' <summary>
        ''' Masked profiles list addresses as CustomerAddressExType, the address type
        ''' GetCustomerShippingAddressResponseType also returns.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipToList")>  _
        Public Property shipToList() As CustomerAddressExType()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerPaymentProfileBaseType

        ''' <summary>
        ''' customerType's default 0 is individual, so without customerTypeSpecified an unset value
        ''' would still read as individual.
        ''' </summary>
        Public Property customerType() As CustomerTypeEnum

        ''' <summary>
        ''' Set this True to send customerType; left False, the element is omitted on writing. After
        ''' reading, it shows whether the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property customerTypeSpecified() As Boolean

        ''' <summary>
        ''' The billing address uses CustomerAddressType in every payment profile shape, full or
        ''' masked, because it lives on this base class.
        ''' </summary>
        Public Property billTo() As CustomerAddressType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerPaymentProfileType
        Inherits CustomerPaymentProfileBaseType

        ''' <summary>
        ''' The full-detail profile carries PaymentType with complete payment data. The masked form
        ''' carries PaymentMaskedType instead.
        ''' </summary>
        Public Property payment() As PaymentType

        ''' <summary>
        ''' The full DriversLicenseType, as opposed to DriversLicenseMaskedType in the masked
        ''' profile.
        ''' </summary>
        Public Property driversLicense() As DriversLicenseType

        Public Property taxId() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerPaymentProfileExType
        Inherits CustomerPaymentProfileType

        ''' <summary>
        ''' The Ex form is the full-detail payment profile plus its Long id. The masked form derives
        ''' from the base type instead, so it declares its own id and payment members.
        ''' </summary>
        Public Property customerPaymentProfileId() As Long
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CustomerPaymentProfileMaskedType
        Inherits CustomerPaymentProfileBaseType

        ''' <summary>
        ''' The masked profile's own copy of the Long id. It is declared here because
        ''' CustomerPaymentProfileMaskedType skips CustomerPaymentProfileType in its inheritance.
        ''' </summary>
        Public Property customerPaymentProfileId() As Long

        ''' <summary>
        ''' Payment in masked form. Its Item must be type-tested before use, since it can hold
        ''' either a bank account or a card.
        ''' </summary>
        Public Property payment() As PaymentMaskedType

        ''' <summary>
        ''' The masked licence type, so licence details come back in the masked form.
        ''' </summary>
        Public Property driversLicense() As DriversLicenseMaskedType

        ''' <summary>
        ''' The tax id is plain text with no format check in this class.
        ''' </summary>
        Public Property taxId() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class PaymentMaskedType

        ''' <summary>
        ''' Holds one masked payment method typed as Object. The two XmlElement attributes map names
        ''' to types: a bankAccount element reads as BankAccountMaskedType and a creditCard element
        ''' as CreditCardMaskedType. On writing, the runtime type chooses the element name, and an
        ''' object of any other type cannot be serialized. Test with TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bankAccount", GetType(BankAccountMaskedType)),  _
         System.Xml.Serialization.XmlElementAttribute("creditCard", GetType(CreditCardMaskedType))>  _
        Public Property Item() As Object
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class CreditCardMaskedType

        ''' <summary>
        ''' The card number is kept as the text the service sends. Being a String, it keeps any mask
        ''' characters instead of failing a numeric conversion.
        ''' </summary>
        Public Property cardNumber() As String

        ''' <summary>
        ''' The expiration date is text, not a Date, so no date parsing or validation happens here.
        ''' </summary>
        Public Property expirationDate() As String

        ''' <summary>
        ''' The card type is free text rather than an enum, so a card type the service adds later
        ''' does not break deserialization.
        ''' </summary>
        Public Property cardType() As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class TransactionDetailsType

        ''' <summary>
        ''' Transaction ids are strings, not numbers. Compare them as text.
        ''' </summary>
        Public Property transId() As String

        Public Property refTransId() As String

        Public Property splitTenderId() As String

        ''' <summary>
        ''' Both submit times are Date values with no Specified flag. A missing element leaves them
        ''' at Date.MinValue.
        ''' </summary>
        Public Property submitTimeUTC() As Date

        Public Property submitTimeLocal() As Date

        Public Property transactionType() As String

        Public Property transactionStatus() As String

        ''' <summary>
        ''' responseCode and responseReasonCode are plain Integers, not enums, so any number the
        ''' service returns is accepted without a mapping.
        ''' </summary>
        Public Property responseCode() As Integer

        Public Property responseReasonCode() As Integer

        ''' <summary>
        ''' Human-readable text for responseReasonCode, carried as sent.
        ''' </summary>
        Public Property responseReasonDescription() As String

        Public Property description() As String

        Public Property authCode() As String

        Public Property AVSResponse() As String

        Public Property cardCodeResponse() As String

        Public Property CAVVResponse() As String

        ''' <summary>
        ''' The fraud-filter action is kept as raw text.
        ''' </summary>
        Public Property FDSFilterAction() As String

        ''' <summary>
        ''' The batch the transaction belongs to uses the same BatchDetailsType as the batch list
        ''' and statistics responses.
        ''' </summary>
        Public Property batch() As BatchDetailsType

        ''' <summary>
        ''' Order data is held in OrderExType.
        ''' </summary>
        Public Property order() As OrderExType

        ''' <summary>
        ''' requestedAmount is optional. Because 0 is also a valid amount, read
        ''' requestedAmountSpecified to know whether the element came back.
        ''' </summary>
        Public Property requestedAmount() As Decimal

        ''' <summary>
        ''' Serialization-only flag for requestedAmount. XmlIgnore keeps it out of the XML, and the
        ''' serializer sets it True only when requestedAmount was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property requestedAmountSpecified() As Boolean

        ''' <summary>
        ''' authAmount and settleAmount have no Specified flag and read as 0 when absent. Decimal
        ''' keeps cents exact, unlike Double.
        ''' </summary>
        Public Property authAmount() As Decimal

        Public Property settleAmount() As Decimal

        ''' <summary>
        ''' Tax, shipping and duty each use ExtendedAmountType rather than a bare Decimal.
        ''' </summary>
        Public Property tax() As ExtendedAmountType

        Public Property shipping() As ExtendedAmountType

        Public Property duty() As ExtendedAmountType

        ''' <summary>
        ''' Line items sit in a lineItems wrapper, one lineItem child per entry. The array is
        ''' Nothing when the wrapper is missing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineItem")>  _
        Public Property lineItems() As LineItemType()

        ''' <summary>
        ''' taxExempt's default False cannot be told from an absent element without
        ''' taxExemptSpecified.
        ''' </summary>
        Public Property taxExempt() As Boolean

        ''' <summary>
        ''' Set to True when the taxExempt element was read. Only when True does the serializer
        ''' write taxExempt.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property taxExemptSpecified() As Boolean

        ''' <summary>
        ''' Payment in masked form, the same PaymentMaskedType used by masked payment profiles.
        ''' </summary>
        Public Property payment() As PaymentMaskedType

        Public Property customer() As CustomerDataType

        ''' <summary>
        ''' billTo uses the customer address type, while shipTo uses NameAndAddressType, so the two
        ''' addresses are not interchangeable objects.
        ''' </summary>
        Public Property billTo() As CustomerAddressType

        Public Property shipTo() As NameAndAddressType

        ''' <summary>
        ''' recurringBilling has the same Boolean-default problem as taxExempt, and the same
        ''' Specified-flag remedy.
        ''' </summary>
        Public Property recurringBilling() As Boolean

        ''' <summary>
        ''' True only when recurringBilling was present in the response. Check it before acting on a
        ''' False value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property recurringBillingSpecified() As Boolean

        ''' <summary>
        ''' The customer IP is plain text and is not parsed as an address here.
        ''' </summary>
        Public Property customerIP() As String

        ''' <summary>
        ''' Set for subscription payments. It is Nothing when the transaction has no subscription
        ''' element.
        ''' </summary>
        Public Property subscription() As SubscriptionPaymentType
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Partial Public Class SubscriptionPaymentType

        ''' <summary>
        ''' id and payNum are Integers defaulting to 0 when absent.
        ''' </summary>
        Public Property id() As Integer

        Public Property payNum() As Integer
    End Class

    ''' <summary>
    ''' Enum member names are the exact text XmlSerializer reads and writes, so renaming a member
    ''' changes the value on the wire. An XML value with no matching member makes deserialization
    ''' throw InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum MessageTypeEnum

        Ok

        ''' <summary>
        ''' Error is a Visual Basic keyword, so the member is bracketed. The brackets are not part
        ''' of its name, and it serializes as Error.
        ''' </summary>
        [Error]
    End Enum

    ''' <summary>
    ''' Values are matched case-sensitively, so businessChecking must keep its exact casing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum BankAccountTypeEnum

        checking

        savings

        businessChecking
    End Enum

    ''' <summary>
    ''' The upper-case member names are sent and expected exactly as written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum EcheckTypeEnum

        PPD

        WEB

        CCD

        TEL
    End Enum

    ''' <summary>
    ''' The unit of a subscription interval. Only days and months exist, so other units have no
    ''' value to map to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum ARBSubscriptionUnitEnum

        days

        months
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum ARBSubscriptionStatusEnum

        ''' <summary>
        ''' As the first member, active has value 0 and is the default of any unset status field.
        ''' </summary>
        active

        expired

        suspended

        canceled

        terminated
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum CustomerTypeEnum

        ''' <summary>
        ''' individual is value 0, the default for customerType when nothing is assigned.
        ''' </summary>
        individual

        business
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum SplitTenderStatusEnum

        ''' <summary>
        ''' The split-tender states map to names completed, held and voided on the wire.
        ''' </summary>
        completed

        held

        voided
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://api.authorize.net/soap/v1/")>  _
    Public Enum ValidationModeEnum

        ''' <summary>
        ''' none is an ordinary member name here, sent as the text none.
        ''' </summary>
        none

        testMode

        liveMode

        oldLiveMode
    End Enum

    ''' <summary>
    ''' Signature for handlers of the IsAlive completion event. e carries either a response or the
    ''' error or cancellation that ended the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsAliveCompletedEventHandler(ByVal sender As Object, ByVal e As IsAliveCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsAliveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The call's output values, of which only element 0 is read, as the response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly. The base class keeps exception, cancelled
        ''' and userState, and the results array is stored as passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if the call
        ''' failed, or InvalidOperationException if it was cancelled. Only after that is results(0)
        ''' cast. The type is the ANetApiResponseType base, so members of a subclass need a further
        ''' cast.
        ''' </summary>
        Public ReadOnly Property Result() As ANetApiResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ANetApiResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the AuthenticateTest completion. The args type follows the same Result
    ''' pattern as IsAlive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub AuthenticateTestCompletedEventHandler(ByVal sender As Object, ByVal e As AuthenticateTestCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthenticateTestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Output array captured when the call completed. Element 0 is the response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Passes exception, cancelled and userState to AsyncCompletedEventArgs and stores the
        ''' results array unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result on a failed or cancelled call throws instead of returning. Check e.Error
        ''' and e.Cancelled first to avoid the exception.
        ''' </summary>
        Public ReadOnly Property Result() As ANetApiResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ANetApiResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the ARBCreateSubscription completion. It receives
    ''' ARBCreateSubscriptionCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ARBCreateSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As ARBCreateSubscriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ARBCreateSubscriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The completed call's outputs. results(0) holds the ARBCreateSubscriptionResponseType.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Base class fields are set first through MyBase.New, then the results array is kept for
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' After the failure and cancellation checks, results(0) is cast with CType. Element 0 of
        ''' any other type gives an InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As ARBCreateSubscriptionResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ARBCreateSubscriptionResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the ARBUpdateSubscription completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ARBUpdateSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As ARBUpdateSubscriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ARBUpdateSubscriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Call outputs. Element 0 is cast to ARBUpdateSubscriptionResponseType on demand.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores outputs and hands the error, cancellation flag and user state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The response class adds no members of its own, so Result mainly reports success or
        ''' failure through the base response fields.
        ''' </summary>
        Public ReadOnly Property Result() As ARBUpdateSubscriptionResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ARBUpdateSubscriptionResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the ARBCancelSubscription completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ARBCancelSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As ARBCancelSubscriptionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ARBCancelSubscriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the cancel call. Only index 0 is used.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Keeps the outputs array and passes the rest to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Throws for a failed or cancelled call before casting element 0 to
        ''' ARBCancelSubscriptionResponseType.
        ''' </summary>
        Public ReadOnly Property Result() As ARBCancelSubscriptionResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ARBCancelSubscriptionResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the subscription-status completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ARBGetSubscriptionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As ARBGetSubscriptionStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ARBGetSubscriptionStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the status call, with the response at index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Base fields first, then the outputs array, which Result reads.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The returned status still needs its statusSpecified check, since an absent status reads
        ''' as active.
        ''' </summary>
        Public ReadOnly Property Result() As ARBGetSubscriptionStatusResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ARBGetSubscriptionStatusResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the create-profile completion. e is a
    ''' CreateCustomerProfileCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateCustomerProfileCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCustomerProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the create-payment-profile completion, taking
    ''' CreateCustomerPaymentProfileCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateCustomerPaymentProfileCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCustomerPaymentProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the create-shipping-address completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateCustomerShippingAddressCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCustomerShippingAddressCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the get-profile completion, taking
    ''' GetCustomerProfileCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the get-payment-profile completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerPaymentProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerPaymentProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the get-shipping-address completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerShippingAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerShippingAddressCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the update-profile completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateCustomerProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the update-payment-profile completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateCustomerPaymentProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerPaymentProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the update-shipping-address completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateCustomerShippingAddressCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerShippingAddressCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the delete-profile completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeleteCustomerProfileCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCustomerProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the delete-payment-profile completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeleteCustomerPaymentProfileCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCustomerPaymentProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the delete-shipping-address completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeleteCustomerShippingAddressCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCustomerShippingAddressCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the profile-transaction completion. Its args carry the transaction
    ''' outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateCustomerProfileTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCustomerProfileTransactionCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the payment-profile validation completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ValidateCustomerPaymentProfileCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateCustomerPaymentProfileCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the profile-id list completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerProfileIdsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerProfileIdsCompletedEventArgs)

    ''' <summary>
    ''' Handler signature for the hosted-profile-page completion, paired with the args class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetHostedProfilePageCompletedEventHandler(ByVal sender As Object, ByVal e As GetHostedProfilePageCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetHostedProfilePageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the hosted-page call, where index 0 holds the token response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outputs array and gives error, cancellation and user state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Throws on failure or cancellation, then returns results(0) as
        ''' GetHostedProfilePageResponseType, whose token is the useful value.
        ''' </summary>
        Public ReadOnly Property Result() As GetHostedProfilePageResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetHostedProfilePageResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the split-tender update completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateSplitTenderGroupCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateSplitTenderGroupCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateSplitTenderGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the split-tender call, with the response at index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Same construction as the other args classes: base fields, then the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The split-tender response class adds no members, so a non-throwing Result shows the call
        ''' completed.
        ''' </summary>
        Public ReadOnly Property Result() As UpdateSplitTenderGroupResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UpdateSplitTenderGroupResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the transaction-details completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTransactionDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionDetailsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the details call. Index 0 holds the response with the transaction record.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores the outputs and passes error, cancelled and userState up.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' After the error and cancellation checks, element 0 is cast to
        ''' GetTransactionDetailsResponseType. Its transaction can still be Nothing if the element
        ''' was missing.
        ''' </summary>
        Public ReadOnly Property Result() As GetTransactionDetailsResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetTransactionDetailsResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the settled-batch-list completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSettledBatchListCompletedEventHandler(ByVal sender As Object, ByVal e As GetSettledBatchListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSettledBatchListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the batch-list call. Only index 0 is read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Base fields first, then the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result can return a response whose batchList is Nothing when the wrapper element was
        ''' absent.
        ''' </summary>
        Public ReadOnly Property Result() As GetSettledBatchListResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSettledBatchListResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the batch-statistics completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetBatchStatisticsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchStatisticsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBatchStatisticsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the statistics call, with the response at index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Keeps the outputs and forwards the rest to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Throws first on error or cancellation, then casts results(0) to
        ''' GetBatchStatisticsResponseType.
        ''' </summary>
        Public ReadOnly Property Result() As GetBatchStatisticsResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetBatchStatisticsResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the transaction-list completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTransactionListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTransactionListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTransactionListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the transaction-list call. Index 0 is the response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Same two-step construction: base state, then the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The transactions array inside the cast response may be Nothing, so test it before
        ''' looping.
        ''' </summary>
        Public ReadOnly Property Result() As GetTransactionListResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetTransactionListResponseType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the unsettled-transaction-list completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetUnsettledTransactionListCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnsettledTransactionListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUnsettledTransactionListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outputs of the unsettled-list call, with the response at index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Stores outputs after setting the base class state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same checks and cast as the settled list. The response type differs only in its class,
        ''' not its transactions layout.
        ''' </summary>
        Public ReadOnly Property Result() As GetUnsettledTransactionListResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetUnsettledTransactionListResponseType)
            End Get
        End Property
    End Class

End Namespace
