// Stand-in for the legacy Authorize.Net .NET SDK (AuthorizeNet.dll, not available here): the
// reporting gateway and its Transaction, with only the members the program calls.
// Requests go to the XML API (getSettledBatchListRequest, getTransactionListRequest,
// getUnsettledTransactionListRequest). The API address is the appSettings value
// "AuthorizeNet.ApiUrl" (else the environment variable AUTHORIZENET_API_URL), and otherwise the
// live or test address, so a run can point it at this machine.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml.Linq;

namespace AuthorizeNet
{
    public class Transaction
    {
        public string TransactionID { get; set; }
        public DateTime DateSubmitted { get; set; }
        public string Status { get; set; }
        public string InvoiceNumber { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string CardType { get; set; }
        public string CardNumber { get; set; }
        public decimal SettleAmount { get; set; }
        public string ResponseCode { get; set; }
        public string AVSResponse { get; set; }
        public string TransactionType { get; set; }
        public bool TaxExempt { get; set; }
    }

    public class ReportingGateway
    {
        public const string TEST_URL = "https://apitest.authorize.net/xml/v1/request.api";
        public const string LIVE_URL = "https://api2.authorize.net/xml/v1/request.api";
        private static readonly XNamespace Ns = "AnetApi/xml/v1/schema/AnetApiSchema.xsd";

        private readonly string _login;
        private readonly string _transactionKey;
        private readonly ServiceMode _mode;

        public ReportingGateway(string apiLogin, string transactionKey) : this(apiLogin, transactionKey, ServiceMode.Test) { }

        public ReportingGateway(string apiLogin, string transactionKey, ServiceMode mode)
        {
            _login = apiLogin; _transactionKey = transactionKey; _mode = mode;
        }

        private XElement Send(string requestName, params object[] content)
        {
            var doc = new XElement(Ns + requestName,
                new XElement(Ns + "merchantAuthentication", new XElement(Ns + "name", _login), new XElement(Ns + "transactionKey", _transactionKey)),
                content);
            // As in Gateway.Send, a configured address overrides the ServiceMode. Only when no
            // address is configured does Live pick LIVE_URL and any other mode pick TEST_URL.
            string url = Endpoints.Get("AuthorizeNet.ApiUrl", "AUTHORIZENET_API_URL", _mode == ServiceMode.Live ? LIVE_URL : TEST_URL);
            using (var client = new WebClient())
            {
                client.Headers[HttpRequestHeader.ContentType] = "text/xml";
                byte[] answer = client.UploadData(url, "POST", Encoding.UTF8.GetBytes(doc.ToString(SaveOptions.DisableFormatting)));
                var root = XElement.Parse(Encoding.UTF8.GetString(answer).TrimStart('\uFEFF'));
                var result = root.Descendants(Ns + "resultCode").Select(e => e.Value).FirstOrDefault();
                if (result != "Ok")
                {
                    var text = root.Descendants(Ns + "text").Select(e => e.Value).FirstOrDefault() ?? "The reporting request failed.";
                    throw new InvalidOperationException(text);
                }
                return root;
            }
        }

        /// <summary>Transactions of the batches settled in the last 30 days.</summary>
        public List<Transaction> GetTransactionList()
        {
            return GetTransactionList(DateTime.Today.AddDays(-30), DateTime.Today.AddDays(1));
        }

        public List<Transaction> GetTransactionList(DateTime from, DateTime to)
        {
            var list = new List<Transaction>();
            var batches = Send("getSettledBatchListRequest",
                new XElement(Ns + "includeStatistics", "false"),
                new XElement(Ns + "firstSettlementDate", from.ToUniversalTime().ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture)),
                new XElement(Ns + "lastSettlementDate", to.ToUniversalTime().ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture)));
            foreach (var batchId in batches.Descendants(Ns + "batchId").Select(e => e.Value).ToList())
                list.AddRange(Read(Send("getTransactionListRequest", new XElement(Ns + "batchId", batchId))));
            return list;
        }

        public List<Transaction> GetUnsettledTransactionList()
        {
            return Read(Send("getUnsettledTransactionListRequest"));
        }

        private static List<Transaction> Read(XElement root)
        {
            Func<XElement, string, string> v = (e, n) => { var c = e.Element(Ns + n); return c == null ? "" : c.Value; };
            var list = new List<Transaction>();
            foreach (var t in root.Descendants(Ns + "transaction"))
            {
                DateTime submitted; decimal amount;
                DateTime.TryParse(v(t, "submitTimeLocal"), CultureInfo.InvariantCulture, DateTimeStyles.None, out submitted);
                decimal.TryParse(v(t, "settleAmount"), NumberStyles.Number, CultureInfo.InvariantCulture, out amount);
                list.Add(new Transaction
                {
                    TransactionID = v(t, "transId"),
                    DateSubmitted = submitted,
                    Status = v(t, "transactionStatus"),
                    InvoiceNumber = v(t, "invoiceNumber"),
                    FirstName = v(t, "firstName"),
                    LastName = v(t, "lastName"),
                    CardType = v(t, "accountType"),
                    CardNumber = v(t, "accountNumber"),
                    SettleAmount = amount,
                    ResponseCode = v(t, "responseCode"),
                    AVSResponse = v(t, "AVSResponse"),
                    TransactionType = v(t, "transactionType"),
                    TaxExempt = v(t, "taxExempt").Equals("true", StringComparison.OrdinalIgnoreCase)
                });
            }
            return list;
        }
    }
}
