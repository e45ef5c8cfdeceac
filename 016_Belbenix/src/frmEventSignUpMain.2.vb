' Lets a user browse, edit, save and delete event sign-up records, and links each record to a
' profile, related profiles and invoices. GetSetUp runs on load and fills the pick lists. It then
' loads sign-ups with the query held in SQL and sets the invoice links and card-field editability
' for the current row. Many methods read DsEventSignUp1.Tables(0) at bsEventSignUp.Position, so
' that position is also used as a table row index. Profile lookups fire from txtProfileID only
' after mbol_InitialLoadFinished is set. Hidden text boxes and radio buttons mirror each other for
' the organization flag and the payment option.
Imports System
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Web.HttpUtility
Imports BelreNo


Partial Public Class frmEventSignUpMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Query text that GetEventSignUps runs to fill the EventSignUps table. Load runs it through
    ''' GetSetUp, so it needs its value before the form is shown.
    ''' </summary>
    Public Property SQL As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            mstr_SQL = value
        End Set
    End Property

    ''' <summary>
    ''' Filters the event price pick list in GetEventItems, so it must be set before Load for the
    ''' list to hold this event's items.
    ''' </summary>
    Public Property EventID As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
        End Set
    End Property

    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(value As Double)
            mdbl_Amount = value
        End Set
    End Property

    ''' <summary>
    ''' This and the card properties below only get and set their backing fields. The methods in
    ''' this class read card data from bound controls and from the CC_CardNumber column instead.
    ''' </summary>
    Public Property CCNameOnCard As String
        Get
            Return mstr_CCNameOnCard
        End Get
        Set(value As String)
            mstr_CCNameOnCard = value
        End Set
    End Property

    Public Property CCAddress1 As String
        Get
            Return mstr_CCAddress1
        End Get
        Set(value As String)
            mstr_CCAddress1 = value
        End Set
    End Property

    Public Property CCCity As String
        Get
            Return mstr_CCCity
        End Get
        Set(value As String)
            mstr_CCCity = value
        End Set
    End Property

    Public Property CCState As String
        Get
            Return mstr_CCState
        End Get
        Set(value As String)
            mstr_CCState = value
        End Set
    End Property

    Public Property CCZip As String
        Get
            Return mstr_CCZip
        End Get
        Set(value As String)
            mstr_CCZip = value
        End Set
    End Property

    Public Property CCCardNumber As String
        Get
            Return mstr_CCCardNumber
        End Get
        Set(value As String)
            mstr_CCCardNumber = value
        End Set
    End Property

    Public Property CCSecurityCode As String
        Get
            Return mstr_CCSecurityCode
        End Get
        Set(value As String)
            mstr_CCSecurityCode = value
        End Set
    End Property

    Public Property CCValidThruMonth As String
        Get
            Return mstr_CCValidThruMonth
        End Get
        Set(value As String)
            mstr_CCValidThruMonth = value
        End Set
    End Property

    Public Property CCValidThruYear As String
        Get
            Return mstr_CCValidThruYear
        End Get
        Set(value As String)
            mstr_CCValidThruYear = value
        End Set
    End Property

    Public Property CCTypeOfCard As String
        Get
            Return mstr_CCTypeOfCard
        End Get
        Set(value As String)
            mstr_CCTypeOfCard = value
        End Set
    End Property

    ''' <summary>
    ''' All first-time work, including data loading and control state, happens in GetSetUp.
    ''' </summary>
    Private Sub frmEventSignUpInsert_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Looks through the application's open forms by Name and asks each frmEventsMain to reload its
    ''' child records, so that list reflects saves and deletes made here. Only after that is this
    ''' form disposed.
    ''' </summary>
    Private Sub frmEventSignUpInsert_Close(sender As Object, e As System.EventArgs) Handles Me.Closed

        'Find the instance of the Event form and Repopulate the Children records
        For Each frmOpen As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If frmOpen.Name = "frmEventsMain" Then
                CType(frmOpen, frmEventsMain).GetEventChildRecords()
            End If
        Next

        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Order matters here. Defaults are applied first, and the event item, payment type and state
    ''' lists are filled before the sign-up rows, so bound drop-downs have their lists when the rows
    ''' bind. The profile and card-field steps read the current row, so they run after
    ''' GetEventSignUps.
    ''' </summary>
    Private Sub GetSetUp()
        'fill in blank line and other data at the top of the form
        Dim lobj_FormSetUp As FormSetUp = New FormSetUp()
        lobj_FormSetUp.ApplyDefaults(Me)
        GetEventItems()
        GetPaymentTypes()

        Dim lobj_States As CALLANIXStateList = New CALLANIXStateList()
        lobj_States.PopulateDropDownListWithStates(Me.ddState)
        lobj_States = Nothing

        GetEventSignUps()

        GetEventSignUpChildRecords()

        ' A blank ID or "0" means no profile. CLng turns the text into a number before it goes
        ' into the query, so text that is not numeric throws here and never reaches the database.
        If Trim(txtProfileID.Text) <> "" And txtProfileID.Text <> "0" Then
            Dim lobj_Data As IG_Data = New IG_Data
            ' Only the ASF column of the matching profile is shown. The scalar result is turned
            ' into text for the name box.
            txtProfileName.Text = lobj_Data.ExecuteScalarCommand("Select ASF from Profile Where ProfileID = " + CLng(txtProfileID.Text).ToString, IG_Data.ExpectedType.StringType).ToString
            lobj_Data.Dispose()

            ' Fills the related-profile list and selects the row's CommunicateWithProfileID, which
            ' also copies that contact's details into the text boxes.
            GetProfileRelations()
        Else
            txtProfileName.Text = "NO ASSOCIATED PROFILE"
        End If

        'This checks to see if the EventSignUp record has been created the CC Payment record
        'if the CC Payment record has been created on a read-only UI will be loaded
        'if the CC Payment record has not been created a regular UI will be loaded
        CheckForCCPaymentToMakeCCUIReadOnly()

        'create tooltips here.
        ToolTip1.SetToolTip(Me.lnkCreateInvoice, "Payment Records are only created when a valid Payment Type has been selected")
        ToolTip1.SetToolTip(Me.txtCCCreditCardNum, "Whne editing the credit card number enter the actual credit card number.  The data will be encrypted as soon as you click the save button.")

        ' Set last, so that txtProfileID_TextChanged ignores the text changes made by data binding
        ' during setup. Without this, profile lookups would repeat while the form loads.
        mbol_InitialLoadFinished = True
    End Sub


    ''' <summary>
    ''' Fills two things: the bound payment type pick list, with a blank entry of ID 0 first, and
    ''' mdt_PaymentTypes with every column of PaymentTypes. Errors are rethrown to the caller, and
    ''' the Finally block closes SqlConnection1 if it was left open.
    ''' </summary>
    Private Sub GetPaymentTypes()
        Try
            DsPaymentTypePickList1.Clear()
            Dim ldr_Row As DataRow
            ' The blank row is added before Fill, and Fill appends to the cleared table. So index
            ' 0 is the empty choice with ID 0, and the real types follow in alphabetical order.
            ldr_Row = DsPaymentTypePickList1.Tables(0).NewRow()
            ldr_Row("PaymentType") = ""
            ldr_Row("PaymentTypeID") = 0
            DsPaymentTypePickList1.Tables(0).Rows.Add(ldr_Row)
            daPaymentType.SelectCommand.CommandText = "Select PaymentType, PaymentTypeID From PaymentTypes Order By PaymentType ASC"
            daPaymentType.Fill(DsPaymentTypePickList1)

            mdt_PaymentTypes.Clear()
            Dim lobj_Data As IG_Data = New IG_Data
            Dim lda_Data As SqlDataAdapter = lobj_Data.GetDataAdapter("Select * From PaymentTypes")
            lda_Data.Fill(mdt_PaymentTypes)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw (ex)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdDone_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moving the binding source changes which sign-up row every bound control shows.
    ''' </summary>
    Private Sub cmdNext_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext.Click
        bsEventSignUp.Position += 1
    End Sub

    Private Sub cmdPrevious_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrevious.Click
        bsEventSignUp.Position -= 1
    End Sub

    Private Sub cmdFirst_Click(sender As System.Object, e As System.EventArgs) Handles cmdFirst.Click
        bsEventSignUp.Position = 0
    End Sub

    Private Sub cmdLast_Click(sender As System.Object, e As System.EventArgs) Handles cmdLast.Click
        ' Guarded because an empty table would give a target position of -1.
        If DsEventSignUp1.Tables("EventSignUps").Rows.Count > 0 Then
            bsEventSignUp.Position = DsEventSignUp1.Tables("EventSignUps").Rows.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Uses the sign-up ID bound into txtEventSignUpID to ask IG_EventSignUp whether an invoice
    ''' exists. It then enables exactly one of the two invoice links: View when an invoice exists,
    ''' Create when it does not. A blank ID skips all of this. Any exception is swallowed, so on
    ''' failure both links keep their previous state, for example when the ID text cannot go through
    ''' CInt.
    ''' </summary>
    Private Sub GetEventSignUpChildRecords()

        Try

            If txtEventSignUpID.Text <> "" Then
                Dim lobj_EventSignUp As IG_EventSignUp = New IG_EventSignUp

                'Enabled the View Invoice Link and Disable the Create Invoice Link if payment records Exist
                'Enabled the Create Invoice Link and Disable the View Invoice Link if payment records DO NOT Exist
                If Not lobj_EventSignUp.EventInvoiceAlreadyCreated(CInt(txtEventSignUpID.Text)) Then
                    lnkViewInvoice.Enabled = False
                    lnkCreateInvoice.Enabled = True

                Else
                    lnkViewInvoice.Enabled = True
                    lnkCreateInvoice.Enabled = False
                End If

                'This checks to see if the EventSignUp record has been created the CC Payment record
                'if the CC Payment record has been created on a read-only UI will be loaded
                'if the CC Payment record has not been created a regular UI will be loaded
                CheckForCCPaymentToMakeCCUIReadOnly()

            End If

        Catch ex As Exception
            'Just catch the error and if the Event ID has not been created.  This event only fires but shows an error when
            'they use to only click the button
        End Try

    End Sub

    ''' <summary>
    ''' Picks one of three edit states from the current row's CC_CardNumber. Text containing "ccid_"
    ''' locks the card and payment fields and leaves amount, quantity and event item editable. Empty
    ''' text, including a null column, whose ToString is empty, locks only the card fields. Any
    ''' other value unlocks everything. mbol_CCUIReadOnly is True in the first two states and False
    ''' in the third.
    ''' </summary>
    Private Sub CheckForCCPaymentToMakeCCUIReadOnly()

        Try

            ' With no rows, indexing by position would throw, so the controls keep whatever state
            ' they already had. The lookup also uses bsEventSignUp.Position as a table row index,
            ' which holds only while the binding source shows the table's rows in table order.
            If DsEventSignUp1.Tables(0).Rows.Count > 0 Then

                'Makes the UI read-only if there is a record in the Payments Table associated with this EventSignUp record
                'Check to see if there is CC Number.  If it has an xTranID that means a CC payment record has been
                'created.  In that case the UI should be read only to prevent items from being changed and
                'therefore making the Invoice data in Great Plains different than the data in Belbenix
                If DsEventSignUp1.Tables(0).Rows(bsEventSignUp.Position)("CC_CardNumber").ToString.Contains("ccid_") Then

                    Me.txtCCCreditCardNum.ReadOnly = True
                    Me.txtCCNameOnCard.ReadOnly = True
                    Me.txtCCAddress1.ReadOnly = True
                    Me.txtCCCity.ReadOnly = True
                    Me.ddCCState.Enabled = False
                    Me.txtCCZip.ReadOnly = True
                    Me.txtCCPIN.ReadOnly = True
                    Me.ddCCValidThroughMonth.Enabled = False
                    Me.txtCCValidThroughYear.ReadOnly = True
                    Me.ddTypeOfCard.Enabled = False

                    ' Once a card payment exists, the payment type, check number and reference are
                    ' frozen along with the card details. Amount, quantity and event item stay
                    ' editable.
                    Me.ddPaymentType.Enabled = False
                    Me.txtCheckNum.ReadOnly = True
                    Me.txtAmount.ReadOnly = False
                    Me.txtQuantity.ReadOnly = False
                    Me.txtRefno.ReadOnly = True

                    Me.ddEventItem.Enabled = True

                    mbol_CCUIReadOnly = True

                ElseIf DsEventSignUp1.Tables(0).Rows(bsEventSignUp.Position)("CC_CardNumber").ToString = "" Then

                    Me.txtCCCreditCardNum.ReadOnly = True
                    Me.txtCCNameOnCard.ReadOnly = True
                    Me.txtCCAddress1.ReadOnly = True
                    Me.txtCCCity.ReadOnly = True
                    Me.ddCCState.Enabled = False
                    Me.txtCCZip.ReadOnly = True
                    Me.txtCCPIN.ReadOnly = True
                    Me.ddCCValidThroughMonth.Enabled = False
                    Me.txtCCValidThroughYear.ReadOnly = True
                    Me.ddTypeOfCard.Enabled = False

                    Me.ddPaymentType.Enabled = True
                    Me.txtCheckNum.ReadOnly = False
                    Me.txtAmount.ReadOnly = False
                    Me.txtQuantity.ReadOnly = False
                    Me.txtRefno.ReadOnly = False

                    Me.ddEventItem.Enabled = True

                    mbol_CCUIReadOnly = True

                Else
                    Me.txtCCCreditCardNum.ReadOnly = False
                    Me.txtCCNameOnCard.ReadOnly = False
                    Me.txtCCAddress1.ReadOnly = False
                    Me.txtCCCity.ReadOnly = False
                    Me.ddCCState.Enabled = True
                    Me.txtCCZip.ReadOnly = False
                    Me.txtCCPIN.ReadOnly = False
                    Me.ddCCValidThroughMonth.Enabled = True
                    Me.txtCCValidThroughYear.ReadOnly = False
                    Me.ddTypeOfCard.Enabled = True

                    Me.ddPaymentType.Enabled = True
                    Me.txtCheckNum.ReadOnly = False
                    Me.txtAmount.ReadOnly = False
                    Me.txtQuantity.ReadOnly = False
                    Me.txtRefno.ReadOnly = False

                    Me.ddEventItem.Enabled = True

                    mbol_CCUIReadOnly = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Loads the price rows for mint_EventID, sorted by descr, into the event item pick list. A
    ''' failure is recorded through IG_Error and shown to the user but not rethrown, so GetSetUp
    ''' carries on with an empty list.
    ''' </summary>
    Private Sub GetEventItems()

        Try

            DsEventItemPickList1.Clear()
            daEventItemPickList.SelectCommand.CommandText = "Select * From EventPrice Where EventID = " & mint_EventID.ToString & " Order By descr "
            daEventItemPickList.Fill(DsEventItemPickList1)

        Catch ex As Exception
            ' The error record gets the time, user, database, form name, stack trace and message,
            ' plus the inner exception when one exists.
            Dim lobj_Error As IG_Error = New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If

            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Reloads every row returned by mstr_SQL into the EventSignUps table and builds each row's
    ''' DisplayName column. The organization name is used when it is not blank; otherwise the name
    ''' is "LName, FName". For example, OrgName "" with LName " Doe " and FName "Jane" gives "Doe,
    ''' Jane". It ends by refreshing the invoice links and card state for the new current row.
    ''' </summary>
    Friend Sub GetEventSignUps()
        Dim lobj_Data As IG_Data = New IG_Data

        Try
            DsEventSignUp1.Clear()

            Dim lda_Data As SqlDataAdapter = lobj_Data.GetDataAdapter(mstr_SQL)
            lda_Data.Fill(DsEventSignUp1.Tables("EventSignUps"))

            lobj_Data.Dispose()

            'Put code here for Organization vs Individual.
            'Created a Display Name field that shows the OrgName if an Organization, and
            'Creates an LName, Fname entry if an Individual
            For Each ldr_Row As DataRow In DsEventSignUp1.Tables(0).Rows
                ' The BeginEdit and EndEdit pair wraps each computed DisplayName assignment, so
                ' each row's edit is committed one at a time.
                ldr_Row.BeginEdit()
                'if organization
                If ldr_Row("OrgName").ToString.Trim <> "" Then
                    ldr_Row("DisplayName") = ldr_Row("OrgName").ToString.Trim
                Else
                    ldr_Row("DisplayName") = ldr_Row("LName").ToString.Trim & ", " & ldr_Row("FName").ToString.Trim
                End If
                ldr_Row.EndEdit()
            Next

            GetEventSignUpChildRecords()

        Catch ex As Exception
            ' On any failure the whole load, including DisplayName and child-record refresh, is
            ' tried once more. If the retry also fails, that second exception goes to the caller.
            Try
                'load data tbl again
                DsEventSignUp1.Clear()

                Dim lda_Data As SqlDataAdapter = lobj_Data.GetDataAdapter(mstr_SQL)
                lda_Data.Fill(DsEventSignUp1.Tables("EventSignUps"))

                lobj_Data.Dispose()

                'Put code here for Organization vs Individual.
                'Created a Display Name field that shows the OrgName if an Organization, and
                'Creates an LName, Fname entry if an Individual
                For Each ldr_Row As DataRow In DsEventSignUp1.Tables(0).Rows
                    ldr_Row.BeginEdit()
                    'if organization
                    If ldr_Row("OrgName").ToString.Trim <> "" Then
                        ldr_Row("DisplayName") = ldr_Row("OrgName").ToString.Trim
                    Else
                        ldr_Row("DisplayName") = ldr_Row("LName").ToString.Trim & ", " & ldr_Row("FName").ToString.Trim
                    End If
                    ldr_Row.EndEdit()
                Next
                GetEventSignUpChildRecords()

            Catch ex2 As Exception
                Throw ex2
            End Try

        End Try


    End Sub

    ''' <summary>
    ''' Saves only after a Yes answer. The dialog result is compared as text, so "Yes" is the only
    ''' answer that reaches UpdateEventSignUpTable. Save errors come back from that method and are
    ''' recorded through IG_Error here, then shown as a message rather than thrown further.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        Try
            Dim lstr_Message As String

                lstr_Message = MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString
                If lstr_Message.ToString = "Yes" Then
                    UpdateEventSignUpTable()
                Else
                    Exit Sub
                End If
            Exit Sub

        Catch ex As Exception
            Dim lobj_Error As IG_Error = New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If

            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the binding source's pending edit and then writes all inserted, changed and deleted
    ''' EventSignUps rows through daEventSignUp. It shows a confirmation unless the caller passes
    ''' False, and Friend access lets other forms in the assembly save silently. Exceptions go back
    ''' to the caller.
    ''' </summary>
    Friend Sub UpdateEventSignUpTable(Optional ShowConfirmationMessage As Boolean = True)

        Dim lint_TotalRowCount As Integer = 0

        Try
            ' EndEdit must come first. Otherwise a value still being typed into a bound control is
            ' not yet in the DataSet and would not be saved.
            bsEventSignUp.EndEdit()
            ' GetChanges returns Nothing when a table has no changes, so HasChanges is checked
            ' before counting.
            If DsEventSignUp1.HasChanges = True Then
                lint_TotalRowCount = DsEventSignUp1.Tables("EventSignUps").GetChanges.Rows.Count
            End If

            Dim lint_InvoiceCount = 0
            Dim lobj_Encryption As New IG_Encryption
            Dim lstr_ConnectionString As String
            lstr_ConnectionString = daEventSignUp.SelectCommand.Connection.ConnectionString
            daEventSignUp.Update(DsEventSignUp1, "EventSignUps")

            If ShowConfirmationMessage = True Then
                MessageBox.Show("Event Sign Up Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        Catch ex As Exception

            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Opens a new sign-up insert form under the same MDI parent, maximized, with a wait cursor
    ''' shown while it is created.
    ''' </summary>
    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click

        Me.Cursor = Cursors.WaitCursor

        Dim lfrm_Child = New Belbenix.frmEventSignUpInsert 'instantiate the sign up insert form
        lfrm_Child.MdiParent = Me.MdiParent 'set Mdi parent
        lfrm_Child.WindowState = FormWindowState.Maximized
        lfrm_Child.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdLookup_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookup.Click

        Dim lfrm_Browser As New frmEventsBrowser
        lfrm_Browser.MdiParent = Me.ParentForm
        lfrm_Browser.WindowState = FormWindowState.Maximized

        lfrm_Browser.ShowInSelvaTix()

    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the sign-up whose ID is in txtEventSignUpID and shows the text
    ''' that DeleteEventSignUp returns. It then reloads all sign-ups so the deleted record leaves
    ''' the list.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Dim lstr_Result As String
        lstr_Result = MessageBox.Show("Are you sure you want to delete this Event Sign Up", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

        If lstr_Result = "Yes" Then

           Dim lobj_EventSignUp As New IG_EventSignUp
           lobj_EventSignUp.EventSignUpID = CInt(txtEventSignUpID.Text)

            MessageBox.Show(lobj_EventSignUp.DeleteEventSignUp(0), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            GetEventSignUps()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The profile browser is given this form's name and txtProfileID as the control to fill, with
    ''' only one profile to return. A change to that text box then runs txtProfileID_TextChanged.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(sender As System.Object, e As System.EventArgs) Handles cmdProfileLookUp.Click

        Me.Cursor = Cursors.WaitCursor
        Dim lfrm_Browser As New frmProfilesBrowser
        lfrm_Browser.MdiParent = Me.MdiParent
        lfrm_Browser.WindowState = FormWindowState.Maximized
        lfrm_Browser.CallingFormsName = Me.Name
        lfrm_Browser.CallingFormsControlToPopulate = "txtProfileID"
        lfrm_Browser.MultipleProfilesToReturn = False
        lfrm_Browser.ShowInSelvaTix()
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Runs only after the first load. A real ID brings in the profile's name, billing address and
    ''' related profiles, while blank or "0" shows the no-profile label.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProfileID.TextChanged

        If mbol_InitialLoadFinished = True Then
            If Trim(txtProfileID.Text) <> "" And txtProfileID.Text <> "0" Then
                'Get the ASF and Address of the Selected Profile
                GetProfileName()
                GetProfileRelations()

            Else
                txtProfileName.Text = "NO ASSOCIATED PROFILE"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the chosen related profile's name, phone and email into the contact boxes. The blank
    ''' first row has ProfileID 0, so choosing it leaves the boxes as they were. The phone comes
    ''' from WorkPhone when PhoneDefault is "work" in any letter case, and from HomePhone otherwise.
    ''' </summary>
    Private Sub ddRelatedProfiles_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles ddRelatedProfiles.SelectedValueChanged
        Try
            If ddRelatedProfiles.SelectedValue IsNot Nothing Then
                ' The list is bound to a DataTable, so each item is a DataRowView whose columns
                ' can be read by name.
                Dim lrow_One As DataRowView = ddRelatedProfiles.SelectedItem
                If CInt(lrow_One("ProfileID")) > 0 Then
                    txtPrefix.Text = lrow_One("Prefix").ToString
                    txtFName.Text = lrow_One("FirstName").ToString
                    txtLName.Text = lrow_One("LastName").ToString
                    txtSuffix.Text = lrow_One("Suffix").ToString
                    If UCase(lrow_One("PhoneDefault").ToString) = "WORK" Then
                        txtPhone.Text = lrow_One("WorkPhone").ToString
                    Else
                        txtPhone.Text = lrow_One("HomePhone").ToString
                    End If
                    txtEmail.Text = lrow_One("Email").ToString
                End If
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the related-profile pick list for the profile in txtProfileID. A blank row comes
    ''' first, followed by every profile whose ProfileRelations row points at this profile, sorted
    ''' by ASF. The drop-down then selects the current sign-up's CommunicateWithProfileID. A null
    ''' value there makes CInt throw, and the exception goes to the caller.
    ''' </summary>
    Private Sub GetProfileRelations()
        Try
            Dim lobj_Data As IG_Data = New IG_Data


            If DsRelatedProfilesPickList1 IsNot Nothing Then
                DsRelatedProfilesPickList1.Clear()
            End If

            Dim ldr_Row As DataRow

            ' Every column gets a non-null value in the blank row, so handlers reading it, such as
            ' the PhoneDefault test, never see DBNull.
            ldr_Row = DsRelatedProfilesPickList1.Tables(0).NewRow()
            ldr_Row("RelationID") = 0
            ldr_Row("profileID") = 0
            ldr_Row("ASF") = ""
            ldr_Row("Prefix") = ""
            ldr_Row("FirstName") = ""
            ldr_Row("MI") = ""
            ldr_Row("LastName") = ""
            ldr_Row("Suffix") = ""
            ldr_Row("WorkPhone") = ""
            ldr_Row("HomePhone") = ""
            ldr_Row("Address1") = ""
            ldr_Row("Address2") = ""
            ldr_Row("City") = ""
            ldr_Row("State") = ""
            ldr_Row("Zip") = ""
            ldr_Row("ZipExt") = ""
            ldr_Row("Email") = ""
            ldr_Row("PhoneDefault") = "WORK"

            DsRelatedProfilesPickList1.Tables(0).Rows.Add(ldr_Row)
            Dim lda_Data As SqlDataAdapter = lobj_Data.GetDataAdapter("Select * From Profile Inner Join ProfileRelations On Profile.ProfileID = ProfileRelations.ProfileID " & _
                                                                      "Where RelProfileID = " + CLng(txtProfileID.Text).ToString + " Order By Profile.ASF ASC")
            lda_Data.Fill(DsRelatedProfilesPickList1.Tables(0))

            ddRelatedProfiles.DataSource = DsRelatedProfilesPickList1.Tables(0)
            ddRelatedProfiles.ValueMember = "ProfileID"
            ddRelatedProfiles.DisplayMember = "ASF"

            ' Setting SelectedValue raises SelectedValueChanged when the value changes, which
            ' fills the contact boxes from the chosen relation.
            ddRelatedProfiles.SelectedValue = CInt(DsEventSignUp1.Tables(0).Rows(bsEventSignUp.Position).Item("CommunicateWithProfileID"))

        Catch ex As Exception
            Throw (ex)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Runs two queries in turn on SqlConnection1: one for the profile's ASF name and one for its
    ''' billing-default address. If several rows come back, the last one read wins. If no address is
    ''' marked as the billing default, the address boxes keep their old values.
    ''' </summary>
    Private Sub GetProfileName()

        Try
            ' Opening a connection that is already open throws, so any connection left open is
            ' closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select * from Profile Where ProfileID = " & CLng(txtProfileID.Text).ToString
            SqlConnection1.Open()
            Dim ldr_Data As SqlDataReader = SqlCommand1.ExecuteReader()

            While ldr_Data.Read
                txtProfileName.Text = ldr_Data("ASF").ToString
            End While
            ldr_Data.Close()
            SqlConnection1.Close()
            'Get Address Data
            SqlCommand1.CommandText = "Select Address1, Address2, City, State, Zip, ZipExt From ProfileAddress Inner Join AddressType On ProfileAddress.AddressType = AddressType.AddressType Where AddressType.BillingDefault = 1 AND ProfileAddress.ProfileID = " & CLng(txtProfileID.Text).ToString
            SqlConnection1.Open()
            Dim ldr_Address As SqlDataReader = SqlCommand1.ExecuteReader()
            While ldr_Address.Read
                txtAddress1.Text = ldr_Address("Address1").ToString
                txtAddress2.Text = ldr_Address("Address2").ToString
                txtCity.Text = ldr_Address("City").ToString
                ddState.Text = ldr_Address("State").ToString
                txtZip.Text = ldr_Address("Zip").ToString
                txtZipExt.Text = ldr_Address("ZipExt").ToString
            End While
            ldr_Address.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw (ex)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub cmdNone_Click(sender As System.Object, e As System.EventArgs) Handles cmdNone.Click

        txtProfileID.Text = "0"
        ' After the load, setting the ID to "0" runs txtProfileID_TextChanged, which writes the
        ' upper-case label. This line then overwrites it, so the mixed-case text is what stays.
        txtProfileName.Text = "No Associated Profile"

    End Sub

    ''' <summary>
    ''' Amount is the unit price times the head count, plus the base price and the flat fee, all
    ''' taken from the event price row at the pick list's current position. For example, a unit
    ''' price of 25 with a head count of 4, a base price of 10 and a flat fee of 5 gives 115. Text
    ''' in the head count box that cannot go through CDec throws to the caller.
    ''' </summary>
    Private Sub GetEventItemAmount()

        Try
            Dim ldecUnitPrice As Decimal = CDec(DsEventItemPickList1.Tables(0).Rows(Me.BindingContext(DsEventItemPickList1, "EventPrice").Position).Item("UnitPrice"))
            Dim ldecBasePrice As Decimal = CDec(DsEventItemPickList1.Tables(0).Rows(Me.BindingContext(DsEventItemPickList1, "EventPrice").Position).Item("BasePrice"))
            Dim ldecFlatFee As Decimal = CDec(DsEventItemPickList1.Tables(0).Rows(Me.BindingContext(DsEventItemPickList1, "EventPrice").Position).Item("FlatFee"))
            Dim ldecHeadcount As Decimal = CDec(txtHeadCount.Text)

            txtAmount.Text = Format((ldecUnitPrice * ldecHeadcount) + ldecBasePrice + ldecFlatFee, "")

        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' txtOrgInd holds the bound flag as "True" or "False", and any other text leaves the radio
    ''' button unchanged. The radio handlers write the same text back, which raises no further
    ''' change, so the two never loop.
    ''' </summary>
    Private Sub txtOrgInd_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOrgInd.TextChanged
        If txtOrgInd.Text = "True" Then
            rdoOrg.Checked = True
        End If
        If txtOrgInd.Text = "False" Then
            rdoOrg.Checked = False
        End If
    End Sub

    Private Sub rdoOrg_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoOrg.CheckedChanged
        If rdoOrg.Checked = True Then
            txtOrgInd.Text = "True"
        End If
        If rdoOrg.Checked = False Then
            txtOrgInd.Text = "False"
        End If
    End Sub

    ''' <summary>
    ''' When rdoOrg is checked, rdoInd becomes unchecked and writes "True", which agrees with
    ''' rdoOrg's own handler.
    ''' </summary>
    Private Sub rdoInd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoInd.CheckedChanged
        If rdoInd.Checked = True Then
            txtOrgInd.Text = "False"
        End If
        If rdoInd.Checked = False Then
            txtOrgInd.Text = "True"
        End If
    End Sub

    ''' <summary>
    ''' Maps the bound payment option code to its radio button: 0 is pay at door, 1 is pay in
    ''' advance and 2 is pay by invoice. Any other value leaves the buttons as they are.
    ''' </summary>
    Private Sub txtPaymentOption_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPaymentOption.TextChanged
        Select Case txtPaymentOption.Text
            Case "0"
                rdoPayDoor.Checked = True
                rdoPayAdvance.Checked = False
                rdoPayInvoice.Checked = False
            Case "1"
                rdoPayDoor.Checked = False
                rdoPayAdvance.Checked = True
                rdoPayInvoice.Checked = False
            Case "2"
                rdoPayDoor.Checked = False
                rdoPayAdvance.Checked = False
                rdoPayInvoice.Checked = True
            Case Else

        End Select
    End Sub


    ''' <summary>
    ''' Only the newly checked button writes its code, so the button being unchecked at the same
    ''' time does not overwrite it.
    ''' </summary>
    Private Sub rdoPayAdvance_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoPayAdvance.CheckedChanged
        If rdoPayAdvance.Checked = True Then
            txtPaymentOption.Text = "1"
        End If
    End Sub

    Private Sub rdoPayDoor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoPayDoor.CheckedChanged
        If rdoPayDoor.Checked = True Then
            txtPaymentOption.Text = "0"
        End If
    End Sub

    Private Sub rdoPayInvoice_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoPayInvoice.CheckedChanged
        If rdoPayInvoice.Checked = True Then
            txtPaymentOption.Text = "2"
        End If
    End Sub

    ''' <summary>
    ''' Looks up the invoice number for this sign-up, where 0 means none exists. It opens the
    ''' invoice form in edit mode, passing it a query for that invoice through the form's txtSQLText
    ''' box.
    ''' </summary>
    Private Sub lnkViewInvoice_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkViewInvoice.LinkClicked

        Try

            Dim lint_InvoiceNumber As Integer = 0

            'Get the Invoice Num for this EventSignUp
            Dim lobj_EventSignUp As IG_EventSignUp = New IG_EventSignUp

            lint_InvoiceNumber = lobj_EventSignUp.GetEventInvoiceNumber(CInt(txtEventSignUpID.Text))

            If lint_InvoiceNumber <> 0 Then

                'Open Invoice form passing it the Invoice SQL Statement as the parameter value
                Dim lfrm_Browser As New frmInvoicesMain
                lfrm_Browser.MdiParent = Me.ParentForm
                lfrm_Browser.WindowState = FormWindowState.Maximized
                lfrm_Browser.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                lfrm_Browser.txtSQLText.Text = "Select * From Invoice Where InvoiceNum = " & lint_InvoiceNumber.ToString
                lfrm_Browser.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no Invoice created for this Event Sign Up.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

End Class
