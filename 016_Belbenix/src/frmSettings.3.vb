' Loads, gates and saves the settings screen. On load, GetSetUp reads the automatic-receipt
' settings into the mobj_ConfigSettings field and pushes them into controls. It then fills the
' fixed pick-lists and lookup tables and reloads the Settings table into DsSettings1. Last, it
' removes tab pages and shows overlay labels according to the licence, the legacy-client flag, the
' standard-version check and the number of card gateways. Saving runs cmdSave_Click, then
' SaveConfigSettings, then an Informz daily-sync request, then UpdateSettingsTable, which writes
' each changed Settings row and its Informz and MailChimp settings and then reloads the table
' through GetSettings.
Imports System.IO
Imports Microsoft.Dynamics.GP.eConnect
Imports Microsoft.Dynamics.GP.eConnect.MiscRoutines
Imports Xceed.Ftp
Imports BelreNo
Imports WelviNo
Imports TelviTo
Imports SyvaLio
Imports WC_Communication

Partial Public Class frmSettings
    Inherits WC_WindowsForm

    ''' <summary>
    ''' GetSetUp runs to completion before ShowARBInfo, so every dataset load and licence check is
    ''' done by the time ShowARBInfo is called; an exception from any loader is rethrown and leaves
    ''' the Load handler.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
        Call ShowARBInfo()
    End Sub

    Private Sub frmSettings_close(sender As Object, e As System.EventArgs) Handles Me.Closed
    End Sub

    Private Sub GetSetUp()
        ' The connection string comes from the application instance and is set before any of the
        ' loaders below run.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        ' This one licence object drives most of the tab removals, relabelling and overlays that
        ' follow.
        Dim license As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager

        ' Must come before ApplyConfigSettings, which reads the mobj_ConfigSettings field that
        ' this call fills.
        Call GetConfigSettings()
        Call ApplyConfigSettings()

        'SETUP TEXT BOXES
        Dim objFormSetup As New FormSetUp
        Call objFormSetup.ApplyDefaults(Me)

        ' These three pages are removed on every load, whatever the licence or flags.
        TabControl1.TabPages.Remove(TabPage3)
        TabControl1.TabPages.Remove(TabPage15)
        TabControl1.TabPages.Remove(TabPage13)
        ' The CapWiz tab stays when either the CapWiz flag or the CQ Roll Call licence is on. With
        ' CQ Roll Call it is relabelled and its client ID label and box are hidden.
        If Not WC_ApplicationManager.ApplicationInstance.CapWiz AndAlso Not license.HasCQRollCall Then
            TabControl1.TabPages.Remove(tpCapWiz)
        End If
        If license.HasCQRollCall Then
            tpCapWiz.Text = "CQ Roll Call"
            GroupBox11.Text = "CQ Roll Call Settings:"
            Label56.Visible = False
            txtCapWizClientID.Visible = False
        End If
        If Not WC_ApplicationManager.ApplicationInstance.SocialNetwork Then
            TabControl1.TabPages.Remove(tpSocialNetwork)
        End If

        ' Each loader appends rows to its dataset without clearing it first, so the fixed None,
        ' All User Roles and method rows are added once per call of GetSetUp.
        Call LoadSMTPDeliveryMethodDataset()
        Call LoadUserRolesDataset()
        Call LoadPaymentTypes()
        Call LoadCCProcessMethods()
        Call GetAffinityTypes()
        Call GetContentTypes()
        ' GetSettings must run before the card-on-file block below, which edits the first row of
        ' DsSettings1.Settings.
        Call GetSettings()
        Call GetUsers()
        Call GetHTMLTemplates()
        Call GetCurrentUserDashboardSettings()
        Call GetContactTypes()
        Call GetAffCodes()
        Call GetInformzAffCodes()
        Call GetMailChimpAffCodes()

        ' GetTabPageObject finds pages by caption text, so these removals depend on the tab
        ' captions matching exactly.
        If WC_ApplicationManager.ApplicationInstance.IsLegacyClient Then
            TabControl1.TabPages.Remove(GetTabPageObject("Tasks"))
            TabControl1.TabPages.Remove(GetTabPageObject("Sales"))
            TabControl1.TabPages.Remove(GetTabPageObject("Faxing"))
            TabControl1.TabPages.Remove(GetTabPageObject("Audit Trail"))
        End If

        ' The per-control decision is left to the IG_Version instance; nothing here runs unless
        ' the shared standard-version check is true.
        If IG_Version.IsStandardVersion Then
            Dim igVersion As New IG_Version

            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditAdjustment)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditBilling)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditInvoice)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditPayment)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditProfile)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditSalesOpportunity)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditTasks)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditAffiliations)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkAuditEventRegistration)
            igVersion.DisableCheckboxForStandardVersionIfNecessary(chkprospectProtection)

            igVersion.DisableTabPageForStandardVersionIfNecessary(tpExactTarget)
            igVersion.DisableTabPageForStandardVersionIfNecessary(tpFaxing)
        End If

        ' For a legacy client, "Tasks" and "Faxing" may already be removed above. The lookup then
        ' finds no page and returns a detached TabPage instead.
        If license.HasSyvaTixCore Then
            GroupBox10.Visible = False
            TabControl2.TabPages.Remove(tpExactTarget2)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(GetTabPageObject("Tasks"))
            TabControl1.TabPages.Remove(GetTabPageObject("Faxing"))
        End If
        '============================================
        'CardOnFileEnabled
        '============================================

        Dim ccManager As New WC_CCGatewaysManager
        ' With more than one gateway, card-on-file is forced off whatever the licence. EVRATOR admins
        ' get no exemption here.
        If ccManager.GetCCGatewaysCount(False) > 1 Then
            'Disable CardOnFileEnabled if more than one ccgateway has been set up
            chkCardOnFileEnabled.Enabled = False
            DsSettings1.Settings.FirstOrDefault.CardOnFileEnabled = False
            lblCardOnFileDisabledOverlay.Visible = True
            lblCardOnFileDisabledOverlay.BringToFront()
        End If
        ' EVRATOR admins skip the licence check. This only sets the tooltip and overlay and never
        ' turns the checkbox back on after the gateway check above.
        If Not license.HasCardOnFile() AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            chkCardOnFileEnabled.Enabled = False
            ToolTip1.SetToolTip(lblCardOnFileDisabledOverlay, "This feature is not available for your version of BelbeNix Connect. To upgrade your BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100.")
            lblCardOnFileDisabledOverlay.Visible = True
            lblCardOnFileDisabledOverlay.BringToFront()
        End If

        '============================================
        'ARBEnabled
        '============================================

        If Not license.HasArb() AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            chkARBEnabled.Enabled = False
            lblArbDisabledOverlay.Visible = True
            lblArbDisabledOverlay.BringToFront()
            ToolTip1.SetToolTip(lblArbDisabledOverlay, "This feature is not available for your version of BelbeNix Connect. To upgrade your BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100.")
        End If

        '==============================================
        ' Mail Provider
        '==============================================

        If Not license.HasSalesOpportunities() Then
            TabPage4.Controls.Add(lblEmailProvidersDisabledOverlay)
            lblEmailProvidersDisabledOverlay.Visible = True
            lblEmailProvidersDisabledOverlay.BringToFront()
        End If

        '==============================================
        'WEBSITE ADMINISTRATION / SETTINGS
        '==============================================
        If Not Me.DesignMode AndAlso Not license.HasHtmlTemplates() AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            TabPage11.Controls.Add(lblHtmlTemplateDisabledOverlay)
            tpExactTarget.Controls.Add(lblEmailDisabledOverlay)
            TabPage6.Controls.Add(lblEmailDisabledOverlay)

            lblHtmlTemplateDisabledOverlay.Visible = True
            lblHtmlTemplateDisabledOverlay.BringToFront()
            lblEmailDisabledOverlay.Visible = True
            lblEmailDisabledOverlay.BringToFront()
            lblEmailProvidersDisabledOverlay.Visible = True
            lblEmailProvidersDisabledOverlay.BringToFront()
        End If

        '==============================================
        'AUDIT SETTINGS
        '==============================================
        If Not license.HasAuditTrailSettings AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            lblAuditTrailDisabledOverlay.Visible = True
            lblAuditTrailDisabledOverlay.BringToFront()
        End If

        ' GroupBox8 is hidden entirely, rather than overlaid, when the Communicator SMTP licence
        ' is missing.
        If Not license.HasCommunicatorSmtp() Then
            GroupBox8.Visible = False
        End If

        Dim ftManager As New FeatureToggleClient()
        ' With the SyvaTixUnified licence, the MailChimp page is removed from the inner
        ' TabControl2, not from TabControl1.
        If license.HasSyvaTixUnified() Then
            TabControl2.TabPages.Remove(tpMailChimp)
        End If

    End Sub

    ''' <summary>
    ''' Fills the affinity code types sorted by name. Unlike the content and payment lists, no None
    ''' row is added.
    ''' </summary>
    Private Sub GetAffinityTypes()
        Try
            Dim objData As New IG_Data("")
            objData.GetDataAdapter("Select AffCodeType, AffCodeTypeID From AffCodeType Order By AffCodeType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsAffCodeTypes.Tables(0))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The None row, with ContentTypeID 0, is added before Fill, so it stays first ahead of the
    ''' name-sorted rows from WebContentType.
    ''' </summary>
    Private Sub GetContentTypes()
        Try
            Dim objData As New IG_Data("")
            Dim objRow As DataRow

            'Add node for NONE
            objRow = dsContentTypes.Tables(0).NewRow
            objRow.Item("ContentType") = "None"
            objRow.Item("ContentTypeID") = 0
            dsContentTypes.Tables(0).Rows.Add(objRow)

            objData.GetDataAdapter("Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsContentTypes.Tables(0))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme as content types: a None row with PaymentTypeID 0 first, then the rows from
    ''' PaymentTypes sorted by name.
    ''' </summary>
    Private Sub LoadPaymentTypes()
        Try
            Dim objRow As DataRow


            'Add node for NONE
            objRow = DsPaymentTypePickList1.Tables(0).NewRow
            objRow.Item("PaymentTypeID") = 0
            objRow.Item("PaymentType") = "None"
            DsPaymentTypePickList1.Tables(0).Rows.Add(objRow)

            With DsPaymentTypePickList1.Tables(0)
                Dim objData As New IG_Data("")
                ' DefaultView.Table is the same table as Tables(0), so Fill appends straight into
                ' it after the None row.
                objData.GetDataAdapter("Select PaymentTypeID, PaymentType From PaymentTypes Order By PaymentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(.DefaultView.Table)
                objData.Dispose()
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two processing-method choices in memory with no query: value 0 validates only and
    ''' value 1 charges in real time.
    ''' </summary>
    Private Sub LoadCCProcessMethods()
        Try
            Dim objRow, objRow2 As DataRow
            '[value, descr]
            ' 0, Validate credit cards on the website, process (charge) them within SyvaTix
            ' 1, Process (charge) credit cards on the website in real time
            objRow = dsCreditCardProcessingMethod.Tables(0).NewRow
            objRow.Item("Value") = 0
            objRow.Item("Descr") = "Validate credit cards on the website, process (charge) them within SyvaTix"
            dsCreditCardProcessingMethod.Tables(0).Rows.Add(objRow)

            objRow2 = dsCreditCardProcessingMethod.Tables(0).NewRow
            objRow2.Item("Value") = 1
            objRow2.Item("Descr") = "Process (charge) credit cards on the website in real time"
            dsCreditCardProcessingMethod.Tables(0).Rows.Add(objRow2)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the three delivery-method choices by column position, with column 0 the numeric value
    ''' and column 1 the description. They are added in value order 0, 1, 2.
    ''' </summary>
    Private Sub LoadSMTPDeliveryMethodDataset()
        Try
            Dim objRow, objRow2, objRow3 As DataRow
            objRow = dsSMTPDeliveryMethod.Tables(0).NewRow
            objRow2 = dsSMTPDeliveryMethod.Tables(0).NewRow
            objRow3 = dsSMTPDeliveryMethod.Tables(0).NewRow
            objRow.Item(0) = 0
            objRow.Item(1) = "Email is sent via network to an SMTP Server (Default)"
            objRow2.Item(0) = 1
            objRow2.Item(1) = "Email is copied to the IIS pick up directory for delivery"
            objRow3.Item(0) = 2
            objRow3.Item(1) = "Email is copied to a specified directory for an external application to deliver"

            dsSMTPDeliveryMethod.Tables(0).Rows.Add(objRow)
            dsSMTPDeliveryMethod.Tables(0).Rows.Add(objRow2)
            dsSMTPDeliveryMethod.Tables(0).Rows.Add(objRow3)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' "All User Roles" with ID 0 goes first, then one row per UserRoles record in Role order.
    ''' </summary>
    Private Sub LoadUserRolesDataset()
        Try
            Dim objData As New IG_Data("")
            Dim objRow As DataRow

            'Add node for NONE
            objRow = dsUserRoles.Tables(0).NewRow
            objRow.Item(0) = 0
            objRow.Item(1) = "All User Roles"
            dsUserRoles.Tables(0).Rows.Add(objRow)

            objData.OpenDataReader("Select RoleID, Role From UserRoles Order By Role ASC")
            Do While objData.DataReader.Read
                objRow = dsUserRoles.Tables(0).NewRow
                ' GetInt32 and GetString expect RoleID to be an integer and Role to be non-null. A
                ' NULL Role makes GetString throw, and the exception is rethrown to the caller.
                objRow.Item(0) = objData.DataReader.GetInt32(0)
                objRow.Item(1) = objData.DataReader.GetString(1)

                dsUserRoles.Tables(0).Rows.Add(objRow)
            Loop
            objData.CloseDataReader()
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Scans every TabControl1 page and compares captions. A later match overwrites an earlier one,
    ''' so with duplicate captions the last page wins. With no match it returns the new TabPage
    ''' created at the start, which belongs to no control; for example, asking for "Faxing" after it
    ''' was removed.
    ''' </summary>
    Public Function GetTabPageObject(ByVal TabPageText As String) As TabPage
        Try
            Dim objTabPage As New TabPage

            Dim j As Integer = 0
            Dim blnFound As Boolean = False
            Do Until j > TabControl1.TabPages.Count - 1
                If TabPageText = TabControl1.TabPages(j).Text Then
                    objTabPage = TabControl1.TabPages(j)
                End If
                j += 1
            Loop
            Return objTabPage
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Each colour button uses the shared ColorDialog1 and stores the colour as an HTML string; for
    ''' example, a custom pure red gives "#FF0000". The dialog result is not checked, so Cancel
    ''' writes the dialog's current colour.
    ''' </summary>
    Private Sub cmdTaskOverdueFontColor_Click(sender As Object, e As System.EventArgs) Handles cmdTaskOverdueFontColor.Click
        ColorDialog1.ShowDialog()
        txtTaskOverdueFontColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub
    Private Sub cmdTaskOverdueBackColor_Click(sender As Object, e As System.EventArgs) Handles cmdTaskOverdueBackColor.Click
        ColorDialog1.ShowDialog()
        txtTaskOverdueBackColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub
    Private Sub cmdTaskConfirmFontColor_Click(sender As Object, e As System.EventArgs) Handles cmdTaskConfirmFontColor.Click
        ColorDialog1.ShowDialog()
        txtTaskConfirmFontColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub
    Private Sub cmdTaskConfirmBackColor_Click(sender As Object, e As System.EventArgs) Handles cmdTaskConfirmBackColor.Click
        ColorDialog1.ShowDialog()
        txtTaskConfirmBackColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' DialogResult.Yes converts to the string "Yes", so this test passes only when the user
        ' picks Yes; on No nothing is saved.
        If MessageBox.Show("Are you sure you want to save these settings?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            Call SaveConfigSettings()

            ' A failed sync request only shows a message. Execution still reaches
            ' UpdateSettingsTable, and the Using block disposes the client even when the call
            ' throws.
            Try
                Using clt As New WebAPIClient()
                    Dim email As String = WC_ApplicationManager.ApplicationInstance.WC_Email
                    clt.Informz.ScheduleDailySync(email)
                End Using
            Catch ex As Exception
                MessageBox.Show($"Settings saved successfully. However an error was encounter while trying to schedule the Informz Daily Sync: {ex.Message}", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            UpdateSettingsTable()
        End If
    End Sub

    ''' <summary>
    ''' Writes each changed Settings row to the database through IG_Settings, then saves the Informz
    ''' and MailChimp settings for that row. It reloads the table at the end whether or not anything
    ''' changed.
    ''' </summary>
    Friend Sub UpdateSettingsTable()
        Dim intRow As Integer = 0
        Dim objRow As dsSettings.SettingsRow

        Try
            ' Commits any pending edit of the bound current row into DsSettings1. Without it, a
            ' value still being edited in a control would not count in HasChanges.
            Me.BindingContext(DsSettings1, "Settings").EndCurrentEdit()
            If DsSettings1.HasChanges Then

                'Commit to the DataBase
                For Each objRow In DsSettings1.Tables("Settings").GetChanges.Rows
                    Dim objSettings As New IG_Settings

                    objSettings.AFFINITY_AffCodeTypeID = objRow.AFFINITY_AffCodeTypeID
                    objSettings.AFFINITY_ContentTypeID = objRow.AFFINITY_ContentTypeID
                    ' The Boolean columns set the matching property to 1 only when True. On False
                    ' the property keeps whatever value the new IG_Settings object starts with.
                    If objRow.AUDIT_Adjustment Then objSettings.AUDIT_Adjustment = 1
                    If objRow.AUDIT_Affiliation Then objSettings.AUDIT_Affiliation = 1
                    If objRow.AUDIT_EventRegistration Then objSettings.AUDIT_EventRegistration = 1
                    If objRow.AUDIT_Billing Then objSettings.AUDIT_Billing = 1
                    If objRow.AUDIT_Invoice Then objSettings.AUDIT_Invoice = 1
                    If objRow.AUDIT_Payment Then objSettings.AUDIT_Payment = 1
                    If objRow.AUDIT_Profile Then objSettings.AUDIT_Profile = 1
                    If objRow.AUDIT_SalesOpportunity Then objSettings.AUDIT_SalesOpportunity = 1
                    If objRow.AUDIT_Tasks Then objSettings.AUDIT_Tasks = 1
                    objSettings.AuthNet_Password = objRow.AuthNet_Password
                    objSettings.AuthNet_TranKey = objRow.AuthNet_TranKey
                    objSettings.AuthNet_Username = objRow.AuthNet_Username
                    objSettings.CapWiz_ClientID = objRow.CapWiz_ClientID
                    objSettings.CapWiz_Password = objRow.CapWiz_Password
                    objSettings.CapWiz_Username = objRow.CapWiz_Username
                    If objRow.CC_AcceptAmex Then objSettings.CC_AcceptAmex = 1
                    If objRow.CC_AcceptDisc Then objSettings.CC_AcceptDisc = 1
                    If objRow.CC_AcceptMC Then objSettings.CC_AcceptMC = 1
                    If objRow.CC_AcceptVisa Then objSettings.CC_AcceptVisa = 1
                    If objRow.CC_HideCCNum Then objSettings.CC_HideCCNum = 1
                    objSettings.COM_DefaultHTMLMessage = objRow.COM_DefaultHTMLMessage
                    objSettings.COM_SMTPDeliveryMethod = objRow.COM_SMTPDeliveryMethod
                    objSettings.COM_SMTPDomain = objRow.COM_SMTPDomain
                    objSettings.COM_SMTPEnableSSL = objRow.COM_SMTPEnableSSL
                    objSettings.COM_SMTPPassword = objRow.COM_SMTPPassword
                    objSettings.COM_SMTPPickupLocation = objRow.COM_SMTPPickupLocation
                    objSettings.COM_SMTPPort = objRow.COM_SMTPPort
                    If objRow.COM_SMTPSendLocally Then objSettings.COM_SMTPSendLocally = 1
                    objSettings.COM_SMTPServer = objRow.COM_SMTPServer
                    objSettings.COM_SMTPTimeout = objRow.COM_SMTPTimeout
                    objSettings.COM_SMTPUsername = objRow.COM_SMTPUsername
                    objSettings.COM_SMTPUseWindowsUserCredentials = objRow.COM_SMTPUseWindowsUserCredentials
                    objSettings.ET_EntityID = objRow.ET_EntityID
                    objSettings.ET_FTPPassword = objRow.ET_FTPPassword
                    objSettings.ET_FTPUsername = objRow.ET_FTPUsername
                    objSettings.ET_Password = objRow.ET_Password
                    objSettings.ET_Username = objRow.ET_Username
                    objSettings.Event_CommunityRequestEmail = objRow.Event_CommunityRequestEmail
                    objSettings.Fax_Password = objRow.Fax_Password
                    objSettings.Fax_Username = objRow.Fax_Username
                    objSettings.ID = objRow.ID
                    objSettings.MDGP_ConnectionString = objRow.MDGP_ConnectionString
                    objSettings.PayPal_IPAddress = objRow.PayPal_IPAddress
                    objSettings.PayPal_Username = objRow.PayPal_Username
                    objSettings.QB_ApplicationDirectory = objRow.QB_ApplicationDirectory
                    objSettings.QB_CompanyFile = objRow.QB_CompanyFile
                    objSettings.Revenue_AnnonymousProfileID = objRow.Revenue_AnnonymousProfileID
                    objSettings.Revenue_CCProcessMethod = objRow.Revenue_CCProcessMethod
                    objSettings.Revenue_DefaultInvoiceReportPath_Browser = objRow.Revenue_DefaultInvoiceReportPath_Browser
                    objSettings.Revenue_DefaultInvoiceReportPath_Menu = objRow.Revenue_DefaultInvoiceReportPath_Menu
                    objSettings.Revenue_DefaultPaymentTypeID = objRow.Revenue_DefaultPaymentTypeID
                    objSettings.Revenue_DefaultStatementPath_Menu = objRow.Revenue_DefaultStatementPath_Menu
                    objSettings.Revenue_DefaultStatementPath_Tran = objRow.Revenue_DefaultStatementPath_Tran
                    objSettings.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions = objRow.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions
                    objSettings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut = objRow.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut
                    If objRow.Revenue_LockOutTransactionDates Then objSettings.Revenue_LockOutTransactionDates = 1
                    ' The lock-out date is passed as a short date string, so its format follows
                    ' the current culture.
                    objSettings.Revenue_TransactionLockOutDate = objRow.Revenue_TransactionLockOutDate.ToShortDateString
                    If objRow.Sales_ProspectProtection Then objSettings.Sales_ProspectProtection = 1
                    If objRow.SEO_DisableLegacyURLRedirects Then objSettings.SEO_DisableLegacyURLRedirects = 1
                    objSettings.TaskMustConfirmBackColor = objRow.TaskMustConfirmBackColor
                    objSettings.TaskMustConfirmFontColor = objRow.TaskMustConfirmFontColor
                    objSettings.TaskOverDueBackColor = objRow.TaskOverDueBackColor
                    objSettings.TaskOverDueFontColor = objRow.TaskOverDueFontColor
                    objSettings.TPN_EncryptionKey = objRow.TPN_EncryptionKey
                    objSettings.TPN_Password = objRow.TPN_Password
                    objSettings.TPN_VendorCode = objRow.TPN_VendorCode
                    objSettings.WebContent_ApprovalRole = objRow.WebContent_ApprovalRole
                    If objRow.WebContent_RequireApproval Then objSettings.WebContent_RequireApproval = 1
                    objSettings.ZIP_EnableLookup = objRow.ZIP_EnableLookup

                    'ConstantContact functionality is deprecated, make pass through values
                    objSettings.ConstantContact_Username = objRow("ConstantContact_Username").ToString
                    objSettings.ConstantContact_Password = objRow("ConstantContact_Password").ToString

                    ' CBool on a DBNull value throws, so ARBEnabled must be non-null for the save
                    ' to go through.
                    If CBool(objRow("ARBEnabled")) Then objSettings.ARBEnabled = 1

                    '==========================
                    'CardOnFileEnabled
                    '==========================
                    'Only allow to update column in database if there is only 1 ccgateway set up
                    If (Not objRow.IsCardOnFileEnabledNull AndAlso objRow.CardOnFileEnabled) Then
                        Dim ccManager As New WC_CCGatewaysManager
                        objSettings.CardOnFileEnabled = (ccManager.GetCCGatewaysCount(False) <= 1 AndAlso objRow.CardOnFileEnabled)
                    End If

                    objSettings.UpdateSettings()

                    Dim informzManager As New WC_InformzManager
                    ' A null contact type is passed as an empty string; the two sync flags come
                    ' from the row.
                    informzManager.SaveInformzBasicSettings(objRow.Informz_Username, objRow.Informz_Password, objRow.Informz_BrandId, If(objRow.IsInformz_ContactTypeNull, "", objRow.Informz_ContactType), objRow.Informz_SyncMainContacts, objRow.Informz_SyncRelatedComProfiles)

                    Dim mailchimpManager As New WC_MailChimpManager
                    ' Unlike Informz, the three MailChimp flags and the notify email are read from
                    ' the form controls, not from the row.
                    mailchimpManager.SaveMailChimpBasicSettings(objRow.MailChimp_Username, objRow.MailChimp_APIKey, If(objRow.IsMailChimp_ContactTypeNull, "", objRow.MailChimp_ContactType), chkMailChimpSyncMainContacts.Checked, chkMailChimpSyncRelComProfiles.Checked, chkMailChimpNightlySync.Checked, txtMailChimpAutoSyncNotifyEmail.Text)

                    ' ValidateAssociationInfoForMailChimp runs only when the row holds a MailChimp
                    ' user name.
                    If objRow.MailChimp_Username <> "" OrElse objRow.MailChimp_Username <> "" Then
                        ValidateAssociationInfoForMailChimp()
                    End If

                Next
            End If
            ' The confirmation appears even when there were no changes. GetSettings then replaces
            ' the dataset contents with fresh rows from the database.
            MessageBox.Show("Settings Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GetSettings()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears DsSettings1, then fills it with every row of Settings. Fill accepts changes as it
    ''' loads, so HasChanges stays False until the next edit.
    ''' </summary>
    Public Sub GetSettings()
        Try
            DsSettings1.Clear()
            daSettings.SelectCommand.CommandText = "Select * From Settings"
            daSettings.Fill(DsSettings1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stores the returned list in the mobj_ConfigSettings field, which ApplyConfigSettings reads.
    ''' Both calls are needed, in that order.
    ''' </summary>
    Public Sub GetConfigSettings()
        Try
            Dim settingsManager As New WC_ConfigSettingManager()
            mobj_ConfigSettings = settingsManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.AutomaticReceipt, "", "", True, False, 0)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Finds five settings by matching SettingName to an AutomaticReceiptsSettings member name. A
    ''' setting that is not found leaves its control unchanged. FirstOrDefault throws if
    ''' mobj_ConfigSettings is still Nothing, so GetConfigSettings must run first.
    ''' </summary>
    Public Sub ApplyConfigSettings()
        Dim enableAutomaticReceipt As WC_ConfigSetting = mobj_ConfigSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.EnableAutomaticReceipts.ToString)
        Dim receiptMessageText As WC_ConfigSetting = mobj_ConfigSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.AutomaticReceiptTextFormat.ToString)
        Dim receiptSubject As WC_ConfigSetting = mobj_ConfigSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSubject.ToString)
        Dim receiptSenderName As WC_ConfigSetting = mobj_ConfigSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSenderName.ToString)
        Dim receiptSenderEmail As WC_ConfigSetting = mobj_ConfigSettings.FirstOrDefault(Function(x) x.SettingName = WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSenderEmail.ToString)

        If WC_Global.IsNotNull(enableAutomaticReceipt) Then
            ' SettingValue is converted implicitly to Boolean here. A value that cannot convert
            ' throws.
            cbEnableAutomaticReceipts.Checked = enableAutomaticReceipt.SettingValue
        End If

        If WC_Global.IsNotNull(receiptMessageText) Then
            txtAutomaticReceiptMessageText.Text = receiptMessageText.SettingValue
        End If

        If WC_Global.IsNotNull(receiptSenderEmail) Then
            txtReceiptSenderEmail.Text = receiptSenderEmail.SettingValue
        End If

        If WC_Global.IsNotNull(receiptSenderName) Then
            txtReceiptSenderName.Text = receiptSenderName.SettingValue
        End If

        If WC_Global.IsNotNull(receiptSubject) Then
            txtReceiptSubject.Text = receiptSubject.SettingValue
        End If
    End Sub
End Class
