' Loads one invoice's payments and adjustments into their grids, fills profile details from a
' profile ID, and saves, looks up or deletes invoices on this form. The payment and adjustment
' routines read by the number in txtInvoiceNum and build the grids' picklists and cell editors
' only while their picklist table is still empty. Typing or picking a profile ID runs through the
' txtProfileID TextChanged handler, which calls GetProfileName and GetRelatedProfiles unless
' mbol_DoNotGetProfileData suppresses that for one change. Saving checks that the profile exists,
' writes the modified invoice rows, moves payments and adjustments to a changed profile ID, saves
' the grid on the visible tab and then reloads. Most database work shares SqlConnection1 and
' SqlCommand1, so each routine closes the connection before the next one opens it.
Imports Belbenix.ScreenMapping
Imports System.Data.SqlClient
Imports BelreNo
Imports TelviTo
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Xceed.Editors
Imports System.Web
Imports System.Web.HttpUtility
Imports Belbenix.ws_PaymentGateway

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

#Region " Routines for the Payments Grid Tab "

    ''' <summary>
    ''' Refreshes the payments grid for the invoice number in txtInvoiceNum. A blank box returns at
    ''' once. A non-numeric box makes CInt throw, and the Catch below logs that error and shows it.
    ''' </summary>
    Sub GetInvoicePayments()
        If Trim(txtInvoiceNum.Text) = "" Then Exit Sub

        Try

            ' The picklist and all four cell editors are set up only while the payment-type table
            ' is still empty. After the first successful load, later calls skip straight to the
            ' payments query.
            If DsPaymentTypePickList1.Tables(0).Rows.Count = 0 Then

                DsPaymentTypePickList1.Clear()
                daPaymentTypes.SelectCommand.CommandText = "Select PaymentTypeID, PaymentType From PaymentTypes Order By PaymentType ASC"
                daPaymentTypes.Fill(DsPaymentTypePickList1)

                'Populate the PaymentType dropdown in the Grid
                Dim cb As New GridComboBox
                ' The combo stores PaymentTypeID in the cell but shows the PaymentType name.
                ' DropDownList limits the user to existing types.
                dgPayments.Columns("PaymentTypeID").CellEditor = cb
                cb.DropDownStyle = ComboBoxStyle.DropDownList
                With cb
                    .DataSource = DsPaymentTypePickList1.Tables(0)
                    .ValueMember = "PaymentTypeID"
                    .DisplayMember = "PaymentType"
                End With

                'Format the ApplyDate DataTimePicker 
                Dim db1 As New GridDateTimePicker
                dgPayments.Columns("ApplyDate").CellEditor = db1
                db1.Format = DateTimePickerFormat.Short

                'Format the PaymentDate DataTimePicker 
                Dim db2 As New GridDateTimePicker
                dgPayments.Columns("PaymentDate").CellEditor = db2
                db2.Format = DateTimePickerFormat.Short

                'Add the items to the PaymentSource dropdown in the Grid *************
                Dim cbPaymentSource As New GridComboBox
                dgPayments.Columns("PaymentSource").CellEditor = cbPaymentSource
                ' DropDown style, unlike the payment-type combo, lets the user type a source that
                ' is not in the list.
                cbPaymentSource.DropDownStyle = ComboBoxStyle.DropDown
                ' The blank first item lets a payment have no source. This matches the
                ' ISNULL(PaymentSource, '') in the query below, which turns NULL sources into the
                ' same empty value.
                cbPaymentSource.Items.Add("")

                SqlCommand1.CommandText = "Select PaymentSource From PaymentSource Order By PaymentSource ASC"
                ' The connection is opened by hand here because a reader needs an open connection.
                ' If the read loop throws, the Finally closes the connection.
                SqlConnection1.Open()
                Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
                While dr.Read
                    cbPaymentSource.Items.Add(dr.GetString(0))

                End While
                dr.Close()
                SqlConnection1.Close()
            End If


            'GET PAYMENTS *************************************
            Dim StrSQL_Payments As String = ""

            ' The SELECT is written as an XML literal so it can span lines, and x.Value yields
            ' only its text. Each CASE column keeps the card detail stored on the payment when it
            ' is non-empty; otherwise it falls back to the first CC_ContactInfo row whose
            ' CC_TransactionID, prefixed with 'ccid_', equals CC_CreditCardNum. A NULL stored
            ' value fails the != '' test and also falls back. For example, a payment with
            ' CC_CreditCardNum 'ccid_57' and a blank CC_BillingCity shows City from contact row
            ' 57.
            Dim x As XElement = <xml>
                                                               Select PaymentTypes.PaymentType As PaymentTypeDisplay
