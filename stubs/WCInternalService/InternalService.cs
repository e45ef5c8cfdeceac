// Stand-in for the program's internal SOAP web service: the operations that the built parts call, each with the
// signature of 021's ws_WCInternalService proxy. File versions and download addresses come from the files of the
// folder it serves (client/NAME, client/release|beta|alpha/SelvaTix.exe and selvatix.zip, client/release/setup.exe);
// settings from a settings file (the program's own WC_App.xml form, answered for the key its LicKey setting holds)
// or else from the AppManager database that the environment file names (WC_AppManager_CustomerManager, as
// WC_ApplicationManager.PopulateApplicationSettingsFromAppManager reads it); invoices are written with the
// program's own invoice code into the database that each call names. Version access checks always refuse.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Xml;
using BelreNo;
using BelreNo.ws_WCInternalService;

namespace WCInternalService
{
    public class InternalService
    {
        readonly string _folder;
        readonly string _sharedUrl;
        readonly string _settingsFile;
        /// <summary>The invoice code reads its database from the shared application instance: one call at a time.</summary>
        static readonly object InvoiceLock = new object();

        public InternalService(string folder, string sharedUrl, string settingsFile)
        {
            _folder = folder;
            _sharedUrl = sharedUrl;
            _settingsFile = settingsFile;
        }

        /// <summary>The file at a relative path of the folder, matched without regard to case; null when there is none.</summary>
        public static string FindFile(string folder, string relative)
        {
            string current = folder;
            foreach (string part in relative.Split(new[] { '/', '\\' }, StringSplitOptions.RemoveEmptyEntries))
            {
                if (part == "..") return null;
                string next = Directory.Exists(current) ? Directory.EnumerateFileSystemEntries(current).FirstOrDefault(e => string.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase)) : null;
                if (next == null) return null;
                current = next;
            }
            return File.Exists(current) ? current : null;
        }

        string ClientFile(string relative)
        {
            string file = FindFile(_folder, "client/" + relative);
            if (file == null) throw new FileNotFoundException("The file client/" + relative + " is not on the server.");
            return file;
        }

        static string Version(string file) => FileVersionInfo.GetVersionInfo(file).FileVersion ?? "";

        public string GetFileVersion(string PassKey, string FileNameAndExtension) => Version(ClientFile(FileNameAndExtension));

        public string GetInstallerFileVersion(string PassKey) => Version(ClientFile("release/setup.exe"));

        public string GetLatestSyvaTixWPFFileVersion_SpecifyVersion(string PassKey, SyvaTixWPFVersion Version) =>
            InternalService.Version(ClientFile(Version.ToString().ToLower() + "/SelvaTix.exe"));

        public string GetSelvaTixDownloadZipURL_SpecifyVersion(string PassKey, SyvaTixWPFVersion Version)
        {
            ClientFile(Version.ToString().ToLower() + "/selvatix.zip");
            return _sharedUrl + "/client/" + Version.ToString().ToLower() + "/selvatix.zip";
        }

        /// <summary>Alpha and beta access codes are never accepted by the stand-in.</summary>
        public bool CheckSyvaTixVersionAccess(string PassKey, SyvaTixWPFVersion Version, string Code) => false;

        public DataSet GetAllDependencyFileVersions(string PassKey)
        {
            var table = new DataTable("DependencyFiles");
            table.Columns.Add("FileName");
            table.Columns.Add("FileVersion");
            table.Columns.Add("URL");
            string client = Directory.EnumerateDirectories(_folder).FirstOrDefault(d => Path.GetFileName(d).ToLower() == "client");
            if (client != null)
                foreach (string file in Directory.GetFiles(client).OrderBy(f => f))
                    table.Rows.Add(Path.GetFileName(file), Version(file), _sharedUrl + "/client/" + Path.GetFileName(file));
            var ds = new DataSet("DependencyFileVersions");
            ds.Tables.Add(table);
            return ds;
        }

        /// <summary>
        /// The customer's settings as one row whose columns are setting names. A key that the settings file or the
        /// AppManager database does not hold is refused.
        /// </summary>
        public DataSet GetWCSettings(string LicenseKey, string PassKey)
        {
            var values = _settingsFile != null ? SettingsFromFile(LicenseKey) : SettingsFromAppManager(LicenseKey);
            var table = new DataTable("Settings");
            foreach (string name in values.Keys) table.Columns.Add(name);
            table.Rows.Add(values.Values.Cast<object>().ToArray());
            var ds = new DataSet("WCSettings");
            ds.Tables.Add(table);
            return ds;
        }

