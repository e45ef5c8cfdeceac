// Stand-in for the Beanstream .NET SDK (not available here): only the members the program calls.
// Gateway.Reporting.Query posts a report search to the reporting API and reads the records of
// its JSON answer. The reporting URL is the appSettings value "Beanstream.ReportingApiUrl"
// (default: the live reporting API), so a run can point it at this machine.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.Net;
using System.Text;
using System.Web.Script.Serialization;
using Beanstream.Api.SDK.Exceptions;

namespace Beanstream.Api.SDK
{
    public class Gateway
    {
        public string MerchantId { get; set; }
        public string ReportingApiKey { get; set; }
        public string ApiVersion { get; set; } = "1";

        public Reporting Reporting { get { return new Reporting(this); } }
    }

    public class Reporting
    {
        private readonly Gateway _gateway;
        internal Reporting(Gateway gateway) { _gateway = gateway; }

        internal static string Url
        {
            // Only a missing key falls back to the default address here. An empty appSettings
            // value is taken as the URL as it stands, unlike the Endpoints lookup in the
            // Authorize.Net stubs.
            get { return ConfigurationManager.AppSettings["Beanstream.ReportingApiUrl"] ?? "https://www.beanstream.com/api/v1/reports"; }
        }

        public List<TransactionRecord> Query(DateTime startDate, DateTime endDate, int startRow, int endRow, params Criteria[] criteria)
        {
            var json = new JavaScriptSerializer();
            var crits = new List<object>();
            if (criteria != null)
                foreach (var c in criteria)
                    crits.Add(new Dictionary<string, object> { { "field", (int)c.Field }, { "operator", Operator(c.Operator) }, { "value", c.Value } });
            var body = json.Serialize(new Dictionary<string, object> {
                { "name", "Search" },
                { "start_date", startDate.ToString("s", CultureInfo.InvariantCulture) },
                { "end_date", endDate.ToString("s", CultureInfo.InvariantCulture) },
                { "start_row", startRow.ToString(CultureInfo.InvariantCulture) },
                { "end_row", endRow.ToString(CultureInfo.InvariantCulture) },
                { "criteria", crits } });

            var request = (HttpWebRequest)WebRequest.Create(Url);
            request.Method = "POST";
            request.ContentType = "application/json";
            string passcode = Convert.ToBase64String(Encoding.UTF8.GetBytes(_gateway.MerchantId + ":" + _gateway.ReportingApiKey));
            request.Headers[HttpRequestHeader.Authorization] = "Passcode " + passcode;
            byte[] data = Encoding.UTF8.GetBytes(body);
            using (var s = request.GetRequestStream()) s.Write(data, 0, data.Length);

            string answer;
            try
            {
                using (var response = (HttpWebResponse)request.GetResponse())
                using (var reader = new StreamReader(response.GetResponseStream()))
                    answer = reader.ReadToEnd();
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse)
            {
                var response = (HttpWebResponse)ex.Response;
                string text;
                using (var reader = new StreamReader(response.GetResponseStream())) text = reader.ReadToEnd();
                int code = 0, category = 0; string message = text;
                try
                {
                    var err = json.Deserialize<Dictionary<string, object>>(text);
                    code = Convert.ToInt32(err["code"]); category = Convert.ToInt32(err["category"]);
                    message = Convert.ToString(err["message"]);
                }
                catch (Exception) { }
                // Every HTTP error status raises InternalServerException in this stub. The
                // Beanstream SDK instead picks the exception type by status, so an unauthorized
                // answer, for example, raises UnauthorizedException there.
                throw new InternalServerException(response.StatusCode, message, category, code);
            }

            var records = new List<TransactionRecord>();
            var parsed = json.Deserialize<Dictionary<string, object>>(answer);
            object list;
            if (parsed != null && parsed.TryGetValue("records", out list) && list is IEnumerable)
                foreach (Dictionary<string, object> r in (IEnumerable)list)
                    records.Add(TransactionRecord.FromJson(r));
            return records;
        }

