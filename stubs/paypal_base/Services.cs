// Stand-in for the classic PayPal SDK (paypal_base, not available here): CallerServices,
// the API profiles and PayPalAPISoapBinding, with only the members the program calls.
// Requests go to the PayPal API in its name-value form (METHOD=..., USER, PWD, SIGNATURE,
// SUBJECT, VERSION) and the name-value answer is read back into the response types.
// The endpoint follows the profile's Environment ("live" or "sandbox"); an Environment that is
// itself an http(s) address is used as the endpoint, so a setting can point a run at this machine.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.Net;
using System.Text;
using System.Web;
using com.paypal.sdk.profiles;
using com.paypal.soap.api;

namespace com.paypal.sdk.profiles
{
    public interface IAPIProfile
    {
        string APIUsername { get; set; }
        string APIPassword { get; set; }
        string APISignature { get; set; }
        string Environment { get; set; }
        string Subject { get; set; }
    }

    public class DefaultAPIProfile : IAPIProfile
    {
        public string APIUsername { get; set; }
        public string APIPassword { get; set; }
        public string APISignature { get; set; }
        public string Environment { get; set; }
        public string Subject { get; set; }
    }
}

namespace com.paypal.sdk.services
{
    internal static class Nvp
    {
        internal static string EndpointFor(string environment)
        {
            string env = (environment ?? "").Trim();
            if (env.StartsWith("http://", StringComparison.OrdinalIgnoreCase) || env.StartsWith("https://", StringComparison.OrdinalIgnoreCase))
                return env;
            if (env.Equals("live", StringComparison.OrdinalIgnoreCase))
                return "https://api-3t.paypal.com/nvp";
            return "https://api-3t.sandbox.paypal.com/nvp";
        }

        internal static NameValueCollection Post(string url, NameValueCollection fields)
        {
            using (var client = new WebClient())
            {
                byte[] answer = client.UploadValues(url, "POST", fields);
                return HttpUtility.ParseQueryString(Encoding.UTF8.GetString(answer));
            }
        }

        internal static void Credentials(NameValueCollection f, string user, string pwd, string signature, string subject)
        {
            f["USER"] = user ?? ""; f["PWD"] = pwd ?? ""; f["SIGNATURE"] = signature ?? "";
            if (!string.IsNullOrEmpty(subject)) f["SUBJECT"] = subject;
        }

        internal static void Amount(NameValueCollection f, string prefix, BasicAmountType amount)
        {
            if (amount == null) return;
            f[prefix] = amount.Value;
            if (prefix == "AMT") f["CURRENCYCODE"] = amount.currencyID.ToString();
        }

        internal static BasicAmountType ToAmount(string value, string currency)
        {
            CurrencyCodeType c;
            if (!Enum.TryParse(currency ?? "", out c)) c = CurrencyCodeType.USD;
            return new BasicAmountType { Value = value, currencyID = c };
        }

        internal static void Common(NameValueCollection a, AbstractResponseType r)
        {
            AckCodeType ack;
            r.Ack = Enum.TryParse(a["ACK"] ?? "", out ack) ? ack : AckCodeType.Failure;
            r.CorrelationID = a["CORRELATIONID"];
            r.Version = a["VERSION"];
            DateTime ts;
            if (DateTime.TryParse(a["TIMESTAMP"], CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, out ts)) r.Timestamp = ts;
            var errors = new List<ErrorType>();
            for (int i = 0; a["L_ERRORCODE" + i] != null; i++)
                errors.Add(new ErrorType { ErrorCode = a["L_ERRORCODE" + i], ShortMessage = a["L_SHORTMESSAGE" + i], LongMessage = a["L_LONGMESSAGE" + i] });
            r.Errors = errors.ToArray();
        }
    }

    public class CallerServices
    {
        public IAPIProfile APIProfile { get; set; }