        /// <summary>The same settings, serialized as the client reads them and encrypted with the program's WC_TextEncryption.</summary>
        public string GetWCSettingsEncrypted(string LicenseKey, string PassKey)
        {
            var sw = new StringWriter();
            new System.Xml.Serialization.XmlSerializer(typeof(DataSet)).Serialize(sw, GetWCSettings(LicenseKey, PassKey));
            return new WC_TextEncryption().Encrypt(sw.ToString());
        }

        Dictionary<string, string> SettingsFromFile(string licenseKey)
        {
            var doc = new XmlDocument();
            doc.Load(_settingsFile);
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (XmlElement setting in doc.GetElementsByTagName("setting"))
                values[setting.GetAttribute("name")] = setting.GetAttribute("value");
            if (!values.TryGetValue("LicKey", out string key) || key.Trim() == "" || key.Trim() != (licenseKey ?? "").Trim())
                throw new Exception("License Key Not Found");
            return values;
        }

        Dictionary<string, string> SettingsFromAppManager(string licenseKey)
        {
            var manager = new WC_AppManager_CustomerManager();
            var customer = manager.GetCustomerByLicKey(licenseKey ?? "");
            if (customer.CustomerID == 0) throw new Exception("License Key Not Found");
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (PropertyInfo property in customer.GetType().GetProperties())
                if (property.GetIndexParameters().Length == 0 && (property.PropertyType.IsPrimitive || property.PropertyType == typeof(string) || property.PropertyType == typeof(decimal)))
                    values[property.Name] = Convert.ToString(property.GetValue(customer, null), System.Globalization.CultureInfo.InvariantCulture);
            if (customer.WebServer1ID > 0)
                foreach (string field in new[] { "SharedFolderFTPRoot", "SharedFolderPathFromRootToSharedDirectory", "SharedFolderFTPUsername", "SharedFolderFTPPassword", "SharedFolderLocalPath", "SharedFolderHTTPPath", "Datacenter" })
                    values["Server1_" + field] = manager.GetCustomerServerFieldValue(customer.WebServer1ID, field);
            return values;
        }

        /// <summary>
        /// The release the customer is held to: UpdateOverride and UpdateDate from its settings when they hold them,
        /// else no override and the date the release build on the server was written.
        /// </summary>
        public DataSet GetUpdateDateAndOverrideDataSet(string LicenseKey, string PassKey)
        {
            DataRow settings = GetWCSettings(LicenseKey, PassKey).Tables[0].Rows[0];
            var table = new DataTable("UpdateDateAndOverride");
            table.Columns.Add("UpdateOverride", typeof(bool));
            table.Columns.Add("UpdateDate", typeof(DateTime));
            bool over = settings.Table.Columns.Contains("UpdateOverride") && bool.TryParse(settings["UpdateOverride"].ToString(), out bool o) && o;
            DateTime date = settings.Table.Columns.Contains("UpdateDate") && DateTime.TryParse(settings["UpdateDate"].ToString(), out DateTime d)
                ? d : File.GetLastWriteTime(ClientFile("release/SelvaTix.exe")).Date;
            table.Rows.Add(over, date);
            var ds = new DataSet("UpdateDateAndOverride");
            ds.Tables.Add(table);
            return ds;
        }

        public bool RecordUserData(string PassKey, string LicenseKey, string ComputerName, string ComputerUsername, string WCVersionCurrent, string WCVersionNew, int DaysUntilAbsoluteUpdate, bool UpdateNow, bool UpdateLater, bool MustUpdateNotice)
        {
            Console.WriteLine("User data: " + ComputerName + " " + ComputerUsername + " " + WCVersionCurrent + " -> " + WCVersionNew);
            return true;
        }

