' Converts invoices from an Excel export into the destination SQL Server invoice, line-item and
' payment tables. Settings are defined first, then turned into an OLE DB source connection and a
' SQL destination connection. RunConversion loads the revenue item lookup and, unless existing
' data is overwritten, seeds the ID counters from the current maximums. It then builds one invoice
' and one line item per matched spreadsheet row, plus a payment header and invoice payment when
' the row is marked paid. The filled tables are uploaded through the conversion gateway. The
' shared destination adapter and the ID counters carry state between these steps, so
' InitializeConnectionStrings must run before RunConversion.
Imports System.IO
Imports System.Text
Imports braraLin
Imports WelviNo

<Serializable>
Public Class WC_CommonConversion_QuickBooks_Transactions
	Inherits WC_ConversionBase
	Implements IWC_Conversion

	''' <summary>
	''' Opened from the spreadsheet connection string; the reads in AddTransactions use their own
	''' adapter from GetSourceDataAdapter instead.
	''' </summary>
	Private SourceConnectionObject As OleDb.OleDbConnection
	Private SourceDataAdapter As OleDb.OleDbDataAdapter
	Private DestinationConnectionObject As New SqlClient.SqlConnection
	''' <summary>
	''' Shared by the profile lookup, GetStartingNumbers and Fill_hst_RevenueItems, and each of them
	''' resets CommandText before filling. Only the profile lookup adds parameters.
	''' </summary>
	Private DestinationDataAdapter As SqlClient.SqlDataAdapter
	''' <summary>
	''' In-memory destination tables filled by AddTransactions and uploaded by
	''' PopulateTargetDatabase.
	''' </summary>
	Private DestTable_Invoice As New dsInvoice.InvoiceDataTable
	Private DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
	Private DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
	Private DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
	''' <summary>
	''' Running ID counters, each incremented before use. They start at 0, so the first IDs are 1,
	''' or one past the database maximums once GetStartingNumbers has run.
	''' </summary>
	Private int_InvoiceNum As Integer = 0
	Private int_InvoiceLineItemID As Integer = 0
	Private int_PaymentID As Integer = 0
	''' <summary>
	''' Maps a trimmed revenue item name to its itemnum. Lookups are case-sensitive, so a
	''' spreadsheet item description must match the stored spelling exactly.
	''' </summary>
	Private hst_RevenueItems As New Hashtable
	''' <summary>
	''' Settings are stored and looked up by member name, not by number, so renaming a member
	''' changes the setting key.
	''' </summary>
	Public Enum ConversionSettingEnum
		None = 0 ' No Setting
		Custom = 1
		QuickBooks_Excel_File_Path = 2
		Destination_Database_ServerName = 9
		Destination_Database_Catalog_Name = 10
		Destination_Database_Username = 11
		Destination_Database_Password = 12
		Overwrite_Existing_Data = 14
	End Enum

	''' <summary>
	''' Finds the stored setting whose name equals the enum member's name, e.g.
	''' Overwrite_Existing_Data maps to "Overwrite_Existing_Data".
	''' </summary>
	Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
		Dim objWC_ConversionSetting As New WC_ConversionSetting
		objWC_ConversionSetting = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
		Return objWC_ConversionSetting
	End Function

	''' <summary>
	''' Builds a new unattached setting named after the member. Custom is left unnamed so the caller
	''' can set its own name.
	''' </summary>
	Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
		Dim objWC_ConversionSetting As New WC_ConversionSetting
		If objEnum <> ConversionSettingEnum.Custom Then
			objWC_ConversionSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
		End If
		Return objWC_ConversionSetting
	End Function

	Public Sub New()
		MyBase.New()
		Name = "QuickBooks Transactions Conversion from Excel"
		ConversionType = ConversionTypeEnum.QuickBooks
		' Starts inactive, so this conversion has to be switched on before it is offered for use.
		Inactive = True
	End Sub

	Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings

		AddMessage("Intializing Settings " + Name)

		' QB Setup
		Dim objWC_ConversionSetting_Overwrite_Existing_Data As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
		' Defaults to True, in which case RunConversion skips GetStartingNumbers and the counters
		' start from 0.
		objWC_ConversionSetting_Overwrite_Existing_Data.Description = "Please specify true if you want to clear all transaction tables before doing the conversion.  DO NOT ANSWER TRUE IF YOU HAVE TRANSACTIONS THAT CAME INTO BELBENIX FROM SOME OTHER SOURCE."
		objWC_ConversionSetting_Overwrite_Existing_Data.DataType = GetType(Boolean)
		objWC_ConversionSetting_Overwrite_Existing_Data.Value = True

		Dim objWC_ConversionSetting_QuickBooksExcelFilePath As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path)
		objWC_ConversionSetting_QuickBooksExcelFilePath.Description = "Please enter the folder path to the source QuickBooks Excel file."
		objWC_ConversionSetting_QuickBooksExcelFilePath.DataType = GetType(String)
		' The value is a folder, not a file. The workbook name is appended when the connection
		' string is built, and ProfilesNotFound.txt is written to the same folder.
		objWC_ConversionSetting_QuickBooksExcelFilePath.ValueIsFolderLookUp = True
		objWC_ConversionSetting_QuickBooksExcelFilePath.ValueIsEditable = False
		objWC_ConversionSetting_QuickBooksExcelFilePath.Value = ""

		Dim obj_WC_ConversionSetting_ServerName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
		obj_WC_ConversionSetting_ServerName.Description = "Please enter the server name where your Belbenix Connect SQL Server database resides."
		obj_WC_ConversionSetting_ServerName.DataType = GetType(String)
		' Defaults to the local machine name.
		obj_WC_ConversionSetting_ServerName.Value = My.Computer.Name

		Dim obj_WC_ConversionSetting_Catalog As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
		obj_WC_ConversionSetting_Catalog.Description = "Please enter the catalog name of your Belbenix Connect SQL Server database."
		obj_WC_ConversionSetting_Catalog.DataType = GetType(String)
		obj_WC_ConversionSetting_Catalog.Value = ""

		Dim obj_WC_ConversionSetting_Username As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
		obj_WC_ConversionSetting_Username.Description = "Please enter your Belbenix Connect SQL Server database username."
		obj_WC_ConversionSetting_Username.DataType = GetType(String)
		obj_WC_ConversionSetting_Username.Value = ""

		Dim obj_WC_ConversionSetting_Password As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
		obj_WC_ConversionSetting_Password.Description = "Please enter your Belbenix Connect SQL Server database password."
		obj_WC_ConversionSetting_Password.DataType = GetType(String)
		obj_WC_ConversionSetting_Password.Value = ""

		' Add to settings
		ConversionSettings.Add(objWC_ConversionSetting_Overwrite_Existing_Data)
		ConversionSettings.Add(objWC_ConversionSetting_QuickBooksExcelFilePath)
		ConversionSettings.Add(obj_WC_ConversionSetting_ServerName)
		ConversionSettings.Add(obj_WC_ConversionSetting_Catalog)
		ConversionSettings.Add(obj_WC_ConversionSetting_Username)
		ConversionSettings.Add(obj_WC_ConversionSetting_Password)
	End Sub

	Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

		' Reads QB.XLS from the configured folder. HDR=Yes makes the first sheet row the column
		' names used in the queries, such as "trans #" and "open balance". IMEX=1 tells the Jet
		' provider to read mixed-type columns as text.
		SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString() + "\QB.XLS;Extended Properties='Excel 8.0;HDR=Yes;IMEX=1;'"
		DestinationConnectionString = "Data Source=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString() + ";Initial Catalog=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString() + ";User ID=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString() + ";Password=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString()

		SourceConnectionObject = New OleDb.OleDbConnection(SourceConnectionString)
		SourceDataAdapter = New OleDb.OleDbDataAdapter
		SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
		SourceDataAdapter.SelectCommand.Connection = SourceConnectionObject
		' CommandTimeout is in seconds, so 360 allows six minutes per command.
		SourceDataAdapter.SelectCommand.CommandTimeout = 360

		DestinationConnectionObject = New SqlClient.SqlConnection(DestinationConnectionString)
		DestinationDataAdapter = New SqlClient.SqlDataAdapter
		DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
		DestinationDataAdapter.SelectCommand.Connection = DestinationConnectionObject
		DestinationDataAdapter.SelectCommand.CommandTimeout = 360

		' The gateway performs the uploads in PopulateTargetDatabase against the same destination
		' database.
		ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

	End Sub

	Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
	End Sub

	''' <summary>
	''' Builds both connections from the current settings. A missing folder is only reported as a
	''' message, and the conversion still proceeds.
	''' </summary>
	Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

		Try
			InitializeConnectionStrings()

			Dim strFolderPath As String = GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString
			If Not IO.Directory.Exists(strFolderPath) Then
				AddMessage("The path " + strFolderPath + " is invalid.")
			End If

		Catch ex As Exception
			Throw ex
		End Try


	End Sub

	''' <summary>
	''' Call order matters here. The revenue lookup and starting numbers must be loaded before
	''' AddTransactions assigns item numbers and IDs. Any exception is logged as a message rather
	''' than rethrown.
	''' </summary>
	Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

		Try
			AddMessage("Running Conversion " + Name)

			Dim obj_WC_ConversionSetting_Overwrite_Existing_Data As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)

			Fill_hst_RevenueItems()

			' When existing data is kept, the counters start past the current maximums. For
			' example, a maximum invoicenum of 500 makes the first new invoice 501.
			If Not Convert.ToBoolean(obj_WC_ConversionSetting_Overwrite_Existing_Data.Value) Then
				GetStartingNumbers()
			End If

			AddTransactions()
			PopulateTargetDatabase()

			DestinationDataAdapter.Dispose()

		Catch ex As Exception
			AddMessage("Error Captured:  " + ex.ToString + " " + Date.Now().ToString().Trim(), 0, 0, Date.Now, 0)
		End Try
	End Sub

	''' <summary>
	''' Uploads the four tables in the order invoice, line item, invoice payments, payment header.
	''' The running record count feeds the progress message for each step.
	''' </summary>
	Public Overridable Sub PopulateTargetDatabase()

		Dim conSetting As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
		Dim bln_ClearExistingData As Boolean
		' If the setting value is not a Boolean, the flag stays False.
		If conSetting.ValueIsBoolean Then
			bln_ClearExistingData = Convert.ToBoolean(conSetting.Value)
		End If

		' The total is fixed before any upload, so each progress message reports how many of these
		' rows came before that step.
		Dim int_TotalRecords As Integer = 0
		int_TotalRecords = int_TotalRecords + DestTable_InvoiceLineItem.Count
		int_TotalRecords = int_TotalRecords + DestTable_Invoice.Count
		int_TotalRecords = int_TotalRecords + DestTable_InvoicePayments.Count
		int_TotalRecords = int_TotalRecords + DestTable_PaymentHeader.Count
		Dim int_TotalRecordsConverted As Integer = 0

		Dim dte_StartDatePopulateInvoice As DateTime = DateTime.Now
		AddMessage("Uploading Invoice : " + DestTable_Invoice.Count.ToString, int_TotalRecords, int_TotalRecordsConverted, dte_StartDatePopulateInvoice, 90)
		ConversionGateway.PopulateInvoiceTable(DestTable_Invoice, bln_ClearExistingData, True, Nothing)
		int_TotalRecordsConverted = int_TotalRecordsConverted + DestTable_Invoice.Count

		AddMessage("Uploading InvoiceLineItem : " + DestTable_InvoiceLineItem.Count.ToString, int_TotalRecords, int_TotalRecordsConverted, dte_StartDatePopulateInvoice, 90)
		ConversionGateway.PopulateInvoiceLineItemTable(DestTable_InvoiceLineItem, bln_ClearExistingData, True, Nothing)
		int_TotalRecordsConverted = int_TotalRecordsConverted + DestTable_InvoiceLineItem.Count

		AddMessage("Uploading InvoicePayments : " + DestTable_InvoicePayments.Count.ToString, int_TotalRecords, int_TotalRecordsConverted, dte_StartDatePopulateInvoice, 90)
		ConversionGateway.PopulateInvoicePaymentsTable(DestTable_InvoicePayments, bln_ClearExistingData, True, Nothing)
		int_TotalRecordsConverted = int_TotalRecordsConverted + DestTable_InvoicePayments.Count

		AddMessage("Uploading PaymentHeader : " + DestTable_PaymentHeader.Count.ToString, int_TotalRecords, int_TotalRecordsConverted, dte_StartDatePopulateInvoice, 90)
		ConversionGateway.PopulatePaymentHeaderTable(DestTable_PaymentHeader, bln_ClearExistingData, True, Nothing)
		int_TotalRecordsConverted = int_TotalRecordsConverted + DestTable_PaymentHeader.Count

		Message.AddMessage("Conversion Completed:  " + Date.Now().ToString().Trim())

	End Sub

	''' <summary>
	''' Each qualifying spreadsheet row becomes one invoice and one line item for a matched profile.
	''' Rows with no matching profile are skipped, and their names are written to
	''' ProfilesNotFound.txt.
	''' </summary>
	Public Overridable Sub AddTransactions()

		'--- Get Excel Data ---
		Dim objDataTable_Excel As New DataTable
		Dim odapt As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
		' Only invoice rows with a name and a negative amount are read. The amounts are negated
		' later to give positive totals.
		odapt.SelectCommand.CommandText = "select * from [sheet1$] where name <> '' and amount < 0 and type = 'Invoice'"
		odapt.Fill(objDataTable_Excel)
		odapt.Dispose()

		Dim int_RowCount As Integer = objDataTable_Excel.Rows.Count
		Dim objExcelDataRow As DataRow
		Dim al_Profiles As New ArrayList
		Dim al_ProfilesList As New ArrayList
		Dim sb_Profilesnotfound As StringBuilder = New StringBuilder("")


		For Each objExcelDataRow In objDataTable_Excel.Rows


			'--- Variables ---
			Dim int_profileid As Integer = 0
			Dim str_address1 As String = ""
			Dim str_city As String = ""
			Dim str_state As String = ""
			Dim str_zip As String = ""
			Dim str_zipext As String = ""

			'--- Fill Profile info ---
			Dim objDataTable_Profile_Select As New DataTable
			' This is the shared destination adapter. Clearing the parameters is needed because
			' AddWithValue on each row would otherwise add a second @orgname.
			Dim objDataAdapter_Profile_Select As SqlClient.SqlDataAdapter = DestinationDataAdapter
			' Organisation names are matched case-insensitively by uppercasing both sides.
			objDataAdapter_Profile_Select.SelectCommand.CommandText = "select profileid, address1, city, state, zip, zipext from profile where upper(orgname) = @orgname"
			objDataAdapter_Profile_Select.SelectCommand.Parameters.Clear()
			objDataAdapter_Profile_Select.SelectCommand.Parameters.AddWithValue("@orgname", objExcelDataRow("name").ToString.ToUpper)
			objDataTable_Profile_Select.Clear()
			objDataAdapter_Profile_Select.Fill(objDataTable_Profile_Select)


			If objDataTable_Profile_Select.Rows.Count > 0 Then
				' If several profiles share the name, the values from the last row returned are
				' kept.
				For Each objDataRow_Profile_Select As DataRow In objDataTable_Profile_Select.Rows
					int_profileid = objDataRow_Profile_Select("profileid")
					str_address1 = objDataRow_Profile_Select("address1")
					str_city = objDataRow_Profile_Select("city")
					str_state = objDataRow_Profile_Select("state")
					str_zip = objDataRow_Profile_Select("zip")
					str_zipext = objDataRow_Profile_Select("zipext")
				Next
			Else
				' Each distinct name, compared trimmed and uppercased, produces only one message.
				' The text file lists each distinct trimmed spelling once.
				If Not al_Profiles.Contains(objExcelDataRow("name").ToString.Trim.ToUpper) Then
					AddMessage("Profile not found:  " + objExcelDataRow("name").ToString.Trim)
					If Not al_ProfilesList.Contains(objExcelDataRow("name").ToString.Trim) Then
						sb_Profilesnotfound.Append(ControlChars.NewLine + objExcelDataRow("name").ToString.Trim)
						al_ProfilesList.Add(objExcelDataRow("name").ToString.Trim)
					End If
					al_Profiles.Add(objExcelDataRow("name").ToString.Trim.ToUpper)
				End If
			End If

			objDataTable_Profile_Select.Dispose()


			' Rows without a matched profile create no invoice and use up no IDs.
			If int_profileid > 0 Then

				int_InvoiceNum = int_InvoiceNum + 1
				int_InvoiceLineItemID = int_InvoiceLineItemID + 1

				Dim objInvoiceRow As dsInvoice.InvoiceRow = DestTable_Invoice.NewInvoiceRow()
				Dim invdetRow As dsInvoiceLineItem.InvoiceLineItemRow = DestTable_InvoiceLineItem.NewInvoiceLineItemRow

				Dim InvoicePaymentsRow As dsInvoicePayments.InvoicePaymentsRow = DestTable_InvoicePayments.NewInvoicePaymentsRow
				Dim objPaymentHeaderRow As dsPaymentHeader.PaymentHeaderRow = DestTable_PaymentHeader.NewPaymentHeaderRow
				Dim dbl_TotalPaid As Double = 0.0

				AddMessage(objExcelDataRow("name").ToString.Trim + " " + objExcelDataRow("num").ToString.Trim + " " & objExcelDataRow("amount") & " " & objExcelDataRow("open balance"))

				'--- Add Invoice ---
				objInvoiceRow.InvoiceNum = int_InvoiceNum
				objInvoiceRow.ReferenceNum = "QB Num " + objExcelDataRow("num").ToString.Trim + " Trans # " + objExcelDataRow("trans #").ToString.Trim

				objInvoiceRow.InvoiceDate = CType(objExcelDataRow("date"), Date)
				objInvoiceRow.ProfileID = int_profileid
				objInvoiceRow.DateDue = CType(objExcelDataRow("due date"), Date)
				' For example, an amount of -125.456 rounds to -125.46 and becomes a TotalCost of
				' 125.46.
				objInvoiceRow.TotalCost = -Math.Round(CDbl(objExcelDataRow("amount")), 2)
				objInvoiceRow.Memo = objExcelDataRow("memo").ToString.Trim

				objInvoiceRow.Attention = ""

				objInvoiceRow.BillToName = objExcelDataRow("name").ToString.Trim
				objInvoiceRow.BillToAddress1 = str_address1
				objInvoiceRow.BillToCity = str_city
				objInvoiceRow.BillToState = str_state
				objInvoiceRow.BillToZip = str_zip
				objInvoiceRow.BillToZipExt = str_zipext

				objInvoiceRow.Batch_Creation = "Converted from QuickBooks"
				objInvoiceRow.DiscountAmount = 0
				objInvoiceRow.DateCreated = Date.Now
				objInvoiceRow.DateChanged = Date.Now

				'--- Add Invoice Detail ---
				invdetRow.LineItemID = int_InvoiceLineItemID
				invdetRow.InvoiceNum = objInvoiceRow.InvoiceNum

				Dim int_itemnum As Integer = 0
				invdetRow.Item = objExcelDataRow("item description").ToString.Trim
				' A name that is not in the table yields Nothing, which converts to 0, so unknown
				' items get ItemNum 0.
				int_itemnum = hst_RevenueItems(objExcelDataRow("item description").ToString.Trim)
				If int_itemnum > 0 Then
					invdetRow.ItemNum = int_itemnum
				Else
					invdetRow.ItemNum = 0
				End If
				' The single line item carries the whole invoice total at quantity 1, so UnitPrice
				' equals Amount.
				invdetRow.Amount = objInvoiceRow.TotalCost
				invdetRow.UnitPrice = invdetRow.Amount
				invdetRow.Quantity = 1
				invdetRow.Descr = objInvoiceRow.Memo
				invdetRow.DateCreated = Date.Now
				invdetRow.DateChanged = Date.Now
				invdetRow.ApplyDate = objInvoiceRow.InvoiceDate
				invdetRow.ServicePeriod_StartPeriod = invdetRow.ApplyDate
				invdetRow.ServicePeriod_EndPeriod = invdetRow.ApplyDate

				DestTable_InvoiceLineItem.Rows.Add(invdetRow)

				'--- Add Payment
				If objExcelDataRow("paid").ToString.Trim.ToUpper = "PAID" And invdetRow.Amount > 0 Then

					int_PaymentID = int_PaymentID + 1

					objPaymentHeaderRow.PaymentHeaderID = int_PaymentID
					objPaymentHeaderRow.PaymentDate = objInvoiceRow.InvoiceDate
					objPaymentHeaderRow.ProfileID = objInvoiceRow.ProfileID
					objPaymentHeaderRow.Amount = invdetRow.Amount
					objPaymentHeaderRow.PaymentTypeID = 2 ' Check
					objPaymentHeaderRow.Refno = ""
					objPaymentHeaderRow.Batch_Creation = objInvoiceRow.Batch_Creation
					objPaymentHeaderRow.DateCreated = Date.Now
					objPaymentHeaderRow.DateChanged = Date.Now
					DestTable_PaymentHeader.Rows.Add(objPaymentHeaderRow)

					'POPULATE INVOICEPAYMENTS ROW
					InvoicePaymentsRow.PaymentHeaderID = objPaymentHeaderRow.PaymentHeaderID
					' PaymentID reuses the header ID, which is why GetStartingNumbers seeds this
					' counter from invoicepayments.paymentid.
					InvoicePaymentsRow.PaymentID = objPaymentHeaderRow.PaymentHeaderID
					InvoicePaymentsRow.PaymentDate = objPaymentHeaderRow.PaymentDate
					InvoicePaymentsRow.ProfileID = objPaymentHeaderRow.ProfileID
					InvoicePaymentsRow.Amount = objPaymentHeaderRow.Amount
					InvoicePaymentsRow.PaymentTypeID = objPaymentHeaderRow.PaymentTypeID
					InvoicePaymentsRow.InvoiceNumber = objInvoiceRow.InvoiceNum
					InvoicePaymentsRow.InvoiceLineItemID = invdetRow.LineItemID
					InvoicePaymentsRow.Refno = ""
					InvoicePaymentsRow.Batch_Creation = objInvoiceRow.Batch_Creation
					InvoicePaymentsRow.DateCreated = Date.Now
					InvoicePaymentsRow.DateChanged = Date.Now
					' A paid invoice is treated as paid in full, so AmountPaid equals TotalCost.
					' An unpaid one keeps 0.
					dbl_TotalPaid = InvoicePaymentsRow.Amount
					DestTable_InvoicePayments.Rows.Add(InvoicePaymentsRow)
				End If

				objInvoiceRow.AmountPaid = dbl_TotalPaid
				DestTable_Invoice.Rows.Add(objInvoiceRow)
			End If

		Next

		objDataTable_Excel.Dispose()

		' Overwrites any earlier file. Each name is preceded by a line break, so the file begins
		' with an empty line and is empty when every profile was found.
		My.Computer.FileSystem.WriteAllText(GetConversionSettingFromEnum(ConversionSettingEnum.QuickBooks_Excel_File_Path).Value.ToString + "\ProfilesNotFound.txt", sb_Profilesnotfound.ToString, False)

		odapt.Dispose()

	End Sub

	''' <summary>
	''' Returns a new adapter on its own source connection each time. Fill opens and closes that
	''' connection itself.
	''' </summary>
	Public Overridable Function GetSourceDataAdapter() As OleDb.OleDbDataAdapter

		Dim obj_OleDbDataAdapter_QB_Sales As New OleDb.OleDbDataAdapter
		obj_OleDbDataAdapter_QB_Sales.SelectCommand = New OleDb.OleDbCommand
		obj_OleDbDataAdapter_QB_Sales.SelectCommand.Connection = New OleDb.OleDbConnection(SourceConnectionString)
		obj_OleDbDataAdapter_QB_Sales.SelectCommand.CommandTimeout = 360

		Return obj_OleDbDataAdapter_QB_Sales

	End Function

	''' <summary>
	''' Sets each counter to the current table maximum. ISNULL turns an empty table into 0, so
	''' numbering then starts at 1.
	''' </summary>
	Public Sub GetStartingNumbers()

		' Get starting InvoiceID
		Dim objDataTable_invoice As New DataTable
		DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(invoicenum),0) as invoicenum from invoice"
		DestinationDataAdapter.Fill(objDataTable_invoice)
		Dim objDataRow_invoice As DataRow
		For Each objDataRow_invoice In objDataTable_invoice.Rows
			int_InvoiceNum = objDataRow_invoice("invoicenum")
		Next
		objDataTable_invoice.Dispose()

		' Get starting InvoiceLineItemID
		Dim objDataTable_invoicelineitem As New DataTable
		DestinationDataAdapter.SelectCommand.CommandText = "select ISNULL(max(lineitemid),0) as lineitemid from invoicelineitem"
		DestinationDataAdapter.Fill(objDataTable_invoicelineitem)
		Dim objDataRow_invoicelineitem As DataRow
		For Each objDataRow_invoicelineitem In objDataTable_invoicelineitem.Rows
			int_InvoiceLineItemID = objDataRow_invoicelineitem("lineitemid")
		Next
		objDataTable_invoicelineitem.Dispose()

		' Get starting PaymentID
		Dim objDataTable_Payment As New DataTable
		' The payment counter is seeded from invoicepayments, not from the payment header table.
		' AddTransactions uses the same value for both IDs.
		DestinationDataAdapter.SelectCommand.CommandText = " select ISNULL(max(paymentid),0) as paymentid from invoicepayments"
		DestinationDataAdapter.Fill(objDataTable_Payment)
		Dim objDatarow_Payment As DataRow
		For Each objDatarow_Payment In objDataTable_Payment.Rows
			int_PaymentID = objDatarow_Payment("paymentid")
		Next
		objDataTable_Payment.Dispose()

	End Sub

	''' <summary>
	''' Builds the item-name lookup used for line item numbers. Names are deduplicated
	''' case-insensitively, so the first spelling seen is stored and later case variants are
	''' dropped; this also keeps Hashtable.Add from failing on a duplicate key.
	''' </summary>
	Private Sub Fill_hst_RevenueItems()
		Try
			Dim al_Profiles As New ArrayList
			Dim objDataTable_RevenueItems As New DataTable
			DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"
			DestinationDataAdapter.Fill(objDataTable_RevenueItems)

			Dim objDataRow As DataRow
			For Each objDataRow In objDataTable_RevenueItems.Rows
				If Not al_Profiles.Contains(objDataRow("itemname").ToString.Trim.ToUpper) Then
					hst_RevenueItems.Add(objDataRow("itemname").ToString.Trim, objDataRow("itemnum"))
					al_Profiles.Add(objDataRow("itemname").ToString.Trim.ToUpper)
				End If
			Next

			objDataTable_RevenueItems.Dispose()

		Catch ex As Exception
			' Rethrows with only the innermost exception's text, so RunConversion logs the root
			' cause.
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

End Class
