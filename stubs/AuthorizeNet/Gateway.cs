// Stand-in for the legacy Authorize.Net .NET SDK (AuthorizeNet.dll, not available here): only the
// members the program calls. Gateway.Send posts the request's x_ fields to the payment gateway
// (transact.dll) and splits its delimited answer into GatewayResponse.RawResponse on "|".
// The gateway address is the appSettings value "AuthorizeNet.GatewayUrl" (else the environment
// variable AUTHORIZENET_GATEWAY_URL), and otherwise the live or test address, so a run can point
// it at this machine.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Configuration;
using System.Globalization;
using System.Net;
using System.Text;

namespace AuthorizeNet
{
    public enum ServiceMode { Test, Live }
    public enum BankAccountType { Checking, BusinessChecking, Savings }
    public enum EcheckType { CCD, PPD, TEL, WEB, ARC, BOC }

    internal static class Endpoints
    {
        /// <summary>
        /// The appSettings key is read first, then the environment variable, then the fallback, and
        /// an empty value counts as unset at each step. The SDK itself has no such lookup and takes
        /// its address from the mode alone.
        /// </summary>
        internal static string Get(string appSetting, string variable, string fallback)
        {
            string v = ConfigurationManager.AppSettings[appSetting];
            if (string.IsNullOrEmpty(v)) v = Environment.GetEnvironmentVariable(variable);
            return string.IsNullOrEmpty(v) ? fallback : v;
        }
    }

    public interface IGatewayRequest
    {
        NameValueCollection Post { get; }
    }

    public interface IGatewayResponse
    {
        string ResponseCode { get; }
        string TransactionID { get; }
        string AuthorizationCode { get; }
        string Message { get; }
        bool Approved { get; }
    }

    public abstract class GatewayRequest : IGatewayRequest
    {
        private readonly NameValueCollection _post = new NameValueCollection();
        public NameValueCollection Post { get { return _post; } }

        protected string Get(string key) { return _post[key]; }
        protected void Set(string key, string value) { _post[key] = value; }

        public string Version { get { return Get("x_version"); } set { Set("x_version", value); } }
        public string DelimData { get { return Get("x_delim_data"); } set { Set("x_delim_data", value); } }
        public string DelimChar { get { return Get("x_delim_char"); } set { Set("x_delim_char", value); } }
        public string EncapChar { get { return Get("x_encap_char"); } set { Set("x_encap_char", value); } }
        public string Login { get { return Get("x_login"); } set { Set("x_login", value); } }
        public string TranKey { get { return Get("x_tran_key"); } set { Set("x_tran_key", value); } }
        public string RelayResponse { get { return Get("x_relay_response"); } set { Set("x_relay_response", value); } }
        public string TestRequest { get { return Get("x_test_request"); } set { Set("x_test_request", value); } }
        public string DuplicateWindow { get { return Get("x_duplicate_window"); } set { Set("x_duplicate_window", value); } }
        public string Type { get { return Get("x_type"); } set { Set("x_type", value); } }
        public string Method { get { return Get("x_method"); } set { Set("x_method", value); } }
        public string Amount { get { return Get("x_amount"); } set { Set("x_amount", value); } }
        public string Description { get { return Get("x_description"); } set { Set("x_description", value); } }
        public string InvoiceNum { get { return Get("x_invoice_num"); } set { Set("x_invoice_num", value); } }
        public string FirstName { get { return Get("x_first_name"); } set { Set("x_first_name", value); } }
        public string LastName { get { return Get("x_last_name"); } set { Set("x_last_name", value); } }
        public string Company { get { return Get("x_company"); } set { Set("x_company", value); } }
        public string Address { get { return Get("x_address"); } set { Set("x_address", value); } }
        public string City { get { return Get("x_city"); } set { Set("x_city", value); } }
        public string State { get { return Get("x_state"); } set { Set("x_state", value); } }
        public string Zip { get { return Get("x_zip"); } set { Set("x_zip", value); } }
        public string Country { get { return Get("x_country"); } set { Set("x_country", value); } }
        public string Phone { get { return Get("x_phone"); } set { Set("x_phone", value); } }
        public string Email { get { return Get("x_email"); } set { Set("x_email", value); } }

        /// <summary>Adds an x_line_item field: id, name, description, quantity, price, taxable, separated by "&lt;|&gt;".</summary>
        public GatewayRequest AddLineItem(string itemID, string name, string description, int quantity, decimal price, bool taxable)
        {
            _post.Add("x_line_item", string.Join("<|>", new[] { itemID, name, description,
                quantity.ToString(CultureInfo.InvariantCulture), price.ToString(CultureInfo.InvariantCulture), taxable ? "Y" : "N" }));
            return this;
        }
    }