        /// <summary>
        /// Invoices the billings sent (dsBillingsAndProfiles' Billing rows) for the run month and year: billings marked
        /// to bill manually and billings already invoiced for the period (WC_BillingManager.IsBillingItemAlreadyRun)
        /// are left out; a profile's billings share one invoice unless a billing is to be invoiced separately.
        /// </summary>
        public string AutoGenerateInvoices(string PassKey, DataSet ds, string LicenseKey, string DatabaseName, string EmailtoNotify, string UserName, string ConnectionString, string BatchNumber, DateTime InvoiceDate, int AnchorMonth, int ApplyYear, string memo, bool IncludeManualInvoicesInDuplicateChecker)
        {
            return InDatabase(ConnectionString, DatabaseName, UserName, () =>
            {
                var report = new List<string>();
                var invoices = new List<TeltaTia.WC_Invoice>();
                var shared = new Dictionary<int, TeltaTia.WC_Invoice>();
                foreach (DataRow row in ds.Tables["Billing"].Rows)
                {
                    var billing = Fill(new WelviNo.WC_Billing(), row);
                    if (billing.BillManually) { report.Add("Bill manually: profile " + billing.ProfileID + ", " + billing.RevenueItem); continue; }
                    var applyDate = new DateTime(ApplyYear, AnchorMonth, Math.Min(Math.Max(billing.AnchorDay, 1), DateTime.DaysInMonth(ApplyYear, AnchorMonth)));
                    if (new WC_BillingManager().IsBillingItemAlreadyRun(ref billing, ref applyDate, ref IncludeManualInvoicesInDuplicateChecker))
                    { report.Add("Already invoiced for the period: profile " + billing.ProfileID + ", " + billing.RevenueItem); continue; }

                    TeltaTia.WC_Invoice invoice;
                    if (billing.InvoiceSeparately || !shared.TryGetValue(billing.ProfileID, out invoice))
                    {
                        invoice = NewInvoice(billing.ProfileID, InvoiceDate, applyDate, BatchNumber, memo);
                        SetAddress(invoice, billing);
                        invoices.Add(invoice);
                        if (!billing.InvoiceSeparately) shared[billing.ProfileID] = invoice;
                    }
                    AddLines(invoice, billing, applyDate);
                }
                return Write(invoices, report);
            });
        }

        /// <summary>
        /// One invoice for each profile sent (dsOneTimeInvoice: its Invoice row is the header, its InvoiceLineItem rows
        /// the lines), billed to the profile.
        /// </summary>
        public string AutoGenerateOneTimeInvoices(string PassKey, DataSet ds, string LicenseKey, string DatabaseName, string EmailtoNotify, string UserName, string ConnectionString)
        {
            return InDatabase(ConnectionString, DatabaseName, UserName, () =>
            {
                var invoices = new List<TeltaTia.WC_Invoice>();
                DataRow header = ds.Tables["Invoice"].Rows[0];
                foreach (DataRow profile in ds.Tables["Profile"].Rows)
                {
                    var invoice = WC_InvoiceManager.GetNewInvoiceFromProfileID(Convert.ToInt32(profile["ProfileID"]));
                    Fill(invoice, header, "ProfileID", "InvoiceNum", "AmountPaid", "TotalCost");
                    foreach (DataRow line in ds.Tables["InvoiceLineItem"].Rows)
                        invoice.InvoiceLineItems.Add(Fill(new TeltaTia.WC_InvoiceLineItem(), line, "LineItemID", "InvoiceNum"));
                    invoices.Add(invoice);
                }
                return Write(invoices, new List<string>());
            });
        }

        static string InDatabase(string connectionString, string databaseName, string userName, Func<string> work)
        {
            var builder = new SqlConnectionStringBuilder(connectionString);
            if (!string.IsNullOrWhiteSpace(databaseName)) builder.InitialCatalog = databaseName;
            lock (InvoiceLock)
            {
                WC_ApplicationManager.ApplicationInstance.ConnectionString = builder.ConnectionString;
                WC_ApplicationManager.ApplicationInstance.WC_Username = userName;
                return work();
            }
        }

        static TeltaTia.WC_Invoice NewInvoice(int profileID, DateTime invoiceDate, DateTime dateDue, string batchNumber, string memo)
        {
            var invoice = WC_InvoiceManager.GetNewInvoiceFromProfileID(profileID);
            invoice.InvoiceDate = invoiceDate;
            invoice.DateDue = dateDue;
            invoice.Batch_Creation = batchNumber ?? "";
            invoice.Batch_Posting = "";
            invoice.Memo = memo ?? "";
            return invoice;
        }

        /// <summary>The billing's own bill-to and ship-to address and attention replace the profile's where it has them.</summary>
        static void SetAddress(TeltaTia.WC_Invoice invoice, WelviNo.WC_Billing billing)
        {
            foreach (string part in new[] { "Name", "Address1", "Address2", "City", "State", "Zip", "ZipExt" })
            {
                string billTo = (string)typeof(WelviNo.WC_Billing).GetProperty("BT" + part).GetValue(billing, null);
                string shipTo = (string)typeof(WelviNo.WC_Billing).GetProperty("ST" + part).GetValue(billing, null);
                if (!string.IsNullOrWhiteSpace(billTo)) typeof(TeltaTia.WC_Invoice).GetProperty("BillTo" + part).SetValue(invoice, billTo, null);
                if (!string.IsNullOrWhiteSpace(shipTo)) typeof(TeltaTia.WC_Invoice).GetProperty("ShipTo" + part).SetValue(invoice, shipTo, null);
            }
            if (!string.IsNullOrWhiteSpace(billing.Attention)) invoice.Attention = billing.Attention;
            if (billing.CommunicateWithProfileID > 0) invoice.CommunicateWithProfileID = billing.CommunicateWithProfileID;
        }