, InvoicePayments.PaymentID
, InvoicePayments.PaymentHeaderID
, InvoicePayments.InvoiceNumber
, InvoicePayments.InvoiceLineItemID
, InvoicePayments.AppliedFromUnappliedPaymentID
, InvoicePayments.ProfileID
, InvoicePayments.PaymentDate
, InvoicePayments.ApplyDate
, InvoicePayments.PaymentTypeID
, InvoicePayments.PaymentType
, InvoicePayments.Amount
, InvoicePayments.Refno
, InvoicePayments.CheckNum
, InvoicePayments.Notes
, InvoicePayments.DateCreated
, InvoicePayments.DateChanged
, InvoicePayments.ChangedBy
, InvoicePayments.Posted
, InvoicePayments.DatePosted
, InvoicePayments.Batch_Creation
, InvoicePayments.Batch_Posting
, PaymentSource = ISNULL(InvoicePayments.PaymentSource, '')
, InvoicePayments.CC_CreditCardNum
, InvoicePayments.CC_ValidThrough
, CC_NameOnCard = CASE WHEN InvoicePayments.CC_NameOnCard != '' THEN ISNULL(InvoicePayments.CC_NameOnCard, '') ELSE IsNull(CC_Contact.Name, '') END 
, CC_BillingAddress1 = CASE WHEN InvoicePayments.CC_BillingAddress1 != '' THEN ISNULL(InvoicePayments.CC_BillingAddress1, '') ELSE IsNull(CC_Contact.Address1, '') END
, CC_BillingAddress2 = CASE WHEN InvoicePayments.CC_BillingAddress2 != '' THEN ISNULL(InvoicePayments.CC_BillingAddress2, '') ELSE IsNull(CC_Contact.Address2, '') END 
, CC_BillingCity = CASE WHEN InvoicePayments.CC_BillingCity != '' THEN ISNULL(InvoicePayments.CC_BillingCity, '') ELSE IsNull(CC_Contact.City, '') END 
, CC_BillingState = CASE WHEN InvoicePayments.CC_BillingState != '' THEN ISNULL(InvoicePayments.CC_BillingState, '') ELSE IsNull(CC_Contact.State, '') END  
, CC_BillingZip = CASE WHEN InvoicePayments.CC_BillingZip != '' THEN ISNULL(InvoicePayments.CC_BillingZip, '') ELSE IsNull(CC_Contact.Zip, '') END 
, CC_BillingZipExt = CASE WHEN InvoicePayments.CC_BillingZipExt != '' THEN ISNULL(InvoicePayments.CC_BillingZipExt, '') ELSE IsNull(CC_Contact.ZipExt, '') END 
, InvoicePayments.CC_PIN
, CC_PhoneNum = IsNull(InvoicePayments.CC_PhoneNum, IsNull(CC_Contact.Phone, ''))
, InvoicePayments.PostedBy 
From InvoicePayments
Left Outer Join PaymentTypes ON InvoicePayments.PaymentTypeID = PaymentTypes.PaymentTypeID 
Outer Apply (Select Top 1 CC_ContactInfo.Name, CC_ContactInfo.Address1, CC_ContactInfo.Address2, CC_ContactInfo.City, CC_ContactInfo.State, CC_ContactInfo.Zip, CC_ContactInfo.ZipExt, CC_ContactInfo.Country, CC_ContactInfo.Phone From CC_ContactInfo Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(CC_ContactInfo.CC_TransactionID as nvarchar(20))) As CC_Contact 
                                                       </xml>
            ' The WHERE clause is appended after the XML text. CInt normalizes the box, so "0042"
            ' is queried as 42.
            StrSQL_Payments += x.Value & " Where InvoicePayments.InvoiceNumber = " & CInt(txtInvoiceNum.Text).ToString
            ' Clearing before Fill stops rows of a previously shown invoice from staying beside
            ' the new ones.
            DsInvoicePayments1.Clear()
            daInvoicePayments.SelectCommand.CommandText = StrSQL_Payments
            daInvoicePayments.Fill(DsInvoicePayments1)
            '*************************************************************************
        Catch exExceptionName As Exception
            ' Records the failure through IG_Error with the user, database, stack trace and form
            ' name. The routine then shows the base exception's full text, so the caller never
            ' sees this exception.
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = exExceptionName.StackTrace
            myError.ErrorMessage = exExceptionName.Message
            If exExceptionName.InnerException IsNot Nothing Then myError.InnerException = exExceptionName.InnerException.ToString
            myError.FormName = Me.Name
            myError.RecordError()

            Dim error_messageBad As String = exExceptionName.GetBaseException.ToString
            MessageBox.Show(exExceptionName.GetBaseException.ToString, "Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Covers failures between Open and Close above, so the shared connection is not left
            ' open for the next routine's Open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the adjustments grid for the invoice in txtInvoiceNum. The rows are filled into
    ''' the "Adjustments" table before the picklist setup. No Finally is needed because only data
    ''' adapters run here, and a data adapter opens and closes a closed connection itself.
    ''' </summary>
    Sub GetAdjustments()
        If Trim(txtInvoiceNum.Text) = "" Then Exit Sub

        Try

            'Get Adjustment Items
            DsAdjustments1.Clear()
            daAdjustments.SelectCommand.CommandText = " Select AdjustmentType.AdjustmentType as AdjustmentTypeDisplay, Adjustments.* From Adjustments left Outer Join AdjustmentType ON Adjustments.AdjustmentTypeID = AdjustmentType.AdjustmentTypeID " _
            & " Where InvoiceNum = " & CInt(txtInvoiceNum.Text).ToString
            daAdjustments.Fill(DsAdjustments1, "Adjustments")

            ' As with payments, the type picklist and grid editors are built only on the first
            ' call, while the picklist table is empty.
            If DsAdjustmentTypePickList1.Tables(0).Rows.Count = 0 Then

                    DsAdjustmentTypePickList1.Clear()
                    daAdjustmentTypes.SelectCommand.CommandText = "Select AdjustmentTypeID, AdjustmentType From AdjustmentType Order By AdjustmentType ASC"
                    daAdjustmentTypes.Fill(DsAdjustmentTypePickList1)

                    'Populate the AdjustmentType dropdown in the Grid
                    Dim cb As New GridComboBox
                    dgAdjustments.Columns("AdjustmentTypeID").CellEditor = cb
                    cb.DropDownStyle = ComboBoxStyle.DropDownList
                    With cb
                        .DataSource = DsAdjustmentTypePickList1.Tables(0)
                        .ValueMember = "AdjustmentTypeID"
                        .DisplayMember = "AdjustmentType"
                    End With

                    'Format the ApplyDate DataTimePicker 
                    Dim db1 As New GridDateTimePicker
                    dgPayments.Columns("ApplyDate").CellEditor = db1
                    db1.Format = DateTimePickerFormat.Short

                    'Format the AdjustmentDate DataTimePicker 
                    Dim db2 As New GridDateTimePicker
                    dgAdjustments.Columns("AdjustmentDate").CellEditor = db2
                    db2.Format = DateTimePickerFormat.Short


            End If

        Catch exExceptionName As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = exExceptionName.StackTrace
            myError.ErrorMessage = exExceptionName.Message
            If exExceptionName.InnerException IsNot Nothing Then myError.InnerException = exExceptionName.InnerException.ToString
            myError.FormName = Me.Name
            myError.RecordError()

            MessageBox.Show(exExceptionName.GetBaseException.ToString, "Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Saves the bound invoice and then refreshes the form. Passing False for ShowDialog skips the
    ''' Yes/No prompt and saves straight away.
    ''' </summary>
    Sub UpdateInvoiceTable(Optional ByVal ShowDialog As Boolean = True)

        'Check the Validity of the ProfileID ******************************************************
        Dim g As New IG_Profile
        ' This check sits outside the Try, so a blank or non-numeric profile ID makes CType throw
        ' to the caller instead of being logged here.
        If g.IsProfileIDInDatabase(CType(txtProfileID.Text, Integer)) = False Then
            MessageBox.Show("Profile ID is not valid.  Please enter a valid Profile ID.", "Warning",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        g = Nothing
        'END Check the Validity of the ProfileID **************************************************
        Dim rowCount As Integer = 0
        Try
            If ShowDialog Then
                Dim myMessageBoxResult As String
                myMessageBoxResult = MessageBox.Show("Are you sure you want to save the Invoice?", "Message",
                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString
                Select Case myMessageBoxResult
                    Case "Yes"
                        ' Both a Yes answer and a call without the prompt reach the same save code
                        ' at SaveRecord; No leaves without saving anything.
                        GoTo SaveRecord
                    Case "No"
                        Exit Sub
                End Select
            End If
SaveRecord:
            Dim dtDirtyRecords = New DataTable

            ' Clone copies only the Invoice table's schema. dtDirtyRecords therefore holds just
            ' the rows imported below, and daInvoice.Update sends only those.
            dtDirtyRecords = DsInvoice1.Tables("Invoice").Clone()

            ' Pushes values still being edited in bound controls into the current row. Without it,
            ' the last typed change would not show up in HasChanges.
            Me.BindingContext(DsInvoice1, "Invoice").EndCurrentEdit()

            If DsInvoice1.HasChanges() Then
                rowCount = DsInvoice1.Tables("Invoice").GetChanges.Rows.Count

                'Update the DateChanged and ChangedBy Fields
                Dim myIGData As New IG_Data
                Dim myLine As System.Data.DataRow
                For Each myLine In DsInvoice1.Tables("Invoice").Rows
                    ' Only Modified rows are stamped and copied, so only they reach the Update
                    ' below.
                    If myLine.RowState = DataRowState.Modified Then
                        myLine.BeginEdit()
                        myLine("DateChanged") = DateTime.Now.ToString
                        myLine("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                        ' A NULL CommunicateWithProfileID is stored as 0, the same ID that
                        ' GetRelatedProfiles uses for its "None" entry.
                        If Not myLine("CommunicateWithProfileID").GetType Is GetType(System.DBNull) Then
                            If CType(myLine("CommunicateWithProfileID"), Integer) > 0 Then
                            End If
                        Else
                            myLine("CommunicateWithProfileID") = 0
                        End If
                        myLine.EndEdit()
                        ' ImportRow keeps the row's state and its original values, so the copy
                        ' stays Modified and the adapter sends an UPDATE for it.
                        dtDirtyRecords.ImportRow(myLine)
                    End If
                Next
                myIGData.Dispose()

                Dim myIGAudit As New IG_Audit
                ' GetChanges runs after the stamping loop, so the audit records include the new
                ' DateChanged and ChangedBy values.
                If myIGAudit.AuditInvoice Then myIGAudit.CreateAuditRecordsForUpdate(DsInvoice1.Tables("Invoice").GetChanges(), "InvoiceNum", "Invoice", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False)
            End If

            ' Update is given the copy, not DsInvoice1's table, so the rows in DsInvoice1 keep
            ' their Original version. The profile-change loop below reads that Original version.
            ' With no changes, dtDirtyRecords is empty and nothing is sent.
            daInvoice.Update(dtDirtyRecords)

            'Update the Profile on all Payments and Adjustments that also have the changed ProfileID
            '*************************************************************************************
            Dim myIGInvoicePayments As New IG_InvoicePayment
            Dim myIGAdjustment As New IG_Adjustment
            Dim myLine2 As System.Data.DataRow
            ' Each saved copy is matched to its source row by InvoiceNum, and the new ProfileID is
            ' compared with that row's Original value. For example, invoice 1001 moved from
            ' profile 12 to 15 compares 15 with 12, so its payments and adjustments are updated to
            ' the new profile.
            For Each myLine2 In dtDirtyRecords.Rows
                For Each myLine As System.Data.DataRow In DsInvoice1.Tables("Invoice").Rows
                    If CType(myLine2("InvoiceNum"), Integer) = CType(myLine("InvoiceNum"), Integer) Then
                        If Not CType(myLine2("ProfileID"), Integer) = CType(myLine("ProfileID", DataRowVersion.Original), Integer) Then
                            myIGInvoicePayments.UpdateInvoicePaymentsProfileID(myLine2)
                            myIGAdjustment.UpdateAdjustmentsProfileID(myLine2)
                        End If
                    End If
                Next
            Next
            myIGInvoicePayments.Dispose()
            myIGAdjustment.Dispose()
            '*************************************************************************************

            'Update all changes on whatever grid is visible
            '*************************************************************************************
            Select Case TabControl1.SelectedTab.Text
                ' The grid to save is chosen by the selected tab's caption text, so a caption that
                ' does not match any of these strings saves no grid.
                Case "Invoice Line Items"
                    SaveLineItemChanges(False)
                Case "Invoice Payments"
                    SavePaymentChanges(False)
                Case "Adjustments"
                    SaveAdjustmentChanges(False)
                Case Else
            End Select
            '*************************************************************************************

            GetInvoices()

            ' Reloading after the save makes the datasets show what the database now holds, with
            ' fresh row states.
            GetInvoiceChildRecords()

            MessageBox.Show("Invoice Saved", "Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch exExceptionName As Exception
            ' Logs the error like the other routines, but shows only the message text, with an
            ' Information icon.
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = exExceptionName.StackTrace
            myError.ErrorMessage = exExceptionName.Message
            If exExceptionName.InnerException IsNot Nothing Then myError.InnerException = exExceptionName.InnerException.ToString
            myError.FormName = Me.Name
            myError.RecordError()

            MessageBox.Show(exExceptionName.Message, "Error",
                             MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloading after a failure drops the in-memory edits, including the DateChanged and
            ' ChangedBy stamps made above.
            GetInvoices()
            GetInvoiceChildRecords()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the profile browser modally for a single profile. The first returned ID is written
    ''' into txtProfileID, and that box's TextChanged handler then loads the profile's details. An
    ''' empty list leaves the box unchanged.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmBrowser As New frmProfilesBrowser
        frmBrowser.IsLookUpForm = True
        frmBrowser.MultipleProfilesToReturn = False
        frmBrowser.ShowDialog()

        'Look up the ProfileID and determine if the existing record should be loaded.
        '*****************************************************************************
        Dim alist As ArrayList = frmBrowser.ReturnProfileIDs

        Dim objItem As Object = New Object

        ' Exits after the first item, so extra returned IDs are ignored.
        For Each objItem In alist
            txtProfileID.Text = objItem.ToString
            Exit For
        Next
        '*****************************************************************************
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Once the initial load is complete, fills the profile name and the bill-to and service
    ''' addresses. It reads the profile's billing-default address and falls back to the address
    ''' columns on the Profile row. Before that point, only the name is set, through GetProfileASF,
    ''' and the address boxes are left as they are.
    ''' </summary>
    Private Sub GetProfileName()
        If mbol_InitialLoadComplete Then
            Try
                ' The shared connection is closed first because opening a SqlConnection that is
                ' already open throws.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

                Dim dr As SqlDataReader
                Dim x As Integer = 0
                SqlCommand1.CommandText = "Select ASF, ReportName, ProfileAddress.* from Profile Inner Join ProfileAddress On Profile.ProfileID = ProfileAddress.ProfileID Inner Join AddressType On profileAddress.AddressTypeID = AddressType.AddressTypeID Where BillingDefault = 1 And Profile.ProfileID = " & CInt(txtProfileID.Text).ToString
                SqlConnection1.Open()
                dr = SqlCommand1.ExecuteReader
                ' If several billing-default addresses match, each row overwrites the boxes and
                ' the last one read wins. x counts the rows so the fallback query below runs only
                ' when none matched.
                While dr.Read
                    x = x + 1
                    txtProfileName.Text = dr("ASF").ToString
                    txtBTName.Text = dr("ReportName").ToString
                    txtBTAddress1.Text = dr("Address1").ToString
                    txtBTAddress2.Text = dr("Address2").ToString
                    txtBTCity.Text = dr("City").ToString
                    txtBTState.Text = dr("State").ToString
                    txtBTZip.Text = dr("Zip").ToString
                    txtBTZipExt.Text = dr("ZipExt").ToString
                    'Set Service Address ***********************************************************************
                    txtSTName.Text = dr("ReportName").ToString
                    txtSTAddress1.Text = dr("Address1").ToString
                    txtSTAddress2.Text = dr("Address2").ToString
                    txtSTCity.Text = dr("City").ToString
                    txtSTState.Text = dr("State").ToString
                    txtSTZip.Text = dr("Zip").ToString
                    txtSTZipExt.Text = dr("ZipExt").ToString
                    'END Set Service Address *******************************************************************
                End While
                dr.Close()
                SqlConnection1.Close()

                ' No billing-default address was found, so the address columns come from the
                ' Profile row itself. If that query also returns no row, the boxes keep their
                ' previous text.
                If x = 0 Then
                    SqlCommand1.CommandText = "Select ASF, ReportName, Address1, Address2, City, State, Zip, ZipExt from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString
                    SqlConnection1.Open()
                    dr = SqlCommand1.ExecuteReader
                    While dr.Read
                        txtProfileName.Text = dr("ASF").ToString
                        txtBTName.Text = dr("ReportName").ToString
                        txtBTAddress1.Text = dr("Address1").ToString
                        txtBTAddress2.Text = dr("Address2").ToString
                        txtBTCity.Text = dr("City").ToString
                        txtBTState.Text = dr("State").ToString
                        txtBTZip.Text = dr("Zip").ToString
                        txtBTZipExt.Text = dr("ZipExt").ToString
                        'Set Service Address
                        txtSTName.Text = dr("ReportName").ToString
                        txtSTAddress1.Text = dr("Address1").ToString
                        txtSTAddress2.Text = dr("Address2").ToString
                        txtSTCity.Text = dr("City").ToString
                        txtSTState.Text = dr("State").ToString
                        txtSTZip.Text = dr("Zip").ToString
                        txtSTZipExt.Text = dr("ZipExt").ToString
                        'END Set Service Address
                    End While
                    dr.Close()
                    SqlConnection1.Close()
                End If


            Catch EX As Exception
                ' Errors go to the caller, and the Finally below still closes the connection
                ' first.
                Throw EX
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End Try
        Else
            Try
                txtProfileName.Text = GetProfileASF(CType(txtProfileID.Text, Integer))
            Catch ex As Exception
                Throw ex
            Finally

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Returns the ASF value for a profile, preferring the billing-default address join and falling
    ''' back to the Profile row. If several rows match, the last one read wins.
    ''' </summary>
    Private Function GetProfileASF(ByVal intProfileID As Integer) As String
        ' This empty default is returned when neither query finds the profile.
        GetProfileASF = ""
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            Dim x As Integer = 0
            Dim dr As SqlDataReader
            SqlCommand1.CommandText = "Select ASF From Profile Inner Join ProfileAddress On Profile.ProfileID = ProfileAddress.ProfileID Inner Join AddressType On profileAddress.AddressTypeID = AddressType.AddressTypeID Where BillingDefault = 1 And Profile.ProfileID = " & intProfileID.ToString
            SqlConnection1.Open()
            dr = SqlCommand1.ExecuteReader
            While dr.Read
                x = x + 1
                GetProfileASF = dr("ASF").ToString
            End While
            dr.Close()
            SqlConnection1.Close()

            ' Runs only when the join found no billing-default address for this profile.
            If x = 0 Then
                SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = " & intProfileID.ToString
                SqlConnection1.Open()
                dr = SqlCommand1.ExecuteReader
                While dr.Read
                    GetProfileASF = dr("ASF").ToString
                End While
                dr.Close()
                SqlConnection1.Close()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Switching tabs reloads the child records. The flag stops this from running while the form is
    ''' still setting up.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If mbol_InitialLoadComplete Then GetInvoiceChildRecords()
    End Sub

#Region "Account Number masking on the form"
    ''' <summary>
    ''' Blocks every printable character that is not a digit, while control keys such as Backspace
    ''' still pass. Pasted text does not raise KeyPress, so TextChanged checks the text again.
    ''' </summary>
    Private Sub txtProfileID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProfileID.KeyPress
        'txtProfileID Numeric Only. No Decimal, Negative
        If WC_TextUtilities.IsOnlyNumericCharacters(e.KeyChar.ToString) = False Then
            If Char.IsControl(e.KeyChar) = False Then e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Normally runs the full profile lookup. When mbol_DoNotGetProfileData is set, only the name
    ''' is refreshed.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        If mbol_DoNotGetProfileData = False Then
            If txtProfileID.Text <> "" Then
                ' Text that is not all digits, such as pasted text, skips both lookups.
                If WC_TextUtilities.IsOnlyNumericCharacters(txtProfileID.Text) Then
                    GetProfileName()
                    GetRelatedProfiles()
                Else
                End If
            End If
        Else
            If txtProfileID.Text <> "" Then
                ' This branch does not check for digits, so non-numeric text makes CType throw
                ' here.
                txtProfileName.Text = GetProfileASF(CType(txtProfileID.Text, Integer))
            End If
        End If
        ' Resetting the flag means it suppresses only one text change.
        mbol_DoNotGetProfileData = False
    End Sub
    Private Sub txtProfileID_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.Leave
    End Sub
#End Region

    ''' <summary>
    ''' Builds the ddAttention list: a "None" row with ID 0, then the related profiles, then selects
    ''' the invoice's stored CommunicateWithProfileID.
    ''' </summary>
    Private Sub GetRelatedProfiles()
        Try
            'Default the list with "None" in order to default the Related profile  to None
            '********************************************************************************
            Dim dt As DataTable = New DataTable
            Dim dc As DataColumn = New DataColumn("ReportName", GetType(System.String))
            Dim dc2 As DataColumn = New DataColumn("ProfileID", GetType(System.Int32))
            dt.Columns.Add(dc)
            dt.Columns.Add(dc2)
            Dim dr As System.Data.DataRow = dt.NewRow
            dr(0) = "None"
            ' The string "0" is converted to the Int32 type of the ProfileID column.
            dr(1) = "0"
            dt.Rows.Add(dr)

            Dim LinkedTransID As Integer = 0
            If Me.DsInvoice1.Tables(0).Rows.Count > 0 Then
                ' Reads the linked profile from the currently bound invoice row. A DBNull there
                ' makes CType throw, and that error is passed on to the caller.
                LinkedTransID = CType(DsInvoice1.Tables(0).Rows(Me.BindingContext(DsInvoice1, "Invoice").Position)("CommunicateWithProfileID"), Integer)
            End If
            '********************************************************************************

            'Append to this default list the Related Profiles
            '********************************************************************************
            If txtProfileID.Text <> "" And txtProfileID.Text <> "0" Then
                ' Skipped when the profile ID is blank or 0, which leaves only "None" in the list.
                Dim myIGData As New IG_Data
                ' The first half finds profiles related to this one, and the second adds the
                ' linked profile itself. UNION drops a profile that appears in both halves. Fill
                ' appends the sorted rows after the existing "None" row, so "None" stays first.
                myIGData.GetDataAdapter("Select Profile.ReportName, Profile.ProfileID, Profile.ASF From ProfileRelations Inner Join Profile ON ProfileRelations.ProfileID = Profile.ProfileID Where ProfileRelations.RelProfileID = " & CInt(txtProfileID.Text).ToString & " UNION SELECT Profile.ReportName, Profile.ProfileID, Profile.ASF FROM Profile WHERE profile.profileid = " & LinkedTransID & " Order By ASF ASC", Nothing).Fill(dt)
                myIGData.Dispose()
            End If

            ddAttention.DataSource = dt
            ddAttention.DisplayMember = "ReportName"
            ddAttention.ValueMember = "ProfileID"
            ddAttention.SelectedValue = LinkedTransID
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new invoice. Clearing the datasets empties every grid.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        ClearControls()
        mobj_InvoicesEditMode = EnumInvoicesEditMode.NewInvoice
        txtInvoiceNum.Visible = False
        Label5.Visible = False
        ' A numeric "0" lets later CInt and CType conversions of this hidden box succeed while the
        ' invoice has no number yet.
        txtInvoiceNum.Text = "0"

        'Disable all tabs other than the first (Invoice Information)
        TabPage2.Enabled = False
        ' The disabled tab pages stay unusable until the form is reset or reloaded elsewhere.
        TabPage4.Enabled = False

        'Clear the DataGrids
        DsInvoice1.Clear()
        DsInvoiceLineItem1.Clear()
        DsInvoicePayments1.Clear()
        DsAdjustments1.Clear()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the invoice browser as a maximized MDI child of this form's parent, unless FormOpener
    ''' reports that one is already open.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor

        Dim myFormOpener As New FormOpener
        If myFormOpener.IsFormAlreadyOpened("frmInvoiceBrowser", Me) Then
            'Do nothing
        Else
            Dim frmBrowser As New frmInvoiceBrowser
            frmBrowser.MdiParent = Me.MdiParent
            frmBrowser.Focus()
            frmBrowser.WindowState = FormWindowState.Maximized

            frmBrowser.ShowInSelvaTix()
        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Both answers end at DoNotSave, which only restores the cursor; Yes deletes the invoice
    ''' first.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim strMessage As String
        strMessage = MessageBox.Show("Are you sure you want to delete this Invoice?", "Message",
                MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        Select Case strMessage
            Case "Yes"
                DeleteInvoice()
            Case "No"
                GoTo DoNotSave
        End Select

DoNotSave:
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes the current invoice inside one transaction on the shared connection. On success it
    ''' commits, shows the message that IG_Invoice returned and reloads. On failure it logs the
    ''' error and rolls back.
    ''' </summary>
    Private Sub DeleteInvoice()

        ' Open is outside the Try, so a failed open goes up to cmdDelete_Click without being
        ' logged.
        SqlConnection1.Open()
        ' ReadUncommitted lets reads inside this transaction see other sessions' uncommitted
        ' changes.
        Dim tx As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            Dim myInvoice As New IG_Invoice
            myInvoice.InvoiceNumber = CType(txtInvoiceNum.Text, Integer)

            Dim ErrorMessage As String
            ErrorMessage = myInvoice.DeleteInvoice(SqlConnection1, tx)



            tx.Commit()
            ' The message shown is whatever text IG_Invoice.DeleteInvoice returned, displayed
            ' after the commit.
            MessageBox.Show(ErrorMessage, "Message",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            GetInvoices()
            GetInvoiceChildRecords()
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then myError.InnerException = ex.InnerException.ToString
            myError.FormName = Me.Name
            myError.RecordError()

            ' Rollback is handled by IG_SQLTransaction, which also receives the exception.
            IG_SQLTransaction.RollBackTransaction(tx, ex)

        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

End Class
