// Stand-in for QBFC4Lib (QuickBooks desktop SDK, not available). QuickBooks itself is a host program:
// this plain stand-in keeps, per company file, the accounts and the journal entries it is sent,
// and answers account queries from them.
using System;
using System.Collections.Generic;
using System.Linq;

namespace QBFC4Lib
{
    public enum ENResponseType { rtAccountQueryRs = 0, rtJournalEntryAddRs = 1, rtAccountAddRs = 2 }
    public enum ENAccountType { atAccountsPayable = 0, atAccountsReceivable, atBank, atCostOfGoodsSold, atCreditCard, atEquity, atExpense, atFixedAsset, atIncome, atLongTermLiability, atNonPosting, atOtherAsset, atOtherCurrentAsset, atOtherCurrentLiability, atOtherExpense, atOtherIncome }
    public enum ENOpenMode { omSingleUser = 0, omMultiUser, omDontCare }
    public enum ENRqOnError { roeStop = 0, roeContinue, roeRollback }
    public enum ENUnattendedModePrefType { umptOptional = 0, umptRequired }

    /// <summary>A value of a request or response field (QBFC's IQBStringType, IQBAmountType, ...).</summary>
    public class QBValue<T>
    {
        private T _value;
        public bool IsSet { get; private set; }
        public void SetValue(T value) { _value = value; IsSet = true; }
        public T GetValue() => _value;
        public override string ToString() => Convert.ToString(_value);
    }

    /// <summary>An account of the company file.</summary>
    public class QBAccount { public string Name = ""; public string AccountNumber; public ENAccountType AccountType; }
    /// <summary>A journal line kept by the company file.</summary>
    public class QBJournalLine { public bool IsDebit; public string Account = ""; public decimal Amount; public string Memo = ""; }
    public class QBJournalEntry { public string TxnID = ""; public DateTime TxnDate; public string RefNumber = ""; public string Memo = ""; public List<QBJournalLine> Lines = new List<QBJournalLine>(); }

    /// <summary>The data of one company file, kept for the life of the process.</summary>
    public class QBCompany
    {
        /// <summary>
        /// Company data lives only in this static dictionary for the life of the process, unlike
        /// QuickBooks, which stores it in the company file. A null path and an empty path both map
        /// to the one entry under the empty key, where QuickBooks would use the company file
        /// already open.
        /// </summary>
        private static readonly Dictionary<string, QBCompany> Files = new Dictionary<string, QBCompany>(StringComparer.OrdinalIgnoreCase);
        public static QBCompany Open(string file) { lock (Files) { if (!Files.TryGetValue(file ?? "", out var c)) Files[file ?? ""] = c = new QBCompany(); return c; } }
        public List<QBAccount> Accounts { get; } = new List<QBAccount>();
        public List<QBJournalEntry> JournalEntries { get; } = new List<QBJournalEntry>();
    }

    public class QBAuthPreferences
    {
        public ENUnattendedModePrefType UnattendedModePref { get; private set; }
        public void PutUnattendedModePref(ENUnattendedModePrefType pref) { UnattendedModePref = pref; }
    }

    public class QBSessionManager
    {
        private bool _open; private QBCompany _company;
        public QBAuthPreferences QBAuthPreferences { get; } = new QBAuthPreferences();
        /// <summary>
        /// appID and appName are ignored and nothing is contacted, so this stub never fails here,
        /// unlike QBFC, which connects to a running QuickBooks and throws when it cannot.
        /// </summary>
        public void OpenConnection(string appID, string appName) { _open = true; }
        /// <summary>
        /// mode is ignored, and an unknown path gets a new empty company, whereas QuickBooks opens
        /// the file at that path and fails if there is none.
        /// </summary>
        public void BeginSession(string companyFile, ENOpenMode mode)
        {
            if (!_open) throw new InvalidOperationException("OpenConnection must be called before BeginSession.");
            _company = QBCompany.Open(companyFile);
        }
        /// <summary>
        /// country, majorVersion and minorVersion are ignored in this stub, while QBFC uses them to
        /// pick the qbXML version the requests are built and checked against.
        /// </summary>
        public IMsgSetRequest CreateMsgSetRequest(string country, short majorVersion, short minorVersion) => new MsgSetRequest();
        public IMsgSetResponse DoRequests(IMsgSetRequest request)
        {
            if (_company == null) throw new InvalidOperationException("BeginSession must be called before DoRequests.");
            var rq = (MsgSetRequest)request; var rs = new MsgSetResponse(); bool stop = false;
            foreach (var r in rq.Requests)
            {
                if (stop) break;
                var resp = r.Run(_company);
                rs.List.Add(resp);
                if (resp.StatusSeverity == "Error" && rq.Attributes.OnError != ENRqOnError.roeContinue) stop = true;
            }
            return rs;
        }
        public void EndSession() { _company = null; }
        public void CloseConnection() { _open = false; }
    }

