' Loads typed DataTables into same-named SQL Server tables, one table per method: it can clear the
' target table first, then passes the rows to PerformSQLBulkCopy. Each method either opens
' SqlConnection1 and starts its own transaction, which it commits before closing the connection,
' or joins a SqlTransaction the caller passes in. When it joins, it points the shared
' SqlConnection1 field at that transaction's connection and leaves commit and close to the caller,
' so several Populate calls can succeed or fail as one unit. On failure the transaction is rolled
' back, even one the caller passed in, and the innermost exception's text is rethrown inside a new
' Exception.
Imports System.Data.SqlClient
Imports System.Data
Imports BraraLin
Imports Ionic.Zip
Imports System.ComponentModel

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

#Region "Populate Tables"
    ''' <summary>
    ''' Checks every billing row before opening any transaction, so one bad row aborts the whole
    ''' load and leaves the database untouched. Then it follows the shared pattern: own or joined
    ''' transaction, optional delete of all Billing rows, bulk copy, and commit only when the
    ''' transaction is its own.
    ''' </summary>
    Public Sub PopulateBillingTable(ByVal BillingDataTable As dsBilling.BillingDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' The loop stops at the first failing row, so the error names only that row's first
            ' broken rule, not every problem in the table.
            For Each r As dsBilling.BillingRow In BillingDataTable.Rows
                ' Zero gets its own message. A month of 13 passes this test and is caught by the
                ' next one with the range message.
                If r.AnchorMonth = 0 Then
                    Throw New Exception("AnchorMonth can't be 0.")
                End If
                If r.AnchorMonth > 12 Then
                    Throw New Exception("AnchorMonth must be between 1 and 12")
                End If
                If r.AnchorDay = 0 Then
                    Throw New Exception("AnchorDay can't be 0.")
                End If
                ' Days stop at 28, so 28 is accepted and 29, 30 or 31 are rejected even for months
                ' that have them.
                If r.AnchorDay > 28 Then
                    Throw New Exception("AnchorDay must be between 1 and 28.")
                End If
                ' The cycle text is trimmed and upper-cased before comparing, so " every month "
                ' becomes "EVERY MONTH" and passes, while "Every 2 Months" or "Monthly" matches
                ' none of the four accepted values and throws.
                If Not (r.BillingCycle.Trim.ToUpper = "EVERY 12 MONTHS" Or r.BillingCycle.Trim.ToUpper = "EVERY 6 MONTHS" Or r.BillingCycle.Trim.ToUpper = "EVERY 3 MONTHS" Or r.BillingCycle.Trim.ToUpper = "EVERY MONTH") Then
                    Throw New Exception("Billing Cycle must be Every 12 Months, Every 6 Months, Every 3 Months, or Every Month")
                End If
            Next



            ' Holds either a transaction this method starts or the caller's. Later steps only
            ' check whether TransactionObject was Nothing to decide who finishes it.
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                ' The connection is opened only when it is closed, so a connection left open by an
                ' earlier call is reused as is.
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                ' Replaces the class-level SqlConnection1 with the caller's transaction's
                ' connection. The change lasts after this call, so later calls without a
                ' transaction open and use that connection.
                SqlConnection1 = MyTransaction.Connection
            End If


            ' The inner Try wraps only the database work, so its Catch can roll back. Failures in
            ' the validation or in starting the transaction skip the rollback and reach the outer
            ' Catch directly.
            Try
                If DeleteExistingRecords = True Then
                    ' Only the command's Transaction is set here, not its Connection. ADO.NET
                    ' requires the two to match, so SqlCommand1 must already be bound to
                    ' SqlConnection1's connection for ExecuteNonQuery to run.
                    SqlCommand1.Transaction = MyTransaction
                    ' DELETE with no WHERE clause removes every row in Billing. It runs inside the
                    ' transaction, so a later failed copy brings those rows back on rollback.
                    SqlCommand1.CommandText = "Delete Billing"
                    ' Sixty seconds allows for a large delete. A timeout throws and goes to the
                    ' rollback below.
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                ' Runs after the delete, on the same transaction, so the emptied table and the new
                ' rows are committed or discarded together. UseSourceIdentityValue is passed
                ' through unchanged, and the last argument is Nothing.
                PerformSQLBulkCopy("Billing", BillingDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                ' Commits and closes only when this method started the transaction. A caller who
                ' passed one must commit it, and close the connection, after the last call in the
                ' chain.
                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                ' Also rolls back a caller's transaction, so after a failure here the caller must
                ' not commit it or keep using it for further Populate calls.
                MyTransaction.Rollback()
                ' Rethrows the innermost exception instead of ex itself, so the outer Catch sees
                ' the root cause, for example the SqlException from the bulk copy.
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            ' The caller always gets a plain Exception whose message is the full ToString of the
            ' root exception: type name, message and stack text, for example "System.Exception:
            ' AnchorMonth can't be 0." followed by the trace. The original exception type is not
            ' kept.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Empties the AffPro table with no rows to load. It uses the same own-or-joined transaction
    ''' handling, so a caller can clear AffPro as the first step of a larger chain.
    ''' </summary>
    Public Sub ClearAllAffProRecords(Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try


                SqlCommand1.Transaction = MyTransaction
                ' Unlike the Populate methods, this also binds the command's Connection to the
                ' transaction's connection, so the delete does not depend on what SqlCommand1 was
                ' last attached to.
                SqlCommand1.Connection = MyTransaction.Connection
                SqlCommand1.CommandText = "Delete AffPro"
                SqlCommand1.CommandTimeout = 60
                ' ExecuteNonQuery's affected-row count is discarded. An already empty table is not
                ' an error.
                SqlCommand1.ExecuteNonQuery()

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as ClearAllAffProRecords when DeleteExistingRecords is True, with the delete and
    ''' the bulk copy in one transaction. When it is False, the rows are added to whatever AffPro
    ''' already holds.
    ''' </summary>
    Public Sub PopulateAffProTable(ByVal AffProDataTable As DsAffPro.AffProDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                ' With False, existing rows stay, so duplicate keys between the table and the
                ' incoming rows make the bulk copy throw and the whole call roll back.
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete AffPro"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("AffPro", AffProDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Member activity rows have no checks before the database work. Any constraint violation shows
    ''' up only as a bulk copy failure and a rollback.
    ''' </summary>
    Public Sub PopulateMemberActivityTable(ByVal MemberActivityDataTable As dsMemberActivity.MemberActivityDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete MemberActivity"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                ' The target table name passed to the copy must match a real table. A wrong name
                ' fails inside the transaction and rolls back the preceding delete too.
                PerformSQLBulkCopy("MemberActivity", MemberActivityDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Listing follows the shared delete-then-copy pattern without row checks. When it shares a
    ''' caller's transaction with related tables, the order of those calls decides which foreign
    ''' keys exist at insert time.
    ''' </summary>
    Public Sub PopulateListingTable(ByVal ListingDataTable As dsListing.ListingDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete Listing"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("Listing", ListingDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Contact follows the shared delete-then-copy pattern. A joined call leaves SqlConnection1
    ''' bound to the caller's connection afterwards.
    ''' </summary>
    Public Sub PopulateContactTable(ByVal ContactDataTable As dsContact.ContactDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete Contact"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("Contact", ContactDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The parameter type comes from dsAffiliation1, but rows are still copied into the table named
    ''' Affiliation.
    ''' </summary>
    Public Sub PopulateAffiliationTable(ByVal AffiliationDataTable As dsAffiliation1.AffiliationDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete Affiliation"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("Affiliation", AffiliationDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Besides replacing ListingCategory, this can also empty ListingSubCategory in the same
    ''' transaction. The optional TruncateSubCategories comes before TransactionObject, so a caller
    ''' passing a transaction must also pass that flag or name the argument.
    ''' </summary>
    Public Sub PopulateListingCategoryTable(ByVal ListingCategoryDataTable As dsListingCategory.ListingCategoryDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TruncateSubCategories As Boolean = False, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete ListingCategory"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("ListingCategory", ListingCategoryDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                ' Runs after the category copy has succeeded, so subcategories are cleared only
                ' when the new categories loaded. A failure here rolls back both the category
                ' delete and the copy.
                If TruncateSubCategories = True Then
                    SqlCommand1.Transaction = MyTransaction
                    ' Removes every subcategory row whatever the incoming category rows contain,
                    ' so subcategories must be reloaded afterwards if they are needed.
                    SqlCommand1.CommandText = "Delete ListingSubCategory"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()

                End If

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This overload is chosen when the first argument is a ListingCategoryDataTable. The other
    ''' overload below takes a ListingSubCategoryDataTable, and the compiler picks between them by
    ''' that type.
    ''' </summary>
    Public Sub PopulateListingSubCategoryTable(ByVal ListingCategoryDataTable As dsListingCategory.ListingCategoryDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TruncateSubCategories As Boolean = False, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                ' DeleteExistingRecords clears the subcategory table here, before the copy, rather
                ' than the category table.
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete listingsubcategory"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()

                End If
                PerformSQLBulkCopy("ListingCategory", ListingCategoryDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                ' With both flags True, the subcategory table is cleared a second time after the
                ' copy, in the same transaction.
                If TruncateSubCategories = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete listingsubcategory"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Subcategory rows go to ListingSubCategory. It has no TruncateSubCategories flag, so the
    ''' transaction is the fourth argument, not the fifth.
    ''' </summary>
    Public Sub PopulateListingSubCategoryTable(ByVal ListingSubCategoryDataTable As dsListingSubCategory.ListingSubCategoryDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete ListingSubCategory"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()

                End If
                PerformSQLBulkCopy("ListingSubCategory", ListingSubCategoryDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rejects the whole table if any invoice has a non-positive total, before any connection or
    ''' transaction is touched.
    ''' </summary>
    Public Sub PopulateInvoiceTable(ByVal InvoiceDataTable As dsInvoice.InvoiceDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            For Each r As dsInvoice.InvoiceRow In InvoiceDataTable.Rows
                ' The check is <= 0, so a total of 0.00 or -5.00 throws and 0.01 passes. The
                ' message carries InvoiceNum so the offending row can be found in the source data.
                If r.TotalCost <= 0 Then
                    Throw New Exception("Invoice amount must be greater than 0.  InvoiceNum " & r.InvoiceNum.ToString)
                End If
            Next

            ' From here on the flow matches PopulateBillingTable: own or joined transaction,
            ' optional delete of all invoices, bulk copy, and commit only when the transaction is
            ' its own.
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If

            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete Invoice"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("Invoice", InvoiceDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Line items are not checked against the invoice table here. Any link between them is enforced
    ''' only by the database during the bulk copy.
    ''' </summary>
    Public Sub PopulateInvoiceLineItemTable(ByVal InvoiceLineItemDataTable As dsInvoiceLineItem.InvoiceLineItemDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete InvoiceLineItem"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("InvoiceLineItem", InvoiceLineItemDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Revenue items follow the shared delete-then-copy pattern with no row checks.
    ''' </summary>
    Public Sub PopulateRevenueItemsTable(ByVal RevenueItemsDataTable As DsRevenueItems.RevenueItemsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete RevenueItems"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("RevenueItems", RevenueItemsDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each payment amount must be positive before any database work starts.
    ''' </summary>
    Public Sub PopulateInvoicePaymentsTable(ByVal InvoicePaymentsDataTable As dsInvoicePayments.InvoicePaymentsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            For Each r As dsInvoicePayments.InvoicePaymentsRow In InvoicePaymentsDataTable.Rows
                ' As with invoices, an amount of exactly 0 is rejected. The message quotes the
                ' row's InvoiceNumber, not a payment identifier, so it names the invoice the
                ' payment belongs to.
                If r.Amount <= 0 Then
                    Throw New Exception("Invoice payment amount must be greater than 0.  InvoiceNum " & r.InvoiceNumber.ToString)
                End If
            Next
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                ' Here the transaction is attached to the command before the delete test, so
                ' SqlCommand1 ends up bound to MyTransaction even when no delete runs.
                SqlCommand1.Transaction = MyTransaction
                If DeleteExistingRecords = True Then
                    SqlCommand1.CommandText = "Delete InvoicePayments"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("InvoicePayments", InvoicePaymentsDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Payment headers follow the shared pattern. With DeleteExistingRecords False, the rows are
    ''' added to the existing table.
    ''' </summary>
    Public Sub PopulatePaymentHeaderTable(ByVal PaymentHeaderDataTable As dsPaymentHeader.PaymentHeaderDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete PaymentHeader"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("PaymentHeader", PaymentHeaderDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Adjustments follow the shared delete-then-copy pattern with no checks on amounts or signs.
    ''' </summary>
    Public Sub PopulateAdjustmentsTable(ByVal AdjustmentsDataTable As dsAdjustments.AdjustmentsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete Adjustments"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("Adjustments", AdjustmentsDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Unapplied payments are loaded like the other payment tables but without the positive-amount
    ''' check used for invoice payments.
    ''' </summary>
    Public Sub PopulateUnappliedPaymentsTable(ByVal UnappliedPaymentsDataTable As dsUnappliedPayments.UnappliedPaymentsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If


            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete UnappliedPayments"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                PerformSQLBulkCopy("UnappliedPayments", UnappliedPaymentsDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If

            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Custom fields follow the same delete, copy and commit sequence. Like every method in this
    ''' region, it returns nothing, so success is signalled only by the absence of an exception.
    ''' </summary>
    Public Sub PopulateCustomFieldsTable(ByVal CustomFieldsDataTable As DsCustomFields.CustomFieldsDataTable, ByVal DeleteExistingRecords As Boolean, ByVal UseSourceIdentityValue As Boolean, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim MyTransaction As SqlTransaction

            If TransactionObject Is Nothing Then
                If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
                MyTransaction = SqlConnection1.BeginTransaction()
            Else
                MyTransaction = TransactionObject
                SqlConnection1 = MyTransaction.Connection
            End If
            Try
                If DeleteExistingRecords = True Then
                    SqlCommand1.Transaction = MyTransaction
                    SqlCommand1.CommandText = "Delete CustomFields"
                    SqlCommand1.CommandTimeout = 60
                    SqlCommand1.ExecuteNonQuery()
                End If
                ' When this call joins a caller's transaction, the copied rows stay uncommitted
                ' and invisible to other connections until the caller commits.
                PerformSQLBulkCopy("CustomFields", CustomFieldsDataTable, MyTransaction, UseSourceIdentityValue, Nothing)

                If TransactionObject Is Nothing Then
                    MyTransaction.Commit()
                    If SqlConnection1.State <> ConnectionState.Closed Then SqlConnection1.Close()
                End If
            Catch ex As Exception
                MyTransaction.Rollback()
                Throw ex.GetBaseException
            End Try

        Catch ex As Exception
            ' Even a validation or connection-open failure ends up here, so the caller always
            ' receives the root cause's full text rather than a typed exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region
End Class
