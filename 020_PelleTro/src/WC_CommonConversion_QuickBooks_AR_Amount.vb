' Turns the invoice rows of a QuickBooks A/R spreadsheet export into invoice, line item, payment
' header and invoice payment rows, then uploads them to a SQL Server database through
' ConversionGateway. InitializeSettings registers the user-editable settings, and
' InitializeConversion builds both connections from them. RunConversion then loads revenue items
' and, when overwriting is off, seeds the ID counters from the destination. It then builds rows in
' AddTransactions and uploads them in PopulateTargetDatabase. The four in-memory tables and the
' three ID counters are fields shared by those steps, so the steps must run in that order. Profile
' IDs with no matching destination profile are skipped, logged and written to a text file beside
' the spreadsheet.
Imports System.ComponentModel
Imports WelviNo

<Serializable()>
Public Class WC_CommonConversion_QuickBooks_AR_Amount
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Only the member names matter to the shown code: CreateConversionSettingFromEnum stores the
    ''' name and GetConversionSettingFromEnum looks a setting up by it, so renaming a member changes
    ''' the key both sides use.
    ''' </summary>
    Public Enum ConversionSettingEnum
        [None] = 0
        [Custom] = 1
        QuickBooks_Excel_File_Path = 2
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Overwrite_Existing_Data = 14
    End Enum

    ''' <summary>
    ''' The destination SelectCommand is shared by every destination query; each caller replaces
    ''' CommandText, so these queries run one after another, never concurrently.
    ''' </summary>
    Private DestinationConnectionObject As New SqlClient.SqlConnection
    Private DestinationDataAdapter As SqlClient.SqlDataAdapter

    Private SourceConnectionObject As Data.OleDb.OleDbConnection
    Private SourceDataAdapter As Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Rows accumulate here during AddTransactions and stay in memory until PopulateTargetDatabase
    ''' hands each table to the gateway.
    ''' </summary>
    Private DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable

    ''' <summary>
    ''' Each counter holds the last ID issued and is incremented before use, so from zero the first
    ''' new ID is 1; GetStartingNumbers can seed them first, e.g. an existing max invoicenum of 120
    ''' makes the first new invoice 121.
    ''' </summary>
    Private int_InvoiceNum As Integer = 0
    Private int_InvoiceLineItemID As Integer = 0
    Private int_PaymentID As Integer = 0

    ''' <summary>
    ''' Keys are trimmed revenue item names in their stored case; values are the matching itemnum,
    ''' filled by Fill_hst_RevenueItems.
    ''' </summary>
    Private hst_RevenueItems As New Collections.Hashtable

    ''' <summary>
    ''' The lookup key is the enum member's name, e.g. Overwrite_Existing_Data finds the setting
    ''' created under that same name.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim setting As New WelviNo.WC_ConversionSetting

        Return GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
    End Function

    ''' <summary>
    ''' Returns a setting not yet in ConversionSettings; Custom is left unnamed, and every other
    ''' member gets its own name as the lookup key.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim setting As New WelviNo.WC_ConversionSetting

        If objEnum <> ConversionSettingEnum.Custom Then
            setting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If

        Return setting
    End Function

    ''' <summary>
    ''' The conversion starts marked inactive.
    ''' </summary>
    Public Sub New()
        Me.Name = "QuickBooks Transactions With ProfileID - A/R Amount"
        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.QuickBooks

        Me.Inactive = True
    End Sub

    ''' <summary>
    ''' Registers six settings in a fixed order; the server name defaults to this machine's name,
    ''' and overwriting defaults to True.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Intializing Settings " & Me.Name)

        Dim objClearTableSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        objClearTableSetting.Description = "Please specify true if you want to clear all transaction tables before doing the conversion.  DO NOT ANSWER TRUE IF YOU HAVE TRANSACTIONS THAT CAME INTO BELBENIX FROM SOME OTHER SOURCE."
        objClearTableSetting.DataType = GetType(Boolean)
        objClearTableSetting.Value = True

        Dim objExcelFileSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path)
        objExcelFileSetting.Description = "Please enter the folder path to the source QuickBooks Excel file."
        objExcelFileSetting.DataType = GetType(String)
        ' The setting holds a folder, not a file: InitializeConnectionStrings appends QBAR.XLS to
        ' it, and AddTransactions writes ProfilesNotFound.txt into it.
        objExcelFileSetting.ValueIsFolderLookUp = True
        objExcelFileSetting.ValueIsEditable = False
        objExcelFileSetting.Value = ""

        Dim objServerNameSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)

        objServerNameSetting.Description = "Please enter the server name where your SyvaTix SQL Server database resides."
        objServerNameSetting.DataType = GetType(String)
        objServerNameSetting.Value = My.Computer.Name

        Dim objDBCatalogNameSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objDBCatalogNameSetting.Description = "Please enter the catalog name of your SyvaTix SQL Server database."
        objDBCatalogNameSetting.DataType = GetType(String)
        objDBCatalogNameSetting.Value = ""

        Dim objDBUsernameSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objDBUsernameSetting.Description = "Please enter your SyvaTix SQL Server database username."
        objDBUsernameSetting.DataType = GetType(String)
        objDBUsernameSetting.Value = ""

        Dim objDBPasswordSetting As WelviNo.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objDBPasswordSetting.Description = "Please enter your SyvaTix SQL Server database password."
        objDBPasswordSetting.DataType = GetType(String)
        objDBPasswordSetting.Value = ""

        Me.ConversionSettings.Add(objClearTableSetting)
        Me.ConversionSettings.Add(objExcelFileSetting)
        Me.ConversionSettings.Add(objServerNameSetting)
        Me.ConversionSettings.Add(objDBCatalogNameSetting)
        Me.ConversionSettings.Add(objDBUsernameSetting)
        Me.ConversionSettings.Add(objDBPasswordSetting)
    End Sub

    ''' <summary>
    ''' Must run after the settings hold their final values, because both strings are read from them
    ''' once here and not refreshed later.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        ' HDR=Yes makes the sheet's first row the column names used by AddTransactions, and IMEX=1
        ' makes the Jet provider read mixed-type columns as text.
        SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString & "\QBAR.XLS;Extended Properties='Excel 8.0;HDR=Yes;IMEX=1;'"
        ' The nested concatenation yields, for server SRV and catalog DB, "Data Source=SRV;Initial
        ' Catalog=DB;User ID=<user>;Password=<password>", a SQL Server login rather than
        ' integrated security.
        DestinationConnectionString = ("Data Source=" _
                    & (GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & (";Initial Catalog=" _
                    & (GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & (";User ID=" _
                    & (GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & (";Password=" _
                    & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString)))))))
        SourceConnectionObject = New System.Data.OleDb.OleDbConnection(SourceConnectionString)
        SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
        SourceDataAdapter.SelectCommand.Connection = Me.SourceConnectionObject
        SourceDataAdapter.SelectCommand.CommandTimeout = 360

        DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(DestinationConnectionString)
        DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
        DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        DestinationDataAdapter.SelectCommand.Connection = Me.DestinationConnectionObject
        DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        ' The gateway receives the same destination string and performs all four uploads in
        ' PopulateTargetDatabase.
        ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)
    End Sub

    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    ''' <summary>
    ''' An invalid folder only adds a message; nothing is thrown here, so the run continues with
    ''' that path.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            InitializeConnectionStrings()

            Dim strQBFilePath As String = GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString

            If System.IO.Directory.Exists(strQBFilePath) = False Then
                AddMessage("The path " & strQBFilePath & " is invalid.")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Errors from any step are caught and logged below, not rethrown, so callers see no exception
    ''' when a run fails partway through.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            AddMessage("Running Conversion " & Me.Name)
            Dim objClearTableSetting As WelviNo.WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)

            ' The revenue item load runs first and, like every destination query, uses the shared
            ' destination adapter.
            Fill_hst_RevenueItems()

            ' With overwriting off, counters continue from the destination maxima so new IDs
            ' follow existing ones; with it on, they start at 1.
            If Convert.ToBoolean(objClearTableSetting.Value) = False Then
                GetStartingNumbers()
            End If

            AddTransactions()
            PopulateTargetDatabase()


            ' Reached only when every step succeeds; an exception jumps past this disposal.
            DestinationDataAdapter.Dispose()
        Catch ex As Exception
            AddMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Uploads in a fixed order, invoices, line items, invoice payments, then payment headers,
    ''' reporting progress against the total row count. With 10 invoices, 10 line items and 4 rows
    ''' each of payments and headers, the total is 28, and the line item message reports 10
    ''' processed.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()
        Dim settingClear As WelviNo.WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        Dim bClear As Boolean

        ' bClear stays False unless the setting reports ValueIsBoolean; RunConversion reads the
        ' same value through Convert.ToBoolean without this check.
        If settingClear.ValueIsBoolean Then
            bClear = Convert.ToBoolean(settingClear.Value)
        End If

        Dim int_TotalRecords As Integer = 0

        int_TotalRecords += DestTable_InvoiceLineItem.Count
        int_TotalRecords += DestTable_Invoice.Count
        int_TotalRecords += DestTable_InvoicePayments.Count
        int_TotalRecords += DestTable_PaymentHeader.Count

        Dim int_ProcessedRecords As Integer = 0
        Dim datStartDate As Date = Date.Now

        AddMessage("Uploading Invoice : " & DestTable_Invoice.Count.ToString, int_TotalRecords, int_ProcessedRecords, datStartDate, 90)
        ConversionGateway.PopulateInvoiceTable(DestTable_Invoice,
                                               bClear,
                                               True,
                                               Nothing)
        int_ProcessedRecords += DestTable_Invoice.Count

        AddMessage("Uploading InvoiceLineItem : " & DestTable_InvoiceLineItem.Count.ToString, int_TotalRecords, int_ProcessedRecords, datStartDate, 90)
        ConversionGateway.PopulateInvoiceLineItemTable(DestTable_InvoiceLineItem,
                                               bClear,
                                               True,
                                               Nothing)
        int_ProcessedRecords += DestTable_InvoiceLineItem.Count

        AddMessage("Uploading InvoicePayments : " & DestTable_InvoicePayments.Count.ToString, int_TotalRecords, int_ProcessedRecords, datStartDate, 90)
        ConversionGateway.PopulateInvoicePaymentsTable(DestTable_InvoicePayments,
                                               bClear,
                                               True,
                                               Nothing)
        int_ProcessedRecords += DestTable_InvoicePayments.Count

        AddMessage("Uploading PaymentHeader : " & DestTable_PaymentHeader.Count.ToString, int_TotalRecords, int_ProcessedRecords, datStartDate, 90)
        ConversionGateway.PopulatePaymentHeaderTable(DestTable_PaymentHeader,
                                               bClear,
                                               True,
                                               Nothing)
        int_ProcessedRecords += DestTable_PaymentHeader.Count

        ' Written only after all four uploads return.
        Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim)
    End Sub

    ''' <summary>
    ''' Reads sheet rows with a non-empty profileid, a positive amount and type Invoice, and looks
    ''' up each profile in the destination. Each matched row becomes one invoice and one line item;
    ''' when the row's paid column is "X", it also becomes one payment header and one invoice
    ''' payment for the full amount.
    ''' </summary>
    Public Overridable Sub AddTransactions()

        Dim dtbAR As New DataTable
        Dim dadAR As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        ' Jet SQL over the worksheet named sheet1; the column names here and below come from the
        ' header row.
        dadAR.SelectCommand.CommandText = "select * from [sheet1$] where profileid <> '' and amount > 0 and type = 'Invoice'"
        dadAR.Fill(dtbAR)

        dadAR.Dispose()

        Dim intTotalrecords As Integer = dtbAR.Rows.Count

        ' Only missing profiles are tracked: the first list holds upper-cased IDs so each is
        ' reported once regardless of case, and the builder collects the text for
        ' ProfilesNotFound.txt.
        Dim al_ProfilesNotFound As New ArrayList
        Dim al_ProfilesNotFoundWritten As New ArrayList
        Dim stbProfilesNotFound As New System.Text.StringBuilder("")

        For Each drAR As DataRow In dtbAR.Rows
            Dim strAddress1 As String = ""
            Dim strCity As String = ""
            Dim strState As String = ""
            Dim strZip As String = ""
            Dim strZipExt As String = ""

            Dim dtbProfile As New DataTable
            Dim intProfileID As Integer = 0

            ' One parameterized round trip per spreadsheet row; the sheet value is passed as-is as
            ' @profileid.
            DestinationDataAdapter.SelectCommand.CommandText = "select profileid, address1, city, state, zip, zipext from profile where profileid = @profileid"
            DestinationDataAdapter.SelectCommand.Parameters.Clear()
            DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@profileid", drAR("profileid"))
            dtbProfile.Clear()
            DestinationDataAdapter.Fill(dtbProfile)
            ' The parameter is cleared again so the shared SelectCommand holds no leftover
            ' parameter when its text is changed for the next query.
            DestinationDataAdapter.SelectCommand.Parameters.Clear()
            If dtbProfile.Rows.Count > 0 Then

                ' If several rows came back, the last one's values win; each assignment converts
                ' from Object, so a DBNull address column raises InvalidCastException, which
                ' RunConversion catches, ending the run.
                For Each drProfile As DataRow In dtbProfile.Rows
                    intProfileID = drProfile("profileid")
                    strAddress1 = drProfile("address1")
                    strCity = drProfile("city")
                    strState = drProfile("state")
                    strZip = drProfile("zip")
                    strZipExt = drProfile("zipext")

                Next
            Else
                ' Matching is case-insensitive: "ab12" and then "AB12" produce a single message
                ' and a single line in the file, using the first spelling seen.
                If al_ProfilesNotFound.Contains(drAR("profileid").ToString.Trim.ToUpper) = False Then
                    AddMessage("Profile not found:  " & drAR("profileid").ToString.Trim)
                    If al_ProfilesNotFoundWritten.Contains(drAR("profileid").ToString.Trim) = False Then
                        ' Each ID is preceded by CRLF, so the written file begins with an empty
                        ' line.
                        stbProfilesNotFound.Append(vbCrLf & drAR("profileid").ToString.Trim)
                        al_ProfilesNotFoundWritten.Add(drAR("profileid").ToString.Trim)
                    End If
                    al_ProfilesNotFound.Add(drAR("profileid").ToString.Trim.ToUpper)
                End If
            End If

            dtbProfile.Dispose()

            ' intProfileID stays 0 when no profile matched, so that row is skipped; counters
            ' advance only for converted rows, keeping new IDs consecutive.
            If intProfileID > 0 Then
                int_InvoiceNum += 1
                int_InvoiceLineItemID += 1


                ' All four rows are created up front, but the payment rows are added to their
                ' tables only when the row is paid.
                Dim drInvoice As dsInvoice.InvoiceRow = DestTable_Invoice.NewInvoiceRow

                Dim drInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow = DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                Dim drInvoicePayment As dsInvoicePayments.InvoicePaymentsRow = DestTable_InvoicePayments.NewInvoicePaymentsRow

                Dim drPaymentHeader As dsPaymentHeader.PaymentHeaderRow = DestTable_PaymentHeader.NewPaymentHeaderRow

                Dim double_PaidAmount As Double = 0
                ' The open balance column is only logged, never stored.
                AddMessage(drAR("name").ToString.Trim & " " & drAR("num").ToString.Trim & " " & drAR("amount") & " " & drAR("open balance"))

                drInvoice.InvoiceNum = int_InvoiceNum
                ' For num 1001 and trans # 55, this gives "QB Trans 1001 Trans # 55".
                drInvoice.ReferenceNum = "QB Trans " & drAR("num").ToString.Trim & " Trans # " & drAR("trans #").ToString.Trim
                drInvoice.InvoiceDate = drAR("date")
                drInvoice.ProfileID = intProfileID
                drInvoice.DateDue = drAR("due date")
                ' Rounded to two places; the line item's Amount and UnitPrice copy this rounded
                ' value.
                drInvoice.TotalCost = Math.Round(CDbl(drAR("amount")), 2)
                drInvoice.Memo = drAR("memo").ToString.Trim
                drInvoice.Attention = ""
                drInvoice.BillToName = drAR("name").ToString.Trim
                drInvoice.BillToAddress1 = strAddress1
                drInvoice.BillToCity = strCity
                drInvoice.BillToState = strState
                drInvoice.BillToZip = strZip
                drInvoice.BillToZipExt = strZipExt
                drInvoice.Batch_Creation = "Converted from QB Export"
                drInvoice.DiscountAmount = 0
                drInvoice.DateCreated = Date.Now
                drInvoice.DateChanged = Date.Now

                ' Each invoice gets exactly one line item with the generic item "Unknown", ItemNum
                ' 0 and quantity 1, dated on the invoice date for both ends of the service period.
                drInvoiceLineItem.LineItemID = int_InvoiceLineItemID
                drInvoiceLineItem.InvoiceNum = drInvoice.InvoiceNum
                drInvoiceLineItem.Item = "Unknown"
                drInvoiceLineItem.ItemNum = 0
                drInvoiceLineItem.Amount = drInvoice.TotalCost
                drInvoiceLineItem.UnitPrice = drInvoiceLineItem.Amount
                drInvoiceLineItem.Quantity = 1
                drInvoiceLineItem.Descr = drInvoice.Memo
                drInvoiceLineItem.DateCreated = Date.Now
                drInvoiceLineItem.DateChanged = Date.Now
                drInvoiceLineItem.ApplyDate = drInvoice.InvoiceDate
                drInvoiceLineItem.ServicePeriod_StartPeriod = drInvoiceLineItem.ApplyDate
                drInvoiceLineItem.ServicePeriod_EndPeriod = drInvoiceLineItem.ApplyDate

                DestTable_InvoiceLineItem.Rows.Add(drInvoiceLineItem)

                ' The sheet filter already requires amount > 0, but rounding can reach zero: 0.004
                ' rounds to 0.00, so no payment is created and AmountPaid stays 0. The paid test
                ' trims and upper-cases, so "x" also counts.
                If drAR("paid").ToString.Trim.ToUpper = "X" And drInvoiceLineItem.Amount > 0 Then
                    int_PaymentID += 1

                    ' One counter value serves as both PaymentHeaderID and the invoice payment's
                    ' PaymentID, and the payment is dated on the invoice date.
                    drPaymentHeader.PaymentHeaderID = int_PaymentID
                    drPaymentHeader.PaymentDate = drInvoice.InvoiceDate
                    drPaymentHeader.ProfileID = drInvoice.ProfileID
                    drPaymentHeader.Amount = drInvoiceLineItem.Amount

                    drPaymentHeader.PaymentTypeID = 2
                    drPaymentHeader.Refno = ""
                    drPaymentHeader.Batch_Creation = drInvoice.Batch_Creation
                    drPaymentHeader.DateCreated = Date.Now
                    drPaymentHeader.DateChanged = Date.Now

                    DestTable_PaymentHeader.Rows.Add(drPaymentHeader)

                    ' Ties the payment to its header, the invoice and the single line item, all
                    ' with the IDs assigned above.
                    drInvoicePayment.PaymentHeaderID = drPaymentHeader.PaymentHeaderID
                    drInvoicePayment.PaymentID = drPaymentHeader.PaymentHeaderID
                    drInvoicePayment.PaymentDate = drPaymentHeader.PaymentDate
                    drInvoicePayment.ProfileID = drPaymentHeader.ProfileID
                    drInvoicePayment.Amount = drPaymentHeader.Amount
                    drInvoicePayment.PaymentTypeID = drPaymentHeader.PaymentTypeID
                    drInvoicePayment.InvoiceNumber = drInvoice.InvoiceNum
                    drInvoicePayment.InvoiceLineItemID = drInvoiceLineItem.LineItemID
                    drInvoicePayment.Refno = ""
                    drInvoicePayment.Batch_Creation = drInvoice.Batch_Creation
                    drInvoicePayment.DateCreated = Date.Now
                    drInvoicePayment.DateChanged = Date.Now

                    double_PaidAmount = drInvoicePayment.Amount

                    DestTable_InvoicePayments.Rows.Add(drInvoicePayment)
                End If

                ' AmountPaid is either the whole rounded amount or 0; partial payments are not
                ' represented.
                drInvoice.AmountPaid = double_PaidAmount

                ' The invoice row is added last, after its line item and any payment rows exist.
                DestTable_Invoice.Rows.Add(drInvoice)
            End If
        Next

        dtbAR.Dispose()

        ' Overwrites any earlier file on each run, even when no profile was missing.
        My.Computer.FileSystem.WriteAllText((GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString & "\ProfilesNotFound.txt"), stbProfilesNotFound.ToString, False)

        dadAR.Dispose()

    End Sub

    ''' <summary>
    ''' Each call builds a new adapter with its own connection from SourceConnectionString;
    ''' DataAdapter.Fill opens and closes that connection itself when it is closed.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As System.Data.OleDb.OleDbDataAdapter
        Dim objDataAdapter As New System.Data.OleDb.OleDbDataAdapter
        objDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
        objDataAdapter.SelectCommand.Connection = New System.Data.OleDb.OleDbConnection(SourceConnectionString)
        objDataAdapter.SelectCommand.CommandTimeout = 360
        Return objDataAdapter
    End Function

    ''' <summary>
    ''' ISNULL(max(...),0) yields 0 for empty tables, so numbering still starts at 1; the payment
    ''' counter is seeded from invoicepayments.paymentid and also supplies PaymentHeaderID values.
    ''' </summary>
    Public Sub GetStartingNumbers()
        Dim dtbMaxInvoiceNum As New DataTable

        DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(invoicenum),0) as invoicenum from invoice"
        DestinationDataAdapter.Fill(dtbMaxInvoiceNum)

        For Each dr As DataRow In dtbMaxInvoiceNum.Rows
            ' The aggregate query returns one row, so the loop assigns once.
            int_InvoiceNum = dr("invoicenum")
        Next

        dtbMaxInvoiceNum.Dispose()

        Dim dtbMaxLineItemNum As New DataTable

        DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(lineitemid),0) as lineitemid from invoicelineitem"
        DestinationDataAdapter.Fill(dtbMaxLineItemNum)

        For Each dr As DataRow In dtbMaxLineItemNum.Rows
            int_InvoiceLineItemID = dr("lineitemid")
        Next

        dtbMaxLineItemNum.Dispose()

        Dim dtbMaxPaymentNum As New DataTable

        DestinationDataAdapter.SelectCommand.CommandText = " select ISNULL(max(paymentid),0) as paymentid from invoicepayments"
        DestinationDataAdapter.Fill(dtbMaxPaymentNum)

        For Each dr As DataRow In dtbMaxPaymentNum.Rows
            int_PaymentID = dr("paymentid")
        Next

        dtbMaxPaymentNum.Dispose()
    End Sub

    ''' <summary>
    ''' Duplicate names are detected by their upper-cased form, so the first of "Dues" and "DUES" is
    ''' kept, and Hashtable.Add never sees a repeated key.
    ''' </summary>
    Private Sub Fill_hst_RevenueItems()
        Try

            Dim al_RevItemNameList As New ArrayList

            Dim dtbGL As New DataTable
            DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"
            DestinationDataAdapter.Fill(dtbGL)

            For Each drGL As DataRow In dtbGL.Rows
                If al_RevItemNameList.Contains(drGL.Item("itemname").ToString.Trim.ToUpper) = False Then
                    hst_RevenueItems.Add(drGL.Item("itemname").ToString.Trim, drGL.Item("itemnum"))
                    al_RevItemNameList.Add(drGL.Item("itemname").ToString.Trim.ToUpper)
                End If
            Next

            dtbGL.Dispose()
        Catch ex As Exception
            ' Rewrapping keeps only the base exception's text in a plain Exception;
            ' RunConversion's handler then logs it.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
