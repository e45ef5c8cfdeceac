' Completes the typed DataSet dsSettings where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsSettings

    ''' <summary>
    ''' The one table of this DataSet. InitClass sets it, InitVars sets it again after Clone, and
    ''' the Settings property hands it out.
    ''' </summary>
    Private tableSettings As SettingsDataTable

    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit wrap the schema setup, following DataSet's ISupportInitialize
        ' handling, so work deferred during initialization runs once, after InitClass has added
        ' the table.
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsSettings"
        ' An empty Prefix writes this DataSet's XML elements without a namespace prefix, while the
        ' Namespace below still applies.
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSettings.xsd"
        ' With EnforceConstraints on, each added or changed row is checked against unique and
        ' foreign-key constraints at once, and a breach throws ConstraintException. Setting it to
        ' False defers the checks until it is set back to True, when they all run.
        Me.EnforceConstraints = True
        ' The table is fully built by its own constructor before it is added, so it already
        ' carries the name Settings that InitVars later looks up.
        Me.tableSettings = New SettingsDataTable()
        MyBase.Tables.Add(Me.tableSettings)
    End Sub

    ''' <summary>
    ''' Hidden from the property grid. DesignerSerializationVisibility.Content makes a designer
    ''' serialize the table's contents rather than assign the property, which has no setter.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Settings() As SettingsDataTable
        Get
            ' Returns the field rather than a lookup in Tables, so it keeps returning a table that
            ' was removed from Tables until InitVars runs again.
            Return Me.tableSettings
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' MyBase.Clone copies the schema, not the rows, and creates the copy as dsSettings, so the
        ' CType holds. InitVars then repoints the copy's field at the copy's own table.
        Dim cln As dsSettings = CType(MyBase.Clone, dsSettings)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        ' Returns Nothing when the DataSet holds no table named Settings. Throws
        ' InvalidCastException when the table of that name is of another class.
        Me.tableSettings = CType(MyBase.Tables("Settings"), SettingsDataTable)
        ' The table's own InitVars is called only when a Settings table was found, so a DataSet
        ' without one leaves the field as Nothing instead of failing here.
        If (Not (Me.tableSettings) Is Nothing) Then
            Me.tableSettings.InitVars()
        End If
    End Sub

    Partial Public Class SettingsDataTable
        ''' <summary>
        ''' Eighty-five cached DataColumn fields, one per column. Each XColumn property returns its
        ''' field as it stands, so it gives Nothing until that field has been assigned. The row
        ''' members pass these column objects to the row indexer and to IsNull.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        Private columnTaskOverDueFontColor As Global.System.Data.DataColumn
        Private columnTaskOverDueBackColor As Global.System.Data.DataColumn
        Private columnTaskMustConfirmFontColor As Global.System.Data.DataColumn
        Private columnTaskMustConfirmBackColor As Global.System.Data.DataColumn
        Private columnFax_Username As Global.System.Data.DataColumn
        Private columnFax_Password As Global.System.Data.DataColumn
        Private columnRevenue_DefaultInvoiceReportPath_Menu As Global.System.Data.DataColumn
        Private columnRevenue_DefaultInvoiceReportPath_Browser As Global.System.Data.DataColumn
        Private columnRevenue_DefaultStatementPath_Tran As Global.System.Data.DataColumn
        Private columnRevenue_DefaultStatementPath_Menu As Global.System.Data.DataColumn
        Private columnSales_ProspectProtection As Global.System.Data.DataColumn
        Private columnTPN_VendorCode As Global.System.Data.DataColumn
        Private columnTPN_Password As Global.System.Data.DataColumn
        Private columnTPN_EncryptionKey As Global.System.Data.DataColumn
        Private columnCC_AcceptMC As Global.System.Data.DataColumn
        Private columnCC_AcceptVisa As Global.System.Data.DataColumn
        Private columnCC_AcceptDisc As Global.System.Data.DataColumn
        Private columnCC_AcceptAmex As Global.System.Data.DataColumn
        Private columnEvent_CommunityRequestEmail As Global.System.Data.DataColumn
        Private columnCOM_DefaultHTMLMessage As Global.System.Data.DataColumn
        Private columnCOM_SMTPServer As Global.System.Data.DataColumn
        Private columnCOM_SMTPUsername As Global.System.Data.DataColumn
        Private columnCOM_SMTPPassword As Global.System.Data.DataColumn
        Private columnCOM_SMTPDomain As Global.System.Data.DataColumn
        Private columnCOM_SMTPPort As Global.System.Data.DataColumn
        Private columnCOM_SMTPDeliveryMethod As Global.System.Data.DataColumn
        Private columnCOM_SMTPPickupLocation As Global.System.Data.DataColumn
        Private columnCOM_SMTPUseWindowsUserCredentials As Global.System.Data.DataColumn
        Private columnCOM_SMTPEnableSSL As Global.System.Data.DataColumn
        Private columnCOM_SMTPTimeout As Global.System.Data.DataColumn
        Private columnCOM_SMTPSendLocally As Global.System.Data.DataColumn
        Private columnAUDIT_Profile As Global.System.Data.DataColumn
        Private columnAUDIT_Billing As Global.System.Data.DataColumn
        Private columnAUDIT_Invoice As Global.System.Data.DataColumn
        Private columnAUDIT_Payment As Global.System.Data.DataColumn
        Private columnAUDIT_Adjustment As Global.System.Data.DataColumn
        Private columnAUDIT_SalesOpportunity As Global.System.Data.DataColumn
        Private columnAUDIT_Tasks As Global.System.Data.DataColumn
        Private columnAUDIT_Affiliation As Global.System.Data.DataColumn
        Private columnQB_ApplicationDirectory As Global.System.Data.DataColumn
        Private columnQB_CompanyFile As Global.System.Data.DataColumn
        Private columnPayPal_Username As Global.System.Data.DataColumn
        Private columnPayPal_IPAddress As Global.System.Data.DataColumn
        Private columnWebContent_ApprovalRole As Global.System.Data.DataColumn
        Private columnWebContent_RequireApproval As Global.System.Data.DataColumn
        Private columnRevenue_AnnonymousProfileID As Global.System.Data.DataColumn
        Private columnRevenue_DefaultPaymentTypeID As Global.System.Data.DataColumn
        Private columnRevenue_CCProcessMethod As Global.System.Data.DataColumn
        Private columnET_Username As Global.System.Data.DataColumn
        Private columnET_Password As Global.System.Data.DataColumn
        Private columnET_EntityID As Global.System.Data.DataColumn
        Private columnET_FTPUsername As Global.System.Data.DataColumn
        Private columnET_FTPPassword As Global.System.Data.DataColumn
        Private columnAFFINITY_AffCodeTypeID As Global.System.Data.DataColumn
        Private columnAFFINITY_ContentTypeID As Global.System.Data.DataColumn
        Private columnCapWiz_Username As Global.System.Data.DataColumn
        Private columnCapWiz_Password As Global.System.Data.DataColumn
        Private columnCapWiz_ClientID As Global.System.Data.DataColumn
        Private columnAuthNet_Username As Global.System.Data.DataColumn
        Private columnAuthNet_Password As Global.System.Data.DataColumn
        Private columnAuthNet_TranKey As Global.System.Data.DataColumn
        Private columnMDGP_ConnectionString As Global.System.Data.DataColumn
        Private columnZIP_EnableLookup As Global.System.Data.DataColumn
        Private columnRevenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions As Global.System.Data.DataColumn
        Private columnRevenue_LockOutTransactionDates As Global.System.Data.DataColumn
        Private columnRevenue_TransactionLockOutDate As Global.System.Data.DataColumn
        Private columnSEO_DisableLegacyURLRedirects As Global.System.Data.DataColumn
        Private columnCC_HideCCNum As Global.System.Data.DataColumn
        Private columnRevenue_IncludeServicePeriodStartDateAndDueDateInCloseOut As Global.System.Data.DataColumn
        Private columnCardOnFileEnabled As Global.System.Data.DataColumn
        Private columnInformz_Username As Global.System.Data.DataColumn
        Private columnInformz_Password As Global.System.Data.DataColumn
        Private columnInformz_ContactType As Global.System.Data.DataColumn
        Private columnInformz_BrandId As Global.System.Data.DataColumn
        Private columnAUDIT_EventRegistration As Global.System.Data.DataColumn
        Private columnInformz_SyncMainContacts As Global.System.Data.DataColumn
        Private columnInformz_SyncRelatedComProfiles As Global.System.Data.DataColumn
        Private columnMailChimp_Username As Global.System.Data.DataColumn
        Private columnMailChimp_APIKey As Global.System.Data.DataColumn
        Private columnMailChimp_ContactType As Global.System.Data.DataColumn
        Private columnMailChimp_SyncMainContacts As Global.System.Data.DataColumn
        Private columnMailChimp_SyncRelatedComProfiles As Global.System.Data.DataColumn
        Private columnMailChimp_AutoSyncEnabled As Global.System.Data.DataColumn
        Private columnMailChimp_AutoSyncNotifyEmail As Global.System.Data.DataColumn

        Public Sub New()
            ' The base constructor leaves the table unnamed; the name is set on the next line.
            MyBase.New()
            ' TableName is set before InitClass, so the table is already named Settings while its
            ' columns are built. dsSettings.InitVars and the XML written for the table depend on
            ' that name.
            Me.TableName = "Settings"
            ' BeginInit and EndInit on the table bracket InitClass in the same way the DataSet's
            ' constructor brackets its own setup.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                ' Unlike the by-name lookups in the other typed tables, this returns a stored
                ' DataColumn. It costs no lookup and keeps returning the same object even if the
                ' column is renamed.
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property TaskOverDueFontColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskOverDueFontColor
            End Get
        End Property

        Public ReadOnly Property TaskOverDueBackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskOverDueBackColor
            End Get
        End Property

        Public ReadOnly Property TaskMustConfirmFontColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskMustConfirmFontColor
            End Get
        End Property

        Public ReadOnly Property TaskMustConfirmBackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskMustConfirmBackColor
            End Get
        End Property

        Public ReadOnly Property Fax_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax_Username
            End Get
        End Property

        Public ReadOnly Property Fax_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax_Password
            End Get
        End Property

        Public ReadOnly Property Revenue_DefaultInvoiceReportPath_MenuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DefaultInvoiceReportPath_Menu
            End Get
        End Property

        Public ReadOnly Property Revenue_DefaultInvoiceReportPath_BrowserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DefaultInvoiceReportPath_Browser
            End Get
        End Property

        Public ReadOnly Property Revenue_DefaultStatementPath_TranColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DefaultStatementPath_Tran
            End Get
        End Property

        Public ReadOnly Property Revenue_DefaultStatementPath_MenuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DefaultStatementPath_Menu
            End Get
        End Property

        Public ReadOnly Property Sales_ProspectProtectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSales_ProspectProtection
            End Get
        End Property

        Public ReadOnly Property TPN_VendorCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPN_VendorCode
            End Get
        End Property

        Public ReadOnly Property TPN_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPN_Password
            End Get
        End Property

        Public ReadOnly Property TPN_EncryptionKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPN_EncryptionKey
            End Get
        End Property

        Public ReadOnly Property CC_AcceptMCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_AcceptMC
            End Get
        End Property

        Public ReadOnly Property CC_AcceptVisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_AcceptVisa
            End Get
        End Property

        Public ReadOnly Property CC_AcceptDiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_AcceptDisc
            End Get
        End Property

        Public ReadOnly Property CC_AcceptAmexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_AcceptAmex
            End Get
        End Property

        Public ReadOnly Property Event_CommunityRequestEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEvent_CommunityRequestEmail
            End Get
        End Property

        Public ReadOnly Property COM_DefaultHTMLMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_DefaultHTMLMessage
            End Get
        End Property

        Public ReadOnly Property COM_SMTPServerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPServer
            End Get
        End Property

        Public ReadOnly Property COM_SMTPUsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPUsername
            End Get
        End Property

        Public ReadOnly Property COM_SMTPPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPPassword
            End Get
        End Property

        Public ReadOnly Property COM_SMTPDomainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPDomain
            End Get
        End Property

        Public ReadOnly Property COM_SMTPPortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPPort
            End Get
        End Property

        Public ReadOnly Property COM_SMTPDeliveryMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPDeliveryMethod
            End Get
        End Property

        Public ReadOnly Property COM_SMTPPickupLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPPickupLocation
            End Get
        End Property

        Public ReadOnly Property COM_SMTPUseWindowsUserCredentialsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPUseWindowsUserCredentials
            End Get
        End Property

        Public ReadOnly Property COM_SMTPEnableSSLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPEnableSSL
            End Get
        End Property

        Public ReadOnly Property COM_SMTPTimeoutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPTimeout
            End Get
        End Property

        Public ReadOnly Property COM_SMTPSendLocallyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOM_SMTPSendLocally
            End Get
        End Property

        Public ReadOnly Property AUDIT_ProfileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Profile
            End Get
        End Property

        Public ReadOnly Property AUDIT_BillingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Billing
            End Get
        End Property

        Public ReadOnly Property AUDIT_InvoiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Invoice
            End Get
        End Property

        Public ReadOnly Property AUDIT_PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Payment
            End Get
        End Property

        Public ReadOnly Property AUDIT_AdjustmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Adjustment
            End Get
        End Property

        Public ReadOnly Property AUDIT_SalesOpportunityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_SalesOpportunity
            End Get
        End Property

        Public ReadOnly Property AUDIT_TasksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Tasks
            End Get
        End Property

        Public ReadOnly Property AUDIT_AffiliationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_Affiliation
            End Get
        End Property

        Public ReadOnly Property QB_ApplicationDirectoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQB_ApplicationDirectory
            End Get
        End Property

        Public ReadOnly Property QB_CompanyFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQB_CompanyFile
            End Get
        End Property

        Public ReadOnly Property PayPal_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayPal_Username
            End Get
        End Property

        Public ReadOnly Property PayPal_IPAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayPal_IPAddress
            End Get
        End Property

        Public ReadOnly Property WebContent_ApprovalRoleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebContent_ApprovalRole
            End Get
        End Property

        Public ReadOnly Property WebContent_RequireApprovalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebContent_RequireApproval
            End Get
        End Property

        Public ReadOnly Property Revenue_AnnonymousProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_AnnonymousProfileID
            End Get
        End Property

        Public ReadOnly Property Revenue_DefaultPaymentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DefaultPaymentTypeID
            End Get
        End Property

        Public ReadOnly Property Revenue_CCProcessMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_CCProcessMethod
            End Get
        End Property

        Public ReadOnly Property ET_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_Username
            End Get
        End Property

        Public ReadOnly Property ET_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_Password
            End Get
        End Property

        Public ReadOnly Property ET_EntityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_EntityID
            End Get
        End Property

        Public ReadOnly Property ET_FTPUsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_FTPUsername
            End Get
        End Property

        Public ReadOnly Property ET_FTPPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnET_FTPPassword
            End Get
        End Property

        Public ReadOnly Property AFFINITY_AffCodeTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFFINITY_AffCodeTypeID
            End Get
        End Property

        Public ReadOnly Property AFFINITY_ContentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFFINITY_ContentTypeID
            End Get
        End Property

        Public ReadOnly Property CapWiz_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapWiz_Username
            End Get
        End Property

        Public ReadOnly Property CapWiz_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapWiz_Password
            End Get
        End Property

        Public ReadOnly Property CapWiz_ClientIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapWiz_ClientID
            End Get
        End Property

        Public ReadOnly Property AuthNet_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuthNet_Username
            End Get
        End Property

        Public ReadOnly Property AuthNet_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuthNet_Password
            End Get
        End Property

        Public ReadOnly Property AuthNet_TranKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuthNet_TranKey
            End Get
        End Property

        Public ReadOnly Property MDGP_ConnectionStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMDGP_ConnectionString
            End Get
        End Property

        Public ReadOnly Property ZIP_EnableLookupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZIP_EnableLookup
            End Get
        End Property

        Public ReadOnly Property Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions
            End Get
        End Property

        Public ReadOnly Property Revenue_LockOutTransactionDatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_LockOutTransactionDates
            End Get
        End Property

        Public ReadOnly Property Revenue_TransactionLockOutDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_TransactionLockOutDate
            End Get
        End Property

        Public ReadOnly Property SEO_DisableLegacyURLRedirectsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEO_DisableLegacyURLRedirects
            End Get
        End Property

        Public ReadOnly Property CC_HideCCNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC_HideCCNum
            End Get
        End Property

        Public ReadOnly Property Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevenue_IncludeServicePeriodStartDateAndDueDateInCloseOut
            End Get
        End Property

        Public ReadOnly Property CardOnFileEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardOnFileEnabled
            End Get
        End Property

        Public ReadOnly Property Informz_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_Username
            End Get
        End Property

        Public ReadOnly Property Informz_PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_Password
            End Get
        End Property

        Public ReadOnly Property Informz_ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_ContactType
            End Get
        End Property

        Public ReadOnly Property Informz_BrandIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_BrandId
            End Get
        End Property

        Public ReadOnly Property AUDIT_EventRegistrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUDIT_EventRegistration
            End Get
        End Property

        Public ReadOnly Property Informz_SyncMainContactsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_SyncMainContacts
            End Get
        End Property

        Public ReadOnly Property Informz_SyncRelatedComProfilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInformz_SyncRelatedComProfiles
            End Get
        End Property

        Public ReadOnly Property MailChimp_UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_Username
            End Get
        End Property

        Public ReadOnly Property MailChimp_APIKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_APIKey
            End Get
        End Property

        Public ReadOnly Property MailChimp_ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_ContactType
            End Get
        End Property

        Public ReadOnly Property MailChimp_SyncMainContactsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_SyncMainContacts
            End Get
        End Property

        Public ReadOnly Property MailChimp_SyncRelatedComProfilesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_SyncRelatedComProfiles
            End Get
        End Property

        Public ReadOnly Property MailChimp_AutoSyncEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_AutoSyncEnabled
            End Get
        End Property

        Public ReadOnly Property MailChimp_AutoSyncNotifyEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailChimp_AutoSyncNotifyEmail
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in Rows, including rows marked Deleted that AcceptChanges has
                ' not yet removed. A table with one accepted row reports 1, and still 1 after that
                ' row's Delete until AcceptChanges runs. Deleting a row that is still Added
                ' removes it at once, so the count drops to 0 straight away.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SettingsRow
            Get
                ' The index runs from 0 to Count - 1, so Item(0) on an empty table throws
                ' IndexOutOfRangeException. The CType relies on each row in Rows being a
                ' SettingsRow.
                Return CType(Me.Rows(index), SettingsRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the DataTable row events. A handler receives a
        ''' SettingsRowChangeEvent holding the typed row and the DataRowAction.
        ''' </summary>
        Public Event SettingsRowChanging As SettingsRowChangeEventHandler

        Public Event SettingsRowChanged As SettingsRowChangeEventHandler

        Public Event SettingsRowDeleting As SettingsRowChangeEventHandler

        Public Event SettingsRowDeleted As SettingsRowChangeEventHandler

        Public Overloads Sub AddSettingsRow(ByVal row As SettingsRow)
            ' The row must be detached and come from this table, or Rows.Add throws
            ' ArgumentException. If a primary key is defined, a duplicate key throws
            ' ConstraintException while constraints are enforced.
            Me.Rows.Add(row)
        End Sub

        Public Function FindByID(ByVal ID As Integer) As SettingsRow
            ' Rows.Find searches the primary key, so this call needs a primary key of exactly one
            ' column. With no key it throws MissingPrimaryKeyException. When no row matches it
            ' returns Nothing, which the CType passes through, so FindByID(1) gives the row whose
            ' key value is 1, or Nothing.
            Return CType(Me.Rows.Find(New Object() {ID}), SettingsRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base clone makes the copy through CreateInstance and copies the schema without
            ' rows. InitVars is then called on the copy before it is returned, as dsSettings.Clone
            ' does for its table field.
            Dim cln As SettingsDataTable = CType(MyBase.Clone, SettingsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' DataTable.Clone and Copy create the new table here, so the CType in Clone and in
            ' dsSettings.InitVars receives a SettingsDataTable.
            Return New SettingsDataTable()
        End Function
    End Class

    Partial Public Class SettingsRow

        Public Function IsIDNull() As Boolean
            ' IsNull checks the row's default version: the proposed value inside BeginEdit,
            ' otherwise the current value. A row marked Deleted has neither, and IsNull then
            ' throws DeletedRowInaccessibleException.
            Return Me.IsNull(Me.tableSettings.IDColumn)
        End Function

        Public Sub SetIDNull()
            ' When ID is part of the table's primary key, the key column refuses DBNull and this
            ' assignment throws NoNullAllowedException.
            Me(Me.tableSettings.IDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaskOverDueFontColorNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TaskOverDueFontColorColumn)
        End Function

        Public Sub SetTaskOverDueFontColorNull()
            ' Setting a column to DBNull is an ordinary change. An Unchanged row becomes Modified
            ' and shows up in GetChanges, and RejectChanges brings back the value it had after the
            ' last AcceptChanges.
            Me(Me.tableSettings.TaskOverDueFontColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaskOverDueBackColorNull() As Boolean
            ' While the row is inside BeginEdit this reads the proposed value, so a
            ' SetTaskOverDueBackColorNull made in the same edit is reported before EndEdit.
            ' CancelEdit drops that change again.
            Return Me.IsNull(Me.tableSettings.TaskOverDueBackColorColumn)
        End Function

        Public Sub SetTaskOverDueBackColorNull()
            Me(Me.tableSettings.TaskOverDueBackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaskMustConfirmFontColorNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TaskMustConfirmFontColorColumn)
        End Function

        Public Sub SetTaskMustConfirmFontColorNull()
            Me(Me.tableSettings.TaskMustConfirmFontColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTaskMustConfirmBackColorNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TaskMustConfirmBackColorColumn)
        End Function

        Public Sub SetTaskMustConfirmBackColorNull()
            Me(Me.tableSettings.TaskMustConfirmBackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFax_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Fax_UsernameColumn)
        End Function

        Public Sub SetFax_UsernameNull()
            Me(Me.tableSettings.Fax_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFax_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Fax_PasswordColumn)
        End Function

        Public Sub SetFax_PasswordNull()
            Me(Me.tableSettings.Fax_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DefaultInvoiceReportPath_MenuNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DefaultInvoiceReportPath_MenuColumn)
        End Function

        Public Sub SetRevenue_DefaultInvoiceReportPath_MenuNull()
            ' The assignment raises ColumnChanging and ColumnChanged for this column, then the row
            ' events. An exception thrown by a ColumnChanging handler leaves the value unset.
            Me(Me.tableSettings.Revenue_DefaultInvoiceReportPath_MenuColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DefaultInvoiceReportPath_BrowserNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DefaultInvoiceReportPath_BrowserColumn)
        End Function

        Public Sub SetRevenue_DefaultInvoiceReportPath_BrowserNull()
            Me(Me.tableSettings.Revenue_DefaultInvoiceReportPath_BrowserColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DefaultStatementPath_TranNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DefaultStatementPath_TranColumn)
        End Function

        Public Sub SetRevenue_DefaultStatementPath_TranNull()
            Me(Me.tableSettings.Revenue_DefaultStatementPath_TranColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DefaultStatementPath_MenuNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DefaultStatementPath_MenuColumn)
        End Function

        Public Sub SetRevenue_DefaultStatementPath_MenuNull()
            Me(Me.tableSettings.Revenue_DefaultStatementPath_MenuColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSales_ProspectProtectionNull() As Boolean
            ' On a detached row fresh from NewRow, this reports the column's DefaultValue, which
            ' is DBNull unless one was set on the column.
            Return Me.IsNull(Me.tableSettings.Sales_ProspectProtectionColumn)
        End Function

        Public Sub SetSales_ProspectProtectionNull()
            ' A column whose AllowDBNull is False rejects this with NoNullAllowedException when
            ' the change is committed to a row in the table.
            Me(Me.tableSettings.Sales_ProspectProtectionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTPN_VendorCodeNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TPN_VendorCodeColumn)
        End Function

        Public Sub SetTPN_VendorCodeNull()
            Me(Me.tableSettings.TPN_VendorCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTPN_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TPN_PasswordColumn)
        End Function

        Public Sub SetTPN_PasswordNull()
            Me(Me.tableSettings.TPN_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTPN_EncryptionKeyNull() As Boolean
            Return Me.IsNull(Me.tableSettings.TPN_EncryptionKeyColumn)
        End Function

        Public Sub SetTPN_EncryptionKeyNull()
            Me(Me.tableSettings.TPN_EncryptionKeyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCC_AcceptMCNull() As Boolean
            ' IsNull compares with DBNull only, so a stored False or 0 still makes this return
            ' False.
            Return Me.IsNull(Me.tableSettings.CC_AcceptMCColumn)
        End Function

        Public Sub SetCC_AcceptMCNull()
            Me(Me.tableSettings.CC_AcceptMCColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCC_AcceptVisaNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CC_AcceptVisaColumn)
        End Function

        Public Sub SetCC_AcceptVisaNull()
            Me(Me.tableSettings.CC_AcceptVisaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCC_AcceptDiscNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CC_AcceptDiscColumn)
        End Function

        Public Sub SetCC_AcceptDiscNull()
            Me(Me.tableSettings.CC_AcceptDiscColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCC_AcceptAmexNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CC_AcceptAmexColumn)
        End Function

        Public Sub SetCC_AcceptAmexNull()
            ' Convert.DBNull is the same object as DBNull.Value, so after this call the cell
            ' equals DBNull.Value and IsCC_AcceptAmexNull returns True.
            Me(Me.tableSettings.CC_AcceptAmexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEvent_CommunityRequestEmailNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Event_CommunityRequestEmailColumn)
        End Function

        Public Sub SetEvent_CommunityRequestEmailNull()
            Me(Me.tableSettings.Event_CommunityRequestEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_DefaultHTMLMessageNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_DefaultHTMLMessageColumn)
        End Function

        Public Sub SetCOM_DefaultHTMLMessageNull()
            ' On a row marked Deleted, this assignment throws DeletedRowInaccessibleException.
            Me(Me.tableSettings.COM_DefaultHTMLMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPServerNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPServerColumn)
        End Function

        Public Sub SetCOM_SMTPServerNull()
            Me(Me.tableSettings.COM_SMTPServerColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPUsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPUsernameColumn)
        End Function

        Public Sub SetCOM_SMTPUsernameNull()
            Me(Me.tableSettings.COM_SMTPUsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPPasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPPasswordColumn)
        End Function

        Public Sub SetCOM_SMTPPasswordNull()
            Me(Me.tableSettings.COM_SMTPPasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPDomainNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPDomainColumn)
        End Function

        Public Sub SetCOM_SMTPDomainNull()
            Me(Me.tableSettings.COM_SMTPDomainColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPPortNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPPortColumn)
        End Function

        Public Sub SetCOM_SMTPPortNull()
            Me(Me.tableSettings.COM_SMTPPortColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPDeliveryMethodNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPDeliveryMethodColumn)
        End Function

        Public Sub SetCOM_SMTPDeliveryMethodNull()
            Me(Me.tableSettings.COM_SMTPDeliveryMethodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPPickupLocationNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPPickupLocationColumn)
        End Function

        Public Sub SetCOM_SMTPPickupLocationNull()
            Me(Me.tableSettings.COM_SMTPPickupLocationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPUseWindowsUserCredentialsNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPUseWindowsUserCredentialsColumn)
        End Function

        Public Sub SetCOM_SMTPUseWindowsUserCredentialsNull()
            Me(Me.tableSettings.COM_SMTPUseWindowsUserCredentialsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPEnableSSLNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPEnableSSLColumn)
        End Function

        Public Sub SetCOM_SMTPEnableSSLNull()
            Me(Me.tableSettings.COM_SMTPEnableSSLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPTimeoutNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPTimeoutColumn)
        End Function

        Public Sub SetCOM_SMTPTimeoutNull()
            Me(Me.tableSettings.COM_SMTPTimeoutColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCOM_SMTPSendLocallyNull() As Boolean
            Return Me.IsNull(Me.tableSettings.COM_SMTPSendLocallyColumn)
        End Function

        Public Sub SetCOM_SMTPSendLocallyNull()
            Me(Me.tableSettings.COM_SMTPSendLocallyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_ProfileNull() As Boolean
            ' A row removed from Rows by Remove has no version left, and IsNull on it throws
            ' RowNotInTableException.
            Return Me.IsNull(Me.tableSettings.AUDIT_ProfileColumn)
        End Function

        Public Sub SetAUDIT_ProfileNull()
            Me(Me.tableSettings.AUDIT_ProfileColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_BillingNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_BillingColumn)
        End Function

        Public Sub SetAUDIT_BillingNull()
            Me(Me.tableSettings.AUDIT_BillingColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_InvoiceNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_InvoiceColumn)
        End Function

        Public Sub SetAUDIT_InvoiceNull()
            Me(Me.tableSettings.AUDIT_InvoiceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_PaymentNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_PaymentColumn)
        End Function

        Public Sub SetAUDIT_PaymentNull()
            Me(Me.tableSettings.AUDIT_PaymentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_AdjustmentNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_AdjustmentColumn)
        End Function

        Public Sub SetAUDIT_AdjustmentNull()
            ' Several such calls in a row each count as a separate change and raise the row events
            ' each time, unless the caller wraps them in BeginEdit and EndEdit, which commits them
            ' as one change.
            Me(Me.tableSettings.AUDIT_AdjustmentColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_SalesOpportunityNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_SalesOpportunityColumn)
        End Function

        Public Sub SetAUDIT_SalesOpportunityNull()
            Me(Me.tableSettings.AUDIT_SalesOpportunityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_TasksNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_TasksColumn)
        End Function

        Public Sub SetAUDIT_TasksNull()
            Me(Me.tableSettings.AUDIT_TasksColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAUDIT_AffiliationNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_AffiliationColumn)
        End Function

        Public Sub SetAUDIT_AffiliationNull()
            Me(Me.tableSettings.AUDIT_AffiliationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsQB_ApplicationDirectoryNull() As Boolean
            Return Me.IsNull(Me.tableSettings.QB_ApplicationDirectoryColumn)
        End Function

        Public Sub SetQB_ApplicationDirectoryNull()
            Me(Me.tableSettings.QB_ApplicationDirectoryColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsQB_CompanyFileNull() As Boolean
            Return Me.IsNull(Me.tableSettings.QB_CompanyFileColumn)
        End Function

        Public Sub SetQB_CompanyFileNull()
            Me(Me.tableSettings.QB_CompanyFileColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayPal_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.PayPal_UsernameColumn)
        End Function

        Public Sub SetPayPal_UsernameNull()
            Me(Me.tableSettings.PayPal_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPayPal_IPAddressNull() As Boolean
            Return Me.IsNull(Me.tableSettings.PayPal_IPAddressColumn)
        End Function

        Public Sub SetPayPal_IPAddressNull()
            Me(Me.tableSettings.PayPal_IPAddressColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebContent_ApprovalRoleNull() As Boolean
            Return Me.IsNull(Me.tableSettings.WebContent_ApprovalRoleColumn)
        End Function

        Public Sub SetWebContent_ApprovalRoleNull()
            Me(Me.tableSettings.WebContent_ApprovalRoleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsWebContent_RequireApprovalNull() As Boolean
            Return Me.IsNull(Me.tableSettings.WebContent_RequireApprovalColumn)
        End Function

        Public Sub SetWebContent_RequireApprovalNull()
            Me(Me.tableSettings.WebContent_RequireApprovalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_AnnonymousProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_AnnonymousProfileIDColumn)
        End Function

        Public Sub SetRevenue_AnnonymousProfileIDNull()
            Me(Me.tableSettings.Revenue_AnnonymousProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DefaultPaymentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DefaultPaymentTypeIDColumn)
        End Function

        Public Sub SetRevenue_DefaultPaymentTypeIDNull()
            Me(Me.tableSettings.Revenue_DefaultPaymentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_CCProcessMethodNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_CCProcessMethodColumn)
        End Function

        Public Sub SetRevenue_CCProcessMethodNull()
            Me(Me.tableSettings.Revenue_CCProcessMethodColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsET_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ET_UsernameColumn)
        End Function

        Public Sub SetET_UsernameNull()
            Me(Me.tableSettings.ET_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsET_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ET_PasswordColumn)
        End Function

        Public Sub SetET_PasswordNull()
            Me(Me.tableSettings.ET_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsET_EntityIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ET_EntityIDColumn)
        End Function

        Public Sub SetET_EntityIDNull()
            Me(Me.tableSettings.ET_EntityIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsET_FTPUsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ET_FTPUsernameColumn)
        End Function

        Public Sub SetET_FTPUsernameNull()
            Me(Me.tableSettings.ET_FTPUsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsET_FTPPasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ET_FTPPasswordColumn)
        End Function

        Public Sub SetET_FTPPasswordNull()
            Me(Me.tableSettings.ET_FTPPasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAFFINITY_AffCodeTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AFFINITY_AffCodeTypeIDColumn)
        End Function

        Public Sub SetAFFINITY_AffCodeTypeIDNull()
            Me(Me.tableSettings.AFFINITY_AffCodeTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAFFINITY_ContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AFFINITY_ContentTypeIDColumn)
        End Function

        Public Sub SetAFFINITY_ContentTypeIDNull()
            Me(Me.tableSettings.AFFINITY_ContentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCapWiz_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CapWiz_UsernameColumn)
        End Function

        Public Sub SetCapWiz_UsernameNull()
            Me(Me.tableSettings.CapWiz_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCapWiz_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CapWiz_PasswordColumn)
        End Function

        Public Sub SetCapWiz_PasswordNull()
            Me(Me.tableSettings.CapWiz_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCapWiz_ClientIDNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CapWiz_ClientIDColumn)
        End Function

        Public Sub SetCapWiz_ClientIDNull()
            Me(Me.tableSettings.CapWiz_ClientIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAuthNet_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AuthNet_UsernameColumn)
        End Function

        Public Sub SetAuthNet_UsernameNull()
            Me(Me.tableSettings.AuthNet_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAuthNet_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AuthNet_PasswordColumn)
        End Function

        Public Sub SetAuthNet_PasswordNull()
            Me(Me.tableSettings.AuthNet_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAuthNet_TranKeyNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AuthNet_TranKeyColumn)
        End Function

        Public Sub SetAuthNet_TranKeyNull()
            Me(Me.tableSettings.AuthNet_TranKeyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMDGP_ConnectionStringNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MDGP_ConnectionStringColumn)
        End Function

        Public Sub SetMDGP_ConnectionStringNull()
            Me(Me.tableSettings.MDGP_ConnectionStringColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZIP_EnableLookupNull() As Boolean
            Return Me.IsNull(Me.tableSettings.ZIP_EnableLookupColumn)
        End Function

        Public Sub SetZIP_EnableLookupNull()
            Me(Me.tableSettings.ZIP_EnableLookupColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactionsNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactionsColumn)
        End Function

        Public Sub SetRevenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactionsNull()
            Me(Me.tableSettings.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactionsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_LockOutTransactionDatesNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_LockOutTransactionDatesColumn)
        End Function

        Public Sub SetRevenue_LockOutTransactionDatesNull()
            Me(Me.tableSettings.Revenue_LockOutTransactionDatesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsRevenue_TransactionLockOutDateNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_TransactionLockOutDateColumn)
        End Function

        Public Sub SetRevenue_TransactionLockOutDateNull()
            Me(Me.tableSettings.Revenue_TransactionLockOutDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSEO_DisableLegacyURLRedirectsNull() As Boolean
            Return Me.IsNull(Me.tableSettings.SEO_DisableLegacyURLRedirectsColumn)
        End Function

        Public Sub SetSEO_DisableLegacyURLRedirectsNull()
            ' After AcceptChanges, DBNull becomes the original value as well, and RejectChanges
            ' can no longer restore the earlier one.
            Me(Me.tableSettings.SEO_DisableLegacyURLRedirectsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CC_HideCCNum() As Boolean
            Get
                Try
                    ' Reads the default version, which is the proposed value inside BeginEdit. A
                    ' DBNull there fails the Boolean cast with InvalidCastException.
                    Return CType(Me(Me.tableSettings.CC_HideCCNumColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    ' The InvalidCastException is replaced by StrongTypingException, which keeps
                    ' it as InnerException and names the column and table in its message, so
                    ' callers check IsCC_HideCCNumNull before reading.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_HideCCNum' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Stores the Boolean as the new value. From then on the getter returns it, and
                ' IsCC_HideCCNumNull stays False until SetCC_HideCCNumNull runs.
                Me(Me.tableSettings.CC_HideCCNumColumn) = value
            End Set
        End Property

        Public Function IsCC_HideCCNumNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CC_HideCCNumColumn)
        End Function

        Public Sub SetCC_HideCCNumNull()
            Me(Me.tableSettings.CC_HideCCNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut() As Boolean
            Get
                Try
                    ' A row loaded with NULL in this column loads without error. The exception
                    ' comes only when this getter is read.
                    Return CType(Me(Me.tableSettings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOutColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Assigning to a row marked Deleted throws DeletedRowInaccessibleException;
                ' RejectChanges undoes the deletion first.
                Me(Me.tableSettings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOutColumn) = value
            End Set
        End Property

        Public Function IsRevenue_IncludeServicePeriodStartDateAndDueDateInCloseOutNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOutColumn)
        End Function

        Public Sub SetRevenue_IncludeServicePeriodStartDateAndDueDateInCloseOutNull()
            Me(Me.tableSettings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOutColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CardOnFileEnabled() As Boolean
            Get
                Try
                    ' Because of the Try, a DBNull read never leaves this getter as
                    ' InvalidCastException, so code that catches InvalidCastException around it
                    ' will not see the failure.
                    Return CType(Me(Me.tableSettings.CardOnFileEnabledColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardOnFileEnabled' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Inside BeginEdit the value is only proposed. CancelEdit discards it, and the
                ' getter then returns the earlier value again.
                Me(Me.tableSettings.CardOnFileEnabledColumn) = value
            End Set
        End Property

        Public Function IsCardOnFileEnabledNull() As Boolean
            Return Me.IsNull(Me.tableSettings.CardOnFileEnabledColumn)
        End Function

        Public Sub SetCardOnFileEnabledNull()
            Me(Me.tableSettings.CardOnFileEnabledColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_Username() As String
            Get
                Try
                    ' For this String column, DBNull still fails the cast instead of becoming
                    ' Nothing, so the same StrongTypingException path applies as for the Boolean
                    ' properties.
                    Return CType(Me(Me.tableSettings.Informz_UsernameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_Username' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The string is stored as given. The setter does no trimming or checks of its own,
                ' though a MaxLength set on the column still applies.
                Me(Me.tableSettings.Informz_UsernameColumn) = value
            End Set
        End Property

        Public Function IsInformz_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_UsernameColumn)
        End Function

        Public Sub SetInformz_UsernameNull()
            Me(Me.tableSettings.Informz_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_Password() As String
            Get
                Try
                    Return CType(Me(Me.tableSettings.Informz_PasswordColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_Password' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.Informz_PasswordColumn) = value
            End Set
        End Property

        Public Function IsInformz_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_PasswordColumn)
        End Function

        Public Sub SetInformz_PasswordNull()
            Me(Me.tableSettings.Informz_PasswordColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_ContactType() As String
            Get
                Try
                    Return CType(Me(Me.tableSettings.Informz_ContactTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_ContactType' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.Informz_ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsInformz_ContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_ContactTypeColumn)
        End Function

        Public Sub SetInformz_ContactTypeNull()
            Me(Me.tableSettings.Informz_ContactTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_BrandId() As String
            Get
                Try
                    Return CType(Me(Me.tableSettings.Informz_BrandIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_BrandId' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.Informz_BrandIdColumn) = value
            End Set
        End Property

        Public Function IsInformz_BrandIdNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_BrandIdColumn)
        End Function

        Public Sub SetInformz_BrandIdNull()
            Me(Me.tableSettings.Informz_BrandIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AUDIT_EventRegistration() As Boolean
            Get
                Try
                    ' An empty column yields StrongTypingException here, not False. Code that
                    ' wants False for an empty column must test IsAUDIT_EventRegistrationNull and
                    ' choose the value itself.
                    Return CType(Me(Me.tableSettings.AUDIT_EventRegistrationColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUDIT_EventRegistration' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.AUDIT_EventRegistrationColumn) = value
            End Set
        End Property

        Public Function IsAUDIT_EventRegistrationNull() As Boolean
            Return Me.IsNull(Me.tableSettings.AUDIT_EventRegistrationColumn)
        End Function

        Public Sub SetAUDIT_EventRegistrationNull()
            Me(Me.tableSettings.AUDIT_EventRegistrationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_SyncMainContacts() As Boolean
            Get
                Try
                    ' Each flag property fails only on its own column. A row with this column set
                    ' and Informz_SyncRelatedComProfiles empty reads here without error.
                    Return CType(Me(Me.tableSettings.Informz_SyncMainContactsColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_SyncMainContacts' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.Informz_SyncMainContactsColumn) = value
            End Set
        End Property

        Public Function IsInformz_SyncMainContactsNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_SyncMainContactsColumn)
        End Function

        Public Sub SetInformz_SyncMainContactsNull()
            Me(Me.tableSettings.Informz_SyncMainContactsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Informz_SyncRelatedComProfiles() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSettings.Informz_SyncRelatedComProfilesColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Informz_SyncRelatedComProfiles' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.Informz_SyncRelatedComProfilesColumn) = value
            End Set
        End Property

        Public Function IsInformz_SyncRelatedComProfilesNull() As Boolean
            Return Me.IsNull(Me.tableSettings.Informz_SyncRelatedComProfilesColumn)
        End Function

        Public Sub SetInformz_SyncRelatedComProfilesNull()
            Me(Me.tableSettings.Informz_SyncRelatedComProfilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_Username() As String
            Get
                Try
                    ' Only InvalidCastException is caught. Other failures, such as the
                    ' DeletedRowInaccessibleException from a Deleted row, pass through unchanged.
                    Return CType(Me(Me.tableSettings.MailChimp_UsernameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_Username' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.MailChimp_UsernameColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_UsernameColumn)
        End Function

        Public Sub SetMailChimp_UsernameNull()
            Me(Me.tableSettings.MailChimp_UsernameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_APIKey() As String
            Get
                Try
                    Return CType(Me(Me.tableSettings.MailChimp_APIKeyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_APIKey' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.MailChimp_APIKeyColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_APIKeyNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_APIKeyColumn)
        End Function

        Public Sub SetMailChimp_APIKeyNull()
            Me(Me.tableSettings.MailChimp_APIKeyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_ContactType() As String
            Get
                Try
                    Return CType(Me(Me.tableSettings.MailChimp_ContactTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_ContactType' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.MailChimp_ContactTypeColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_ContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_ContactTypeColumn)
        End Function

        Public Sub SetMailChimp_ContactTypeNull()
            Me(Me.tableSettings.MailChimp_ContactTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_SyncMainContacts() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSettings.MailChimp_SyncMainContactsColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_SyncMainContacts' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.MailChimp_SyncMainContactsColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_SyncMainContactsNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_SyncMainContactsColumn)
        End Function

        Public Sub SetMailChimp_SyncMainContactsNull()
            Me(Me.tableSettings.MailChimp_SyncMainContactsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_SyncRelatedComProfiles() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableSettings.MailChimp_SyncRelatedComProfilesColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_SyncRelatedComProfiles' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.MailChimp_SyncRelatedComProfilesColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_SyncRelatedComProfilesNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_SyncRelatedComProfilesColumn)
        End Function

        Public Sub SetMailChimp_SyncRelatedComProfilesNull()
            Me(Me.tableSettings.MailChimp_SyncRelatedComProfilesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_AutoSyncEnabled() As Boolean
            Get
                Try
                    ' For example, after SetMailChimp_AutoSyncEnabledNull,
                    ' IsMailChimp_AutoSyncEnabledNull returns True and this getter throws. After
                    ' MailChimp_AutoSyncEnabled = True, the getter returns True and the Is method
                    ' returns False.
                    Return CType(Me(Me.tableSettings.MailChimp_AutoSyncEnabledColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_AutoSyncEnabled' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableSettings.MailChimp_AutoSyncEnabledColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_AutoSyncEnabledNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_AutoSyncEnabledColumn)
        End Function

        Public Sub SetMailChimp_AutoSyncEnabledNull()
            Me(Me.tableSettings.MailChimp_AutoSyncEnabledColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MailChimp_AutoSyncNotifyEmail() As String
            Get
                Try
                    ' As with the other String properties, DBNull raises StrongTypingException
                    ' rather than returning Nothing, so test IsMailChimp_AutoSyncNotifyEmailNull
                    ' first.
                    Return CType(Me(Me.tableSettings.MailChimp_AutoSyncNotifyEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailChimp_AutoSyncNotifyEmail' in table 'Settings' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSettings.MailChimp_AutoSyncNotifyEmailColumn) = value
            End Set
        End Property

        Public Function IsMailChimp_AutoSyncNotifyEmailNull() As Boolean
            Return Me.IsNull(Me.tableSettings.MailChimp_AutoSyncNotifyEmailColumn)
        End Function

        Public Sub SetMailChimp_AutoSyncNotifyEmailNull()
            Me(Me.tableSettings.MailChimp_AutoSyncNotifyEmailColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature for the four Settings row events declared on SettingsDataTable.
    ''' </summary>
    Public Delegate Sub SettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As SettingsRowChangeEvent)

    ''' <summary>
    ''' Event data that does not change: the row and the DataRowAction given to the constructor,
    ''' exposed through read-only properties.
    ''' </summary>
    Public Class SettingsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SettingsRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SettingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SettingsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