    public class AuthorizationRequest : GatewayRequest
    {
        public AuthorizationRequest(string cardNumber, string expirationDate, decimal amount, string description)
        {
            Type = "AUTH_CAPTURE";
            Method = "CC";
            CardNum = cardNumber;
            ExpDate = expirationDate;
            Amount = amount.ToString(CultureInfo.InvariantCulture);
            Description = description;
        }

        public string CardNum { get { return Get("x_card_num"); } set { Set("x_card_num", value); } }
        public string ExpDate { get { return Get("x_exp_date"); } set { Set("x_exp_date", value); } }
        public string CardCode { get { return Get("x_card_code"); } set { Set("x_card_code", value); } }
    }

    public class EcheckRequest : GatewayRequest
    {
        public EcheckRequest(decimal amount, string bankABACode, string bankAccountNumber, BankAccountType acctType, string bankName, string acctName, string bankCheckNumber)
        {
            Type = "AUTH_CAPTURE";
            Method = "ECHECK";
            Amount = amount.ToString(CultureInfo.InvariantCulture);
            Set("x_bank_aba_code", bankABACode);
            Set("x_bank_acct_num", bankAccountNumber);
            Set("x_bank_acct_type", acctType.ToString().ToUpperInvariant());
            Set("x_bank_name", bankName);
            Set("x_bank_acct_name", acctName);
            if (!string.IsNullOrEmpty(bankCheckNumber)) Set("x_bank_check_number", bankCheckNumber);
            EcheckType = EcheckType.WEB;
        }

        public EcheckType EcheckType
        {
            get { EcheckType t; return Enum.TryParse(Get("x_echeck_type"), out t) ? t : EcheckType.WEB; }
            set { Set("x_echeck_type", value.ToString()); }
        }
    }

    public class GatewayResponse : IGatewayResponse
    {
        public GatewayResponse(string[] rawResponse) { RawResponse = rawResponse; }

        /// <summary>The answer split on "|".</summary>
        public string[] RawResponse { get; private set; }

        private string Field(int i) { return RawResponse != null && RawResponse.Length > i ? RawResponse[i] : ""; }
        public string ResponseCode { get { return Field(1); } }
        public string Message { get { return Field(7); } }
        public string AuthorizationCode { get { return Field(9); } }
        public string TransactionID { get { return Field(13); } }
        public bool Approved { get { return ResponseCode == "1"; } }
    }

    public class Gateway
    {
        public const string TEST_URL = "https://test.authorize.net/gateway/transact.dll";
        public const string LIVE_URL = "https://secure.authorize.net/gateway/transact.dll";

        private readonly string _login;
        private readonly string _transactionKey;

        public Gateway(string apiLogin, string transactionKey) : this(apiLogin, transactionKey, true) { }

        public Gateway(string apiLogin, string transactionKey, bool testMode)
        {
            _login = apiLogin;
            _transactionKey = transactionKey;
            TestMode = testMode;
        }

        public bool TestMode { get; set; }

        public IGatewayResponse Send(IGatewayRequest request)
        {
            var post = new NameValueCollection(request.Post);
            if (string.IsNullOrEmpty(post["x_login"])) post["x_login"] = _login;
            if (string.IsNullOrEmpty(post["x_tran_key"])) post["x_tran_key"] = _transactionKey;
            if (string.IsNullOrEmpty(post["x_delim_data"])) post["x_delim_data"] = "TRUE";
            if (string.IsNullOrEmpty(post["x_delim_char"])) post["x_delim_char"] = "|";
            if (string.IsNullOrEmpty(post["x_relay_response"])) post["x_relay_response"] = "FALSE";
            if (string.IsNullOrEmpty(post["x_version"])) post["x_version"] = "3.1";

            // A configured address takes precedence over TestMode, so while the setting is present
            // the test flag no longer changes where the request is sent.
            string url = Endpoints.Get("AuthorizeNet.GatewayUrl", "AUTHORIZENET_GATEWAY_URL", TestMode ? TEST_URL : LIVE_URL);
            using (var client = new WebClient())
            {
                byte[] answer = client.UploadValues(url, "POST", post);
                return new GatewayResponse(Encoding.ASCII.GetString(answer).Split('|'));
            }
        }
    }
}
