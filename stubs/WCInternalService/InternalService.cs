// Stand-in for the program's internal SOAP web service: the operations that the built parts call, each with the
// signature of 021's ws_WCInternalService proxy. File versions and download addresses come from the files of the
// folder it serves (client/NAME, client/release|beta|alpha/SelvaTix.exe and selvatix.zip, client/release/setup.exe,
// and the vendor's lists: standardcategories.xml, zipcodes.xml, the data query view names NAME.xml);
// settings from a settings file (the program's own WC_App.xml form, answered for the key its LicKey setting holds)
// or else from the AppManager database that the environment file names (WC_AppManager_CustomerManager, as
// WC_ApplicationManager.PopulateApplicationSettingsFromAppManager reads it); invoices are written with the
// program's own invoice code into the database that each call names; URL rules from the program's own
// WC_URLRewriteManager2; mail through the SMTP server of the environment file. Version access checks always refuse.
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

        /// <summary>URL rules of the program's own (WC_URLRewriteManager2), which 016's virtual URL screens ask the service for.</summary>
        public string[] GetRestrictedURLCharacters(string PassKey) => WC_URLRewriteManager2.GetRestrictedURLCharacters(false).Cast<string>().ToArray();

        public string GetCharacterToReplaceSpacesWithInURLPath(string PassKey) => WC_URLRewriteManager2.GetCharacterToReplaceSpacesWithInURLPath();

        public string GetURLSafeStringWithSpaceCharacterReplacement(string PassKey, string URLString) => WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(URLString);

        /// <summary>The address of the view names file of that name in the served folder (NAME.xml), which the caller reads.</summary>
        public string DataQuery_GetViewNamesXML(string PassKey, string FileName, bool GetAnyway)
        {
            if (FindFile(_folder, FileName + ".xml") == null) throw new FileNotFoundException("The file " + FileName + ".xml is not on the server.");
            return _sharedUrl + "/" + FileName + ".xml";
        }

        /// <summary>The standard category list: the data set file standardcategories.xml of the served folder.</summary>
        public DataSet GetStandardCategories(string PassKey) => ReadDataSet(new DataSet(), "standardcategories.xml");

        /// <summary>The city, state and county of a ZIP code, from the served folder's zipcodes.xml (a dsZipCodes file).</summary>
        public dsZipCodes GetZipCodeData(string PassKey, string ZipCode)
        {
            var all = ReadDataSet(new dsZipCodes(), "zipcodes.xml");
            var found = new dsZipCodes();
            foreach (DataRow row in all.Tables[0].Select("ZipCode = '" + (ZipCode ?? "").Trim().Replace("'", "''") + "'")) found.Tables[0].ImportRow(row);
            return found;
        }

        T ReadDataSet<T>(T ds, string name) where T : DataSet
        {
            string file = FindFile(_folder, name);
            if (file == null) throw new FileNotFoundException("The file " + name + " is not on the server.");
            ds.ReadXml(file);
            return ds;
        }

        /// <summary>Sends the message through the SMTP server that the environment file names (SMTPServer, SMTPPort, SMTPUsername, SMTPPassword).</summary>
        public bool SendMail(string PassKey, string EmailTo, string EmailToDisplayName, string EmailFrom, string EmailFromDisplayName, string Message, string Subject, bool IsHTML, bool HasAttachments, byte[] AttachmentFileBinaryArray, string AttachmentFileNameWithExtension)
        {
            var config = new WC_EnvironmentManager().GetEnvironmentConfig();
            if (string.IsNullOrWhiteSpace(config.SMTPServer)) throw new Exception("No SMTP server is configured for the service.");
            using (var mail = new System.Net.Mail.MailMessage(new System.Net.Mail.MailAddress(EmailFrom, EmailFromDisplayName), new System.Net.Mail.MailAddress(EmailTo, EmailToDisplayName)) { Subject = Subject, Body = Message, IsBodyHtml = IsHTML })
            using (var smtp = new System.Net.Mail.SmtpClient(config.SMTPServer, string.IsNullOrWhiteSpace(config.SMTPPort) ? 25 : int.Parse(config.SMTPPort)))
            {
                if (HasAttachments && AttachmentFileBinaryArray != null) mail.Attachments.Add(new System.Net.Mail.Attachment(new MemoryStream(AttachmentFileBinaryArray), AttachmentFileNameWithExtension));
                if (!string.IsNullOrWhiteSpace(config.SMTPUsername)) smtp.Credentials = new System.Net.NetworkCredential(config.SMTPUsername, config.SMTPPassword);
                smtp.Send(mail);
            }
            return true;
        }

        public bool SendMailBasic(string PassKey, string EmailTo, string EmailToDisplayName, string EmailFrom, string EmailFromDisplayName, string Message, string Subject, bool IsHTML) =>
            SendMail(PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, false, null, "");

        /// <summary>
        /// Invoices the billings sent (dsBillingsAndProfiles' Billing rows, in their order) for the run month and year,
        /// by the rules of the program's own generation (016 frmInvoicesAutoGenerate.GenerateReacurringInvoices): bill-to
        /// and ship-to from the profile; a billing that has expired by its service period, that is billed manually (or
        /// whose profile is), or that was already invoiced for the period (WC_BillingManager.IsBillingItemAlreadyRun) is
        /// left out; a billing's line joins the invoice of the row before when it is the same profile and neither is
        /// invoiced separately. All the invoices are written in one transaction; the answer is the run's summary.
        /// </summary>
        public string AutoGenerateInvoices(string PassKey, DataSet ds, string LicenseKey, string DatabaseName, string EmailtoNotify, string UserName, string ConnectionString, string BatchNumber, DateTime InvoiceDate, int AnchorMonth, int ApplyYear, string memo, bool IncludeManualInvoicesInDuplicateChecker)
        {
            return InDatabase(ConnectionString, DatabaseName, UserName, () =>
            {
                var report = new List<string>();
                var invoices = new List<TeltaTia.WC_Invoice>();
                TeltaTia.WC_Invoice last = null;
                bool lastSeparately = false;
                foreach (DataRow row in ds.Tables["Billing"].Rows)
                {
                    var billing = Fill(new WelviNo.WC_Billing(), row);
                    var profile = WC_ProfileManager.GetProfile(billing.ProfileID, "");
                    var applyDate = new DateTime(ApplyYear, AnchorMonth, billing.AnchorDay);
                    DateTime start = applyDate, end;
                    if (billing.ServicePeriod_EndPeriodDay > 0) { start = applyDate.AddDays(billing.ServicePeriod_StartPeriodDay); end = applyDate.AddDays(billing.ServicePeriod_EndPeriodDay); }
                    else
                    {
                        int months = billing.BillingCycle == "Every 12 Months" ? 12 : billing.BillingCycle == "Every 6 Months" ? 6 : billing.BillingCycle == "Every 3 Months" ? 3 : billing.BillingCycle == "Every Month" ? 1 : 0;
                        end = months == 0 ? start : start.AddDays(-1).AddMonths(months);
                    }
                    string item = profile.ReportName + ", " + billing.RevenueItem + " (profile " + billing.ProfileID + ")";
                    if (billing.BillingExpires && start >= Convert.ToDateTime(billing.BillingExpireDate).Date) { report.Add("Not created, service period: " + item); continue; }
                    if (profile.BillManually || billing.BillManually) { report.Add("Not created, bill manually: " + item); continue; }
                    if (new WC_BillingManager().IsBillingItemAlreadyRun(ref billing, ref applyDate, ref IncludeManualInvoicesInDuplicateChecker)) { report.Add("Not created, service period: " + item); continue; }

                    if (billing.InvoiceSeparately || last == null || last.ProfileID != billing.ProfileID || lastSeparately)
                    {
                        last = WC_InvoiceManager.GetNewInvoiceFromProfileID(billing.ProfileID);
                        last.InvoiceDate = InvoiceDate.Date;
                        last.DateDue = applyDate;
                        last.Batch_Creation = BatchNumber ?? "";
                        last.Batch_Posting = "";
                        last.Memo = memo ?? "";
                        last.Attention = billing.Attention ?? "";
                        invoices.Add(last);
                    }
                    lastSeparately = billing.InvoiceSeparately;
                    last.InvoiceLineItems.Add(new TeltaTia.WC_InvoiceLineItem
                    {
                        Amount = billing.AmountPerCycle, BasePrice = billing.BasePrice, FlatFee = billing.FlatFee, Quantity = billing.Quantity, UnitPrice = billing.UnitPrice,
                        ItemNum = billing.ItemNum, Item = billing.RevenueItem, Descr = billing.Descr, Options = billing.Options, Taxable = billing.Taxable, SoldBy = billing.SoldBy,
                        ApplyDate = applyDate, ServicePeriod_StartPeriod = start, ServicePeriod_EndPeriod = end, BillingID = billing.BillingID, PledgeID = billing.PledgeID
                    });
                    report.Add("Created: " + item + ", " + billing.AmountPerCycle.ToString("0.00"));
                }
                return Write(invoices, report);
            });
        }

        /// <summary>
        /// One invoice for each profile sent (dsOneTimeInvoice: its Invoice row is the header, its InvoiceLineItem rows
        /// the lines), billed and shipped to the profile; all in one transaction.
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
                    Fill(invoice, header, "ProfileID", "InvoiceNum", "AmountPaid", "TotalCost", "BillToName", "BillToAddress1", "BillToAddress2", "BillToCity", "BillToState", "BillToZip", "BillToZipExt",
                         "ShipToName", "ShipToAddress1", "ShipToAddress2", "ShipToCity", "ShipToState", "ShipToZip", "ShipToZipExt");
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

        /// <summary>
        /// All the invoices with their lines (WC_RevenueManager.InsertInvoiceWithLineItems) in one transaction: a failure
        /// writes none of them and is the answer's fault.
        /// </summary>
        static string Write(List<TeltaTia.WC_Invoice> invoices, List<string> report)
        {
            using (var conn = new SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString))
            {
                conn.Open();
                SqlTransaction tran = conn.BeginTransaction(IsolationLevel.ReadUncommitted);
                try
                {
                    // Run on the server, as the scheduled jobs are: audit records are written here, not posted to the web site.
                    var revenue = new WC_RevenueManager { IsOfflineProcess = true };
                    foreach (var invoice in invoices) revenue.InsertInvoiceWithLineItems(invoice, conn, tran);
                    tran.Commit();
                }
                catch
                {
                    tran.Rollback();
                    throw;
                }
            }
            report.Insert(0, invoices.Count + " invoices created" + (invoices.Count > 0 ? ": " + string.Join(", ", invoices.Select(i => i.InvoiceNum)) : "") + ".");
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