        public AbstractResponseType Call(string apiName, object request)
        {
            if (APIProfile == null) throw new InvalidOperationException("APIProfile is not set.");
            var f = new NameValueCollection();
            f["METHOD"] = apiName;
            Nvp.Credentials(f, APIProfile.APIUsername, APIProfile.APIPassword, APIProfile.APISignature, APIProfile.Subject);
            string url = Nvp.EndpointFor(APIProfile.Environment);

            var direct = request as DoDirectPaymentRequestType;
            if (direct != null)
            {
                f["VERSION"] = direct.Version ?? "51.0";
                var d = direct.DoDirectPaymentRequestDetails;
                f["PAYMENTACTION"] = d.PaymentAction.ToString();
                f["IPADDRESS"] = d.IPAddress ?? "";
                var cc = d.CreditCard;
                if (cc != null)
                {
                    f["CREDITCARDTYPE"] = cc.CreditCardType.ToString();
                    f["ACCT"] = cc.CreditCardNumber;
                    f["EXPDATE"] = cc.ExpMonth.ToString("00") + cc.ExpYear.ToString("0000");
                    f["CVV2"] = cc.CVV2 ?? "";
                    if (cc.CardOwner != null && cc.CardOwner.PayerName != null)
                    {
                        f["FIRSTNAME"] = cc.CardOwner.PayerName.FirstName;
                        f["LASTNAME"] = cc.CardOwner.PayerName.LastName;
                    }
                    var ad = cc.CardOwner == null ? null : cc.CardOwner.Address;
                    if (ad != null)
                    {
                        f["STREET"] = ad.Street1; f["STREET2"] = ad.Street2; f["CITY"] = ad.CityName;
                        f["STATE"] = ad.StateOrProvince; f["ZIP"] = ad.PostalCode;
                        if (ad.CountrySpecified) f["COUNTRYCODE"] = ad.Country.ToString();
                    }
                }
                var p = d.PaymentDetails;
                if (p != null)
                {
                    Nvp.Amount(f, "AMT", p.OrderTotal);
                    Nvp.Amount(f, "ITEMAMT", p.ItemTotal);
                    Nvp.Amount(f, "SHIPPINGAMT", p.ShippingTotal);
                    Nvp.Amount(f, "HANDLINGAMT", p.HandlingTotal);
                    Nvp.Amount(f, "TAXAMT", p.TaxTotal);
                    if (p.ShipToAddress != null) f["SHIPTONAME"] = p.ShipToAddress.Name;
                    if (p.PaymentDetailsItem != null)
                    {
                        int n = 0;
                        foreach (var item in p.PaymentDetailsItem)
                        {
                            if (item == null) continue;
                            f["L_NAME" + n] = item.Name; f["L_NUMBER" + n] = item.Number; f["L_QTY" + n] = item.Quantity;
                            if (item.Amount != null) f["L_AMT" + n] = item.Amount.Value;
                            n++;
                        }
                    }
                }
                var a = Nvp.Post(url, f);
                var r = new DoDirectPaymentResponseType { TransactionID = a["TRANSACTIONID"] };
                if (a["AMT"] != null) r.Amount = Nvp.ToAmount(a["AMT"], a["CURRENCYCODE"]);
                Nvp.Common(a, r);
                return r;
            }

            var refund = request as RefundTransactionRequestType;
            if (refund != null)
            {
                f["VERSION"] = refund.Version ?? "51.0";
                f["TRANSACTIONID"] = refund.TransactionID;
                if (refund.RefundTypeSpecified) f["REFUNDTYPE"] = refund.RefundType.ToString();
                Nvp.Amount(f, "AMT", refund.Amount);
                if (refund.Memo != null) f["NOTE"] = refund.Memo;
                var a = Nvp.Post(url, f);
                var r = new RefundTransactionResponseType { RefundTransactionID = a["REFUNDTRANSACTIONID"] };
                Nvp.Common(a, r);
                return r;
            }

            var dovoid = request as DoVoidRequestType;
            if (dovoid != null)
            {
                f["VERSION"] = dovoid.Version ?? "51.0";
                f["AUTHORIZATIONID"] = dovoid.AuthorizationID;
                if (dovoid.Note != null) f["NOTE"] = dovoid.Note;
                var a = Nvp.Post(url, f);
                var r = new DoVoidResponseType { AuthorizationID = a["AUTHORIZATIONID"] };
                Nvp.Common(a, r);
                return r;
            }

            // Only DoDirectPayment, RefundTransaction and DoVoid requests become calls in this
            // stub. Any other request type, or a null request, ends here with
            // NotSupportedException, whereas the SDK's Call also serves its other API operations.
            throw new NotSupportedException("The request type " + (request == null ? "(null)" : request.GetType().Name) + " is not supported.");
        }
    }
}

