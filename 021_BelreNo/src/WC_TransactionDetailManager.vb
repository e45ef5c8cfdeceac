' Loads transaction detail rows from a stored procedure and then fills in Intacct department and
' location IDs on them. GetTransactions opens a read-only connection and passes the date range,
' posted flag, package and type filters to the procedure. Each row goes through
' MapDataReaderToObject, and negative amounts are normalised by swapping the accounts.
' MapExternalIntacctDataToTransactions takes such a list and sorts the rows by their TranType text
' using GetTranType. It batch-loads the related adjustments, payments, unapplied payments, line
' items, revenue items and payment types, then writes IntacctDepartmentID and IntacctLocationID
' onto the same objects in place. The shared helpers convert between the TransactionType enum and
' the text used by the procedure parameter and the TranType column.
Imports WelviNo
Public Class WC_TransactionDetailManager

    ''' <summary>
    ''' Returns one WC_TransactionDetail per row the procedure yields, in reader order. With no rows
    ''' it returns an empty list, never Nothing. Any exception is rethrown, so the caller never gets
    ''' a partial list.
    ''' </summary>
    Public Function GetTransactions(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Posted As Boolean, ByVal AccountingPackageID As Integer, ByVal TranType As WC_Transaction.TransactionType, ByVal ExcludeCashBasisInvoiceLineItems As Boolean) As List (Of WelviNo.WC_TransactionDetail)

        Dim poTransactionDetails As New List (Of WC_TransactionDetail)
        Dim oData As New WC_Data("")
        Try
            ' Called before the reader is opened, so it affects the connection that the query
            ' below uses.
            oData.UseReadOnlyCredentialsIfAvailable()

            Dim strSQL As String = "WC_GetTransactionsPosted_WithCashBasisAccountDataAndAcctPackageID_LineItemPostingDetail__TranTypeParam2"

            Dim parStartDate As New SqlClient.SqlParameter("@StartDate", StartDate)
            ' Passes the day after EndDate as the upper bound, so rows with a time later on
            ' EndDate itself can still fall inside the range. How the bound is compared is decided
            ' by the stored procedure.
            Dim parEndDate As New SqlClient.SqlParameter("@EndDate", EndDate.AddDays(1))
            Dim parPosted As New SqlClient.SqlParameter("@Posted", Posted)
            Dim parExcludeCashBasisInvoiceLineItems As New SqlClient.SqlParameter("@ExcludeCashBasisInvoiceLineItems", ExcludeCashBasisInvoiceLineItems)
            Dim parAccountingPackageID As New SqlClient.SqlParameter("@AccountingPackageID", AccountingPackageID)
            ' The enum is sent as text ("Invoice Payment", "All", and so on) through the shared
            ' helper below. The procedure must recognise those exact strings.
            Dim parTranType As New SqlClient.SqlParameter("@TranType", GetSQLTranTypeParamaterValueFromTranTypeEnum(TranType))

            Dim paramList As New List (Of SqlClient.SqlParameter)
            paramList.Add(parStartDate)
            paramList.Add(parEndDate)
            paramList.Add(parPosted)
            paramList.Add(parExcludeCashBasisInvoiceLineItems)
            paramList.Add(parAccountingPackageID)
            paramList.Add(parTranType)

            ' 0 is the value that SqlCommand.CommandTimeout reads as waiting with no time limit,
            ' which suits long report queries.
            oData.SetCommandTimeout (0)
            oData.OpenDataReader(strSQL, CommandType.StoredProcedure, paramList)
            Do While oData.DataReader.Read = True

                Dim obj As New WC_TransactionDetail
                ' The mapper rounds TranAmount to two places and turns Nothing account strings
                ' into "". Both matter here: the sign test below sees the rounded amount, and the
                ' swap never moves a Nothing value.
                MapDataReaderToObject(oData.DataReader, obj)

                'if the amount is negative, switch the debit and credit accounts,
                'and make the amount positive, so that the invoice line item amount and comissions
                'are positive
                'this is needed to make the cash basis revenue reports work
                If obj.TranAmount < 0 Then

                    ' Worked example: TranAmount -25.00 with DebitAccount A and CreditAccount B
                    ' becomes 25.00 with DebitAccount B and CreditAccount A. The descriptions move
                    ' with their accounts. An amount of exactly 0 is not swapped.
                    Dim strTemp As String = obj.DebitAccount
                    Dim strTemp2 As String = obj.CreditAccount
                    Dim strTemp3 As String = obj.DebitAccountDescr
                    Dim strTemp4 As String = obj.CreditAccountDescr
                    obj.TranAmount = obj.TranAmount * -1
                    obj.CreditAccount = strTemp
                    obj.DebitAccount = strTemp2
                    obj.CreditAccountDescr = strTemp3
                    obj.DebitAccountDescr = strTemp4

                End If

                ' Called after the swap, so whatever this records reflects the positive amount and
                ' the swapped accounts rather than the raw row.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                poTransactionDetails.Add (obj)
            Loop
            ' Reached only when every row has been read. If an exception occurs, the Finally block
            ' still disposes oData, which also releases the reader.
            oData.CloseDataReader()

        Catch ex As Exception

            Throw ex
        Finally
            ' Runs on both success and failure, so the connection opened for the reader is never
            ' left open by this method.
            oData.Dispose()

        End Try

        Return poTransactionDetails

    End Function

    ''' <summary>
    ''' Mutates the given objects and returns the same list instance, so a caller holding the input
    ''' list sees the new IDs too. Nothing or an empty list comes straight back. The work is all
    ''' in-memory joins over a few batch queries: each lookup list is built, de-duplicated and
    ''' fetched once, then turned into dictionaries that the final four loops read.
    ''' </summary>
    Public Function MapExternalIntacctDataToTransactions(ByVal TransactionDetails As List (Of WC_TransactionDetail)) As List (Of WC_TransactionDetail)

        'eliminate null references
        If TransactionDetails Is Nothing OrElse TransactionDetails.Count < 1 Then Return TransactionDetails

        'eliminate transactions not having Intacct package setup
        Dim oAcctPkgMgr As WC_AccountingPackageManager = New WC_AccountingPackageManager
        ' Distinct package IDs let a single GetAccountingPackagesList call cover the whole batch.
        ' For example, rows with IDs 4, 4 and 9 produce one query for [4, 9].
        Dim acctPkgIDs As List(Of Integer) = TransactionDetails.Select(Function(objTransDeet) objTransDeet.AccountingPackageID).Distinct.ToList()
        Dim acctPackages As List(Of WC_AccountingPackage) = oAcctPkgMgr.GetAccountingPackagesList(acctPkgIDs)
        Dim intacctAcctPackages As List(Of WC_AccountingPackage) = acctPackages.Where(Function(objAcctPkg) objAcctPkg.PackageTypeDescription = WC_AccountingPackage.AccountingPackageType.Intacct).ToList()
        Dim intacctAcctPackageIDs As List(Of Integer) = intacctAcctPackages.Select(Function(objAcctPkg) objAcctPkg.AccountingPackageID).ToList()

        ' When none of the referenced packages has the Intacct package type, the list is returned
        ' unchanged and no further database work is done.
        If intacctAcctPackages.Count < 1 Then Return TransactionDetails

        'separate transaction into different types
        Dim invoiceLineItemTrans As New List (Of WC_TransactionDetail)
        Dim invoicePaymentTrans As New List (Of WC_TransactionDetail)
        Dim unappliedPaymentTrans As New List (Of WC_TransactionDetail)
        Dim adjustmentTrans As New List (Of WC_TransactionDetail)

        ' Rows are bucketed by the text of their TranType column. A row whose type maps to none of
        ' these four Case values lands in no list, and its department and location are never
        ' touched.
        For Each objTransDeet As WC_TransactionDetail In TransactionDetails
            Select Case GetTranType (objTransDeet)
                Case WC_Transaction.TransactionType.InvoiceLineItem
                    invoiceLineItemTrans.Add (objTransDeet)
                Case WC_Transaction.TransactionType.InvoicePayment
                    invoicePaymentTrans.Add (objTransDeet)
                Case WC_Transaction.TransactionType.UnappliedPayment
                    unappliedPaymentTrans.Add (objTransDeet)
                Case WC_Transaction.TransactionType.Adjustment
                    adjustmentTrans.Add (objTransDeet)
            End Select
        Next

        'get data needed from database to determine locationID anddepartmentID for intacct object reference
        Dim oInvoiceLineItemManager As WC_InvoiceLineItemManager = New WC_InvoiceLineItemManager
        ' Each manager below is used only for one batch list fetch.
        Dim oInvoicePaymentManager As WC_InvoicePaymentManager = New WC_InvoicePaymentManager(Nothing, Nothing)
        Dim oUnappliedPaymentManager As WC_UnappliedPaymentManager = New WC_UnappliedPaymentManager
        Dim oAdjustmentManager As WC_AdjustmentManager = New WC_AdjustmentManager

        'get the adjustments that applied to invoice line items, invoive payments, or unapplied payments
        Dim intAdjustmentTransationIDs As List(Of Integer) = adjustmentTrans.Select(Function(objTransDeet) objTransDeet.TranID).Distinct().ToList
        ' Adjustments are fetched first because their InvoiceLineItemID, PaymentID and
        ' UnappliedPaymentID widen the ID lists built next. After that the order is unapplied
        ' payments, then invoice payments (including the ones the unapplied payments were applied
        ' to), then line items (including the payments' line items). Moving a fetch earlier would
        ' miss the records that depend on it.
        Dim lstAdjustments As List (Of WC_Adjustment) = oAdjustmentManager.GetAdjustmentsList (intAdjustmentTransationIDs )

        'get the invoice line items needed from database
        Dim invoiceLineItemIDs As List (Of Integer) = invoiceLineItemTrans.Select(Function(objTransDeet) objTransDeet.TranID).Distinct().ToList
        Dim lstInvoicePaymentTranIDs As List (Of Integer) = invoicePaymentTrans.Select(Function(objTransDeet) objTransDeet.TranID).Distinct().ToList
        Dim lstInvoiceOfUnappliedPaymentTranIDs As List (Of Integer) = unappliedPaymentTrans.Select(Function(objTransDeet) objTransDeet.TranID).Distinct().ToList

        'add the invoice line items for adjustments to a list of line items to get price  and intacct numbers
        invoiceLineItemIDs.AddRange (lstAdjustments.Where (Function(objAdjustement) objAdjustement.InvoiceLineItemID > 0).Select(Function(objAdjustement) objAdjustement.InvoiceLineItemID))
        ' Distinct after AddRange keeps each ID once. For example, a line item 7 row plus an
        ' adjustment on line item 7 gives a single 7 in the query list.
        invoiceLineItemIDs = invoiceLineItemIDs.Distinct().ToList()

        'add the invoice payment IDs for adjustments T a list of invoice payment IDs to get department and location
        lstInvoicePaymentTranIDs.AddRange (lstAdjustments.Where (Function(objAdjustement) objAdjustement.PaymentID > 0).Select(Function(objAdjustement) objAdjustement.PaymentID ))
        lstInvoicePaymentTranIDs = lstInvoicePaymentTranIDs.Distinct().ToList()

        'add the unapplied payment  IDs for adjustments T a list of unapplied payment IDs to get department and location
        lstInvoiceOfUnappliedPaymentTranIDs.AddRange (lstAdjustments.Where (Function(objAdjustement) objAdjustement.UnappliedPaymentID > 0).Select(Function(objAdjustement) objAdjustement.UnappliedPaymentID))
        lstInvoiceOfUnappliedPaymentTranIDs = lstInvoiceOfUnappliedPaymentTranIDs.Distinct().ToList()

        'get the unapplied payments from database
        Dim lstUnappliedPayments As List (Of WC_UnappliedPayment) = oUnappliedPaymentManager.GetUnappliedPaymentsList (lstInvoiceOfUnappliedPaymentTranIDs)

        'add the invoice payment IDs that the unapplied payments were applied to, to get department and location
        lstInvoicePaymentTranIDs.AddRange (lstUnappliedPayments.Where(Function(objUnappliedPayment) objUnappliedPayment.AppliedToPaymentID > 0).Select(Function(objUnappliedPayment) objUnappliedPayment.AppliedToPaymentID))
        lstInvoicePaymentTranIDs = lstInvoicePaymentTranIDs.Distinct().ToList()

        'get the invoice payments from database
        Dim lstInvoicePayments As List (Of WC_InvoicePayment) = oInvoicePaymentManager.GetInvoicePaymentsList (lstInvoicePaymentTranIDs)

        'add the invoice line items of the invoice payments to the list of line items
        invoiceLineItemIDs.AddRange (lstInvoicePayments.Where(Function(objInvoicePayment) objInvoicePayment.InvoiceLineItemID > 0).Select(Function(objInvoicePayment) objInvoicePayment.InvoiceLineItemID))
        invoiceLineItemIDs = invoiceLineItemIDs.Distinct().ToList()

        'get the invoice line items from database
        Dim invoiceLineItems As List (Of WC_InvoiceLineItem) = oInvoiceLineItemManager.GetInvoiceLineItemList (invoiceLineItemIDs , "")

        'get objects into dictionary or arrays and maps, so code is easier to write and read
        'and the data is easier to access
        Dim invoiceLineItemsByAdjustmentID As New Dictionary (Of Integer, WC_Adjustment )
        Dim invoiceLineItemsByLineItemID As New Dictionary (Of Integer, WC_InvoiceLineItem)
        Dim invoicePaymentsByPaymentID As New Dictionary (Of Integer, WC_InvoicePayment)
        Dim lstUnappliedPaymentsByID As New Dictionary (Of Integer, WC_UnappliedPayment)
        ' Indexer assignment instead of Add means a repeated key overwrites the earlier entry
        ' rather than throwing. The last object in the list wins.
        lstAdjustments.ForEach(Sub(adj) invoiceLineItemsByAdjustmentID(adj.AdjustmentID) = adj)
        invoiceLineItems.ForEach (Sub (li) invoiceLineItemsByLineItemID(li.LineItemID) = li)
        lstInvoicePayments.ForEach(Sub(payment) invoicePaymentsByPaymentID(payment.PaymentID) = payment)
        lstUnappliedPayments.ForEach(Sub(unappliedPayment) lstUnappliedPaymentsByID(unappliedPayment.UnappliedPaymentID) = unappliedPayment)


        'get  the revenue items for the line items,
        'for the invoice payments,
        'and for the unapplied payments
        'this is only needed when using cash basis
        Dim oRevenueItemMgr As WC_RevenueItemManager = New WC_RevenueItemManager
        ' Both flags are set before the list is fetched. The loops below read
        ' ExternalReferenceToIntacctDepartment and ExternalReferenceToIntacctLocation from these
        ' items and skip them when they are Nothing.
        oRevenueItemMgr.IncludeExternalReferenceToIntacctLocationInDataMapping = True
        oRevenueItemMgr.IncludeExternalReferenceToIntacctDepartmentInDataMapping = True
        ' Revenue items are looked up by the line items' ItemNum, not by line item ID. Values of
        ' zero or below are dropped, so line items without an item number get no revenue item.
        Dim revenueItemItemNumList As List(Of Integer) = invoiceLineItems.Select(Function(objLineItem) objLineItem.ItemNum).Where(Function(intID) intID > 0).Distinct().ToList()
        Dim lstRevenueItems As List(Of WC_RevenueItem) = oRevenueItemMgr.GetRevenueItemsList(revenueItemItemNumList)

        'get the payment types for the invoice payments and unapplied payments
        'this is only needed for cash basis accounting
        Dim oPaymentTypeMgr As WC_PaymentTypesManager = New WC_PaymentTypesManager
        oPaymentTypeMgr.IncludeExternalReferenceToIntacctLocationInDataMapping = True
        oPaymentTypeMgr.IncludeExternalReferenceToIntacctDepartmentInDataMapping = True

        ' Type IDs from both invoice payments and unapplied payments go into one list, filtered to
        ' positive values and de-duplicated, so a single GetPaymentTypesList call serves both.
        Dim paymentTypeIDs As List(Of Integer) = lstInvoicePayments.Select(Function(objInvoicePayment) objInvoicePayment.PaymentTypeID).ToList()
        paymentTypeIDs.AddRange(lstUnappliedPayments.Select(Function(objUnappliedPayment) objUnappliedPayment.PaymentTypeID).ToList)
        paymentTypeIDs = paymentTypeIDs.Where(Function(intID) intID > 0).Distinct().ToList()
        Dim lstPaymentTypes As List(Of WC_PaymentTypes) = oPaymentTypeMgr.GetPaymentTypesList(paymentTypeIDs)

        'get payment types and revnue types by ID into a map
        Dim revenueItemsByID As New Dictionary(Of Integer, WC_RevenueItem)
        Dim paymentTypesByID As New Dictionary(Of Integer, WC_PaymentTypes)
        For Each objRevenueItem As WC_RevenueItem In lstRevenueItems
            revenueItemsByID.Item(objRevenueItem.ItemNum) = objRevenueItem
        Next
        For Each objPaymentType As WC_PaymentTypes In lstPaymentTypes
            paymentTypesByID.Item(objPaymentType.PaymentTypeID) = objPaymentType
        Next

        'get  revenue item and payment type for a line item
        'and a revenue item and payment type for an invoice payment
        Dim cashBasisRevenueItemsByLineItemID As New Dictionary(Of Integer, WC_RevenueItem)
        Dim revenueItemsByLineItemID As New Dictionary(Of Integer, WC_RevenueItem)
        Dim paymentTypesByPaymentID As New Dictionary(Of Integer, WC_PaymentTypes)
        Dim paymentTypesByUnappliedPaymentID As New Dictionary(Of Integer, WC_PaymentTypes)
        Dim cashBasisRevenueItemsByPaymentID As New Dictionary(Of Integer, WC_RevenueItem)
        Dim cashBasisRevenueItemsByUnappliedPaymentID As New Dictionary(Of Integer, WC_RevenueItem)
        ' Every line item whose ItemNum has a revenue item is entered in revenueItemsByLineItemID.
        ' Those whose revenue item has CashBasis True are also entered in the cash-basis map,
        ' which the payment and adjustment lookups below rely on.
        For Each objInvoiceLineItem As WC_InvoiceLineItem In invoiceLineItems
            If revenueItemsByID.ContainsKey(objInvoiceLineItem.ItemNum) Then
                Dim objRevenueItem As WC_RevenueItem = revenueItemsByID.Item(objInvoiceLineItem.ItemNum)
                revenueItemsByLineItemID(objInvoiceLineItem.LineItemID) = objRevenueItem
                If objRevenueItem.CashBasis = True Then
                    cashBasisRevenueItemsByLineItemID(objInvoiceLineItem.LineItemID) = objRevenueItem
                End If
            End If
        Next

        ' A payment gets at most one source. The cash-basis revenue item of its line item wins;
        ' the payment type is used only otherwise. For example, payment 12 on line item 7, whose
        ' revenue item is cash basis, maps to that revenue item even if its payment type 3 is
        ' known.
        For Each objInvoicePayment As WC_InvoicePayment In lstInvoicePayments
            If cashBasisRevenueItemsByLineItemID.ContainsKey(objInvoicePayment.InvoiceLineItemID) Then
                cashBasisRevenueItemsByPaymentID(objInvoicePayment.PaymentID) = cashBasisRevenueItemsByLineItemID(objInvoicePayment.InvoiceLineItemID)
            ElseIf paymentTypesByID.ContainsKey(objInvoicePayment.PaymentTypeID) = True Then
                paymentTypesByPaymentID(objInvoicePayment.PaymentID) = paymentTypesByID.Item(objInvoicePayment.PaymentTypeID)
            End If
        Next

        ' Unlike invoice payments, an unapplied payment can land in both maps. Its payment type is
        ' always recorded when known, and a cash-basis revenue item is added when the chain
        ' AppliedToPaymentID -> invoice payment -> line item reaches a cash-basis revenue item.
        For Each objUnappliedPayment As WC_UnappliedPayment In lstUnappliedPayments

            If paymentTypesByID.ContainsKey(objUnappliedPayment.PaymentTypeID) = True Then
                paymentTypesByUnappliedPaymentID(objUnappliedPayment.UnappliedPaymentID) = paymentTypesByID.Item(objUnappliedPayment.PaymentTypeID)
            End If

            If invoicePaymentsByPaymentID.ContainsKey(objUnappliedPayment.AppliedToPaymentID) AndAlso invoicePaymentsByPaymentID(objUnappliedPayment.AppliedToPaymentID) IsNot Nothing Then
                Dim objInvoicePayment As WC_InvoicePayment = invoicePaymentsByPaymentID(objUnappliedPayment.AppliedToPaymentID)
                If cashBasisRevenueItemsByLineItemID.ContainsKey(objInvoicePayment.InvoiceLineItemID) AndAlso cashBasisRevenueItemsByLineItemID(objInvoicePayment.InvoiceLineItemID) IsNot Nothing Then
                    cashBasisRevenueItemsByUnappliedPaymentID(objUnappliedPayment.UnappliedPaymentID) = cashBasisRevenueItemsByLineItemID(objInvoicePayment.InvoiceLineItemID)
                End If
            End If

        Next

        'get  revenue item and payment type for an adjment
        'the location and department for the adjustment is set to the location and department
        'of the origininal transaction that the adjustment was applied to
        'when cash basis is used, the invoice line item and invoice payment adjustments are examined to find 
        'the original transaction, if the original transaction was revenue adjustmen was applied to originally
        'otherwise, the invoice line item is used
        'but when revenue based is used, only the invoice line item is looked at
        Dim revenueItemsByAdjustments As New Dictionary (Of Integer, WC_RevenueItem)
        Dim paymentTypesByAdjustments As New Dictionary (Of Integer, WC_PaymentTypes)
        ' Checked in order: line item, then payment, then unapplied payment, and the first match
        ' wins. The line item check uses revenueItemsByLineItemID, so non-cash-basis revenue items
        ' count there too.
        For Each objAdjustment As WC_Adjustment In lstAdjustments
            If objAdjustment.InvoiceLineItemID > 0 AndAlso revenueItemsByLineItemID.ContainsKey (objAdjustment.InvoiceLineItemID) Then
                revenueItemsByAdjustments (objAdjustment.AdjustmentID) = revenueItemsByLineItemID (objAdjustment.InvoiceLineItemID)
            ElseIf objAdjustment.PaymentID > 0 AndAlso paymentTypesByPaymentID.ContainsKey (objAdjustment.PaymentID) Then
                paymentTypesByAdjustments (objAdjustment.AdjustmentID) = paymentTypesByPaymentID (objAdjustment.PaymentID)
            ElseIf objAdjustment.UnappliedPaymentID > 0 AndAlso paymentTypesByUnappliedPaymentID.ContainsKey(objAdjustment.UnappliedPaymentID) Then
                paymentTypesByAdjustments(objAdjustment.AdjustmentID) = paymentTypesByUnappliedPaymentID(objAdjustment.UnappliedPaymentID)
            End If
        Next

        'get the department and location id from adjustments transactions
        'the transactions for the revenue items,
        'the revenue items and payment types for invoice payments
        'and the revenue items and payment types for the adjustments
        'and assign the department and locations to the adjustments transactions
        For Each objTransDeet As WC_TransactionDetail In adjustmentTrans
            ' For adjustment rows, TranID is the AdjustmentID. That is the same value the
            ' adjustments were fetched with, and the key of invoiceLineItemsByAdjustmentID, which
            ' holds WC_Adjustment objects despite its name.
            Dim intTranID As Integer = objTransDeet.TranID
            Dim objDepartment As WC_ExternalSystemMap = Nothing
            Dim objLocation As WC_ExternalSystemMap = Nothing
            If invoiceLineItemsByAdjustmentID.ContainsKey(intTranID) AndAlso invoiceLineItemsByAdjustmentID(intTranID) IsNot Nothing Then
                Dim objAdjustment As WC_Adjustment = invoiceLineItemsByAdjustmentID(intTranID)
                Dim objRevenueItem As WC_RevenueItem = Nothing
                ' When the adjustment is loaded, only cash-basis sources are consulted: first the
                ' payment's cash-basis revenue item, then the unapplied payment's. If neither
                ' exists, department and location stay unset for this row.
                If cashBasisRevenueItemsByPaymentID.ContainsKey(objAdjustment.PaymentID) AndAlso cashBasisRevenueItemsByPaymentID(objAdjustment.PaymentID) IsNot Nothing Then
                    objRevenueItem = cashBasisRevenueItemsByPaymentID(objAdjustment.PaymentID)
                ElseIf cashBasisRevenueItemsByUnappliedPaymentID.ContainsKey(objAdjustment.UnappliedPaymentID) AndAlso cashBasisRevenueItemsByUnappliedPaymentID(objAdjustment.UnappliedPaymentID) IsNot Nothing Then
                    objRevenueItem = cashBasisRevenueItemsByUnappliedPaymentID(objAdjustment.UnappliedPaymentID)
                End If

                If objRevenueItem IsNot Nothing Then
                    objDepartment = objRevenueItem.ExternalReferenceToIntacctDepartment
                    objLocation = objRevenueItem.ExternalReferenceToIntacctLocation
                End If
            Else
                If revenueItemsByAdjustments.ContainsKey(intTranID) AndAlso revenueItemsByAdjustments(intTranID) IsNot Nothing Then
                    Dim objRevenueItem As WC_RevenueItem = revenueItemsByAdjustments(intTranID)
                    objDepartment = objRevenueItem.ExternalReferenceToIntacctDepartment
                    objLocation = objRevenueItem.ExternalReferenceToIntacctLocation
                End If
                ' The ContainsKey False test gives a revenue item precedence over a payment type,
                ' so a payment type never overwrites values taken from a revenue item.
                If revenueItemsByAdjustments.ContainsKey(intTranID) = False AndAlso paymentTypesByAdjustments.ContainsKey(intTranID) AndAlso paymentTypesByAdjustments(intTranID) IsNot Nothing Then
                    Dim objPaymentType As WC_PaymentTypes = paymentTypesByAdjustments(intTranID)
                    objDepartment = objPaymentType.ExternalReferenceToIntacctDepartment
                    objLocation = objPaymentType.ExternalReferenceToIntacctLocation
                End If

            End If

            ' IDs are written only when a source was found. Otherwise IntacctDepartmentID and
            ' IntacctLocationID keep whatever value the object already had.
            If objDepartment IsNot Nothing Then
                objTransDeet.IntacctDepartmentID = objDepartment.ExternalID
            End If

            If objLocation IsNot Nothing Then
                objTransDeet.IntacctLocationID = objLocation.ExternalID
            End If


        Next

        'get the department and location if these have not already been retreived for the
        'invoice line item transactions
        For Each objTransDeet As WC_TransactionDetail In invoiceLineItemTrans
            ' For line item rows, TranID is the LineItemID, so the revenue item comes directly
            ' from revenueItemsByLineItemID whether or not it is cash basis.
            Dim intTranID As Integer = objTransDeet.TranID

            If revenueItemsByLineItemID.ContainsKey(intTranID) AndAlso revenueItemsByLineItemID(intTranID) IsNot Nothing Then

                Dim objRevenueItem As WC_RevenueItem = revenueItemsByLineItemID(intTranID)
                If objRevenueItem.ExternalReferenceToIntacctDepartment IsNot Nothing Then
                    objTransDeet.IntacctDepartmentID = objRevenueItem.ExternalReferenceToIntacctDepartment.ExternalID
                End If

                If objRevenueItem.ExternalReferenceToIntacctLocation IsNot Nothing Then
                    objTransDeet.IntacctLocationID = objRevenueItem.ExternalReferenceToIntacctLocation.ExternalID
                End If

            End If

        Next

        'get the department and location if these have not already been retreived for the
        'payment transactions
        For Each objTransDeet As WC_TransactionDetail In invoicePaymentTrans
            ' For payment rows, TranID is the PaymentID. Because of how the maps were built, a
            ' payment has either a cash-basis revenue item or a payment type here, never both.
            Dim intTranID As Integer = objTransDeet.TranID

            If invoicePaymentsByPaymentID.ContainsKey(intTranID) AndAlso invoicePaymentsByPaymentID(intTranID) IsNot Nothing Then

                'cash basis will have line item
                Dim objInvoicePayment As WC_InvoicePayment = invoicePaymentsByPaymentID(intTranID)
                ' The cash-basis revenue item of the paid line item takes precedence. The payment
                ' type is only used when the line item's revenue item is not cash basis.
                If cashBasisRevenueItemsByPaymentID.ContainsKey(intTranID) AndAlso cashBasisRevenueItemsByPaymentID(intTranID) IsNot Nothing Then
                    Dim objRevenueItem As WC_RevenueItem = cashBasisRevenueItemsByPaymentID(intTranID)
                    If objRevenueItem.ExternalReferenceToIntacctDepartment IsNot Nothing Then
                        objTransDeet.IntacctDepartmentID = objRevenueItem.ExternalReferenceToIntacctDepartment.ExternalID
                    End If

                    If objRevenueItem.ExternalReferenceToIntacctLocation IsNot Nothing Then
                        objTransDeet.IntacctLocationID = objRevenueItem.ExternalReferenceToIntacctLocation.ExternalID
                    End If
                ElseIf paymentTypesByPaymentID.ContainsKey(intTranID) AndAlso paymentTypesByPaymentID(intTranID) IsNot Nothing Then

                    Dim objPaymentTypeLink As WC_PaymentTypes = paymentTypesByPaymentID(intTranID)
                    If objPaymentTypeLink.ExternalReferenceToIntacctDepartment IsNot Nothing Then
                        objTransDeet.IntacctDepartmentID = objPaymentTypeLink.ExternalReferenceToIntacctDepartment.ExternalID
                    End If

                    If objPaymentTypeLink.ExternalReferenceToIntacctLocation IsNot Nothing Then
                        objTransDeet.IntacctLocationID = objPaymentTypeLink.ExternalReferenceToIntacctLocation.ExternalID
                    End If

                End If

            End If
        Next

        'get the department and location for the unapplied payments
        'From the associated transactions
        For Each objTransDeet As WC_TransactionDetail In unappliedPaymentTrans
            ' For unapplied payment rows, TranID is the UnappliedPaymentID. The cash-basis lookup
            ' goes through AppliedToPaymentID in the payments map. It falls back to the unapplied
            ' payment's own payment type, so a payment type is used only when that chain yields no
            ' cash-basis item.
            Dim intTranID As Integer = objTransDeet.TranID

            If lstUnappliedPaymentsByID.ContainsKey(intTranID) AndAlso lstUnappliedPaymentsByID(intTranID) IsNot Nothing Then

                Dim objUnappliedPayment As WC_UnappliedPayment = lstUnappliedPaymentsByID(intTranID)
                If cashBasisRevenueItemsByPaymentID.ContainsKey(objUnappliedPayment.AppliedToPaymentID) AndAlso cashBasisRevenueItemsByPaymentID(objUnappliedPayment.AppliedToPaymentID) IsNot Nothing Then

                    Dim objRevenueItem As WC_RevenueItem = cashBasisRevenueItemsByPaymentID(objUnappliedPayment.AppliedToPaymentID)
                    If objRevenueItem.ExternalReferenceToIntacctDepartment IsNot Nothing Then
                        objTransDeet.IntacctDepartmentID = objRevenueItem.ExternalReferenceToIntacctDepartment.ExternalID
                    End If

                    If objRevenueItem.ExternalReferenceToIntacctLocation IsNot Nothing Then
                        objTransDeet.IntacctLocationID = objRevenueItem.ExternalReferenceToIntacctLocation.ExternalID
                    End If

                ElseIf paymentTypesByUnappliedPaymentID.ContainsKey(intTranID) AndAlso paymentTypesByUnappliedPaymentID(intTranID) IsNot Nothing Then

                    Dim objPaymentType As WC_PaymentTypes = paymentTypesByUnappliedPaymentID(intTranID)
                    If objPaymentType.ExternalReferenceToIntacctDepartment IsNot Nothing Then
                        objTransDeet.IntacctDepartmentID = objPaymentType.ExternalReferenceToIntacctDepartment.ExternalID
                    End If

                    If objPaymentType.ExternalReferenceToIntacctLocation IsNot Nothing Then
                        objTransDeet.IntacctLocationID = objPaymentType.ExternalReferenceToIntacctLocation.ExternalID
                    End If

                End If

            End If
        Next

        ' The same list that was passed in, with the objects changed in place. No rows are added,
        ' removed or reordered.
        Return TransactionDetails

    End Function

    ''' <summary>
    ''' Each property is set only when its column is in the result set, so the mapper serves
    ''' procedures with different column lists. A missing column leaves that property at its current
    ''' value, and the values are assigned as returned by GetDataReaderItemValue.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_TransactionDetail)

        If WC_Data.DataReaderHasColumn("TranType", DataReader) = True Then obj.TranType = WC_Data.GetDataReaderItemValue("TranType", DataReader)
        If WC_Data.DataReaderHasColumn("TranID", DataReader) = True Then obj.TranID = WC_Data.GetDataReaderItemValue("TranID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("ReportName", DataReader) = True Then obj.ReportName = WC_Data.GetDataReaderItemValue("ReportName", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then obj.InvoiceNum = WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader)
        If WC_Data.DataReaderHasColumn("ApplyDate", DataReader) = True Then obj.ApplyDate = WC_Data.GetDataReaderItemValue("ApplyDate", DataReader)
        If WC_Data.DataReaderHasColumn("DateDue", DataReader) = True Then obj.DateDue = WC_Data.GetDataReaderItemValue("DateDue", DataReader)
        If WC_Data.DataReaderHasColumn("TranAmount", DataReader) = True Then
            obj.TranAmount = WC_Data.GetDataReaderItemValue("TranAmount", DataReader)
            ' Math.Round with two digits sends midpoints to the even digit, so 0.125 becomes 0.12
            ' and 0.135 becomes 0.14.
            obj.TranAmount = Math.Round(obj.TranAmount, 2)
        End If
        If WC_Data.DataReaderHasColumn("TranCode", DataReader) = True Then obj.TranCode = WC_Data.GetDataReaderItemValue("TranCode", DataReader)
        If WC_Data.DataReaderHasColumn("CheckNum", DataReader) = True Then obj.CheckNum = WC_Data.GetDataReaderItemValue("CheckNum", DataReader)
        If WC_Data.DataReaderHasColumn("Refno", DataReader) = True Then obj.Refno = WC_Data.GetDataReaderItemValue("Refno", DataReader)
        If WC_Data.DataReaderHasColumn("AccountNum", DataReader) = True Then obj.AccountNum = WC_Data.GetDataReaderItemValue("AccountNum", DataReader)
        If WC_Data.DataReaderHasColumn("DebitAccount", DataReader) = True Then obj.DebitAccount = WC_Data.GetDataReaderItemValue("DebitAccount", DataReader)
        If WC_Data.DataReaderHasColumn("CreditAccount", DataReader) = True Then obj.CreditAccount = WC_Data.GetDataReaderItemValue("CreditAccount", DataReader)
        If WC_Data.DataReaderHasColumn("DebitAccountDescr", DataReader) = True Then obj.DebitAccountDescr = WC_Data.GetDataReaderItemValue("DebitAccountDescr", DataReader)
        If WC_Data.DataReaderHasColumn("CreditAccountDescr", DataReader) = True Then obj.CreditAccountDescr = WC_Data.GetDataReaderItemValue("CreditAccountDescr", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("Posted", DataReader) = True Then obj.Posted = WC_Data.GetDataReaderItemValue("Posted", DataReader)
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then obj.PostedBy = WC_Data.GetDataReaderItemValue("PostedBy", DataReader)
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then obj.DatePosted = WC_Data.GetDataReaderItemValue("DatePosted", DataReader)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        If WC_Data.DataReaderHasColumn("Batch_Creation", DataReader) = True Then obj.Batch_Creation = WC_Data.GetDataReaderItemValue("Batch_Creation", DataReader)
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then obj.Batch_Posting = WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader)
        If WC_Data.DataReaderHasColumn("ServicePeriod_StartPeriod", DataReader) = True Then obj.ServicePeriod_StartPeriod = WC_Data.GetDataReaderItemValue("ServicePeriod_StartPeriod", DataReader)
        If WC_Data.DataReaderHasColumn("ServicePeriod_EndPeriod", DataReader) = True Then obj.ServicePeriod_EndPeriod = WC_Data.GetDataReaderItemValue("ServicePeriod_EndPeriod", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceAmt", DataReader) = True Then obj.InvoiceAmt = WC_Data.GetDataReaderItemValue("InvoiceAmt", DataReader)
        If WC_Data.DataReaderHasColumn("InvoicePaidAmount", DataReader) = True Then obj.InvoicePaidAmount = WC_Data.GetDataReaderItemValue("InvoicePaidAmount", DataReader)
        If WC_Data.DataReaderHasColumn("SalesPerson", DataReader) = True Then obj.SalesPerson = WC_Data.GetDataReaderItemValue("SalesPerson", DataReader)
        If WC_Data.DataReaderHasColumn("CommissionPercent", DataReader) = True Then obj.CommissionPercent = WC_Data.GetDataReaderItemValue("CommissionPercent", DataReader)
        If WC_Data.DataReaderHasColumn("CommissionAmount", DataReader) = True Then obj.CommissionAmount = WC_Data.GetDataReaderItemValue("CommissionAmount", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentHeaderID", DataReader) = True Then obj.PaymentHeaderID = WC_Data.GetDataReaderItemValue("PaymentHeaderID", DataReader)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn ("AdjustedLineItemAmount", DataReader) = True Then obj.AdjustedLineItemAmount = WC_Data.GetDataReaderItemValue("AdjustedLineItemAmount", DataReader)
        If WC_Data.DataReaderHasColumn ("AdjustedLineItemPaymentAmount", DataReader) = True Then obj.AdjustedLineItemPaymentAmount = WC_Data.GetDataReaderItemValue("AdjustedLineItemPaymentAmount", DataReader)
        If WC_Data.DataReaderHasColumn ("AdjustedLineItemAmountDue", DataReader) = True Then obj.AdjustedLineItemAmountDue = WC_Data.GetDataReaderItemValue("AdjustedLineItemAmountDue", DataReader)
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then obj.AccountingPackageID = WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader)
        If WC_Data.DataReaderHasColumn("ClassTypeID", DataReader) = True Then obj.ClassTypeID = WC_Data.GetDataReaderItemValue("ClassTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("QboClassId", DataReader) = True Then obj.QboClassId = WC_Data.GetDataReaderItemValue("QboClassId", DataReader)
        If WC_Data.DataReaderHasColumn("QboClassId", DataReader) = True Then obj.QboClassId = WC_Data.GetDataReaderItemValue("QboClassId", DataReader)
        If WC_Data.DataReaderHasColumn ("Adjustment_InvoiceLineItemId", DataReader) = True Then obj.Adjustment_InvoiceLineItemId = WC_Data.GetDataReaderItemValue("Adjustment_InvoiceLineItemId", DataReader)
        If WC_Data.DataReaderHasColumn("Adjustment_PaymentId", DataReader) = True Then obj.Adjustment_PaymentId = WC_Data.GetDataReaderItemValue("Adjustment_PaymentId", DataReader)

        ' Turning Nothing into "" means the account fields are always strings after mapping. The
        ' debit/credit swap in GetTransactions depends on this.
        If obj.CreditAccount Is Nothing Then obj.CreditAccount = ""
        If obj.DebitAccount Is Nothing Then obj.DebitAccount = ""
        If obj.CreditAccountDescr Is Nothing Then obj.CreditAccountDescr = ""
        If obj.DebitAccountDescr Is Nothing Then obj.DebitAccountDescr = ""

    End Sub

    Public Shared Function GetSQLTranTypeParamaterValueFromTranTypeEnum(ByVal TranType As WC_Transaction.TransactionType) As String

        Select Case TranType
            Case WC_Transaction.TransactionType.InvoiceLineItem
                Return "Invoice Line Item"
            Case WC_Transaction.TransactionType.InvoicePayment
                Return "Invoice Payment"
            Case WC_Transaction.TransactionType.Adjustment
                Return "Adjustment"
            Case WC_Transaction.TransactionType.UnappliedPayment
                Return "Unapplied Payment"
            Case WC_Transaction.TransactionType.All
                Return "All"
        End Select

    End Function

    ''' <summary>
    ''' Case-insensitive and whitespace-tolerant, so " Invoice Payment " maps to InvoicePayment. The
    ''' strings match the lower-cased output of the helper above, so the two form a round trip. Text
    ''' that matches no case returns the enum's default value, and a Nothing argument throws at
    ''' ToLower.
    ''' </summary>
    Public Shared Function GetTranTypeEnumFromTranType (ByVal TranCode As String) As WC_Transaction.TransactionType


        Select Case TranCode.ToLower.Trim
            Case "invoice line item"
                Return WC_Transaction.TransactionType.InvoiceLineItem
            Case "invoice payment"
                Return WC_Transaction.TransactionType.InvoicePayment
            Case "adjustment"
                Return WC_Transaction.TransactionType.Adjustment
            Case "unapplied payment"
                Return WC_Transaction.TransactionType.UnappliedPayment
            Case "all"
                Return WC_Transaction.TransactionType.All
        End Select

    End Function

    ''' <summary>
    ''' Reads the TranType text column (not TranCode) of the row and converts it.
    ''' MapExternalIntacctDataToTransactions uses this to bucket rows.
    ''' </summary>
    Public Shared Function GetTranType (ByVal obj As WC_TransactionDetail) As WC_Transaction.TransactionType


        Dim strTranCode As String = obj.TranType
        Return GetTranTypeEnumFromTranType (strTranCode)

    End Function

End Class
