' Collects card details and charges them through IG_CreditCardProcessing. The caller sets the
' properties before showing the dialog, and Load copies them into the controls. cmdProcess copies
' the edited fields back into those same properties, charges the card and stores the result, so
' the properties are both input and output. On success, HandOnToOriginatingForm pushes the values
' into frmEventSignUpMain or frmUnappliedPaymentInsert. It looks for the form that was active when
' this dialog was created, then for any open form with that name. For the other originating forms,
' callers read the properties after DialogResult.OK.
Imports BelreNo

''' <summary>
''' Takes the card details for a payment and charges the card through the gateway CCGatewayID
''' (IG_CreditCardProcessing). On success the dialog returns OK with Result, CreditCardNumberKey, the
''' card's expiry and billing address; for the event sign-up and unapplied payment screens it also
''' hands those values to the originating form's card properties. Cancel charges nothing.
''' </summary>
Public Class frmCreditCardProcess
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Only EventSignUpMain and UnappliedPaymentInsert have a case in HandOnToOriginatingForm; the
    ''' other values push nothing.
    ''' </summary>
    Public Enum OriginatingFormEnum
        PaymentInsert
        EventSignUpInsert
        EventSignUpMain
        UnappliedPaymentInsert
    End Enum

#Region "Properties"
    Public Property OriginatingForm As OriginatingFormEnum = OriginatingFormEnum.PaymentInsert
    ''' <summary>
    ''' Passed unchanged to the processing object; it stays 0 unless the caller sets it.
    ''' </summary>
    Public Property CCGatewayID As Integer = 0
    Public Property Amount As Double = 0
    ''' <summary>The part of Amount applied to open invoices; the rest stays unapplied.</summary>
    Public Property AppliedAmount As Double = 0
    Public Property PurchaseDescr As String = ""
    Public Property NameOnCard As String = ""
    Public Property Address1 As String = ""
    Public Property Address2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property Zip As String = ""
    Public Property Email As String = ""
    Public Property Phone As String = ""
    Public Property OrgName As String = ""
    Public Property ProfileID As Integer = 0
    Public Property InvoiceNum As Integer = 0
    ''' <summary>
    ''' ObjEvent supplies the EventID and EventName sent with the charge, and serves as a
    ''' description fallback.
    ''' </summary>
    Public Property ObjEvent As WelviNo.WC_Event = Nothing
    Public Property LstRevenueItems As List(Of WelviNo.WC_RevenueItem) = Nothing
    Public Property LineItems As List(Of TeltaTia.WC_InvoiceLineItem) = Nothing
    Public Property TypeOfCard As String = ""
    Public Property MonthExpire As Integer = 0
    Public Property YearExpire As Integer = 0
    ''' <summary>The gateway's result ("Approved" or the reason it was not).</summary>
    Public Property Result As String = ""
    ''' <summary>The key under which the card number is kept (never the number itself).</summary>
    Public Property CreditCardNumberKey As String = ""
    ''' <summary>
    ''' False when the processor returns False or throws; callers check it along with Result.
    ''' </summary>
    Public Property ProcessingSuccessful As Boolean = False
#End Region

    ''' <summary>The form that opened this dialog (the active one when it was made).</summary>
    Private mfrm_Originating As Form = Form.ActiveForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        ' The amount and description come only from the caller and cannot be edited here.
        txtAmount.ReadOnly = True
        txtPurchaseDescr.ReadOnly = True
        txtSecurityCode.UseSystemPasswordChar = True
        ddTypeOfCard.Items.AddRange(New Object() {"Visa", "MasterCard", "American Express", "Discover"})
        For i As Integer = 1 To 12
            ddMonthExpire.Items.Add(i)
        Next
        ' Offers the current year and the ten years after it, eleven entries.
        For i As Integer = Date.Today.Year To Date.Today.Year + 10
            ddYearExpire.Items.Add(i)
        Next
        ' For example, 12.5 is shown as "12.50".
        txtAmount.Text = Format(Amount, "0.00")
        ' The description falls back in order: the caller's text, then the line items'
        ' descriptions joined (items "Dues" and "Fee" give "Dues, Fee"), then the event name. The
        ' property itself is overwritten, so the charge sends the same text.
        If PurchaseDescr = "" AndAlso LineItems IsNot Nothing Then PurchaseDescr = String.Join(", ", LineItems.Select(Function(li) li.Descr))
        If PurchaseDescr = "" AndAlso ObjEvent IsNot Nothing Then PurchaseDescr = ObjEvent.EventName
        txtPurchaseDescr.Text = PurchaseDescr
        txtNameOnCard.Text = NameOnCard
        txtAddress1.Text = Address1
        txtAddress2.Text = Address2
        txtCity.Text = City
        txtState.Text = State
        txtZip.Text = Zip
        txtEmail.Text = Email
        txtPhone.Text = Phone
        ' Preselects the card type only when the caller gave one; otherwise the user picks it.
        If TypeOfCard <> "" Then ddTypeOfCard.Text = TypeOfCard
    End Sub

    Private Sub cmdProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
        ' The security code, card type and address are not required at this point.
        If txtCardNumber.Text.Trim = "" OrElse ddMonthExpire.SelectedItem Is Nothing OrElse ddYearExpire.SelectedItem Is Nothing OrElse txtNameOnCard.Text.Trim = "" Then
            MessageBox.Show("Please enter the name on the card, the card number and its expiry.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The edited values go back into the properties, so they reflect what was actually
        ' charged.
        NameOnCard = txtNameOnCard.Text.Trim
        TypeOfCard = ddTypeOfCard.Text
        MonthExpire = CInt(ddMonthExpire.SelectedItem)
        YearExpire = CInt(ddYearExpire.SelectedItem)
        Address1 = txtAddress1.Text.Trim
        Address2 = txtAddress2.Text.Trim
        City = txtCity.Text.Trim
        State = txtState.Text.Trim
        Zip = txtZip.Text.Trim
        Email = txtEmail.Text.Trim
        Phone = txtPhone.Text.Trim

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objCC As New IG_CreditCardProcessing
            objCC.CCGatewayID = CCGatewayID
            objCC.ProfileID = ProfileID
            objCC.Amount = Amount
            objCC.CardNumber = txtCardNumber.Text.Trim
            objCC.TypeOfCard = TypeOfCard
            objCC.SecurityCode = txtSecurityCode.Text.Trim
            ' The single name on the card is split by the processor's own methods.
            objCC.FirstName = objCC.ConvertNameOnCardToFirstName(NameOnCard)
            objCC.LastName = objCC.ConvertNameOnCardToLastName(NameOnCard)
            objCC.Address1 = Address1
            objCC.Address2 = Address2
            objCC.City = City
            objCC.State = State
            objCC.Zip = Zip
            ' Country is always sent empty.
            objCC.Country = ""
            objCC.Email = Email
            objCC.MonthExpires = MonthExpire
            objCC.YearExpires = YearExpire
            objCC.PurchaseDescr = PurchaseDescr
            objCC.RevenueDesc = PurchaseDescr
            ' Revenue item names are joined with commas, like the line item descriptions.
            If LstRevenueItems IsNot Nothing Then objCC.RevenueItem = String.Join(", ", LstRevenueItems.Select(Function(ri) ri.ItemName))
            If ObjEvent IsNot Nothing Then
                objCC.EventID = ObjEvent.EventId
                objCC.EventName = ObjEvent.EventName
            End If
            objCC.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            ProcessingSuccessful = objCC.ProcessCreditCardPayment()
            Result = objCC.ProcessingResult
            CreditCardNumberKey = objCC.CreditCardNumberKey
        Catch ex As Exception
            ProcessingSuccessful = False
            ' A thrown error becomes Result and is reported below in the same way as a declined
            ' card.
            Result = ex.Message
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' On failure the dialog stays open with DialogResult unset, so the user can correct the
        ' details and try again.
        If Not ProcessingSuccessful Then
            MessageBox.Show("The card was not charged: " & Result, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The values are pushed before closing, so the originating form has them by the time this
        ' dialog returns.
        HandOnToOriginatingForm()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>The event sign-up and unapplied payment screens read the card from their own properties.</summary>
    Private Sub HandOnToOriginatingForm()
        Select Case OriginatingForm
            Case OriginatingFormEnum.EventSignUpMain
                Dim frm As frmEventSignUpMain = TryCast(FindOriginatingForm("frmEventSignUpMain"), frmEventSignUpMain)
                If frm Is Nothing Then Exit Sub
                frm.Amount = Amount
                frm.CCNameOnCard = NameOnCard
                ' The second address line, when present, is appended on a new line inside the
                ' single CCAddress1.
                frm.CCAddress1 = If(Address2 = "", Address1, Address1 & vbCrLf & Address2)
                frm.CCCity = City
                frm.CCState = State
                frm.CCZip = Zip
                ' The form receives the stored key rather than the number, and the security code
                ' is cleared.
                frm.CCCardNumber = CreditCardNumberKey
                frm.CCSecurityCode = ""
                frm.CCValidThruMonth = MonthExpire.ToString
                frm.CCValidThruYear = YearExpire.ToString
                frm.CCTypeOfCard = TypeOfCard
            Case OriginatingFormEnum.UnappliedPaymentInsert
                Dim frm As frmUnappliedPaymentInsert = TryCast(FindOriginatingForm("frmUnappliedPaymentInsert"), frmUnappliedPaymentInsert)
                If frm Is Nothing Then Exit Sub
                frm.Amount = Amount
                frm.NameOnCard = NameOnCard
                frm.Address1 = Address1
                frm.Address2 = Address2
                frm.City = City
                frm.State = State
                frm.Zip = Zip
                frm.CardNumber = CreditCardNumberKey
                frm.SecurityCode = ""
                ' Month and year are joined without padding: month 3 gives "3/" followed by the
                ' four-digit year.
                frm.ValidThru = MonthExpire.ToString & "/" & YearExpire.ToString
                ' The gateway's result text is kept as the payment's notes.
                frm.Notes = Result
        End Select
    End Sub

    Private Function FindOriginatingForm(ByVal FormName As String) As Form
        ' When neither lookup finds the form, Nothing comes back and the push is skipped without
        ' any message.
        If mfrm_Originating IsNot Nothing AndAlso mfrm_Originating.Name = FormName Then Return mfrm_Originating
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = FormName Then Return frm
        Next
        Return Nothing
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
