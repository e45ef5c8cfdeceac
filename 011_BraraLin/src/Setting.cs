/*
 * Gathers application-wide configuration into one EntityBase entity, with one property per
 * setting, grouped by the prefix before the underscore, such as the SMTP mail options under COM_
 * or the audit switches under AUDIT_. The class only holds values and runs no logic, so defaults
 * and checks are left to the code that reads it. Most non-string settings are Nullable, so every
 * reader must handle null as well as a value.
 */
namespace BraraLin
{
    using System;
    
    public class Setting : EntityBase
    {
        /// <summary>
        /// Integer key; nothing in this class limits how many Setting rows may exist.
        /// </summary>
        public int ID { get; set; }
        /// <summary>
        /// Colors are plain strings, and this class does not parse or validate their format.
        /// </summary>
        public string TaskOverDueFontColor { get; set; }
        public string TaskOverDueBackColor { get; set; }
        public string TaskMustConfirmFontColor { get; set; }
        public string TaskMustConfirmBackColor { get; set; }
        /// <summary>
        /// Account names, passwords and keys for outside services are plain string properties with
        /// no processing here.
        /// </summary>
        public string Fax_Username { get; set; }
        public string Fax_Password { get; set; }
        public string Revenue_DefaultInvoiceReportPath_Menu { get; set; }
        public string Revenue_DefaultInvoiceReportPath_Browser { get; set; }
        public string Revenue_DefaultStatementPath_Tran { get; set; }
        public string Revenue_DefaultStatementPath_Menu { get; set; }
        /// <summary>
        /// A Nullable&lt;bool&gt; has three states, null, true and false, so a test such as
        /// Sales_ProspectProtection == true treats null as off.
        /// </summary>
        public Nullable<bool> Sales_ProspectProtection { get; set; }
        public string TPN_VendorCode { get; set; }
        public string TPN_Password { get; set; }
        public string TPN_EncryptionKey { get; set; }
        /// <summary>
        /// Each card type has its own flag, and all four may be null at once.
        /// </summary>
        public Nullable<bool> CC_AcceptMC { get; set; }
        public Nullable<bool> CC_AcceptVisa { get; set; }
        public Nullable<bool> CC_AcceptDisc { get; set; }
        public Nullable<bool> CC_AcceptAmex { get; set; }
        public string Event_CommunityRequestEmail { get; set; }
        public string COM_DefaultHTMLMessage { get; set; }
        public string COM_SMTPServer { get; set; }
        public string COM_SMTPUsername { get; set; }
        public string COM_SMTPPassword { get; set; }
        public string COM_SMTPDomain { get; set; }
        /// <summary>
        /// Null means no port is stored; reading .Value without checking HasValue throws
        /// InvalidOperationException.
        /// </summary>
        public Nullable<int> COM_SMTPPort { get; set; }
        /// <summary>
        /// Stored as a raw int; this class does not tie it to any enumeration.
        /// </summary>
        public Nullable<int> COM_SMTPDeliveryMethod { get; set; }
        public string COM_SMTPPickUpLocation { get; set; }
        public Nullable<bool> COM_SMTPUseWindowsUserCredentials { get; set; }
        public Nullable<bool> COM_SMTPEnableSSL { get; set; }
        public Nullable<int> COM_SMTPTimeout { get; set; }
        public Nullable<bool> COM_SMTPSendLocally { get; set; }
        /// <summary>
        /// One switch per record area, each nullable and independent of the others.
        /// </summary>
        public Nullable<bool> AUDIT_Profile { get; set; }
        public Nullable<bool> AUDIT_Billing { get; set; }
        public Nullable<bool> AUDIT_Invoice { get; set; }
        public Nullable<bool> AUDIT_Payment { get; set; }
        public Nullable<bool> AUDIT_Adjustment { get; set; }
        public Nullable<bool> AUDIT_SalesOpportunity { get; set; }
        public Nullable<bool> AUDIT_Tasks { get; set; }
        public Nullable<bool> AUDIT_Affiliation { get; set; }
        public string QB_ApplicationDirectory { get; set; }
        public string QB_CompanyFile { get; set; }
        public string PayPal_Username { get; set; }
        public string PayPal_IPAddress { get; set; }
        public Nullable<int> WebContent_ApprovalRole { get; set; }
        public Nullable<bool> WebContent_RequireApproval { get; set; }
        /// <summary>
        /// These ids are held as Nullable&lt;int&gt; with no navigation properties, so nothing here
        /// checks that they refer to existing rows.
        /// </summary>
        public Nullable<int> Revenue_AnnonymousProfileID { get; set; }
        public Nullable<int> Revenue_DefaultPaymentTypeID { get; set; }
        public Nullable<int> Revenue_CCProcessMethod { get; set; }
        public string ET_Username { get; set; }
        public string ET_Password { get; set; }
        public Nullable<int> ET_EntityID { get; set; }
        public string ET_FTPUsername { get; set; }
        public string ET_FTPPassword { get; set; }
        public Nullable<int> AFFINITY_AffCodeTypeID { get; set; }
        public Nullable<int> Affinity_ContentTypeID { get; set; }
        public string CapWiz_Username { get; set; }
        public string CapWiz_Password { get; set; }
        public string CapWiz_ClientID { get; set; }
        public string AuthNet_Username { get; set; }
        public string AuthNet_Password { get; set; }
        public string AuthNet_TranKey { get; set; }
        public string MDGP_ConnectionString { get; set; }
        public Nullable<bool> ZIP_EnableLookup { get; set; }
        public Nullable<bool> Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions { get; set; }
        public Nullable<bool> Revenue_LockOutTransactionDates { get; set; }
        /// <summary>
        /// Nullable DateTime; null means no lock-out date is stored, whatever
        /// Revenue_LockOutTransactionDates holds.
        /// </summary>
        public Nullable<System.DateTime> Revenue_TransactionLockOutDate { get; set; }
        public Nullable<bool> SEO_DisableLegacyURLRedirects { get; set; }
        public Nullable<bool> CC_HideCCNum { get; set; }
        public Nullable<bool> Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut { get; set; }
        public string ConstantContact_Username { get; set; }
        public string ConstantContact_Password { get; set; }
        public Nullable<bool> ARBEnabled { get; set; }
        public Nullable<bool> SupportAutomationOn { get; set; }
    }
}
