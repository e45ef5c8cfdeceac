Imports BelreNo
Imports System.Data.SqlClient
Partial Public Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm

    Private Sub frmInvoicesAutoGenerate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub

    Private Sub frmInvoicesAutoGenerate_Close(sender As Object, e As EventArgs) Handles Me.Closed

        ' The form is disposed once it is closed, so it cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()

        Dim objFormSetup As New FormSetUp
        objFormSetup.ApplyDefaults(Me)
        ' The month list starts on its first entry.
        ddAnchorMonth.SelectedIndex = 0
        Dim GPF As New IG_Batch
        ' The batch number is taken from the current calendar year, not from the apply year.
        txtCreationBatchNum.Text = GPF.GetBatchNumber(DateTime.Now.Year)
        GPF = Nothing
        GetRevenueItems()
        txtApplyYear.Text = DateTime.Today.Year.ToString

        txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub GetRevenueItems()
        Try

            Dim dr As System.Data.DataRow
            ' The "All" row is added before Fill so it comes first in the list. Its ItemNum 0 is
            ' the no-filter value checked in GetARBWhereClause.
            dr = DsRevenueItemPickList1.Tables(0).NewRow()
            dr("ItemNum") = 0
            dr("ItemName") = "All"
            DsRevenueItemPickList1.Tables(0).Rows.Add(dr)

            daRevenueItemPickList.SelectCommand.CommandText = " Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By DuesType DESC, ItemName ASC "

            daRevenueItemPickList.Fill(DsRevenueItemPickList1)

        Catch ex As Exception

            Dim ErrLog As New IG_Error
            ErrLog.ErrorDate = DateTime.Now.ToString
            ErrLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrLog.StackTrace = ex.StackTrace
            ErrLog.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ErrLog.InnerException = ex.InnerException.ToString
            End If
            ErrLog.FormName = Me.Name
            ErrLog.RecordError()
            ErrLog = Nothing

            ' The connection is closed here in case the fill left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub

    Private Function GetARBRecordCount() As Integer

        GetARBRecordCount = 0

        Try
            ' The count uses the same filters and the same not-yet-due removal as
            ' GetReacurringInvoices, but it uses GetARBWhereClause instead.
            Dim strSQL As String = "Select RevenueItems.ItemName, Billing.*, Profile.ASF From Billing Inner Join Profile On Billing.ProfileID = Profile.ProfileID Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum " & _
                                    GetARBWhereClause() & _
                                    " Order By ASF ASC "

            Dim dtBillingsAndProfiles As New DataTable
            Dim WDAccess As New WC_Data("")
            WDAccess.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtBillingsAndProfiles)

            Dim DeleteList As New ArrayList
            Dim PK As DataColumn() = New DataColumn(0) {}

            For Each mydatarow As DataRow In dtBillingsAndProfiles.Rows
                If CInt(mydatarow("StartingYear")) = CInt(txtApplyYear.Text) And CInt(mydatarow("AnchorMonth")) > CInt(Trim(Mid(ddAnchorMonth.Text, 1, 2))) Then
                    DeleteList.Add(CInt(mydatarow("BillingId")))
                End If
            Next

            ' The key is set after the scan so that Rows.Find can look rows up by BillingId.
            PK(0) = dtBillingsAndProfiles.Columns("BillingId")
            dtBillingsAndProfiles.PrimaryKey = PK

            For Each myNum As Integer In DeleteList
                dtBillingsAndProfiles.Rows.Find(CInt(myNum)).Delete()
            Next

            ' Rows.Count still counts rows marked Deleted until AcceptChanges removes them, so
            ' this must come before the count.
            dtBillingsAndProfiles.AcceptChanges()

            GetARBRecordCount = dtBillingsAndProfiles.Rows.Count

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function GetARBWhereClause() As String

        Dim GPF As New IG_Billing
        ' The first two characters of the month combo's text hold the month number. Trim lets a
        ' one-digit month followed by a space convert.
        Dim intCurrentMonth As Integer = Trim(Mid(ddAnchorMonth.Text, 1, 2))

        Dim strEveryYear As String = ""
        Dim strEvery6Months As String = ""
        Dim strEvery3Months As String = ""
        Dim strEveryMonth As String = ""
        ' This is the first day of the chosen month. A billing that expires on or after it is
        ' still picked up.
        Dim strEndDate As String = intCurrentMonth.ToString & "/01/" & CInt(txtApplyYear.Text).ToString
        Dim strWhereClause2 As String

        ' Each cycle becomes one clause of the form "StartingYear <= year AND BillingCycle = cycle
        ' AND AnchorMonth IN(a,b,...)". The first month opens the list and later months add a
        ' comma. Months 1 and 7 give "IN(1,7)".
        For Each myInteger As Integer In GPF.GetAnchorMonths("Every 12 Months", intCurrentMonth)
            If strEveryYear = "" Then
                strEveryYear = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 12 Months' AND AnchorMonth IN(" & myInteger.ToString
            Else
                strEveryYear = strEveryYear & "," & myInteger.ToString
            End If
        Next

        strEveryYear = strEveryYear & ")"

        For Each myInteger As Integer In GPF.GetAnchorMonths("Every 6 Months", intCurrentMonth)
            If strEvery6Months = "" Then
                strEvery6Months = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 6 Months' AND AnchorMonth IN(" & myInteger.ToString
            Else
                strEvery6Months = strEvery6Months & "," & myInteger.ToString
            End If
        Next

        strEvery6Months = strEvery6Months & ")"

        For Each myInteger As Integer In GPF.GetAnchorMonths("Every 3 Months", intCurrentMonth)
            If strEvery3Months = "" Then
                strEvery3Months = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every 3 Months' AND AnchorMonth IN(" & myInteger.ToString
            Else
                strEvery3Months = strEvery3Months & "," & myInteger.ToString
            End If
        Next

        strEvery3Months = strEvery3Months & ")"

        For Each myInteger As Integer In GPF.GetAnchorMonths("Every Month", intCurrentMonth)
            If strEveryMonth = "" Then
                strEveryMonth = " StartingYear <= " & CInt(txtApplyYear.Text) & " AND BillingCycle = 'Every Month' AND AnchorMonth IN(" & myInteger.ToString
            Else
                strEveryMonth = strEveryMonth & "," & myInteger.ToString
            End If
        Next

        strEveryMonth = strEveryMonth & ")"

        'Create search for itemName----------------------
        strWhereClause2 = ""
        ' ItemNum 0 is the "All" row added in GetRevenueItems, and it adds no item filter.
        If CInt(ddRevenueItem.SelectedValue) <> 0 Then
            strWhereClause2 = " AND (Billing.ItemNum = " & ddRevenueItem.SelectedValue.ToString & ")"
        End If

        ' Only active profiles and active ARB billings that have started by the apply year and are
        ' not expired qualify. At least one cycle clause must also match.
        GetARBWhereClause = " Where (Profile.Inactive = 0) AND (Billing.Inactive = 0) AND (Billing.IsARB = 1) AND (Billing.StartingYear <= " & CInt(txtApplyYear.Text).ToString & ") AND (Billing.BillingExpires = 0 OR (Billing.BillingExpires = 1 AND " & _
                            "Billing.BillingExpireDate >= '" & strEndDate & "')) AND (" & strEveryYear & " OR " & strEvery6Months & " OR " & strEvery3Months & " OR " & strEveryMonth & ")" & strWhereClause2

    End Function

    Private Sub GetReacurringInvoices()

        Try
            'Data Retreival
            DsBillingsAndProfiles1.Clear()

            ' Merging onto the previous invoice only happens when rows of the same profile are
            ' adjacent, so this ordering decides which lines share an invoice.
            daBillingsAndProfiles.SelectCommand.CommandText = "Select RevenueItems.ItemName, Billing.*, Profile.ASF From Billing Inner Join Profile On Billing.ProfileID = Profile.ProfileID Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum " & _
                                    GetBillingWhereClause() & _
                                    " Order By ASF ASC "

            daBillingsAndProfiles.Fill(DsBillingsAndProfiles1)

            Dim DeleteList As New ArrayList

            For Each mydatarow As DataRow In DsBillingsAndProfiles1.Tables(0).Rows
                ' A billing that starts in the apply year with an anchor month after the chosen
                ' month is not due yet. With chosen month 3, a row with StartingYear equal to the
                ' apply year and AnchorMonth 7 is dropped.
                If CInt(mydatarow("StartingYear")) = CInt(txtApplyYear.Text) And CInt(mydatarow("AnchorMonth")) > CInt(Trim(Mid(ddAnchorMonth.Text, 1, 2))) Then
                    DeleteList.Add(CInt(mydatarow("BillingId")))
                End If
            Next

            ' The ids are collected first and deleted afterwards, because deleting rows while
            ' enumerating Rows would break the For Each.
            For Each myNum As Integer In DeleteList
                ' Rows.Find throws unless the table has a primary key, so this depends on the key
                ' defined for the typed dataset table on BillingId.
                DsBillingsAndProfiles1.Tables(0).Rows.Find(CInt(myNum)).Delete()
            Next

            ' Delete only marks rows. AcceptChanges removes them, so the generation loop never
            ' sees them.
            DsBillingsAndProfiles1.AcceptChanges()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub GenerateReacurringInvoices()

        Me.Cursor = Cursors.WaitCursor

        Dim ProgressBar1 As New IG_ProgressBar

        Try
            ProgressBar1.ShowProgressBar()

            Dim LastProfileAndMemo As Integer = 0 ' stores the last profileid used as separator
            Dim dr As System.Data.DataRow
            Dim LastInvoiceNum As Integer = 0

            Dim FirstInvoiceSeparately As Boolean = False
            ' These are reset so that lists from an earlier run on this form are not shown again.
            mds_InvoicesCreated = Nothing
            mds_InvoicesNotCreatedManual = Nothing
            mds_InvoicesNotCreatedServicePeriod = Nothing

            SqlConnection1.Open()
            ' All invoices and lines of the run share this one transaction. They commit together
            ' at the end, or all roll back in the Catch.
            Dim transaction As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim ItemLine As Integer = 1

                'Common fields to bill and profile tables - No set length on strings and doubles to avoid truncated values
                For Each dr In DsBillingsAndProfiles1.Tables(0).Rows

                    ' I. Header Section---------------------
                    Dim ProfileID As Integer = dr("ProfileID")
                    ' One timestamp is taken per row and used for both the created and changed
                    ' fields of the header and the line.
                    Dim RunDateTime As String = Date.Now.ToString
                    Dim BillingInvoiceSeparately As Boolean = dr("InvoiceSeparately")

                    Dim strSQL_Head As String = "Select * From Profile Where ProfileID = " & ProfileID.ToString

                    SqlCommand1.CommandText = strSQL_Head

                    Dim mydatareader As SqlDataReader
                    Dim InvoicesNotCreatedADDRess1 As String
                    Dim InvoicesNotCreatedADDRess2 As String
                    Dim InvoicesNotCreatedCity As String
                    Dim InvoicesNotCreatedState As String
                    Dim InvoicesNotCreatedZip As String
                    Dim InvoicesNotCreatedZipExt As String
                    Dim InvoicesNotCreatedInvoiceTo As String
                    Dim InvoicesNotCreatedShipTo As String
                    Dim InvoicesNotCreatedShipToADDRess1 As String
                    Dim InvoicesNotCreatedShipToADDRess2 As String
                    Dim InvoicesNotCreatedShipToCity As String
                    Dim InvoicesNotCreatedShipToState As String
                    Dim InvoicesNotCreatedShipToZip As String
                    Dim InvoicesNotCreatedShipToZipExt As String

                    Dim InvoicesNotCreatedManual As Boolean = False

                    Dim strInvoiceApplyDate As Date = dteInvoiceDatePicker.Value
                    ' The date text is month/day/year, built from the chosen month, the row's
                    ' AnchorDay and the apply year. Month 3 with AnchorDay 15 gives 3/15 of that
                    ' year. The conversion to Date follows the current culture's date order. The
                    ' due date on the next line is built from the same parts.
                    Dim dteApplyDate As Date = (CInt(Trim(Strings.Left(ddAnchorMonth.Text, 2))).ToString & "/" & CInt(dr("AnchorDay")).ToString & "/" & CInt(txtApplyYear.Text).ToString)
                    Dim dteDueDate As Date = (CInt(Trim(Strings.Left(ddAnchorMonth.Text, 2))).ToString & "/" & CInt(dr("AnchorDay")).ToString & "/" & CInt(txtApplyYear.Text).ToString)

                    SqlConnection1.Open()
                    mydatareader = SqlCommand1.ExecuteReader

                    ' Bill-to and ship-to both take the profile's own name and address.
                    While mydatareader.Read
                        InvoicesNotCreatedManual = mydatareader("BillManually")
                        InvoicesNotCreatedInvoiceTo = mydatareader("ReportName").ToString
                        InvoicesNotCreatedADDRess1 = mydatareader("Address1").ToString
                        InvoicesNotCreatedADDRess2 = mydatareader("Address2").ToString
                        InvoicesNotCreatedCity = mydatareader("City").ToString
                        InvoicesNotCreatedState = mydatareader("State").ToString
                        InvoicesNotCreatedZip = mydatareader("Zip").ToString
                        InvoicesNotCreatedZipExt = mydatareader("ZipExt").ToString
                        InvoicesNotCreatedShipTo = mydatareader("ReportName").ToString
                        InvoicesNotCreatedShipToADDRess1 = mydatareader("Address1").ToString
                        InvoicesNotCreatedShipToADDRess2 = mydatareader("Address2").ToString
                        InvoicesNotCreatedShipToCity = mydatareader("City").ToString
                        InvoicesNotCreatedShipToState = mydatareader("State").ToString
                        InvoicesNotCreatedShipToZip = mydatareader("Zip").ToString
                        InvoicesNotCreatedShipToZipExt = mydatareader("ZipExt").ToString

                    End While

                    SqlConnection1.Close()

                    ' II. Detail Line Item Section---------------------
                    Dim InvoiceLineItemQuantity As Decimal = dr("Quantity")
                    Dim InvoiceLineItemUnitPrice As Decimal = dr("UnitPrice")
                    Dim InvoiceLineItemBasePrice As Decimal = dr("BasePrice")
                    Dim InvoiceLineItemFlatFee As Decimal = dr("FlatFee")
                    Dim InvoiceLineItemAmount As Decimal = dr("AmountPerCycle")

                    Dim InvoiceLineItemItemName As String = dr("RevenueItem").ToString
                    Dim InvoiceLineItemItemNum As Integer = dr("ItemNum")
                    Dim InvoiceLineItemOptions As String = dr("Options").ToString
                    Dim InvoiceLineItemTaxable As Integer = dr("Taxable")
                    Dim InvoiceLineItemDescr As String = dr("Descr").ToString

                    Dim NotCreatedRevenueItem As String = dr("RevenueItem").ToString
                    Dim NotCreatedDateCreated As String = RunDateTime
                    Dim NotCreatedDateChanged As String = RunDateTime
                    Dim NotCreatedChangedBy As String = WC_ApplicationManager.ApplicationInstance.WC_Username
                    Dim NotCreatedSoldBy As Integer = dr("SoldBy")
                    Dim NotCreatedAttention As String = dr("Attention").ToString

                    Dim NotCreatedServicePeriodEndDate As DateTime
                    Dim NotCreatedServicePeriodStartDate As DateTime

                    ' With a positive end offset, the service period is given as day offsets from
                    ' the anchor date. With anchor 3/15, StartPeriodDay 0 and EndPeriodDay 30, the
                    ' start is 3/15 and the end is 4/14.
                    If CInt(dr("ServicePeriod_EndPeriodDay")) > 0 Then

                        'Add on service start and end dates
                        NotCreatedServicePeriodStartDate = CDate(dteApplyDate.Month.ToString & "/" & CInt(dr("AnchorDay")).ToString & "/" & dteApplyDate.Year.ToString).AddDays(CInt(dr("ServicePeriod_StartPeriodDay")))
                        NotCreatedServicePeriodEndDate = CDate(dteApplyDate.Month.ToString & "/" & CInt(dr("AnchorDay")).ToString & "/" & dteApplyDate.Year.ToString).AddDays(CInt(dr("ServicePeriod_EndPeriodDay")))

                    Else

                        ' Without offsets, the period runs from the anchor date to one day before
                        ' the same date a cycle later. A 7/1 start on Every 12 Months goes to 6/30
                        ' and then adds 12 months.
                        NotCreatedServicePeriodStartDate = (dteApplyDate.Month.ToString & "/" & CInt(dr("AnchorDay")).ToString & "/" & dteApplyDate.Year.ToString)

                        Select Case dr("BillingCycle").ToString

                            Case "Every 12 Months"

                                NotCreatedServicePeriodEndDate = DateAdd(DateInterval.Month, 12, NotCreatedServicePeriodStartDate.AddDays(-1))

                            Case "Every 6 Months"

                                NotCreatedServicePeriodEndDate = DateAdd(DateInterval.Month, 6, NotCreatedServicePeriodStartDate.AddDays(-1))

                            Case "Every 3 Months"

                                NotCreatedServicePeriodEndDate = DateAdd(DateInterval.Month, 3, NotCreatedServicePeriodStartDate.AddDays(-1))

                            Case "Every Month"

                                NotCreatedServicePeriodEndDate = DateAdd(DateInterval.Month, 1, NotCreatedServicePeriodStartDate.AddDays(-1))

                            Case Else

                                ' An unrecognized cycle gives a period that starts and ends on the
                                ' same day.
                                NotCreatedServicePeriodEndDate = NotCreatedServicePeriodStartDate

                        End Select

                    End If

                    ' A billing is treated as expired when its service period starts on or after
                    ' the expire date. Expired rows go to the service-period list, not the manual
                    ' list.
                    If CBool(dr("BillingExpires")) And (NotCreatedServicePeriodStartDate >= CDate(dr("BillingExpireDate")).ToShortDateString) Then

                        InvoicesNotCreatedServicePeriodDatasetAddRow(InvoicesNotCreatedInvoiceTo, NotCreatedRevenueItem, ProfileID)

                    Else

                        'Test if manual billing
                        If InvoicesNotCreatedManual = True Or CBool(dr("BillManually")) Then

                            InvoicesNotCreatedManualDatasetAddRow(InvoicesNotCreatedInvoiceTo, NotCreatedRevenueItem, ProfileID)

                        Else

                            'Check for duplicate
                            Dim myBillingObj As New IG_Billing
                            ' A non-empty result means this profile and item were already invoiced
                            ' for this apply date. Such rows are listed with the service-period
                            ' exceptions.
                            Dim HasItemRunThisMonth As String = myBillingObj.BillingItemHasAlreadyBeenRun(ProfileID, InvoiceLineItemItemNum, dteApplyDate)
                            If HasItemRunThisMonth <> "" Then

                                InvoicesNotCreatedServicePeriodDatasetAddRow(InvoicesNotCreatedInvoiceTo, NotCreatedRevenueItem, ProfileID)

                            Else

                                Dim InvoiceNum As Integer

                                ' A new invoice starts when this row invoices separately, when the
                                ' profile differs from the last invoiced row, or when the last
                                ' invoiced row of this profile was itself separate. Otherwise the
                                ' line joins LastInvoiceNum. For one profile with rows A and B,
                                ' neither separate, both land on one invoice. If A is separate, B
                                ' gets its own.
                                If CBool(dr("InvoiceSeparately")) Or (LastProfileAndMemo <> ProfileID And Not CBool(dr("InvoiceSeparately"))) Or (LastProfileAndMemo = ProfileID And FirstInvoiceSeparately = True) Then

                                    Dim Header_Terms As String = ""
                                    Dim Header_PO As String = ""
                                    Dim Header_Rep As String = ""
                                    Dim Header_ShipVia As String = ""
                                    Dim Header_TaxType As String = ""
                                    Dim Header_DiscountAmount As Decimal = 0
                                    Dim Header_DiscountType As String = ""
                                    Dim Header_TaxAmount As Decimal = 0
                                    Dim Header_ShippingCost As Decimal = 0
                                    ' The header total starts as this first line's amount. Later
                                    ' lines merged onto the invoice go through
                                    ' UpdateTotalCostField.
                                    Dim Header_TotalCost As Decimal = InvoiceLineItemAmount
                                    Dim Header_ReferenceNumber As String = ""
                                    Dim Header_Memo As String = txtMemo.Text
                                    Dim Header_CustomerComments As String = ""

                                    Dim objInvoice As New IG_Invoice
                                    objInvoice.AmountPaid = 0
                                    objInvoice.BillToName = InvoicesNotCreatedInvoiceTo
                                    objInvoice.BillToAddress1 = InvoicesNotCreatedADDRess1
                                    objInvoice.BillToAddress2 = InvoicesNotCreatedADDRess2
                                    objInvoice.BillToCity = InvoicesNotCreatedCity
                                    objInvoice.BillToState = InvoicesNotCreatedState
                                    objInvoice.BillToZip = InvoicesNotCreatedZip
                                    objInvoice.BillToZipExt = InvoicesNotCreatedZipExt
                                    objInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                    objInvoice.CustomerComments = Header_CustomerComments
                                    objInvoice.DateChanged = RunDateTime
                                    objInvoice.DateCreated = RunDateTime
                                    objInvoice.DateDue = dteDueDate.ToShortDateString
                                    objInvoice.DiscountAmount = Header_DiscountAmount
                                    objInvoice.DiscountType = Header_DiscountType
                                    objInvoice.InvoiceDate = strInvoiceApplyDate.ToShortDateString
                                    objInvoice.Memo = Header_Memo
                                    objInvoice.PO = Header_PO
                                    objInvoice.ProfileID = ProfileID
                                    objInvoice.ReferenceNumber = Header_ReferenceNumber
                                    objInvoice.Rep = Header_Rep
                                    objInvoice.ShippingCost = Header_ShippingCost
                                    objInvoice.ShipToName = InvoicesNotCreatedShipTo
                                    objInvoice.ShipToAddress1 = InvoicesNotCreatedShipToADDRess1
                                    objInvoice.ShipToAddress2 = InvoicesNotCreatedShipToADDRess2
                                    objInvoice.ShipToCity = InvoicesNotCreatedShipToCity
                                    objInvoice.ShipToState = InvoicesNotCreatedShipToState
                                    objInvoice.ShipToZip = InvoicesNotCreatedShipToZip
                                    objInvoice.ShipToZipExt = InvoicesNotCreatedShipToZipExt
                                    objInvoice.ShipVia = Header_ShipVia
                                    objInvoice.TaxAmount = Header_TaxAmount
                                    objInvoice.TaxType = Header_TaxType
                                    objInvoice.Terms = Header_Terms
                                    objInvoice.TotalCost = Header_TotalCost
                                    objInvoice.BatchCreation = txtCreationBatchNum.Text
                                    objInvoice.BatchPosting = ""
                                    objInvoice.Attention = NotCreatedAttention
                                    Dim ReturnString As String = objInvoice.InsertInvoice(SqlConnection1, transaction)
                                    ' The invoice number is the text after the marker "Saved
                                    ' Invoice Number ", which is 21 characters long. Mid is
                                    ' 1-based, so InStr plus 21 points at the first digit.
                                    InvoiceNum = Mid(ReturnString, InStr(ReturnString, "Saved Invoice Number ") + 21)

                                    Dim objInvoiceLineItem As New IG_InvoiceLineItem
                                    objInvoiceLineItem.Amount = InvoiceLineItemAmount
                                    objInvoiceLineItem.BasePrice = InvoiceLineItemBasePrice
                                    objInvoiceLineItem.Descr = InvoiceLineItemDescr
                                    objInvoiceLineItem.FlatFee = InvoiceLineItemFlatFee
                                    objInvoiceLineItem.InvoiceNum = InvoiceNum
                                    objInvoiceLineItem.ItemNum = InvoiceLineItemItemNum
                                    objInvoiceLineItem.ItemName = InvoiceLineItemItemName
                                    objInvoiceLineItem.Options = InvoiceLineItemOptions
                                    objInvoiceLineItem.Quantity = InvoiceLineItemQuantity
                                    objInvoiceLineItem.Taxable = InvoiceLineItemTaxable
                                    objInvoiceLineItem.UnitPrice = InvoiceLineItemUnitPrice
                                    objInvoiceLineItem.SoldBy = NotCreatedSoldBy
                                    objInvoiceLineItem.DateCreated = NotCreatedDateCreated
                                    objInvoiceLineItem.DateChanged = NotCreatedDateChanged
                                    objInvoiceLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                    objInvoiceLineItem.ServicePeriod_EndDate = NotCreatedServicePeriodEndDate.ToString
                                    objInvoiceLineItem.ServicePeriod_StartDate = NotCreatedServicePeriodStartDate.ToString
                                    objInvoiceLineItem.ApplyDate = dteApplyDate.ToShortDateString
                                    objInvoiceLineItem.InsertInvoiceLineItem(SqlConnection1, transaction, True)

                                    InvoicesCreatedDatasetAddRow(InvoicesNotCreatedInvoiceTo, NotCreatedRevenueItem, InvoiceLineItemAmount, InvoiceNum, ProfileID)

                                Else

                                    'Add a line to an existing invoice (same profile)

                                    'Insert the additional line
                                    Dim objInvoiceLineItem As New IG_InvoiceLineItem
                                    objInvoiceLineItem.Amount = InvoiceLineItemAmount
                                    objInvoiceLineItem.BasePrice = InvoiceLineItemBasePrice
                                    objInvoiceLineItem.Descr = InvoiceLineItemDescr
                                    objInvoiceLineItem.FlatFee = InvoiceLineItemFlatFee
                                    objInvoiceLineItem.InvoiceNum = LastInvoiceNum
                                    objInvoiceLineItem.ItemNum = InvoiceLineItemItemNum
                                    objInvoiceLineItem.ItemName = InvoiceLineItemItemName
                                    objInvoiceLineItem.Options = InvoiceLineItemOptions
                                    objInvoiceLineItem.Quantity = InvoiceLineItemQuantity
                                    objInvoiceLineItem.Taxable = InvoiceLineItemTaxable
                                    objInvoiceLineItem.UnitPrice = InvoiceLineItemUnitPrice
                                    objInvoiceLineItem.SoldBy = NotCreatedSoldBy
                                    objInvoiceLineItem.DateCreated = NotCreatedDateCreated
                                    objInvoiceLineItem.DateChanged = NotCreatedDateChanged
                                    objInvoiceLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                    objInvoiceLineItem.ServicePeriod_EndDate = NotCreatedServicePeriodEndDate.ToString
                                    objInvoiceLineItem.ServicePeriod_StartDate = NotCreatedServicePeriodStartDate.ToString
                                    objInvoiceLineItem.ApplyDate = dteApplyDate.ToShortDateString

                                    'Update the Total Cost Field

                                    Dim UpdateInvoiceItem As New IG_Invoice
                                    UpdateInvoiceItem.UpdateTotalCostField(LastInvoiceNum, SqlConnection1, transaction)
                                    UpdateInvoiceItem = Nothing

                                    objInvoiceLineItem.InsertInvoiceLineItem(SqlConnection1, transaction, True)

                                    InvoicesCreatedDatasetAddRow(InvoicesNotCreatedInvoiceTo, NotCreatedRevenueItem, InvoiceLineItemAmount, InvoiceNum, ProfileID)
                                End If
                                ' These trackers change only for rows that produced a line. A row
                                ' skipped as expired, manual or already run leaves them alone, so
                                ' the next row of the same profile still joins the earlier
                                ' invoice.
                                LastProfileAndMemo = ProfileID
                                LastInvoiceNum = InvoiceNum
                                FirstInvoiceSeparately = dr("InvoiceSeparately")
                            End If

                        End If

                    End If

                Next

                transaction.Commit()

                ' This message only appears once the commit has succeeded.
                MessageBox.Show("Invoices Generated", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                Dim ErrLog As New IG_Error
                ErrLog.ErrorDate = DateTime.Now.ToString
                ErrLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ErrLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ErrLog.StackTrace = ex.StackTrace
                ErrLog.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    ErrLog.InnerException = ex.InnerException.ToString
                End If
                ErrLog.FormName = Me.Name
                ErrLog.RecordError()

                ' Any failure in the loop undoes every insert made in this run.
                IG_SQLTransaction.RollBackTransaction(transaction, ex)

            Finally

                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If

            End Try

            ' The results form opens whether the transaction committed or was rolled back.
            Dim InvoicesGenerated As New frmInvoicesAutoGenerateResults
            InvoicesGenerated.MdiParent = MdiParent
            InvoicesGenerated.dgInvoicesGenerated.DataSource = mds_InvoicesCreated
            InvoicesGenerated.dgManualHandling.DataSource = mds_InvoicesNotCreatedManual
            InvoicesGenerated.dgServicePeriod.DataSource = mds_InvoicesNotCreatedServicePeriod
            InvoicesGenerated.WindowState = FormWindowState.Maximized
            InvoicesGenerated.ShowInSelvaTix()

        Catch ex As Exception

            Dim ErrLog As New IG_Error
            ErrLog.ErrorDate = DateTime.Now.ToString
            ErrLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrLog.StackTrace = ex.StackTrace
            ErrLog.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ErrLog.InnerException = ex.InnerException.ToString
            End If
            ErrLog.FormName = Me.Name
            ErrLog.RecordError()

            ' The base exception is shown, which is the innermost cause rather than the wrapper.
            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' The progress bar is closed on every path, including errors.
            ProgressBar1.CloseProgressBar()

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdCloseEventInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub

End Class
