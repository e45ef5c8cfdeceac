' Collects one person's sign-up for an event and lets the user tick event items in a grid. On save
' it can charge a credit card through frmCreditCardProcess, then writes one sign-up record per
' ticked item, with optional attendee, invoice and payment records and a confirmation email. Card
' details returned by the card form are kept in the module fields behind the properties below.
' They are copied onto each sign-up only when the stored card number contains "ccid_". Typing a
' profile ID loads the name and related profiles, and choosing a related profile fills the contact
' boxes. With IsDialog set, save and cancel end by setting DialogResult rather than calling Close.
Imports BelreNo
Imports System.Data.SqlClient

Partial Public Class frmEventSignUpInsert
    Inherits WC_WindowsForm


#Region " Properties "

    ''' <summary>
    ''' Each property reads or writes its module field directly. The CC properties are overwritten
    ''' by cmdSave_Click when the selected payment type is a credit card type, so values set from
    ''' outside before saving are replaced in that case.
    ''' </summary>
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal Value As Double)
            mdbl_Amount = Value
        End Set
    End Property

    Public Property CCNameOnCard() As String
        Get
            Return mstr_CCNameOnCard
        End Get
        Set(ByVal Value As String)
            mstr_CCNameOnCard = Value
        End Set
    End Property

    Public Property CCAddress1() As String
        Get
            Return mstr_CCAddress1
        End Get
        Set(ByVal Value As String)
            mstr_CCAddress1 = Value
        End Set
    End Property

    Public Property CCAddress2() As String
        Get
            Return mstr_CCAddress2
        End Get
        Set(ByVal Value As String)
            mstr_CCAddress2 = Value
        End Set
    End Property

    Public Property CCCity() As String
        Get
            Return mstr_CCCity
        End Get
        Set(ByVal Value As String)
            mstr_CCCity = Value
        End Set
    End Property

    Public Property CCState() As String
        Get
            Return mstr_CCState
        End Get
        Set(ByVal Value As String)
            mstr_CCState = Value
        End Set
    End Property

    Public Property CCZip() As String
        Get
            Return mstr_CCZip
        End Get
        Set(ByVal Value As String)
            mstr_CCZip = Value
        End Set
    End Property

    Public Property CCCardNumber() As String
        Get
            Return mstr_CCCardNumber
        End Get
        Set(ByVal Value As String)
            mstr_CCCardNumber = Value
        End Set
    End Property

    Public Property CCSecurityCode() As String
        Get
            Return mstr_CCSecurityCode
        End Get
        Set(ByVal Value As String)
            mstr_CCSecurityCode = Value
        End Set
    End Property

    Public Property CCValidThruMonth() As String
        Get
            Return mstr_CCValidThruMonth
        End Get
        Set(ByVal Value As String)
            mstr_CCValidThruMonth = Value
        End Set
    End Property


    Public Property CCValidThruYear() As String
        Get
            Return mstr_CCValidThruYear
        End Get
        Set(ByVal Value As String)
            mstr_CCValidThruYear = Value
        End Set
    End Property

    Public Property CCTypeOfCard() As String
        Get
            Return mstr_CCTypeOfCard
        End Get
        Set(ByVal Value As String)
            mstr_CCTypeOfCard = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses how save, done and cancel end the form. When the form was opened with ShowDialog,
    ''' setting DialogResult is what closes it and hands the result to the caller; otherwise Close
    ''' is called.
    ''' </summary>
    Public Property IsDialog() As Boolean
        Get
            Return mbol_IsDialog
        End Get
        Set(ByVal value As Boolean)
            mbol_IsDialog = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' All drop-downs and the grid are filled here, before the user can interact.
    ''' </summary>
    Private Sub frmEventSignUpInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Finds every open form named "frmEventsMain", reloads its child records so the new sign-ups
    ''' appear, and brings its workspace tab to the front. If no such form is open, nothing happens.
    ''' </summary>
    Private Sub frmEventSignUpInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If frm.Name = "frmEventsMain" Then
                Dim frmEvents As frmEventsMain = CType(frm, frmEventsMain)
                frmEvents.GetEventChildRecords()
                WC_WindowsFormApplication.GetWPFApplicationHelperObject.SetSelectedWorkspaceTab(frmEvents)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Defaults are applied to the controls first, then the lists are loaded. cmdSave_Click later
    ''' reads mdt_PaymentTypes and the rows of dgEventItems, so both must be populated before a save
    ''' is attempted.
    ''' </summary>
    Private Sub GetSetUp()
        Dim objForm As New FormSetUp
        objForm.ApplyDefaults(Me)

        Call GetPaymentTypes()
        Call GetEventItems()
        Dim objStates As New CALLANIXStateList
        objStates.PopulateDropDownListWithStates(ddState)

        ' The tooltip states the rule used in cmdSave_Click: the payment flag passed to the
        ' invoice routine depends on the payment type selection.
        ToolTip1.SetToolTip(chkCreateInvoice, "Payment records are only created when a valid Payment Type has been selected")
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mbol_IsDialog = False Then
            Me.Close()
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Cancel writes nothing. It only closes the form or returns Cancel to a modal caller.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If mbol_IsDialog = False Then
            Me.Close()
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Saving runs in this order: confirm, validate, optionally charge a card, insert one sign-up
    ''' per ticked row with optional attendee and invoice, then send the confirmation. Any exception
    ''' inside the Try jumps to the logging catch. Rows saved before the failure stay saved.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Dim blnGoAhead As Boolean = False
        ' Comparing the DialogResult's text with "Yes" is the same as testing for
        ' DialogResult.Yes.
        If MessageBox.Show("Are you sure you want to save this Event Sign Up?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' A second confirmation is needed when invoicing is ticked with profile ID "0", or
            ' whenever the profile ID box is empty, whatever the checkbox says. For example, ID
            ' "0" with invoicing unticked skips this prompt and goes straight ahead.
            If ((chkCreateInvoice.Checked = True And txtProfileID.Text = "0") Or txtProfileID.Text = "") Then
                Dim result As DialogResult = MessageBox.Show("You are about to create an invoice and payment records for a Profile ID of 0.  Do you want to proceed?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If result.ToString = "Yes" Then
                    blnGoAhead = True
                End If
            Else
                blnGoAhead = True
            End If

            If blnGoAhead = True Then
                Try
                    ' Runs before any grid cell is read. If CheckEstAttendeesValues returns False,
                    ' the save stops here with the cursor reset and nothing written.
                    Call PopulateTaxFields()
                    Call PopulateAmountFields()
                    If CheckEstAttendeesValues() = False Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' Becomes True as soon as one row has its Select cell ticked. The loop also
                    ' performs the accounting package check.
                    Dim blnGoforth As Boolean = False

                    'Check for accounting package ID matches.
                    Dim blnTest As Boolean = False
                    Dim itemNum As Integer
                    Dim intPaymentTypeID As Integer = CInt(ddPaymentType.SelectedValue)
                    For Each dRowEvents As Xceed.Grid.DataRow In dgEventItems.DataRows
                        If (CBool(dRowEvents.Cells("Select").Value)) Then
                            blnGoforth = True
                            ' The accounting package match is checked only when invoicing is
                            ' ticked and neither pay-at-door nor pay-by-invoice is chosen. Any
                            ' ticked row that fails the check throws, before any record or charge
                            ' is made.
                            If rdoPayDoor.Checked = False And rdoPayInvoice.Checked = False Then
                                If chkCreateInvoice.Checked = True Then
                                    itemNum = CInt(dRowEvents.Cells("ItemNum").Value)
                                    blnTest = IG_AccountingPackages.AccountingPackageIDForItemNumAndPaymentTypeIDMatch(itemNum, intPaymentTypeID)
                                    If blnTest = False Then
                                        Throw New Exception("The accounting Package ID for one or more selected event items does not match the accounting package id for the selected payment type.")
                                    End If
                                End If
                            End If
                        End If
                    Next

                    If blnGoforth = False Then
                        MessageBox.Show("You must select 1 or more event items.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    Dim objEventSignUp As New IG_EventSignUp
                    Dim objIG_Encryption As New IG_Encryption

                    Dim strCCNumKey As String = ""
                    Dim strResult As String = "" 'Approved or message indicating status
                    Dim strPurchaseDescr As String = ""

                    ' Card processing runs only for the payment type row whose ID equals the
                    ' selected value and whose CreditCardType flag is True. For any other
                    ' selection no charge is made and the CC fields keep whatever they held.
                    For Each drPayType As DataRow In mdt_PaymentTypes.Rows
                        If CInt(drPayType("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) And CBool(drPayType("CreditCardType")) = True Then
                            'get the purchase descr and amount
                            Dim dblAmount As Double = 0
                            For Each dRowEvents As Xceed.Grid.DataRow In dgEventItems.DataRows
                                ' EndEdit commits a cell still being edited, so the values summed
                                ' here are the ones on screen.
                                dRowEvents.EndEdit()
                                If CBool(dRowEvents.Cells("Select").Value) Then
                                    ' The charge is the sum over ticked rows of Price × Quantity +
                                    ' Tax. For example, 25 × 2 + 3.50 = 53.50 plus 10 × 1 + 0 = 10
                                    ' gives 63.50. Descriptions are joined one per line.
                                    dblAmount = dblAmount + CDbl(dRowEvents.Cells("Price").Value) * CDbl(dRowEvents.Cells("Quantity").Value) + CDbl(dRowEvents.Cells("Tax").Value)
                                    If strPurchaseDescr.Trim = "" Then
                                        strPurchaseDescr = dRowEvents.Cells("Descr").Value.ToString.Trim
                                    Else
                                        strPurchaseDescr = strPurchaseDescr & vbCrLf & dRowEvents.Cells("Descr").Value.ToString.Trim
                                    End If
                                End If
                            Next

                            Dim intCC_GatewayID As Integer = 0
                            ' The gateway ID is looked up for the selected payment type and passed
                            ' to the card form.
                            Dim strSelectCCGateway As String = "Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & ddPaymentType.SelectedValue.ToString
                            Dim objData As New IG_Data("")
                            intCC_GatewayID = CInt(objData.ExecuteScalarCommand(strSelectCCGateway, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                            objData.Dispose()

                            Dim objEvent As New WelviNo.WC_Event
                            Dim objEventMgr As New BelreNo.WC_EventManager
                            ' The event is loaded by the ID in txtEventID and handed to the card
                            ' form.
                            objEvent = objEventMgr.GetEvent(CInt(txtEventID.Text.Trim))

                            'get the CC info without saving
                            Dim frmCC As New frmCreditCardProcess
                            ' The card form is prefilled from this form's contact boxes. The
                            ' cardholder name is first and last name joined by a space and
                            ' trimmed, so a missing part leaves no stray space.
                            frmCC.OriginatingForm = frmCreditCardProcess.OriginatingFormEnum.EventSignUpInsert
                            frmCC.CCGatewayID = intCC_GatewayID
                            frmCC.Amount = dblAmount
                            frmCC.PurchaseDescr = strPurchaseDescr
                            frmCC.NameOnCard = (txtFName.Text.Trim & " " & txtLName.Text.Trim).Trim
                            frmCC.Address1 = txtAddress1.Text.Trim
                            frmCC.Address2 = txtAddress2.Text.Trim
                            frmCC.City = txtCity.Text.Trim
                            frmCC.State = ddState.Text
                            frmCC.Zip = txtZip.Text.Trim
                            frmCC.Email = txtEmail.Text.Trim
                            frmCC.ProfileID = CInt(txtProfileID.Text.Trim)
                            frmCC.ObjEvent = objEvent
                            frmCC.OrgName = txtOrgName.Text.Trim
                            ' ShowDialog blocks until the card form closes. Its DialogResult and
                            ' output properties are read right after.
                            frmCC.ShowDialog()

                            ' A cancelled card form aborts the whole save before any sign-up is
                            ' inserted. The message reaches the user through the catch block.
                            If frmCC.DialogResult = DialogResult.Cancel Then
                                Throw New Exception("Credit card processing has been canceled.  No records were created.")
                            End If

                            'set the properties for the output
                            strResult = frmCC.Result 'Approved or message indicating status
                            strCCNumKey = frmCC.CreditCardNumberKey

                            ' Both address lines are stored in one field, separated by a line
                            ' break. The security code is stored empty. The card number field
                            ' receives CreditCardNumberKey, which the insert loop later tests for
                            ' "ccid_".
                            mstr_CCAddress1 = frmCC.Address1 & vbCrLf & frmCC.Address2
                            mstr_CCCity = frmCC.City
                            mstr_CCState = frmCC.State
                            mstr_CCZip = frmCC.Zip
                            mstr_CCNameOnCard = frmCC.NameOnCard
                            mstr_CCCardNumber = frmCC.CreditCardNumberKey
                            mstr_CCSecurityCode = ""
                            mstr_CCValidThruMonth = frmCC.MonthExpire
                            mstr_CCValidThruYear = frmCC.YearExpire.ToString
                            mstr_CCTypeOfCard = frmCC.TypeOfCard

                            'Bail out if processing failed
                            If frmCC.ProcessingSuccessful = False Then
                                ' Failed processing throws with the card form's result text as the
                                ' message. The CC fields are already filled at this point, but no
                                ' sign-up is inserted.
                                Throw New Exception(strResult)
                            End If
                        End If
                    Next

                    ' Batch numbers for the current year are requested only when invoicing is
                    ' ticked. Otherwise both stay empty strings, and only intInvBatchID is passed
                    ' to the invoice routine below.
                    Dim objBatch As New IG_Batch
                    Dim intInvBatchID As String = ""
                    Dim intPayBatchID As String = ""
                    If chkCreateInvoice.Checked = True Then
                        intInvBatchID = objBatch.GetBatchNumber(DateTime.Now.Year)
                        intPayBatchID = objBatch.GetBatchNumber(DateTime.Now.Year)
                    End If

                    ' Collects the new sign-up IDs so a single confirmation email can list them
                    ' all after the loop.
                    Dim lst_EventSignUpIDs As New ArrayList

                    ' One IG_EventSignUp object is reused for every ticked row. Any property not
                    ' assigned in a pass keeps the previous row's value. The per-row fields come
                    ' from the grid, and all other fields come from the form.
                    For Each dRowEvents As Xceed.Grid.DataRow In dgEventItems.DataRows
                        dRowEvents.EndEdit()
                        If CBool(dRowEvents.Cells("Select").Value) Then

                            Dim strReminderType As String = ""

                            Dim strDescr As String = dRowEvents.Cells("Descr").Value.ToString()

                            objEventSignUp.Address1 = txtAddress1.Text
                            objEventSignUp.Address2 = txtAddress2.Text
                            objEventSignUp.City = txtCity.Text
                            objEventSignUp.Comments = txtComments.Text
                            objEventSignUp.DateChanged = DateTime.Now.ToString
                            objEventSignUp.DateCreated = DateTime.Now.ToString
                            objEventSignUp.Email = txtEmail.Text
                            objEventSignUp.EventID = CInt(txtEventID.Text)
                            objEventSignUp.Ext = txtExt.Text
                            objEventSignUp.FirstName = txtFName.Text
                            objEventSignUp.LastName = txtLName.Text
                            objEventSignUp.PhoneNumber = txtPhone.Text
                            objEventSignUp.Prefix = txtPrefix.Text
                            objEventSignUp.ProfileID = CInt(txtProfileID.Text)
                            objEventSignUp.ReminderType = strReminderType
                            If chkEmailAttendee.Checked = True Then
                                objEventSignUp.SendEmailNotificationToAttendee = True
                            Else
                                objEventSignUp.SendEmailNotificationToAttendee = False
                            End If
                            If chkEmailAssoc.Checked = True Then
                                objEventSignUp.SendEmailNotificationToAssociation = True
                            Else
                                objEventSignUp.SendEmailNotificationToAssociation = False
                            End If
                            objEventSignUp.State = ddState.Text
                            objEventSignUp.Suffix = txtSuffix.Text
                            objEventSignUp.Zip = txtZip.Text
                            objEventSignUp.ZipExt = txtZipExt.Text
                            ' Attendees starts at 0. It is set to 1 by a direct UPDATE below only
                            ' if the user chooses to create an attendee.
                            objEventSignUp.Attendees = 0
                            objEventSignUp.OrgProfileID = 0
                            If chkPaid.Checked = True Then
                                objEventSignUp.Paid = 1
                            Else
                                objEventSignUp.Paid = 0
                            End If
                            If chkAttended.Checked = True Then
                                objEventSignUp.Attended = 1
                            Else
                                objEventSignUp.Attended = 0
                            End If
                            If chkComp.Checked = True Then
                                objEventSignUp.Comp = 1
                            Else
                                objEventSignUp.Comp = 0
                            End If
                            If chkDoNotInvoice.Checked = True Then
                                objEventSignUp.DoNotInvoice = 1
                            Else
                                objEventSignUp.DoNotInvoice = 0
                            End If
                            ' The stored Amount is the grid's Amount cell. It is not the Price ×
                            ' Quantity + Tax sum charged to the card above.
                            objEventSignUp.Amount = CDec(dRowEvents.Cells("Amount").Value)
                            objEventSignUp.Quantity = CDec(dRowEvents.Cells("Quantity").Value)
                            If rdoOrg.Checked = True Then
                                objEventSignUp.OrgInd = 1
                            Else
                                objEventSignUp.OrgInd = 0
                            End If
                            objEventSignUp.OrgName = txtOrgName.Text
                            objEventSignUp.EventPriceID = CInt(dRowEvents.Cells("EventPriceID").Value)
                            'populate the CC fields
                            If mstr_CCCardNumber.ToLower.Contains("ccid_") = True Then
                                objEventSignUp.CCBillingAddress = mstr_CCAddress1
                                objEventSignUp.CCCardNumber = mstr_CCCardNumber
                                objEventSignUp.CCCity = mstr_CCCity
                                objEventSignUp.CCMonthExpire = CInt(mstr_CCValidThruMonth)
                                objEventSignUp.CCNameOnCard = mstr_CCNameOnCard
                                objEventSignUp.CCSecurityCode = mstr_CCSecurityCode
                                objEventSignUp.CCState = mstr_CCState
                                objEventSignUp.CCTypeOfCard = mstr_CCTypeOfCard
                                objEventSignUp.CCYearExpire = CInt(mstr_CCValidThruYear)
                                objEventSignUp.CCZip = mstr_CCZip
                            End If

                            objEventSignUp.PaymentTypeID = CInt(ddPaymentType.SelectedValue)
                            objEventSignUp.CheckNum = txtCheckNum.Text
                            objEventSignUp.SignUpDate = dteSignUpDate.Value.ToShortDateString
                            objEventSignUp.Refno = txtRefno.Text
                            objEventSignUp.Title = txtTitle.Text

                            ' Uses the ProfileID of the chosen related profile. The blank first
                            ' row added in GetProfileRelations also yields 0.
                            If Not ddRelatedProfiles.SelectedItem Is Nothing Then
                                objEventSignUp.CommunicateWithProfileID = CInt(CType(ddRelatedProfiles.SelectedItem, DataRowView)("ProfileID"))
                            Else
                                objEventSignUp.CommunicateWithProfileID = 0
                            End If
                            ' The radio buttons are checked in turn. Both pay-in-advance buttons
                            ' map to PayInAdvance. If none is checked, the reused object keeps its
                            ' earlier PaymentOption.
                            If rdoPayDoor.Checked = True Then
                                objEventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayAtDoor
                            End If
                            If rdoPayAdvance.Checked = True Then
                                objEventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayInAdvance
                            End If
                            If rdoPayAdvanceCreditCard.Checked = True Then
                                objEventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayInAdvance
                            End If
                            If rdoPayInvoice.Checked = True Then
                                objEventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayLaterSendInvoice
                            End If

                            ' EventSignUpID is read from the object right after the insert and is
                            ' used for the attendee, the invoice and the confirmation email.
                            Dim msg As String = objEventSignUp.InsertEventSignUp
                            Dim intEventSignUpID As Integer = objEventSignUp.EventSignUpID

                            lst_EventSignUpIDs.Add(intEventSignUpID)

                            MessageBox.Show(strDescr & " - Event Sign Up Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            ' The attendee question is asked once for each ticked row, so several
                            ' items can each get their own attendee.
                            Dim result2 As DialogResult = MessageBox.Show("Would you like to create an Attendee record for this individual?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                            If result2.ToString = "Yes" Then
                                'insert the attendee record
                                Dim objEventAttendee As New IG_EventAttendee

                                ' The attendee's ProfileID comes from the related profile
                                ' selection. The sign-up itself uses txtProfileID.
                                objEventAttendee.EventSignUpID = intEventSignUpID
                                objEventAttendee.EventID = CInt(txtEventID.Text)
                                objEventAttendee.Address1 = txtAddress1.Text
                                objEventAttendee.Address2 = txtAddress2.Text
                                objEventAttendee.City = txtCity.Text
                                objEventAttendee.Notes = txtComments.Text
                                objEventAttendee.DateChanged = DateTime.Now.ToString
                                objEventAttendee.DateCreated = DateTime.Now.ToString
                                objEventAttendee.Email = txtEmail.Text
                                objEventAttendee.EventID = CInt(txtEventID.Text)
                                objEventAttendee.FirstName = txtFName.Text
                                objEventAttendee.LastName = txtLName.Text
                                objEventAttendee.Phone = txtPhone.Text
                                objEventAttendee.Prefix = txtPrefix.Text
                                If Not ddRelatedProfiles.SelectedItem Is Nothing Then
                                    objEventAttendee.ProfileID = CInt(CType(ddRelatedProfiles.SelectedItem, DataRowView)("ProfileID"))
                                Else
                                    objEventAttendee.ProfileID = 0
                                End If

                                objEventAttendee.State = ddState.Text
                                objEventAttendee.Suffix = txtSuffix.Text
                                objEventAttendee.Zip = txtZip.Text
                                objEventAttendee.ZipExt = txtZipExt.Text
                                objEventAttendee.Attended = 0
                                objEventAttendee.DateChanged = DateTime.Now.ToString
                                objEventAttendee.DateCreated = DateTime.Now.ToString
                                objEventAttendee.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                objEventAttendee.OrgName = txtOrgName.Text
                                objEventAttendee.Title = txtTitle.Text

                                Dim objData As New IG_Data("")
                                ' The sign-up's Attendees count is set to 1 by direct SQL, keyed
                                ' on the ID just inserted.
                                Dim strUpdate As String = "UPDATE EventSignUps SET Attendees = 1 WHERE EventSignUpID = " & intEventSignUpID.ToString
                                objData.ExecuteUpdateCommand(strUpdate, Nothing, Nothing)

                                ' The text returned by InsertEventAttendee is shown to the user as
                                ' the message.
                                MessageBox.Show(objEventAttendee.InsertEventAttendee(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            ' Invoice and payment records are created only for a profile ID above
                            ' 0. With invoicing ticked and profile ID 0, the sign-up is saved
                            ' without an invoice.
                            If chkCreateInvoice.Checked = True And CInt(txtProfileID.Text) > 0 Then 'can't create an invoice for profile ID of 0
                                Try
                                    Dim intCommunicateWithProfileID As Integer = 0
                                    Try
                                        'If the communicate from profile ID is not 0 then find the profile ID of the sign up contact for related profiles
                                        'The related profile ID will be the same as the sign up contact profile ID if the communicate with profile is not 0.
                                        If ddRelatedProfiles.SelectedIndex > 0 Then
                                            If DsRelatedProfilesPickList1.Tables(0).Rows.Find(CInt(ddRelatedProfiles.SelectedValue)) IsNot Nothing Then
                                                intCommunicateWithProfileID = CInt(DsRelatedProfilesPickList1.Tables(0).Rows.Find(CInt(ddRelatedProfiles.SelectedValue))("ProfileID"))
                                            End If
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Dim objRevenueMgr As New WC_RevenueManager
                                    Dim lst_InvoiceSignUpIDs As New List(Of Integer)
                                    lst_InvoiceSignUpIDs.Add(intEventSignUpID)

                                    ' The first payment type entry passes False and any other
                                    ' entry passes True. This matches the tooltip rule linking
                                    ' payment records to a chosen payment type.
                                    If ddPaymentType.SelectedIndex = 0 Then
                                        objRevenueMgr.CreateEventSignUpInvoiceAndPayment(lst_InvoiceSignUpIDs, False, intInvBatchID)
                                    Else
                                        objRevenueMgr.CreateEventSignUpInvoiceAndPayment(lst_InvoiceSignUpIDs, True, intInvBatchID)
                                    End If

                                    MessageBox.Show("Invoice/Payment Records Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Catch ex As Exception
                                    ' Rethrowing sends the error to the outer catch for logging.
                                    ' Sign-ups and attendees already written for this row and
                                    ' earlier rows remain.
                                    Throw ex
                                Finally

                                End Try

                            End If
                        End If
                    Next

                    ' The confirmation is sent once for all saved sign-ups. It is sent only when
                    ' the box is ticked and the email is non-blank and contains "@".
                    If chkSendSignUpConfirmation.Checked = True Then
                        If txtEmail.Text.Trim <> "" And txtEmail.Text.Trim.Contains("@") Then
                            Dim objEvent As New IG_Event
                            objEvent.SendEventSignUpNotification(CInt(txtEventID.Text), txtOrgName.Text.Trim, txtEmail.Text.Trim, txtFName.Text.Trim, txtLName.Text.Trim, "", lst_EventSignUpIDs)
                            objEvent = Nothing
                        End If
                    End If

                    If mbol_IsDialog = False Then
                        Me.Close()
                    Else
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If

                Catch ex As Exception
                    ' Each failure in the save is recorded through IG_Error with time, user,
                    ' database, stack trace, message, inner exception and form name, and is then
                    ' shown to the user. The form stays open so the user can correct and retry.
                    Dim o_error As New IG_Error
                    o_error.ErrorDate = Date.Now.ToString
                    o_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    o_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    o_error.StackTrace = ex.StackTrace
                    o_error.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then
                        o_error.InnerException = ex.InnerException.ToString
                    End If
                    o_error.FormName = Me.Name
                    o_error.RecordError()

                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
        ' Reached after a declined prompt, a caught error or a finished save. The early Exit Sub
        ' paths reset the cursor themselves.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Setting the profile ID to "0" does not trigger profile loading, because
    ''' txtProfileID_TextChanged ignores "0".
    ''' </summary>
    Private Sub ClearForm()
        txtProfileID.Text = "0"
        txtPrefix.Text = ""
        txtFName.Text = ""
        txtLName.Text = ""
        txtSuffix.Text = ""
        txtPhone.Text = ""
        txtEmail.Text = ""
        txtExt.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtZip.Text = ""
        txtZipExt.Text = ""
        txtComments.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the profile browser in single-select lookup mode and writes the returned ID into
    ''' txtProfileID. That change triggers loading of the profile name and related profiles.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmProfiles As New frmProfilesBrowser
            frmProfiles.IsLookUpForm = True
            frmProfiles.MultipleProfilesToReturn = False
            frmProfiles.ShowDialog()

            Dim lst_ProfileIDs As ArrayList = frmProfiles.ReturnProfileIDs

            Dim strProfileID As Integer = 0
            ' The empty loop leaves the variable holding the last ID in the list. If the list is
            ' empty it stays 0, and the resulting "0" does not start a load.
            For Each strProfileID In lst_ProfileIDs

            Next
            txtProfileID.Text = strProfileID.ToString
        Catch ex As Exception
            Dim o_error As New IG_Error
            o_error.ErrorDate = Date.Now.ToString
            o_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            o_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            o_error.StackTrace = ex.StackTrace
            o_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                o_error.InnerException = ex.InnerException.ToString
            End If
            o_error.FormName = Me.Name
            o_error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only a non-blank ID other than "0" loads data. GetProfileRelations may call GetProfileName a
    ''' second time in individual mode.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        If Trim(txtProfileID.Text) <> "" And txtProfileID.Text <> "0" Then
            GetProfileName()
            GetProfileRelations()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen related profile into the contact boxes. The phone comes from WorkPhone
    ''' when PhoneDefault is "WORK" in any case, and from HomePhone otherwise. The blank placeholder
    ''' row has empty strings, so selecting it empties these boxes.
    ''' </summary>
    Private Sub ddRelatedProfiles_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRelatedProfiles.SelectedValueChanged
        Try
            If ddRelatedProfiles.SelectedValue IsNot Nothing Then
                Dim drView As DataRowView = CType(ddRelatedProfiles.SelectedItem, DataRowView)
                txtPrefix.Text = drView("Prefix").ToString
                txtFName.Text = drView("FirstName").ToString
                txtLName.Text = drView("LastName").ToString
                txtSuffix.Text = drView("Suffix").ToString
                If UCase(drView("PhoneDefault").ToString) = "WORK" Then
                    txtPhone.Text = drView("WorkPhone").ToString
                Else
                    txtPhone.Text = drView("HomePhone").ToString
                End If
                txtEmail.Text = drView("Email").ToString

                txtTitle.Text = drView("Title").ToString
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the related-profile list for the entered profile and binds it to ddRelatedProfiles
    ''' by ProfileID, showing ASF. In organisation mode it preselects the main contact. Otherwise it
    ''' selects the blank row and reloads the profile's own name.
    ''' </summary>
    Private Sub GetProfileRelations()


        Try
            Dim objData As New IG_Data("")

            'get contact list
            If DsRelatedProfilesPickList1 IsNot Nothing Then
                ' Clearing first stops rows from building up when the profile ID changes several
                ' times.
                DsRelatedProfilesPickList1.Clear()
            End If


            ' A placeholder row with ProfileID 0 is added before the query results, so it is
            ' always the first entry. It gives a "no related profile" choice that other code
            ' treats as 0 or index 0.
            Dim dr As DataRow = DsRelatedProfilesPickList1.Tables(0).NewRow
            dr("RelationID") = 0
            dr("profileID") = 0
            dr("ASF") = ""
            dr("Prefix") = ""
            dr("FirstName") = ""
            dr("MI") = ""
            dr("LastName") = ""
            dr("Suffix") = ""
            dr("WorkPhone") = ""
            dr("HomePhone") = ""
            dr("Address1") = ""
            dr("Address2") = ""
            dr("City") = ""
            dr("State") = ""
            dr("Zip") = ""
            dr("ZipExt") = ""
            dr("Email") = ""
            dr("PhoneDefault") = "WORK"
            DsRelatedProfilesPickList1.Tables(0).Rows.Add(dr)

            Dim intProfileID As Integer = CInt(txtProfileID.Text)
            Dim da As SqlDataAdapter = objData.GetDataAdapter("Select * From Profile Inner Join ProfileRelations On Profile.ProfileID = ProfileRelations.ProfileID Where RelProfileID = " & intProfileID.ToString & " Order By Profile.ASF ASC", Nothing, Nothing, CommandType.Text, Nothing)
            ' Fill appends the related profiles after the placeholder, ordered by ASF. Each
            ' related profile's own ProfileID is used as the value.
            da.Fill(DsRelatedProfilesPickList1.Tables(0))


            ddRelatedProfiles.DataSource = DsRelatedProfilesPickList1.Tables(0)
            ddRelatedProfiles.ValueMember = "ProfileID"
            ddRelatedProfiles.DisplayMember = "ASF"

            If rdoOrg.Checked Then
                Dim strSql As String = "Select ProfileRelations.RelProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Where MainContact = 1 AND ProfileRelations.ProfileID = " & intProfileID.ToString
                ' Looks up the related profile flagged as main contact for this organisation and
                ' selects it, which fills the contact boxes through SelectedValueChanged.
                Dim relProfID As Integer = CInt(objData.ExecuteScalarCommand(strSql, IG_Data.ExpectedType.NumberType, Nothing, Nothing))

                ddRelatedProfiles.SelectedValue = relProfID

                objData.Dispose()
            Else
                ' Selecting the placeholder empties the name boxes through SelectedValueChanged.
                ' GetProfileName is called afterwards to fill them again for the entered profile.
                ddRelatedProfiles.SelectedValue = 0
                GetProfileName()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether the load succeeded or threw, and leaves the form's SqlConnection1
            ' closed.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

End Class
