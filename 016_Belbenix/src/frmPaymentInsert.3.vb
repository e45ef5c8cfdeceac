' Records a payment against a profile's open invoice line items and proposes how to spread it
' across them. On load, the data adapters are pointed at the form's connection, the payment type
' and source lists are filled, open line items are loaded for the profile or for a fixed invoice,
' and a batch number is fetched. Leaving or editing the profile or invoice boxes reloads the open
' items and may offer to reuse an unapplied payment, which sets the amount before it is spread.
' Every reload ends by spreading the amount over the grid rows in due-date order. Closing
' refreshes any open invoice or profile forms and then disposes this one.
Partial Public Class frmPaymentInsert
    Inherits WC_WindowsForm

#Region "Members"

#End Region

#Region "Properties"
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
        End Set
    End Property
    Public Property CCNameOnCard() As String
        Get
            Return mstr_CCNameOnCard
        End Get
        Set(ByVal value As String)
            mstr_CCNameOnCard = value
        End Set
    End Property

    Public Property CCAddress1() As String
        Get
            Return mstr_CCAddress1
        End Get
        Set(ByVal value As String)
            mstr_CCAddress1 = value
        End Set
    End Property

    Public Property CCAddress2() As String
        Get
            Return mstr_CCAddress2
        End Get
        Set(ByVal value As String)
            mstr_CCAddress2 = value
        End Set
    End Property

    Public Property CCCity() As String
        Get
            Return mstr_CCCity
        End Get
        Set(ByVal value As String)
            mstr_CCCity = value
        End Set
    End Property

    Public Property CCState() As String
        Get
            Return mstr_CCState
        End Get
        Set(ByVal value As String)
            mstr_CCState = value
        End Set
    End Property

    Public Property CCZip() As String
        Get
            Return mstr_CCZip
        End Get
        Set(ByVal value As String)
            mstr_CCZip = value
        End Set
    End Property

    Public Property CCCardNumber() As String
        Get
            Return mstr_CCCardNumber
        End Get
        Set(ByVal value As String)
            mstr_CCCardNumber = value
        End Set
    End Property

    Public Property CCSecurityCode() As String
        Get
            Return mstr_CCSecurityCode
        End Get
        Set(ByVal value As String)
            mstr_CCSecurityCode = value
        End Set
    End Property

    Public Property CCValidThruMonth() As String
        Get
            Return mstr_CCValidThruMonth
        End Get
        Set(ByVal value As String)
            mstr_CCValidThruMonth = value
        End Set
    End Property

    Public Property CCValidThruYear() As String
        Get
            Return mstr_CCValidThruYear
        End Get
        Set(ByVal value As String)
            mstr_CCValidThruYear = value
        End Set
    End Property

    Public Property CCTypeOfCard() As String
        Get
            Return mstr_CCTypeOfCard
        End Get
        Set(ByVal value As String)
            mstr_CCTypeOfCard = value
        End Set
    End Property

    ''' <summary>
    ''' When nonzero, GetSetUp locks the invoice box to this number and GetOpenInvoiceLineItems
    ''' filters by this invoice instead of by profile, unless a later invoice argument overrides it.
    ''' </summary>
    Public Property OpenPaymentsForInvoiceNumber() As Integer
        Get
            Return mint_OpenPaymentsForInvoiceNumber
        End Get
        Set(ByVal value As Integer)
            mint_OpenPaymentsForInvoiceNumber = value
        End Set
    End Property

    Public Property CloseAfterSave() As Boolean
        Get
            Return mbol_CloseAfterSave
        End Get
        Set(ByVal value As Boolean)
            mbol_CloseAfterSave = value
        End Set
    End Property

    Public Property IsActiveForm() As Boolean
        Get
            Return mbol_IsActiveForm
        End Get
        Set(ByVal value As Boolean)
            mbol_IsActiveForm = value
        End Set
    End Property
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' The adapters must share SqlConnection1 before GetSetUp runs, because GetOpenInvoiceLineItems
    ''' fills through daOpenInvoiceLineItems and checks and closes SqlConnection1 afterwards.
    ''' </summary>
    Private Sub frmPaymentInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'This sets the connection for the SqlCommands and SqlDataAdapters
        SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

        daPaymentTypePickList.SelectCommand.Connection = Me.SqlConnection1
        daOpenInvoiceLineItems.SelectCommand.Connection = Me.SqlConnection1

        GetSetUp()
    End Sub

    ''' <summary>
    ''' Other forms are found by their Name string, and the DirectCast then relies on that name
    ''' belonging to the matching form type. Disposal happens only after the refresh loop finishes
    ''' without an exception.
    ''' </summary>
    Private Sub frmPaymentInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            For Each tCurrentForm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                'Let any open invoice or profile form know that they should update themselves.
                If tCurrentForm.Name = "frmInvoicesMain" Then
                    DirectCast(tCurrentForm, frmInvoicesMain).GetInvoices()
                    DirectCast(tCurrentForm, frmInvoicesMain).GetInvoiceChildRecords()
                End If

                If tCurrentForm.Name = "frmProfilesMain" Then
                    DirectCast(tCurrentForm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

        'Destroy the form
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The order matters: defaults and pick lists come first, then the open items are loaded, and
    ''' the amount is spread last. Both txtProfileID and txtAmount must already hold numeric text
    ''' here, because CInt and CDec throw on blank or non-numeric input.
    ''' </summary>
    Private Sub GetSetUp()
        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)   'Apply form defaults

        'Get Payment Types
        GetPaymentTypes()

        'Get Payment Sources
        GetPaymentSources()

        ' If OpenPaymentsForInvoiceNumber is set, the query filters by that invoice and the
        ' profile ID only has to parse.
        GetOpenInvoiceLineItems(CInt(Me.txtProfileID.Text))

        'Get next batch number
        Dim batch As New IG_Batch
        ' The batch number is keyed by the current calendar year.
        txtBatchNumber.Text = batch.GetBatchNumber(DateTime.Now.Year)
        batch = Nothing

        'Get values for payments to apply
        PopulatePaymentToApplyValues(CDec(txtAmount.Text))

        ' The number has already filtered the query above. Here it is shown in the box and made
        ' read-only, so the user cannot switch to a different invoice.
        If mint_OpenPaymentsForInvoiceNumber <> 0 Then
            txtInvoiceNum.Text = mint_OpenPaymentsForInvoiceNumber.ToString
            txtInvoiceNum.ReadOnly = True
        Else
            txtInvoiceNum.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the profile's unapplied payment total through IG_UnappliedPayment without touching
    ''' any controls or prompting, unlike GetUnappliedPaymentAmount.
    ''' </summary>
    Private Function GetUnappliedPaymentsForThisProfile(ProfileID As Integer) As Decimal
        Dim UnAppliedPayment As New IG_UnappliedPayment
        Dim UnappliedPaymentAmount As Decimal
        UnappliedPaymentAmount = UnAppliedPayment.GetUnappliedPaymentsForProfile(ProfileID)
        Return UnappliedPaymentAmount
    End Function

    ''' <summary>
    ''' The dataset is cleared before filling so that repeated calls do not add duplicate rows. The
    ''' data comes through an IG_Data adapter rather than SqlConnection1.
    ''' </summary>
    Private Sub GetPaymentTypes()
        Try
            Dim oData As New IG_Data("")

            Me.DsPaymentTypePickList1.Clear()
            oData.GetDataAdapter("Select PaymentTypeID, PaymentType, CCGatewayID, CreditCardType From PaymentTypes Order By PaymentType ASC", Nothing, Nothing, System.Data.CommandType.Text, Nothing).Fill(DsPaymentTypePickList1.Tables(0))
            oData.Dispose()
            ' The first type, ordered by name, is selected only when rows exist. This selection
            ' happens before SetCreditCardPaymentCheckBoxValue so that the method sees a selected
            ' row.
            If DsPaymentTypePickList1.Tables(0).Rows.Count > 0 Then Me.ddPaymentType.SelectedIndex = 0

            SetCreditCardPaymentCheckBoxValue()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Loads line items that still have money due, either for one invoice or for every invoice of a
    ''' profile. If the property and the argument are both positive, the argument wins because its
    ''' assignment runs second: property 105 with argument 210 queries invoice 210. Per line,
    ''' AdjustedAmountDue is (Amount + line adjustments) minus (payments + adjustments on those
    ''' payments). For example, Amount 100, line adjustment -10, payments 50 and payment adjustment
    ''' 5 give 90 - 55 = 35, so the line is kept.
    ''' </summary>
    Private Sub GetOpenInvoiceLineItems(ByVal iProfileID As Integer, Optional ByVal iInvoiceNum As Integer = 0)
        Try
            Dim iIvoiceNumForSql As Integer
            Dim sql As String
            If Me.mint_OpenPaymentsForInvoiceNumber > 0 Or iInvoiceNum > 0 Then
                If Me.mint_OpenPaymentsForInvoiceNumber > 0 Then iIvoiceNumForSql = mint_OpenPaymentsForInvoiceNumber
                If iInvoiceNum > 0 Then iIvoiceNumForSql = iInvoiceNum
                ' In the invoice branch iProfileID is ignored. The WHERE clause keeps a row only
                ' when the due amount, rounded to 2 places, is above zero, so 0.004 rounds to 0.00
                ' and the line is dropped.
                sql = "Select Invoice.InvoiceDate, Invoice.DateDue, " _
                        & " Invoice.ProfileID, Profile.ASF, IsNull(RevenueItems.ItemName, '') as ItemName, InvoiceLineItem.*, " _
                        & "ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) as PaymentAmount, " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0) as LineItemAdjustmentAmount, " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0) " _
                        & "as PaymentAdjustmentAmount, " _
                        & "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) " _
                        & "as AdjustedLineItemAmount, " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) " _
                        & "as AdjustedPaymentAmount, " _
                        & "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) " _
                        & "As AdjustedAmountDue, " _
                        & "ISNULL(InvoiceLineItem.Quantity, 0) AS Quantity " _
                        & "From Invoice " _
                        & "Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " _
                        & "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " _
                        & "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " _
                        & "Where Invoice.InvoiceNum = " _
                        & iIvoiceNumForSql.ToString _
                        & " AND ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 " _
                        & " ORDER BY Invoice.DateDue ASC"
            Else
                ' In the profile branch, open lines from all of the profile's invoices are
                ' returned. Ordering by DateDue ascending sets the order in which
                ' PopulatePaymentToApplyValues spends the payment.
                sql = "Select Invoice.InvoiceDate, Invoice.DateDue, " _
                        & " Invoice.ProfileID, Profile.ASF, IsNull(RevenueItems.ItemName, '') as ItemName, InvoiceLineItem.*, " _
                        & "ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) as PaymentAmount, " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0) as LineItemAdjustmentAmount, " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0) " _
                        & "as PaymentAdjustmentAmount, " _
                        & "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) " _
                        & "as AdjustedLineItemAmount, " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) " _
                        & "as AdjustedPaymentAmount, " _
                        & "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) " _
                        & "As AdjustedAmountDue, " _
                        & "ISNULL(InvoiceLineItem.Quantity, 0) AS Quantity " _
                        & "From Invoice " _
                        & "Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " _
                        & "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " _
                        & "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " _
                        & "Where Profile.ProfileID = " _
                        & iProfileID.ToString _
                        & " AND ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - " _
                        & "(ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " _
                        & "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments " _
                        & "Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " _
                        & "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 " _
                        & " ORDER BY Invoice.DateDue ASC"
            End If

            ' The CommandText is replaced on each call and the dataset is cleared first, so the
            ' grid holds only the latest query's rows. The spread is then recomputed for those new
            ' rows.
            DsOpenInvoiceLineItems1.Clear()
            Me.daOpenInvoiceLineItems.SelectCommand.CommandText = sql
            Me.daOpenInvoiceLineItems.Fill(DsOpenInvoiceLineItems1)

            'The data adapter left the connection open
            Me.daOpenInvoiceLineItems.SelectCommand.Connection.Close()
            'Set default values for payments to apply.
            PopulatePaymentToApplyValues(CDec(txtAmount.Text))

        Catch Ex As Exception
            Throw Ex
        Finally

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' A profile ID of "0" or blank skips the lookup. The ID is sent as a parameter; if several
    ''' rows match, the last one read sets the label, and if none match the label keeps its old
    ''' text.
    ''' </summary>
    Private Sub GetProfileName()
        If txtProfileID.Text <> "0" And Trim(txtProfileID.Text) <> "" Then
            Try
                Dim cmdProfileName As New SqlClient.SqlCommand("Select ASF From Profile Where ProfileID = @ProfileID", SqlConnection1)
                cmdProfileName.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                Dim dtrProfile As SqlClient.SqlDataReader = cmdProfileName.ExecuteReader

                While dtrProfile.Read
                    lblProfileName.Text = dtrProfile(0).ToString
                End While

                dtrProfile.Close()

            Catch Ex As Exception
                Throw Ex
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Text of "0" clears the grid and the name before parsing. Empty text fails TryParse and shows
    ''' the number prompt. A parsed, nonzero ID must exist in the database before the name,
    ''' unapplied-payment offer and line items are loaded. The invoice box decides the branch: blank
    ''' or "0" loads by profile, a number loads that invoice.
    ''' </summary>
    Private Sub txtProfileID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.Leave
        Dim iProfileID As Integer = 0
        Dim iInvoiceNum As Integer = 0
        If txtProfileID.Text = "0" Then
            Me.DsOpenInvoiceLineItems1.Clear()
            Me.lblProfileName.Text = ""
        End If
        If Int32.TryParse(txtProfileID.Text, iProfileID) Then
            If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then

                Dim oProfile As New IG_Profile
                If oProfile.IsProfileIDInDatabase(CInt(txtProfileID.Text)) Then
                    GetProfileName()
                    GetUnappliedPaymentAmount()
                    If txtInvoiceNum.Text.Trim = "" Or txtInvoiceNum.Text.Trim = "0" Then
                        GetOpenInvoiceLineItems(CInt(txtProfileID.Text))
                    Else
                        If Int32.TryParse(txtInvoiceNum.Text, iInvoiceNum) Then
                            GetOpenInvoiceLineItems(CInt(txtProfileID.Text), CInt(txtInvoiceNum.Text))
                        Else
                            MessageBox.Show("Please enter a number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    cmdSave.Enabled = True
                Else
                    MessageBox.Show("ProfileID is not valid.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                oProfile = Nothing
            End If
        Else
            MessageBox.Show("Please enter a number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every text change, including changes made by code. Both boxes must parse, so an
    ''' empty invoice box shows the number prompt rather than loading by profile, while "0" reaches
    ''' the profile-only load. Unlike the Leave handler, this does not check that the profile exists
    ''' first.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        Dim iProfileID As Integer = 0
        Dim iInvoiceNum As Integer = 0
        If txtProfileID.Text = "0" Then
            Me.DsOpenInvoiceLineItems1.Clear()
            Me.lblProfileName.Text = ""
        End If
        If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then
            If Int32.TryParse(txtProfileID.Text, iProfileID) And Int32.TryParse(txtInvoiceNum.Text, iInvoiceNum) Then
                GetProfileName()
                ' The unapplied-payment prompt appears at most once per form, and it may set
                ' txtAmount before the line-item load spreads that amount.
                GetUnappliedPaymentAmount()
                If txtInvoiceNum.Text.Trim = "" Or txtInvoiceNum.Text.Trim = "0" Then
                    GetOpenInvoiceLineItems(CInt(txtProfileID.Text))
                Else
                    GetOpenInvoiceLineItems(CInt(txtProfileID.Text), CInt(txtInvoiceNum.Text))
                End If
                cmdSave.Enabled = True
            Else
                MessageBox.Show("Please enter a number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the invoice box resolves the profile from the invoice and reloads the open items.
    ''' </summary>
    Private Sub txtInvoiceNum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvoiceNum.Leave
        LoadOpenInvoiceLineItems()
    End Sub

    ''' <summary>
    ''' A nonzero numeric invoice sets txtProfileID from that invoice and then loads only that
    ''' invoice. A blank or "0" invoice falls back to all open lines of the current profile, if
    ''' there is one.
    ''' </summary>
    Private Sub LoadOpenInvoiceLineItems()
        Dim iInvoiceNum As Integer = 0
        If txtInvoiceNum.Text <> "0" And txtInvoiceNum.Text <> "" Then
            If Int32.TryParse(txtInvoiceNum.Text, iInvoiceNum) Then
                ' Setting txtProfileID inside this call raises TextChanged when the value changes,
                ' which can load the items once there before the explicit load below.
                GetProfileIDFromInvoiceNum(iInvoiceNum)
                ' Reads the profile ID just written by GetProfileIDFromInvoiceNum, which is "0"
                ' when no invoice matched.
                GetOpenInvoiceLineItems(CInt(txtProfileID.Text), CInt(txtInvoiceNum.Text))
                cmdSave.Enabled = True
            Else
                MessageBox.Show("Please enter a number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then
                GetOpenInvoiceLineItems(CInt(txtProfileID.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shares SqlCommand1 with GetPaymentSources, overwriting its CommandText. The invoice number
    ''' is concatenated as an Integer, so only digits and a sign reach the SQL. The last row read
    ''' wins, and 0 is returned when no invoice matches.
    ''' </summary>
    Private Sub GetProfileIDFromInvoiceNum(ByVal iInvoiceNum As Integer)
        Try
            Dim iProfileID As Integer = 0
            SqlCommand1.CommandText = "Declare @InvoiceNum as Int Set @InvoiceNum = " & iInvoiceNum.ToString & " Select ProfileID From Invoice Where InvoiceNum = @InvoiceNum"
            SqlConnection1.Open()
            Dim dtrProfile As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader

            While dtrProfile.Read
                iProfileID = CInt(dtrProfile(0))
            End While

            dtrProfile.Close()

            ' The connection is closed before txtProfileID changes, because that change can run
            ' TextChanged, and GetProfileName would throw if it opened an already open
            ' SqlConnection1.
            Me.SqlConnection1.Close()

            txtProfileID.Text = iProfileID.ToString

        Catch Ex As Exception
            Throw Ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Asks once per form instance, since the flag is set only after the question has been shown.
    ''' Answering Yes marks the payment as coming from the unapplied amount, copies it into
    ''' txtAmount and shows it as the maximum. For example, 25.5 is shown as "25.50". In every other
    ''' case the maximum box is reset to "0.00" and hidden.
    ''' </summary>
    Public Sub GetUnappliedPaymentAmount()
        Try
            If Not mbol_AlreadyAskedToApplyUnappliedPayment Then
                Dim UnappliedPayment As New IG_UnappliedPayment
                Dim UnappliedPaymentAmount As Decimal
                UnappliedPaymentAmount = UnappliedPayment.GetUnappliedPaymentsForProfile(CInt(txtProfileID.Text))

                If UnappliedPaymentAmount > 0 Then
                    ' MessageBox.Show returns DialogResult.Yes, whose ToString is "Yes".
                    If MessageBox.Show("This Profile has an outstanding unapplied payment of " & Format(UnappliedPaymentAmount, "0.00") & ".  Would you like to apply this amount to an open invoice?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                        mbol_CreateFromUnappliedPayment = True
                        txtAmount.Text = Format(UnappliedPaymentAmount, "0.00")
                        txtMaxUnappliedPaymentAmount.Text = Format(UnappliedPaymentAmount, "0.00")
                        txtMaxUnappliedPaymentAmount.Visible = True
                        lblMaxUnappliedPaymentAmount.Visible = True
                    Else
                        txtMaxUnappliedPaymentAmount.Text = "0.00"
                        txtMaxUnappliedPaymentAmount.Visible = False
                        lblMaxUnappliedPaymentAmount.Visible = False
                    End If
                    mbol_AlreadyAskedToApplyUnappliedPayment = True
                Else
                    txtMaxUnappliedPaymentAmount.Text = "0.00"
                    txtMaxUnappliedPaymentAmount.Visible = False
                    lblMaxUnappliedPaymentAmount.Visible = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The connection is closed first because Open throws on an already open connection. Items are
    ''' appended without clearing the list, so a second call would duplicate the sources.
    ''' </summary>
    Private Sub GetPaymentSources()
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.CommandText = "Select PaymentSource From PaymentSource Order By PaymentSource ASC"
            SqlConnection1.Open()
            Dim dtrPaymentSource As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()

            While dtrPaymentSource.Read
                ddPaymentSource.Items.Add(dtrPaymentSource(0).ToString)
            End While

            dtrPaymentSource.Close()

        Catch Ex As Exception
            Throw Ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Spends the payment greedily over the grid rows in their order, which is due date ascending
    ''' from the query. For example, 100 over dues of 30, 50 and 40 gives 30, 50 and 20. Any excess
    ''' beyond the total due stays unassigned: 200 over 30 and 50 gives 30 and 50. Zero or negative
    ''' payments set every row to 0.
    ''' </summary>
    Private Sub PopulatePaymentToApplyValues(TotalPaymentAmount As Decimal)
        Try
            Dim nPaymentLeftToApply As Double = TotalPaymentAmount
            For Each cellRow As Xceed.Grid.DataRow In dgOpenLineItems.DataRows

                ' The due amount must be present and numeric in each row, because CDbl throws on
                ' DBNull.
                Dim oAmountDue As Double = CDbl(cellRow.Cells("AdjustedAmountDue").Value)

                'Put as much of the payment amount as possible into this line item.
                If nPaymentLeftToApply > 0 Then
                    If oAmountDue <= nPaymentLeftToApply Then
                        cellRow.Cells("PaymentToApply").Value = oAmountDue
                        nPaymentLeftToApply = nPaymentLeftToApply - oAmountDue
                    Else
                        cellRow.Cells("PaymentToApply").Value = nPaymentLeftToApply
                        nPaymentLeftToApply = 0
                    End If
                Else
                    cellRow.Cells("PaymentToApply").Value = 0.0
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "User Triggered Events"
    ''' <summary>
    ''' Close raises the Closed handler, which refreshes the other forms and disposes this one.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
#End Region

End Class