    public class MsgSetAttributes { public ENRqOnError OnError { get; set; } = ENRqOnError.roeStop; }

    /// <summary>
    /// Only account queries and journal entry adds can be appended in this stub, while the real
    /// IMsgSetRequest offers an Append method for each QuickBooks request, AccountAdd among them.
    /// Accounts therefore reach a company here only through QBCompany.Accounts.
    /// </summary>
    public interface IMsgSetRequest
    {
        MsgSetAttributes Attributes { get; }
        IAccountQuery AppendAccountQueryRq();
        IJournalEntryAdd AppendJournalEntryAddRq();
        void ClearRequests();
    }
    public interface IMsgSetResponse { ResponseList ResponseList { get; } }
    public interface IResponse
    {
        QBValue<ENResponseType> Type { get; }
        int StatusCode { get; }
        string StatusMessage { get; }
        string StatusSeverity { get; }
        object Detail { get; }
    }
    public interface IAccountQuery { IORAccountListQuery ORAccountListQuery { get; } }
    public interface IORAccountListQuery { List<string> FullNameList { get; } AccountListFilter AccountListFilter { get; } }
    public interface IAccountRet { QBValue<string> Name { get; } QBValue<string> AccountNumber { get; } QBValue<ENAccountType> AccountType { get; } }
    public interface IAccountRetList { int Count { get; } IAccountRet GetAt(int index); }
    public interface IJournalLine { AccountRef AccountRef { get; } QBValue<decimal> Amount { get; } QBValue<string> Memo { get; } }
    public interface IJournalCreditLine : IJournalLine { }
    public interface IJournalDebitLine : IJournalLine { }
    public interface IJournalEntryAdd
    {
        QBValue<DateTime> TxnDate { get; }
        QBValue<string> RefNumber { get; }
        QBValue<string> Memo { get; }
        ORJournalLineList ORJournalLineList { get; }
    }
    public interface IJournalEntryRet { QBValue<string> TxnID { get; } QBValue<string> RefNumber { get; } }

    public class AccountRef { public QBValue<string> FullName { get; } = new QBValue<string>(); }
    public class NameRangeFilter { public QBValue<string> FromName { get; } = new QBValue<string>(); public QBValue<string> ToName { get; } = new QBValue<string>(); }
    public class ORNameFilter { public NameRangeFilter NameRangeFilter { get; } = new NameRangeFilter(); }
    public class AccountListFilter { public ORNameFilter ORNameFilter { get; } = new ORNameFilter(); }
    public class ORJournalLine { public IJournalCreditLine JournalCreditLine { get; } = new JournalLine(); public IJournalDebitLine JournalDebitLine { get; } = new JournalLine(); }
    public class ORJournalLineList : List<ORJournalLine> { public new ORJournalLine Append() { var l = new ORJournalLine(); Add(l); return l; } }
    public class ResponseList { internal readonly List<IResponse> Items = new List<IResponse>(); public int Count => Items.Count; public IResponse GetAt(int index) => Items[index]; }

    abstract class Request { public abstract Response Run(QBCompany c); }
    class Response : IResponse
    {
        public Response(ENResponseType t, object detail, int code = 0, string msg = "Status OK", string severity = "Info") { Type.SetValue(t); Detail = detail; StatusCode = code; StatusMessage = msg; StatusSeverity = severity; }
        public QBValue<ENResponseType> Type { get; } = new QBValue<ENResponseType>();
        public int StatusCode { get; } public string StatusMessage { get; } public string StatusSeverity { get; } public object Detail { get; }
    }
    class MsgSetRequest : IMsgSetRequest
    {
        public readonly List<Request> Requests = new List<Request>();
        public MsgSetAttributes Attributes { get; } = new MsgSetAttributes();
        public IAccountQuery AppendAccountQueryRq() { var r = new AccountQuery(); Requests.Add(r); return r; }
        public IJournalEntryAdd AppendJournalEntryAddRq() { var r = new JournalEntryAdd(); Requests.Add(r); return r; }
        public void ClearRequests() => Requests.Clear();
    }
    class MsgSetResponse : IMsgSetResponse { public readonly List<IResponse> List = new List<IResponse>(); public ResponseList ResponseList { get { var l = new ResponseList(); l.Items.AddRange(List); return l; } } }