        private static string Operator(Operators op)
        {
            switch (op)
            {
                case Operators.LessThan: return "%3C";
                case Operators.GreaterThan: return "%3E";
                case Operators.LessThanEqual: return "%3C%3D";
                case Operators.GreaterThanEqual: return "%3E%3D";
                case Operators.StartWith: return "START%20WITH";
                default: return "%3D";
            }
        }
    }

    public class Criteria
    {
        public QueryFields Field { get; set; }
        public Operators Operator { get; set; }
        public string Value { get; set; }
    }

    public enum Operators { EqualTo, LessThan, GreaterThan, LessThanEqual, GreaterThanEqual, StartWith }

    public enum QueryFields
    {
        TransactionId = 1, Amount = 2, MaskedCardNumber = 3, CardOwner = 4, OrderNumber = 5, IPAddress = 6,
        AuthorizationCode = 7, TransType = 8, CardType = 9, Response = 10, BillingName = 11, BillingEmail = 12,
        BillingPhone = 13, ProcessedBy = 14, Ref1 = 15, Ref2 = 16, Ref3 = 17, Ref4 = 18, Ref5 = 19,
        ProductName = 20, ProductID = 21, CustCode = 22, IDAdjustmentTo = 23, IDAdjustedBy = 24
    }
}

namespace Beanstream.Api.SDK.Exceptions
{
    public class InternalServerException : Exception
    {
        public InternalServerException(HttpStatusCode statusCode, string message, int category, int code) : base(message)
        {
            StatusCode = statusCode; Category = category; Code = code;
        }
        public HttpStatusCode StatusCode { get; private set; }
        public int Category { get; private set; }
        public int Code { get; private set; }
    }
}

namespace Beanstream
{
    public class TransactionRecord
    {
        public int RowId { get; set; }
        public long TransactionId { get; set; }
        public DateTime DateTime { get; set; }
        public string Type { get; set; }
        public double Amount { get; set; }
        public string CardType { get; set; }
        public int Response { get; set; }
        public string ApprovalCode { get; set; }
        public long Reference { get; set; }
        public string BillingName { get; set; }
        public string BillingEmail { get; set; }
        public string BillingPhone { get; set; }
        public string BillingAddress1 { get; set; }
        public string BillingCity { get; set; }
        public string BillingProvince { get; set; }
        public string BillingPostal { get; set; }
        public string BillingCountry { get; set; }

        internal static TransactionRecord FromJson(Dictionary<string, object> r)
        {
            Func<string, string> s = k => { object v; return r.TryGetValue(k, out v) && v != null ? Convert.ToString(v, CultureInfo.InvariantCulture) : ""; };
            long l; int i; double d; DateTime t;
            var rec = new TransactionRecord();
            rec.RowId = int.TryParse(s("row_id"), out i) ? i : 0;
            rec.TransactionId = long.TryParse(s("trn_id"), out l) ? l : 0;
            rec.DateTime = DateTime.TryParse(s("trn_date_time"), CultureInfo.InvariantCulture, DateTimeStyles.None, out t) ? t : DateTime.MinValue;
            rec.Type = s("trn_type");
            rec.Amount = double.TryParse(s("trn_amount"), NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0;
            rec.CardType = s("trn_card_type");
            rec.Response = int.TryParse(s("trn_response"), out i) ? i : 0;
            rec.ApprovalCode = s("approval_code");
            rec.Reference = long.TryParse(s("ref1"), out l) ? l : 0;
            rec.BillingName = s("b_name");
            rec.BillingEmail = s("b_email");
            rec.BillingPhone = s("b_phone");
            rec.BillingAddress1 = s("b_address1");
            rec.BillingCity = s("b_city");
            rec.BillingProvince = s("b_province");
            rec.BillingPostal = s("b_postal");
            rec.BillingCountry = s("b_country");
            return rec;
        }
    }
}
