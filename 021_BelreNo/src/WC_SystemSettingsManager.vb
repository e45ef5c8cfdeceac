' Loads and stores system-wide settings held in the Settings table, moving them between that table
' and a WC_SystemSettings object. Insert, Update and Delete each build a complete SQL statement as
' text from the object's properties and hand it to a WC_Data instance. Save sends a whole list of
' objects through those three methods on one shared connection and transaction, choosing each call
' from the object's ObjectCollectionState. On the read side, GetSettingsList and GetSystemSettings
' select a single row and pass it to MapDataReaderToObject, which copies whichever known columns
' the reader contains. GetAnnonymousProfileID and GetDefaultPaymentTypeID are shortcuts that
' reload the settings row and return one value from it.
Imports WelviNo

Partial Public Class WC_SystemSettingsManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Adds one Settings row built from obj and writes the key returned by ExecuteInsertCommand
    ''' into obj.ID, which Update and Delete later put in their Where clauses. Pass
    ''' TransactionConnection and TransactionObject to run the insert inside a caller's transaction,
    ''' as Save does; leave both out for a standalone insert.
    ''' </summary>
    Public Sub Insert(obj As WC_SystemSettings, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            ' Lists 71 columns, and the VALUES list must follow them position by position, so a
            ' column added or moved in one list must be matched in the other. For example,
            ' COM_SMTPPort is the 25th column and takes the 25th value. String properties go
            ' through GetStringSQLValue, flags through GetBooleanSQLValue and the lock-out date
            ' through GetDateSQLValue. Numeric properties are appended unquoted with ToString, so
            ' a port of 587 becomes the bare text 587. ID is not listed because its value comes
            ' back from the insert.
            Dim strSQL As String = _
                "Insert Into Settings(" & _
                  "TaskOverDueFontColor, " & _
                  "TaskOverDueBackColor, " & _
                  "TaskMustConfirmFontColor, " & _
                  "TaskMustConfirmBackColor, " & _
                  "Fax_Username, " & _
                  "Fax_Password, " & _
                  "Revenue_DefaultInvoiceReportPath_Menu, " & _
                  "Revenue_DefaultInvoiceReportPath_Browser, " & _
                  "Revenue_DefaultStatementPath_Tran, " & _
                  "Revenue_DefaultStatementPath_Menu, " & _
                  "Sales_ProspectProtection, " & _
                  "TPN_VendorCode, " & _
                  "TPN_Password, " & _
                  "TPN_EncryptionKey, " & _
                  "CC_AcceptMC, " & _
                  "CC_AcceptVisa, " & _
                  "CC_AcceptDisc, " & _
                  "CC_AcceptAmex, " & _
                  "Event_CommunityRequestEmail, " & _
                  "COM_DefaultHTMLMessage, " & _
                  "COM_SMTPServer, " & _
                  "COM_SMTPUsername, " & _
                  "COM_SMTPPassword, " & _
                  "COM_SMTPDomain, " & _
                  "COM_SMTPPort, " & _
                  "COM_SMTPDeliveryMethod, " & _
                  "COM_SMTPPickUpLocation, " & _
                  "COM_SMTPUseWindowsUserCredentials, " & _
                  "COM_SMTPEnableSSL, " & _
                  "COM_SMTPTimeout, " & _
                  "COM_SMTPSendLocally, " & _
                  "AUDIT_Profile, " & _
                  "AUDIT_Billing, " & _
                  "AUDIT_Invoice, " & _
                  "AUDIT_Payment, " & _
                  "AUDIT_Adjustment, " & _
                  "AUDIT_SalesOpportunity, " & _
                  "AUDIT_Tasks, " & _
                  "AUDIT_Affiliation, " & _
                  "QB_ApplicationDirectory, " & _
                  "QB_CompanyFile, " & _
                  "PayPal_Username, " & _
                  "PayPal_IPAddress, " & _
                  "WebContent_ApprovalRole, " & _
                  "WebContent_RequireApproval, " & _
                  "Revenue_AnnonymousProfileID, " & _
                  "Revenue_DefaultPaymentTypeID, " & _
                  "Revenue_CCProcessMethod, " & _
                  "ET_Username, " & _
                  "ET_Password, " & _
                  "ET_EntityID, " & _
                  "ET_FTPUsername, " & _
                  "ET_FTPPassword, " & _
                  "AFFINITY_AffCodeTypeID, " & _
                  "Affinity_ContentTypeID, " & _
                  "CapWiz_Username, " & _
                  "CapWiz_Password, " & _
                  "CapWiz_ClientID, " & _
                  "AuthNet_Username, " & _
                  "AuthNet_Password, " & _
                  "AuthNet_TranKey, " & _
                  "MDGP_ConnectionString, " & _
                  "ZIP_EnableLookup, " & _
                  "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions, " & _
                  "Revenue_LockOutTransactionDates, " & _
                  "Revenue_TransactionLockOutDate, " & _
                  "SEO_DisableLegacyURLRedirects, " & _
                  "CC_HideCCNum, " & _
                  "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut, " & _
                  "ConstantContact_Username, " & _
                  "ConstantContact_Password" & _
                  ")" & _
                  "VALUES(" & _
                  WC_Data.GetStringSQLValue(obj.TaskOverDueFontColor) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TaskOverDueBackColor) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TaskMustConfirmFontColor) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TaskMustConfirmBackColor) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Fax_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Fax_Password) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Revenue_DefaultInvoiceReportPath_Menu) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Revenue_DefaultInvoiceReportPath_Browser) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Revenue_DefaultStatementPath_Tran) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Revenue_DefaultStatementPath_Menu) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Sales_ProspectProtection) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TPN_VendorCode) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TPN_Password) & ", " & _
                  WC_Data.GetStringSQLValue(obj.TPN_EncryptionKey) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.CC_AcceptMC) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.CC_AcceptVisa) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.CC_AcceptDisc) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.CC_AcceptAmex) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Event_CommunityRequestEmail) & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_DefaultHTMLMessage) & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_SMTPServer) & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_SMTPUsername) & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_SMTPPassword) & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_SMTPDomain) & ", " & _
                  obj.COM_SMTPPort.ToString & ", " & _
                  obj.COM_SMTPDeliveryMethod.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.COM_SMTPPickUpLocation) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.COM_SMTPUseWindowsUserCredentials) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.COM_SMTPEnableSSL) & ", " & _
                  obj.COM_SMTPTimeout.ToString & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.COM_SMTPSendLocally) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Profile) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Billing) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Invoice) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Payment) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Adjustment) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_SalesOpportunity) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Tasks) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.AUDIT_Affiliation) & ", " & _
                  WC_Data.GetStringSQLValue(obj.QB_ApplicationDirectory) & ", " & _
                  WC_Data.GetStringSQLValue(obj.QB_CompanyFile) & ", " & _
                  WC_Data.GetStringSQLValue(obj.PayPal_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.PayPal_IPAddress) & ", " & _
                  obj.WebContent_ApprovalRole.ToString & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.WebContent_RequireApproval) & ", " & _
                  obj.Revenue_AnnonymousProfileID.ToString & ", " & _
                  obj.Revenue_DefaultPaymentTypeID.ToString & ", " & _
                  obj.Revenue_CCProcessMethod.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.ET_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.ET_Password) & ", " & _
                  obj.ET_EntityID.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.ET_FTPUsername) & ", " & _
                  WC_Data.GetStringSQLValue(obj.ET_FTPPassword) & ", " & _
                  obj.AFFINITY_AffCodeTypeID.ToString & ", " & _
                  obj.Affinity_ContentTypeID.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.CapWiz_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.CapWiz_Password) & ", " & _
                  WC_Data.GetStringSQLValue(obj.CapWiz_ClientID) & ", " & _
                  WC_Data.GetStringSQLValue(obj.AuthNet_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.AuthNet_Password) & ", " & _
                  WC_Data.GetStringSQLValue(obj.AuthNet_TranKey) & ", " & _
                  WC_Data.GetStringSQLValue(obj.MDGP_ConnectionString) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.ZIP_EnableLookup) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Revenue_LockOutTransactionDates) & ", " & _
                  WC_Data.GetDateSQLValue(obj.Revenue_TransactionLockOutDate) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.SEO_DisableLegacyURLRedirects) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.CC_HideCCNum) & ", " & _
                  WC_Data.GetBooleanSQLValue(obj.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut) & ", " & _
                  WC_Data.GetStringSQLValue(obj.ConstantContact_Username) & ", " & _
                  WC_Data.GetStringSQLValue(obj.ConstantContact_Password) & ")"

            ' A new data access object is created for each call; when a transaction is passed in,
            ' the connection it uses is the one supplied by the caller.
            Dim DataAccessLayer As New WC_Data("")
            ' Only the connection is tested. A caller that passes a connection but no transaction
            ' still takes the three-argument path, with Nothing as the transaction.
            If TransactionConnection IsNot Nothing Then
                ' Inside Save this runs on Save's open connection and transaction, so the row
                ' commits or rolls back together with the rest of the batch.
                obj.ID = DataAccessLayer.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                ' Standalone path: the single-argument overload is used, and WC_Data deals with
                ' the connection itself.
                obj.ID = DataAccessLayer.ExecuteInsertCommand(strSQL)
            End If
            DataAccessLayer.Dispose()

            '==================== DO NOT REMOVE ==========================
            'Make sure you set the ID after the execute is called
            '=============================================================

        Catch ex As Exception
            ' Errors are passed on to the caller. Inside Save, this moves control to its rollback
            ' branch.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Overwrites all 71 data columns of the row whose ID equals obj.ID with the object's current
    ''' values, whether or not each one changed. It does not check ObjectCollectionState; choosing
    ''' between Insert and Update is left to Save or the caller. The transaction parameters work the
    ''' same way as in Insert.
    ''' </summary>
    Public Sub Update(obj As WC_SystemSettings, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            ' Uses the same per-type conversions as Insert, so a property's SQL form is identical
            ' in both statements. The Where clause uses only obj.ID: an ID of 3 ends the text with
            ' " Where ID = 3". An ID that matches no row makes the statement change nothing.
            Dim strSQL As String = "Update Settings Set " & _
                "TaskOverDueFontColor = " & WC_Data.GetStringSQLValue(obj.TaskOverDueFontColor) & ", " & _
                "TaskOverDueBackColor = " & WC_Data.GetStringSQLValue(obj.TaskOverDueBackColor) & ", " & _
                "TaskMustConfirmFontColor = " & WC_Data.GetStringSQLValue(obj.TaskMustConfirmFontColor) & ", " & _
                "TaskMustConfirmBackColor = " & WC_Data.GetStringSQLValue(obj.TaskMustConfirmBackColor) & ", " & _
                "Fax_Username = " & WC_Data.GetStringSQLValue(obj.Fax_Username) & ", " & _
                "Fax_Password = " & WC_Data.GetStringSQLValue(obj.Fax_Password) & ", " & _
                "Revenue_DefaultInvoiceReportPath_Menu = " & WC_Data.GetStringSQLValue(obj.Revenue_DefaultInvoiceReportPath_Menu) & ", " & _
                "Revenue_DefaultInvoiceReportPath_Browser = " & WC_Data.GetStringSQLValue(obj.Revenue_DefaultInvoiceReportPath_Browser) & ", " & _
                "Revenue_DefaultStatementPath_Tran = " & WC_Data.GetStringSQLValue(obj.Revenue_DefaultStatementPath_Tran) & ", " & _
                "Revenue_DefaultStatementPath_Menu = " & WC_Data.GetStringSQLValue(obj.Revenue_DefaultStatementPath_Menu) & ", " & _
                "Sales_ProspectProtection = " & WC_Data.GetBooleanSQLValue(obj.Sales_ProspectProtection) & ", " & _
                "TPN_VendorCode = " & WC_Data.GetStringSQLValue(obj.TPN_VendorCode) & ", " & _
                "TPN_Password = " & WC_Data.GetStringSQLValue(obj.TPN_Password) & ", " & _
                "TPN_EncryptionKey = " & WC_Data.GetStringSQLValue(obj.TPN_EncryptionKey) & ", " & _
                "CC_AcceptMC = " & WC_Data.GetBooleanSQLValue(obj.CC_AcceptMC) & ", " & _
                "CC_AcceptVisa = " & WC_Data.GetBooleanSQLValue(obj.CC_AcceptVisa) & ", " & _
                "CC_AcceptDisc = " & WC_Data.GetBooleanSQLValue(obj.CC_AcceptDisc) & ", " & _
                "CC_AcceptAmex = " & WC_Data.GetBooleanSQLValue(obj.CC_AcceptAmex) & ", " & _
                "Event_CommunityRequestEmail = " & WC_Data.GetStringSQLValue(obj.Event_CommunityRequestEmail) & ", " & _
                "COM_DefaultHTMLMessage = " & WC_Data.GetStringSQLValue(obj.COM_DefaultHTMLMessage) & ", " & _
                "COM_SMTPServer = " & WC_Data.GetStringSQLValue(obj.COM_SMTPServer) & ", " & _
                "COM_SMTPUsername = " & WC_Data.GetStringSQLValue(obj.COM_SMTPUsername) & ", " & _
                "COM_SMTPPassword = " & WC_Data.GetStringSQLValue(obj.COM_SMTPPassword) & ", " & _
                "COM_SMTPDomain = " & WC_Data.GetStringSQLValue(obj.COM_SMTPDomain) & ", " & _
                "COM_SMTPPort = " & obj.COM_SMTPPort.ToString & ", " & _
                "COM_SMTPDeliveryMethod = " & obj.COM_SMTPDeliveryMethod.ToString & ", " & _
                "COM_SMTPPickUpLocation = " & WC_Data.GetStringSQLValue(obj.COM_SMTPPickUpLocation) & ", " & _
                "COM_SMTPUseWindowsUserCredentials = " & WC_Data.GetBooleanSQLValue(obj.COM_SMTPUseWindowsUserCredentials) & ", " & _
                "COM_SMTPEnableSSL = " & WC_Data.GetBooleanSQLValue(obj.COM_SMTPEnableSSL) & ", " & _
                "COM_SMTPTimeout = " & obj.COM_SMTPTimeout.ToString & ", " & _
                "COM_SMTPSendLocally = " & WC_Data.GetBooleanSQLValue(obj.COM_SMTPSendLocally) & ", " & _
                "AUDIT_Profile = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Profile) & ", " & _
                "AUDIT_Billing = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Billing) & ", " & _
                "AUDIT_Invoice = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Invoice) & ", " & _
                "AUDIT_Payment = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Payment) & ", " & _
                "AUDIT_Adjustment = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Adjustment) & ", " & _
                "AUDIT_SalesOpportunity = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_SalesOpportunity) & ", " & _
                "AUDIT_Tasks = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Tasks) & ", " & _
                "AUDIT_Affiliation = " & WC_Data.GetBooleanSQLValue(obj.AUDIT_Affiliation) & ", " & _
                "QB_ApplicationDirectory = " & WC_Data.GetStringSQLValue(obj.QB_ApplicationDirectory) & ", " & _
                "QB_CompanyFile = " & WC_Data.GetStringSQLValue(obj.QB_CompanyFile) & ", " & _
                "PayPal_Username = " & WC_Data.GetStringSQLValue(obj.PayPal_Username) & ", " & _
                "PayPal_IPAddress = " & WC_Data.GetStringSQLValue(obj.PayPal_IPAddress) & ", " & _
                "WebContent_ApprovalRole = " & obj.WebContent_ApprovalRole.ToString & ", " & _
                "WebContent_RequireApproval = " & WC_Data.GetBooleanSQLValue(obj.WebContent_RequireApproval) & ", " & _
                "Revenue_AnnonymousProfileID = " & obj.Revenue_AnnonymousProfileID.ToString & ", " & _
                "Revenue_DefaultPaymentTypeID = " & obj.Revenue_DefaultPaymentTypeID.ToString & ", " & _
                "Revenue_CCProcessMethod = " & obj.Revenue_CCProcessMethod.ToString & ", " & _
                "ET_Username = " & WC_Data.GetStringSQLValue(obj.ET_Username) & ", " & _
                "ET_Password = " & WC_Data.GetStringSQLValue(obj.ET_Password) & ", " & _
                "ET_EntityID = " & obj.ET_EntityID.ToString & ", " & _
                "ET_FTPUsername = " & WC_Data.GetStringSQLValue(obj.ET_FTPUsername) & ", " & _
                "ET_FTPPassword = " & WC_Data.GetStringSQLValue(obj.ET_FTPPassword) & ", " & _
                "AFFINITY_AffCodeTypeID = " & obj.AFFINITY_AffCodeTypeID.ToString & ", " & _
                "Affinity_ContentTypeID = " & obj.Affinity_ContentTypeID.ToString & ", " & _
                "CapWiz_Username = " & WC_Data.GetStringSQLValue(obj.CapWiz_Username) & ", " & _
                "CapWiz_Password = " & WC_Data.GetStringSQLValue(obj.CapWiz_Password) & ", " & _
                "CapWiz_ClientID = " & WC_Data.GetStringSQLValue(obj.CapWiz_ClientID) & ", " & _
                "AuthNet_Username = " & WC_Data.GetStringSQLValue(obj.AuthNet_Username) & ", " & _
                "AuthNet_Password = " & WC_Data.GetStringSQLValue(obj.AuthNet_Password) & ", " & _
                "AuthNet_TranKey = " & WC_Data.GetStringSQLValue(obj.AuthNet_TranKey) & ", " & _
                "MDGP_ConnectionString = " & WC_Data.GetStringSQLValue(obj.MDGP_ConnectionString) & ", " & _
                "ZIP_EnableLookup = " & WC_Data.GetBooleanSQLValue(obj.ZIP_EnableLookup) & ", " & _
                "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = " & WC_Data.GetBooleanSQLValue(obj.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions) & ", " & _
                "Revenue_LockOutTransactionDates = " & WC_Data.GetBooleanSQLValue(obj.Revenue_LockOutTransactionDates) & ", " & _
                "Revenue_TransactionLockOutDate = " & WC_Data.GetDateSQLValue(obj.Revenue_TransactionLockOutDate) & ", " & _
                "SEO_DisableLegacyURLRedirects = " & WC_Data.GetBooleanSQLValue(obj.SEO_DisableLegacyURLRedirects) & ", " & _
                "CC_HideCCNum = " & WC_Data.GetBooleanSQLValue(obj.CC_HideCCNum) & ", " & _
                "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = " & WC_Data.GetBooleanSQLValue(obj.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut) & ", " & _
                "ConstantContact_Username = " & WC_Data.GetStringSQLValue(obj.ConstantContact_Username) & ", " & _
                "ConstantContact_Password = " & WC_Data.GetStringSQLValue(obj.ConstantContact_Password) & "" & _
                " Where ID = " & obj.ID.ToString()

            ' Same connection handling as Insert: a passed-in connection keeps the update inside
            ' the caller's transaction.
            Dim DataAccessLayer As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                ' Any value returned by ExecuteUpdateCommand, such as a count of affected rows, is
                ' not used here.
                DataAccessLayer.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(strSQL)
            End If
            ' The data access object is released once the update has run.
            DataAccessLayer.Dispose()

        Catch ex As Exception
            ' Errors go back to the caller, which in Save means the whole batch is rolled back.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Removes the Settings row keyed by obj.ID; no other property of obj is read.
    ''' </summary>
    Public Sub Delete(obj As WC_SystemSettings, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            ' For an object with ID 7 this produces "Delete From Settings Where ID = 7". An ID of
            ' 0 never reaches here from Save, because Save turns such objects into inserts first.
            Dim strSQL As String = "Delete From Settings Where ID = " & obj.ID.ToString()

            ' Same branching as Insert and Update: with a connection the delete joins the caller's
            ' transaction, without one it runs alone.
            Dim DataAccessLayer As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQL)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            ' Errors are rethrown so Save can roll back the batch.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Writes every pending change in objCollection as one unit of work. All inserts, updates and
    ''' deletes share one connection and one transaction, so either all take effect at the commit or
    ''' the rollback path runs. Objects are handled in list order, and Unchanged objects issue no
    ''' SQL.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_SystemSettings))

        ' One data access object owns the connection for the whole batch, and Insert, Update and
        ' Delete receive that connection as an argument.
        Dim DataAccessLayer As New WC_Data("")
        ' The connection is opened explicitly because ADO.NET needs an open connection before
        ' BeginTransaction can be called.
        DataAccessLayer.Connection.Open()
        ' ReadUncommitted is the isolation level under which reads can see rows that other
        ' transactions have changed but not yet committed.
        Dim SQLTransactionObject As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            ' A list with no items issues no statements and commits an empty transaction.
            For Each obj In objCollection
                ' An ID of 0 means the object has no row yet, so it is forced to Added whatever
                ' its flag says. For example, an object with ID 0 marked Modified is inserted
                ' rather than updated, and its ID is then filled in by Insert.
                If obj.ID = 0 Then
                    'Ensure that the screen did not try to set an ID of 0 and still flag it for edit or delete
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Dispatches on the state after the ID check. A state not listed here falls
                ' through and issues nothing.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessLayer.Connection, SQLTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, SQLTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, SQLTransactionObject)
                    ' Unchanged objects, and any other state, produce no SQL.
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
                        'Do nothing, no action was executed on this particular object
                End Select
            Next

            ' Commit runs only after every object has been processed without an exception.
            SQLTransactionObject.Commit()
            ' States are reset only after a successful commit, so after a failure each object
            ' keeps the flag that selected its action. Removed objects stay in the list and are
            ' also marked Unchanged here.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any failure in the loop or the commit hands the transaction and the exception to
            ' WC_SQLTransaction.RollBackTransaction. What happens to the exception after that is
            ' decided there.
            WC_SQLTransaction.RollBackTransaction(SQLTransactionObject, ex)
        Finally
            ' The Finally block releases the data access object on both success and failure, after
            ' the commit or the rollback.
            DataAccessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the settings as a list. Because the query asks for the top 1 row, the list holds
    ''' either one object or none.
    ''' </summary>
    Public Function GetSettingsList() As List(Of WC_SystemSettings)

        Dim objCollection As New List(Of WC_SystemSettings)
        ' Unlike the other methods, this one gets its data access object from
        ' InitializeDataAccessLayer, which comes from WC_DataManagerBase, instead of constructing
        ' WC_Data itself.
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            ' TOP 1 with no ORDER BY: if the table ever holds several rows, the one returned is
            ' whichever the server produces first.
            Dim strSQL As String = "Select top 1 * From Settings "

            ' The reader stays open until CloseDataReader. Each row must be fully mapped before
            ' the next call to Read.
            DataAccessLayer.OpenDataReader(strSQL)
            ' Read returns False at once on an empty table, so the loop body does not run.
            Do While DataAccessLayer.DataReader.Read()
                Dim obj As New WC_SystemSettings
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                ' Called after mapping, so whatever it records from the object reflects the loaded
                ' column values, not the defaults.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objCollection.Add(obj)
            Loop
            ' Closing the reader comes before the Finally block disposes the data access object.
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            ' Errors from the query or the mapping are rethrown; the Finally block still disposes
            ' the data access object.
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        ' An empty Settings table yields an empty list, not Nothing.
        Return objCollection

    End Function

    ''' <summary>
    ''' Copies one reader row into obj, one known column at a time. A column is copied only when
    ''' DataReaderHasColumn finds it in the result, so a narrower SELECT leaves the matching
    ''' properties at their current values. Being Shared, it is used by both the instance list
    ''' method and the Shared GetSystemSettings.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_SystemSettings)

        ' The same pattern repeats for every column below: check that the column exists, read it
        ' through GetDataReaderItemValue, and convert it with CType to the property's type.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            ' ID is read first so that the object carries the key that later Update and Delete
            ' calls use.
            obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("TaskOverDueFontColor", DataReader) = True Then
            obj.TaskOverDueFontColor = CType(WC_Data.GetDataReaderItemValue("TaskOverDueFontColor", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TaskOverDueBackColor", DataReader) = True Then
            obj.TaskOverDueBackColor = CType(WC_Data.GetDataReaderItemValue("TaskOverDueBackColor", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TaskMustConfirmFontColor", DataReader) = True Then
            obj.TaskMustConfirmFontColor = CType(WC_Data.GetDataReaderItemValue("TaskMustConfirmFontColor", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TaskMustConfirmBackColor", DataReader) = True Then
            obj.TaskMustConfirmBackColor = CType(WC_Data.GetDataReaderItemValue("TaskMustConfirmBackColor", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Fax_Username", DataReader) = True Then
            obj.Fax_Username = CType(WC_Data.GetDataReaderItemValue("Fax_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Fax_Password", DataReader) = True Then
            obj.Fax_Password = CType(WC_Data.GetDataReaderItemValue("Fax_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DefaultInvoiceReportPath_Menu", DataReader) = True Then
            obj.Revenue_DefaultInvoiceReportPath_Menu = CType(WC_Data.GetDataReaderItemValue("Revenue_DefaultInvoiceReportPath_Menu", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DefaultInvoiceReportPath_Browser", DataReader) = True Then
            obj.Revenue_DefaultInvoiceReportPath_Browser = CType(WC_Data.GetDataReaderItemValue("Revenue_DefaultInvoiceReportPath_Browser", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DefaultStatementPath_Tran", DataReader) = True Then
            obj.Revenue_DefaultStatementPath_Tran = CType(WC_Data.GetDataReaderItemValue("Revenue_DefaultStatementPath_Tran", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DefaultStatementPath_Menu", DataReader) = True Then
            obj.Revenue_DefaultStatementPath_Menu = CType(WC_Data.GetDataReaderItemValue("Revenue_DefaultStatementPath_Menu", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Sales_ProspectProtection", DataReader) = True Then
            ' Flags are converted straight to Boolean with CType; Insert and Update write them
            ' back through GetBooleanSQLValue.
            obj.Sales_ProspectProtection = CType(WC_Data.GetDataReaderItemValue("Sales_ProspectProtection", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("TPN_VendorCode", DataReader) = True Then
            obj.TPN_VendorCode = CType(WC_Data.GetDataReaderItemValue("TPN_VendorCode", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TPN_Password", DataReader) = True Then
            obj.TPN_Password = CType(WC_Data.GetDataReaderItemValue("TPN_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TPN_EncryptionKey", DataReader) = True Then
            obj.TPN_EncryptionKey = CType(WC_Data.GetDataReaderItemValue("TPN_EncryptionKey", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CC_AcceptMC", DataReader) = True Then
            obj.CC_AcceptMC = CType(WC_Data.GetDataReaderItemValue("CC_AcceptMC", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CC_AcceptVisa", DataReader) = True Then
            obj.CC_AcceptVisa = CType(WC_Data.GetDataReaderItemValue("CC_AcceptVisa", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CC_AcceptDisc", DataReader) = True Then
            obj.CC_AcceptDisc = CType(WC_Data.GetDataReaderItemValue("CC_AcceptDisc", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CC_AcceptAmex", DataReader) = True Then
            obj.CC_AcceptAmex = CType(WC_Data.GetDataReaderItemValue("CC_AcceptAmex", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Event_CommunityRequestEmail", DataReader) = True Then
            obj.Event_CommunityRequestEmail = CType(WC_Data.GetDataReaderItemValue("Event_CommunityRequestEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_DefaultHTMLMessage", DataReader) = True Then
            obj.COM_DefaultHTMLMessage = CType(WC_Data.GetDataReaderItemValue("COM_DefaultHTMLMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPServer", DataReader) = True Then
            obj.COM_SMTPServer = CType(WC_Data.GetDataReaderItemValue("COM_SMTPServer", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPUsername", DataReader) = True Then
            obj.COM_SMTPUsername = CType(WC_Data.GetDataReaderItemValue("COM_SMTPUsername", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPPassword", DataReader) = True Then
            obj.COM_SMTPPassword = CType(WC_Data.GetDataReaderItemValue("COM_SMTPPassword", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPDomain", DataReader) = True Then
            obj.COM_SMTPDomain = CType(WC_Data.GetDataReaderItemValue("COM_SMTPDomain", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPPort", DataReader) = True Then
            ' Port, delivery method and timeout are read as Integer; Insert and Update write them
            ' back unquoted with ToString.
            obj.COM_SMTPPort = CType(WC_Data.GetDataReaderItemValue("COM_SMTPPort", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPDeliveryMethod", DataReader) = True Then
            obj.COM_SMTPDeliveryMethod = CType(WC_Data.GetDataReaderItemValue("COM_SMTPDeliveryMethod", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPPickUpLocation", DataReader) = True Then
            obj.COM_SMTPPickUpLocation = CType(WC_Data.GetDataReaderItemValue("COM_SMTPPickUpLocation", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPUseWindowsUserCredentials", DataReader) = True Then
            obj.COM_SMTPUseWindowsUserCredentials = CType(WC_Data.GetDataReaderItemValue("COM_SMTPUseWindowsUserCredentials", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPEnableSSL", DataReader) = True Then
            obj.COM_SMTPEnableSSL = CType(WC_Data.GetDataReaderItemValue("COM_SMTPEnableSSL", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPTimeout", DataReader) = True Then
            obj.COM_SMTPTimeout = CType(WC_Data.GetDataReaderItemValue("COM_SMTPTimeout", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("COM_SMTPSendLocally", DataReader) = True Then
            obj.COM_SMTPSendLocally = CType(WC_Data.GetDataReaderItemValue("COM_SMTPSendLocally", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Profile", DataReader) = True Then
            obj.AUDIT_Profile = CType(WC_Data.GetDataReaderItemValue("AUDIT_Profile", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Billing", DataReader) = True Then
            obj.AUDIT_Billing = CType(WC_Data.GetDataReaderItemValue("AUDIT_Billing", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Invoice", DataReader) = True Then
            obj.AUDIT_Invoice = CType(WC_Data.GetDataReaderItemValue("AUDIT_Invoice", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Payment", DataReader) = True Then
            obj.AUDIT_Payment = CType(WC_Data.GetDataReaderItemValue("AUDIT_Payment", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Adjustment", DataReader) = True Then
            obj.AUDIT_Adjustment = CType(WC_Data.GetDataReaderItemValue("AUDIT_Adjustment", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_SalesOpportunity", DataReader) = True Then
            obj.AUDIT_SalesOpportunity = CType(WC_Data.GetDataReaderItemValue("AUDIT_SalesOpportunity", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Tasks", DataReader) = True Then
            obj.AUDIT_Tasks = CType(WC_Data.GetDataReaderItemValue("AUDIT_Tasks", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("AUDIT_Affiliation", DataReader) = True Then
            obj.AUDIT_Affiliation = CType(WC_Data.GetDataReaderItemValue("AUDIT_Affiliation", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("QB_ApplicationDirectory", DataReader) = True Then
            obj.QB_ApplicationDirectory = CType(WC_Data.GetDataReaderItemValue("QB_ApplicationDirectory", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("QB_CompanyFile", DataReader) = True Then
            obj.QB_CompanyFile = CType(WC_Data.GetDataReaderItemValue("QB_CompanyFile", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("PayPal_Username", DataReader) = True Then
            obj.PayPal_Username = CType(WC_Data.GetDataReaderItemValue("PayPal_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("PayPal_IPAddress", DataReader) = True Then
            obj.PayPal_IPAddress = CType(WC_Data.GetDataReaderItemValue("PayPal_IPAddress", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("WebContent_ApprovalRole", DataReader) = True Then
            obj.WebContent_ApprovalRole = CType(WC_Data.GetDataReaderItemValue("WebContent_ApprovalRole", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("WebContent_RequireApproval", DataReader) = True Then
            obj.WebContent_RequireApproval = CType(WC_Data.GetDataReaderItemValue("WebContent_RequireApproval", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_AnnonymousProfileID", DataReader) = True Then
            obj.Revenue_AnnonymousProfileID = CType(WC_Data.GetDataReaderItemValue("Revenue_AnnonymousProfileID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DefaultPaymentTypeID", DataReader) = True Then
            obj.Revenue_DefaultPaymentTypeID = CType(WC_Data.GetDataReaderItemValue("Revenue_DefaultPaymentTypeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_CCProcessMethod", DataReader) = True Then
            obj.Revenue_CCProcessMethod = CType(WC_Data.GetDataReaderItemValue("Revenue_CCProcessMethod", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ET_Username", DataReader) = True Then
            obj.ET_Username = CType(WC_Data.GetDataReaderItemValue("ET_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ET_Password", DataReader) = True Then
            obj.ET_Password = CType(WC_Data.GetDataReaderItemValue("ET_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ET_EntityID", DataReader) = True Then
            obj.ET_EntityID = CType(WC_Data.GetDataReaderItemValue("ET_EntityID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ET_FTPUsername", DataReader) = True Then
            obj.ET_FTPUsername = CType(WC_Data.GetDataReaderItemValue("ET_FTPUsername", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ET_FTPPassword", DataReader) = True Then
            obj.ET_FTPPassword = CType(WC_Data.GetDataReaderItemValue("ET_FTPPassword", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AFFINITY_AffCodeTypeID", DataReader) = True Then
            obj.AFFINITY_AffCodeTypeID = CType(WC_Data.GetDataReaderItemValue("AFFINITY_AffCodeTypeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("Affinity_ContentTypeID", DataReader) = True Then
            obj.Affinity_ContentTypeID = CType(WC_Data.GetDataReaderItemValue("Affinity_ContentTypeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("CapWiz_Username", DataReader) = True Then
            obj.CapWiz_Username = CType(WC_Data.GetDataReaderItemValue("CapWiz_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CapWiz_Password", DataReader) = True Then
            obj.CapWiz_Password = CType(WC_Data.GetDataReaderItemValue("CapWiz_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CapWiz_ClientID", DataReader) = True Then
            obj.CapWiz_ClientID = CType(WC_Data.GetDataReaderItemValue("CapWiz_ClientID", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AuthNet_Username", DataReader) = True Then
            obj.AuthNet_Username = CType(WC_Data.GetDataReaderItemValue("AuthNet_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AuthNet_Password", DataReader) = True Then
            obj.AuthNet_Password = CType(WC_Data.GetDataReaderItemValue("AuthNet_Password", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AuthNet_TranKey", DataReader) = True Then
            obj.AuthNet_TranKey = CType(WC_Data.GetDataReaderItemValue("AuthNet_TranKey", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MDGP_ConnectionString", DataReader) = True Then
            obj.MDGP_ConnectionString = CType(WC_Data.GetDataReaderItemValue("MDGP_ConnectionString", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ZIP_EnableLookup", DataReader) = True Then
            obj.ZIP_EnableLookup = CType(WC_Data.GetDataReaderItemValue("ZIP_EnableLookup", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", DataReader) = True Then
            obj.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = CType(WC_Data.GetDataReaderItemValue("Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_LockOutTransactionDates", DataReader) = True Then
            obj.Revenue_LockOutTransactionDates = CType(WC_Data.GetDataReaderItemValue("Revenue_LockOutTransactionDates", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_TransactionLockOutDate", DataReader) = True Then
            ' The lock-out date is converted to Date here and written back through GetDateSQLValue
            ' in Insert and Update.
            obj.Revenue_TransactionLockOutDate = CType(WC_Data.GetDataReaderItemValue("Revenue_TransactionLockOutDate", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("SEO_DisableLegacyURLRedirects", DataReader) = True Then
            obj.SEO_DisableLegacyURLRedirects = CType(WC_Data.GetDataReaderItemValue("SEO_DisableLegacyURLRedirects", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CC_HideCCNum", DataReader) = True Then
            obj.CC_HideCCNum = CType(WC_Data.GetDataReaderItemValue("CC_HideCCNum", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut", DataReader) = True Then
            obj.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = CType(WC_Data.GetDataReaderItemValue("Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ConstantContact_Username", DataReader) = True Then
            obj.ConstantContact_Username = CType(WC_Data.GetDataReaderItemValue("ConstantContact_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ConstantContact_Password", DataReader) = True Then
            obj.ConstantContact_Password = CType(WC_Data.GetDataReaderItemValue("ConstantContact_Password", DataReader), String)
        End If

        ' Insert and Update do not include this column or the three that follow, so these values
        ' come only from the database. Here the value is first turned into a String and then into
        ' a Boolean with the usual Visual Basic string conversion. For example, "True" gives True,
        ' "False" gives False, "1" gives True and "0" gives False.
        If WC_Data.DataReaderHasColumn("ARBEnabled", DataReader) = True Then
            obj.ARBEnabled = CType(CType(WC_Data.GetDataReaderItemValue("ARBEnabled", DataReader), String), Boolean)
        End If
        ' Same two-step conversion as ARBEnabled: the value passes through a String before it
        ' becomes a Boolean.
        If WC_Data.DataReaderHasColumn("CardOnFileEnabled", DataReader) = True Then
            obj.CardOnFileEnabled = CType(CType(WC_Data.GetDataReaderItemValue("CardOnFileEnabled", DataReader), String), Boolean)
        End If

        ' The MailChimp values are loaded when their columns exist, but neither is written by
        ' Insert or Update.
        If WC_Data.DataReaderHasColumn("MailChimp_Username", DataReader) = True Then
            obj.MailChimp_Username = CType(WC_Data.GetDataReaderItemValue("MailChimp_Username", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MailChimp_APIKey", DataReader) = True Then
            obj.MailChimp_APIKey = CType(WC_Data.GetDataReaderItemValue("MailChimp_APIKey", DataReader), String)
        End If

    End Sub

    ''' <summary>
    ''' Shared helper that returns the settings as one object, without the caller needing a manager
    ''' instance. If the table is empty, the object comes back with the defaults a new
    ''' WC_SystemSettings has.
    ''' </summary>
    Public Shared Function GetSystemSettings() As WC_SystemSettings

        Dim obj As New WC_SystemSettings
        ' A new WC_Data is constructed directly here, because a Shared method cannot call the
        ' instance InitializeDataAccessLayer.
        Dim DataAccessLayer As New WC_Data("")

        Try
            Dim strSQL As String = "Select top 1 * From Settings "

            DataAccessLayer.OpenDataReader(strSQL)
            ' Because of TOP 1 the loop runs at most once, and each pass maps onto the same obj
            ' instead of adding a new one.
            Do While DataAccessLayer.DataReader.Read()
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                ' Records the loaded values in the same way as GetSettingsList does.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            ' The exception is rethrown after the Finally block has disposed the data access
            ' object.
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        ' Whenever this method returns, the result is a real object, never Nothing.
        Return obj

    End Function

    ''' <summary>
    ''' Each call runs the full settings query through GetSystemSettings. Two calls therefore mean
    ''' two round trips to the database.
    ''' </summary>
    Public Shared Function GetAnnonymousProfileID() As Integer

        Dim objSettings As WC_SystemSettings = GetSystemSettings()
        ' On an empty Settings table this returns the default value of a new WC_SystemSettings.
        Return objSettings.Revenue_AnnonymousProfileID

    End Function

    ''' <summary>
    ''' Like GetAnnonymousProfileID, this reloads the whole settings row on every call to read a
    ''' single value.
    ''' </summary>
    Public Shared Function GetDefaultPaymentTypeID() As Integer

        Dim objSettings As WC_SystemSettings = GetSystemSettings()
        ' Reads the value exactly as MapDataReaderToObject loaded it from
        ' Revenue_DefaultPaymentTypeID.
        Return objSettings.Revenue_DefaultPaymentTypeID

    End Function

End Class
