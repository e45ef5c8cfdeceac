/*
 * Holds one record of system-wide settings as a flat set of typed values: colors, paths,
 * credentials, mail options, audit switches and feature flags. Each stored value lives in a
 * private field with a fixed default. Its public setter writes the field and then calls
 * OnPropertyChanged with the property's own name, so listeners hear of every assignment, even one
 * that stores the same value again. Every stored property carries the WC_DataStructure attribute
 * with enumKeyProperty set to true. The two computed properties, UsesConstantContact and
 * UsesExactTarget, have no attribute and no setter, and derive their answer from credential
 * fields. No setter checks other settings, so values can be assigned in any order.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
	/// <summary>
	/// Derives from WC_DataStructureBase. A new instance holds empty strings, zeros, false flags
	/// and today's date until each property is assigned.
	/// </summary>
	public class WC_SystemSettings : WC_DataStructureBase
	{


        /// <summary>
        /// ID defaults to 0, so an instance that has never been given an ID reads as 0 rather than
        /// as a missing value.
        /// </summary>
        int mint_ID = 0;
		/// <summary>
		/// The same attribute and argument appear on every stored property in this class, while the
		/// computed Uses* properties omit it.
		/// </summary>
		[WC_DataStructure(enumKeyProperty:true)]
        public int ID 
		{
			get {
				return this.mint_ID;
			}
			// The setter assigns before notifying, so a handler that reads ID during the event
			// sees the new value. There is no equality check, so assigning 5 over an existing 5
			// still raises the event.
			set {
				mint_ID = value;
				// The string passed here must match the property name exactly. If the property
				// were renamed and this literal left as is, listeners would be notified about a
				// name that no longer exists.
				OnPropertyChanged(new PropertyChangedEventArgs("ID"));
			}
		}
		/// <summary>
		/// Color settings are kept as raw strings with no parsing or format check. Whatever text is
		/// assigned is stored and returned unchanged, and the default is the empty string.
		/// </summary>
		string mstr_TaskOverDueFontColor = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TaskOverDueFontColor 
		{
			get {
				return this.mstr_TaskOverDueFontColor;
			}
			set {
				mstr_TaskOverDueFontColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskOverDueFontColor"));
			}
		}
		string mstr_TaskOverDueBackColor = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TaskOverDueBackColor 
		{
			get {
				return this.mstr_TaskOverDueBackColor;
			}
			set {
				mstr_TaskOverDueBackColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskOverDueBackColor"));
			}
		}
		string mstr_TaskMustConfirmFontColor = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TaskMustConfirmFontColor 
		{
			get {
				return this.mstr_TaskMustConfirmFontColor;
			}
			set {
				mstr_TaskMustConfirmFontColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskMustConfirmFontColor"));
			}
		}
		string mstr_TaskMustConfirmBackColor = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TaskMustConfirmBackColor 
		{
			get {
				return this.mstr_TaskMustConfirmBackColor;
			}
			set {
				mstr_TaskMustConfirmBackColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskMustConfirmBackColor"));
			}
		}
		/// <summary>
		/// Credential strings such as this username and the matching password below are stored and
		/// returned exactly as assigned, and the class applies no transformation to them.
		/// </summary>
		string mstr_Fax_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Fax_Username 
		{
			get {
				return this.mstr_Fax_Username;
			}
			set {
				mstr_Fax_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Fax_Username"));
			}
		}
		string mstr_Fax_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Fax_Password 
		{
			get {
				return this.mstr_Fax_Password;
			}
			set {
				mstr_Fax_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Fax_Password"));
			}
		}
		/// <summary>
		/// Path settings are plain strings. The class does not check that a path exists or is well
		/// formed.
		/// </summary>
		string mstr_Revenue_DefaultInvoiceReportPath_Menu = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Revenue_DefaultInvoiceReportPath_Menu 
		{
			get {
				return this.mstr_Revenue_DefaultInvoiceReportPath_Menu;
			}
			set {
				mstr_Revenue_DefaultInvoiceReportPath_Menu = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DefaultInvoiceReportPath_Menu"));
			}
		}
		string mstr_Revenue_DefaultInvoiceReportPath_Browser = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Revenue_DefaultInvoiceReportPath_Browser 
		{
			get {
				return this.mstr_Revenue_DefaultInvoiceReportPath_Browser;
			}
			set {
				mstr_Revenue_DefaultInvoiceReportPath_Browser = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DefaultInvoiceReportPath_Browser"));
			}
		}
		string mstr_Revenue_DefaultStatementPath_Tran = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Revenue_DefaultStatementPath_Tran 
		{
			get {
				return this.mstr_Revenue_DefaultStatementPath_Tran;
			}
			set {
				mstr_Revenue_DefaultStatementPath_Tran = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DefaultStatementPath_Tran"));
			}
		}
		string mstr_Revenue_DefaultStatementPath_Menu = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Revenue_DefaultStatementPath_Menu 
		{
			get {
				return this.mstr_Revenue_DefaultStatementPath_Menu;
			}
			set {
				mstr_Revenue_DefaultStatementPath_Menu = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DefaultStatementPath_Menu"));
			}
		}
		/// <summary>
		/// Boolean fields in this class all default to false, so every switch is off until it is
		/// set to true.
		/// </summary>
		bool mbol_Sales_ProspectProtection = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool Sales_ProspectProtection 
		{
			get {
				return this.mbol_Sales_ProspectProtection;
			}
			set {
				mbol_Sales_ProspectProtection = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Sales_ProspectProtection"));
			}
		}
		string mstr_TPN_VendorCode = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TPN_VendorCode 
		{
			get {
				return this.mstr_TPN_VendorCode;
			}
			set {
				mstr_TPN_VendorCode = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TPN_VendorCode"));
			}
		}
		string mstr_TPN_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TPN_Password 
		{
			get {
				return this.mstr_TPN_Password;
			}
			set {
				mstr_TPN_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TPN_Password"));
			}
		}
		string mstr_TPN_EncryptionKey = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string TPN_EncryptionKey 
		{
			get {
				return this.mstr_TPN_EncryptionKey;
			}
			set {
				mstr_TPN_EncryptionKey = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TPN_EncryptionKey"));
			}
		}
		/// <summary>
		/// The four CC_Accept* flags are independent booleans. Nothing here stops all four from
		/// being false or requires any combination of them.
		/// </summary>
		bool mbol_CC_AcceptMC = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CC_AcceptMC 
		{
			get {
				return this.mbol_CC_AcceptMC;
			}
			set {
				mbol_CC_AcceptMC = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CC_AcceptMC"));
			}
		}
		bool mbol_CC_AcceptVisa = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CC_AcceptVisa 
		{
			get {
				return this.mbol_CC_AcceptVisa;
			}
			set {
				mbol_CC_AcceptVisa = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CC_AcceptVisa"));
			}
		}
		bool mbol_CC_AcceptDisc = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CC_AcceptDisc 
		{
			get {
				return this.mbol_CC_AcceptDisc;
			}
			set {
				mbol_CC_AcceptDisc = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CC_AcceptDisc"));
			}
		}
		bool mbol_CC_AcceptAmex = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CC_AcceptAmex 
		{
			get {
				return this.mbol_CC_AcceptAmex;
			}
			set {
				mbol_CC_AcceptAmex = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CC_AcceptAmex"));
			}
		}
		string mstr_Event_CommunityRequestEmail = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string Event_CommunityRequestEmail 
		{
			get {
				return this.mstr_Event_CommunityRequestEmail;
			}
			set {
				mstr_Event_CommunityRequestEmail = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Event_CommunityRequestEmail"));
			}
		}
		/// <summary>
		/// The message is held as a single string of any length, and the class does not inspect or
		/// escape its content.
		/// </summary>
		string mstr_COM_DefaultHTMLMessage = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_DefaultHTMLMessage 
		{
			get {
				return this.mstr_COM_DefaultHTMLMessage;
			}
			set {
				mstr_COM_DefaultHTMLMessage = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_DefaultHTMLMessage"));
			}
		}
		/// <summary>
		/// The COM_SMTP* group from here to COM_SMTPSendLocally holds mail settings as independent
		/// values. The class does not check that they agree with one another.
		/// </summary>
		string mstr_COM_SMTPServer = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_SMTPServer 
		{
			get {
				return this.mstr_COM_SMTPServer;
			}
			set {
				mstr_COM_SMTPServer = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPServer"));
			}
		}
		string mstr_COM_SMTPUsername = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_SMTPUsername 
		{
			get {
				return this.mstr_COM_SMTPUsername;
			}
			set {
				mstr_COM_SMTPUsername = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPUsername"));
			}
		}
		string mstr_COM_SMTPPassword = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_SMTPPassword 
		{
			get {
				return this.mstr_COM_SMTPPassword;
			}
			set {
				mstr_COM_SMTPPassword = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPPassword"));
			}
		}
		string mstr_COM_SMTPDomain = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_SMTPDomain 
		{
			get {
				return this.mstr_COM_SMTPDomain;
			}
			set {
				mstr_COM_SMTPDomain = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPDomain"));
			}
		}
		/// <summary>
		/// The port defaults to 0 and accepts any int, including negative numbers or numbers above
		/// 65535, because no range check happens here.
		/// </summary>
		int mint_COM_SMTPPort = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int COM_SMTPPort 
		{
			get {
				return this.mint_COM_SMTPPort;
			}
			set {
				mint_COM_SMTPPort = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPPort"));
			}
		}
		/// <summary>
		/// Stored as a plain int with default 0. This class gives the numbers no meaning and
		/// accepts any value.
		/// </summary>
		int mint_COM_SMTPDeliveryMethod = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int COM_SMTPDeliveryMethod 
		{
			get {
				return this.mint_COM_SMTPDeliveryMethod;
			}
			set {
				mint_COM_SMTPDeliveryMethod = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPDeliveryMethod"));
			}
		}
		string mstr_COM_SMTPPickUpLocation = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string COM_SMTPPickUpLocation 
		{
			get {
				return this.mstr_COM_SMTPPickUpLocation;
			}
			set {
				mstr_COM_SMTPPickUpLocation = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPPickUpLocation"));
			}
		}
		/// <summary>
		/// Stored independently of COM_SMTPUsername and COM_SMTPPassword. Setting it to true does
		/// not clear or change those fields here.
		/// </summary>
		bool mbol_COM_SMTPUseWindowsUserCredentials = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool COM_SMTPUseWindowsUserCredentials 
		{
			get {
				return this.mbol_COM_SMTPUseWindowsUserCredentials;
			}
			set {
				mbol_COM_SMTPUseWindowsUserCredentials = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPUseWindowsUserCredentials"));
			}
		}
		bool mbol_COM_SMTPEnableSSL = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool COM_SMTPEnableSSL 
		{
			get {
				return this.mbol_COM_SMTPEnableSSL;
			}
			set {
				mbol_COM_SMTPEnableSSL = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPEnableSSL"));
			}
		}
		/// <summary>
		/// The timeout defaults to 0. This class does not fix its unit and stores any int as given.
		/// </summary>
		int mint_COM_SMTPTimeout = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int COM_SMTPTimeout 
		{
			get {
				return this.mint_COM_SMTPTimeout;
			}
			set {
				mint_COM_SMTPTimeout = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPTimeout"));
			}
		}
		bool mbol_COM_SMTPSendLocally = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool COM_SMTPSendLocally 
		{
			get {
				return this.mbol_COM_SMTPSendLocally;
			}
			set {
				mbol_COM_SMTPSendLocally = value;
				OnPropertyChanged(new PropertyChangedEventArgs("COM_SMTPSendLocally"));
			}
		}
		/// <summary>
		/// The AUDIT_* flags from here to AUDIT_Affiliation are eight independent switches, all
		/// false by default. Setting one does not affect any of the others.
		/// </summary>
		bool mbol_AUDIT_Profile = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Profile 
		{
			get {
				return this.mbol_AUDIT_Profile;
			}
			set {
				mbol_AUDIT_Profile = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Profile"));
			}
		}
		bool mbol_AUDIT_Billing = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Billing 
		{
			get {
				return this.mbol_AUDIT_Billing;
			}
			set {
				mbol_AUDIT_Billing = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Billing"));
			}
		}
		bool mbol_AUDIT_Invoice = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Invoice 
		{
			get {
				return this.mbol_AUDIT_Invoice;
			}
			set {
				mbol_AUDIT_Invoice = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Invoice"));
			}
		}
		bool mbol_AUDIT_Payment = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Payment 
		{
			get {
				return this.mbol_AUDIT_Payment;
			}
			set {
				mbol_AUDIT_Payment = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Payment"));
			}
		}
		bool mbol_AUDIT_Adjustment = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Adjustment 
		{
			get {
				return this.mbol_AUDIT_Adjustment;
			}
			set {
				mbol_AUDIT_Adjustment = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Adjustment"));
			}
		}
		bool mbol_AUDIT_SalesOpportunity = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_SalesOpportunity 
		{
			get {
				return this.mbol_AUDIT_SalesOpportunity;
			}
			set {
				mbol_AUDIT_SalesOpportunity = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_SalesOpportunity"));
			}
		}
		bool mbol_AUDIT_Tasks = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Tasks 
		{
			get {
				return this.mbol_AUDIT_Tasks;
			}
			set {
				mbol_AUDIT_Tasks = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Tasks"));
			}
		}
		bool mbol_AUDIT_Affiliation = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool AUDIT_Affiliation 
		{
			get {
				return this.mbol_AUDIT_Affiliation;
			}
			set {
				mbol_AUDIT_Affiliation = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AUDIT_Affiliation"));
			}
		}
		string mstr_QB_ApplicationDirectory = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string QB_ApplicationDirectory 
		{
			get {
				return this.mstr_QB_ApplicationDirectory;
			}
			set {
				mstr_QB_ApplicationDirectory = value;
				OnPropertyChanged(new PropertyChangedEventArgs("QB_ApplicationDirectory"));
			}
		}
		string mstr_QB_CompanyFile = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string QB_CompanyFile 
		{
			get {
				return this.mstr_QB_CompanyFile;
			}
			set {
				mstr_QB_CompanyFile = value;
				OnPropertyChanged(new PropertyChangedEventArgs("QB_CompanyFile"));
			}
		}
		string mstr_PayPal_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string PayPal_Username 
		{
			get {
				return this.mstr_PayPal_Username;
			}
			set {
				mstr_PayPal_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("PayPal_Username"));
			}
		}
		/// <summary>
		/// The address is kept as text and is not parsed or validated as an IP address here.
		/// </summary>
		string mstr_PayPal_IPAddress = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string PayPal_IPAddress 
		{
			get {
				return this.mstr_PayPal_IPAddress;
			}
			set {
				mstr_PayPal_IPAddress = value;
				OnPropertyChanged(new PropertyChangedEventArgs("PayPal_IPAddress"));
			}
		}
		/// <summary>
		/// Stored as an int with default 0 and not checked against any list of roles.
		/// WebContent_RequireApproval below is a separate flag, and setting it does not change this
		/// value.
		/// </summary>
		int mint_WebContent_ApprovalRole = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int WebContent_ApprovalRole 
		{
			get {
				return this.mint_WebContent_ApprovalRole;
			}
			set {
				mint_WebContent_ApprovalRole = value;
				OnPropertyChanged(new PropertyChangedEventArgs("WebContent_ApprovalRole"));
			}
		}
		bool mbol_WebContent_RequireApproval = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool WebContent_RequireApproval 
		{
			get {
				return this.mbol_WebContent_RequireApproval;
			}
			set {
				mbol_WebContent_RequireApproval = value;
				OnPropertyChanged(new PropertyChangedEventArgs("WebContent_RequireApproval"));
			}
		}
		/// <summary>
		/// ID-style int settings such as this one default to 0, and nothing here tells 0 apart from
		/// a real ID.
		/// </summary>
		int mint_Revenue_AnnonymousProfileID = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int Revenue_AnnonymousProfileID 
		{
			get {
				return this.mint_Revenue_AnnonymousProfileID;
			}
			set {
				mint_Revenue_AnnonymousProfileID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_AnnonymousProfileID"));
			}
		}
		int mint_Revenue_DefaultPaymentTypeID = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int Revenue_DefaultPaymentTypeID 
		{
			get {
				return this.mint_Revenue_DefaultPaymentTypeID;
			}
			set {
				mint_Revenue_DefaultPaymentTypeID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DefaultPaymentTypeID"));
			}
		}
		int mint_Revenue_CCProcessMethod = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int Revenue_CCProcessMethod 
		{
			get {
				return this.mint_Revenue_CCProcessMethod;
			}
			set {
				mint_Revenue_CCProcessMethod = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_CCProcessMethod"));
			}
		}
		/// <summary>
		/// ET_Username and ET_Password together decide UsesExactTarget further down. ET_EntityID
		/// and the FTP fields below play no part in that check.
		/// </summary>
		string mstr_ET_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ET_Username 
		{
			get {
				return this.mstr_ET_Username;
			}
			set {
				mstr_ET_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ET_Username"));
			}
		}
		string mstr_ET_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ET_Password 
		{
			get {
				return this.mstr_ET_Password;
			}
			set {
				mstr_ET_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ET_Password"));
			}
		}
		int mint_ET_EntityID = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int ET_EntityID 
		{
			get {
				return this.mint_ET_EntityID;
			}
			set {
				mint_ET_EntityID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ET_EntityID"));
			}
		}
		string mstr_ET_FTPUsername = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ET_FTPUsername 
		{
			get {
				return this.mstr_ET_FTPUsername;
			}
			set {
				mstr_ET_FTPUsername = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ET_FTPUsername"));
			}
		}
		string mstr_ET_FTPPassword = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ET_FTPPassword 
		{
			get {
				return this.mstr_ET_FTPPassword;
			}
			set {
				mstr_ET_FTPPassword = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ET_FTPPassword"));
			}
		}
		/// <summary>
		/// AFFINITY_AffCodeTypeID and Affinity_ContentTypeID differ in the case of their prefix.
		/// Anything that matches these settings by property name, including the notification
		/// strings, must use each spelling exactly as declared.
		/// </summary>
		int mint_AFFINITY_AffCodeTypeID = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int AFFINITY_AffCodeTypeID 
		{
			get {
				return this.mint_AFFINITY_AffCodeTypeID;
			}
			set {
				mint_AFFINITY_AffCodeTypeID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AFFINITY_AffCodeTypeID"));
			}
		}
		int mint_Affinity_ContentTypeID = 0;
		[WC_DataStructure(enumKeyProperty:true)]
        public int Affinity_ContentTypeID 
		{
			get {
				return this.mint_Affinity_ContentTypeID;
			}
			set {
				mint_Affinity_ContentTypeID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Affinity_ContentTypeID"));
			}
		}
		string mstr_CapWiz_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string CapWiz_Username 
		{
			get {
				return this.mstr_CapWiz_Username;
			}
			set {
				mstr_CapWiz_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CapWiz_Username"));
			}
		}
		string mstr_CapWiz_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string CapWiz_Password 
		{
			get {
				return this.mstr_CapWiz_Password;
			}
			set {
				mstr_CapWiz_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CapWiz_Password"));
			}
		}
		string mstr_CapWiz_ClientID = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string CapWiz_ClientID 
		{
			get {
				return this.mstr_CapWiz_ClientID;
			}
			set {
				mstr_CapWiz_ClientID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CapWiz_ClientID"));
			}
		}
		string mstr_AuthNet_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string AuthNet_Username 
		{
			get {
				return this.mstr_AuthNet_Username;
			}
			set {
				mstr_AuthNet_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_Username"));
			}
		}
		string mstr_AuthNet_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string AuthNet_Password 
		{
			get {
				return this.mstr_AuthNet_Password;
			}
			set {
				mstr_AuthNet_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_Password"));
			}
		}
		string mstr_AuthNet_TranKey = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string AuthNet_TranKey 
		{
			get {
				return this.mstr_AuthNet_TranKey;
			}
			set {
				mstr_AuthNet_TranKey = value;
				OnPropertyChanged(new PropertyChangedEventArgs("AuthNet_TranKey"));
			}
		}
		/// <summary>
		/// Held as a single opaque string, which this class does not parse or open.
		/// </summary>
		string mstr_MDGP_ConnectionString = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string MDGP_ConnectionString 
		{
			get {
				return this.mstr_MDGP_ConnectionString;
			}
			set {
				mstr_MDGP_ConnectionString = value;
				OnPropertyChanged(new PropertyChangedEventArgs("MDGP_ConnectionString"));
			}
		}
		bool mbol_ZIP_EnableLookup = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool ZIP_EnableLookup 
		{
			get {
				return this.mbol_ZIP_EnableLookup;
			}
			set {
				mbol_ZIP_EnableLookup = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ZIP_EnableLookup"));
			}
		}
		bool mbol_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions 
		{
			get {
				return this.mbol_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions;
			}
			set {
				mbol_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions"));
			}
		}
		/// <summary>
		/// Revenue_LockOutTransactionDates and Revenue_TransactionLockOutDate are stored
		/// separately. Setting the flag does not change the date, and the date keeps its value
		/// while the flag is false.
		/// </summary>
		bool mbol_Revenue_LockOutTransactionDates = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool Revenue_LockOutTransactionDates 
		{
			get {
				return this.mbol_Revenue_LockOutTransactionDates;
			}
			set {
				mbol_Revenue_LockOutTransactionDates = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_LockOutTransactionDates"));
			}
		}
		/// <summary>
		/// The initializer runs once per instance at construction and takes the local date with a
		/// time of 00:00:00. An object built on one day therefore keeps that day's midnight even if
		/// it is read days later.
		/// </summary>
		DateTime mdte_Revenue_TransactionLockOutDate = DateTime.Today;
		[WC_DataStructure(enumKeyProperty:true)]
        public DateTime Revenue_TransactionLockOutDate 
		{
			get {
				return this.mdte_Revenue_TransactionLockOutDate;
			}
			set {
				mdte_Revenue_TransactionLockOutDate = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_TransactionLockOutDate"));
			}
		}
		bool mbol_SEO_DisableLegacyURLRedirects = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool SEO_DisableLegacyURLRedirects 
		{
			get {
				return this.mbol_SEO_DisableLegacyURLRedirects;
			}
			set {
				mbol_SEO_DisableLegacyURLRedirects = value;
				OnPropertyChanged(new PropertyChangedEventArgs("SEO_DisableLegacyURLRedirects"));
			}
		}
		/// <summary>
		/// Only a stored flag: this class does not itself hide or mask any number.
		/// </summary>
		bool mbol_CC_HideCCNum = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CC_HideCCNum 
		{
			get {
				return this.mbol_CC_HideCCNum;
			}
			set {
				mbol_CC_HideCCNum = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CC_HideCCNum"));
			}
		}
		bool mbol_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut 
		{
			get {
				return this.mbol_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut;
			}
			set {
				mbol_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut"));
			}
		}
		/// <summary>
		/// ConstantContact_Username and ConstantContact_Password are the two inputs of
		/// UsesConstantContact below.
		/// </summary>
		string mstr_ConstantContact_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ConstantContact_Username 
		{
			get {
				return this.mstr_ConstantContact_Username;
			}
			set {
				mstr_ConstantContact_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ConstantContact_Username"));
			}
		}
		string mstr_ConstantContact_Password = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string ConstantContact_Password 
		{
			get {
				return this.mstr_ConstantContact_Password;
			}
			set {
				mstr_ConstantContact_Password = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ConstantContact_Password"));
			}
		}
		
		
		/// <summary>
		/// Computed and read-only. It reads the backing fields directly rather than the properties,
		/// and it raises no change event of its own. A change to either credential raises an event
		/// named for that credential, never one named UsesConstantContact.
		/// </summary>
		public bool UsesConstantContact
		{
			get
			{
				// Both fields are trimmed before the emptiness test, so whitespace-only text
				// counts as empty. For example, username "user" with password "  " gives false,
				// while " user " with "pw" gives true. The single & evaluates both sides, and Trim
				// runs before IsNullOrEmpty, so a null in either field makes Trim throw
				// NullReferenceException before any result is returned.
				if((!string.IsNullOrEmpty(this.mstr_ConstantContact_Username.Trim()) & !string.IsNullOrEmpty(this.mstr_ConstantContact_Password.Trim())))
				{
					return true;
				}
				else
				{
					return false;
				}
			}
		}
		
		/// <summary>
		/// Applies the same rule as UsesConstantContact to the ET_Username and ET_Password fields.
		/// ET_EntityID and the ET FTP fields do not affect the result, so it can be true while
		/// those are still 0 or empty.
		/// </summary>
		public bool UsesExactTarget
		{
			get
			{
				// For example, ET_Username "abc" and ET_Password "" trim to "abc" and "". The
				// second test then fails, so the property returns false.
				if((!string.IsNullOrEmpty(this.mstr_ET_Username.Trim()) & !string.IsNullOrEmpty(this.mstr_ET_Password.Trim())))
				{
					return true;
				}
				else
				{
					return false;
				}
			}
		}
		
		/// <summary>
		/// ARBEnabled and CardOnFileEnabled are independent flags. Neither is checked against the
		/// AuthNet_* credentials or the CC_* settings here.
		/// </summary>
		bool mbol_ARBEnabled = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool ARBEnabled 
		{
			get {
				return this.mbol_ARBEnabled;
			}
			set {
				mbol_ARBEnabled = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ARBEnabled"));
			}
		}
		
		
		
		bool mbol_CardOnFileEnabled = false;
		[WC_DataStructure(enumKeyProperty:true)]
        public bool CardOnFileEnabled
		{
			// Same write-then-notify pattern as the properties above, written in compact form.
			get { return this.mbol_CardOnFileEnabled; }
			set {
				mbol_CardOnFileEnabled = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CardOnFileEnabled"));
			}
		}
		/// <summary>
		/// MailChimp_Username and MailChimp_APIKey have no computed Uses* property like the other
		/// two credential pairs, so this class offers no check of whether both are filled.
		/// </summary>
		string mstr_MailChimp_Username = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string MailChimp_Username
		{
			get { return this.mstr_MailChimp_Username; }
			set {
				mstr_MailChimp_Username = value;
				OnPropertyChanged(new PropertyChangedEventArgs("MailChimp_Username"));
			}
		}
		string mstr_MailChimp_APIKey = "";
		[WC_DataStructure(enumKeyProperty:true)]
        public string MailChimp_APIKey
		{
			get { return this.mstr_MailChimp_APIKey; }
			set {
				mstr_MailChimp_APIKey = value;
				OnPropertyChanged(new PropertyChangedEventArgs("MailChimp_APIKey"));
			}
		}
		
		/// <summary>
		/// The constructor body is empty. The field initializers have already set every default
		/// before it runs, including Revenue_TransactionLockOutDate set to today's date, and no
		/// OnPropertyChanged call is made for those defaults.
		/// </summary>
		public WC_SystemSettings()
		{
		}
        
	}
}