namespace com.paypal.soap.api
{
    using com.paypal.sdk.services;

    /// <summary>
    /// The SDK's PayPalAPISoapBinding is a SOAP client generated from PayPal's WSDL, and its Url is
    /// a SOAP endpoint. This stub instead posts name-value fields to Url, so Url has to name a
    /// name-value endpoint such as the ones Nvp.EndpointFor returns. It also offers only
    /// TransactionSearch and GetTransactionDetails.
    /// </summary>
    public class PayPalAPISoapBinding
    {
        public string Url { get; set; }
        public CustomSecurityHeaderType RequesterCredentials { get; set; }

        private NameValueCollection Start(string method, string version)
        {
            var f = new NameValueCollection();
            f["METHOD"] = method;
            f["VERSION"] = version ?? "51.0";
            var c = RequesterCredentials == null ? null : RequesterCredentials.Credentials;
            if (c != null) Nvp.Credentials(f, c.Username, c.Password, c.Signature, c.Subject);
            return f;
        }

        public TransactionSearchResponseType TransactionSearch(TransactionSearchReq TransactionSearchReq)
        {
            var q = TransactionSearchReq.TransactionSearchRequest;
            var f = Start("TransactionSearch", q.Version);
            f["STARTDATE"] = q.StartDate.ToUniversalTime().ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture);
            if (q.EndDateSpecified || q.EndDate != default(DateTime))
                f["ENDDATE"] = q.EndDate.ToUniversalTime().ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture);
            if (!string.IsNullOrEmpty(q.TransactionID)) f["TRANSACTIONID"] = q.TransactionID;
            var a = Nvp.Post(Url, f);
            var r = new TransactionSearchResponseType();
            Nvp.Common(a, r);
            var rows = new List<PaymentTransactionSearchResultType>();
            for (int i = 0; a["L_TRANSACTIONID" + i] != null; i++)
            {
                DateTime ts;
                DateTime.TryParse(a["L_TIMESTAMP" + i], CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, out ts);
                rows.Add(new PaymentTransactionSearchResultType
                {
                    TransactionID = a["L_TRANSACTIONID" + i],
                    Timestamp = ts,
                    Type = a["L_TYPE" + i],
                    Payer = a["L_EMAIL" + i],
                    PayerDisplayName = a["L_NAME" + i],
                    Status = a["L_STATUS" + i],
                    GrossAmount = Nvp.ToAmount(a["L_AMT" + i], a["L_CURRENCYCODE" + i]),
                    FeeAmount = Nvp.ToAmount(a["L_FEEAMT" + i] ?? "0.00", a["L_CURRENCYCODE" + i]),
                    NetAmount = Nvp.ToAmount(a["L_NETAMT" + i], a["L_CURRENCYCODE" + i])
                });
            }
            if (rows.Count > 0) r.PaymentTransactions = rows.ToArray();
            return r;
        }

        public GetTransactionDetailsResponseType GetTransactionDetails(GetTransactionDetailsReq GetTransactionDetailsReq)
        {
            var q = GetTransactionDetailsReq.GetTransactionDetailsRequest;
            var f = Start("GetTransactionDetails", q.Version);
            f["TRANSACTIONID"] = q.TransactionID;
            var a = Nvp.Post(Url, f);
            var r = new GetTransactionDetailsResponseType();
            Nvp.Common(a, r);
            if (a["TRANSACTIONID"] != null)
            {
                var info = new PaymentInfoType { TransactionID = a["TRANSACTIONID"] };
                PaymentStatusCodeType status;
                if (Enum.TryParse((a["PAYMENTSTATUS"] ?? "").Replace("-", ""), true, out status)) info.PaymentStatus = status;
                PendingStatusCodeType pending;
                if (Enum.TryParse(a["PENDINGREASON"] ?? "", true, out pending)) info.PendingReason = pending;
                if (a["AMT"] != null) info.GrossAmount = Nvp.ToAmount(a["AMT"], a["CURRENCYCODE"]);
                r.PaymentTransactionDetails = new PaymentTransactionType { PaymentInfo = info };
            }
            else
            {
                r.PaymentTransactionDetails = new PaymentTransactionType();
            }
            return r;
        }
    }
}
