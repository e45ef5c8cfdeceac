' Converts invoice rows from a spreadsheet export into invoice, line item, invoice payment and
' payment header rows, then uploads them to a SQL Server database. Settings supply the spreadsheet
' folder and the destination login. InitializeConnectionStrings builds both connections from those
' settings and has to run before RunConversion, because every destination query goes through the
' shared DestinationDataAdapter. RunConversion loads the revenue item name map and may seed the id
' counters from the destination's current maximums. It then turns each qualifying spreadsheet row
' into in-memory rows held in the four DestTable fields and hands those tables to the conversion
' gateway in one upload pass.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WelviNo
Imports System.Text

''' <summary>
''' The constructor registers a display name and sets Inactive to True. All per-run state (id
''' counters, destination tables, item map) lives in instance fields shared by the methods below.
''' </summary>
<Serializable()> _
Public Class _WC_CommonConversion_QuickBooks_ProfileID
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Member names double as setting names: both helpers below turn a value into its name text, so
    ''' renaming a member changes which stored setting it matches.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1

        QuickBooks_Excel_File_Path = 2

        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Overwrite_Existing_Data = 14

    End Enum

    ''' <summary>
    ''' Looks up the stored setting whose name equals the member's name, so Overwrite_Existing_Data
    ''' finds the setting named "Overwrite_Existing_Data". The object created on the first line is
    ''' replaced by the lookup result.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WelviNo.WC_ConversionSetting

        Dim objReturn As New WC_ConversionSetting

        objReturn = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))

        Return objReturn

    End Function

    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WelviNo.WC_ConversionSetting

        Dim objReturn As New WC_ConversionSetting

        ' Custom gets no name and leaves naming to the caller. Every other member names the new
        ' setting after itself, so GetConversionSettingFromEnum can find it later.
        If objEnum <> ConversionSettingEnum.Custom Then

            objReturn.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)

        End If

        Return objReturn

    End Function

    ''' <summary>
    ''' The destination connection and adapter are built in InitializeConnectionStrings.
    ''' AddTransactions, GetStartingNumbers and Fill_hst_RevenueItems all reuse this one adapter's
    ''' SelectCommand by swapping its CommandText.
    ''' </summary>
    Dim DestinationConnectionObject As New SqlClient.SqlConnection

    Dim DestinationDataAdapter As SqlDataAdapter
    Dim SourceConnectionObject As OleDbConnection
    Dim SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Rows built in memory by AddTransactions and uploaded together by PopulateTargetDatabase.
    ''' </summary>
    Dim DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Dim DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Dim DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Dim DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable

    ''' <summary>
    ''' Each counter holds the last id used. AddTransactions increments before assigning, so with
    ''' the counters at 0 the first invoice, line item and payment each get id 1. GetStartingNumbers
    ''' can raise the counters to the destination's existing maximums.
    ''' </summary>
    Dim int_InvoiceNum As Integer = 0
    Dim int_InvoiceLineItemID As Integer = 0
    Dim int_PaymentID As Integer = 0

    ''' <summary>
    ''' Maps a trimmed revenue item name to its item number. Filled by Fill_hst_RevenueItems and
    ''' read once per spreadsheet row in AddTransactions.
    ''' </summary>
    Dim hst_RevenueItems As New Hashtable

    Public Sub New()

        Name = "QuickBooks Transactions With ProfileID"
        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.QuickBooks
        Me.Inactive = True
    End Sub

    Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings

        AddMessage("Intializing Settings " & Name)

        Dim objSetting As WC_ConversionSetting
        Dim objSetting_SourceExcelFilesPath As WC_ConversionSetting
        Dim objSetting_DestinationServerName As WC_ConversionSetting
        Dim objSetting_DestinationCatalogName As WC_ConversionSetting
        Dim objSetting_DestinationUserName As WC_ConversionSetting
        Dim objSetting_DestinationPassword As WC_ConversionSetting


        ' Defaults to True, which leaves the counters at 0 in RunConversion and passes True as the
        ' overwrite flag to every gateway upload.
        objSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        objSetting.Description = "Please specify true if you want to clear all transaction tables before doing the conversion.  DO NOT ANSWER TRUE IF YOU HAVE TRANSACTIONS THAT CAME INTO BELBENIX FROM SOME OTHER SOURCE."
        objSetting.DataType = GetType(Boolean)
        objSetting.Value = True

        objSetting_SourceExcelFilesPath = CreateConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path)
        objSetting_SourceExcelFilesPath.Description = "Please enter the folder path to the source QuickBooks Excel file."
        objSetting_SourceExcelFilesPath.DataType = GetType(String)
        ' The value is picked through a folder lookup and can't be typed. It names a folder, and
        ' the workbook name QB.XLS is appended in InitializeConnectionStrings.
        objSetting_SourceExcelFilesPath.ValueIsFolderLookUp = True
        objSetting_SourceExcelFilesPath.ValueIsEditable = False
        objSetting_SourceExcelFilesPath.Value = ""

        objSetting_DestinationServerName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        objSetting_DestinationServerName.Description = "Please enter the server name where your SyvaTix SQL Server database resides."
        objSetting_DestinationServerName.DataType = GetType(String)
        ' Defaults the server to the local machine's name.
        objSetting_DestinationServerName.Value = My.Computer.Name

        objSetting_DestinationCatalogName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objSetting_DestinationCatalogName.Description = "Please enter the catalog name of your SyvaTix SQL Server database."
        objSetting_DestinationCatalogName.DataType = GetType(String)
        objSetting_DestinationCatalogName.Value = ""

        objSetting_DestinationUserName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objSetting_DestinationUserName.Description = "Please enter your SyvaTix SQL Server database username."
        objSetting_DestinationUserName.DataType = GetType(String)
        objSetting_DestinationUserName.Value = ""

        objSetting_DestinationPassword = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objSetting_DestinationPassword.Description = "Please enter your SyvaTix SQL Server database password."
        objSetting_DestinationPassword.DataType = GetType(String)
        objSetting_DestinationPassword.Value = ""

        Me.ConversionSettings.Add(objSetting)
        Me.ConversionSettings.Add(objSetting_SourceExcelFilesPath)
        Me.ConversionSettings.Add(objSetting_DestinationServerName)
        Me.ConversionSettings.Add(objSetting_DestinationCatalogName)
        Me.ConversionSettings.Add(objSetting_DestinationUserName)
        Me.ConversionSettings.Add(objSetting_DestinationPassword)


    End Sub

    Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings


        ' Opens <folder>\QB.XLS through the Jet OLE DB provider. HDR=Yes makes the first sheet row
        ' supply the column names AddTransactions reads (profileid, amount, type, num, paid and so
        ' on), and IMEX=1 reads mixed-type columns as text.
        Me.SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString & "\QB.XLS;Extended Properties='Excel 8.0;HDR=Yes;IMEX=1;'"

        ' Uses SQL Server authentication built from the four settings; empty username or password
        ' values are placed into the string as they are.
        Me.DestinationConnectionString = "Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & ";" & _
                                                "Initial Catalog=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & ";" & _
                                                "User ID=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & ";" & _
                                                "Password=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString


        ' Both adapters get a 360-second command timeout. Only the connection is fixed here; each
        ' query sets its own command text later.
        SourceConnectionObject = New OleDbConnection(MyBase.SourceConnectionString)
        SourceDataAdapter = New OleDbDataAdapter
        SourceDataAdapter.SelectCommand = New OleDbCommand
        SourceDataAdapter.SelectCommand.Connection = SourceConnectionObject
        SourceDataAdapter.SelectCommand.CommandTimeout = 360

        DestinationConnectionObject = New SqlClient.SqlConnection(MyBase.DestinationConnectionString)
        DestinationDataAdapter = New SqlClient.SqlDataAdapter
        DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        DestinationDataAdapter.SelectCommand.Connection = DestinationConnectionObject
        DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        '10/8/12
        ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)

    End Sub

    ''' <summary>
    ''' Adds no settings at run time.
    ''' </summary>
    Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings


    End Sub

    ''' <summary>
    ''' Builds the connections before checking the folder. A missing folder only logs a message and
    ''' doesn't stop the run, so the failure shows up later when the workbook is opened. Exceptions
    ''' from building the connections go back to the caller.
    ''' </summary>
    Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion


        Try

            InitializeConnectionStrings()

            Dim Path_Quickbooks As String

            'Get source quickbooks folder path
            Path_Quickbooks = GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString

            If System.IO.Directory.Exists(Path_Quickbooks) = False Then

                AddMessage("The path " & Path_Quickbooks & " is invalid.")

            End If


        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' The order matters. The item map and the starting numbers need the destination adapter,
    ''' AddTransactions needs both before it builds rows, and PopulateTargetDatabase uploads what
    ''' was built.
    ''' </summary>
    Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion


        Try

            AddMessage("Running Conversion " & Name)

            Dim objOverWriteSetting As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)

            Fill_hst_RevenueItems()

            ' With overwrite off, the counters continue after the destination's existing maximums;
            ' for example, a max invoicenum of 500 gives the first new invoice 501. With overwrite
            ' on they stay at 0 and numbering restarts at 1.
            If Not Convert.ToBoolean(objOverWriteSetting.Value) Then

                GetStartingNumbers()

            End If

            AddTransactions()

            PopulateTargetDatabase()

            DestinationDataAdapter.Dispose()

        Catch ex As Exception

            ' Any exception from the steps above is logged here with its time and isn't rethrown,
            ' so tables uploaded before the failure stay uploaded.
            AddMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Uploads parents before children: invoices, then line items, then invoice payments, then
    ''' payment headers. Each call gets the same overwrite flag and True as its third argument.
    ''' </summary>
    Overridable Sub PopulateTargetDatabase()

        Dim objSetting As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)

        Dim blnOverwriteClientData As Boolean

        ' If the setting isn't flagged as boolean, the flag stays False and existing destination
        ' data is kept.
        If objSetting.ValueIsBoolean Then

            blnOverwriteClientData = Convert.ToBoolean(objSetting.Value)

        End If

        ' The total feeds the progress messages. For example, 10 invoices, 10 line items, 4
        ' payments and 4 headers give 28, and the four messages report 0, 10, 20 and 24 records
        ' already uploaded.
        Dim intTotalNumberOfRecordsToUpload As Integer = 0

        intTotalNumberOfRecordsToUpload += DestTable_InvoiceLineItem.Count
        intTotalNumberOfRecordsToUpload += DestTable_Invoice.Count
        intTotalNumberOfRecordsToUpload += DestTable_InvoicePayments.Count
        intTotalNumberOfRecordsToUpload += DestTable_PaymentHeader.Count

        Dim intTotalNumberOfRecordsUploaded As Integer = 0

        Dim dt_Starttime As Date = Date.Now

        AddMessage("Uploading Invoice : " & DestTable_Invoice.Count.ToString, intTotalNumberOfRecordsToUpload, intTotalNumberOfRecordsUploaded, dt_Starttime, 90)
        ConversionGateway.PopulateInvoiceTable(DestTable_Invoice, blnOverwriteClientData, True, Nothing)
        intTotalNumberOfRecordsUploaded += DestTable_Invoice.Count

        AddMessage("Uploading InvoiceLineItem : " & DestTable_InvoiceLineItem.Count.ToString, intTotalNumberOfRecordsToUpload, intTotalNumberOfRecordsUploaded, dt_Starttime, 90)
        ConversionGateway.PopulateInvoiceLineItemTable(DestTable_InvoiceLineItem, blnOverwriteClientData, True, Nothing)
        intTotalNumberOfRecordsUploaded += DestTable_InvoiceLineItem.Count

        AddMessage("Uploading InvoicePayments : " & DestTable_InvoicePayments.Count.ToString, intTotalNumberOfRecordsToUpload, intTotalNumberOfRecordsUploaded, dt_Starttime, 90)
        ConversionGateway.PopulateInvoicePaymentsTable(DestTable_InvoicePayments, blnOverwriteClientData, True, Nothing)
        intTotalNumberOfRecordsUploaded += DestTable_InvoicePayments.Count

        AddMessage("Uploading PaymentHeader : " & DestTable_PaymentHeader.Count.ToString, intTotalNumberOfRecordsToUpload, intTotalNumberOfRecordsUploaded, dt_Starttime, 90)
        ConversionGateway.PopulatePaymentHeaderTable(DestTable_PaymentHeader, blnOverwriteClientData, True, Nothing)
        intTotalNumberOfRecordsUploaded += DestTable_PaymentHeader.Count

        Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim)


    End Sub

    ''' <summary>
    ''' Reads invoice rows with a negative amount and a non-empty profileid from sheet1 and matches
    ''' each to a destination profile. For each match it builds one invoice and one line item, plus
    ''' a payment header and an invoice payment when the row is marked paid. Rows whose profile
    ''' isn't found are skipped, and their ids are written to ProfilesNotFound.txt in the source
    ''' folder.
    ''' </summary>
    Overridable Sub AddTransactions()

        Dim dt As New Data.DataTable

        Dim da As Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()

        ' The provider applies the filter, so negative export amounts reach the loop and become
        ' positive totals below.
        da.SelectCommand.CommandText = "select * from [sheet1$]" & _
                                        " where profileid <> ''" & _
                                        " and amount < 0" & _
                                        " and type = 'Invoice'"

        da.Fill(dt)

        da.Dispose()

        Dim intCount As Integer = dt.Rows.Count

        Dim dr As Data.DataRow

        ' Two lists track missing profiles. The checked list holds upper-cased ids so each id is
        ' reported only once whatever its case; the ineligible list holds trimmed ids in their
        ' original case for the output file.
        Dim arr_ProfilesCheckedForEligibility As New ArrayList
        Dim arr_Profiles_Ineligible As New ArrayList

        Dim strProfileNotFound As New StringBuilder("")

        Try

            For Each dr In dt.Rows


                Dim strAddress1 As String = ""
                Dim strCity As String = ""
                Dim strState As String = ""
                Dim strZip As String = ""
                Dim strZipExt As String = ""

                Dim dt_Profile As New Data.DataTable

                Dim intProfileID As Integer = 0
                Dim dr_Profile As Data.DataRow

                DestinationDataAdapter.SelectCommand.CommandText = "select profileid, address1, city, state, zip, zipext" & _
                                                                    " from profile where profileid = @profileid"

                ' Parameters are cleared before adding and after filling because the other queries
                ' in this class reuse the same SelectCommand.
                DestinationDataAdapter.SelectCommand.Parameters.Clear()
                DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@profileid", dr("profileid"))

                dt_Profile.Clear()

                DestinationDataAdapter.Fill(dt_Profile)

                DestinationDataAdapter.SelectCommand.Parameters.Clear()

                If dt_Profile.Rows.Count > 0 Then

                    ' If several profile rows come back, the last one's values win. The address
                    ' columns must be non-null, since a database null can't be assigned to these
                    ' strings.
                    For Each dr_Profile In dt_Profile.Rows

                        intProfileID = dr_Profile("profileid")
                        strAddress1 = dr_Profile("address1")
                        strCity = dr_Profile("city")
                        strState = dr_Profile("state")
                        strZip = dr_Profile("zip")
                        strZipExt = dr_Profile("zipext")

                    Next

                Else

                    ' For example, ids "ab1" then "AB1": the first is logged and written to the
                    ' file, and the second matches the upper-cased entry and is skipped without a
                    ' message.
                    If Not arr_ProfilesCheckedForEligibility.Contains(dr("profileid").ToString.Trim.ToUpper) Then

                        AddMessage("Profile not found:  " & dr("profileid").ToString.Trim)

                        If Not arr_Profiles_Ineligible.Contains(dr("profileid").ToString.Trim) Then

                            strProfileNotFound.Append(vbCrLf & dr("profileid").ToString.Trim)

                            arr_Profiles_Ineligible.Add(dr("profileid").ToString.Trim)

                        End If

                        arr_ProfilesCheckedForEligibility.Add(dr("profileid").ToString.Trim.ToUpper)

                    End If

                End If

                dt_Profile.Dispose()

                ' An id of 0 means no profile matched, so the row produces no rows and uses up no
                ' invoice or line item number.
                If intProfileID > 0 Then

                    int_InvoiceNum += 1

                    int_InvoiceLineItemID += 1

                    Dim dr_Invoice As dsInvoice.InvoiceRow = DestTable_Invoice.NewInvoiceRow
                    Dim dr_InvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow = DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                    Dim dr_InvoicePayments As dsInvoicePayments.InvoicePaymentsRow = DestTable_InvoicePayments.NewInvoicePaymentsRow
                    Dim dr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow = DestTable_PaymentHeader.NewPaymentHeaderRow

                    Dim dbl_PaidAmount As Double = 0

                    AddMessage(dr("name").ToString.Trim & " " & dr("num").ToString.Trim & " " & dr("amount") & " " & dr("open balance"))


                    dr_Invoice.InvoiceNum = int_InvoiceNum
                    ' Keeps both spreadsheet identifiers in the reference, e.g. "QB Num 1042 Trans
                    ' # 77".
                    dr_Invoice.ReferenceNum = "QB Num " & dr("num").ToString.Trim & " Trans # " & dr("trans #").ToString.Trim
                    dr_Invoice.InvoiceDate = dr("date")
                    dr_Invoice.ProfileID = intProfileID
                    dr_Invoice.DateDue = dr("due date")
                    ' Rounds to two places, then negates: an amount of -125.456 becomes a
                    ' TotalCost of 125.46.
                    dr_Invoice.TotalCost = -Math.Round(CDbl(dr("amount")), 2)
                    dr_Invoice.Memo = dr("memo").ToString.Trim
                    dr_Invoice.Attention = ""
                    dr_Invoice.BillToName = dr("name").ToString.Trim
                    dr_Invoice.BillToAddress1 = strAddress1
                    dr_Invoice.BillToCity = strCity
                    dr_Invoice.BillToState = strState
                    dr_Invoice.BillToZip = strZip
                    dr_Invoice.BillToZipExt = strZipExt
                    dr_Invoice.Batch_Creation = "Converted from QB Export"
                    dr_Invoice.DiscountAmount = 0
                    dr_Invoice.DateCreated = Date.Now
                    dr_Invoice.DateChanged = Date.Now


                    dr_InvoiceLineItem.LineItemID = int_InvoiceLineItemID
                    dr_InvoiceLineItem.InvoiceNum = dr_Invoice.InvoiceNum

                    Dim int_ItemNum As Integer = 0

                    dr_InvoiceLineItem.Item = dr("item description").ToString.Trim

                    ' The hashtable lookup is case-sensitive on the trimmed text. A missing name
                    ' returns Nothing, which converts to 0, so the line item gets ItemNum 0.
                    int_ItemNum = hst_RevenueItems.Item(dr("item description").ToString.Trim)

                    If int_ItemNum > 0 Then

                        dr_InvoiceLineItem.ItemNum = int_ItemNum

                    Else

                        dr_InvoiceLineItem.ItemNum = 0

                    End If


                    ' One line item per invoice carries the full total at quantity 1, and its
                    ' service period starts and ends on the invoice date.
                    dr_InvoiceLineItem.Amount = dr_Invoice.TotalCost
                    dr_InvoiceLineItem.UnitPrice = dr_InvoiceLineItem.Amount
                    dr_InvoiceLineItem.Quantity = 1
                    dr_InvoiceLineItem.Descr = dr_Invoice.Memo
                    dr_InvoiceLineItem.DateCreated = Date.Now
                    dr_InvoiceLineItem.DateChanged = Date.Now
                    dr_InvoiceLineItem.ApplyDate = dr_Invoice.InvoiceDate

                    ''8/22/12
                    dr_InvoiceLineItem.ServicePeriod_StartPeriod = dr_InvoiceLineItem.ApplyDate
                    dr_InvoiceLineItem.ServicePeriod_EndPeriod = dr_InvoiceLineItem.ApplyDate

                    DestTable_InvoiceLineItem.Rows.Add(dr_InvoiceLineItem)

                    ' A paid row needs "X" in either case in the paid column and a positive line
                    ' amount. Since the query keeps only negative source amounts, a matched amount
                    ' is positive unless it rounds to 0; for example, -0.004 becomes 0 and gets no
                    ' payment.
                    If dr("paid").ToString.Trim.ToUpper = "X" And dr_InvoiceLineItem.Amount > 0 Then

                        ' One counter supplies both PaymentHeaderID and PaymentID, so the two
                        ' match for every payment created here.
                        int_PaymentID += 1

                        dr_PaymentHeader.PaymentHeaderID = int_PaymentID
                        dr_PaymentHeader.PaymentDate = dr_Invoice.InvoiceDate
                        dr_PaymentHeader.ProfileID = dr_Invoice.ProfileID
                        dr_PaymentHeader.Amount = dr_InvoiceLineItem.Amount
                        dr_PaymentHeader.PaymentTypeID = 2
                        dr_PaymentHeader.Refno = ""
                        dr_PaymentHeader.Batch_Creation = dr_Invoice.Batch_Creation
                        dr_PaymentHeader.DateCreated = Date.Now
                        dr_PaymentHeader.DateChanged = Date.Now

                        ' The header is added before the invoice payment row that carries its id.
                        DestTable_PaymentHeader.Rows.Add(dr_PaymentHeader)

                        dr_InvoicePayments.PaymentHeaderID = dr_PaymentHeader.PaymentHeaderID
                        dr_InvoicePayments.PaymentID = dr_PaymentHeader.PaymentHeaderID
                        dr_InvoicePayments.PaymentDate = dr_PaymentHeader.PaymentDate
                        dr_InvoicePayments.ProfileID = dr_PaymentHeader.ProfileID
                        dr_InvoicePayments.Amount = dr_PaymentHeader.Amount
                        dr_InvoicePayments.PaymentTypeID = dr_PaymentHeader.PaymentTypeID

                        dr_InvoicePayments.InvoiceNumber = dr_Invoice.InvoiceNum
                        dr_InvoicePayments.InvoiceLineItemID = dr_InvoiceLineItem.LineItemID

                        dr_InvoicePayments.Refno = ""
                        dr_InvoicePayments.Batch_Creation = dr_Invoice.Batch_Creation
                        dr_InvoicePayments.DateCreated = Date.Now
                        dr_InvoicePayments.DateChanged = Date.Now

                        dbl_PaidAmount = dr_InvoicePayments.Amount

                        DestTable_InvoicePayments.Rows.Add(dr_InvoicePayments)

                    End If

                    ' AmountPaid is the full total for paid rows and 0 otherwise, so each invoice
                    ' built here is either fully paid or fully open.
                    dr_Invoice.AmountPaid = dbl_PaidAmount

                    DestTable_Invoice.Rows.Add(dr_Invoice)

                End If

            Next

        Finally

        End Try

        dt.Dispose()

        ' Written with append set to False, so each run replaces the file. It is written even when
        ' no profile was missing, leaving it empty.
        My.Computer.FileSystem.WriteAllText(GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString & "\ProfilesNotFound.txt", strProfileNotFound.ToString, False)

        da.Dispose()

    End Sub

    ''' <summary>
    ''' Each call returns an adapter with its own new source connection. Fill opens and closes that
    ''' connection itself when it starts closed.
    ''' </summary>
    Overridable Function GetSourceDataAdapter() As Data.OleDb.OleDbDataAdapter

        Dim objDataAdapter As New Data.OleDb.OleDbDataAdapter

        objDataAdapter.SelectCommand = New Data.OleDb.OleDbCommand

        objDataAdapter.SelectCommand.Connection = New Data.OleDb.OleDbConnection(MyBase.SourceConnectionString)

        objDataAdapter.SelectCommand.CommandTimeout = 360

        Return objDataAdapter

    End Function

    ''' <summary>
    ''' Seeds the three counters from the destination's maximum ids. ISNULL returns 0 for an empty
    ''' table, so numbering then starts at 1. Each query returns a single aggregate row, which the
    ''' loop reads.
    ''' </summary>
    Sub GetStartingNumbers()

        Dim dt As New Data.DataTable

        DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(invoicenum),0) as invoicenum from invoice"

        DestinationDataAdapter.Fill(dt)

        Dim dr As Data.DataRow

        For Each dr In dt.Rows

            int_InvoiceNum = dr("invoicenum")

        Next

        dt.Dispose()

        Dim dt_LineItemID As New Data.DataTable

        DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(lineitemid),0) as lineitemid from invoicelineitem"

        DestinationDataAdapter.Fill(dt_LineItemID)

        For Each dr In dt_LineItemID.Rows

            int_InvoiceLineItemID = dr("lineitemid")

        Next

        dt_LineItemID.Dispose()

        Dim dt_PaymentID As New Data.DataTable


        ' This one maximum also drives PaymentHeaderID numbering in AddTransactions, since both
        ' ids come from int_PaymentID.
        DestinationDataAdapter.SelectCommand.CommandText = " select ISNULL(max(paymentid),0) as paymentid from invoicepayments"

        DestinationDataAdapter.Fill(dt_PaymentID)

        For Each dr In dt_PaymentID.Rows

            int_PaymentID = dr("paymentid")

        Next


        dt_PaymentID.Dispose()


    End Sub

    ''' <summary>
    ''' Builds the name-to-item-number map used by AddTransactions and must run after
    ''' InitializeConnectionStrings. Duplicates are detected on upper-cased names, so for "Dues" and
    ''' "DUES" only the first row read is stored, under its own case, and a later lookup of the
    ''' other spelling finds nothing.
    ''' </summary>
    Private Sub Fill_hst_RevenueItems()

        Try

            Dim arr_RevenueItem As New ArrayList

            Dim dt_RevenueItems As New Data.DataTable

            Dim dr_RevenueItem As Data.DataRow


            DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"

            DestinationDataAdapter.Fill(dt_RevenueItems)

            Try

                For Each dr_RevenueItem In dt_RevenueItems.Rows

                    If Not arr_RevenueItem.Contains(dr_RevenueItem("itemname").ToString.Trim.ToUpper) Then

                        hst_RevenueItems.Add(dr_RevenueItem("itemname").ToString.Trim, dr_RevenueItem("itemnum"))

                        arr_RevenueItem.Add(dr_RevenueItem("itemname").ToString.Trim.ToUpper)

                    End If

                Next

            Finally

            End Try


            dt_RevenueItems.Dispose()

        Catch ex As Exception

            ' Any failure is rethrown as a new Exception whose message is the innermost
            ' exception's full text, and RunConversion then logs it.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

End Class
