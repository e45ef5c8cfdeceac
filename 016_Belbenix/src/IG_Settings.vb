' Loads and saves the application's single-row Settings configuration in SQL Server, and answers a
' few lookups that depend on it. A connection, data adapter and typed dataset built in
' InitializeComponent fill a dsSettings row on request. A shared scratch command serves the
' single-column reads, the report-path lookups with built-in fallbacks, and the
' prospect-protection checks that chain three queries. The public properties hold an in-memory
' copy of far more setting columns than the adapter maps. String setters store each value already
' wrapped as a quoted SQL literal, and UpdateSettings splices these fields into one UPDATE
' statement keyed by ID. Each data-access method rethrows any error to its caller, and the query
' methods close the shared connection before returning.
Imports BelreNo

''' <summary>
''' Derives from Component so it can be placed in a designer container. An instance keeps state
''' between calls: the property fields, and the user name found by the prospect-protection lookups.
''' </summary>
Public Class IG_Settings
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Chains to the parameterless constructor first, so the adapter and commands exist before the
    ''' component joins the container. The container then disposes this component together with its
    ''' other members.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Every construction path reaches InitializeComponent. It reads the application's connection
    ''' string once, at that moment, so a connection string changed later is not seen by an existing
    ''' instance. It also switches the calling thread's culture to en-US, which affects number and
    ''' date formatting for everything later run on that thread, not only this component.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only when Dispose is called explicitly, as signalled by
        ' the disposing flag, and not from a finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Scratch command used by every ad-hoc lookup below. Each method overwrites its CommandText,
    ''' so one instance must run only one lookup at a time, and the text left behind is that of the
    ''' last call.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by the adapter's four commands and the scratch command. Its connection string is
    ''' fixed once, during InitializeComponent.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Its TableMappings route the source table named Table into the dataset's Settings table. Any
    ''' SELECT filled through this adapter therefore lands in that table, including the WebSettings
    ''' query.
    ''' </summary>
    Friend WithEvents daSettings As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Delete and update use optimistic concurrency. Their WHERE clauses compare each mapped short
    ''' column against the row's Original version, and a column counts as matching when both sides
    ''' are NULL. The four report-path columns are not compared. If another writer changed a
    ''' compared column since the fill, no row matches and the adapter reports a concurrency
    ''' violation for that row.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The designer SELECT lists the thirteen mapped columns. GetSettingsData and
    ''' GetWebSettingsData replace this text with their own before filling.
    ''' </summary>
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Typed dataset that GetSettingsData and GetWebSettingsData clear and refill. A row returned
    ''' by one call no longer belongs to the dataset after the next call clears it.
    ''' </summary>
    Friend WithEvents DsSettings1 As Belbenix.dsSettings

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim resources As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daSettings = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.DsSettings1 = New Belbenix.dsSettings
        CType(Me.DsSettings1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

        '
        'daSettings
        '
        Me.daSettings.DeleteCommand = Me.SqlDeleteCommand1
        Me.daSettings.InsertCommand = Me.SqlInsertCommand1
        Me.daSettings.SelectCommand = Me.SqlSelectCommand1
        Me.daSettings.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Settings", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("TaskOverDueFontColor", "TaskOverDueFontColor"), New System.Data.Common.DataColumnMapping("TaskOverDueBackColor", "TaskOverDueBackColor"), New System.Data.Common.DataColumnMapping("TaskMustConfirmFontColor", "TaskMustConfirmFontColor"), New System.Data.Common.DataColumnMapping("TaskMustConfirmBackColor", "TaskMustConfirmBackColor"), New System.Data.Common.DataColumnMapping("Fax_Username", "Fax_Username"), New System.Data.Common.DataColumnMapping("Fax_Password", "Fax_Password"), New System.Data.Common.DataColumnMapping("Revenue_DefaultInvoiceReportPath_Menu", "Revenue_DefaultInvoiceReportPath_Menu"), New System.Data.Common.DataColumnMapping("Revenue_DefaultInvoiceReportPath_Browser", "Revenue_DefaultInvoiceReportPath_Browser"), New System.Data.Common.DataColumnMapping("Revenue_DefaultStatementPath_Tran", "Revenue_DefaultStatementPath_Tran"), New System.Data.Common.DataColumnMapping("Revenue_DefaultStatementPath_Menu", "Revenue_DefaultStatementPath_Menu"), New System.Data.Common.DataColumnMapping("Sales_ProspectProtection", "Sales_ProspectProtection"), New System.Data.Common.DataColumnMapping("TPN_VendorCode", "TPN_VendorCode")})})
        Me.daSettings.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM Settings WHERE (ID = @Original_ID) AND (Fax_Password = @Original_Fax" & _
        "_Password OR @Original_Fax_Password IS NULL AND Fax_Password IS NULL) AND (Fax_" & _
        "Username = @Original_Fax_Username OR @Original_Fax_Username IS NULL AND Fax_Use" & _
        "rname IS NULL) AND (Sales_ProspectProtection = @Original_Sales_ProspectProtectio" & _
        "n OR @Original_Sales_ProspectProtection IS NULL AND Sales_ProspectProtection IS " & _
        "NULL) AND (TPN_VendorCode = @Original_TPN_VendorCode OR @Original_TPN_VendorCod" & _
        "e IS NULL AND TPN_VendorCode IS NULL) AND (TaskMustConfirmBackColor = @Original_" & _
        "TaskMustConfirmBackColor OR @Original_TaskMustConfirmBackColor IS NULL AND TaskM" & _
        "ustConfirmBackColor IS NULL) AND (TaskMustConfirmFontColor = @Original_TaskMustC" & _
        "onfirmFontColor OR @Original_TaskMustConfirmFontColor IS NULL AND TaskMustConfir" & _
        "mFontColor IS NULL) AND (TaskOverDueBackColor = @Original_TaskOverDueBackColor O" & _
        "R @Original_TaskOverDueBackColor IS NULL AND TaskOverDueBackColor IS NULL) AND (" & _
        "TaskOverDueFontColor = @Original_TaskOverDueFontColor OR @Original_TaskOverDueFo" & _
        "ntColor IS NULL AND TaskOverDueFontColor IS NULL)"
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Fax_Password", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Fax_Username", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Username", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Sales_ProspectProtection", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sales_ProspectProtection", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TPN_VendorCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TPN_VendorCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmBackColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmFontColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueBackColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueFontColor", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO Settings(TaskOverDueFontColor, TaskOverDueBackColor, TaskMustConfirmF" & _
        "ontColor, TaskMustConfirmBackColor, Fax_Username, Fax_Password, Revenue_DefaultI" & _
        "nvoiceReportPath_Menu, Revenue_DefaultInvoiceReportPath_Browser, Revenue_Default" & _
        "StatementPath_Tran, Revenue_DefaultStatementPath_Menu, Sales_ProspectProtection," & _
        " TPN_VendorCode) VALUES (@TaskOverDueFontColor, @TaskOverDueBackColor, @TaskMust" & _
        "ConfirmFontColor, @TaskMustConfirmBackColor, @Fax_Username, @Fax_Password, @Rev" & _
        "enue_DefaultInvoiceReportPath_Menu, @Revenue_DefaultInvoiceReportPath_Browser, @" & _
        "Revenue_DefaultStatementPath_Tran, @Revenue_DefaultStatementPath_Menu, @Sales_Pr" & _
        "ospectProtection, @TPN_VendorCode); SELECT ID, TaskOverDueFontColor, TaskOverDue" & _
        "BackColor, TaskMustConfirmFontColor, TaskMustConfirmBackColor, Fax_Username, Fax" & _
        "_Password, Revenue_DefaultInvoiceReportPath_Menu, Revenue_DefaultInvoiceReportPa" & _
        "th_Browser, Revenue_DefaultStatementPath_Tran, Revenue_DefaultStatementPath_Menu" & _
        ", Sales_ProspectProtection, TPN_VendorCode FROM Settings WHERE (ID = @@IDENTITY)" & _
        ""
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 50, "TaskOverDueFontColor"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 50, "TaskOverDueBackColor"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 50, "TaskMustConfirmFontColor"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 50, "TaskMustConfirmBackColor"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Fax_Username", System.Data.SqlDbType.NVarChar, 50, "Fax_Username"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Fax_Password", System.Data.SqlDbType.NVarChar, 50, "Fax_Password"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Menu", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultInvoiceReportPath_Menu"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Browser", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultInvoiceReportPath_Browser"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Tran", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultStatementPath_Tran"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Menu", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultStatementPath_Menu"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Sales_ProspectProtection", System.Data.SqlDbType.Bit, 1, "Sales_ProspectProtection"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TPN_VendorCode", System.Data.SqlDbType.NVarChar, 50, "TPN_VendorCode"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ID, TaskOverDueFontColor, TaskOverDueBackColor, TaskMustConfirmFontColor," & _
        " TaskMustConfirmBackColor, Fax_Username, Fax_Password, Revenue_DefaultInvoiceRep" & _
        "ortPath_Menu, Revenue_DefaultInvoiceReportPath_Browser, Revenue_DefaultStatement" & _
        "Path_Tran, Revenue_DefaultStatementPath_Menu, Sales_ProspectProtection, TPN_Vend" & _
        "orCode FROM Settings"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE Settings SET TaskOverDueFontColor = @TaskOverDueFontColor, TaskOverDueBac" & _
        "kColor = @TaskOverDueBackColor, TaskMustConfirmFontColor = @TaskMustConfirmFontC" & _
        "olor, TaskMustConfirmBackColor = @TaskMustConfirmBackColor, Fax_Username = @Fax_" & _
        "Username, Fax_Password = @Fax_Password, Revenue_DefaultInvoiceReportPath_Menu = " & _
        "@Revenue_DefaultInvoiceReportPath_Menu, Revenue_DefaultInvoiceReportPath_Browser" & _
        " = @Revenue_DefaultInvoiceReportPath_Browser, Revenue_DefaultStatementPath_Tran " & _
        "= @Revenue_DefaultStatementPath_Tran, Revenue_DefaultStatementPath_Menu = @Reven" & _
        "ue_DefaultStatementPath_Menu, Sales_ProspectProtection = @Sales_ProspectProtecti" & _
        "on, TPN_VendorCode = @TPN_VendorCode WHERE (ID = @Original_ID) AND (Fax_Password" & _
        " = @Original_Fax_Password OR @Original_Fax_Password IS NULL AND Fax_Password IS " & _
        "NULL) AND (Fax_Username = @Original_Fax_Username OR @Original_Fax_Username IS NU" & _
        "LL AND Fax_Username IS NULL) AND (Sales_ProspectProtection = @Original_Sales_Pro" & _
        "spectProtection OR @Original_Sales_ProspectProtection IS NULL AND Sales_Prospect" & _
        "Protection IS NULL) AND (TPN_VendorCode = @Original_TPN_VendorCode OR @Original_" & _
        "TPN_VendorCode IS NULL AND TPN_VendorCode IS NULL) AND (TaskMustConfirmBackColor" & _
        " = @Original_TaskMustConfirmBackColor OR @Original_TaskMustConfirmBackColor IS NU" & _
        "LL AND TaskMustConfirmBackColor IS NULL) AND (TaskMustConfirmFontColor = @Origin" & _
        "al_TaskMustConfirmFontColor OR @Original_TaskMustConfirmFontColor IS NULL AND Tas" & _
        "kMustConfirmFontColor IS NULL) AND (TaskOverDueBackColor = @Original_TaskOverDueB" & _
        "ackColor OR @Original_TaskOverDueBackColor IS NULL AND TaskOverDueBackColor IS NU" & _
        "LL) AND (TaskOverDueFontColor = @Original_TaskOverDueFontColor OR @Original_TaskO" & _
        "verDueFontColor IS NULL AND TaskOverDueFontColor IS NULL); SELECT ID, TaskOverDu" & _
        "eFontColor, TaskOverDueBackColor, TaskMustConfirmFontColor, TaskMustConfirmBackC" & _
        "olor, Fax_Username, Fax_Password, Revenue_DefaultInvoiceReportPath_Menu, Revenue" & _
        "_DefaultInvoiceReportPath_Browser, Revenue_DefaultStatementPath_Tran, Revenue_De" & _
        "faultStatementPath_Menu, Sales_ProspectProtection, TPN_VendorCode FROM Settings " & _
        "WHERE (ID = @ID)"
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 50, "TaskOverDueFontColor"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 50, "TaskOverDueBackColor"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 50, "TaskMustConfirmFontColor"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 50, "TaskMustConfirmBackColor"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Fax_Username", System.Data.SqlDbType.NVarChar, 50, "Fax_Username"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Fax_Password", System.Data.SqlDbType.NVarChar, 50, "Fax_Password"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Menu", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultInvoiceReportPath_Menu"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultInvoiceReportPath_Browser", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultInvoiceReportPath_Browser"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Tran", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultStatementPath_Tran"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Revenue_DefaultStatementPath_Menu", System.Data.SqlDbType.NVarChar, 1073741823, "Revenue_DefaultStatementPath_Menu"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Sales_ProspectProtection", System.Data.SqlDbType.Bit, 1, "Sales_ProspectProtection"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TPN_VendorCode", System.Data.SqlDbType.NVarChar, 50, "TPN_VendorCode"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Fax_Password", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Fax_Username", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Fax_Username", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Sales_ProspectProtection", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sales_ProspectProtection", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TPN_VendorCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TPN_VendorCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmBackColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmBackColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskMustConfirmFontColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskMustConfirmFontColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueBackColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueBackColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaskOverDueFontColor", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaskOverDueFontColor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'DsSettings1
        '
        Me.DsSettings1.DataSetName = "dsSettings"
        Me.DsSettings1.Locale = New System.Globalization.CultureInfo("en-US")
        CType(Me.DsSettings1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Member Variables"

#End Region


#Region "Properties"
    ''' <summary>
    ''' Filled as a side effect by the two prospect-protection lookups. It is overwritten only when
    ''' a Users row is actually read, so it can still hold the name from an earlier lookup.
    ''' </summary>
    Private mstr_UserNameWithProspectProtectionRights As String = ""
    ''' <summary>
    ''' Key of the Settings row. UpdateSettings writes to WHERE ID equal to this value, so it must
    ''' be set to the loaded row's ID before saving.
    ''' </summary>
    Private mint_ID As Integer = 0
    ''' <summary>
    ''' String fields from here on are spliced verbatim into UpdateSettings' SQL text. Each must
    ''' therefore hold the quoted literal its setter builds, so every string setting should be
    ''' assigned through its property before saving.
    ''' </summary>
    Private mstr_TaskOverDueFontColor As String = ""
    Private mstr_TaskOverDueBackColor As String = ""
    Private mstr_TaskMustConfirmFontColor As String = ""
    Private mstr_TaskMustConfirmBackColor As String = ""
    Private mstr_Fax_Username As String = ""
    Private mstr_Fax_Password As String = ""
    Private mstr_Revenue_DefaultInvoiceReportPath_Menu As String = ""
    Private mstr_Revenue_DefaultInvoiceReportPath_Browser As String = ""
    Private mstr_Revenue_DefaultStatementPath_Tran As String = ""
    Private mstr_Revenue_DefaultStatementPath_Menu As String = ""
    ''' <summary>
    ''' Integer settings are concatenated as bare decimal numbers, with no quoting. For example, a
    ''' value of 1 becomes Sales_ProspectProtection = 1 in the UPDATE text.
    ''' </summary>
    Private mint_Sales_ProspectProtection As Integer = 0
    Private mstr_TPN_VendorCode As String = ""
    Private mstr_TPN_Password As String = ""
    Private mstr_TPN_EncryptionKey As String = ""
    Private mint_CC_AcceptMC As Integer = 0
    Private mint_CC_AcceptVisa As Integer = 0
    Private mint_CC_AcceptDisc As Integer = 0
    Private mint_CC_AcceptAmex As Integer = 0
    Private mstr_Event_CommunityRequestEmail As String = ""
    Private mstr_COM_DefaultHTMLMessage As String = ""
    Private mstr_COM_SMTPServer As String = ""
    Private mstr_COM_SMTPUsername As String = ""
    Private mstr_COM_SMTPPassword As String = ""
    Private mstr_COM_SMTPDomain As String = ""
    Private mint_COM_SMTPPort As Integer = 0
    Private mint_COM_SMTPDeliveryMethod As Integer = 0
    Private mstr_COM_SMTPPickupLocation As String = ""
    Private mint_COM_SMTPUseWindowsUserCredentials As Integer = 0
    Private mint_COM_SMTPEnableSSL As Integer = 0
    Private mint_COM_SMTPTimeout As Integer = 0
    Private mint_COM_SMTPSendLocally As Integer = 0
    Private mint_AUDIT_Profile As Integer = 0
    Private mint_AUDIT_Billing As Integer = 0
    Private mint_AUDIT_Invoice As Integer = 0
    Private mint_AUDIT_Payment As Integer = 0
    Private mint_AUDIT_Adjustment As Integer = 0
    Private mint_AUDIT_SalesOpportunity As Integer = 0
    Private mint_AUDIT_Tasks As Integer = 0
    Private mint_AUDIT_Affiliation As Integer = 0
    Private mint_AUDIT_EventRegistration As Integer = 0
    Private mstr_QB_ApplicationDirectory As String = ""
    Private mstr_QB_CompanyFile As String = ""
    Private mstr_PayPal_Username As String = ""
    Private mstr_PayPal_IPAddress As String = ""
    Private mint_WebContent_ApprovalRole As Integer = 0
    Private mint_WebContent_RequireApproval As Integer = 0
    Private mint_Revenue_AnnonymousProfileID As Integer = 0
    Private mint_Revenue_DefaultPaymentTypeID As Integer = 0
    Private mint_Revenue_CCProcessMethod As Integer = 0
    Private mstr_ET_Username As String = ""
    Private mstr_ET_Password As String = ""
    Private mint_ET_EntityID As Integer = 0
    Private mstr_ET_FTPUsername As String = ""
    Private mstr_ET_FTPPassword As String = ""
    Private mint_AFFINITY_AffCodeTypeID As Integer = 0
    Private mint_AFFINITY_ContentTypeID As Integer = 0
    Private mstr_CapWiz_Username As String = ""
    Private mstr_CapWiz_Password As String = ""
    Private mstr_CapWiz_ClientID As String = ""
    Private mstr_AuthNet_Username As String = ""
    Private mstr_AuthNet_Password As String = ""
    Private mstr_AuthNet_TranKey As String = ""
    Private mstr_MDGP_ConnectionString As String = ""
    Private mstr_ZIP_EnableLookup As String = ""
    Private mint_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions As Integer = 0
    Private mint_Revenue_LockOutTransactionDates As Integer = 0
    ''' <summary>
    ''' Unlike the other string fields, its default is already a quoted literal, so UpdateSettings
    ''' can emit it even if the setter is never called.
    ''' </summary>
    Private mstr_Revenue_TransactionLockOutDate As String = "'1/1/1900'"
    Private mint_SEO_DisableLegacyURLRedirects As Integer = 0
    Private mint_CC_HideCCNum As Integer = 0
    Private mint_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut As Integer = 0

    ''' <summary>
    ''' Read this right after one of the GetTheUserWho lookups. Nothing in the class clears it
    ''' between calls.
    ''' </summary>
    Public Property UserNameWithProspectProtectionRights() As String
        Get
            Return mstr_UserNameWithProspectProtectionRights
        End Get
        Set(ByVal Value As String)
            mstr_UserNameWithProspectProtectionRights = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored literal, not the value passed in. Setting Red yields 'Red',
    ''' and setting O'Neil yields 'O''Neil', with inner quotes doubled and the whole value wrapped.
    ''' Feeding a getter's result back into the setter quotes it twice, so 'Red' becomes '''Red'''.
    ''' </summary>
    Public Property TaskOverDueFontColor() As String
        Get
            Return mstr_TaskOverDueFontColor
        End Get
        Set(ByVal Value As String)
            ' The same encoding is repeated in every String setter below. It is what lets
            ' UpdateSettings place the field directly after an equals sign.
            mstr_TaskOverDueFontColor = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TaskOverDueBackColor() As String
        Get
            Return mstr_TaskOverDueBackColor
        End Get
        Set(ByVal Value As String)
            mstr_TaskOverDueBackColor = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TaskMustConfirmFontColor() As String
        Get
            Return mstr_TaskMustConfirmFontColor
        End Get
        Set(ByVal Value As String)
            mstr_TaskMustConfirmFontColor = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TaskMustConfirmBackColor() As String
        Get
            Return mstr_TaskMustConfirmBackColor
        End Get
        Set(ByVal Value As String)
            mstr_TaskMustConfirmBackColor = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Fax_Username() As String
        Get
            Return mstr_Fax_Username
        End Get
        Set(ByVal Value As String)
            mstr_Fax_Username = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Fax_Password() As String
        Get
            Return mstr_Fax_Password
        End Get
        Set(ByVal Value As String)
            ' Stored only in the quoted-literal form. No member of the class keeps the plain text
            ' that was passed in.
            mstr_Fax_Password = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Revenue_DefaultInvoiceReportPath_Menu() As String
        Get
            Return mstr_Revenue_DefaultInvoiceReportPath_Menu
        End Get
        Set(ByVal Value As String)
            mstr_Revenue_DefaultInvoiceReportPath_Menu = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Revenue_DefaultInvoiceReportPath_Browser() As String
        Get
            Return mstr_Revenue_DefaultInvoiceReportPath_Browser
        End Get
        Set(ByVal Value As String)
            mstr_Revenue_DefaultInvoiceReportPath_Browser = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Revenue_DefaultStatementPath_Tran() As String
        Get
            Return mstr_Revenue_DefaultStatementPath_Tran
        End Get
        Set(ByVal Value As String)
            mstr_Revenue_DefaultStatementPath_Tran = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Revenue_DefaultStatementPath_Menu() As String
        Get
            Return mstr_Revenue_DefaultStatementPath_Menu
        End Get
        Set(ByVal Value As String)
            mstr_Revenue_DefaultStatementPath_Menu = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Held as an Integer here, but the prospect lookups read the bit column back with GetBoolean.
    ''' A saved 1 therefore reads back as True there.
    ''' </summary>
    Public Property Sales_ProspectProtection() As Integer
        Get
            Return mint_Sales_ProspectProtection
        End Get
        Set(ByVal Value As Integer)
            mint_Sales_ProspectProtection = Value
        End Set
    End Property

    Public Property TPN_VendorCode() As String
        Get
            Return mstr_TPN_VendorCode
        End Get
        Set(ByVal Value As String)
            ' The designer adapter parameters map TPN_VendorCode, but not TPN_Password or
            ' TPN_EncryptionKey below. Those two reach the database only through UpdateSettings.
            mstr_TPN_VendorCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TPN_Password() As String
        Get
            Return mstr_TPN_Password
        End Get
        Set(ByVal Value As String)
            mstr_TPN_Password = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TPN_EncryptionKey() As String
        Get
            Return mstr_TPN_EncryptionKey
        End Get
        Set(ByVal Value As String)
            mstr_TPN_EncryptionKey = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    ''' <summary>
    ''' The four CC_Accept flags are plain integers, written unquoted by UpdateSettings.
    ''' </summary>
    Public Property CC_AcceptMC() As Integer
        Get
            Return mint_CC_AcceptMC
        End Get
        Set(ByVal Value As Integer)
            mint_CC_AcceptMC = Value
        End Set
    End Property


    Public Property CC_AcceptVisa() As Integer
        Get
            Return mint_CC_AcceptVisa
        End Get
        Set(ByVal Value As Integer)
            mint_CC_AcceptVisa = Value
        End Set
    End Property


    Public Property CC_AcceptDisc() As Integer
        Get
            Return mint_CC_AcceptDisc
        End Get
        Set(ByVal Value As Integer)
            mint_CC_AcceptDisc = Value
        End Set
    End Property


    Public Property CC_AcceptAmex() As Integer
        Get
            Return mint_CC_AcceptAmex
        End Get
        Set(ByVal Value As Integer)
            mint_CC_AcceptAmex = Value
        End Set
    End Property

    Public Property Event_CommunityRequestEmail() As String
        Get
            Return mstr_Event_CommunityRequestEmail
        End Get
        Set(ByVal Value As String)
            mstr_Event_CommunityRequestEmail = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_DefaultHTMLMessage() As String
        Get
            Return mstr_COM_DefaultHTMLMessage
        End Get
        Set(ByVal Value As String)
            mstr_COM_DefaultHTMLMessage = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_SMTPServer() As String
        Get
            Return mstr_COM_SMTPServer
        End Get
        Set(ByVal Value As String)
            mstr_COM_SMTPServer = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_SMTPUsername() As String
        Get
            Return mstr_COM_SMTPUsername
        End Get
        Set(ByVal Value As String)
            mstr_COM_SMTPUsername = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_SMTPPassword() As String
        Get
            Return mstr_COM_SMTPPassword
        End Get
        Set(ByVal Value As String)
            mstr_COM_SMTPPassword = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_SMTPDomain() As String
        Get
            Return mstr_COM_SMTPDomain
        End Get
        Set(ByVal Value As String)
            mstr_COM_SMTPDomain = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Port, delivery method, timeout and the SMTP flags are stored as given. No range checks are
    ''' applied; 0 is written when the property is never set.
    ''' </summary>
    Public Property COM_SMTPPort() As Integer
        Get
            Return mint_COM_SMTPPort
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPPort = Value
        End Set
    End Property

    Public Property COM_SMTPDeliveryMethod() As Integer
        Get
            Return mint_COM_SMTPDeliveryMethod
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPDeliveryMethod = Value
        End Set
    End Property

    Public Property COM_SMTPPickupLocation() As String
        Get
            Return mstr_COM_SMTPPickupLocation
        End Get
        Set(ByVal Value As String)
            mstr_COM_SMTPPickupLocation = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property COM_SMTPUseWindowsUserCredentials() As Integer
        Get
            Return mint_COM_SMTPUseWindowsUserCredentials
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPUseWindowsUserCredentials = Value
        End Set
    End Property

    Public Property COM_SMTPEnableSSL() As Integer
        Get
            Return mint_COM_SMTPEnableSSL
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPEnableSSL = Value
        End Set
    End Property

    Public Property COM_SMTPTimeout() As Integer
        Get
            Return mint_COM_SMTPTimeout
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPTimeout = Value
        End Set
    End Property

    Public Property COM_SMTPSendLocally() As Integer
        Get
            Return mint_COM_SMTPSendLocally
        End Get
        Set(ByVal Value As Integer)
            mint_COM_SMTPSendLocally = Value
        End Set
    End Property

    ''' <summary>
    ''' The AUDIT properties are integer flags, stored and written unchanged.
    ''' </summary>
    Public Property AUDIT_Profile() As Integer
        Get
            Return mint_AUDIT_Profile
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Profile = Value
        End Set
    End Property

    Public Property AUDIT_Billing() As Integer
        Get
            Return mint_AUDIT_Billing
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Billing = Value
        End Set
    End Property

    Public Property AUDIT_Invoice() As Integer
        Get
            Return mint_AUDIT_Invoice
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Invoice = Value
        End Set
    End Property

    Public Property AUDIT_Payment() As Integer
        Get
            Return mint_AUDIT_Payment
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Payment = Value
        End Set
    End Property

    Public Property AUDIT_Adjustment() As Integer
        Get
            Return mint_AUDIT_Adjustment
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Adjustment = Value
        End Set
    End Property

    Public Property AUDIT_SalesOpportunity() As Integer
        Get
            Return mint_AUDIT_SalesOpportunity
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_SalesOpportunity = Value
        End Set
    End Property

    Public Property AUDIT_Tasks() As Integer
        Get
            Return mint_AUDIT_Tasks
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Tasks = Value
        End Set
    End Property

    Public Property AUDIT_Affiliation() As Integer
        Get
            Return mint_AUDIT_Affiliation
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_Affiliation = Value
        End Set
    End Property

    Public Property AUDIT_EventRegistration() As Integer
        Get
            Return mint_AUDIT_EventRegistration
        End Get
        Set(ByVal Value As Integer)
            mint_AUDIT_EventRegistration = Value
        End Set
    End Property

    ''' <summary>
    ''' Path-like strings such as this one also go through quote doubling. Backslashes are not
    ''' treated specially, because a SQL string literal needs only its quotes doubled.
    ''' </summary>
    Public Property QB_ApplicationDirectory() As String
        Get
            Return mstr_QB_ApplicationDirectory
        End Get
        Set(ByVal Value As String)
            mstr_QB_ApplicationDirectory = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property QB_CompanyFile() As String
        Get
            Return mstr_QB_CompanyFile
        End Get
        Set(ByVal Value As String)
            mstr_QB_CompanyFile = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PayPal_Username() As String
        Get
            Return mstr_PayPal_Username
        End Get
        Set(ByVal Value As String)
            mstr_PayPal_Username = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PayPal_IPAddress() As String
        Get
            Return mstr_PayPal_IPAddress
        End Get
        Set(ByVal Value As String)
            mstr_PayPal_IPAddress = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property WebContent_ApprovalRole() As Integer
        Get
            Return mint_WebContent_ApprovalRole
        End Get
        Set(ByVal Value As Integer)
            mint_WebContent_ApprovalRole = Value
        End Set
    End Property

    Public Property WebContent_RequireApproval() As Integer
        Get
            Return mint_WebContent_RequireApproval
        End Get
        Set(ByVal value As Integer)
            mint_WebContent_RequireApproval = value
        End Set
    End Property


    ''' <summary>
    ''' Kept under the spelling Annonymous, which matches the column name UpdateSettings writes.
    ''' </summary>
    Public Property Revenue_AnnonymousProfileID() As Integer
        Get
            Return mint_Revenue_AnnonymousProfileID
        End Get
        Set(ByVal value As Integer)
            mint_Revenue_AnnonymousProfileID = value
        End Set
    End Property


    Public Property Revenue_DefaultPaymentTypeID() As Integer
        Get
            Return mint_Revenue_DefaultPaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_Revenue_DefaultPaymentTypeID = value
        End Set
    End Property


    Public Property Revenue_CCProcessMethod() As Integer
        Get
            Return mint_Revenue_CCProcessMethod
        End Get
        Set(ByVal Value As Integer)
            mint_Revenue_CCProcessMethod = Value
        End Set
    End Property

    Public Property ET_Username() As String
        Get
            Return mstr_ET_Username
        End Get
        Set(ByVal value As String)
            mstr_ET_Username = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Public Property ET_Password() As String
        Get
            Return mstr_ET_Password
        End Get
        Set(ByVal value As String)
            mstr_ET_Password = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Public Property ET_EntityID() As Integer
        Get
            Return mint_ET_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_ET_EntityID = value
        End Set
    End Property


    Public Property ET_FTPUsername() As String
        Get
            Return mstr_ET_FTPUsername
        End Get
        Set(ByVal value As String)
            mstr_ET_FTPUsername = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Public Property ET_FTPPassword() As String
        Get
            Return mstr_ET_FTPPassword
        End Get
        Set(ByVal value As String)
            mstr_ET_FTPPassword = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property AFFINITY_AffCodeTypeID() As Integer
        Get
            Return mint_AFFINITY_AffCodeTypeID
        End Get
        Set(ByVal value As Integer)
            mint_AFFINITY_AffCodeTypeID = value
        End Set
    End Property

    Public Property AFFINITY_ContentTypeID() As Integer
        Get
            Return mint_AFFINITY_ContentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_AFFINITY_ContentTypeID = value
        End Set
    End Property


    Public Property CapWiz_Username() As String
        Get
            Return mstr_CapWiz_Username
        End Get
        Set(ByVal value As String)
            mstr_CapWiz_Username = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property CapWiz_Password() As String
        Get
            Return mstr_CapWiz_Password
        End Get
        Set(ByVal value As String)
            mstr_CapWiz_Password = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property CapWiz_ClientID() As String
        Get
            Return mstr_CapWiz_ClientID
        End Get
        Set(ByVal value As String)
            mstr_CapWiz_ClientID = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Public Property AuthNet_Username() As String
        Get
            Return mstr_AuthNet_Username
        End Get
        Set(ByVal value As String)
            mstr_AuthNet_Username = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property AuthNet_Password() As String
        Get
            Return mstr_AuthNet_Password
        End Get
        Set(ByVal value As String)
            mstr_AuthNet_Password = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Public Property AuthNet_TranKey() As String
        Get
            Return mstr_AuthNet_TranKey
        End Get
        Set(ByVal value As String)
            mstr_AuthNet_TranKey = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Stored as a quoted literal like the other strings. This class never opens a connection with
    ''' it.
    ''' </summary>
    Public Property MDGP_ConnectionString() As String
        Get
            Return mstr_MDGP_ConnectionString
        End Get
        Set(ByVal value As String)
            mstr_MDGP_ConnectionString = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Held as a String, so unlike the integer flags it is written as a quoted literal, for example
    ''' '1' rather than 1.
    ''' </summary>
    Public Property ZIP_EnableLookup() As String
        Get
            Return mstr_ZIP_EnableLookup
        End Get
        Set(ByVal value As String)
            mstr_ZIP_EnableLookup = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions() As Integer
        Get
            Return mint_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions
        End Get
        Set(ByVal value As Integer)
            mint_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = value
        End Set
    End Property

    Public Property Revenue_LockOutTransactionDates() As Integer
        Get
            Return mint_Revenue_LockOutTransactionDates
        End Get
        Set(ByVal value As Integer)
            mint_Revenue_LockOutTransactionDates = value
        End Set
    End Property

    ''' <summary>
    ''' Carried as quoted text, not a typed date. Whatever string is set is written unchanged apart
    ''' from quote doubling.
    ''' </summary>
    Public Property Revenue_TransactionLockOutDate() As String
        Get
            Return mstr_Revenue_TransactionLockOutDate
        End Get
        Set(ByVal Value As String)
            mstr_Revenue_TransactionLockOutDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property SEO_DisableLegacyURLRedirects() As Integer
        Get
            Return mint_SEO_DisableLegacyURLRedirects
        End Get
        Set(ByVal value As Integer)
            mint_SEO_DisableLegacyURLRedirects = value
        End Set
    End Property


    Public Property CC_HideCCNum() As Integer
        Get
            Return mint_CC_HideCCNum
        End Get
        Set(ByVal value As Integer)
            mint_CC_HideCCNum = value
        End Set
    End Property

    Public Property Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut() As Integer
        Get
            Return mint_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut
        End Get
        Set(ByVal value As Integer)
            mint_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = value
        End Set
    End Property

    Public Property ConstantContact_Username() As String
        Get
            Return mstr_ConstantContact_Username
        End Get
        Set(ByVal Value As String)
            mstr_ConstantContact_Username = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ConstantContact_Password() As String
        Get
            Return mstr_ConstantContact_Password
        End Get
        Set(ByVal Value As String)
            mstr_ConstantContact_Password = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Declared after the properties that use it. Visual Basic class-level fields are visible
    ''' throughout the class regardless of declaration order.
    ''' </summary>
    Private mstr_ConstantContact_Username As String = ""
    Private mstr_ConstantContact_Password As String = ""

    Public Property ARBEnabled() As Integer
        Get
            Return mint_ARBEnabled
        End Get
        Set(ByVal Value As Integer)
            mint_ARBEnabled = Value
        End Set
    End Property
    Private mint_ARBEnabled As Integer = 0

    ''' <summary>
    ''' The only Boolean setting. UpdateSettings passes it through WC_Data.GetBooleanSQLValue
    ''' instead of concatenating it, because plain concatenation of a Visual Basic Boolean yields
    ''' the text True or False.
    ''' </summary>
    Public Property CardOnFileEnabled() As Boolean
        Get
            Return mbol_CardOnFileEnabled
        End Get
        Set(ByVal Value As Boolean)
            mbol_CardOnFileEnabled = Value
        End Set
    End Property
    ''' <summary>
    ''' Has no initializer, so it starts as False, and that is what UpdateSettings writes unless the
    ''' property is set.
    ''' </summary>
    Private mbol_CardOnFileEnabled As Boolean

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the first row of the dataset's first table after a fresh fill. The adapter's
    ''' SelectCommand text is replaced with Select * on every call and stays that way afterwards. An
    ''' empty Settings table makes Rows(0) throw, and that exception is rethrown. Returning the row
    ''' as a SettingsRow relies on Tables(0) being the typed Settings table.
    ''' </summary>
    Public Function GetSettingsData() As dsSettings.SettingsRow

        Try
            'Clear the datasets
            DsSettings1.Clear()

            'Set the datadapter sql property
            daSettings.SelectCommand.CommandText = "Select * From Settings"

            'Fill the dataset
            daSettings.Fill(DsSettings1)

            'return first row of Settings datatable
            Return DsSettings1.Tables(0).Rows(0)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Reads one Settings column by caller-supplied name, bracket-quoted by QuoteColumnName, so
    ''' Fax_Username and [Fax_Username] both work. A NULL column comes back as DBNull.Value and an
    ''' empty table gives Nothing. An unknown column name raises a SqlException, which is rethrown.
    ''' </summary>
    Public Function GetSettingsValue(ByVal SettingFieldName As String) As Object

        Try
            Dim obj As Object
            ' SqlCommand1 was bound to SqlConnection1 during initialization, so only its text
            ' changes here. The explicit Open is needed because ExecuteReader, unlike Fill, does
            ' not open a closed connection.
            SqlCommand1.CommandText = "Select " & QuoteColumnName(SettingFieldName) & " From Settings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader
            SqlDataReader1 = SqlCommand1.ExecuteReader
            ' The loop keeps overwriting obj, so with several rows the value comes from the final
            ' row read. With the usual single row, it is that row's value.
            While SqlDataReader1.Read
                obj = SqlDataReader1(0)
            End While
            SqlDataReader1.Close()
            SqlConnection1.Close()
            Return obj
        Catch ex As Exception
            Throw ex
        Finally
            ' Covers the failure path. If ExecuteReader or Read throws, the explicit Close above
            ' is skipped, and this closes the connection instead.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same as GetSettingsData, but fills from WebSettings. Through the adapter's mapping the rows
    ''' land in the dataset's Settings table. Typed members reach only columns whose names match
    ''' that table, while other WebSettings columns are added to it and are reachable by name.
    ''' </summary>
    Public Function GetWebSettingsData() As dsSettings.SettingsRow

        Try
            'Clear the datasets
            DsSettings1.Clear()

            'Set the datadapter sql property
            daSettings.SelectCommand.CommandText = "Select * From WebSettings"

            'Fill the dataset
            daSettings.Fill(DsSettings1)

            'return first row of Settings datatable
            Return DsSettings1.Tables(0).Rows(0)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same as GetSettingsValue against WebSettings, with the same last-row, Nothing and DBNull
    ''' outcomes.
    ''' </summary>
    Public Function GetWebSettingsValue(ByVal SettingFieldName As String) As Object

        Try
            Dim obj As Object
            SqlCommand1.CommandText = "Select " & QuoteColumnName(SettingFieldName) & " From WebSettings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader
            SqlDataReader1 = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                obj = SqlDataReader1(0)
            End While
            SqlDataReader1.Close()
            SqlConnection1.Close()
            Return obj
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Turns a caller-supplied column name into one bracketed identifier. Surrounding whitespace is
    ''' trimmed, and an already bracketed name is unwrapped first. QuoteIdentifier then doubles any
    ''' closing bracket inside, so a]b gives [a]]b]. Passing Nothing fails at Trim.
    ''' </summary>
    Private Shared Function QuoteColumnName(ByVal ColumnName As String) As String
        Using builder As New SqlClient.SqlCommandBuilder()
            Dim name As String = ColumnName.Trim()
            ' Without this unwrap, [Fax_Username] would be quoted as [[Fax_Username]]], a column
            ' name that does not exist.
            If name.StartsWith("[") AndAlso name.EndsWith("]") Then
                name = builder.UnquoteIdentifier(name)
            End If
            Return builder.QuoteIdentifier(name)
        End Using
    End Function

    ''' <summary>
    ''' Returns the Revenue_DefaultInvoiceReportPath_Browser setting, or a fixed relative report
    ''' path when it is blank. ToString turns a NULL column into an empty string, so NULL, empty and
    ''' whitespace-only values all fall back to the default, for example a value of three spaces.
    ''' </summary>
    Public Function GetDefaultInvoiceReportPathNoParams() As String

        Try
            Dim str As String = ""
            SqlCommand1.CommandText = "Select Revenue_DefaultInvoiceReportPath_Browser From Settings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                str = SqlDataReader1(0).ToString
            End While
            ' Trim only decides emptiness. A non-blank value is returned untrimmed, with any
            ' surrounding spaces kept.
            If Trim(str) <> "" Then
                Return str
            Else
                Return "\Reports\Revenue_Invoices_NoParams.rpt"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same lookup-with-fallback pattern, reading Revenue_DefaultInvoiceReportPath_Menu and falling
    ''' back to the parameterised invoice report path.
    ''' </summary>
    Public Function GetDefaultInvoiceReportPathWithParams() As String

        Try
            Dim str As String = ""
            SqlCommand1.CommandText = "Select Revenue_DefaultInvoiceReportPath_Menu From Settings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                str = SqlDataReader1(0).ToString
            End While
            SqlDataReader1.Close()
            If Trim(str) <> "" Then
                Return str
            Else
                Return "\Reports\Revenue_Invoices.rpt"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads Revenue_DefaultStatementPath_Tran, falling back to the statement report whose name
    ''' refers to a profile ID parameter when the column is NULL or blank.
    ''' </summary>
    Public Function GetDefaultStatementReportPathProfileIDParam() As String

        Try
            Dim str As String = ""
            SqlCommand1.CommandText = "Select Revenue_DefaultStatementPath_Tran From Settings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                str = SqlDataReader1(0).ToString
            End While
            SqlDataReader1.Close()
            If Trim(str) <> "" Then
                Return str
            Else
                Return "\Reports\Revenue_Statement_ProfileIDParam.rpt"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads Revenue_DefaultStatementPath_Menu, falling back to the general statement report path
    ''' under the same blank rules.
    ''' </summary>
    Public Function GetDefaultStatementReportPathWithParams() As String

        Try
            Dim str As String = ""
            SqlCommand1.CommandText = "Select Revenue_DefaultStatementPath_Menu From Settings"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                str = SqlDataReader1(0).ToString
            End While
            SqlDataReader1.Close()
            If Trim(str) <> "" Then
                Return str
            Else
                Return "\Reports\Revenue_Statement.rpt"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the user number assigned to a prospect profile when prospect protection is on, and 0
    ''' otherwise. Three queries run in order on the shared connection: the protection flag, the
    ''' profile's AssignedTo where Prospect = 1, then the Username for that number. The name goes to
    ''' UserNameWithProspectProtectionRights, not the return value. When
    ''' IG_Version.IsStandardVersion is True, nothing is queried and 0 is returned.
    ''' </summary>
    Public Function GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(ByVal ProfileID As Integer) As Integer

        Try
            Dim int As Integer = 0
            Dim bol As Boolean = False

            'Is this the standard version
            If IG_Version.IsStandardVersion = False Then
                'get value from setting table
                SqlCommand1.CommandText = "Select Sales_ProspectProtection From Settings"
                SqlConnection1.Open()
                Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                ' GetBoolean needs a bit value. A NULL flag makes it throw, and that is rethrown
                ' to the caller.
                While SqlDataReader1.Read
                    bol = SqlDataReader1.GetBoolean(0)
                End While
                SqlDataReader1.Close()
                ' Each reader is closed, and the connection with it, before the command text
                ' changes and the next query opens the connection again.
                SqlConnection1.Close()
                'if prospect protection was setup, then get the user number who can
                'edit the passed profile id
                If bol = True Then
                    ' If no row matches, because the profile is not a prospect or does not exist,
                    ' int stays 0. A NULL AssignedTo makes GetInt32 throw instead.
                    SqlCommand1.CommandText = "Select AssignedTo From Profile Where Prospect = 1 AND ProfileID = " & ProfileID.ToString
                    SqlConnection1.Open()
                    Dim SqlDataReader2 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                    While SqlDataReader2.Read
                        int = SqlDataReader2.GetInt32(0)
                    End While
                    SqlDataReader2.Close()
                    SqlConnection1.Close()

                    'we now have the user number that can edit the passed profile id
                    'Get the UserName so that it can be displayed to the user if he/she attempts to edit passed profile id
                    SqlCommand1.CommandText = "Select Username From Users Where Usernum = " & int.ToString
                    ' With int still 0, this searches for Usernum 0. If no Users row matches, the
                    ' name field keeps whatever it held before.
                    SqlConnection1.Open()
                    Dim SqlDataReader3 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                    While SqlDataReader3.Read
                        mstr_UserNameWithProspectProtectionRights = SqlDataReader3.GetString(0)
                    End While
                    SqlDataReader3.Close()
                    SqlConnection1.Close()
                End If
            End If
            Return int

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same three-step check for a sales opportunity. The difference is that the AssignedTo query
    ''' filters only by SalesID, with no Prospect condition.
    ''' </summary>
    Public Function GetTheUserWhoHasProspectProtectedRightsToThePassedSalesID(ByVal SalesID As Integer) As Integer

        Try
            Dim int As Integer = 0
            Dim bol As Boolean = False

            'Is this the standard version
            If IG_Version.IsStandardVersion = False Then
                'get value from setting table
                SqlCommand1.CommandText = "Select Sales_ProspectProtection From Settings"
                SqlConnection1.Open()
                Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                While SqlDataReader1.Read
                    bol = SqlDataReader1.GetBoolean(0)
                End While
                SqlDataReader1.Close()
                SqlConnection1.Close()
                'if prospect protection was setup, then get the user number who can
                'edit the passed sales id
                If bol = True Then
                    ' A missing SalesID leaves int at 0, and the name lookup then runs for Usernum
                    ' 0, as in the profile version.
                    SqlCommand1.CommandText = "Select AssignedTo From SalesOpportunity Where SalesID = " & SalesID.ToString
                    SqlConnection1.Open()
                    Dim SqlDataReader2 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                    While SqlDataReader2.Read
                        int = SqlDataReader2.GetInt32(0)
                    End While
                    SqlDataReader2.Close()
                    SqlConnection1.Close()

                    'we now have the user number that can edit the passed sales id
                    'Get the UserName so that it can be displayed to the user if he/she attempts to edit passed sales id
                    SqlCommand1.CommandText = "Select Username From Users Where Usernum = " & int.ToString
                    SqlConnection1.Open()
                    Dim SqlDataReader3 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                    While SqlDataReader3.Read
                        ' Overwrites the shared name field. A caller checking two IDs in a row
                        ' sees only the later name.
                        mstr_UserNameWithProspectProtectionRights = SqlDataReader3.GetString(0)
                    End While
                    SqlDataReader3.Close()
                    SqlConnection1.Close()
                End If
            End If
            Return int

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Writes every in-memory setting to the Settings row whose ID equals the ID property. It uses
    ''' one concatenated UPDATE run through a new IG_Data instance, not the component's own
    ''' connection. String fields go in as their stored quoted literals and integers as bare
    ''' numbers. It returns True once ExecuteUpdateCommand returns; any failure is rethrown, so
    ''' False never reaches the caller.
    ''' </summary>
    Public Function UpdateSettings() As Boolean

        Dim bol As Boolean = False
        Try

            Dim dac As New IG_Data("")
            'Build Sql command and execute
            Dim sql As String
            ' Worked example: with TaskOverDueFontColor set to Red and Sales_ProspectProtection
            ' set to 1, the text contains TaskOverDueFontColor = 'Red', and later
            ' Sales_ProspectProtection = 1,. The column list here is much wider than the adapter's
            ' mapping, so this is the path that saves the remaining settings.
            sql = "UPDATE Settings SET " & _
            "TaskOverDueFontColor = " & mstr_TaskOverDueFontColor & ", " & _
            "TaskOverDueBackColor = " & mstr_TaskOverDueBackColor & ", " & _
            "TaskMustConfirmFontColor = " & mstr_TaskMustConfirmFontColor & ", " & _
            "TaskMustConfirmBackColor = " & mstr_TaskMustConfirmBackColor & ", " & _
            "Fax_Username = " & mstr_Fax_Username & ", " & _
            "Fax_Password = " & mstr_Fax_Password & ", " & _
            "Revenue_DefaultInvoiceReportPath_Menu = " & mstr_Revenue_DefaultInvoiceReportPath_Menu & ", " & _
            "Revenue_DefaultInvoiceReportPath_Browser = " & mstr_Revenue_DefaultInvoiceReportPath_Browser & ", " & _
            "Revenue_DefaultStatementPath_Tran = " & mstr_Revenue_DefaultStatementPath_Tran & ", " & _
            "Revenue_DefaultStatementPath_Menu = " & mstr_Revenue_DefaultStatementPath_Menu & ", " & _
            "Sales_ProspectProtection = " & mint_Sales_ProspectProtection & ", " & _
            "TPN_VendorCode = " & mstr_TPN_VendorCode & ", " & _
            "TPN_Password = " & mstr_TPN_Password & ", " & _
            "TPN_EncryptionKey = " & mstr_TPN_EncryptionKey & ", " & _
            "CC_AcceptMC = " & mint_CC_AcceptMC & ", " & _
            "CC_AcceptVisa = " & mint_CC_AcceptVisa & ", " & _
            "CC_AcceptDisc = " & mint_CC_AcceptDisc & ", " & _
            "CC_AcceptAmex = " & mint_CC_AcceptAmex & ", " & _
            "Event_CommunityRequestEmail = " & mstr_Event_CommunityRequestEmail & ", " & _
            "COM_DefaultHTMLMessage = " & mstr_COM_DefaultHTMLMessage & ", " & _
            "COM_SMTPServer = " & mstr_COM_SMTPServer & ", " & _
            "COM_SMTPUsername = " & mstr_COM_SMTPUsername & ", " & _
            "COM_SMTPPassword = " & mstr_COM_SMTPPassword & ", " & _
            "COM_SMTPDomain = " & mstr_COM_SMTPDomain & ", " & _
            "COM_SMTPPort = " & mint_COM_SMTPPort & ", " & _
            "COM_SMTPDeliveryMethod = " & mint_COM_SMTPDeliveryMethod & ", " & _
            "COM_SMTPPickupLocation = " & mstr_COM_SMTPPickupLocation & ", " & _
            "COM_SMTPUseWindowsUserCredentials = " & mint_COM_SMTPUseWindowsUserCredentials & ", " & _
            "COM_SMTPEnableSSL = " & mint_COM_SMTPEnableSSL & ", " & _
            "COM_SMTPTimeout = " & mint_COM_SMTPTimeout & ", " & _
            "COM_SMTPSendLocally = " & mint_COM_SMTPSendLocally & ", " & _
            "AUDIT_Profile = " & mint_AUDIT_Profile & ", " & _
            "AUDIT_Billing = " & mint_AUDIT_Billing & ", " & _
            "AUDIT_Invoice = " & mint_AUDIT_Invoice & ", " & _
            "AUDIT_Payment = " & mint_AUDIT_Payment & ", " & _
            "AUDIT_Adjustment = " & mint_AUDIT_Adjustment & ", " & _
            "AUDIT_SalesOpportunity = " & mint_AUDIT_SalesOpportunity & ", " & _
            "AUDIT_Tasks = " & mint_AUDIT_Tasks & ", " & _
            "AUDIT_Affiliation = " & mint_AUDIT_Affiliation & ", " & _
            "AUDIT_EventRegistration = " & mint_AUDIT_EventRegistration & ", " & _
            "QB_ApplicationDirectory = " & mstr_QB_ApplicationDirectory & ", " & _
            "QB_CompanyFile = " & mstr_QB_CompanyFile & ", " & _
            "PayPal_Username = " & mstr_PayPal_Username & ", " & _
            "PayPal_IPAddress = " & mstr_PayPal_IPAddress & ", " & _
            "WebContent_ApprovalRole = " & mint_WebContent_ApprovalRole & ", " & _
            "WebContent_RequireApproval = " & mint_WebContent_RequireApproval & ", " & _
            "Revenue_AnnonymousProfileID = " & mint_Revenue_AnnonymousProfileID & ", " & _
            "Revenue_DefaultPaymentTypeID = " & mint_Revenue_DefaultPaymentTypeID & ", " & _
            "Revenue_CCProcessMethod = " & mint_Revenue_CCProcessMethod & ", " & _
            "ET_Username = " & mstr_ET_Username & ", " & _
            "ET_Password = " & mstr_ET_Password & ", " & _
            "ET_EntityID = " & mint_ET_EntityID & ", " & _
            "ET_FTPUsername = " & mstr_ET_FTPUsername & ", " & _
            "ET_FTPPassword = " & mstr_ET_FTPPassword & ", " & _
            "AFFINITY_AffCodeTypeID = " & mint_AFFINITY_AffCodeTypeID & ", " & _
            "AFFINITY_ContentTypeID =" & mint_AFFINITY_ContentTypeID & ", " & _
            "CapWiz_Username = " & mstr_CapWiz_Username & ", " & _
            "CapWiz_Password = " & mstr_CapWiz_Password & ", " & _
            "CapWiz_ClientID = " & mstr_CapWiz_ClientID & ", " & _
            "AuthNet_Username = " & mstr_AuthNet_Username & ", " & _
            "AuthNet_Password = " & mstr_AuthNet_Password & ", " & _
            "AuthNet_TranKey = " & mstr_AuthNet_TranKey & ", " & _
            "MDGP_ConnectionString = " & mstr_MDGP_ConnectionString & ", " & _
            "ZIP_EnableLookup = " & mstr_ZIP_EnableLookup & ", " & _
            "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = " & mint_Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions & ", " & _
            "Revenue_LockOutTransactionDates = " & mint_Revenue_LockOutTransactionDates & ", " & _
            "Revenue_TransactionLockOutDate = " & mstr_Revenue_TransactionLockOutDate & ", " & _
            "SEO_DisableLegacyURLRedirects = " & mint_SEO_DisableLegacyURLRedirects & ", " & _
            "CC_HideCCNum = " & mint_CC_HideCCNum & ", " & _
            "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = " & mint_Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut & ", " & _
            "ConstantContact_Username = " & mstr_ConstantContact_Username & ", " & _
            "ConstantContact_Password = " & mstr_ConstantContact_Password & ", " & _
            "ARBEnabled = " & mint_ARBEnabled & ", " & _
            "CardOnFileEnabled = " & WC_Data.GetBooleanSQLValue(mbol_CardOnFileEnabled) & " " & _
            "WHERE ID = " & mint_ID

            dac.ExecuteUpdateCommand(sql, Nothing, Nothing)
            dac.Dispose()
            ' Reached only when ExecuteUpdateCommand returns without throwing. The result reflects
            ' that, not a count of changed rows.
            bol = True

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the component's own connection if an earlier call left it open. The UPDATE
            ' itself went through dac.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        Return bol
    End Function

#End Region

End Class