        /// <summary>
        /// The billing's line for one cycle from the apply date (the service period ends the day before the next
        /// cycle, moved by the billing's period-day offsets), and its sales tax lines when it is taxable.
        /// </summary>
        static void AddLines(TeltaTia.WC_Invoice invoice, WelviNo.WC_Billing billing, DateTime applyDate)
        {
            int months = billing.BillingCycle == "Every 12 Months" ? 12 : billing.BillingCycle == "Every 6 Months" ? 6 : billing.BillingCycle == "Every 3 Months" ? 3 : 1;
            DateTime start = applyDate, end = applyDate.AddMonths(months).AddDays(-1);
            if (billing.ServicePeriod_EndPeriodDay > 0) { start = start.AddDays(billing.ServicePeriod_StartPeriodDay); end = end.AddDays(billing.ServicePeriod_EndPeriodDay); }
            var line = new TeltaTia.WC_InvoiceLineItem
            {
                Amount = billing.AmountPerCycle, BasePrice = billing.BasePrice, FlatFee = billing.FlatFee,
                Quantity = billing.Quantity, UnitPrice = billing.UnitPrice, ItemNum = billing.ItemNum, Item = billing.RevenueItem,
                Descr = billing.Descr, Options = billing.Options, Taxable = billing.Taxable, SoldBy = billing.SoldBy, ApplyDate = applyDate,
                ServicePeriod_StartPeriod = start, ServicePeriod_EndPeriod = end, BillingID = billing.BillingID, PledgeID = billing.PledgeID
            };
            invoice.InvoiceLineItems.Add(line);
            if (!billing.Taxable) return;
            foreach (var tax in new WC_RevenueItemManager().GetTaxRevenueItemsForTaxableRevenueItem(billing.ItemNum, ""))
            {
                double amount = tax.TaxFlatAmount > 0 ? (double)tax.TaxFlatAmount : Math.Round(line.Amount * (double)tax.TaxPercent / 100, 2);
                invoice.InvoiceLineItems.Add(new TeltaTia.WC_InvoiceLineItem
                {
                    Amount = amount, UnitPrice = amount, Quantity = 1, BasePrice = tax.BasePrice, FlatFee = tax.FlatFee, ItemNum = tax.ItemNum,
                    Item = tax.ItemName, Descr = tax.Descr, Options = billing.Options, Taxable = tax.Taxable, SoldBy = billing.SoldBy, ApplyDate = applyDate,
                    ServicePeriod_StartPeriod = start, ServicePeriod_EndPeriod = end, BillingID = billing.BillingID, PledgeID = billing.PledgeID
                });
            }
        }

        /// <summary>Each invoice with its lines in a transaction of its own (WC_RevenueManager.CreateInvoiceAndPayment); the summary is the answer.</summary>
        static string Write(List<TeltaTia.WC_Invoice> invoices, List<string> report)
        {
            var created = new List<int>();
            foreach (var invoice in invoices)
            {
                var result = new WC_RevenueManager().CreateInvoiceAndPayment(invoice, null, null, null);
                if (result.Value) created.Add(invoice.InvoiceNum);
                else report.Add("Profile " + invoice.ProfileID + ": " + result.Message);
            }
            report.Insert(0, created.Count + " invoices created" + (created.Count > 0 ? ": " + string.Join(", ", created) : "") + ".");
            return string.Join(Environment.NewLine, report);
        }

        /// <summary>Copies the row's non-empty values onto the object's properties of the same name (skipping the names given).</summary>
        static T Fill<T>(T target, DataRow row, params string[] skip)
        {
            foreach (DataColumn column in row.Table.Columns)
            {
                PropertyInfo property = typeof(T).GetProperty(column.ColumnName);
                if (property == null || !property.CanWrite || row.IsNull(column) || skip.Contains(column.ColumnName)) continue;
                Type type = Nullable.GetUnderlyingType(property.PropertyType) ?? property.PropertyType;
                property.SetValue(target, Convert.ChangeType(row[column], type, System.Globalization.CultureInfo.InvariantCulture), null);
            }
            return target;
        }
    }
}
