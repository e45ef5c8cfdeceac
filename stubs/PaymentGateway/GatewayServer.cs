// Stand-in for the payment gateway servers that can't be had here (Beanstream, Authorize.Net
// transact.dll and SOAP API: customer profiles, profile transactions and ARB subscriptions,
// PayPal, PayPoint ePay): a small HTTP server on 127.0.0.1 that answers each gateway's own
// request form. It approves or declines a charge from the card number and amount it is sent
// (a number failing the Luhn check, an expired card, or an amount of zero or less, or above
// the card limit, is declined), gives each transaction a new id, and refunds or voids only
// transactions it approved (a refund up to what is left of the charge).
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Web;
using System.Xml.Linq;

namespace PaymentGateway
{
    public class GatewayServer : IDisposable
    {
        public const decimal CardLimit = 10000m;

        private class Charge
        {
            public string Id;
            public decimal Amount;
            public decimal Refunded;
            public bool Voided;
            public string Card;
            public DateTime Time;
        }

        private readonly HttpListener _listener = new HttpListener();
        private readonly Dictionary<string, Charge> _charges = new Dictionary<string, Charge>();
        private readonly HashSet<string> _subscriptions = new HashSet<string>();
        private readonly Dictionary<string, string> _arb = new Dictionary<string, string>();
        private readonly Dictionary<string, string[]> _paymentProfiles = new Dictionary<string, string[]>();
        private readonly object _lock = new object();
        private long _nextId = 10000000 + Environment.TickCount % 1000000;
        private Thread _thread;

        public string BaseUrl { get; private set; }

        /// <summary>Requests answered so far (path and form fields), newest last.</summary>
        public List<KeyValuePair<string, NameValueCollection>> Requests
        {
            get { lock (_lock) return new List<KeyValuePair<string, NameValueCollection>>(_requests); }
        }
        private readonly List<KeyValuePair<string, NameValueCollection>> _requests = new List<KeyValuePair<string, NameValueCollection>>();

        public GatewayServer()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            BaseUrl = "http://127.0.0.1:" + port + "/";
            _listener.Prefixes.Add(BaseUrl);
            _listener.Start();
            _thread = new Thread(Serve) { IsBackground = true };
            _thread.Start();
        }

        public void Dispose()
        {
            try { _listener.Stop(); _listener.Close(); } catch (Exception) { }
        }

