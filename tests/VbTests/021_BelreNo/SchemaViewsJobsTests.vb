' Checks two manager reads that go through database views: the listing URLs built for the URL
' cache, and the adjusted amounts of an invoice line and its payment. Each test seeds its rows
' with plain SQL through Scalar, reading keys back with SCOPE_IDENTITY. It then compares the
' manager's results with figures worked out from those rows. The constructor and Dispose switch
' the application-wide connection string to the fixture's database and back, because the managers
' here are built without one of their own.
Imports System.Data.SqlClient
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' Jobs of 021's managers that stopped on views db/schema.sql lacked (ListingURL_View) or on view columns
    ''' (the adjusted amounts of Invoice_View, Payment_View's line item invoice number and payment header type),
    ''' run against the SQL Server stand-in.
    ''' </summary>
    Public Class SchemaViewsJobsTests
        Implements IClassFixture(Of SqlServerFixture), IDisposable

        Private ReadOnly mstr_ConnectionString As String
        Private ReadOnly mstr_OldConnectionString As String

        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        End Sub

        ''' <summary>
        ''' Each call opens its own connection. The seeding batches end in Select SCOPE_IDENTITY(),
        ''' which returns a decimal, so callers convert it with CInt.
        ''' </summary>
        Private Function Scalar(sql As String) As Object
            Using cn As New SqlConnection(mstr_ConnectionString)
                cn.Open()
                Using cmd As New SqlCommand(sql, cn)
                    Return cmd.ExecuteScalar()
                End Using
            End Using
        End Function

        <Fact>
        Public Sub A_web_listing_gets_its_name_category_and_subcategory_urls()
            ' An organisation profile (OrgInd 1) that owns the listing.
            Dim intProfile As Integer = CInt(Scalar("Insert Into Profile (OrgInd, OrgName, ReportName, Member, Inactive) Values (1, 'Acme', 'Acme', 1, 0); Select SCOPE_IDENTITY()"))
            Dim intCategory As Integer = CInt(Scalar("Insert Into ListingCategory (Category) Values ('Builders & Contractors'); Select SCOPE_IDENTITY()"))
            Dim intSubCategory As Integer = CInt(Scalar("Insert Into ListingSubCategory (CategoryID, SubCategory) Values (" & intCategory & ", 'Roofing'); Select SCOPE_IDENTITY()"))
            ' The listing is marked active and as a web listing, with both a category and a
            ' subcategory set.
            Dim intListing As Integer = CInt(Scalar("Insert Into Listing (ProfileID, CategoryID, SubCategoryID, DisplayName, Active, WebListing) Values (" & intProfile & ", " & intCategory & ", " & intSubCategory & ", 'Acme Supply Co.', 1, 1); Select SCOPE_IDENTITY()"))

            ' The cache list covers every listing, so it is narrowed to this one by ObjectID.
            Dim lstURLs = New WC_SystemURLCacheManager().GetListOfListingURLsToCache().Where(Function(u) u.ObjectID = intListing).ToList()

            ' Each listing gets three URLs: by name, under its category, and under category and
            ' subcategory. Punctuation is dropped, spaces become hyphens and the listing key ends
            ' the last segment; for example, Builders & Contractors becomes Builders-Contractors.
            Assert.Equal({"/Acme-Supply-Co-" & intListing, "/Builders-Contractors/Acme-Supply-Co-" & intListing, "/Builders-Contractors/Roofing/Acme-Supply-Co-" & intListing},
                         lstURLs.Select(Function(u) u.URL).ToArray())
            ' Every URL carries the key of the profile that owns the listing.
            Assert.All(lstURLs, Sub(u) Assert.Equal(intProfile, u.ProfileID))
        End Sub

        <Fact>
        Public Sub An_invoice_payment_and_its_line_carry_their_adjustments()
            Dim intType As Integer = CInt(Scalar("Insert Into PaymentTypes (PaymentType, Descr) Values ('CHK', 'Check'); Select SCOPE_IDENTITY()"))
            Dim intInvoice As Integer = CInt(Scalar("Insert Into Invoice (ProfileID, InvoiceDate, TotalCost) Values (5, '2026-03-01', 100); Select SCOPE_IDENTITY()"))
            Dim intLine As Integer = CInt(Scalar("Insert Into InvoiceLineItem (InvoiceNum, ItemNum, Amount) Values (" & intInvoice & ", 1, 100); Select SCOPE_IDENTITY()"))
            ' A payment of 60 against a line of 100 on an invoice of 100.
            Dim intHeader As Integer = CInt(Scalar("Insert Into PaymentHeader (PaymentTypeID, Amount, ProfileID) Values (" & intType & ", 60, 5); Select SCOPE_IDENTITY()"))
            Dim intPayment As Integer = CInt(Scalar("Insert Into InvoicePayments (PaymentHeaderID, InvoiceNumber, InvoiceLineItemID, ProfileID, PaymentTypeID, Amount, ApplyDate) Values (" & intHeader & ", " & intInvoice & ", " & intLine & ", 5, " & intType & ", 60, '2026-03-05'); Select SCOPE_IDENTITY()"))
            ' The line is adjusted by -10 and the payment by -5.
            Scalar("Insert Into Adjustments (AdjustmentAmount, InvoiceLineItemID) Values (-10, " & intLine & ")")
            Scalar("Insert Into Adjustments (AdjustmentAmount, PaymentID) Values (-5, " & intPayment & ")")

            ' The payment is the only source transaction for the invoice.
            Dim objSource = Assert.Single(New WC_AdjustmentSourceTransactionManager().GetAdjustmentSourceTransactions(intInvoice, 0, WelviNo.WC_Transaction.TransactionType.InvoicePayment))
            Assert.Equal(intPayment, objSource.OriginalTransactionID)
            Assert.Equal(intInvoice, objSource.OriginalTransactionInvoiceNum)
            Assert.Equal(intType, objSource.PaymentTypeID)
            ' The 60 paid less the 5 adjustment leaves 55.
            Assert.Equal(55.0, objSource.AdjustedTransactionAmountRemaining)

            ' The flag makes the line read include the adjusted amounts.
            Dim objManager As New WC_InvoiceLineItemManager With {.IncludeAdjustedAmountDueInDataMapping = True}
            Dim objLine = Assert.Single(objManager.GetInvoiceLineItemList(New List(Of Integer) From {intLine}))
            ' The line is 100 - 10 = 90, the payment is 60 - 5 = 55, and 90 - 55 = 35 is still
            ' due.
            Assert.Equal(90.0, objLine.AdjustedLineItemAmount)
            Assert.Equal(55.0, objLine.AdjustedPaymentAmount)
            Assert.Equal(35.0, objLine.AdjustedAmountDue)
        End Sub

    End Class

End Namespace
