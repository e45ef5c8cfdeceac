// Stand-in for the classic PayPal SDK (paypal_base, not available here): the request, response
// and detail types the program uses, with only the members it reads or sets.
using System;

namespace com.paypal.soap.api
{
    public enum AckCodeType { Success, Failure, Warning, SuccessWithWarning, FailureWithWarning, PartialSuccess, CustomCode }
    /// <summary>
    /// This stub lists only seven currencies plus CustomCode, while the SDK's CurrencyCodeType
    /// names the full set of ISO 4217 currency codes. Any currency code missing here is turned into
    /// USD by Nvp.ToAmount.
    /// </summary>
    public enum CurrencyCodeType { AUD, CAD, EUR, GBP, JPY, MXN, USD, CustomCode }
    /// <summary>
    /// This stub lists only four countries plus CustomCode, unlike the SDK's CountryCodeType, which
    /// covers the full list of country codes. Any other country cannot be set on
    /// AddressType.Country here.
    /// </summary>
    public enum CountryCodeType { CA, GB, MX, US, CustomCode }
    public enum CreditCardTypeType { Visa, MasterCard, Discover, Amex, Switch, Solo }
    public enum PaymentActionCodeType { None, Authorization, Sale, Order }
    public enum RefundPurposeTypeCodeType { Other, Full, Partial, ExternalDispute, None }
    public enum PaymentStatusCodeType { None, Completed, Failed, Pending, Denied, Refunded, Reversed, Canceledreversal, Processed, PartiallyRefunded, Voided, Expired, Inprogress }
    public enum PendingStatusCodeType { none, echeck, intl, verify, address, authorization, upgrade, unilateral, other }

    public class ErrorType
    {
        public string ShortMessage { get; set; }
        public string LongMessage { get; set; }
        public string ErrorCode { get; set; }
    }

    public abstract class AbstractRequestType
    {
        public string Version { get; set; }
    }

    public abstract class AbstractResponseType
    {
        public DateTime Timestamp { get; set; }
        public AckCodeType Ack { get; set; }
        public string CorrelationID { get; set; }
        public ErrorType[] Errors { get; set; }
        public string Version { get; set; }
    }

    public class BasicAmountType
    {
        public CurrencyCodeType currencyID { get; set; }
        public string Value { get; set; }
    }

    public class PersonNameType
    {
        public string FirstName { get; set; }
        public string LastName { get; set; }
    }

    public class AddressType
    {
        public string Name { get; set; }
        public string Street1 { get; set; }
        public string Street2 { get; set; }
        public string CityName { get; set; }
        public string StateOrProvince { get; set; }
        public string PostalCode { get; set; }
        public CountryCodeType Country { get; set; }
        public bool CountrySpecified { get; set; }
    }

    public class PayerInfoType
    {
        public string Payer { get; set; }
        public PersonNameType PayerName { get; set; }
        public AddressType Address { get; set; }
    }

    public class CreditCardDetailsType
    {
        public CreditCardTypeType CreditCardType { get; set; }
        public string CreditCardNumber { get; set; }
        public int ExpMonth { get; set; }
        public int ExpYear { get; set; }
        public PayerInfoType CardOwner { get; set; }
        public string CVV2 { get; set; }
    }

    public class PaymentDetailsItemType
    {
        public string Name { get; set; }
        public string Number { get; set; }
        public string Quantity { get; set; }
        public BasicAmountType Amount { get; set; }
    }

    public class PaymentDetailsType
    {
        public BasicAmountType OrderTotal { get; set; }
        public BasicAmountType ItemTotal { get; set; }
        public BasicAmountType ShippingTotal { get; set; }
        public BasicAmountType HandlingTotal { get; set; }
        public BasicAmountType TaxTotal { get; set; }
        public AddressType ShipToAddress { get; set; }
        public PaymentDetailsItemType[] PaymentDetailsItem { get; set; }
    }

    public class DoDirectPaymentRequestDetailsType
    {
        public PaymentActionCodeType PaymentAction { get; set; }
        public PaymentDetailsType PaymentDetails { get; set; }
        public CreditCardDetailsType CreditCard { get; set; }
        public string IPAddress { get; set; }
    }

    public class DoDirectPaymentRequestType : AbstractRequestType
    {
        public DoDirectPaymentRequestDetailsType DoDirectPaymentRequestDetails { get; set; }
    }

    public class DoDirectPaymentResponseType : AbstractResponseType
    {
        public BasicAmountType Amount { get; set; }
        public string TransactionID { get; set; }
    }

    public class RefundTransactionRequestType : AbstractRequestType
    {
        public string TransactionID { get; set; }
        public RefundPurposeTypeCodeType RefundType { get; set; }
        public bool RefundTypeSpecified { get; set; }
        public BasicAmountType Amount { get; set; }
        public string Memo { get; set; }
    }

    public class RefundTransactionReq
    {
        public RefundTransactionRequestType RefundTransactionRequest { get; set; }
    }

    public class RefundTransactionResponseType : AbstractResponseType
    {
        public string RefundTransactionID { get; set; }
    }

    public class DoVoidRequestType : AbstractRequestType
    {
        public string AuthorizationID { get; set; }
        public string Note { get; set; }
    }

    public class DoVoidReq
    {
        public DoVoidRequestType DoVoidRequest { get; set; }
    }

    public class DoVoidResponseType : AbstractResponseType
    {
        public string AuthorizationID { get; set; }
    }

    public class TransactionSearchRequestType : AbstractRequestType
    {
        public DateTime StartDate { get; set; }
        public DateTime EndDate { get; set; }
        public bool EndDateSpecified { get; set; }
        public string TransactionID { get; set; }
    }

    public class TransactionSearchReq
    {
        public TransactionSearchRequestType TransactionSearchRequest { get; set; }
    }

    public class PaymentTransactionSearchResultType
    {
        public DateTime Timestamp { get; set; }
        public string Type { get; set; }
        public string Payer { get; set; }
        public string PayerDisplayName { get; set; }
        public string TransactionID { get; set; }
        public string Status { get; set; }
        public BasicAmountType GrossAmount { get; set; }
        public BasicAmountType FeeAmount { get; set; }
        public BasicAmountType NetAmount { get; set; }
    }

    public class TransactionSearchResponseType : AbstractResponseType
    {
        public PaymentTransactionSearchResultType[] PaymentTransactions { get; set; }
    }

    public class GetTransactionDetailsRequestType : AbstractRequestType
    {
        public string TransactionID { get; set; }
    }

    public class GetTransactionDetailsReq
    {
        public GetTransactionDetailsRequestType GetTransactionDetailsRequest { get; set; }
    }

    public class PaymentInfoType
    {
        public string TransactionID { get; set; }
        public PaymentStatusCodeType PaymentStatus { get; set; }
        public PendingStatusCodeType PendingReason { get; set; }
        public BasicAmountType GrossAmount { get; set; }
    }

    public class PaymentTransactionType
    {
        public PaymentInfoType PaymentInfo { get; set; }
    }

    public class GetTransactionDetailsResponseType : AbstractResponseType
    {
        public PaymentTransactionType PaymentTransactionDetails { get; set; }
    }

    public class UserIdPasswordType
    {
        public string Username { get; set; }
        public string Password { get; set; }
        public string Signature { get; set; }
        public string Subject { get; set; }
    }

    public class CustomSecurityHeaderType
    {
        public UserIdPasswordType Credentials { get; set; }
    }
}