        private void Serve()
        {
            while (_listener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = _listener.GetContext(); }
                catch (Exception) { return; }
                try { Handle(ctx); }
                catch (Exception ex)
                {
                    try { Reply(ctx, 500, "text/plain", ex.Message); } catch (Exception) { }
                }
            }
        }

        private static void Reply(HttpListenerContext ctx, int status, string contentType, string body)
        {
            byte[] data = Encoding.UTF8.GetBytes(body);
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = contentType;
            ctx.Response.ContentLength64 = data.Length;
            ctx.Response.OutputStream.Write(data, 0, data.Length);
            ctx.Response.OutputStream.Close();
        }

        private void Handle(HttpListenerContext ctx)
        {
            string body;
            using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = reader.ReadToEnd();
            string path = ctx.Request.Url.AbsolutePath.ToLowerInvariant();
            string soapAction = ctx.Request.Headers["SOAPAction"] ?? "";

            if (body.TrimStart().StartsWith("<"))
            {
                lock (_lock) _requests.Add(new KeyValuePair<string, NameValueCollection>(path, new NameValueCollection { { "body", body } }));
                if (soapAction.Contains("govconnect.com/epay")) { Reply(ctx, 200, "text/xml; charset=utf-8", PayPoint(soapAction, body)); return; }
                if (soapAction.Contains("api.authorize.net/soap/v1/")) { Reply(ctx, 200, "text/xml; charset=utf-8", AuthorizeNetSoap(soapAction, body)); return; }
                Reply(ctx, 500, "text/plain", "Unsupported XML request.");
                return;
            }

            // Merchant credentials in the form are never read, so any login, key, user or
            // signature is accepted, while the real gateways reject requests whose credentials do
            // not match an account.
            var form = HttpUtility.ParseQueryString(body);
            lock (_lock) _requests.Add(new KeyValuePair<string, NameValueCollection>(path, form));
            if (path.EndsWith("process_transaction.asp")) Reply(ctx, 200, "text/html", Beanstream(form));
            else if (path.EndsWith("recurring_billing.asp")) Reply(ctx, 200, "text/xml", BeanstreamRecurring(form));
            else if (path.EndsWith("transact.dll")) Reply(ctx, 200, "text/plain", AuthorizeNet(form));
            else if (form["METHOD"] != null) Reply(ctx, 200, "text/plain", PayPal(form));
            else Reply(ctx, 404, "text/plain", "Unknown service.");
        }

        // ---- the rules ----

        private string NewId() { return Interlocked.Increment(ref _nextId).ToString(CultureInfo.InvariantCulture); }

        private static bool Luhn(string number)
        {
            if (string.IsNullOrEmpty(number) || number.Length < 12 || !number.All(char.IsDigit)) return false;
            int sum = 0; bool dbl = false;
            for (int i = number.Length - 1; i >= 0; i--)
            {
                int d = number[i] - '0';
                if (dbl) { d *= 2; if (d > 9) d -= 9; }
                sum += d; dbl = !dbl;
            }
            return sum % 10 == 0;
        }

        private static decimal ParseAmount(string s)
        {
            decimal d;
            return decimal.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, out d) ? d : -1m;
        }

        /// <summary>Null when the charge is approved, else the decline reason.</summary>
        private static string ChargeDecline(string card, decimal amount, int expMonth, int expYear)
        {
            if (!Luhn(card)) return "Invalid card number";
            if (expYear > 0 && expYear < 100) expYear += 2000;
            if (expYear > 0 && expMonth >= 1 && expMonth <= 12 && new DateTime(expYear, expMonth, 1).AddMonths(1) <= DateTime.Today) return "Card expired";
            if (amount <= 0) return "Invalid amount";
            if (amount > CardLimit) return "Declined: over the card limit";
            return null;
        }

        private Charge Approve(string card, decimal amount)
        {
            var c = new Charge { Id = NewId(), Amount = amount, Card = card, Time = DateTime.Now };
            lock (_lock) _charges[c.Id] = c;
            return c;
        }

        /// <summary>Null when the refund is done, else the reason it is refused.</summary>
        private string Refund(string id, decimal amount, out Charge charge)
        {
            lock (_lock)
            {
                if (id == null || !_charges.TryGetValue(id, out charge)) { charge = null; return "Unknown transaction"; }
                if (charge.Voided) return "Transaction was voided";
                if (amount <= 0) amount = charge.Amount - charge.Refunded;
                if (amount <= 0 || charge.Refunded + amount > charge.Amount) return "Refund exceeds the amount of the charge";
                charge.Refunded += amount;
                return null;
            }
        }

        private string Void(string id, out Charge charge)
        {
            lock (_lock)
            {
                if (id == null || !_charges.TryGetValue(id, out charge)) { charge = null; return "Unknown transaction"; }
                if (charge.Voided) return "Transaction already voided";
                if (charge.Refunded > 0) return "Transaction was refunded";
                charge.Voided = true;
                return null;
            }
        }

        private static int Int(string s) { int i; return int.TryParse(s, out i) ? i : 0; }

        // ---- Beanstream ----

        private string Beanstream(NameValueCollection f)
        {
            string type = (f["trnType"] ?? "P").ToUpperInvariant();
            string id = NewId();
            var answer = new List<string>();
            bool ok; string message; string auth = "";
            // PA is approved and recorded exactly like P, so its amount counts as charged at once,
            // where at Beanstream a pre-authorization only reserves funds until it is completed.
            if (type == "P" || type == "PA")
            {
                decimal amount = ParseAmount(f["trnAmount"]);
                string decline = ChargeDecline(f["trnCardNumber"], amount, Int(f["trnExpMonth"]), Int(f["trnExpYear"]));
                ok = decline == null;
                message = ok ? "Approved" : decline;
                if (ok)
                {
                    var c = Approve(f["trnCardNumber"], amount); id = c.Id; auth = "A" + id.Substring(id.Length - 5);
                    if (f["trnRecurring"] == "1") { string rb = NewId(); lock (_lock) _subscriptions.Add(rb); answer.Add("rbAccountId=" + rb); }
                }
            }
            else if (type == "R")
            {
                Charge c; string refused = Refund(f["adjId"], ParseAmount(f["trnAmount"]), out c);
                ok = refused == null; message = ok ? "Approved" : refused;
            }
            else if (type == "VP" || type == "VR")
            {
                Charge c; string refused = Void(f["adjId"], out c);
                ok = refused == null; message = ok ? "Approved" : refused;
            }
            else { ok = false; message = "Invalid transaction type"; }
            answer.InsertRange(0, new[] { "trnApproved=" + (ok ? "1" : "0"), "trnId=" + id, "messageId=" + (ok ? "1" : "7"),
                "messageText=" + HttpUtility.UrlEncode(message), "authCode=" + auth, "trnAmount=" + (f["trnAmount"] ?? "") });
            return string.Join("&", answer);
        }

        private string BeanstreamRecurring(NameValueCollection f)
        {
            string account = f["rbAccountId"] ?? "";
            bool ok;
            lock (_lock) ok = (f["operationType"] == "C" || f["operationType"] == "M") && _subscriptions.Remove(account);
            return ok ? "<response><code>1</code><message>Request successfully processed</message></response>"
                      : "<response><code>19</code><message>Invalid account id</message></response>";
        }

        // ---- Authorize.Net (transact.dll) ----

        private string AuthorizeNet(NameValueCollection f)
        {
            string type = (f["x_type"] ?? "AUTH_CAPTURE").ToUpperInvariant();
            string id = "0", auth = "", reason; int code, reasonCode;
            decimal amount = ParseAmount(f["x_amount"]);
            if (type == "AUTH_CAPTURE" || type == "AUTH_ONLY")
            {
                string decline;
                if ((f["x_method"] ?? "CC").ToUpperInvariant() == "ECHECK")
                    decline = string.IsNullOrEmpty(f["x_bank_aba_code"]) || (f["x_bank_aba_code"] ?? "").Length != 9 ? "The ABA code is invalid" : amount <= 0 ? "Invalid amount" : null;
                else
                {
                    string exp = f["x_exp_date"] ?? "";
                    decline = ChargeDecline(f["x_card_num"], amount, exp.Length >= 2 ? Int(exp.Substring(0, 2)) : 0, exp.Length > 2 ? Int(exp.Substring(2)) : 0);
                }
                if (decline == null) { var c = Approve(f["x_card_num"] ?? f["x_bank_acct_num"], amount); id = c.Id; auth = "A" + id.Substring(id.Length - 5); code = 1; reasonCode = 1; reason = "This transaction has been approved."; }
                else { code = 2; reasonCode = 2; reason = "This transaction has been declined. " + decline; }
            }
            else if (type == "CREDIT" || type == "VOID" || type == "PRIOR_AUTH_CAPTURE")
            {
                Charge c; string refused;
                // CREDIT is accepted here as soon as the charge is approved and needs no card
                // number, while Authorize.Net gives credits only against settled transactions and
                // voids the ones not yet settled.
                if (type == "CREDIT") refused = Refund(f["x_trans_id"], amount, out c);
                else if (type == "VOID") refused = Void(f["x_trans_id"], out c);
                else { lock (_lock) refused = f["x_trans_id"] != null && _charges.ContainsKey(f["x_trans_id"]) ? null : "Unknown transaction"; }
                if (refused == null) { code = 1; reasonCode = 1; reason = "This transaction has been approved."; id = type == "VOID" ? f["x_trans_id"] : NewId(); }
                else { code = 3; reasonCode = 33; reason = "A valid referenced transaction ID is required. " + refused; }
            }
            else { code = 3; reasonCode = 3; reason = "The transaction type is invalid."; }

            var fields = new string[40];
            for (int i = 0; i < fields.Length; i++) fields[i] = "";
            fields[0] = code.ToString(CultureInfo.InvariantCulture);
            fields[1] = "1";
            fields[2] = reasonCode.ToString(CultureInfo.InvariantCulture);
            fields[3] = reason;
            fields[4] = auth;
            fields[5] = code == 1 ? "Y" : "P";
            fields[6] = id;
            fields[7] = f["x_invoice_num"] ?? "";
            fields[8] = f["x_description"] ?? "";
            fields[9] = f["x_amount"] ?? "";
            fields[10] = f["x_method"] ?? "CC";
            fields[11] = type.ToLowerInvariant();
            fields[38] = code == 1 ? "M" : "";
            string delim = string.IsNullOrEmpty(f["x_delim_char"]) ? "|" : f["x_delim_char"];
            string encap = f["x_encap_char"] ?? "";
            return string.Join(delim, fields.Select(x => encap + x + encap));
        }

        // ---- PayPal (name-value API) ----

        private string PayPal(NameValueCollection f)
        {
            var a = new List<KeyValuePair<string, string>>();
            Action<string, string> add = (k, v) => a.Add(new KeyValuePair<string, string>(k, v));
            Action<string, string, string> fail = (code, shortMsg, longMsg) =>
            { add("ACK", "Failure"); add("L_ERRORCODE0", code); add("L_SHORTMESSAGE0", shortMsg); add("L_LONGMESSAGE0", longMsg); };
            add("TIMESTAMP", DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture));
            switch ((f["METHOD"] ?? "").ToUpperInvariant())
            {
                case "DODIRECTPAYMENT":
                {
                    decimal amount = ParseAmount(f["AMT"]);
                    string exp = f["EXPDATE"] ?? "";
                    string decline = ChargeDecline(f["ACCT"], amount, exp.Length >= 2 ? Int(exp.Substring(0, 2)) : 0, exp.Length > 2 ? Int(exp.Substring(2)) : 0);
                    if (decline == null) { var c = Approve(f["ACCT"], amount); add("ACK", "Success"); add("TRANSACTIONID", c.Id); add("AMT", f["AMT"]); add("CURRENCYCODE", f["CURRENCYCODE"] ?? "USD"); }
                    else fail("15005", "Processor Decline", "This transaction cannot be processed. " + decline);
                    break;
                }
                case "REFUNDTRANSACTION":
                {
                    Charge c;
                    // A Partial refund without a readable AMT gets -1 from ParseAmount, and Refund
                    // then refunds the whole remainder, where PayPal requires AMT for a partial
                    // refund and refuses the request without it.
                    decimal amount = string.Equals(f["REFUNDTYPE"], "Partial", StringComparison.OrdinalIgnoreCase) ? ParseAmount(f["AMT"]) : 0m;
                    if (!string.Equals(f["REFUNDTYPE"], "Full", StringComparison.OrdinalIgnoreCase) && !string.Equals(f["REFUNDTYPE"], "Partial", StringComparison.OrdinalIgnoreCase))
                    { fail("10009", "Transaction refused", "The refund type is invalid."); break; }
                    string refused = Refund(f["TRANSACTIONID"], amount, out c);
                    if (refused == null) { add("ACK", "Success"); add("REFUNDTRANSACTIONID", NewId()); }
                    else fail("10009", "Transaction refused", refused);
                    break;
                }
                case "DOVOID":
                {
                    // Any approved charge can be voided here, although DoDirectPayment in this
                    // stub never records an authorization apart from a sale; PayPal's DoVoid voids
                    // only authorizations or orders, not completed sales.
                    Charge c; string refused = Void(f["AUTHORIZATIONID"], out c);
                    if (refused == null) { add("ACK", "Success"); add("AUTHORIZATIONID", f["AUTHORIZATIONID"]); }
                    else fail("10609", "Transaction id is invalid", refused);
                    break;
                }
                case "GETTRANSACTIONDETAILS":
                {
                    Charge c;
                    lock (_lock) _charges.TryGetValue(f["TRANSACTIONID"] ?? "", out c);
                    if (c == null) { fail("10004", "Invalid transaction ID", "The transaction id is not valid"); break; }
                    add("ACK", "Success"); add("TRANSACTIONID", c.Id); add("AMT", c.Amount.ToString("0.00", CultureInfo.InvariantCulture));
                    add("PAYMENTSTATUS", c.Voided ? "Voided" : c.Refunded >= c.Amount ? "Refunded" : c.Refunded > 0 ? "Partially-Refunded" : "Completed");
                    add("PENDINGREASON", "none");
                    break;
                }
                case "TRANSACTIONSEARCH":
                {
                    add("ACK", "Success");
                    List<Charge> found;
                    // Only TRANSACTIONID filters the list, and STARTDATE and every other search
                    // field are ignored, while PayPal's TransactionSearch requires STARTDATE.
                    lock (_lock) found = _charges.Values.Where(x => string.IsNullOrEmpty(f["TRANSACTIONID"]) || x.Id == f["TRANSACTIONID"]).ToList();
                    for (int i = 0; i < found.Count; i++)
                    {
                        var c = found[i];
                        add("L_TRANSACTIONID" + i, c.Id);
                        add("L_TIMESTAMP" + i, c.Time.ToUniversalTime().ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture));
                        add("L_TYPE" + i, "Payment"); add("L_EMAIL" + i, ""); add("L_NAME" + i, "");
                        add("L_STATUS" + i, c.Voided ? "Voided" : c.Refunded > 0 ? "Refunded" : "Completed");
                        add("L_AMT" + i, c.Amount.ToString("0.00", CultureInfo.InvariantCulture));
                        add("L_NETAMT" + i, (c.Amount - c.Refunded).ToString("0.00", CultureInfo.InvariantCulture));
                        add("L_CURRENCYCODE" + i, "USD");
                    }
                    break;
                }
                default:
                    fail("81002", "Unspecified Method", "Method Specified is not Supported");
                    break;
            }
            return string.Join("&", a.Select(kv => kv.Key + "=" + HttpUtility.UrlEncode(kv.Value ?? "")));
        }

        // ---- PayPoint ePay (SOAP) ----

        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static readonly XNamespace Epay = "http://govconnect.com/epay";

        private string PayPoint(string soapAction, string body)
        {
            var request = XDocument.Parse(body).Descendants(Epay + "request").First();
            Func<XElement, string, string> v = (e, n) => { var c = e == null ? null : e.Descendants(Epay + n).FirstOrDefault(); return c == null ? null : c.Value; };
            XElement result;
            string operation;
            if (soapAction.EndsWith("MakePayment\"") || soapAction.EndsWith("MakePayment"))
            {
                operation = "MakePayment";
                decimal amount = ParseAmount(v(request, "PaymentAmount"));
                var cc = request.Descendants(Epay + "PaymentInfoCC").FirstOrDefault();
                string decline = ChargeDecline(v(cc, "CardNumber"), amount, Int(v(cc, "ExpirationMonth")), Int(v(cc, "ExpirationYear")));
                if (decline == null)
                {
                    var c = Approve(v(cc, "CardNumber"), amount);
                    result = new XElement(Epay + "MakePaymentResult",
                        new XElement(Epay + "ReturnCode", "Payment_Success"), new XElement(Epay + "ResultMessage", "Approved"),
                        new XElement(Epay + "ConfirmationNumber", c.Id), new XElement(Epay + "TotalAmount", amount.ToString(CultureInfo.InvariantCulture)),
                        new XElement(Epay + "AuthorizationCode", "A" + c.Id.Substring(c.Id.Length - 5)));
                }
                else
                    result = new XElement(Epay + "MakePaymentResult",
                        new XElement(Epay + "ReturnCode", "Declined"), new XElement(Epay + "ResultMessage", decline));
            }
            else if (soapAction.EndsWith("CancelPayment\"") || soapAction.EndsWith("CancelPayment"))
            {
                operation = "CancelPayment";
                Charge c;
                string refused = Refund(v(request, "ConfirmationNumber"), ParseAmount(v(request, "RefundAmount")), out c);
                result = refused == null
                    ? new XElement(Epay + "CancelPaymentResult", new XElement(Epay + "ReturnCode", "Cancel_Success"), new XElement(Epay + "ResultMessage", "Cancelled"),
                        new XElement(Epay + "ConfirmationNumber", NewId()), new XElement(Epay + "RefundAmount", v(request, "RefundAmount")))
                    : new XElement(Epay + "CancelPaymentResult", new XElement(Epay + "ReturnCode", "Error"), new XElement(Epay + "ResultMessage", refused));
            }
            else throw new NotSupportedException("Unsupported SOAP action " + soapAction);
            var envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                new XElement(Soap + "Body", new XElement(Epay + (operation + "Response"), result)));
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + envelope.ToString(SaveOptions.DisableFormatting);
        }
    
        // ---- Authorize.Net SOAP API (customer profiles, profile transactions, ARB) ----

        private static readonly XNamespace Anet = "https://api.authorize.net/soap/v1/";

        private string AuthorizeNetSoap(string soapAction, string body)
        {
            string operation = soapAction.Trim('"').Substring(soapAction.Trim('"').LastIndexOf('/') + 1);
            var call = XDocument.Parse(body).Descendants(Soap + "Body").Elements().First();
            Func<XElement, string, string> v = (e, n) => { var c = e == null ? null : e.Descendants(Anet + n).FirstOrDefault(); return c == null ? null : c.Value; };
            bool ok = true; string code = "I00001", text = "Successful.";
            var extra = new List<XElement>();
            Action<string, string> error = (c, t) => { ok = false; code = c; text = t; };
            switch (operation)
            {
                case "CreateCustomerProfile":
                {
                    var ids = new List<string>();
                    foreach (var pp in call.Descendants(Anet + "paymentProfiles"))
                    {
                        string card = v(pp, "cardNumber"), exp = v(pp, "expirationDate") ?? "";
                        // When validationMode is testMode or none, the card is stored unchecked
                        // here, even failing Luhn; with liveMode Authorize.Net runs a small
                        // authorization against the card, and this stub only applies its own
                        // decline rules to 0.01 without recording any charge.
                        if (card != null && (call.Element(Anet + "validationMode") == null || call.Element(Anet + "validationMode").Value == "liveMode"))
                        {
                            string decline = ChargeDecline(card, 0.01m, exp.Length >= 2 ? Int(exp.Substring(0, 2)) : 0, exp.Length > 2 ? Int(exp.Substring(2)) : 0);
                            if (decline != null) { error("E00027", "The transaction was unsuccessful. " + decline); break; }
                        }
                        string id = NewId();
                        lock (_lock) _paymentProfiles[id] = new[] { card ?? v(pp, "accountNumber"), exp };
                        ids.Add(id);
                    }
                    if (ok)
                    {
                        extra.Add(new XElement(Anet + "customerProfileId", NewId()));
                        extra.Add(new XElement(Anet + "customerPaymentProfileIdList", ids.Select(i => new XElement(Anet + "long", i))));
                    }
                    break;
                }
                case "CreateCustomerProfileTransaction":
                {
                    var t = call.Element(Anet + "transaction");
                    var charge = t == null ? null : t.Elements().FirstOrDefault();
                    string kind = charge == null ? "" : charge.Name.LocalName;
                    decimal amount = ParseAmount(v(charge, "amount"));
                    string id = "0", auth = "", refused;
                    if (kind == "profileTransAuthCapture" || kind == "profileTransAuthOnly")
                    {
                        string[] profile;
                        lock (_lock) _paymentProfiles.TryGetValue(v(charge, "customerPaymentProfileId") ?? "", out profile);
                        if (profile == null) refused = "The record cannot be found.";
                        else
                        {
                            string exp = profile[1] ?? "";
                            refused = ChargeDecline(profile[0], amount, exp.Length >= 2 ? Int(exp.Substring(0, 2)) : 0, exp.Length > 2 ? Int(exp.Substring(2)) : 0);
                            if (refused == null) { var c = Approve(profile[0], amount); id = c.Id; auth = "A" + id.Substring(id.Length - 5); }
                        }
                    }
                    else if (kind == "profileTransRefund") { Charge c; refused = Refund(v(charge, "transId"), amount, out c); if (refused == null) id = NewId(); }
                    else if (kind == "profileTransVoid") { Charge c; refused = Void(v(charge, "transId"), out c); if (refused == null) id = v(charge, "transId"); }
                    else refused = "The transaction type is invalid.";
                    var fields = Enumerable.Repeat("", 40).ToArray();
                    fields[0] = refused == null ? "1" : "2"; fields[1] = "1"; fields[2] = refused == null ? "1" : "2";
                    fields[3] = refused == null ? "This transaction has been approved." : "This transaction has been declined.";
                    fields[4] = auth; fields[6] = id; fields[9] = v(charge, "amount") ?? "";
                    if (refused != null) error("E00027", "The transaction was unsuccessful. " + refused);
                    extra.Add(new XElement(Anet + "directResponse", string.Join(",", fields)));
                    break;
                }
                case "ARBCreateSubscription":
                {
                    var sub = call.Element(Anet + "subscription");
                    string card = v(sub, "cardNumber"), exp = v(sub, "expirationDate") ?? "";
                    string[] ym = exp.Split('-');
                    string decline = card == null ? null : ChargeDecline(card, ParseAmount(sub.Element(Anet + "amount") == null ? null : sub.Element(Anet + "amount").Value),
                        ym.Length == 2 ? Int(ym[1]) : 0, ym.Length == 2 ? Int(ym[0]) : 0);
                    if (decline != null) { error("E00027", "The transaction was unsuccessful. " + decline); break; }
                    string id = NewId();
                    lock (_lock) _arb[id] = "active";
                    extra.Add(new XElement(Anet + "subscriptionId", id));
                    break;
                }
                case "ARBCancelSubscription":
                case "ARBGetSubscriptionStatus":
                {
                    string id = v(call, "subscriptionId") ?? "", status;
                    lock (_lock) _arb.TryGetValue(id, out status);
                    if (status == null) { error("E00035", "The subscription cannot be found."); break; }
                    if (operation == "ARBGetSubscriptionStatus") { extra.Add(new XElement(Anet + "status", status)); break; }
                    if (status == "canceled") { code = "I00002"; text = "The subscription has already been canceled."; break; }
                    lock (_lock) _arb[id] = "canceled";
                    break;
                }
                default:
                    error("E00003", "The operation " + operation + " is not served here.");
                    break;
            }
            var result = new XElement(Anet + (operation + "Result"),
                new XElement(Anet + "resultCode", ok ? "Ok" : "Error"),
                new XElement(Anet + "messages", new XElement(Anet + "MessagesTypeMessage", new XElement(Anet + "code", code), new XElement(Anet + "text", text))),
                extra);
            var envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                new XElement(Soap + "Body", new XElement(Anet + (operation + "Response"), result)));
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + envelope.ToString(SaveOptions.DisableFormatting);
        }
    }
}
