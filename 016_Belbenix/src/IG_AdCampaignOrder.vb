' Turns an advertising campaign order, stored as an AdCampaignOrder header with
' AdCampaignOrderDetails rows, into profiles, an invoice with line items and payments, and billing
' records, and writes the new IDs back onto the order rows. CreateProfileFromOrder creates an
' organization profile and, when a contact is named, a contact profile and two profile relations,
' then stores the organization ProfileID on the order. CreateInvoicesAndPayments reads the order
' joined to its details, creates one invoice, one line item per detail plus an optional tax line,
' and spreads the order's initial payment across those lines in order. It records each link
' through UpdateOrderInvoiceNum and UpdateOrderDetailsLineItemID. Methods that accept an
' SqlConnection and SqlTransaction run their writes on the caller's transaction, while those that
' pass Nothing run on their own. The constructor sets the calling thread's culture, which fixes
' how dates and numbers are formatted when they are concatenated into SQL text.
Imports System.Web.HttpContext
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Has no fields; each method builds its own data helpers, so an instance can be created just for
''' one call, as CreateBillingrecordFromorderDetails does with a second IG_AdCampaignOrder.
''' </summary>
Public Class IG_AdCampaignOrder

    ''' <summary>
    ''' The culture change stays on the thread after this object is gone. Under en-US,
    ''' Date.Now.ToString and ToShortDateString produce month-first text, and Double.ToString uses a
    ''' dot, so 12.5 is written as "12.5" and not "12,5" in the UPDATE text built later.
    ''' </summary>
    Sub New()
        'Setting the Culture of the current thread to English (United States)
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' Returns the organization ProfileID for the order. If the order already stores a positive
    ''' ProfileID, that ID is returned and nothing is inserted. If no AdCampaignOrder row matches,
    ''' the result is 0. Any failure, including the user rejecting a duplicate, is thrown to the
    ''' caller, who owns the transaction and can roll back the inserts made so far.
    ''' </summary>
    Public Function CreateProfileFromOrder(ByVal OrderID As Integer, ByVal Org_To_Ind_RealtionTypeID As Integer, ByVal Org_To_Assoc_RelationTypeID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As Integer
        Dim ProfileID As Integer = 0
        Try
            'See if a profileid has already been created and stored in the advertisement campaign order.  If so, then exit.
            Dim dm As New IG_Data
            ' A positive value here means an earlier call already created the profile, because the
            ' organization ProfileID is written back to this same column right after it is
            ' inserted. This makes repeat calls for one order return the same ID.
            Dim strSQLQuery As String = "Select ProfileID From AdCampaignOrder Where OrderID = " & OrderID.ToString
            Dim ProfileIDFromAdCampaignOrder As Integer = dm.ExecuteScalarCommand(strSQLQuery, IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
            If ProfileIDFromAdCampaignOrder > 0 Then
                ProfileID = ProfileIDFromAdCampaignOrder
                Return ProfileID
            End If
            'See if theirs a profileid in the adcampaign.  If so, we know the ad campaign already has a profile in which case we can simply return that id.
            strSQLQuery = "Select top 1 AdCampaign.ProfileID From AdCampaign Inner Join AdCampaignOrder On AdCampaign.AdCampaignID = AdCampaignOrder.AdCampaignID Where OrderID = " & OrderID.ToString
            ' The value is not returned. It is used only as the owning ProfileID of the
            ' campaign-to-organization relation created in the contact branch below.
            Dim AdcampaignProfileID As Integer = dm.ExecuteScalarCommand(strSQLQuery, IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)

            Dim dtCampaignOrders As New dsCampaignOrders.AdCampaignOrderDataTable
            strSQLQuery = "Select * From AdCampaignOrder where OrderID = " & OrderID.ToString
            ' Runs on the caller's connection and transaction, like the scalar reads above, so it
            ' reads the same order state as the inserts that follow.
            dm.GetDataAdapter(strSQLQuery, TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(dtCampaignOrders)
            ' When no order row exists, no profile is created, and ProfileID stays 0 for the
            ' return.
            If dtCampaignOrders.Rows.Count > 0 Then
                ' Only the first row is used. The order, name, address and contact fields all come
                ' from it.
                Dim MainRow As dsCampaignOrders.AdCampaignOrderRow = dtCampaignOrders.Rows(0)
                Dim obj As New IG_Profile
                Dim objProfileRelation As New IG_ProfileRelation
                Dim objRelType As New IG_RelationType
                Dim objProfileAffCode As New IG_ProfileAffCode

                'Add a new profile for the organization.  Before doing so we look at possible dup profiles.  If found then allow user to chose dup or not.
                Dim dupCheck As New ArrayList
                ' Duplicates are looked for by organization name and phone, with an empty string
                ' for the second argument.
                dupCheck = obj.PossibleDuplicateProfileIDs(MainRow.OrgName, "", MainRow.Phone, Nothing, Nothing)
                ' Any candidate IDs are loaded into a modal form. The method then waits on the
                ' user before any profile is inserted.
                If dupCheck.Count > 0 Then
                    Dim frmProfileDupCheck As New frmProfileDupCheck
                    For d As Integer = 0 To dupCheck.Count - 1
                        frmProfileDupCheck.AddProfileID(dupCheck.Item(d))
                    Next
                    frmProfileDupCheck.WindowState = FormWindowState.Normal
                    frmProfileDupCheck.StartPosition = FormStartPosition.CenterScreen
                    frmProfileDupCheck.ShowDialog()
                    ' Any result other than OK aborts the whole creation with an exception, so
                    ' nothing after this point runs.
                    If frmProfileDupCheck.DialogResult <> Windows.Forms.DialogResult.OK Then
                        Throw New Exception("Duplicate value found and not handled.  Exiting profile creation.")
                    End If
                End If

                ' OrgInd 1 marks this first insert as the organization. The contact insert below
                ' reuses the same object with OrgInd 0.
                obj.OrgInd = 1
                ' Each of these fields is copied only when the trimmed order value is not blank. A
                ' blank value leaves whatever the new IG_Profile already held. Because obj is
                ' reused for the contact, the address, email, website, phone and fax set here also
                ' go into the contact's profile.
                If MainRow.OrgName.Trim <> "" Then obj.OrgName = MainRow.OrgName.Trim
                obj.Prefix = ""
                obj.FName = ""
                obj.MI = ""
                obj.LName = ""
                obj.Suffix = ""
                obj.Member = 0
                obj.Prospect = 0
                If MainRow.OrgName.Trim <> "" Then obj.ASF = MainRow.OrgName.Trim
                If MainRow.OrgName.Trim <> "" Then obj.ReportName = MainRow.OrgName.Trim
                If MainRow.Address1.Trim <> "" Then obj.Address1 = MainRow.Address1.Trim
                If MainRow.Address2.Trim <> "" Then obj.Address2 = MainRow.Address2.ToString.Trim
                If MainRow.City.Trim <> "" Then obj.City = MainRow.City.Trim
                If MainRow.State.Trim <> "" Then obj.State = MainRow.State.Trim
                If MainRow.Zip.Trim <> "" Then obj.Zip = MainRow.Zip.Trim
                If MainRow.Email.Trim <> "" Then obj.Email = MainRow.Email.Trim
                If MainRow.Website.Trim <> "" Then obj.Website = MainRow.Website.Trim
                If MainRow.Phone.Trim <> "" Then obj.WorkPhone = MainRow.Phone.Trim
                ' Matches the WorkPhone field filled from the order phone.
                obj.PhoneDefault = "Work"
                obj.DateCreated = Date.Now.ToString
                obj.DateChanged = Date.Now.ToString
                If MainRow.Fax.Trim <> "" Then obj.Fax = MainRow.Fax.Trim
                ' The insert fills obj.ProfileID, which is read next. It must be captured before
                ' the contact insert overwrites it.
                obj.InsertProfileRecord(TransactionConnection, TransactionObject, "")
                ProfileID = obj.ProfileID
                Dim ContactProfileID As Integer = 0
                ' Stored at once, inside the caller's transaction, so the early-return check at
                ' the top finds it if the method is called again for this order.
                UpdateOrderProfileID(OrderID, ProfileID, TransactionConnection, TransactionObject)

                ' Without a contact name, no contact profile is created and neither relation is
                ' inserted, including the one to the campaign's profile.
                If MainRow.ContactPerson.Trim <> "" Then
                    'Add a new profile for the contact.
                    obj.OrgInd = 0
                    obj.OrgName = "" : obj.Member = 0 : obj.Prospect = 0
                    ' The next lines read Prefix, FName, LName and Suffix back from obj, so they
                    ' depend on this call filling them from the contact text.
                    obj.ParseMainContactName(MainRow.ContactPerson.Trim)
                    ' ASF is "Last, First" with apostrophes removed. For example, LName O'Neil and
                    ' FName Pat give "ONeil, Pat".
                    obj.ASF = Replace(obj.LName & ", " & obj.FName, "'", "")
                    ' Joins the name parts with single spaces and strips apostrophes, trimming
                    ' only the ends. With an empty Prefix and Suffix, " Pat ONeil " becomes "Pat
                    ' ONeil".
                    obj.ReportName = Replace(obj.Prefix & " " & obj.FName & " " & obj.LName & " " & obj.Suffix, "'", "").Trim
                    ' A second profile row is inserted, and obj.ProfileID now holds the contact's
                    ' ID. The organization ID survives only in ProfileID.
                    obj.InsertProfileRecord(TransactionConnection, TransactionObject, "")
                    ContactProfileID = obj.ProfileID

                    'Add Profile Relation for main contact
                    objProfileRelation.ProfileID = ProfileID
                    ' The organization owns the relation, and the contact is RelProfileID. The
                    ' inverse type ID and both type names are looked up from the ID the caller
                    ' passed.
                    objProfileRelation.RelationTypeID = Org_To_Ind_RealtionTypeID
                    objProfileRelation.RelationType = objRelType.GetRelationType(objProfileRelation.RelationTypeID)
                    objProfileRelation.RelProfileID = ContactProfileID
                    objProfileRelation.InvRelationTypeID = objRelType.GetInvRelationTypeID(Org_To_Ind_RealtionTypeID)
                    objProfileRelation.InvRelationType = objRelType.GetRelationType(objProfileRelation.InvRelationTypeID)
                    objProfileRelation.DateCreated = Date.Now.ToString
                    objProfileRelation.DateChanged = Date.Now.ToString
                    ' This relation marks the contact as the organization's main contact who
                    ' receives communication.
                    objProfileRelation.MainContact = 1
                    objProfileRelation.ReceviesCommunication = 1
                    objProfileRelation.Title = ""
                    objProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)

                    'add profile relation for advertising campaign.
                    objProfileRelation.ProfileID = AdcampaignProfileID
                    ' The same relation object is reused, with every field reassigned. The
                    ' campaign's profile owns this link, and the new organization profile is the
                    ' related side. It is not a main contact and does not receive communication.
                    objProfileRelation.RelationTypeID = Org_To_Assoc_RelationTypeID
                    objProfileRelation.RelationType = objRelType.GetRelationType(objProfileRelation.RelationTypeID)
                    objProfileRelation.RelProfileID = ProfileID
                    objProfileRelation.InvRelationTypeID = objRelType.GetInvRelationTypeID(Org_To_Assoc_RelationTypeID)
                    objProfileRelation.InvRelationType = objRelType.GetRelationType(objProfileRelation.InvRelationTypeID)
                    objProfileRelation.DateCreated = Date.Now.ToString
                    objProfileRelation.DateChanged = Date.Now.ToString
                    objProfileRelation.MainContact = 0
                    objProfileRelation.ReceviesCommunication = 0
                    objProfileRelation.Title = ""
                    objProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)
                End If
                dm.Dispose()
            End If
            dm.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        ' This is the organization's ID, never the contact's, or 0 when no order row was found.
        Return ProfileID
    End Function

    ''' <summary>
    ''' Sets ProfileID on the AdCampaignOrder row for OrderID through the caller's connection and
    ''' transaction, so it commits or rolls back with the profile inserts.
    ''' </summary>
    Public Sub UpdateOrderProfileID(ByVal OrderID As Integer, ByVal ProfileID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim obj2 As New IG_Data
            Dim strSQLUpdate As String = "Update AdCampaignOrder set ProfileID = " & ProfileID.ToString & " Where OrderID = " & OrderID.ToString
            obj2.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Runs without a caller transaction. The check and the delete are separate calls on the
    ''' helper.
    ''' </summary>
    Public Sub DeleteOrder(ByVal OrderID As Integer)
        Try
            'Delete an Order
            Dim obj2 As New IG_Data
            'Check if there are any invoices tied to the order.  If so, we cannot dleete the order.

            If obj2.ExecuteScalarCommand("Select Count(*) From AdCampaignOrderDetails Inner Join InvoiceLineItem ON AdCampaignOrderDetails.LineItemID = InvoiceLineItem.LineItemID Where OrderID = " & OrderID.ToString & " and AdCampaignOrderDetails.LineItemID > 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing) > 0 Then
                ' The count joins the order's details to InvoiceLineItem on a positive LineItemID.
                ' Any detail already billed through CreateInvoicesAndPayments or
                ' UpdateOrderDetailsLineItemIDInvoiceNumAndProfileID blocks the delete.
                Throw New Exception("You cannot delete an order associated with an invoice line item.")
            End If

            'If we made it here then we can delete order.
            Dim strSQLDelete As String = "Delete From AdCampaignOrderDetails Where OrderID = " & OrderID.ToString & "; Delete From AdCampaignOrder Where OrderID = " & OrderID.ToString
            ' One batch removes the details first and then the header. No detail row is left
            ' pointing at an order that is gone.
            obj2.ExecuteDeleteCommand(strSQLDelete, Nothing, Nothing)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Creates exactly one invoice per order. TotalCost is the sum of Rate × Quantity over the
    ''' detail rows plus the order's Tax. Each line then takes as much of InitialPayment as it can,
    ''' in row order. For example, amounts 100 and 50 with tax 10 and InitialPayment 120 give a 160
    ''' invoice. Line one gets a 100 payment, line two gets 20, and the tax line gets none because
    ''' nothing remains.
    ''' </summary>
    Public Sub CreateInvoicesAndPayments(ByVal OrderID As Integer, ByVal InvoiceBatchNum As String, ByVal PaymentTypeID As Integer, ByVal TaxItemNum As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            'Grab the info and fill it into the adcampaignorders table.
            Dim dm As New IG_Data
            Dim dtCampaignOrders As New dsCampaignOrders.AdCampaignOrderDataTable
            Dim strSQLQuery As String = ""
            ' The XML literal holds the multi-line SELECT text, and its Value is the plain SQL.
            ' Every row carries the header columns (AdCampaignOrder.*) next to one detail's
            ' columns, plus the computed Amount, ItemName and SoldByName.
            Dim xmlQueryString As System.Xml.Linq.XElement = <xml>

Select 
 Profile.ReportName
, AdCampaign.Descr as Campaign
, AdCampaign.SalesID 
, AdCampaignItem.Descr as CampaignItem
, AdCampaignAgreement.InvoiceMethod
, AdCampaignOrder.*,  AdCampaignOrderDetails.*
, ISNULL((Select Top 1 Username From users Where Users.UserNum = AdCampaignOrder.SoldBy), '') as SoldByName 
, (AdCampaignOrderDetails.Rate * AdCampaignOrderDetails.Quantity) as Amount
, ISNULL((Select top 1 ItemName From RevenueItems Where RevenueItems.itemnum = AdCampaignOrderDetails.ItemNum), '') as ItemName
From 
AdCampaignOrder Inner Join AdCampaignOrderDetails On AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID
Inner Join AdCampaign On AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID
Inner Join AdCampaignItem On AdCampaignOrderDetails.AdCampaignItemID = AdCampaignItem.AdCampaignItemID
Inner Join AdCampaignAgreement On AdCampaignAgreement.AgreementID = AdCampaign.AgreementID
left outer Join profile on AdCampaign.profileID = profile.ProfileID


                                                   </xml>

            strSQLQuery = xmlQueryString.Value & " Where AdCampaignOrder.OrderID = " & OrderID.ToString
            ' This read passes Nothing for the connection and transaction, unlike the inserts and
            ' updates later in the method, which use the caller's.
            dm.GetDataAdapter(strSQLQuery, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtCampaignOrders)
            ' Because the joins are inner, an order with no details, or with a missing campaign,
            ' item or agreement, returns no rows. In that case nothing is created.
            If dtCampaignOrders.Rows.Count > 0 Then
                'Get infor for creation of the line item.
                Dim objAssociationInfo As New IG_AssociationInfo
                ' These are the association's own name and state, read from association info. They
                ' are used only in the line item descriptions, not for the customer.
                Dim OrgName As String = objAssociationInfo.GetFieldValue("OrgName")
                Dim State As String = objAssociationInfo.GetFieldValue("State")
                ' The due date is today's date, while the invoice date below comes from the order.
                Dim DateDue As String = Date.Now.ToShortDateString
                Dim ChangeDate As String = Date.Now.ToString
                'Premize:  only a single profileid per record as billing is handled by the same invoice record and not one per 
                'advertisement.
                Dim AnonymousProfileID As Integer = dm.ExecuteScalarCommand("Select Top 1 Revenue_AnnonymousProfileID From Settings", IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
                Dim InvoiceNum As Integer = 0

                ' Starts at zero and collects each row's Amount in the first loop. The tax is
                ' added after the loop.
                Dim TotalCost As Double = 0
                ' This first pass runs before any insert. An early exit or an exception here
                ' leaves no invoice, line item or payment behind.
                For Each row As dsCampaignOrders.AdCampaignOrderRow In dtCampaignOrders.Rows
                    TotalCost += row.Amount
                    If row.InvoiceNum > 0 Then
                        ' If a row already has an invoice number, the method returns without
                        ' creating anything and without an error. UpdateOrderInvoiceNum and
                        ' UpdateOrderDetailsLineItemIDInvoiceNumAndProfileID are what set that
                        ' number.
                        Exit Sub 'Already have invoice created.  Shouldn't get to this point.
                    Else
                        If row.ProfileID = 0 Then
                            ' A row without a profile gets the anonymous ProfileID from Settings.
                            ' If that setting is 0, the method throws before any record is
                            ' written.
                            If AnonymousProfileID = 0 Then
                                Throw New Exception("You must set the annonymous ProfileID in the WC settings area.")
                            End If
                            row.BeginEdit()
                            row.ProfileID = AnonymousProfileID
                            row.EndEdit()
                        End If
                    End If
                Next
                ' The anonymous ProfileID is only changed in this in-memory table. The invoice and
                ' payments use it, but nothing here writes it back to the order in the database.
                dtCampaignOrders.AcceptChanges()

                'Create the tax row in datarow and add it in to the TotalCost.
                Dim MainTable As dsCampaignOrders.AdCampaignOrderRow = dtCampaignOrders.Rows(0)
                ' Tax is added once, from the first row. With amounts 100 and 50 and tax 10,
                ' TotalCost becomes 160.
                TotalCost += MainTable.Tax

                'Create the invoice record with the total cost.
                Dim objInvoice As New IG_Invoice
                ' AmountPaid is set from the whole InitialPayment here, before any payment record
                ' is inserted below.
                objInvoice.AmountPaid = MainTable.InitialPayment
                objInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objInvoice.CustomerComments = MainTable.Comments
                objInvoice.DateChanged = ChangeDate
                objInvoice.DateCreated = ChangeDate
                objInvoice.DateDue = DateDue
                objInvoice.DiscountAmount = 0
                objInvoice.DiscountType = ""
                ' The invoice date is the order date in short form, formatted under the thread's
                ' culture.
                objInvoice.InvoiceDate = MainTable.OrderDate.ToShortDateString
                objInvoice.Memo = ""
                objInvoice.PO = ""
                ' This is the first row's ProfileID, which may be the anonymous one set above.
                objInvoice.ProfileID = MainTable.ProfileID
                objInvoice.ReferenceNumber = ""
                objInvoice.Rep = MainTable.SoldByName
                objInvoice.ShippingCost = 0
                ' Bill-to and ship-to both copy the organization name and address stored on the
                ' order.
                objInvoice.BillToName = MainTable.OrgName
                objInvoice.BillToAddress1 = MainTable.Address1
                objInvoice.BillToAddress2 = MainTable.Address2
                objInvoice.BillToCity = MainTable.City
                objInvoice.BillToState = MainTable.State
                objInvoice.BillToZip = MainTable.Zip
                objInvoice.BillToZipExt = ""
                objInvoice.ShipToName = MainTable.OrgName
                objInvoice.ShipToAddress1 = MainTable.Address1
                objInvoice.ShipToAddress2 = MainTable.Address2
                objInvoice.ShipToCity = MainTable.City
                objInvoice.ShipToState = MainTable.State
                objInvoice.ShipToZip = MainTable.Zip
                objInvoice.ShipToZipExt = ""
                objInvoice.ShipVia = ""
                objInvoice.TaxAmount = MainTable.Tax
                objInvoice.TaxType = ""
                objInvoice.Terms = ""
                ' Includes the tax, even though a tax line item is only added later when Tax is
                ' positive.
                objInvoice.TotalCost = TotalCost
                objInvoice.BatchCreation = InvoiceBatchNum
                objInvoice.BatchPosting = ""
                objInvoice.Attention = MainTable.ContactPerson
                objInvoice.CommunicateWithProfileID = 0
                ' The insert fills InvoiceNumber. Writing it onto the order next is what makes a
                ' later call for the same order stop at the InvoiceNum check.
                objInvoice.InsertInvoice(TransactionConnection, TransactionObject)
                Dim InvoiceNumber As Integer = objInvoice.InvoiceNumber
                UpdateOrderInvoiceNum(MainTable.OrderID, InvoiceNumber, TransactionConnection, TransactionObject)

                'Create the invoice line items and the paymentss.
                Dim InitialPayment As Double = MainTable.InitialPayment
                ' The second pass creates one line item per detail row, in the order the query
                ' returned them. That order also decides which lines receive the initial payment
                ' first.
                For Each row As dsCampaignOrders.AdCampaignOrderRow In dtCampaignOrders.Rows

                    'Insert a line item.  
                    Dim objLineItem As New IG_InvoiceLineItem
                    ' Amount is Rate × Quantity, computed in SQL. For example, rate 25 and
                    ' quantity 4 give 100, matching the UnitPrice and Quantity set below.
                    objLineItem.Amount = row.Amount
                    objLineItem.BasePrice = 0
                    ' Builds the description as association name, association state, the words
                    ' Website Advertising, then the row's Descr, separated by commas.
                    objLineItem.Descr = OrgName & ", " & State & ", Website Advertising, " & row.Descr
                    objLineItem.FlatFee = 0
                    objLineItem.InvoiceNum = InvoiceNumber
                    objLineItem.ItemName = row.ItemName
                    objLineItem.ItemNum = row.ItemNum
                    objLineItem.Options = ""
                    objLineItem.Quantity = row.Quantity
                    objLineItem.Taxable = 0
                    objLineItem.UnitPrice = row.Rate
                    objLineItem.ServicePeriod_EndDate = row.ServicePeriod_EndPeriod.ToShortDateString
                    objLineItem.ServicePeriod_StartDate = row.ServicePeriod_StartPeriod.ToShortDateString
                    objLineItem.SoldBy = row.SoldBy
                    ' Product lines apply on the order date. The tax line below applies on today's
                    ' date instead.
                    objLineItem.ApplyDate = row.OrderDate.ToShortDateString
                    objLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objLineItem.CommissionAmount = 0
                    objLineItem.CommissionPercent = 0
                    objLineItem.DateChanged = ChangeDate
                    objLineItem.DateCreated = ChangeDate
                    objLineItem.SalesID = row.SalesID
                    ' The insert fills LineItemNum. It is then stored on the detail row, which is
                    ' what DeleteOrder checks before allowing a delete.
                    objLineItem.InsertInvoiceLineItem(TransactionConnection, TransactionObject, False)
                    'Update order details with the invoicelineitemID.
                    UpdateOrderDetailsLineItemID(row.OrderDetailID, objLineItem.LineItemNum, TransactionConnection, TransactionObject)

                    'Insert a payment if the PaymentTypeID passed in the paytype != unassigned.  There is a message al the top indicating this.
                    If PaymentTypeID > 0 And row.PaymentType <> 3 And InitialPayment > 0 Then
                        ' The payment for a line is the smaller of the line amount and the money
                        ' left. With InitialPayment 120, a 100 line takes 100 and leaves 20, and a
                        ' following 50 line takes 20 and leaves 0.
                        Dim AmountForThisLineItem As Double = 0
                        If row.Amount >= InitialPayment Then
                            AmountForThisLineItem = InitialPayment
                        Else
                            AmountForThisLineItem = row.Amount
                        End If
                        InitialPayment = InitialPayment - AmountForThisLineItem 'Adujust the remaining payment amount for future lineitems.
                        'Payment Header
                        Dim objPaymentHeader As New IG_PaymentHeader
                        ' Each paid line gets its own payment header. Three lines paid from one
                        ' initial payment produce three headers and three payments.
                        objPaymentHeader.Amount = AmountForThisLineItem
                        objPaymentHeader.PaymentDate = ChangeDate
                        objPaymentHeader.DateChanged = ChangeDate
                        objPaymentHeader.DateCreated = ChangeDate
                        objPaymentHeader.Notes = row.Comments
                        objPaymentHeader.PaymentTypeID = PaymentTypeID
                        objPaymentHeader.Refno = ""
                        objPaymentHeader.ProfileID = row.ProfileID
                        objPaymentHeader.CheckNum = row.CheckNumber
                        objPaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objPaymentHeader.CreditCardNumber = row.CardNumber
                        Dim MonthString As String = ""
                        Dim YearString As String = ""

                        ' Pads a one-digit month with a zero, so 7 becomes "07". Other lengths are
                        ' used as they are.
                        If row.ValidThruMonth.ToString.Length = 1 Then
                            MonthString = "0" & row.ValidThruMonth.ToString
                        Else
                            MonthString = row.ValidThruMonth.ToString.ToString
                        End If
                        ' A four-digit year keeps only its last two digits, so 2031 becomes "31"
                        ' and ValidThrough becomes "0731". A year of any other length is appended
                        ' unchanged.
                        If row.ValidThruYear.ToString.Length = 4 Then
                            YearString = Microsoft.VisualBasic.Right(row.ValidThruYear.ToString, 2)
                        Else
                            YearString = row.ValidThruYear.ToString
                        End If

                        objPaymentHeader.ValidThrough = MonthString & YearString
                        objPaymentHeader.NameOnCard = row.NameOnCard
                        objPaymentHeader.BillingAddress1 = row.CC_Address1
                        objPaymentHeader.BillingAddress2 = row.CC_Address2
                        objPaymentHeader.BillingCity = row.CC_City
                        objPaymentHeader.BillingState = row.CC_State
                        objPaymentHeader.BillingZip = row.CC_Zip
                        objPaymentHeader.BillingZipExt = ""
                        objPaymentHeader.PIN = row.PIN
                        objPaymentHeader.PhoneNum = row.CC_Phone
                        objPaymentHeader.PaymentSource = ""
                        objPaymentHeader.BatchCreation = InvoiceBatchNum
                        objPaymentHeader.BatchPosting = ""
                        objPaymentHeader.ApplyDate = ChangeDate
                        objPaymentHeader.TypeOfCard = row.CardType
                        ' The insert fills PaymentHeaderID, which the invoice payment below must
                        ' reference.
                        objPaymentHeader.InsertPaymentHeader(TransactionConnection, TransactionObject)
                        Dim paymentHeaderID As Integer = objPaymentHeader.PaymentHeaderID

                        ' Ties the payment to this invoice and to this line item, so each payment
                        ' applies to exactly one line.
                        Dim objPayment As New IG_InvoicePayment
                        objPayment.PaymentHeaderID = paymentHeaderID
                        objPayment.Amount = AmountForThisLineItem
                        objPayment.PaymentDate = ChangeDate
                        objPayment.DateChanged = ChangeDate
                        objPayment.DateCreated = ChangeDate
                        objPayment.InvoiceNum = InvoiceNumber
                        objPayment.InvoiceLineItemID = objLineItem.LineItemNum
                        objPayment.Notes = ""
                        objPayment.PaymentTypeID = PaymentTypeID
                        ' Looks up the payment type name once per payment, through a query outside
                        ' the caller's transaction.
                        objPayment.PaymentType = GetPaymentType(PaymentTypeID)
                        objPayment.Refno = ""
                        objPayment.ProfileID = row.ProfileID
                        objPayment.CheckNum = row.CheckNumber
                        objPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objPayment.CreditCardNumber = row.CardNumber
                        objPayment.ValidThrough = MonthString & YearString
                        objPayment.NameOnCard = row.NameOnCard
                        objPayment.BillingAddress1 = row.CC_Address1
                        objPayment.BillingAddress2 = row.CC_Address2
                        objPayment.BillingCity = row.CC_City
                        objPayment.BillingState = row.CC_State
                        objPayment.BillingZip = row.CC_Zip
                        objPayment.BillingZipExt = ""
                        objPayment.PIN = row.PIN
                        objPayment.PhoneNum = row.CC_Phone
                        objPayment.PaymentSource = ""
                        objPayment.BatchCreation = InvoiceBatchNum
                        objPayment.BatchPosting = ""
                        objPayment.ApplyDate = ChangeDate
                        objPayment.AppliedFromUnappliedPaymentID = 0
                        objPayment.InsertInvoicePayment(TransactionConnection, TransactionObject)
                        objPayment = Nothing
                    End If
                    'The tax line item uses the last row of the order.
                    MainTable = row
                Next

                ' After the loop, MainTable holds the last detail row, so Tax, ItemName, service
                ' dates, SoldBy and payment details for the tax line all come from that row.
                If MainTable.Tax > 0 Then
                    'Insert a line item for tax only if the amount of tax is > 0.
                    Dim objLineItem As New IG_InvoiceLineItem
                    objLineItem.Amount = MainTable.Tax
                    objLineItem.BasePrice = 0
                    objLineItem.Descr = "Tax"
                    objLineItem.FlatFee = 0
                    objLineItem.InvoiceNum = InvoiceNumber
                    ' The item name comes from the last detail row, while the item number is the
                    ' TaxItemNum passed in.
                    objLineItem.ItemName = MainTable.ItemName
                    objLineItem.ItemNum = TaxItemNum
                    objLineItem.Options = ""
                    ' Quantity 1 with UnitPrice equal to Tax makes UnitPrice × Quantity equal the
                    ' Amount.
                    objLineItem.Quantity = 1
                    objLineItem.Taxable = 0
                    objLineItem.UnitPrice = MainTable.Tax
                    objLineItem.ServicePeriod_EndDate = MainTable.ServicePeriod_EndPeriod.ToShortDateString
                    objLineItem.ServicePeriod_StartDate = MainTable.ServicePeriod_StartPeriod.ToShortDateString
                    objLineItem.SoldBy = MainTable.SoldBy
                    objLineItem.ApplyDate = ChangeDate
                    objLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objLineItem.CommissionAmount = 0
                    objLineItem.CommissionPercent = 0
                    objLineItem.DateChanged = ChangeDate
                    objLineItem.DateCreated = ChangeDate
                    ' No SalesID is set here, unlike the product lines. The detail update that
                    ' follows gives the last detail row this tax line's ID, replacing the ID of
                    ' its own product line written in the loop.
                    objLineItem.InsertInvoiceLineItem(TransactionConnection, TransactionObject, False)
                    'Update order details with the invoicelineitemID.
                    UpdateOrderDetailsLineItemID(MainTable.OrderDetailID, objLineItem.LineItemNum, TransactionConnection, TransactionObject)

                    'Insert a payment for the tax amount if the payment type != unassigned .  Message at top of screen tells user we use 
                    ' the same payment type for all invoice line items.
                    If PaymentTypeID > 0 And MainTable.PaymentType <> 3 And InitialPayment > 0 Then
                        ' The tax payment takes whatever InitialPayment is left, capped at the
                        ' tax. In the 100/50/10 example with 120 paid, nothing is left and this
                        ' branch is skipped.
                        Dim AmountForThisLineItem As Double = 0
                        If MainTable.Tax >= InitialPayment Then
                            AmountForThisLineItem = InitialPayment
                        Else
                            AmountForThisLineItem = MainTable.Tax
                        End If
                        InitialPayment = InitialPayment - AmountForThisLineItem 'Adujust tthe remaining payment amount for future lineitems.
                        'Payment Header
                        Dim objPaymentHeader As New IG_PaymentHeader
                        objPaymentHeader.Amount = AmountForThisLineItem
                        objPaymentHeader.PaymentDate = ChangeDate
                        objPaymentHeader.DateChanged = ChangeDate
                        objPaymentHeader.DateCreated = ChangeDate
                        objPaymentHeader.Notes = MainTable.Comments
                        objPaymentHeader.PaymentTypeID = PaymentTypeID
                        objPaymentHeader.Refno = ""
                        objPaymentHeader.ProfileID = MainTable.ProfileID
                        objPaymentHeader.CheckNum = MainTable.CheckNumber
                        objPaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objPaymentHeader.CreditCardNumber = MainTable.CardNumber
                        Dim MonthString As String = ""
                        Dim YearString As String = ""

                        ' Builds the month and year text the same way as for the product lines,
                        ' from the last row's card fields.
                        If MainTable.ValidThruMonth.ToString.Length = 1 Then
                            MonthString = "0" & MainTable.ValidThruMonth.ToString
                        Else
                            MonthString = MainTable.ValidThruMonth.ToString.ToString
                        End If
                        If MainTable.ValidThruYear.ToString.Length = 4 Then
                            YearString = Microsoft.VisualBasic.Right(MainTable.ValidThruYear.ToString, 2)
                        Else
                            YearString = MainTable.ValidThruYear.ToString
                        End If

                        objPaymentHeader.ValidThrough = MonthString & YearString
                        objPaymentHeader.NameOnCard = MainTable.NameOnCard
                        objPaymentHeader.BillingAddress1 = MainTable.CC_Address1
                        objPaymentHeader.BillingAddress2 = MainTable.CC_Address2
                        objPaymentHeader.BillingCity = MainTable.CC_City
                        objPaymentHeader.BillingState = MainTable.CC_State
                        objPaymentHeader.BillingZip = MainTable.CC_Zip
                        objPaymentHeader.BillingZipExt = ""
                        objPaymentHeader.PIN = MainTable.PIN
                        objPaymentHeader.PhoneNum = MainTable.CC_Phone
                        objPaymentHeader.PaymentSource = ""
                        objPaymentHeader.BatchCreation = InvoiceBatchNum
                        objPaymentHeader.BatchPosting = ""
                        objPaymentHeader.ApplyDate = ChangeDate
                        objPaymentHeader.TypeOfCard = MainTable.CardType
                        ' Same header-then-payment pair as in the loop, with the payment tied to
                        ' the tax line item.
                        objPaymentHeader.InsertPaymentHeader(TransactionConnection, TransactionObject)
                        Dim paymentHeaderID As Integer = objPaymentHeader.PaymentHeaderID

                        Dim objPayment As New IG_InvoicePayment
                        objPayment.PaymentHeaderID = paymentHeaderID
                        objPayment.Amount = AmountForThisLineItem
                        objPayment.PaymentDate = ChangeDate
                        objPayment.DateChanged = ChangeDate
                        objPayment.DateCreated = ChangeDate
                        objPayment.InvoiceNum = InvoiceNumber
                        objPayment.InvoiceLineItemID = objLineItem.LineItemNum
                        objPayment.Notes = ""
                        objPayment.PaymentTypeID = PaymentTypeID
                        objPayment.PaymentType = GetPaymentType(PaymentTypeID)
                        objPayment.Refno = ""
                        objPayment.ProfileID = MainTable.ProfileID
                        objPayment.CheckNum = MainTable.CheckNumber
                        objPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objPayment.CreditCardNumber = MainTable.CardNumber
                        objPayment.ValidThrough = MonthString & YearString
                        objPayment.NameOnCard = MainTable.NameOnCard
                        objPayment.BillingAddress1 = MainTable.CC_Address1
                        objPayment.BillingAddress2 = MainTable.CC_Address2
                        objPayment.BillingCity = MainTable.CC_City
                        objPayment.BillingState = MainTable.CC_State
                        objPayment.BillingZip = MainTable.CC_Zip
                        objPayment.BillingZipExt = ""
                        objPayment.PIN = MainTable.PIN
                        objPayment.PhoneNum = MainTable.CC_Phone
                        objPayment.PaymentSource = ""
                        objPayment.BatchCreation = InvoiceBatchNum
                        objPayment.BatchPosting = ""
                        objPayment.ApplyDate = ChangeDate
                        objPayment.AppliedFromUnappliedPaymentID = 0
                        objPayment.InsertInvoicePayment(TransactionConnection, TransactionObject)
                        objPayment = Nothing
                    End If
                End If


            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the PaymentType text for the ID as a string. The query runs on its own connection,
    ''' outside any caller transaction.
    ''' </summary>
    Private Function GetPaymentType(ByVal PaymentTypeID As Integer) As String
        Dim obj1 As New IG_Data
        Dim PayType As String = ""
        Try
            PayType = obj1.ExecuteScalarCommand("Select PaymentType From PaymentTypes Where PaymentTypeID = " & PaymentTypeID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            obj1.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return PayType
    End Function

    ''' <summary>
    ''' Writes the invoice number onto the order header inside the caller's transaction. A positive
    ''' value here makes CreateInvoicesAndPayments return early on later calls.
    ''' </summary>
    Public Sub UpdateOrderInvoiceNum(ByVal OrderID As Integer, ByVal InvoiceNum As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim obj2 As New IG_Data
            Dim strSQLUpdate As String = "Update AdCampaignOrder set InvoiceNum = " & InvoiceNum.ToString & " Where OrderID = " & OrderID.ToString
            obj2.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The transaction arguments are optional. Without a connection, both Nothing values are passed
    ''' and the update runs on its own. Otherwise the caller's connection and transaction are used.
    ''' </summary>
    Public Sub UpdateOrderDetailsLineItemID(ByVal OrderDetailID As Integer, ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim obj2 As New IG_Data
            Dim strSQLUpdate As String = "Update AdCampaignOrderDetails set LineItemID = " & LineItemID.ToString & " Where OrderDetailID = " & OrderDetailID.ToString
            If TransactionConnection IsNot Nothing Then
                obj2.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            Else
                obj2.ExecuteUpdateCommand(strSQLUpdate, Nothing, Nothing)
            End If
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Issues two statements in one batch. The first sets the detail's banner, listing, completer,
    ''' URL, date and completed flag. The second finds the detail's order through a subquery and
    ''' sets ClientProfileID on that order.
    ''' </summary>
    Public Sub UpdateOrderDetailsCompleted(ByVal Completed As Boolean, ByVal OrderDetailID As Integer, ByVal BannerID As Integer, ByVal ListingID As Integer, ByVal ClientProfileID As Integer, ByVal UserNumCompletedBy As Integer, ByVal DateCompleted As Date, ByVal URL As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim obj2 As New IG_Data
            Dim CompletedInt As Integer = 0
            If Completed Then CompletedInt = 1
            ' Single quotes in URL are doubled so the value stays inside its SQL literal, turning
            ' a'b into a''b. The date is written in short form under the thread's culture, and
            ' Completed is stored as 1 or 0.
            Dim strSQLUpdate As String = "Update AdCampaignOrderDetails set BannerID = " & BannerID.ToString & ", ListingID = " & ListingID.ToString & ", CompletedBy = " & UserNumCompletedBy.ToString & ", URL = '" & URL.Replace("'", "''") & "' , DateCompleted = '" & DateCompleted.ToShortDateString & "', Completed = " & CompletedInt.ToString & " Where OrderDetailID = " & OrderDetailID.ToString
            strSQLUpdate &= ";Update AdCampaignOrder Set ClientProfileID = " & ClientProfileID.ToString & " where OrderID = (Select orderID From AdCampaignOrderDetails Where OrderDetailID = " & OrderDetailID.ToString & ")"
            obj2.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateOrderDetailsCancelled(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, ByVal OrderDetailID As Integer, ByVal Cancelled As Boolean, ByVal DateCancelled As Date)
        Try
            Dim obj2 As New IG_Data
            Dim CancelledInt As Integer = 0
            If Cancelled Then CancelledInt = 1

            ' Stores the flag as 1 or 0 and the date in short form, using the caller's connection
            ' and transaction.
            Dim strSQLUpdate As String = "UPDATE AdCampaignOrderDetails SET Cancelled = " & CancelledInt.ToString & ", DateCancelled = '" & DateCancelled.ToShortDateString & "' WHERE OrderDetailID = " & OrderDetailID.ToString
            obj2.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs outside any caller transaction. CreateBillingrecordFromorderDetails calls it right
    ''' after inserting the billing record.
    ''' </summary>
    Public Sub UpdateOrderDetailsBillingID(ByVal OrderDetailID As Integer, ByVal BillingID As Integer)
        Try
            Dim obj2 As New IG_Data
            Dim strSQLUpdate As String = "Update AdCampaignOrderDetails set BillingID = " & BillingID.ToString & " Where OrderDetailID = " & OrderDetailID.ToString
            obj2.ExecuteUpdateCommand(strSQLUpdate, Nothing, Nothing)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Attaches an order detail to a line item on an existing invoice. It also copies that
    ''' invoice's ProfileID and InvoiceNum onto the order header, after which
    ''' CreateInvoicesAndPayments for that order returns without creating anything.
    ''' </summary>
    Public Sub UpdateOrderDetailsLineItemIDInvoiceNumAndProfileID(ByVal OrderDetailID As Integer, ByVal LineItemID As Integer)
        Try
            'Create a line item for the existing Invoice.
            Dim obj2 As New IG_Data

            ' Finds the invoice that owns the given line item. If no line item matches, the inner
            ' select is NULL and no invoice row comes back.
            Dim sqlQuery As String = "Select Invoice.ProfileID, Invoice.InvoiceNum From Invoice Where InvoiceNum = (Select Top 1 InvoiceLineItem.InvoiceNum From InvoiceLineItem Where LineItemID = " & LineItemID.ToString & ")"
            Dim ProfileID As Integer = 0
            Dim InvoiceNum As Integer = 0
            Dim GotDataBack As Boolean = False
            obj2.OpenDataReader(sqlQuery)
            ' If more than one row were returned, the last one read would win. GotDataBack records
            ' that at least one row was read.
            Do While obj2.DataReader.Read
                ProfileID = obj2.DataReader.Item("ProfileID")
                InvoiceNum = obj2.DataReader.Item("InvoiceNum")
                GotDataBack = True
            Loop
            obj2.CloseDataReader()

            If GotDataBack Then
                sqlQuery = "Update AdCampaignOrderDetails set LineItemID = " & LineItemID.ToString & " Where OrderDetailID = " & OrderDetailID.ToString
                sqlQuery &= ";Update AdCampaignOrder Set ProfileID = " & ProfileID.ToString & ", InvoiceNum = " & InvoiceNum.ToString & " where OrderID = (Select orderID From AdCampaignOrderDetails Where OrderDetailID = " & OrderDetailID.ToString & ")"
            Else
                ' Throws before any update is sent, so an unknown LineItemID changes nothing.
                Throw New Exception("The LineItemID specified does not relate to  valid Invoice.")
            End If
            ' Both updates go in one batch. The header row is found through the detail's OrderID.
            obj2.ExecuteUpdateCommand(sqlQuery, Nothing, Nothing)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a recurring billing record from one joined order/detail row and returns its
    ''' BillingID. A row that already has a BillingID returns that value without inserting anything.
    ''' A row without a ProfileID throws before anything is written.
    ''' </summary>
    Public Function CreateBillingrecordFromorderDetails(ByVal row As dsCampaignOrders.AdCampaignOrderRow) As Integer
        Dim BillingID As Integer = 0
        Try
            'Create a billing record and add it to profileid.
            If row.BillingID > 0 Then
                'Already has a billing ID set.
                Return row.BillingID
            End If

            If row.ProfileID = 0 Then
                Throw New Exception("Cannot create a billing record without first setting a profileid for the order.")
            End If

            'Create the billing
            Dim objBilling As New IG_Billing
            Dim objCampaignOrder As New IG_AdCampaignOrder
            Dim AmountInvoicedPerCycle As Double = 0
            ' Treats row.Amount as a yearly amount and divides it by the number of cycles per
            ' year. The cycle text is matched after trimming and lowercasing. For example, 1200
            ' gives 600 every 6 months, 300 every 3 months and 100 every month. Unknown text
            ' throws before any insert.
            Select Case row.BillingCycle.ToLower.Trim
                Case "every 12 months"
                    AmountInvoicedPerCycle = row.Amount
                Case "every 6 months"
                    AmountInvoicedPerCycle = row.Amount / 2
                Case "every 3 months"
                    AmountInvoicedPerCycle = row.Amount / 4
                Case "every month"
                    AmountInvoicedPerCycle = row.Amount / 12
                Case Else
                    Throw New Exception("Billing Cycle Value Not Recognized.")
            End Select
            objBilling.AmountPerCycle = AmountInvoicedPerCycle
            objBilling.YearlyAmount = row.Amount
            ' The billing starts from the service period start month and year, anchored on day 1
            ' of the month.
            objBilling.AnchorMonth = row.ServicePeriod_StartPeriod.Month
            objBilling.StartingYear = row.ServicePeriod_StartPeriod.Year
            objBilling.BasePrice = 0
            objBilling.BillingCycle = row.BillingCycle
            objBilling.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objBilling.DateChanged = Date.Now.ToString
            objBilling.DateCreated = Date.Now.ToString
            objBilling.FlatFee = 0
            objBilling.Notes = row.Comments
            objBilling.ProfileID = row.ProfileID
            objBilling.Quantity = row.Quantity
            objBilling.RevenueItem = row.ItemName
            objBilling.UnitPrice = row.Rate
            objBilling.SoldBy = row.SoldBy
            objBilling.Descr = row.Descr
            objBilling.Options = ""
            objBilling.Taxable = 0
            objBilling.InvoiceSeparately = 0
            objBilling.ItemNum = row.ItemNum
            objBilling.BillManually = 0
            objBilling.AnchorDay = 1
            objBilling.Inactive = 0
            ' These fixed dates are stored together with Inactive 0 and Expires 0.
            objBilling.DateInactive = "1/1/1900"
            objBilling.DateExpires = "1/1/1900"
            objBilling.Expires = 0
            objBilling.ServicePeriod_StartPeriodDay = 0
            objBilling.ServicePeriod_EndPeriodDay = 0
            objBilling.Contract = ""
            objBilling.FairShare = 0
            objBilling.PledgeID = 0
            ' Bill-to and ship-to both copy the name and address stored on the order row.
            objBilling.BTName = row.OrgName
            objBilling.BTAddress1 = row.Address1
            objBilling.BTAddress2 = row.Address2
            objBilling.BTCity = row.City
            objBilling.BTState = row.State
            objBilling.BTZip = row.Zip
            objBilling.BTZipExt = ""
            objBilling.STName = row.OrgName
            objBilling.STAddress1 = row.Address1
            objBilling.STAddress2 = row.Address2
            objBilling.STCity = row.City
            objBilling.STState = row.State
            objBilling.STZip = row.Zip
            objBilling.STZipExt = ""
            objBilling.CommunicateWithProfileID = 0
            objBilling.Attention = row.ContactPerson
            ' The insert runs outside any caller transaction and fills BillingID. It is then
            ' written to the detail, so a row reloaded afterwards takes the early return at the
            ' top.
            objBilling.InsertBilling(Nothing, Nothing)
            BillingID = objBilling.BillingID
            objCampaignOrder.UpdateOrderDetailsBillingID(row.OrderDetailID, objBilling.BillingID)
        Catch Ex As Exception
            Throw Ex
        End Try
        Return BillingID
    End Function

    ''' <summary>
    ''' Stores override amounts for the detail outside any transaction. The Double values are
    ''' formatted under the thread's culture, so 12.5 is written as 12.5 once the constructor has
    ''' set en-US on this thread.
    ''' </summary>
    Public Sub UpdateOrderDetailsOverridesAmounts(ByVal OrderDetailID As Integer, ByVal AmountInvoiced As Double, ByVal AmountPaid As Double)
        Try
            Dim obj2 As New IG_Data
            Dim strSQLUpdate As String = "Update AdCampaignOrderDetails set Override_AmountInvoiced = " & AmountInvoiced.ToString & ", Override_AmountPaid = " & AmountPaid.ToString & " Where OrderDetailID = " & OrderDetailID.ToString
            obj2.ExecuteUpdateCommand(strSQLUpdate, Nothing, Nothing)
            obj2.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
