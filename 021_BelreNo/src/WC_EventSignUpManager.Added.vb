' Saves event sign-ups, bills them and takes payment as one unit of work, then e-mails
' confirmations and builds their HTML. The public add methods all call AddEventSignUpsWithInvoice.
' It opens its own connection and transaction and puts them into the manager's
' TransactionConnection and TransactionObject until it finishes. Inside the transaction it inserts
' each sign-up, builds the invoice with BuildInvoiceForSignUps, inserts it, books promotion-code
' discounts with ApplyPromoCodes and accepts the payment, in that order. Confirmations go out only
' after the commit. UpdateEventSignUpProfileID moves a sign-up, and optionally its invoices and
' payments, to another profile.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Web
Imports WelviNo

Partial Public Class WC_EventSignUpManager

#Region "Sign-ups with invoice and payment"

    ''' <summary>
    ''' Saves the sign-ups with their attendees, invoices them and takes the payment, all in one
    ''' transaction (a declined card leaves nothing saved); then sends the sign-up notifications.
    ''' The result carries the new sign-up IDs, and the invoice in ReturnObject.
    ''' </summary>
    Public Function AddEventSignUpsAndAttendeesAndAcceptPayment(ByVal EventSignUps As List(Of WC_EventSignUp), ByVal Payment As WC_Payment, Optional ByVal PromoCodesAndDiscounts As List(Of WC_NameValue) = Nothing, Optional ByVal ForceMemberPricing As Boolean = False) As WC_BooleanWithMessage
        ' No payment is taken on this path if Payment.Amount is 0 or less, or if every sign-up is
        ' DoNotInvoice or Comp.
        Return AddEventSignUpsWithInvoice(EventSignUps, Payment, PromoCodesAndDiscounts, ForceMemberPricing)
    End Function

    ''' <summary>
    ''' Saves the sign-ups with their attendees and invoices them, without a payment.
    ''' </summary>
    Public Function AddEventSignUpsAndAttendeesAndCreateInvoiceWithoutPayment(ByVal EventSignUps As List(Of WC_EventSignUp), Optional ByVal PromoCodesAndDiscounts As List(Of WC_NameValue) = Nothing, Optional ByVal ForceMemberPricing As Boolean = False) As WC_BooleanWithMessage
        Return AddEventSignUpsWithInvoice(EventSignUps, Nothing, PromoCodesAndDiscounts, ForceMemberPricing)
    End Function

    ''' <summary>
    ''' This is the one-sign-up form of the method above. The sign-up goes in a one-item list, so
    ''' its EventSignUpID is set on the passed object on success and reset to 0 on failure.
    ''' </summary>
    Public Function AddEventSignUpAndAttendeesAndCreateInvoiceWithoutPayment(ByVal EventSignUp As WC_EventSignUp, Optional ByVal PromoCodesAndDiscounts As List(Of WC_NameValue) = Nothing, Optional ByVal ForceMemberPricing As Boolean = False) As WC_BooleanWithMessage
        Return AddEventSignUpsWithInvoice(New List(Of WC_EventSignUp) From {EventSignUp}, Nothing, PromoCodesAndDiscounts, ForceMemberPricing)
    End Function

    ''' <summary>
    ''' A Nothing Payment means the sign-ups are only invoiced. Value becomes True only after the
    ''' commit. ReturnObject stays Nothing when no sign-up is invoiced.
    ''' </summary>
    Private Function AddEventSignUpsWithInvoice(ByVal EventSignUps As List(Of WC_EventSignUp), ByVal Payment As WC_Payment, ByVal PromoCodesAndDiscounts As List(Of WC_NameValue), ByVal ForceMemberPricing As Boolean) As WC_BooleanWithMessage
        Dim objResult As New WC_BooleanWithMessage With {.Value = False, .IDs = New List(Of Integer)}
        ' With no sign-ups, no connection is opened and Value stays False.
        If EventSignUps Is Nothing OrElse EventSignUps.Count = 0 Then
            objResult.Message = "There are no sign-ups to save."
            Return objResult
        End If

        ' The Finally block restores these. While this method runs, every call through Me uses the
        ' new transaction, so any transaction the caller had open is set aside rather than joined.
        Dim objOldConnection As SqlConnection = Me.TransactionConnection
        Dim objOldTransaction As SqlTransaction = Me.TransactionObject
        ' If this manager has a blank connection string, the application's connection string is
        ' used.
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction(IsolationLevel.ReadUncommitted)
            ' Insert saves the custom field answers through the manager's own transaction.
            Me.TransactionConnection = conn
            Me.TransactionObject = tran
            Try
                For Each objSignUp As WC_EventSignUp In EventSignUps
                    ' These defaults are applied before the insert. A Quantity of at least 1 keeps
                    ' the divisor positive when BuildInvoiceForSignUps works out a unit price from
                    ' a given Amount.
                    If objSignUp.SignUpDate = Date.MinValue Then objSignUp.SignUpDate = Date.Now
                    If objSignUp.Quantity <= 0 Then objSignUp.Quantity = 1
                    If Payment IsNot Nothing AndAlso objSignUp.PaymentTypeID <= 0 Then objSignUp.PaymentTypeID = Payment.PaymentTypeID
                    ' Sign-ups must be inserted before the invoice is built, because each invoice
                    ' line carries the sign-up's EventSignUpID.
                    Me.Insert(objSignUp, conn, tran)
                    objResult.IDs.Add(objSignUp.EventSignUpID)
                Next

                ' Sign-ups that are DoNotInvoice or Comp are saved but get no invoice line, no
                ' discount and no payment.
                Dim lstToInvoice As List(Of WC_EventSignUp) = EventSignUps.Where(Function(s) Not s.DoNotInvoice AndAlso Not s.Comp).ToList
                If lstToInvoice.Count > 0 Then
                    Dim objRevenueManager As New WC_RevenueManager With {.ConnectionString = Me.ConnectionString, .IsOfflineProcess = Me.IsOfflineProcess}
                    ' The invoice must be inserted before promotion codes are applied.
                    ' ApplyPromoCodes uses the InvoiceNum and line item IDs that exist after this
                    ' insert.
                    Dim objInvoice As WC_Invoice = BuildInvoiceForSignUps(lstToInvoice, ForceMemberPricing, conn, tran)
                    objRevenueManager.InsertInvoiceWithLineItems(objInvoice, conn, tran)
                    For Each objSignUp As WC_EventSignUp In lstToInvoice
                        ' This sets the invoice number on the in-memory sign-ups, so the caller
                        ' sees it through the list it passed in.
                        objSignUp.InvoiceNum = objInvoice.InvoiceNum
                    Next
                    ' Promotion codes are applied only when an invoice exists. A code that matches
                    ' none of the invoiced sign-ups books nothing.
                    If PromoCodesAndDiscounts IsNot Nothing AndAlso PromoCodesAndDiscounts.Count > 0 Then ApplyPromoCodes(objInvoice, lstToInvoice, PromoCodesAndDiscounts, ForceMemberPricing, conn, tran)
                    If Payment IsNot Nothing AndAlso Payment.Amount > 0 Then
                        ' A payment without a profile is credited to the invoice's profile, which
                        ' is the first invoiced sign-up's profile.
                        If Payment.ProfileID <= 0 Then Payment.ProfileID = objInvoice.ProfileID
                        ' This runs inside the transaction. If the payment throws, for example on
                        ' a declined card, everything done above is rolled back.
                        objRevenueManager.AcceptPaymentForInvoice(objInvoice, Payment, conn, tran)
                    End If
                    objResult.ReturnObject = objInvoice
                End If

                tran.Commit()
                objResult.Value = True
                objResult.Message = "Saved " & EventSignUps.Count.ToString & " sign-up(s)."
            Catch ex As Exception
                ' The rollback has its own Try, so a failed rollback does not replace the original
                ' error as the returned message.
                Try
                    tran.Rollback()
                Catch exRollback As Exception
                End Try
                ' The inserted rows are rolled back, so their IDs are cleared. This keeps callers
                ' from using IDs of rows that no longer exist.
                For Each objSignUp As WC_EventSignUp In EventSignUps
                    objSignUp.EventSignUpID = 0
                Next
                objResult.IDs.Clear()
                objResult.Message = ex.Message
            Finally
                ' The manager's earlier transaction fields are restored whether the work committed
                ' or failed.
                Me.TransactionConnection = objOldConnection
                Me.TransactionObject = objOldTransaction
            End Try
        End Using

        ' Notifications run after the commit and after the connection is disposed. An e-mail
        ' failure therefore cannot undo the saved sign-ups.
        If objResult.Value AndAlso Not Me.DoNotSendSignUpNotification Then SendSignUpNotifications(EventSignUps)
        Return objResult
    End Function

    ''' <summary>
    ''' One invoice for the sign-ups, billed to the first sign-up's profile and address: a line per
    ''' sign-up for its event item's revenue item (the sign-up's amount, or the item's price for
    ''' the buyer times the quantity when it has none), then the tax lines those items need.
    ''' </summary>
    Friend Function BuildInvoiceForSignUps(ByVal EventSignUps As List(Of WC_EventSignUp), ByVal ForceMemberPricing As Boolean, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As WC_Invoice
        ' The list must not be empty. AddEventSignUpsWithInvoice calls this only when the filtered
        ' list has at least one sign-up.
        Dim objFirst As WC_EventSignUp = EventSignUps(0)
        ' An organisation name is used only when OrgInd is set and OrgName is not blank. Otherwise
        ' the person's name is used. For FName "Ann" with a blank LName, the name is "Ann".
        Dim strName As String = If(objFirst.OrgInd AndAlso objFirst.OrgName <> "", objFirst.OrgName, (objFirst.FName & " " & objFirst.LName).Trim)
        Dim objInvoice As New WC_Invoice
        With objInvoice
            .ProfileID = objFirst.ProfileID
            .InvoiceDate = Date.Today
            .DateDue = Date.Today
            .BillToName = strName
            .BillToAddress1 = objFirst.Address1
            .BillToAddress2 = objFirst.Address2
            .BillToCity = objFirst.City
            .BillToState = objFirst.State
            .BillToZip = objFirst.Zip
            .BillToZipExt = objFirst.ZipExt
            .ShipToName = strName
            .ShipToAddress1 = objFirst.Address1
            .ShipToAddress2 = objFirst.Address2
            .ShipToCity = objFirst.City
            .ShipToState = objFirst.State
            .ShipToZip = objFirst.Zip
            .ShipToZipExt = objFirst.ZipExt
            .Attention = (objFirst.Prefix & " " & objFirst.FName & " " & objFirst.LName & " " & objFirst.Suffix).Trim
            .CommunicateWithProfileID = objFirst.CommunicateWithProfileID
        End With

        Dim objPriceManager As New WC_EventPriceManager With {.ConnectionString = Me.ConnectionString}
        Dim objRevenueItemManager As New WC_RevenueItemManager With {.ConnectionString = Me.ConnectionString}
        For Each objSignUp As WC_EventSignUp In EventSignUps
            ' A price already loaded on the sign-up is reused, otherwise it is fetched. It is
            ' stored back on the sign-up, so the confirmation HTML can show its Descr.
            Dim objPrice As WC_EventPrice = If(objSignUp.EventPrice, objPriceManager.GetEventPrice(objSignUp.EventPriceID))
            objSignUp.EventPrice = objPrice
            ' The due date starts at today and moves to the latest InvoiceDateDue among the
            ' sign-ups' prices.
            If objPrice.InvoiceDateDue > objInvoice.DateDue Then objInvoice.DateDue = objPrice.InvoiceDateDue
            Dim objItem As WC_RevenueItem = objRevenueItemManager.GetRevenueItem(objPrice.ItemNum)

            Dim dblUnitPrice As Double
            Dim dblAmount As Double
            ' A given Amount is kept and only the unit price is derived: Amount 100 with Quantity
            ' 3 gives 33.33 per unit, and the line still shows 100. Without an Amount, a unit
            ' price of 25, Quantity 3, BasePrice 10 and FlatFee 2 give 25×3+10+2 = 87, which is
            ' also written back to the sign-up.
            If objSignUp.Amount > 0 Then
                dblAmount = objSignUp.Amount
                dblUnitPrice = Math.Round(dblAmount / objSignUp.Quantity, 2)
            Else
                ' The buyer's profile is looked up only for a positive ProfileID. Otherwise
                ' GetUnitPrice receives Nothing as the buyer.
                Dim objBuyer As WC_Profile = If(objSignUp.ProfileID > 0, New WC_ProfileManager().GetProfileFromProfileID(objSignUp.ProfileID), Nothing)
                dblUnitPrice = objPriceManager.GetUnitPrice(objPrice, objBuyer, ForceMemberPricing)
                dblAmount = Math.Round(dblUnitPrice * objSignUp.Quantity + objPrice.BasePrice + objPrice.FlatFee, 2)
                objSignUp.Amount = dblAmount
            End If

            Dim objLine As New TeltaTia.WC_InvoiceLineItem
            With objLine
                .ItemNum = objPrice.ItemNum
                .Item = If(objItem IsNot Nothing, objItem.ItemName, "")
                .Descr = objPrice.Descr
                .Quantity = objSignUp.Quantity
                .UnitPrice = dblUnitPrice
                .BasePrice = objPrice.BasePrice
                .FlatFee = objPrice.FlatFee
                .Amount = dblAmount
                .Taxable = objPrice.Taxable
                ' ApplyPromoCodes uses this link to find the line for each sign-up.
                .EventSignUpID = objSignUp.EventSignUpID
                .ApplyDate = Date.Today
            End With
            objInvoice.InvoiceLineItems.Add(objLine)
        Next

        Dim objTaxManager As New WC_TaxManager With {.ConnectionString = Me.ConnectionString}
        ' Tax lines are computed from the sign-up lines added so far and appended after them.
        objInvoice.InvoiceLineItems.AddRange(objTaxManager.GetTaxLineItemsForLineItems(objInvoice.InvoiceLineItems))
        Return objInvoice
    End Function

    ''' <summary>
    ''' Books the discounts of the promotion codes (name: the code; value: the most it may take off,
    ''' blank or 0 for no limit other than the line) as adjustments on the sign-ups' lines, and
    ''' records each use of a code.
    ''' </summary>
    Private Sub ApplyPromoCodes(ByVal Invoice As WC_Invoice, ByVal EventSignUps As List(Of WC_EventSignUp), ByVal PromoCodesAndDiscounts As List(Of WC_NameValue), ByVal ForceMemberPricing As Boolean, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Dim objPromoCodeManager As New WC_PromoCodeManager With {.ConnectionString = Me.ConnectionString}
        Dim objAdjustmentManager As New WC_AdjustmentManager With {.ConnectionString = Me.ConnectionString}
        For Each objSignUp As WC_EventSignUp In EventSignUps
            ' Each sign-up's discounts go on the first line that carries its EventSignUpID. A
            ' sign-up with no such line is skipped.
            Dim objLine As TeltaTia.WC_InvoiceLineItem = Invoice.InvoiceLineItems.FirstOrDefault(Function(l) l.EventSignUpID = objSignUp.EventSignUpID)
            If objLine Is Nothing Then Continue For
            For Each nv As WC_NameValue In PromoCodesAndDiscounts
                ' Each code is checked separately for each sign-up's own price. A code that is not
                ' usable for that price is skipped for that sign-up only.
                Dim objPromoCode As WC_PromoCode = objPromoCodeManager.GetUsablePromoCodeForEventPriceIDsAndCode(New List(Of Integer) From {objSignUp.EventPriceID}, nv.Name)
                If objPromoCode Is Nothing Then Continue For
                ' The cap starts from the full line amount for every code, not from what earlier
                ' codes left. For a line of 50: a value of "20" gives a cap of 20, while a blank
                ' value, "0" or text that is not a number gives 50.
                Dim decCap As Decimal = CDec(objLine.Amount)
                Dim decGiven As Decimal
                If nv.Value IsNot Nothing AndAlso Decimal.TryParse(nv.Value.ToString, decGiven) AndAlso decGiven > 0 Then decCap = Math.Min(decCap, decGiven)
                Dim objAdjustment As WC_Adjustment = objPromoCodeManager.CreateAdjustmentForPromoCodeAndSignUp(objPromoCode, objSignUp, decCap, ForceMemberPricing, Invoice.ProfileID)
                ' If no adjustment comes back, no discount is booked and no use of the code is
                ' recorded.
                If objAdjustment Is Nothing Then Continue For
                ' The adjustment is tied to the invoice and to the sign-up's line. It is inserted
                ' in the same transaction, so a later rollback removes it too.
                objAdjustment.InvoiceNum = Invoice.InvoiceNum
                objAdjustment.InvoiceLineItemID = objLine.LineItemID
                objAdjustmentManager.Insert(objAdjustment, TransactionConnection, TransactionObject)

                ' At most one use row is written per code and sign-up. If no EventPricePromoCode
                ' row links this price to the code, nothing is inserted but the adjustment
                ' remains. The stored AdjustmentID is what GetSumOfAppliedDiscountsByPromoCodeID
                ' joins on to total the discounts.
                Dim objUseSQL As String = "INSERT INTO EventSignUpEventPricePromoCode (EventSignUpID, EventPricePromoCodeID, AdjustmentID) " &
                    "SELECT TOP 1 @EventSignUpID, EventPricePromoCode.EventPricePromoCodeID, @AdjustmentID FROM EventPricePromoCode " &
                    "INNER JOIN EventPromoCode ON EventPromoCode.EventPromoCodeID = EventPricePromoCode.EventPromoCodeID " &
                    "WHERE EventPricePromoCode.EventPriceID = @EventPriceID AND EventPromoCode.PromoCodeID = @PromoCodeID"
                WC_ManagerDataAccess.ExecuteNonQuery(Me, objUseSQL, {WC_ManagerDataAccess.P("@EventSignUpID", objSignUp.EventSignUpID), WC_ManagerDataAccess.P("@AdjustmentID", objAdjustment.AdjustmentID), WC_ManagerDataAccess.P("@EventPriceID", objSignUp.EventPriceID), WC_ManagerDataAccess.P("@PromoCodeID", objPromoCode.PromoCodeID)}, TransactionConnection, TransactionObject)
            Next
        Next
    End Sub

#End Region

#Region "Notifications and profile"

    ''' <summary>
    ''' Sends each sign-up's confirmation (registrant, event owner and the event's notification
    ''' list). A failed e-mail does not undo the sign-up.
    ''' </summary>
    Private Sub SendSignUpNotifications(ByVal EventSignUps As List(Of WC_EventSignUp))
        ' The default sender is replaced by the association's e-mail only when that address is
        ' valid. A failed lookup keeps the default.
        Dim strFrom As String = WC_EmailUtilities.DefaultSyvaTixEmailAddress
        Try
            Dim strAssociationEmail As String = WC_AssociationInfoManager.GetAssociationInfoObject().Email
            If WC_EmailUtilities.IsValidEmail(strAssociationEmail) Then strFrom = strAssociationEmail
        Catch ex As Exception
        End Try
        For Each objSignUp As WC_EventSignUp In EventSignUps
            ' Sign-ups that opted out of confirmation, or that have no saved ID, are skipped.
            If objSignUp.DoNotSendConfirmationEmail OrElse objSignUp.EventSignUpID <= 0 Then Continue For
            Try
                ' Only valid addresses are kept. A sign-up with none sends nothing.
                Dim lstRecipients As List(Of WC_EmailRecipient) = GetEmailAddressesToSendEventSignUpNotificationTo(objSignUp.EventSignUpID).Where(Function(r) WC_EmailUtilities.IsValidEmail(r.Email)).ToList
                If lstRecipients.Count = 0 Then Continue For
                ' Each sign-up gets its own e-mail, built from its ID alone, even when several
                ' were saved together.
                Dim strHTML As String = GetEventSignUpNotificationEmailHTML(New List(Of Integer) From {objSignUp.EventSignUpID})
                Dim objSender As New WC_EmailManager
                objSender.SendEmails(strFrom, strFrom, lstRecipients, "Registration Confirmation", strHTML, True, Nothing)
            Catch ex As Exception
                ' The sign-up stands; only its confirmation was not sent.
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The confirmation e-mail of the sign-ups: the message (ProposedConfirmationMessage, else the
    ''' event's confirmation message), then per sign-up the event, the item, quantity and amount,
    ''' the attendees and the answers given. Text is HTML-encoded.
    ''' </summary>
    Public Function GetEventSignUpNotificationEmailHTMLFromSignUps(ByVal EventSignUps As List(Of WC_EventSignUp), Optional ByVal ProposedConfirmationMessage As String = "") As String
        Dim sb As New StringBuilder
        ' ProposedConfirmationMessage may be Nothing. If it is blank after trimming, the message
        ' of the first sign-up whose Event is loaded is used.
        Dim strMessage As String = If(ProposedConfirmationMessage, "").Trim
        If strMessage = "" Then
            Dim objEvent As WC_Event = EventSignUps.Select(Function(s) s.Event).FirstOrDefault(Function(e) e IsNot Nothing)
            If objEvent IsNot Nothing Then strMessage = If(objEvent.ConfirmationMessage, "").Trim
        End If
        sb.Append("<div>")
        ' The message is appended without encoding, so any HTML it holds is kept as markup. All
        ' other text below is encoded.
        If strMessage <> "" Then sb.Append("<p>").Append(strMessage).Append("</p>")

        ' The total adds each sign-up's Amount, including sign-ups that were not invoiced. Amounts
        ' are formatted as currency in the current culture.
        Dim dblTotal As Double = 0
        For Each objSignUp As WC_EventSignUp In EventSignUps
            sb.Append("<hr /><p>")
            If objSignUp.Event IsNot Nothing Then
                sb.Append("<strong>").Append(HttpUtility.HtmlEncode(objSignUp.Event.EventName)).Append("</strong><br />")
                sb.Append(HttpUtility.HtmlEncode(objSignUp.Event.EventDate.ToLongDateString)).Append(" ").Append(HttpUtility.HtmlEncode(If(objSignUp.Event.EventTime, ""))).Append("<br />")
                If objSignUp.Event.LocationDisplaySingleLine <> "" Then sb.Append(HttpUtility.HtmlEncode(objSignUp.Event.LocationDisplaySingleLine)).Append("<br />")
            End If
            sb.Append("Registrant: ").Append(HttpUtility.HtmlEncode(objSignUp.DisplayName)).Append("<br />")
            If objSignUp.EventPrice IsNot Nothing Then sb.Append("Item: ").Append(HttpUtility.HtmlEncode(objSignUp.EventPrice.Descr)).Append("<br />")
            sb.Append("Quantity: ").Append(objSignUp.Quantity.ToString).Append("<br />")
            sb.Append("Amount: ").Append(objSignUp.Amount.ToString("C")).Append("</p>")
            dblTotal += objSignUp.Amount

            ' The sign-up's own answers come before the attendee list. Each attendee's answers are
            ' nested inside that attendee's list item.
            If objSignUp.HasCustomRegFieldResponses Then AppendResponses(sb, objSignUp.CustomRegFieldResponses)
            If objSignUp.HasAttendeesForSignUp Then
                sb.Append("<p>Attendees:</p><ul>")
                For Each objAttendee As WC_EventAttendee In objSignUp.AttendeesForSignUp
                    sb.Append("<li>").Append(HttpUtility.HtmlEncode(objAttendee.PublicDisplayName))
                    If objAttendee.HasCustomRegFieldResponses Then AppendResponses(sb, objAttendee.CustomRegFieldResponses)
                    sb.Append("</li>")
                Next
                sb.Append("</ul>")
            End If
        Next
        sb.Append("<hr /><p><strong>Total: ").Append(dblTotal.ToString("C")).Append("</strong></p>")
        sb.Append("</div>")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' This writes one nested list item per response, as "field: answer". A Nothing response shows
    ''' as empty.
    ''' </summary>
    Private Shared Sub AppendResponses(ByVal sb As StringBuilder, ByVal Responses As List(Of WC_EventCustomRegFieldResponse))
        sb.Append("<ul>")
        For Each objResponse As WC_EventCustomRegFieldResponse In Responses
            sb.Append("<li>").Append(HttpUtility.HtmlEncode(objResponse.FieldName)).Append(": ").Append(HttpUtility.HtmlEncode(If(objResponse.Response, ""))).Append("</li>")
        Next
        sb.Append("</ul>")
    End Sub

    ''' <summary>
    ''' Links the sign-up to the profile; with UpdateInvoices, its invoices (and their payments)
    ''' move to the profile too.
    ''' </summary>
    Public Sub UpdateEventSignUpProfileID(ByVal EventSignUpID As Integer, ByVal ProfileID As Integer, ByVal UpdateInvoices As Boolean)
        ' The sign-up's profile is changed first, as a separate statement from the invoice
        ' updates.
        WC_ManagerDataAccess.ExecuteNonQuery(Me, "UPDATE EventSignUps SET ProfileID = @ProfileID WHERE EventSignUpID = @EventSignUpID", {WC_ManagerDataAccess.P("@ProfileID", ProfileID), WC_ManagerDataAccess.P("@EventSignUpID", EventSignUpID)})
        If UpdateInvoices Then
            ' Invoices are found through their line items that reference the sign-up. The same
            ' subquery selects both the invoices and the payments recorded against them.
            Dim strInvoices As String = "(SELECT DISTINCT InvoiceNum FROM InvoiceLineItem WHERE EventSignUpID = @EventSignUpID)"
            WC_ManagerDataAccess.ExecuteNonQuery(Me, "UPDATE Invoice SET ProfileID = @ProfileID WHERE InvoiceNum IN " & strInvoices & "; UPDATE InvoicePayments SET ProfileID = @ProfileID WHERE InvoiceNumber IN " & strInvoices, {WC_ManagerDataAccess.P("@ProfileID", ProfileID), WC_ManagerDataAccess.P("@EventSignUpID", EventSignUpID)})
        End If
    End Sub

#End Region

End Class
