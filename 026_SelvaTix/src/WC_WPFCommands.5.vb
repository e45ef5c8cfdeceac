' Provides the shared command methods that open the contact, sales opportunity, invoice, payment,
' adjustment and credit card screens, plus helpers for event IDs, event credit counts, payment
' types and invoice reports. Most commands first call CanExecuteCommand with the Contacts or
' Revenue security element and do nothing when it returns False. The screens are then added as
' workspace tabs, shown modally, or filled with SQL text or filter values and shown through their
' own show method. Browser commands reuse an already open tab of the same form type instead of
' opening a second one. The adjustment wizard overloads build an ordered list of wizard pages on a
' view model and bind it to a container control before adding the tab.
Imports ElsaRo
Imports BelreNo
Imports System.Windows
Imports BeltaNo
Imports WelviNo


Partial Public Class WC_WPFCommands

    ''' <summary>
    ''' Reads an event ID from one of two URL forms and returns 0 when neither yields one. A URL
    ''' containing "eventid" anywhere is parsed as a query string and searched for that key,
    ''' ignoring case. Otherwise a URL containing "/events/" is split on slashes, and the segment
    ''' after "events" is split on hyphens. For example ".../events/spring-gala-42" gives
    ''' "spring-gala-42", whose last part "42" passes IsNumeric and is returned as 42.
    ''' </summary>
    Private Shared Function GetEventIDFromURL(ByVal strURL As String) As Integer
        Dim UrlEventID As Integer = 0
        If strURL.ToLower.Trim.Contains("eventid") Then
            Dim nvcQueryStringCollection As System.Collections.Specialized.NameValueCollection = WC_QueryStringHelper.GetQueryStringCollection(strURL)
            For Each key As String In nvcQueryStringCollection
                If key.ToLower() = "eventid" Then
                    ' CType converts the key's text directly, so the query value must be numeric
                    ' text for the conversion to succeed.
                    UrlEventID = CType(nvcQueryStringCollection(key), Integer)
                End If
            Next
        ElseIf strURL.ToLower.Trim.Contains("/events/") Then
            Dim UrlSplits() As String = strURL.Split("/"c)
            Dim intEventsIndex As Integer = Array.IndexOf(UrlSplits, "events")
            ' Only a segment that contains a hyphen is examined, and only the text after its last
            ' hyphen is used, so a segment such as "42" with no hyphen leaves the result at 0.
            If UrlSplits(intEventsIndex + 1).Contains("-") Then
                Dim strEventIDSplit() As String = UrlSplits(intEventsIndex + 1).Split("-"c)
                If IsNumeric(strEventIDSplit(strEventIDSplit.Length - 1)) Then
                    UrlEventID = CType(strEventIDSplit(strEventIDSplit.Length - 1), Integer)
                End If
            End If
        End If
        Return UrlEventID
    End Function


#Region "EventPrice Credit Manager"

    ''' <summary>
    ''' Creates a new credit type manager on every call and returns its credit count for the event
    ''' unchanged, as a Double.
    ''' </summary>
    Public Shared Function EventPrice_Credit_GetCreditCount(ByVal intEventID As Integer) As Double
        Dim objEventPriceCreditManager As New WC_EventPriceCreditTypeManager
        Return objEventPriceCreditManager.GetCreditCountFromEventID(intEventID)
    End Function

    ''' <summary>
    ''' Same pattern as the event overload, but asks the manager for the credits attended by a
    ''' single attendee.
    ''' </summary>
    Public Shared Function EventPrice_Credit_GetCreditCountByAttendeeID(ByVal intAttendeeID As Integer) As Double
        Dim objEventPriceCreditManager As New WC_EventPriceCreditTypeManager
        Return objEventPriceCreditManager.GetAttendedCreditCountFromAttendeeID(intAttendeeID)
    End Function

#End Region


#Region "Contact Commands"
    ''' <summary>
    ''' Opens a blank contact insert form as a new tab, and only when the contacts permission check
    ''' passes.
    ''' </summary>
    Public Shared Sub Contact_NewContact()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Contacts_Module, False) = True Then
            WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmContactsInsert(), False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Fills the profile ID box before the form is added to the workspace, so the new contact opens
    ''' already linked to that profile.
    ''' </summary>
    Public Shared Sub Contact_NewContact(ByVal ProfileID As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Contacts_Module, False) = True Then
            Dim frmContacts As New Belbenix.frmContactsInsert()
            frmContacts.txtProfileID.Text = ProfileID.ToString
            WC_WPFApplicationHelper.AddWorkspaceTab(frmContacts, False, "", "")
        End If
    End Sub


    ''' <summary>
    ''' Makes no CanExecuteCommand call, unlike the other contact commands. It fills the task,
    ''' profile and project before the form shows itself through its own show method instead of
    ''' being added as a tab here.
    ''' </summary>
    Public Shared Sub Contact_NewContactFromTask(ByVal TaskID As Integer, ByVal ProfileID As Integer, ByVal ProjectID As Integer)
        Dim frmContacts As New Belbenix.frmContactsInsert()
        frmContacts.txtTaskID.Text = TaskID.ToString
        frmContacts.txtProfileID.Text = ProfileID.ToString
        frmContacts.ProjectID = ProjectID
        frmContacts.ShowInSelvaTix()
    End Sub

    Public Shared Sub Contact_ViewContacts(ByVal ContactIDs As List(Of Integer))
        Dim frmContacts As New Belbenix.frmContactsMain()
        ' The form is given query text rather than loaded records. IDs {3, 7} give "Select * From
        ' Contact Where ContactID In (3,7)", provided the helper joins the values with commas as
        ' its name says.
        frmContacts.txtSQLText.Text = "Select * From Contact Where ContactID In " & "(" & WC_ListHelper.ConvertListToCommaSeperatedString(ContactIDs, False) & ")"
        frmContacts.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' Wraps the single ID in a one-element list so it can reuse the multi-contact view.
    ''' </summary>
    Public Shared Sub Contact_ViewContact(ByVal ContactID As Integer)
        Contact_ViewContacts(New List(Of Integer)({ContactID}))
    End Sub

    ''' <summary>
    ''' Keeps at most one contacts browser open from this command. If a form of that type is already
    ''' a workspace tab, that tab is selected instead of adding a new one.
    ''' </summary>
    Public Shared Sub Contact_FindContacts()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Contacts_Module, False) = True Then
            If Not WC_WPFApplicationHelper.IsWorkspaceFormOpen(GetType(Belbenix.frmContactsBrowser)) Then
                WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmContactsBrowser(), False, "", "")
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(Belbenix.frmContactsBrowser))
            End If
        End If
    End Sub


#End Region


#Region "Sales Opportunity Commands"

    ''' <summary>
    ''' Runs no permission check and opens a new insert tab on every call.
    ''' </summary>
    Public Shared Sub SalesOpportunity_NewSalesOpportunity()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSalesOpportunityInsert(), False, "", "")
    End Sub

    ''' <summary>
    ''' Runs no permission check and does not look for an open browser, so each call adds another
    ''' tab.
    ''' </summary>
    Public Shared Sub SalesOpportunity_FindSalesOpportunites()
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmSalesOpportunityBrowser(), False, "", "")
    End Sub

