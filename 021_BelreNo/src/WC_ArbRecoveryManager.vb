' Finds ARB card charges that payment gateways report but that have no local credit card record,
' and turns each one into an invoice with a payment. GetMissingArbTransactions queries each
' configured gateway of type 1 or 4 over a date window. It keeps only charges whose ids come back
' from the local missing-transaction lookup and whose subscription key matches an ARB record, and
' it collects per-gateway errors in Exceptions. SaveArbTransactions passes each kept charge to
' SaveArbTransaction, which builds the invoice, line items, tax lines and card payment from the
' ARB, profile and billing records, then emails a summary of the batch numbers created.
' RecoverMissingArbTransactions runs lookup then save in that order, while PostTransactions is a
' separate path that replays charges as form posts.
Imports System.Net
Imports WelviNo

Public Class WC_ArbRecoveryManager
    ''' <summary>
    ''' Cutoff used by GetMissingArbTransactions: on non-internal application instances, gateway
    ''' charges dated before this value are dropped, so recovery never reaches back past it.
    ''' </summary>
    Private ReadOnly mobj_featureMinDate = DateTime.Parse("4/16/2016")

    ''' <summary>
    ''' These managers are shared by every SaveArbTransaction call made through this instance, so
    ''' one save run reuses them for all of its charges.
    ''' </summary>
    Private mobj_ArbManager As New WC_ARBManager
    Private mobj_ProfileManager As New WC_ProfileManager
    Private mobj_BillingManager As New WC_BillingManager
    Private mobj_ProfileAddressManager As New WC_ProfileAddressManager
    Private mobj_RevenueItemManager As New WC_RevenueItemManager
    Private mobj_CCGatewaysManager As New WC_CCGatewaysManager
    Private mobj_RevenueManager As New WC_RevenueManager
    ''' <summary>
    ''' Backing list for Exceptions. GetMissingArbTransactions clears it on each call and then
    ''' appends one message for each gateway that threw, so it reflects only the latest lookup.
    ''' </summary>
    Private mlst_Exceptions As New List(Of String)

    ''' <summary>
    ''' The setter swaps in the caller's list object itself, so a later GetMissingArbTransactions
    ''' call clears and fills that same list.
    ''' </summary>
    Property Exceptions As List(Of String)
        Set(lst_Exceptions As List(Of String))
            mlst_Exceptions = lst_Exceptions
        End Set
        Get
            Return mlst_Exceptions
        End Get
    End Property

    ''' <summary>
    ''' Runs the lookup and then the save, and returns how many charges were found rather than how
    ''' many invoices were created. A charge that fails to save still counts in the returned number.
    ''' </summary>
    Public Function RecoverMissingArbTransactions(Optional startDate As Date = #12:00:00 AM#, Optional endDate As Date = #12:00:00 AM#) As Integer
        Dim lst_Invoices As List(Of WC_ArbTransaction) = GetMissingArbTransactions(startDate, endDate)
        SaveArbTransactions(lst_Invoices)
        Return lst_Invoices.Count
    End Function

    ''' <summary>
    ''' Returns the charges from the recurring gateways in the window that still lack a local card
    ''' record. An omitted bound defaults to today or to three days before today, so a call with no
    ''' arguments covers the last three days through today. A gateway that throws is skipped and its
    ''' message is kept in Exceptions, so the list returned can be partial.
    ''' </summary>
    Public Function GetMissingArbTransactions(Optional dateStart As Date? = Nothing, Optional dateEnd As Date? = Nothing) As List(Of WC_ArbTransaction)
        Dim mobj_ARBManager As New WC_ARBManager
        Dim mobj_arb As New WC_ARB
        Dim mobj_ccGateways As New WC_CCGatewaysManager
        Dim obj_CCG As New WC_CCGateways
        Dim str_APITranKey As String = ""
        Dim str_APILogin As String = ""
        Dim mobj_ccManager As New WC_CreditCardTransactionManager

        mlst_Exceptions.Clear()

        If Not (dateStart.HasValue) Then dateStart = DateTime.Now.Date.AddDays(-3)
        If Not (dateEnd.HasValue) Then dateEnd = DateTime.Now.Date

        Dim lst_CCGateways As List(Of WC_CCGateways) = mobj_ccGateways.GetCCGateways
        ' Only gateways of type 1 or 4 are queried, because the loop below has no lookup for any
        ' other type.
        Dim recurringGateways = From gateway In lst_CCGateways Where {1, 4}.Contains(gateway.GatewayTypeID)

        Dim lst_MissingARBTransactions As New List(Of WC_ArbTransaction)
        For Each obj_CCG In recurringGateways
            ' The per-gateway Try lets one failing gateway be recorded and skipped while the
            ' remaining gateways are still queried.
            Try
                Dim lst_Group As New List(Of WC_ArbTransaction)
                Dim obj_Beanstream As VelvoLin.WC_Beanstream

                ' A type 1 gateway is queried only when its ARB flag is on and both its login and
                ' its transaction key are non-blank. Otherwise lst_Group stays empty and the
                ' gateway adds nothing.
                If obj_CCG.GatewayTypeID = 1 AndAlso obj_CCG.AuthNet_ARB Then
                    If Not String.IsNullOrWhiteSpace(obj_CCG.AuthNet_APILogin) AndAlso
                       Not String.IsNullOrWhiteSpace(obj_CCG.AuthNet_APITranKey) Then

                        str_APITranKey = obj_CCG.AuthNet_APITranKey
                        str_APILogin = obj_CCG.AuthNet_APILogin
                        Dim str_Password As String = obj_CCG.AuthNet_Password

                        ' IsTestMode follows the gateway's IsSandbox flag, so a sandbox gateway is
                        ' looked up in test mode.
                        Dim authorizeNetObj As New DralaTor.WC_AuthorizeNet With {
                            .TransactionKey = str_APITranKey,
                            .Username = str_APILogin,
                            .IsTestMode = obj_CCG.IsSandbox
                        }

                        lst_Group = authorizeNetObj.LookupArbTransactions(dateStart, dateEnd)
                    End If
                ElseIf obj_CCG.GatewayTypeID = 4 AndAlso (obj_CCG.Beanstream_CAMerchantID > 0 OrElse obj_CCG.Beanstream_USMerchantID > 0) AndAlso Not String.IsNullOrWhiteSpace(obj_CCG.Beanstream_ReportingPasscode) Then
                    obj_Beanstream = New VelvoLin.WC_Beanstream
                    ' When both merchant ids are set, only the CA id is used, so the US account is
                    ' not queried in that case.
                    If obj_CCG.Beanstream_CAMerchantID > 0 Then
                        obj_Beanstream.MerchantID_CAN = obj_CCG.Beanstream_CAMerchantID
                    Else
                        obj_Beanstream.MerchantID_US = obj_CCG.Beanstream_USMerchantID
                    End If
                    obj_Beanstream.ReportingApiKey = obj_CCG.Beanstream_ReportingPasscode
                    lst_Group = obj_Beanstream.GetArbTransactions(dateStart, dateEnd)
                End If
                ' Internal instances keep every charge. All other instances drop charges dated
                ' before mobj_featureMinDate.
                If Not WC_ApplicationManager.ApplicationInstance.Internal Then
                    lst_Group = lst_Group.Where(Function(x) x.TransactionDate >= mobj_featureMinDate).ToList
                End If
                If lst_Group.Any Then

                    ' Charge ids are checked against local records in batches of 20, and the ids
                    ' that come back are the ones kept as missing. For example, 45 charges go out
                    ' as batches of 20, 20 and 5.
                    Dim lst_TransactionIdsToLookup As New List(Of String)
                    Dim batchSize As Integer = 20
                    For i As Integer = 0 To (lst_Group.Count / batchSize)
                        lst_TransactionIdsToLookup.AddRange(mobj_ccManager.GetMissingCC_TransactionList(lst_Group.Skip(i * batchSize).Take(batchSize).Select(Function(x) x.TransactionId).ToList()))
                    Next

                    ' Fetches the ARB records for all subscription keys of this gateway's charges
                    ' in a single call.
                    Dim lst_Arb = mobj_ARBManager.GetARBList(lst_Group.Select(Function(x) x.SubscriptionKey).ToList, "")
                    ' A charge is kept only when both tests pass: its id came back from the
                    ' missing lookup, and its subscription key matches a fetched ARB record,
                    ' because SaveArbTransaction cannot build an invoice without one.
                    lst_MissingARBTransactions.AddRange(lst_Group.Where(Function(x) lst_TransactionIdsToLookup.Contains(x.TransactionId) AndAlso lst_Arb.Any(Function(y) x.SubscriptionKey = y.SubscriptionKey)))
                End If
            Catch ex As Exception
                mlst_Exceptions.Add(ex.Message)
            End Try
        Next
        Return lst_MissingARBTransactions
    End Function

    ''' <summary>
    ''' Sends each charge's SilentPostText as a form-encoded POST to the silent post page under the
    ''' application's HTTPS base URL. Nothing else in this class calls it.
    ''' </summary>
    Public Sub PostTransactions(missedArbTransactions As List(Of WC_ArbTransaction))
        Dim url As String = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL + "/external/wcpages/wcecommerce/silentpost.aspx"

        For Each transaction As WC_ArbTransaction In missedArbTransactions
            Dim strToPost As String = transaction.SilentPostText
            Dim obj_Request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            obj_Request.ContentType = "application/x-www-form-urlencoded"
            obj_Request.ContentLength = Len(strToPost)
            obj_Request.Method = "POST"
            Dim sw As New System.IO.StreamWriter(obj_Request.GetRequestStream)
            sw.Write(strToPost)
            sw.Close()
        Next
    End Sub

    ''' <summary>
    ''' Saves each charge on its own, and an exception becomes a failed result carrying its message
    ''' so that the remaining charges still get processed. Afterwards it emails a summary of the
    ''' successes to the payment notify address from web settings.
    ''' </summary>
    Public Sub SaveArbTransactions(missedTransactions As List(Of WC_ArbTransaction))
        Dim lst_Results As New List(Of WC_BooleanWithMessage)
        For Each missedTransaction In missedTransactions
            Try
                lst_Results.Add(SaveArbTransaction(missedTransaction))
            Catch ex As Exception
                lst_Results.Add(New WC_BooleanWithMessage() With {.Value = False, .Message = ex.Message})
            End Try
        Next

        Dim email As String
        Dim mobj_WebSetting As New WC_WebSettingsManager
        Dim lst_WebSettings As New List(Of WC_WebSettings)

        lst_WebSettings = mobj_WebSetting.GetWebSettingsList("")
        ' When there are several web settings records, the address from the last one is used.
        For Each ws As WC_WebSettings In lst_WebSettings
            email = ws.MO_PaymentNotifyEmail
        Next

        Dim obj_EmailUtil As New WC_EmailUtilities
        Dim str_Message As String

        ' The mail goes out only when at least one invoice was created, and failed charges are
        ' never listed in it. Success messages hold batch numbers, so two successes in batches A
        ' and B produce "Regarding ARB Batch Numbers A, B:" followed by "2 invoices were created."
        If lst_Results.Any(Function(x) x.Value) Then
            Dim str_InvoiceNumbers As String = String.Join(", ", lst_Results.Where(Function(x) x.Value).Select(Function(x) x.Message))
            str_Message = "Regarding ARB Batch Numbers " & str_InvoiceNumbers & ":"
            str_Message &= vbCrLf & vbCrLf & Enumerable.Count(lst_Results, Function(x) x.Value) & " invoices were created."
            obj_EmailUtil.SendEmail(email, "", "noreply@notify.example", "", "ARB Invoices Generated", str_Message, False, "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Builds and saves one invoice with its payment for a single charge. Lookups run in order: ARB
    ''' by subscription key, then profile, then billing record. If any of these is missing, it
    ''' returns a failed result with a reason instead of throwing. On success the result's message
    ''' is replaced with the creation batch number.
    ''' </summary>
    Private Function SaveArbTransaction(missedTransaction As WC_ArbTransaction) As WC_BooleanWithMessage

        Dim mobj_arb As WC_ARB = mobj_ArbManager.GetARBList(missedTransaction.SubscriptionKey, "").FirstOrDefault
        ' An ARBID of 0 is treated the same as no record. If several ARB records share the key,
        ' only the first is used.
        If mobj_arb Is Nothing OrElse mobj_arb.ARBID = 0 Then
            Return New WC_BooleanWithMessage() With {.Message = String.Format("ARB Record cannot be found for {0} subscription {1}.", missedTransaction.Gateway, missedTransaction.TransactionId), .Value = False}
        End If
        Dim profile As WC_Profile = mobj_ProfileManager.GetProfileFromProfileID(mobj_arb.ProfileID)
        ' A profile id of 0 counts as not found, and the method stops before any billing or
        ' invoice work.
        If profile Is Nothing OrElse profile.ProfileId = 0 Then
            Return New WC_BooleanWithMessage() With {.Message = String.Format("Profile {0} could not be found.", mobj_arb.ProfileID), .Value = False}
        End If
        Dim mobj_Billing As WC_Billing = mobj_BillingManager.GetBillingFromARBID(mobj_arb.ARBID)

        Dim str_BillToName As String
        Dim str_BillToAddress1 As String
        Dim str_BillToAddress2 As String
        Dim str_BillToCity As String
        Dim str_BillToState As String
        Dim str_BillToZip As String
        Dim str_BillToZipExt As String
        Dim str_ShipToAddress1 As String
        Dim str_ShipToAddress2 As String
        Dim str_ShipToCity As String
        Dim str_ShipToState As String
        Dim str_ShipToZip As String
        Dim str_ShipToZipExt As String
        ' A billing id of 0 means there is no billing record, and the method returns before any
        ' invoice is built.
        If mobj_Billing.BillingID = 0 Then
            Return New WC_BooleanWithMessage() With {.Message = String.Format("No billing record for ARB {0}.", mobj_arb.ARBID), .Value = False}
        End If

        Dim lst_Profiles As New List(Of Integer)
        lst_Profiles.Add(mobj_arb.ProfileID)
        ' The profile's default billing address is preferred for both bill-to and ship-to. Without
        ' one, the profile's own address fields are used for both.
        Dim profileAddress As WC_ProfileAddress = mobj_ProfileAddressManager.GetProfileBillingDefaultAddressesForProfile(lst_Profiles).FirstOrDefault
        Dim str_ShipToName As String = profile.ReportName
        If profileAddress IsNot Nothing Then
            str_BillToName = profile.ReportName
            str_BillToAddress1 = profileAddress.Address1
            str_BillToAddress2 = profileAddress.Address2
            str_BillToCity = profileAddress.City
            str_BillToState = profileAddress.State
            str_BillToZip = profileAddress.Zip
            str_BillToZipExt = profileAddress.ZipExt

            str_ShipToName = profile.ReportName
            str_ShipToAddress1 = profileAddress.Address1
            str_ShipToAddress2 = profileAddress.Address2
            str_ShipToCity = profileAddress.City
            str_ShipToState = profileAddress.State
            str_ShipToZip = profileAddress.Zip
            str_ShipToZipExt = profileAddress.ZipExt
        Else
            str_BillToName = profile.ReportName
            str_BillToAddress1 = profile.Address1
            str_BillToAddress2 = profile.Address2
            str_BillToCity = profile.City
            str_BillToState = profile.State
            str_BillToZip = profile.Zip
            str_BillToZipExt = profile.ZipExt

            str_ShipToName = profile.ReportName
            str_ShipToAddress1 = profile.Address1
            str_ShipToAddress2 = profile.Address2
            str_ShipToCity = profile.City
            str_ShipToState = profile.State
            str_ShipToZip = profile.Zip
            str_ShipToZipExt = profile.ZipExt
        End If

        'Set the profile billTo address to the ARB billTo address if one applies.
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTName)) Then str_BillToName = mobj_Billing.BTName
        ' The billing-record overrides apply field by field, so a billing record with only a city
        ' set yields the profile's street paired with that city.
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTAddress1)) Then str_BillToAddress1 = mobj_Billing.BTAddress1
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTAddress2)) Then str_BillToAddress2 = mobj_Billing.BTAddress2
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTCity)) Then str_BillToCity = mobj_Billing.BTCity
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTState)) Then str_BillToState = mobj_Billing.BTState
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTZip)) Then str_BillToZip = mobj_Billing.BTZip
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.BTZipExt)) Then str_BillToZipExt = mobj_Billing.BTZipExt

        'Set the profile shipTo address to the ARB shipTo address if one applies.
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STName)) Then str_ShipToName = mobj_Billing.STName
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STAddress1)) Then str_ShipToAddress1 = mobj_Billing.STAddress1
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STAddress2)) Then str_ShipToAddress2 = mobj_Billing.STAddress2
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STCity)) Then str_ShipToCity = mobj_Billing.STCity
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STState)) Then str_ShipToState = mobj_Billing.STState
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STZip)) Then str_ShipToZip = mobj_Billing.STZip
        If Not (String.IsNullOrWhiteSpace(mobj_Billing.STZipExt)) Then str_ShipToZipExt = mobj_Billing.STZipExt

        Dim dec_Quantity As Decimal = mobj_Billing.Quantity
        Dim dec_UnitPrice As Decimal = mobj_Billing.UnitPrice
        Dim dec_BasePrice As Decimal = mobj_Billing.BasePrice
        Dim dec_FlatFee As Decimal = mobj_Billing.FlatFee
        ' This is the ARB record's per-cycle amount. The main line item falls back to it when the
        ' billing record's amount is not used.
        Dim dec_ARBAmount As Decimal = mobj_arb.AmountPerCycle
        Dim dec_AmountPerCycle As Decimal = mobj_Billing.AmountPerCycle
        Dim dec_TaxAmount As Decimal = mobj_Billing.TaxAmount
        Dim str_RevenueItem As String = mobj_Billing.RevenueItem
        Dim int_ItemNum As Integer = mobj_Billing.ItemNum
        Dim str_Options As String = mobj_Billing.Options
        Dim bln_Taxable As Boolean = mobj_Billing.Taxable
        Dim str_Descr As String = mobj_Billing.Descr
        Dim str_GLCode As String = mobj_Billing.RevenueItem
        Dim int_SoldBy As Integer = mobj_Billing.SoldBy
        Dim int_CommunicateWithProfileID As Integer = mobj_Billing.CommunicateWithProfileID

        Dim int_BillingID = mobj_Billing.BillingID
        Dim int_PledgeID As Integer = mobj_Billing.PledgeID
        Dim str_Attention As String = mobj_Billing.Attention

        ' The service period starts on the charge date. A recognised cycle sets the end to the day
        ' before the same date that many months later, so a monthly charge on the 15th ends on the
        ' 14th of the next month. Any other cycle name gives a one-day period.
        Dim dateServicePeriodStart As Date = missedTransaction.TransactionDate
        Dim dateServicePeriodEnd As Date = missedTransaction.TransactionDate
        Select Case mobj_Billing.BillingCycle
            Case "Every 12 Months"
                dateServicePeriodEnd = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 12, dateServicePeriodStart))
            Case "Every 6 Months"
                dateServicePeriodEnd = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 6, dateServicePeriodStart))
            Case "Every 3 Months"
                dateServicePeriodEnd = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 3, dateServicePeriodStart))
            Case "Every Month"
                dateServicePeriodEnd = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dateServicePeriodStart))
            Case Else
                dateServicePeriodEnd = dateServicePeriodStart
        End Select
        ' The offsets apply only when the end-day offset is positive, and then both dates shift.
        ' With a start offset of 2 and an end offset of 5, the start moves 2 days later and the
        ' end moves 5 days later.
        If mobj_Billing.ServicePeriod_EndPeriodDay > 0 Then
            dateServicePeriodStart = dateServicePeriodStart.AddDays(mobj_Billing.ServicePeriod_StartPeriodDay)
            dateServicePeriodEnd = dateServicePeriodEnd.AddDays(mobj_Billing.ServicePeriod_EndPeriodDay)
        End If

        ' When the billing record names no profile to communicate with, the billing contact of the
        ' ARB's profile is looked up instead. If that profile exists, its report name replaces the
        ' billing record's Attention.
        If int_CommunicateWithProfileID <= 0 Then
            Dim mobj_ProfileRelationManager As New WC_ProfileRelationManager
            int_CommunicateWithProfileID = mobj_ProfileRelationManager.GetBillingContactProfileId(mobj_arb.ProfileID, "")
            Dim obj_ChildProfile As WC_Profile = mobj_ProfileManager.GetProfileFromProfileID(int_CommunicateWithProfileID)
            If obj_ChildProfile IsNot Nothing Then
                str_Attention = obj_ChildProfile.ReportName
            End If
        End If

        'Declare variables needed for SaveInvoice function.
        Dim mobj_WCInvoice As New WC_Invoice
        Dim str_InvoiceTerms As String = ""
        Dim str_InvoicePO As String = ""
        Dim str_InvoiceRep As String = ""
        Dim str_InvoiceShipVia As String = ""
        Dim str_InvoiceDiscountType As String = ""
        Dim dec_InvoiceDiscount As Decimal = 0
        Dim str_InvoiceTaxType As String = ""
        Dim dec_TaxRate As Decimal = 0
        Dim dec_ShippingCost As Decimal = 0
        Dim str_InvoiceReferenceNum As String = ""
        Dim str_Memo As String = ""
        Dim str_CustComments As String = ""

        ' The creation batch number is picked by the charge's year, and SaveArbTransactions later
        ' uses it as the success message.
        Dim str_BatchNumber = WC_BatchManager.GetBatchNumber(missedTransaction.TransactionDate.Year)

        mobj_WCInvoice.AmountPaid = 0
        mobj_WCInvoice.BillToName = str_BillToName
        mobj_WCInvoice.BillToAddress1 = str_BillToAddress1
        mobj_WCInvoice.BillToAddress2 = str_BillToAddress2
        mobj_WCInvoice.BillToCity = str_BillToCity
        mobj_WCInvoice.BillToState = str_BillToState
        mobj_WCInvoice.BillToZip = str_BillToZip
        mobj_WCInvoice.BillToZipExt = str_BillToZipExt
        mobj_WCInvoice.ChangedBy = "ARB Recovery"
        mobj_WCInvoice.CustComments = str_CustComments
        mobj_WCInvoice.DateChanged = Date.Today
        mobj_WCInvoice.DateCreated = Date.Today
        ' Invoice and due dates take the charge date, while the created and changed dates take
        ' today, so a recovered invoice is dated to when the card was charged.
        mobj_WCInvoice.DateDue = missedTransaction.TransactionDate
        mobj_WCInvoice.DiscountAmount = dec_InvoiceDiscount
        mobj_WCInvoice.DiscountType = str_InvoiceDiscountType
        mobj_WCInvoice.InvoiceDate = missedTransaction.TransactionDate
        mobj_WCInvoice.Memo = str_Memo
        mobj_WCInvoice.PO = str_InvoicePO
        mobj_WCInvoice.ProfileID = mobj_arb.ProfileID
        mobj_WCInvoice.ReferenceNum = str_InvoiceReferenceNum
        mobj_WCInvoice.Rep = str_InvoiceRep
        mobj_WCInvoice.ShippingCost = dec_ShippingCost
        mobj_WCInvoice.ShipToName = str_ShipToName
        mobj_WCInvoice.ShipToAddress1 = str_ShipToAddress1
        mobj_WCInvoice.ShipToAddress2 = str_ShipToAddress2
        mobj_WCInvoice.ShipToCity = str_ShipToCity
        mobj_WCInvoice.ShipToState = str_ShipToState
        mobj_WCInvoice.ShipToZip = str_ShipToZip
        mobj_WCInvoice.ShipToZipExt = str_ShipToZipExt
        mobj_WCInvoice.ShipVia = str_InvoiceShipVia
        mobj_WCInvoice.TaxAmount = dec_TaxRate
        mobj_WCInvoice.TaxType = str_InvoiceTaxType
        mobj_WCInvoice.Terms = str_InvoiceTerms
        ' TotalCost is the amount actually charged, which can differ from the line item amounts
        ' built below.
        mobj_WCInvoice.TotalCost = missedTransaction.Amount
        mobj_WCInvoice.Batch_Creation = str_BatchNumber
        mobj_WCInvoice.Batch_Posting = ""
        mobj_WCInvoice.Attention = str_Attention
        mobj_WCInvoice.CommunicateWithProfileID = int_CommunicateWithProfileID


        Dim mobj_Item As New TeltaTia.WC_InvoiceLineItem

        'Decide whether to set lineitems amount to the tax amount or the base line item amount.
        If bln_Taxable And dec_AmountPerCycle > 0 Then
            mobj_Item.Amount = dec_AmountPerCycle
        Else
            mobj_Item.Amount = dec_ARBAmount
        End If

        mobj_Item.BasePrice = dec_BasePrice
        mobj_Item.Descr = str_Descr
        mobj_Item.FlatFee = dec_FlatFee
        mobj_Item.ItemNum = int_ItemNum
        mobj_Item.Item = str_RevenueItem
        mobj_Item.Options = str_Options
        mobj_Item.Quantity = dec_Quantity
        mobj_Item.Taxable = bln_Taxable
        mobj_Item.UnitPrice = dec_UnitPrice
        mobj_Item.SoldBy = int_SoldBy
        mobj_Item.DateCreated = Date.Today
        mobj_Item.DateChanged = Date.Today
        mobj_Item.ChangedBy = "ARB Recovery"
        mobj_Item.ServicePeriod_EndPeriod = dateServicePeriodEnd
        mobj_Item.ServicePeriod_StartPeriod = dateServicePeriodStart
        mobj_Item.ApplyDate = missedTransaction.TransactionDate
        mobj_Item.BillingID = int_BillingID
        mobj_Item.PledgeID = int_PledgeID
        mobj_WCInvoice.InvoiceLineItems.Add(mobj_Item)

        'Create the sales tax line item.
        If mobj_Item.Taxable Then
            Dim lst_TaxRateItems As New List(Of WC_RevenueItem)
            lst_TaxRateItems = mobj_RevenueItemManager.GetTaxRevenueItemsForTaxableRevenueItem(mobj_Item.ItemNum, "")
            For Each taxRateItem As WC_RevenueItem In lst_TaxRateItems
                Dim sngTaxAmount As Decimal = 0
                ' A positive flat amount takes precedence over the percentage. Otherwise the tax
                ' is that percent of the billing AmountPerCycle rounded to cents: 100 at 7.5
                ' percent gives 7.50, and default Math.Round turns 7.125 into 7.12.
                If taxRateItem.TaxFlatAmount > 0 Then
                    sngTaxAmount = taxRateItem.TaxFlatAmount
                Else
                    sngTaxAmount = Math.Round(dec_AmountPerCycle * CDec(taxRateItem.TaxPercent / 100), 2)

                End If

                Dim obj_TaxItem As New TeltaTia.WC_InvoiceLineItem

                'Decide whether to set salestax line item to the tax amount found or the max allowed amount.
                If dec_TaxAmount = sngTaxAmount Then
                    obj_TaxItem.Amount = dec_TaxAmount
                ElseIf dec_TaxAmount > sngTaxAmount Then
                    obj_TaxItem.Amount = sngTaxAmount
                Else
                    obj_TaxItem.Amount = dec_TaxAmount
                End If

                obj_TaxItem.BasePrice = taxRateItem.BasePrice
                obj_TaxItem.Descr = taxRateItem.Descr
                obj_TaxItem.FlatFee = taxRateItem.FlatFee
                obj_TaxItem.ItemNum = taxRateItem.ItemNum
                obj_TaxItem.Item = taxRateItem.ItemName
                obj_TaxItem.Options = str_Options
                obj_TaxItem.Quantity = 1
                obj_TaxItem.Taxable = taxRateItem.Taxable
                ' Quantity 1 with the unit price equal to the chosen amount keeps the tax line's
                ' total equal to that amount.
                obj_TaxItem.UnitPrice = obj_TaxItem.Amount
                obj_TaxItem.SoldBy = int_SoldBy
                obj_TaxItem.DateCreated = Date.Today
                obj_TaxItem.DateChanged = Date.Today
                obj_TaxItem.ChangedBy = "ARB Recovery"
                obj_TaxItem.ServicePeriod_EndPeriod = dateServicePeriodEnd
                obj_TaxItem.ServicePeriod_StartPeriod = dateServicePeriodStart
                obj_TaxItem.ApplyDate = missedTransaction.TransactionDate
                obj_TaxItem.BillingID = int_BillingID
                obj_TaxItem.PledgeID = int_PledgeID
                mobj_WCInvoice.InvoiceLineItems.Add(obj_TaxItem)
            Next
        End If

        Dim obj_ARBManager As New WC_ARBManager
        Dim lst_ARBsForProfile As New List(Of WC_ARB)
        Dim bln_IsCCAddress As Boolean = False
        Dim int_PaymentTypeID As Integer = mobj_arb.PaymentTypeID

        ' A non-empty card type on the ARB record marks the contact info below as a card address.
        If mobj_arb.CCType <> "" Then
            bln_IsCCAddress = True
        End If

        Dim mobj_CCGateway As New WC_CCGateways
        Dim lst_PaymentTypes As New List(Of Integer)
        Dim lst_CCGateways As New List(Of WC_CCGateways)

        lst_PaymentTypes.Add(int_PaymentTypeID)
        ' Finds the gateways for the ARB's payment type. If there are several, the last one's id
        ' is used, and if there are none the id stays 0.
        lst_CCGateways = mobj_CCGatewaysManager.GetCCGatewaysListByPaymentIDs(lst_PaymentTypes, "")

        Dim int_CCGatewayID As Integer = 0
        For Each CCGateway As WC_CCGateways In lst_CCGateways
            int_CCGatewayID = CCGateway.CCGatewayID
        Next

        'Declare and prepare the WC_CreditCardTransactions and the WC_CreditCardContactInfo object for later
        Dim mobj_WC_CreditCardTransactions As New WC_CreditCardTransaction

        mobj_WC_CreditCardTransactions.Amount = missedTransaction.Amount
        mobj_WC_CreditCardTransactions.AuthorizationCode = missedTransaction.AuthCode
        If Not String.IsNullOrWhiteSpace(missedTransaction.AccountNumber) Then
            ' Only the last four digits are kept, and a shorter number is kept whole, so "12"
            ' stays "12".
            mobj_WC_CreditCardTransactions.CardNumLast4Digits = missedTransaction.AccountNumber.Substring(Math.Max(0, missedTransaction.AccountNumber.Length() - 4))
        End If
        mobj_WC_CreditCardTransactions.CardType = missedTransaction.CardType
        mobj_WC_CreditCardTransactions.CCGatewayID = int_CCGatewayID
        mobj_WC_CreditCardTransactions.ProcessedBy = "ARB Recovery"
        mobj_WC_CreditCardTransactions.ProcessMethod = missedTransaction.Gateway
        mobj_WC_CreditCardTransactions.ProfileID = missedTransaction.ProfileId
        mobj_WC_CreditCardTransactions.PurchaseDescr = missedTransaction.Description
        mobj_WC_CreditCardTransactions.SubscriptionKey = missedTransaction.SubscriptionKey
        ' Response code 1 counts as success. Any other code records a failure, with only the
        ' gateway's reason text as the result.
        If missedTransaction.ResponseCode = 1 Then
            mobj_WC_CreditCardTransactions.Succeeded = True
            mobj_WC_CreditCardTransactions.Result = "Success!  " & missedTransaction.ResponseReasonText
        Else
            mobj_WC_CreditCardTransactions.Succeeded = False
            mobj_WC_CreditCardTransactions.Result = missedTransaction.ResponseReasonText
        End If
        mobj_WC_CreditCardTransactions.TranDate = missedTransaction.TransactionDate
        mobj_WC_CreditCardTransactions.TransactionID = missedTransaction.TransactionId
        ' The expiry month and year are set to fixed values, since the charge does not supply
        ' them.
        mobj_WC_CreditCardTransactions.ValidThruMonth = 1
        mobj_WC_CreditCardTransactions.ValidThruYear = 1900

        Dim mobj_WC_CreditCardContactInfo As New WC_CreditCardContactInfo

        mobj_WC_CreditCardContactInfo.Address1 = missedTransaction.Address
        mobj_WC_CreditCardContactInfo.City = missedTransaction.City
        mobj_WC_CreditCardContactInfo.Country = missedTransaction.Country
        mobj_WC_CreditCardContactInfo.Email = missedTransaction.Email
        mobj_WC_CreditCardContactInfo.IsCCAddress = bln_IsCCAddress
        mobj_WC_CreditCardContactInfo.Name = missedTransaction.Name
        mobj_WC_CreditCardContactInfo.Phone = missedTransaction.Phone

        mobj_WC_CreditCardContactInfo.State = missedTransaction.State
        mobj_WC_CreditCardContactInfo.Zip = missedTransaction.Zip

        mobj_WC_CreditCardTransactions.CreditCardContactInfo = mobj_WC_CreditCardContactInfo

        Dim mobj_Result As New WC_BooleanWithMessage
        'Declare and prepare the WC_Payment object for later.
        Dim mobj_WC_Payment As New WC_Payment
        mobj_WC_Payment.CreditCardTransaction = mobj_WC_CreditCardTransactions
        ' The payment amount equals the charged amount, matching the invoice TotalCost set above.
        mobj_WC_Payment.Amount = mobj_WC_CreditCardTransactions.Amount
        mobj_WC_Payment.PayType = WC_Payment.PayTypeEnum.CreditCard
        mobj_WC_Payment.PaymentTypeID = int_PaymentTypeID

        'Payment being created after the fact even though CC charge already happened.
        mobj_RevenueManager.IsOfflineProcess = True

        ' IsOfflineProcess must be set before this call so the revenue manager records the payment
        ' without charging the card again.
        mobj_Result = mobj_RevenueManager.CreateInvoiceAndPayment(mobj_WCInvoice, mobj_WC_Payment, Nothing, Nothing)

        ' A failed result keeps the revenue manager's own message, so only successes carry a batch
        ' number.
        If mobj_Result.Value Then mobj_Result.Message = str_BatchNumber
        Return mobj_Result
    End Function
End Class
