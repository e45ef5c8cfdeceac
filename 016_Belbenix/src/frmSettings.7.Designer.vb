Partial Public Class frmSettings
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 0, "TaskOverDueFontColor"), _
        New System.Data.SqlClient.SqlParameter("@TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 0, "TaskOverDueBackColor"), _
        New System.Data.SqlClient.SqlParameter("@TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 0, "TaskMustConfirmFontColor"), _
        New System.Data.SqlClient.SqlParameter("@TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 0, "TaskMustConfirmBackColor"), _
        New System.Data.SqlClient.SqlParameter("@Fax_Username", System.Data.SqlDbType.NVarChar, 0, "Fax_Username"), _
        New System.Data.SqlClient.SqlParameter("@Fax_Password", System.Data.SqlDbType.NVarChar, 0, "Fax_Password"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Menu", System.Data.SqlDbType.NText, 0, "Revenue_DefaultInvoiceReportPath_Menu"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Browser", System.Data.SqlDbType.NText, 0, "Revenue_DefaultInvoiceReportPath_Browser"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Tran", System.Data.SqlDbType.NText, 0, "Revenue_DefaultStatementPath_Tran"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Menu", System.Data.SqlDbType.NText, 0, "Revenue_DefaultStatementPath_Menu"), _
        New System.Data.SqlClient.SqlParameter("@Sales_ProspectProtection", System.Data.SqlDbType.Bit, 0, "Sales_ProspectProtection"), _
        New System.Data.SqlClient.SqlParameter("@TPN_VendorCode", System.Data.SqlDbType.NVarChar, 0, "TPN_VendorCode"), _
        New System.Data.SqlClient.SqlParameter("@TPN_Password", System.Data.SqlDbType.NVarChar, 0, "TPN_Password"), _
        New System.Data.SqlClient.SqlParameter("@TPN_EncryptionKey", System.Data.SqlDbType.NVarChar, 0, "TPN_EncryptionKey"), _
        New System.Data.SqlClient.SqlParameter("@CC_AcceptMC", System.Data.SqlDbType.Bit, 0, "CC_AcceptMC"), _
        New System.Data.SqlClient.SqlParameter("@CC_AcceptVisa", System.Data.SqlDbType.Bit, 0, "CC_AcceptVisa"), _
        New System.Data.SqlClient.SqlParameter("@CC_AcceptDisc", System.Data.SqlDbType.Bit, 0, "CC_AcceptDisc"), _
        New System.Data.SqlClient.SqlParameter("@CC_AcceptAmex", System.Data.SqlDbType.Bit, 0, "CC_AcceptAmex"), _
        New System.Data.SqlClient.SqlParameter("@Event_CommunityRequestEmail", System.Data.SqlDbType.NText, 0, "Event_CommunityRequestEmail"), _
        New System.Data.SqlClient.SqlParameter("@COM_DefaultHTMLMessage", System.Data.SqlDbType.NText, 0, "COM_DefaultHTMLMessage"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPServer", System.Data.SqlDbType.NVarChar, 0, "COM_SMTPServer"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPUsername", System.Data.SqlDbType.NVarChar, 0, "COM_SMTPUsername"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPPassword", System.Data.SqlDbType.NVarChar, 0, "COM_SMTPPassword"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPDomain", System.Data.SqlDbType.NVarChar, 0, "COM_SMTPDomain"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPPort", System.Data.SqlDbType.Int, 0, "COM_SMTPPort"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPDeliveryMethod", System.Data.SqlDbType.Int, 0, "COM_SMTPDeliveryMethod"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPPickUpLocation", System.Data.SqlDbType.NVarChar, 0, "COM_SMTPPickUpLocation"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPUseWindowsUserCredentials", System.Data.SqlDbType.Bit, 0, "COM_SMTPUseWindowsUserCredentials"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPEnableSSL", System.Data.SqlDbType.Bit, 0, "COM_SMTPEnableSSL"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPTimeout", System.Data.SqlDbType.Int, 0, "COM_SMTPTimeout"), _
        New System.Data.SqlClient.SqlParameter("@COM_SMTPSendLocally", System.Data.SqlDbType.Bit, 0, "COM_SMTPSendLocally"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Profile", System.Data.SqlDbType.Bit, 0, "AUDIT_Profile"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Billing", System.Data.SqlDbType.Bit, 0, "AUDIT_Billing"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Invoice", System.Data.SqlDbType.Bit, 0, "AUDIT_Invoice"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Payment", System.Data.SqlDbType.Bit, 0, "AUDIT_Payment"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Adjustment", System.Data.SqlDbType.Bit, 0, "AUDIT_Adjustment"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_SalesOpportunity", System.Data.SqlDbType.Bit, 0, "AUDIT_SalesOpportunity"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Tasks", System.Data.SqlDbType.Bit, 0, "AUDIT_Tasks"), _
        New System.Data.SqlClient.SqlParameter("@AUDIT_Affiliation", System.Data.SqlDbType.Bit, 0, "AUDIT_Affiliation"), _
        New System.Data.SqlClient.SqlParameter("@QB_ApplicationDirectory", System.Data.SqlDbType.NText, 0, "QB_ApplicationDirectory"), _
        New System.Data.SqlClient.SqlParameter("@QB_CompanyFile", System.Data.SqlDbType.NText, 0, "QB_CompanyFile"), _
        New System.Data.SqlClient.SqlParameter("@PayPal_Username", System.Data.SqlDbType.NVarChar, 0, "PayPal_Username"), _
        New System.Data.SqlClient.SqlParameter("@PayPal_IPAddress", System.Data.SqlDbType.NVarChar, 0, "PayPal_IPAddress"), _
        New System.Data.SqlClient.SqlParameter("@WebContent_ApprovalRole", System.Data.SqlDbType.Int, 0, "WebContent_ApprovalRole"), _
        New System.Data.SqlClient.SqlParameter("@WebContent_RequireApproval", System.Data.SqlDbType.Bit, 0, "WebContent_RequireApproval"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_AnnonymousProfileID", System.Data.SqlDbType.Int, 0, "Revenue_AnnonymousProfileID"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DefaultPaymentTypeID", System.Data.SqlDbType.Int, 0, "Revenue_DefaultPaymentTypeID"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_CCProcessMethod", System.Data.SqlDbType.Int, 0, "Revenue_CCProcessMethod"), _
        New System.Data.SqlClient.SqlParameter("@ET_Username", System.Data.SqlDbType.NVarChar, 0, "ET_Username"), _
        New System.Data.SqlClient.SqlParameter("@ET_Password", System.Data.SqlDbType.NVarChar, 0, "ET_Password"), _
        New System.Data.SqlClient.SqlParameter("@ET_EntityID", System.Data.SqlDbType.Int, 0, "ET_EntityID"), _
        New System.Data.SqlClient.SqlParameter("@ET_FTPUsername", System.Data.SqlDbType.NVarChar, 0, "ET_FTPUsername"), _
        New System.Data.SqlClient.SqlParameter("@ET_FTPPassword", System.Data.SqlDbType.NVarChar, 0, "ET_FTPPassword"), _
        New System.Data.SqlClient.SqlParameter("@AFFINITY_AffCodeTypeID", System.Data.SqlDbType.Int, 0, "AFFINITY_AffCodeTypeID"), _
        New System.Data.SqlClient.SqlParameter("@Affinity_ContentTypeID", System.Data.SqlDbType.Int, 0, "Affinity_ContentTypeID"), _
        New System.Data.SqlClient.SqlParameter("@CapWiz_Username", System.Data.SqlDbType.NVarChar, 0, "CapWiz_Username"), _
        New System.Data.SqlClient.SqlParameter("@CapWiz_Password", System.Data.SqlDbType.NVarChar, 0, "CapWiz_Password"), _
        New System.Data.SqlClient.SqlParameter("@CapWiz_ClientID", System.Data.SqlDbType.NVarChar, 0, "CapWiz_ClientID"), _
        New System.Data.SqlClient.SqlParameter("@AuthNet_Username", System.Data.SqlDbType.NVarChar, 0, "AuthNet_Username"), _
        New System.Data.SqlClient.SqlParameter("@AuthNet_Password", System.Data.SqlDbType.NVarChar, 0, "AuthNet_Password"), _
        New System.Data.SqlClient.SqlParameter("@AuthNet_TranKey", System.Data.SqlDbType.NVarChar, 0, "AuthNet_TranKey"), _
        New System.Data.SqlClient.SqlParameter("@MDGP_ConnectionString", System.Data.SqlDbType.NVarChar, 0, "MDGP_ConnectionString"), _
        New System.Data.SqlClient.SqlParameter("@ZIP_EnableLookup", System.Data.SqlDbType.Bit, 0, "ZIP_EnableLookup"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", System.Data.SqlDbType.Bit, 0, "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_LockOutTransactionDates", System.Data.SqlDbType.Bit, 0, "Revenue_LockOutTransactionDates"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_TransactionLockOutDate", System.Data.SqlDbType.DateTime, 0, "Revenue_TransactionLockOutDate"), _
        New System.Data.SqlClient.SqlParameter("@SEO_DisableLegacyURLRedirects", System.Data.SqlDbType.Bit, 0, "SEO_DisableLegacyURLRedirects"), _
        New System.Data.SqlClient.SqlParameter("@CC_HideCCNum", System.Data.SqlDbType.Bit, 0, "CC_HideCCNum"), _
        New System.Data.SqlClient.SqlParameter("@Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut", System.Data.SqlDbType.Bit, 0, "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut "), _
        New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TaskOverDueFontColor", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskOverDueFontColor", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueFontColor", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TaskOverDueBackColor", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskOverDueBackColor", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueBackColor", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TaskMustConfirmFontColor", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskMustConfirmFontColor", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmFontColor", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TaskMustConfirmBackColor", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TaskMustConfirmBackColor", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmBackColor", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Fax_Username", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Fax_Username", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Fax_Username", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Username", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Fax_Password", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Fax_Password", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Fax_Password", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Password", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Sales_ProspectProtection", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Sales_ProspectProtection", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Sales_ProspectProtection", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sales_ProspectProtection", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TPN_VendorCode", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TPN_VendorCode", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TPN_VendorCode", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TPN_VendorCode", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TPN_Password", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TPN_Password", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TPN_Password", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TPN_Password", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_TPN_EncryptionKey", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "TPN_EncryptionKey", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_TPN_EncryptionKey", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TPN_EncryptionKey", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CC_AcceptMC", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CC_AcceptMC", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CC_AcceptMC", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CC_AcceptMC", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CC_AcceptVisa", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CC_AcceptVisa", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CC_AcceptVisa", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CC_AcceptVisa", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CC_AcceptDisc", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CC_AcceptDisc", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CC_AcceptDisc", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CC_AcceptDisc", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CC_AcceptAmex", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CC_AcceptAmex", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CC_AcceptAmex", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CC_AcceptAmex", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPServer", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPServer", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPServer", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPServer", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPUsername", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPUsername", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPUsername", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPUsername", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPPassword", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPPassword", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPPassword", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPPassword", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPDomain", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPDomain", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPDomain", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPDomain", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPPort", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPPort", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPPort", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPPort", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPDeliveryMethod", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPDeliveryMethod", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPDeliveryMethod", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPDeliveryMethod", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPPickUpLocation", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPPickUpLocation", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPPickUpLocation", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPPickUpLocation", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPUseWindowsUserCredentials", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPUseWindowsUserCredentials", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPUseWindowsUserCredentials", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPUseWindowsUserCredentials", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPEnableSSL", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPEnableSSL", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPEnableSSL", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPEnableSSL", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPTimeout", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPTimeout", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPTimeout", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPTimeout", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_COM_SMTPSendLocally", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "COM_SMTPSendLocally", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_COM_SMTPSendLocally", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COM_SMTPSendLocally", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Profile", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Profile", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Profile", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Profile", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Billing", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Billing", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Billing", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Billing", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Invoice", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Invoice", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Invoice", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Invoice", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Payment", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Payment", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Payment", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Payment", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Adjustment", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Adjustment", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Adjustment", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Adjustment", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_SalesOpportunity", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_SalesOpportunity", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_SalesOpportunity", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_SalesOpportunity", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Tasks", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Tasks", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Tasks", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Tasks", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AUDIT_Affiliation", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AUDIT_Affiliation", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AUDIT_Affiliation", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AUDIT_Affiliation", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_PayPal_Username", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "PayPal_Username", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_PayPal_Username", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPal_Username", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_PayPal_IPAddress", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "PayPal_IPAddress", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_PayPal_IPAddress", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPal_IPAddress", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_WebContent_ApprovalRole", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "WebContent_ApprovalRole", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_WebContent_ApprovalRole", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebContent_ApprovalRole", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_WebContent_RequireApproval", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "WebContent_RequireApproval", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_WebContent_RequireApproval", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebContent_RequireApproval", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_AnnonymousProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_AnnonymousProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_AnnonymousProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_AnnonymousProfileID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_DefaultPaymentTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_DefaultPaymentTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_DefaultPaymentTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_DefaultPaymentTypeID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_CCProcessMethod", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_CCProcessMethod", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_CCProcessMethod", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_CCProcessMethod", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ET_Username", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ET_Username", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ET_Username", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ET_Username", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ET_Password", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ET_Password", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ET_Password", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ET_Password", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ET_EntityID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ET_EntityID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ET_EntityID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ET_EntityID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ET_FTPUsername", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ET_FTPUsername", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ET_FTPUsername", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ET_FTPUsername", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ET_FTPPassword", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ET_FTPPassword", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ET_FTPPassword", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ET_FTPPassword", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AFFINITY_AffCodeTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AFFINITY_AffCodeTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AFFINITY_AffCodeTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AFFINITY_AffCodeTypeID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Affinity_ContentTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Affinity_ContentTypeID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Affinity_ContentTypeID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Affinity_ContentTypeID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CapWiz_Username", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CapWiz_Username", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CapWiz_Username", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CapWiz_Username", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CapWiz_Password", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CapWiz_Password", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CapWiz_Password", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CapWiz_Password", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CapWiz_ClientID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CapWiz_ClientID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CapWiz_ClientID", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CapWiz_ClientID", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AuthNet_Username", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AuthNet_Username", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AuthNet_Username", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AuthNet_Username", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AuthNet_Password", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AuthNet_Password", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AuthNet_Password", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AuthNet_Password", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_AuthNet_TranKey", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "AuthNet_TranKey", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_AuthNet_TranKey", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AuthNet_TranKey", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_MDGP_ConnectionString", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "MDGP_ConnectionString", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_MDGP_ConnectionString", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MDGP_ConnectionString", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_ZIP_EnableLookup", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ZIP_EnableLookup", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_ZIP_EnableLookup", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZIP_EnableLookup", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_LockOutTransactionDates", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_LockOutTransactionDates", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_LockOutTransactionDates", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_LockOutTransactionDates", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_TransactionLockOutDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_TransactionLockOutDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_TransactionLockOutDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_TransactionLockOutDate", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_SEO_DisableLegacyURLRedirects", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "SEO_DisableLegacyURLRedirects", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_SEO_DisableLegacyURLRedirects", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SEO_DisableLegacyURLRedirects", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_CC_HideCCNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "CC_HideCCNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_CC_HideCCNum", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CC_HideCCNum", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@IsNull_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut ", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut ", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), _
        New System.Data.SqlClient.SqlParameter("@Original_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut ", System.Data.SqlDbType.Bit, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut ", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.tpFaxing)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.tpExactTarget)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.tpSocialNetwork)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.tpCapWiz)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 32)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(843, 549)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 61)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(835, 484)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tasks"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Controls.Add(Me.txtEmailDefault)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(835, 505)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Email"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkSMTPSendLocally)
        Me.GroupBox8.Controls.Add(Me.chkEnableSSL)
        Me.GroupBox8.Controls.Add(Me.chkSMTPUseLocalNetworkCredentials)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.cmdLookUpDirectoryPickUpLocation)
        Me.GroupBox8.Controls.Add(Me.txtSMTPIckupLocation)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.ddSMTPDeliveryMethod)
        Me.GroupBox8.Controls.Add(Me.txtSMTPPOrt)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.txtSMTPDomain)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.txtSMTPUsername)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.txtSMTPPassword)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.txtSMTPServer)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(736, 302)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Local SMTP Settings"
        '
        'chkSMTPSendLocally
        '
        Me.chkSMTPSendLocally.AutoSize = True
        Me.chkSMTPSendLocally.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.COM_SMTPSendLocally", True))
        Me.chkSMTPSendLocally.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPSendLocally.Location = New System.Drawing.Point(16, 269)
        Me.chkSMTPSendLocally.Name = "chkSMTPSendLocally"
        Me.chkSMTPSendLocally.Size = New System.Drawing.Size(328, 18)
        Me.chkSMTPSendLocally.TabIndex = 10
        Me.chkSMTPSendLocally.Text = "Send Locally As The Default Mail Sending Option"
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.COM_SMTPEnableSSL", True))
        Me.chkEnableSSL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableSSL.Location = New System.Drawing.Point(17, 245)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(305, 18)
        Me.chkEnableSSL.TabIndex = 9
        Me.chkEnableSSL.Text = "Enable SSL Connections To The SMTP Server"
        '
        'chkSMTPUseLocalNetworkCredentials
        '
        Me.chkSMTPUseLocalNetworkCredentials.AutoSize = True
        Me.chkSMTPUseLocalNetworkCredentials.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.COM_SMTPUseWindowsUserCredentials", True))
        Me.chkSMTPUseLocalNetworkCredentials.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPUseLocalNetworkCredentials.Location = New System.Drawing.Point(17, 137)
        Me.chkSMTPUseLocalNetworkCredentials.Name = "chkSMTPUseLocalNetworkCredentials"
        Me.chkSMTPUseLocalNetworkCredentials.Size = New System.Drawing.Size(446, 18)
        Me.chkSMTPUseLocalNetworkCredentials.TabIndex = 5
        Me.chkSMTPUseLocalNetworkCredentials.Text = "Use Windows User Credentials to Authenticate to the SMTP Server"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(14, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 18)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "SMTP Pickup Location"
        '
        'cmdLookUpDirectoryPickUpLocation
        '
        Me.cmdLookUpDirectoryPickUpLocation.Location = New System.Drawing.Point(693, 108)
        Me.cmdLookUpDirectoryPickUpLocation.Name = "cmdLookUpDirectoryPickUpLocation"
        Me.cmdLookUpDirectoryPickUpLocation.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpDirectoryPickUpLocation.TabIndex = 4
        Me.cmdLookUpDirectoryPickUpLocation.Text = "..."
        '
        'txtSMTPIckupLocation
        '
        Me.txtSMTPIckupLocation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPPickupLocation", True))
        Me.txtSMTPIckupLocation.Location = New System.Drawing.Point(172, 109)
        Me.txtSMTPIckupLocation.Name = "txtSMTPIckupLocation"
        Me.txtSMTPIckupLocation.Size = New System.Drawing.Size(522, 22)
        Me.txtSMTPIckupLocation.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(15, 85)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(151, 18)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "SMTP Delivery Method"
        '
        'ddSMTPDeliveryMethod
        '
        Me.ddSMTPDeliveryMethod.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.COM_SMTPDeliveryMethod", True))
        Me.ddSMTPDeliveryMethod.DataSource = Me.dsSMTPDeliveryMethod
        Me.ddSMTPDeliveryMethod.DisplayMember = "Table1.DeliveryMethodDescr"
        Me.ddSMTPDeliveryMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSMTPDeliveryMethod.FormattingEnabled = True
        Me.ddSMTPDeliveryMethod.Location = New System.Drawing.Point(172, 81)
        Me.ddSMTPDeliveryMethod.Name = "ddSMTPDeliveryMethod"
        Me.ddSMTPDeliveryMethod.Size = New System.Drawing.Size(548, 22)
        Me.ddSMTPDeliveryMethod.TabIndex = 2
        Me.ddSMTPDeliveryMethod.ValueMember = "Table1.DeliveryMethod"
        '
        'dsSMTPDeliveryMethod
        '
        Me.dsSMTPDeliveryMethod.DataSetName = "NewDataSet"
        Me.dsSMTPDeliveryMethod.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "DeliveryMethod"
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn1.DefaultValue = 0
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "DeliveryMethodDescr"
        Me.DataColumn2.DefaultValue = ""
        '
        'txtSMTPPOrt
        '
        Me.txtSMTPPOrt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPPort", True))
        Me.txtSMTPPOrt.Location = New System.Drawing.Point(172, 53)
        Me.txtSMTPPOrt.Name = "txtSMTPPOrt"
        Me.txtSMTPPOrt.Size = New System.Drawing.Size(72, 22)
        Me.txtSMTPPOrt.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(14, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(151, 18)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "SMTP Port"
        '
        'txtSMTPDomain
        '
        Me.txtSMTPDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPDomain", True))
        Me.txtSMTPDomain.Location = New System.Drawing.Point(172, 217)
        Me.txtSMTPDomain.Name = "txtSMTPDomain"
        Me.txtSMTPDomain.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPDomain.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(14, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(151, 18)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "SMTP Domain"
        '
        'txtSMTPUsername
        '
        Me.txtSMTPUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPUsername", True))
        Me.txtSMTPUsername.Location = New System.Drawing.Point(172, 161)
        Me.txtSMTPUsername.Name = "txtSMTPUsername"
        Me.txtSMTPUsername.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPUsername.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(14, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(151, 18)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "SMTP Username"
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPPassword", True))
        Me.txtSMTPPassword.Location = New System.Drawing.Point(172, 189)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPassword.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPPassword.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(14, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(151, 18)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "SMTP Password"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_SMTPServer", True))
        Me.txtSMTPServer.Location = New System.Drawing.Point(172, 24)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(548, 22)
        Me.txtSMTPServer.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(14, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 18)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "SMTP Server"
        '
        'txtEmailDefault
        '
        Me.txtEmailDefault.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtEmailDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.COM_DefaultHTMLMessage", True))
        Me.txtEmailDefault.Location = New System.Drawing.Point(16, 340)
        Me.txtEmailDefault.Multiline = True
        Me.txtEmailDefault.Name = "txtEmailDefault"
        Me.txtEmailDefault.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmailDefault.Size = New System.Drawing.Size(813, 222)
        Me.txtEmailDefault.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(14, 321)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(520, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Default Mass Communications HTML Email Template"
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.chkCardOnFileEnabled)
        Me.TabPage5.Controls.Add(Me.GroupBox15)
        Me.TabPage5.Controls.Add(Me.chkARBEnabled)
        Me.TabPage5.Controls.Add(Me.chkHideCCNum)
        Me.TabPage5.Controls.Add(Me.lnkCCGateway)
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.grpPayPal)
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Controls.Add(Me.grpTPN)
        Me.TabPage5.Controls.Add(Me.lblCardOnFileDisabledOverlay)
        Me.TabPage5.Controls.Add(Me.lblArbDisabledOverlay)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(835, 505)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Credit Card Processing"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'chkCardOnFileEnabled
        '
        Me.chkCardOnFileEnabled.AutoSize = True
        Me.chkCardOnFileEnabled.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CardOnFileEnabled", True))
        Me.chkCardOnFileEnabled.Location = New System.Drawing.Point(12, 79)
        Me.chkCardOnFileEnabled.Name = "chkCardOnFileEnabled"
        Me.chkCardOnFileEnabled.Size = New System.Drawing.Size(199, 18)
        Me.chkCardOnFileEnabled.TabIndex = 8
        Me.chkCardOnFileEnabled.Text = "Saved Card on File Enabled"
        Me.chkCardOnFileEnabled.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.dtArbRecoveryTo)
        Me.GroupBox15.Controls.Add(Me.lblArbRecoveryTo)
        Me.GroupBox15.Controls.Add(Me.dtArbRecoveryFrom)
        Me.GroupBox15.Controls.Add(Me.lblArbRecoveryFrom)
        Me.GroupBox15.Controls.Add(Me.cmdRecoverArb)
        Me.GroupBox15.Controls.Add(Me.txtSilentPostMessage)
        Me.GroupBox15.Controls.Add(Me.txtSilentPostURL)
        Me.GroupBox15.Controls.Add(Me.Label65)
        Me.GroupBox15.Location = New System.Drawing.Point(8, 130)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(739, 142)
        Me.GroupBox15.TabIndex = 7
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "ARB"
        '
        'dtArbRecoveryTo
        '
        Me.dtArbRecoveryTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtArbRecoveryTo.Location = New System.Drawing.Point(396, 113)
        Me.dtArbRecoveryTo.Name = "dtArbRecoveryTo"
        Me.dtArbRecoveryTo.Size = New System.Drawing.Size(144, 22)
        Me.dtArbRecoveryTo.TabIndex = 14
        '
        'lblArbRecoveryTo
        '
        Me.lblArbRecoveryTo.AutoSize = True
        Me.lblArbRecoveryTo.Location = New System.Drawing.Point(365, 118)
        Me.lblArbRecoveryTo.Name = "lblArbRecoveryTo"
        Me.lblArbRecoveryTo.Size = New System.Drawing.Size(26, 14)
        Me.lblArbRecoveryTo.TabIndex = 13
        Me.lblArbRecoveryTo.Text = "To:"
        '
        'dtArbRecoveryFrom
        '
        Me.dtArbRecoveryFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtArbRecoveryFrom.Location = New System.Drawing.Point(214, 113)
        Me.dtArbRecoveryFrom.Name = "dtArbRecoveryFrom"
        Me.dtArbRecoveryFrom.Size = New System.Drawing.Size(144, 22)
        Me.dtArbRecoveryFrom.TabIndex = 12
        '
        'lblArbRecoveryFrom
        '
        Me.lblArbRecoveryFrom.AutoSize = True
        Me.lblArbRecoveryFrom.Location = New System.Drawing.Point(153, 118)
        Me.lblArbRecoveryFrom.Name = "lblArbRecoveryFrom"
        Me.lblArbRecoveryFrom.Size = New System.Drawing.Size(43, 14)
        Me.lblArbRecoveryFrom.TabIndex = 11
        Me.lblArbRecoveryFrom.Text = "From:"
        '
        'cmdRecoverArb
        '
        Me.cmdRecoverArb.Location = New System.Drawing.Point(12, 113)
        Me.cmdRecoverArb.Name = "cmdRecoverArb"
        Me.cmdRecoverArb.Size = New System.Drawing.Size(125, 29)
        Me.cmdRecoverArb.TabIndex = 10
        Me.cmdRecoverArb.Text = "Recover ARB"
        Me.ToolTip1.SetToolTip(Me.cmdRecoverArb, "Look for missing ARB transactions on the Credit Card gateway(s) and attempt to pr" &
        "ocess them.")
        Me.cmdRecoverArb.UseVisualStyleBackColor = True
        '
        'txtSilentPostMessage
        '
        Me.txtSilentPostMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSilentPostMessage.BackColor = System.Drawing.SystemColors.Info
        Me.txtSilentPostMessage.Location = New System.Drawing.Point(12, 21)
        Me.txtSilentPostMessage.Multiline = True
        Me.txtSilentPostMessage.Name = "txtSilentPostMessage"
        Me.txtSilentPostMessage.ReadOnly = True
        Me.txtSilentPostMessage.Size = New System.Drawing.Size(721, 51)
        Me.txtSilentPostMessage.TabIndex = 2
        Me.txtSilentPostMessage.Text = resources.GetString("txtSilentPostMessage.Text")
        '
        'txtSilentPostURL
        '
        Me.txtSilentPostURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSilentPostURL.Location = New System.Drawing.Point(219, 81)
        Me.txtSilentPostURL.Name = "txtSilentPostURL"
        Me.txtSilentPostURL.ReadOnly = True
        Me.txtSilentPostURL.Size = New System.Drawing.Size(514, 22)
        Me.txtSilentPostURL.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(16, 84)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(197, 14)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Authorize.Net Silent Post URL:"
        '
        'chkARBEnabled
        '
        Me.chkARBEnabled.AutoSize = True
        Me.chkARBEnabled.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.ARBEnabled", True))
        Me.chkARBEnabled.Location = New System.Drawing.Point(12, 106)
        Me.chkARBEnabled.Name = "chkARBEnabled"
        Me.chkARBEnabled.Size = New System.Drawing.Size(105, 18)
        Me.chkARBEnabled.TabIndex = 6
        Me.chkARBEnabled.Text = "ARB Enabled"
        Me.chkARBEnabled.UseVisualStyleBackColor = True
        '
        'chkHideCCNum
        '
        Me.chkHideCCNum.AutoSize = True
        Me.chkHideCCNum.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.CC_HideCCNum", True))
        Me.chkHideCCNum.Location = New System.Drawing.Point(212, 106)
        Me.chkHideCCNum.Name = "chkHideCCNum"
        Me.chkHideCCNum.Size = New System.Drawing.Size(314, 18)
        Me.chkHideCCNum.TabIndex = 5
        Me.chkHideCCNum.Text = "Hide Credit Card Numbers in Belbenix Connect"
        Me.chkHideCCNum.UseVisualStyleBackColor = True
        Me.chkHideCCNum.Visible = False
        '
        'lnkCCGateway
        '
        Me.lnkCCGateway.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCCGateway.AutoSize = True
        Me.lnkCCGateway.Location = New System.Drawing.Point(532, 37)
        Me.lnkCCGateway.Name = "lnkCCGateway"
        Me.lnkCCGateway.Size = New System.Drawing.Size(209, 14)
        Me.lnkCCGateway.TabIndex = 4
        Me.lnkCCGateway.TabStop = True
        Me.lnkCCGateway.Text = "Edit/View Credit Card Gateways"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtAuthNetPassword)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.txtAuthNetTranKey)
        Me.GroupBox12.Controls.Add(Me.Label58)
        Me.GroupBox12.Controls.Add(Me.txtAuthNetUsername)
    End Sub

End Class