#End Region


#Region "Invoice Commands"

    Public Shared Sub Invoice_NewInvoice()
        Dim objfrmInvoicesMain As New Belbenix.frmInvoicesMain
        ' The invoice form is given the open form named "frmMain" as its MDI parent before edit
        ' mode is set and the tab is added.
        objfrmInvoicesMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        objfrmInvoicesMain.InvoicesEditMode = Belbenix.frmInvoicesMain.EnumInvoicesEditMode.NewInvoice
        WC_WPFApplicationHelper.AddWorkspaceTab(objfrmInvoicesMain, False, "", "")
    End Sub

    ''' <summary>
    ''' Works like the parameterless overload, but also fills the profile ID box so the new invoice
    ''' starts for that profile.
    ''' </summary>
    Public Shared Sub Invoice_NewInvoice(ByVal ProfileID As Integer)
        Dim objfrmInvoicesMain As New Belbenix.frmInvoicesMain
        objfrmInvoicesMain.MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")

        objfrmInvoicesMain.InvoicesEditMode = Belbenix.frmInvoicesMain.EnumInvoicesEditMode.NewInvoice
        objfrmInvoicesMain.txtProfileID.Text = ProfileID.ToString
        WC_WPFApplicationHelper.AddWorkspaceTab(objfrmInvoicesMain, False, "", "")
    End Sub

    ''' <summary>
    ''' Uses the same reuse-or-open pattern as the contacts browser, but is gated by the revenue
    ''' permission.
    ''' </summary>
    Public Shared Sub Invoice_FindInvoices()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            If Not WC_WPFApplicationHelper.IsWorkspaceFormOpen(GetType(Belbenix.frmInvoiceBrowser)) Then
                WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmInvoiceBrowser(), False, "", "")
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(Belbenix.frmInvoiceBrowser))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows the invoice browser modally as a lookup form with tab index 2 preselected, then reads
    ''' its selection after the dialog closes. It returns the first selected invoice number. It
    ''' returns 0 when permission is denied, when the selection is Nothing, or when nothing was
    ''' selected.
    ''' </summary>
    Public Shared Function Invoice_LookUpInvoice() As Integer
        Dim intInvoiceNum As Integer = 0
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim objfrmInvoiceLookUp As New Belbenix.frmInvoiceBrowser
            objfrmInvoiceLookUp.IsLookUpForm = True
            objfrmInvoiceLookUp.TabControl1.SelectedIndex = 2
            objfrmInvoiceLookUp.ShowDialog()
            ' Only the first number is used, even if the user selected several invoices.
            If Not objfrmInvoiceLookUp.SelectedInvoiceNumbers Is Nothing AndAlso objfrmInvoiceLookUp.SelectedInvoiceNumbers.Count > 0 Then intInvoiceNum = objfrmInvoiceLookUp.SelectedInvoiceNumbers(0)
        End If
        Return intInvoiceNum
    End Function


    ''' <summary>
    ''' Multi-select variant of the lookup. It returns an empty list when permission is denied or
    ''' nothing is selected, and otherwise returns the form's SelectedInvoiceNumbers list.
    ''' </summary>
    Public Shared Function Invoice_LookUpInvoices() As List(Of Integer)
        Dim lstInvoiceNums As New List(Of Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim objfrmInvoiceLookUp As New Belbenix.frmInvoiceBrowser
            objfrmInvoiceLookUp.TabControl1.SelectedIndex = 2
            objfrmInvoiceLookUp.IsLookUpForm = True
            objfrmInvoiceLookUp.ShowDialog()
            If Not objfrmInvoiceLookUp.SelectedInvoiceNumbers Is Nothing AndAlso objfrmInvoiceLookUp.SelectedInvoiceNumbers.Count > 0 Then lstInvoiceNums = objfrmInvoiceLookUp.SelectedInvoiceNumbers
        End If
        Return lstInvoiceNums
    End Function

    'US2356
    Public Shared Sub Invoice_LookUpInvoices(ByRef invoiceNums As List(Of Integer))
        Dim lstInvoiceNums As New List(Of Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim objfrmInvoiceLookUp As New Belbenix.frmInvoiceBrowser
            objfrmInvoiceLookUp.TabControl1.SelectedIndex = 0
            objfrmInvoiceLookUp.IsLookUpForm = True
            ' The given invoice numbers are loaded into the browser before it is shown, with tab
            ' index 0 selected instead of 2. Any result other than OK ends the command without
            ' opening anything.
            objfrmInvoiceLookUp.AddInvoiceNumbers(invoiceNums)
            If objfrmInvoiceLookUp.ShowDialog() = Forms.DialogResult.OK Then
                ' On OK the first selected invoice is opened through Invoice_ViewInvoice, which
                ' checks the revenue permission again.
                Invoice_ViewInvoice(objfrmInvoiceLookUp.SelectedInvoiceNumbers(0))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Checks permission here, and Invoice_ViewInvoices checks it again before the form is built.
    ''' </summary>
    Public Shared Sub Invoice_ViewInvoice(ByVal InvoiceNum As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Invoice_ViewInvoices(WC_ListHelper.ConvertIntegerToListOfInteger(InvoiceNum))
        End If
    End Sub


    Public Shared Sub Invoice_ViewInvoices(ByVal InvoiceNums As List(Of Integer))
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim frmInvoiceMain As New Belbenix.frmInvoicesMain()
            frmInvoiceMain.InvoicesEditMode = Belbenix.frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
            ' The form is put in EditInvoice mode and given query text for the invoices. For
            ' example {10, 11} gives "Select * From Invoice Where InvoiceNum In (10,11)".
            frmInvoiceMain.txtSQLText.Text = "Select * From Invoice Where InvoiceNum In " & "(" & WC_ListHelper.ConvertListOfIntegerToCSV(InvoiceNums) & ")"
            frmInvoiceMain.ShowInSelvaTix()
        End If
    End Sub

    ''' <summary>
    ''' The open tab is found and selected by its title text. The literal "Auto Generate Invoices"
    ''' appears three times here and must stay identical in all three places for an open tab to be
    ''' reused.
    ''' </summary>
    Public Shared Sub Invoice_AutoGenerateInvoices()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim strTab As String = "Auto Generate Invoices"
            If WC_WPFApplicationHelper.IsWorkspaceTabOpen(strTab) Then
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab("Auto Generate Invoices")
            Else
                Dim userControl As New ucAutoGenerateInvoices
                Dim viewModel As New WC_AutoGenerateInvoicesViewModel
                ' Binds a new view model to the user control before the tab is added, so each
                ' newly opened tab gets its own state.
                userControl.DataContext = viewModel

                WC_WPFApplicationHelper.AddWorkspaceTab(userControl, "Auto Generate Invoices", "", False, True)
            End If
        End If
    End Sub

    'US2757
    Public Shared Sub Invoice_ImportInvoices()
        ' Creates a logon token from the current application instance's username, password, user
        ' number, catalog and connection string. It appends the token to the secure import
        ' invoices page URL as the "token" query parameter and opens that URL in the default
        ' browser.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim ssoToken As String

            'Get token using current app instance values 
            ssoToken = New WC_LogonManager().CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)

            Dim urlBuilder As New WC_SystemURLManager()
            Dim url = WC_WPFCommonDataManager.SystemURLManager.GetWebClientImportInvoicesPage_FullQualified_Secure()
            url = WC_QueryStringHelper.AppendQueryStringParameterToURL(url, "token", ssoToken)
            WebBrowsing_ViewWebPageInDefaultBrowser(url)
        End If

    End Sub

    ''' <summary>
    ''' Differs from Invoice_ViewInvoiceReport only in the fifth argument passed to
    ''' Report_ViewReport, which is True here and False there. Both use the same report path and the
    ''' same single InvoiceNum parameter.
    ''' </summary>
    Public Shared Sub Invoice_PrintInvoiceReport(ByVal intInvoiceNum As Integer)
        Dim lstParams As New ArrayList()
        Dim strReportPath As String

        strReportPath = "\Reports\Revenue_InvoicesInvoiceNumParam.rpt"

        ' Each report parameter is a three-element Object array of name, an empty middle entry and
        ' the value, added to an ArrayList that Report_ViewReport receives.
        Dim objInvoiceNumParam() As Object = {"InvoiceNum", "", intInvoiceNum}
        lstParams.Add(objInvoiceNumParam)

        Report_ViewReport(strReportPath, lstParams, False, 0, True, False, False)
    End Sub

    Public Shared Sub Invoice_ViewInvoiceReport(ByVal intInvoiceNum As Integer)
        Dim lstParams As New ArrayList()
        Dim strReportPath As String

        strReportPath = "\Reports\Revenue_InvoicesInvoiceNumParam.rpt"

        Dim objInvoiceNumParam() As Object = {"InvoiceNum", "", intInvoiceNum}
        lstParams.Add(objInvoiceNumParam)

        Report_ViewReport(strReportPath, lstParams, False, 0, False, False, False)
    End Sub

#End Region

#Region "Payment Commands"

    ''' <summary>
    ''' Opens a blank payment insert tab when the revenue permission check passes.
    ''' </summary>
    Public Shared Sub Payment_NewPayment()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmPaymentInsert(), False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Works like the blank payment command, but fills the profile ID box first.
    ''' </summary>
    Public Shared Sub Payment_NewPayment(ByVal ProfileID As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim objNewPayment As Belbenix.frmPaymentInsert = New Belbenix.frmPaymentInsert
            objNewPayment.txtProfileID.Text = ProfileID.ToString
            WC_WPFApplicationHelper.AddWorkspaceTab(objNewPayment, False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Sets the invoice the payment form should open for, and fills the profile ID with the profile
    ''' that owns that invoice, looked up through the revenue manager.
    ''' </summary>
    Public Shared Sub Payment_NewPaymentForInvoice(ByVal InvoiceNum As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim objNewPayment As Belbenix.frmPaymentInsert = New Belbenix.frmPaymentInsert
            objNewPayment.OpenPaymentsForInvoiceNumber = InvoiceNum
            objNewPayment.txtProfileID.Text = WC_RevenueManager.GetProfielIDForInvoice(InvoiceNum).ToString
            WC_WPFApplicationHelper.AddWorkspaceTab(objNewPayment, False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Makes no CanExecuteCommand call. It loads the requested invoices with their profile's ASF
    ''' value and several derived columns, keeps only invoices that have no rows in InvoicePayments,
    ''' and collects the accounting package IDs of their revenue items. It then shows the auto
    ''' payment form modally. Any exception is caught and shown in a message box, so none reaches
    ''' the caller.
    ''' </summary>
    Public Shared Sub Payment_NewPaymentForInvoices(ByVal InvoiceNumbers As List(Of Integer))
        Try

            Dim arlAccountingPackageConfig As New ArrayList
            Dim arlItemNums As New ArrayList

            Dim objInvoiceAutoPayment As New Belbenix.frmInvoiceAutoGeneratePayment

            ' An empty list skips every query and shows only the warning message.
            If InvoiceNumbers.Count > 0 Then
                'A MessageBox should be shown only when there are no invoice numbers selected is a list. 
                ' Add value to the grid combining the following tables based on invoice num in the list 
                ' (only if there are no payments associated to invoices)

                Dim Objsql As New WC_Data(String.Empty)
                Dim strSQL As String = ""
                ' Derived columns, each with a default when no row matches. SoldByName and
                ' CollectionRepName default to an empty string, RevenueItem is the item name of a
                ' line item, and MemberSince defaults to '1/1/1900'. InvoiceAnchorMonth comes from
                ' a line item's billing. ProfileDuesAnchorMonth is the highest anchor month among
                ' the profile's active dues-type billings that never expire or expire after now.
                Dim strNewInvoiceColumns As String = " ISNULL((Select top 1 username From users Inner Join InvoiceLineItem On Users.UserNum = InvoiceLineItem.SoldBy And InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), '') as SoldByName, " &
                                                     "ISNULL((Select top 1 username From users Where Invoice.Collectionrep = Users.Usernum), '') as CollectionRepName, " &
                                                      "ISNULL((Select top 1 ItemName From InvoiceLineItem Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum And InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), '') as RevenueItem, " &
                                                     "ISNULL((Select top 1 MemberSince From Member Where member.profileID = Invoice.ProfileID), '1/1/1900') as MemberSince, " &
 "ISNULL((Select top 1 AnchorMonth From InvoiceLineItem inner join Billing on  Billing.BillingID = InvoiceLineItem.BillingId Where InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum), 0) as InvoiceAnchorMonth, " &
"ISNULL((SELECT MAX(Billing.AnchorMonth)  FROM Billing INNER JOIN RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum  WHERE (Billing.Inactive = 0) AND (Billing.BillingExpires = 0 or (Billing.BillingExpires = 1 AND Billing.BillingExpireDate > GetDate()))  AND (RevenueItems.DuesType = 1) AND (Billing.ProfileID = Invoice.ProfileID) ), 0) AS ProfileDuesAnchorMonth  "

                strSQL = "Select Invoice.*, Profile.ASF From Invoice Inner Join Profile ON Invoice.ProfileID = Profile.ProfileID  WHERE Invoice.InvoiceNum IN (" & WC_ListHelper.ConvertListOfIntegerToCSV(InvoiceNumbers) & ")"
                ' The base query is uppercased and then every SELECT in it is replaced, from
                ' position 1 with a count of -1. Replace scans only the original string, so the
                ' SELECT words inside the inserted columns are not expanded again. The result
                ' begins "SELECT <derived columns>, INVOICE.*, PROFILE.ASF FROM ...", with the
                ' inserted column text keeping its original case.
                strSQL = Replace(strSQL.ToUpper, "SELECT", " SELECT " & strNewInvoiceColumns & ", ", 1, -1, CompareMethod.Binary)

                Dim dsInvoices As New Belbenix.dsInvoicesAndProfiles
                ' Table 0 of the typed dataset is cleared before the fill, so it holds only rows
                ' from this query.
                dsInvoices.Tables(0).Clear()

                Objsql.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsInvoices.Tables(0))

                Dim arlInvoicesWithoutPayments = New ArrayList
                ' Walks the filled rows from last to first, so rows are imported into the form's
                ' dataset in reverse of their fill order. One COUNT query runs per invoice, and
                ' only invoices with a count of 0 are imported.
                For intInvoiceRowCount As Integer = dsInvoices.Tables(0).Rows.Count - 1 To 0 Step -1
                    If CType(Objsql.ExecuteScalarCommand("Select Count(*) from InvoicePayments Where InvoiceNumber = " & dsInvoices.Tables(0).Rows(intInvoiceRowCount)("InvoiceNum").ToString, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer) = 0 Then
                        arlInvoicesWithoutPayments.Add(dsInvoices.Tables(0).Rows(intInvoiceRowCount)("InvoiceNum"))
                        objInvoiceAutoPayment.DsInvoicesAndProfiles1.Tables(0).ImportRow(dsInvoices.Tables(0).Rows(intInvoiceRowCount))
                    End If
                Next

                ' Item numbers are gathered from every requested invoice, including any that were
                ' excluded above because they have payments.
                Objsql.OpenDataReader("Select Distinct ItemNum From InvoiceLineItem Where InvoiceNum in (" & WC_ListHelper.ConvertListOfIntegerToCSV(InvoiceNumbers) & ")",
                                      CommandType.Text, Nothing)

                ' GetInt32 requires ItemNum to read as a 32-bit integer.
                Do While Objsql.DataReader.Read()
                    arlItemNums.Add(Objsql.DataReader.GetInt32(0))
                Loop
                ' The reader is closed before the same data object opens the next reader.
                Objsql.CloseDataReader()

                'Order of Execution : First
                Objsql.OpenDataReader("Select Distinct AccountingPackageID From RevenueItems Where ItemNum in (" & Objsql.ConvertArraylistToCommaSeperatedString(arlItemNums) &
                                      ")", CommandType.Text, Nothing)
                ' Each distinct accounting package ID is passed to the form. An ID of 0 also sets
                ' IncludeNone, so invoices whose items have no package are still represented.
                Do While Objsql.DataReader.Read()
                    objInvoiceAutoPayment.AddAccountingPackageIDs(Objsql.DataReader.GetInt32(0))
                    If Objsql.DataReader.GetInt32(0) = 0 Then objInvoiceAutoPayment.IncludeNone = True
                Loop
                Objsql.CloseDataReader()

                ' The data object is disposed once both readers are done, before the form loads
                ' its own package information.
                Objsql.Dispose()

                ' Runs only after every package ID has been added, so the form loads information
                ' for the complete set.
                objInvoiceAutoPayment.GetAccountingPackageInfo()

                ' Modal, so the command returns only after the user closes the auto payment form.
                objInvoiceAutoPayment.ShowDialog()
            Else
                ' Reached only when the list passed in is empty.
                Forms.MessageBox.Show("Please select invoices with outstanding balances that do not have any payments.", "Notice", Forms.MessageBoxButtons.OK, Forms.MessageBoxIcon.Warning)
            End If

        Catch ex As Exception

            ' Shows the exception message with an Information icon under an "Error" caption.
            Forms.MessageBox.Show(ex.Message, "Error", Forms.MessageBoxButtons.OK, Forms.MessageBoxIcon.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Unlike the invoice and contact browsers, this does not check for an already open payment
    ''' browser, so each call adds a new tab.
    ''' </summary>
    Public Shared Sub Payment_FindPayments()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmPaymentBrowser(), False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Delegates directly to the credit card utility and returns its result unchanged.
    ''' </summary>
    Public Shared Function Payment_ValidCreditCard(ByVal strCCNumber As String) As Boolean
        Return WC_CreditCardUtilities.ValidCreditCard(strCCNumber)
    End Function

    ''' <summary>
    ''' Opens the credit card charge route of the back-office single-page app.
    ''' </summary>
    Public Shared Function Payment_CreditCardProcessing()
        WebBrowsing_ViewWebPageInBackOfficeSpaApp("/revenue/epayment/creditcard/charge")
    End Function

    ''' <summary>
    ''' Opens the card transactions route of the back-office single-page app.
    ''' </summary>
    Public Shared Function Payment_Transactions()
        WebBrowsing_ViewWebPageInBackOfficeSpaApp("/revenue/epayment/cardpointe/transactions")
    End Function

#End Region


#Region "PaymentType Commands"

    ''' <summary>
    ''' Returns the manager's table for the payment type, replacing the empty table created on the
    ''' line above.
    ''' </summary>
    Public Shared Function PaymentType_GetPaymentTypeDataTableFromPaymentTypeID(ByVal PaymentTypeID As Integer) As DataTable
        Dim dt As New DataTable
        Dim objPaymentTypeManager As New WC_PaymentTypesManager
        dt = objPaymentTypeManager.GetPaymentTypeDataTable(PaymentTypeID)
        Return dt
    End Function

#End Region

#Region "Adjustment Commands"

    ''' <summary>
    ''' The status progress bar starts before the permission check and stops at the end in both
    ''' outcomes. Wizard pages are added in order: start, find transaction, select invoice, save
    ''' adjustment and credit card refund. The completion page is set separately as the summary
    ''' page.
    ''' </summary>
    Public Shared Sub Adjustments_AdjustmentWizard()
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim viewModel As New WC_AdjustmentWizardViewModel
            Dim wizardControlContainer As New ucWizardContainer

            wizardControlContainer.HeaderImageSource = WC_WPFApplicationHelper.GetResourceImageFromRelativePath("/images/carRevenueIcon.png")
            wizardControlContainer.Title = viewModel.DisplayName

            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardStart)
            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardFindTransaction)
            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardSelectInvoice)
            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardSaveAdjustment)
            viewModel.WizardControlCollection.Add(New ucCCRefundWizardSaveRefund)
            viewModel.WizardSummaryPage = New ucAdjustmentWizardComplete

            wizardControlContainer.DataContext = viewModel

            WC_WPFApplicationHelper.AddWorkspaceTab(wizardControlContainer, "Adjustment Tool", "", False, True)
        End If
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    ''' <summary>
    ''' Preconfigured variant of the wizard. The three flags are tested in order LineItem, Payment,
    ''' UnappliedPayment, and only the first True one sets a mode. For example, LineItem = True with
    ''' Payment = True gives only an invoice adjustment. Any True flag sets StartPage to 3;
    ''' otherwise it stays at the Integer default of 0.
    ''' </summary>
    Public Shared Sub Adjustments_AdjustmentWizard(ByVal invoiceNum As Integer, ByVal LineItem As Boolean, ByVal Payment As Boolean, ByVal UnappliedPayment As Boolean, Optional ByVal BackButtonDisabled As Boolean = False, Optional ByVal UnappliedPaymentId As Integer = 0, Optional ByVal profileId As Integer = 0, Optional ByVal Amount As Double = 0)
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            Dim viewModel As New WC_AdjustmentWizardViewModel
            viewModel.UnappliedPaymentId = UnappliedPaymentId
            Dim wizardControlContainer As New ucWizardContainer
            Dim StartPage As Integer
            wizardControlContainer.HeaderImageSource = WC_WPFApplicationHelper.GetResourceImageFromRelativePath("/images/carRevenueIcon.png")
            wizardControlContainer.Title = viewModel.DisplayName

            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardStart)
            ' Kept in a variable so it can be given the view model and made to search directly
            ' when a profile ID is passed.
            Dim findTrans = New ucAdjustmentWizardFindTransaction
            viewModel.WizardControlCollection.Add(findTrans)
            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardSelectInvoice)
            viewModel.WizardControlCollection.Add(New ucAdjustmentWizardSaveAdjustment)
            viewModel.WizardControlCollection.Add(New ucCCRefundWizardSaveRefund)
            viewModel.WizardSummaryPage = New ucAdjustmentWizardComplete

            If LineItem = True Then
                viewModel.IsInvoiceAdjustment = True
            ElseIf Payment = True Then
                viewModel.IsPaymentAdjustment = True
            ElseIf UnappliedPayment = True Then
                viewModel.IsUnappliedPaymentAdjustment = True
                viewModel.UnappliedPaymentId = UnappliedPaymentId

                ' For an unapplied payment, the linked card transaction is looked up. Only a
                ' transaction with an amount above 0 prompts the user, and only a Yes answer marks
                ' it for refund.
                Dim ccTransaction As WC_CreditCardTransaction = New WC_CreditCardTransactionManager().GetCC_TransactionFromUnappliedPaymentId(UnappliedPaymentId)

                If Not ccTransaction Is Nothing Then
                    If ccTransaction.Amount > 0 Then
                        If Forms.MessageBox.Show("The unapplied payment you selected has an associated credit card transaction.  Would you like to refund the amount tied to this unapplied payment?", "Question", Forms.MessageBoxButtons.YesNo, Forms.MessageBoxIcon.Question) = Forms.DialogResult.Yes Then
                            viewModel.RefundUnappliedPaymentCreditCardTransaction = True
                        End If
                    End If
                End If

            End If

            If LineItem = True Or Payment = True Or UnappliedPayment = True Then
                StartPage = 3

            End If

            viewModel.BackButtonDisabled = BackButtonDisabled

            ' A positive invoice number takes priority and sets up a search by invoice. A profile
            ' ID is used only when invoiceNum is not positive.
            If invoiceNum > 0 Then
                viewModel.FindByInvoiceNumber = True
                viewModel.SelectedInvoiceNum = invoiceNum
                viewModel.QuickSearchText = invoiceNum.ToString
            ElseIf profileId > 0 Then
                viewModel.FindByProfileID = True
                viewModel.SelectedProfileID = profileId
                viewModel.QuickSearchText = profileId.ToString
                ' Always true when invoiceNum is 0. For example, invoiceNum 0 with profileId 55
                ' opens the adjustment insert form for profile 55 with the unapplied payment ID,
                ' instead of opening the wizard. The amount box is filled only when Amount is not
                ' 0.
                If invoiceNum = 0 Then
                    Dim frmAddCreditCardPayer As New Belbenix.frmAdjustmentInsert
                    frmAddCreditCardPayer.txtProfileID.Text = profileId.ToString
                    frmAddCreditCardPayer.txtUnappliedPaymentID.Text = UnappliedPaymentId.ToString
                    If Not Amount = 0 Then
                        frmAddCreditCardPayer.txtAmount.Text = Amount.ToString
                    End If
                    WC_WPFApplicationHelper.AddWorkspaceTab(frmAddCreditCardPayer, False, "", "")
                    ' The progress bar is stopped here because Exit Sub skips the stop call at the
                    ' end of the method.
                    WC_WPFApplicationHelper.StopStatusProgressBar()
                    Exit Sub
                End If

            End If

            ' Gives the container the start page chosen above, 3 for a preselected adjustment type
            ' or 0 otherwise, before its view model is bound.
            wizardControlContainer.StartPageOverride = StartPage
            wizardControlContainer.DataContext = viewModel
            ' Reached with a positive profileId when invoiceNum is positive, which runs a search
            ' by invoice, or negative, which runs a search by profile. The search runs before the
            ' tab is added.
            If profileId > 0 Then
                findTrans.DataContext = viewModel
                findTrans.TriggerSearch()
            End If

            WC_WPFApplicationHelper.AddWorkspaceTab(wizardControlContainer, "Adjustment Tool", "", False, True)
        End If
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

#End Region

#Region "Credit Card Commands"
    'US5492 Display Credit Card Transactions for invoices
    Public Shared Sub CreditCard_ViewCreditCardTransactionsForInvoiceNums(ByVal InvoiceNums As List(Of Integer))
        ' Loads the card transactions for the given invoices. When there are any, it opens the
        ' credit card payments list filtered with a SQL where clause on their transaction IDs.
        ' When there are none, it shows an information message and opens no tab.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, False) = True Then
            Dim frmCreditCards As New Belbenix.frmCreditCardPayments

            ' The form is created before the transactions are checked, but it is added to the
            ' workspace only when at least one transaction is found.
            Dim lstAllTransactions As List(Of WC_CreditCardTransaction) = New WC_CreditCardTransactionManager().GetCC_TransactionsForInvoiceNums(InvoiceNums)
            ' If there are transactions, show the Credit Card Payments list window and pass it a search criteria to select the CC Transactions for the selected Invoice Numbers
            If lstAllTransactions.Count > 0 Then
                Dim lstTransactionIds As New List(Of Integer)
                ' Add all Credit Card Transaction Ids based on InvoiceNum
                For Each CCObject As WC_CreditCardTransaction In lstAllTransactions
                    ' Only the transaction ID is kept from each transaction, for the IN list of
                    ' the where clause.
                    lstTransactionIds.Add(CCObject.ID)
                Next
                If lstTransactionIds.Count > 0 Then
                    ' list of CC_TransactionIds
                    frmCreditCards.SQLWhereStatement = " Where CC_TransactionID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(lstTransactionIds) & ")"
                    ' Show the CreditCards window
                    WC_WPFApplicationHelper.AddWorkspaceTab(frmCreditCards, False, "", "")
                End If
            Else
                ' Reached when the manager returns an empty list for the selected invoices.
                WC_WPFDisplayMessage.DisplayInformationMessage("There are no Credit Card Transactions for the selected Invoices", Nothing)
            End If
        End If
    End Sub
#End Region
End Class