    class AccountQuery : Request, IAccountQuery, IORAccountListQuery
    {
        public IORAccountListQuery ORAccountListQuery => this;
        public List<string> FullNameList { get; } = new List<string>();
        public AccountListFilter AccountListFilter { get; } = new AccountListFilter();
        public override Response Run(QBCompany c)
        {
            IEnumerable<QBAccount> found = c.Accounts;
            if (FullNameList.Count > 0) found = found.Where(a => FullNameList.Contains(a.Name, StringComparer.OrdinalIgnoreCase));
            var range = AccountListFilter.ORNameFilter.NameRangeFilter;
            if (range.FromName.IsSet) found = found.Where(a => string.Compare(a.Name, range.FromName.GetValue(), StringComparison.OrdinalIgnoreCase) >= 0);
            if (range.ToName.IsSet) found = found.Where(a => string.Compare(a.Name, range.ToName.GetValue(), StringComparison.OrdinalIgnoreCase) <= 0);
            var list = found.ToList();
            // QuickBooks answers a query naming an account it does not hold with status 500 and no list.
            if (FullNameList.Count > 0 && list.Count < FullNameList.Count)
                return new Response(ENResponseType.rtAccountQueryRs, null, 500, "The query request has not been fully completed. There was a required element that could not be found in QuickBooks.", "Warn");
            if (list.Count == 0) return new Response(ENResponseType.rtAccountQueryRs, null, 1, "A query request did not find a matching object in QuickBooks", "Info");
            return new Response(ENResponseType.rtAccountQueryRs, new AccountRetList(list));
        }
    }
    class AccountRet : IAccountRet
    {
        public AccountRet(QBAccount a) { Name.SetValue(a.Name); if (a.AccountNumber != null) { AccountNumber = new QBValue<string>(); AccountNumber.SetValue(a.AccountNumber); } AccountType.SetValue(a.AccountType); }
        public QBValue<string> Name { get; } = new QBValue<string>();
        public QBValue<string> AccountNumber { get; }
        public QBValue<ENAccountType> AccountType { get; } = new QBValue<ENAccountType>();
    }
    class AccountRetList : IAccountRetList
    {
        private readonly List<QBAccount> _l; public AccountRetList(List<QBAccount> l) { _l = l; }
        public int Count => _l.Count; public IAccountRet GetAt(int index) => new AccountRet(_l[index]);
    }
    class JournalLine : IJournalCreditLine, IJournalDebitLine
    {
        public AccountRef AccountRef { get; } = new AccountRef();
        public QBValue<decimal> Amount { get; } = new QBValue<decimal>();
        public QBValue<string> Memo { get; } = new QBValue<string>();
    }
    class JournalEntryAdd : Request, IJournalEntryAdd
    {
        public QBValue<DateTime> TxnDate { get; } = new QBValue<DateTime>();
        public QBValue<string> RefNumber { get; } = new QBValue<string>();
        public QBValue<string> Memo { get; } = new QBValue<string>();
        public ORJournalLineList ORJournalLineList { get; } = new ORJournalLineList();
        public override Response Run(QBCompany c)
        {
            // A TxnDate that was never set stays at DateTime's default value in this stub, where
            // QuickBooks gives an entry without a date the current date.
            var e = new QBJournalEntry { TxnID = Guid.NewGuid().ToString("N").Substring(0, 12).ToUpperInvariant(), TxnDate = TxnDate.GetValue(), RefNumber = RefNumber.GetValue() ?? "", Memo = Memo.GetValue() ?? "" };
            foreach (var l in ORJournalLineList)
                foreach (var (line, debit) in new[] { ((JournalLine)l.JournalDebitLine, true), ((JournalLine)l.JournalCreditLine, false) })
                {
                    if (!line.AccountRef.FullName.IsSet) continue;
                    var name = line.AccountRef.FullName.GetValue();
                    if (!c.Accounts.Any(a => string.Equals(a.Name, name, StringComparison.OrdinalIgnoreCase)))
                        return new Response(ENResponseType.rtJournalEntryAddRs, null, 3140, "There is an invalid reference to QuickBooks Account \"" + name + "\" in the Journal Entry.", "Error");
                    e.Lines.Add(new QBJournalLine { IsDebit = debit, Account = name, Amount = line.Amount.GetValue(), Memo = line.Memo.GetValue() ?? "" });
                }
            if (e.Lines.Where(x => x.IsDebit).Sum(x => x.Amount) != e.Lines.Where(x => !x.IsDebit).Sum(x => x.Amount))
                return new Response(ENResponseType.rtJournalEntryAddRs, null, 3020, "Transaction not in balance.", "Error");
            c.JournalEntries.Add(e);
            return new Response(ENResponseType.rtJournalEntryAddRs, new JournalEntryRet(e));
        }
    }
    class JournalEntryRet : IJournalEntryRet
    {
        public JournalEntryRet(QBJournalEntry e) { TxnID.SetValue(e.TxnID); RefNumber.SetValue(e.RefNumber); }
        public QBValue<string> TxnID { get; } = new QBValue<string>();
        public QBValue<string> RefNumber { get; } = new QBValue<string>();
    }
}
