Imports System.ComponentModel
Imports System.Threading
Imports System.Configuration
Imports System.Data.SqlClient
Imports WelviNo

Class IG_UserSecurity
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim ar As AppSettingsReader
        ar = New AppSettingsReader()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#End Region

    Private mint_RetryCount As Integer = 0

    Private mstr_SEProfilesModule As String = "Profiles Module"
    Private mstr_SEProfileGeneralTab As String = "    General Tab"
    Private mstr_SEProfileDetailsTab As String = "    Details Tab"
    Private mstr_SEProfilePhoneTab As String = "    Phone #'s Tab"
    Private mstr_SEProfileAddressesTab As String = "    Addresses Tab"
    Private mstr_SEProfileRelatedTab As String = "    Related Profiles Tab"
    Private mstr_SEProfileAffiliationsTab As String = "    Affiliations Tab"
    Private mstr_SEProfileCommitteesTab As String = "    Committees Tab"
    Private mstr_SEProfileTasksTab As String = "    Tasks Tab"
    Private mstr_SEProfileContactsTab As String = "    Contacts Tab"
    Private mstr_SEProfileNotesTab As String = "    Notes Tab"
    Private mstr_SEProfileMemberTab As String = "    Member Tab"
    Private mstr_SEProfileMemberActivityTab As String = "    Member Activity Tab"
    Private mstr_SEProfileListingsTab As String = "    Listings Tab"
    Private mstr_SEProfileReferralsTab As String = "    Referrals Tab"
    Private mstr_SEProfileBillingsTab As String = "    Billing Tab"
    Private mstr_SEProfileTransactionsTab As String = "    Transactions Tab"
    Private mstr_SEProfileEventsTab As String = "    Events Tab"
    Private mstr_SEProfilePortalTab As String = "    Portal Tab"
    Private mstr_SEProfileCustomInfoTab As String = "    Custom Info Tab"
    Private mstr_SEProfileURLTab As String = "    URL Tab"
    Private mstr_SEProfileDeleteProfile As String = "         Delete Profile"
    Private mstr_SEProfileSetProspect As String = "         Set Profile As Prospect"
    Private mstr_SEProfileSetMember As String = "         Set Profile As Member"
    Private mstr_SEProfileNewOrganizationWizard As String = "         New Organization Wizard"

    Private mstr_SEContactsModule As String = "Contacts Module"

    Private mstr_SESalesCloseSalesOpportunity As String = "Close Sales Opportunity"

    Private mstr_SETasksModule As String = "Tasks / Projects Module"

    Private mstr_SEEventsModule As String = "Events Module"

    Private mstr_SECommitteesModule As String = "Committees Module"

    Private mstr_SERevenueModule As String = "Revenue Module"
    Private mstr_SECreditCardProcessing As String = "    Credit Card Processing"
    Private mstr_SECreditCardRefundProcessing As String = "    Credit Card Refund Processing"
    Private mstr_SEMassAddPaymentTypes As String = "    Mass Change Payment Types"

    Private mstr_SEReportsModule As String = "Reports Module"

    Private mstr_SECommunicationsModule As String = "Communications Module"
    Private mstr_SECommBelbenixMessenger As String = "    Belbenix Messenger"
    Private mstr_SECommSendMassCommunicatons As String = "    Send Mass Communicatons"
    Private mstr_SECommMessageStatus As String = "    Message Status"
    Private mstr_SECommSendFax As String = "    Send Fax"
    Private mstr_SECommFaxStatus As String = "    Fax Status"
    Private mstr_SECommWebContentManagement As String = "    Web Content Management"
    Private mstr_SECommWebInput As String = "    Web Input"
    Private mstr_SECommWebTemplateManager As String = "    Web Template Manager"
    Private mstr_SECommManageWebComponents As String = "    Manage Web Components"
    Private mstr_SECommManageWebComponentsBrowseDirectoryWebComponents As String = "          Browse Directory Web Components"
    Private mstr_SECommManageWebComponentsBrowseCalendarWebComponents As String = "          Browse Calendar Web Components"
    Private mstr_SECommManageWebComponentsBrowseENewsWebComponents As String = "          Browse E-News Web Components"
    Private mstr_SECommManageWebComponentsWebFilesManager As String = "          Web Files Manager"
    Private mstr_SECommManageWebComponentsNewsArticles As String = "          News Articles"
    Private mstr_SECommManageWebComponentsAlerts As String = "          Alerts"
    Private mstr_SECommManageWebComponentsSurveys As String = "          Surveys"
    Private mstr_SECommManageWebComponentsBusinessConnectRequests As String = "          BusinessConnectRequests"
    Private mstr_SECommManageWebComponentsBannerAds As String = "          Banner Ads"
    Private mstr_SECommManageWebComponentsCoupons As String = "          Coupons"
    Private mstr_SECommManageWebComponentsCreatePortalLogins As String = "          Create Portal Logins"

    Private mstr_SEHTMLEditor As String = "    HTML Editor"

    Private mstr_SEAdminModule As String = "Admin Module"
    Private mstr_SEAdminAssocInfo As String = "    Association Info"
    Private mstr_SEAdminManageUsers As String = "    Manage Users"
    Private mstr_SEAdminManageUserCodes As String = "        Manage User Codes"
    Private mstr_SEAdminManageProfileCodes As String = "        Manage Profile Codes"
    Private mstr_SEAdminManageMemberCodes As String = "        Manage Member Codes"
    Private mstr_SEAdminManageMemberSourceCodes As String = "            Manage Member Source Codes"
    Private mstr_SEAdminManageReferralType As String = "            Manage Referral Type Codes"
    Private mstr_SEAdminManageCategoryCodes As String = "            Manage Category Codes"
    Private mstr_SEAdminManageMemberActivcityCodes As String = "            Manage Member Activity Codes"
    Private mstr_SEAdminManageCommiteeTypeCodes As String = "            Manage Committee Type Codes"
    Private mstr_SEAdminManageContactCodes As String = "        Manage Contact Codes"
    Private mstr_SEAdminManageTaskCodes As String = "        Manage Task Codes"
    Private mstr_SEAdminManageProjectCodes As String = "        Manage Project Codes"
    Private mstr_SEAdminManageEventCodes As String = "        Manage Event Codes"
    Private mstr_SEAdminManageRevenueCodes As String = "        Manage Revenue Codes"
    Private mstr_SEAdminManagePortalCodes As String = "        Manage Web Portal Codes"
    Private mstr_SEAdminManageSalesOppCodes As String = "        Manage Sales Opportunity Codes"
    Private mstr_SEAdminCustomFields As String = "    Manage Custom Fields"
    Private mstr_SEAdminSetPreferences As String = "    Set Preferences"
    Private mstr_SEAdminDownloadCoreData As String = "    Download Core Data"
    Private mstr_SEAdminEncryptionTool As String = "    Encryption Tool"

    Private mstr_SEReportsProfileReports As String = "    Profile Reports"
    Private mstr_SEReportsMemberReports As String = "    Member Reports"
    Private mstr_SEReportsReferralReports As String = "    Referral Reports"
    Private mstr_SEReportsContactReports As String = "    Contact Reports"
    Private mstr_SEReportsTaskReports As String = "    Task Reports"
    Private mstr_SEReportsEventReports As String = "    Event Reports"
    Private mstr_SEReportsCommitteeReports As String = "    Committee Reports"
    Private mstr_SEReportsRevenueReports As String = "    Revenue Reports"
    Private mstr_SEReportsWebReports As String = "    Web Reports"
    Private mstr_SEReportsWebReportsDirectory As String = "         Directory Web Reports"
    Private mstr_SEReportsWebReportsReferrals As String = "         Referral Web Reports"
    Private mstr_SEReportsWebReportsEvents As String = "         Event Web Reports"
    Private mstr_SEReportsWebReportsCommunications As String = "         Communication Web Reports"
    Private mstr_SEReportsAdminReports As String = "    Admin Reports"
    Private mstr_SEReportsCustomReports As String = "    Custom Reports"
    Private mstr_SEReportsSummaryStatistics As String = "    Summary Statistics"
    Private mstr_SEReportsQueryTool As String = "    Query Tool"
    Private mstr_SEReportsReportWriter As String = "    Report Writer"
    Private mstr_SEReportsDataDictionary As String = "    Data Dictionary"
    Private mstr_SEReportsUpdateReports As String = "    Update Reports"
    Private mstr_SEReportsUploadCustomReport As String = "    Upload Custom Report"

    Private mstr_SEDashboardRetention As String = "    Dashboard - Retention"
    Private mstr_SEDashboardMembership As String = "    Dashboard - Membership"
    Private mstr_SEDashboardFinancial As String = "    Dashboard - Financial"

    Public ReadOnly Property ReportWriterSecurityElement() As String
        Get
            Return mstr_SEReportsReportWriter
        End Get
    End Property

    Public ReadOnly Property CreditCardRefundProcessing() As String
        Get
            Return mstr_SECreditCardRefundProcessing
        End Get
    End Property

    Public ReadOnly Property MassAddPaymentTypesSecurityElement() As String
        Get
            Return mstr_SEMassAddPaymentTypes
        End Get
    End Property

    Public Sub SetSecurity(ByVal Form As Form, ByVal UserRoleID As Integer)
        'Need to Check For Form Level Security
        Dim AccessType As Integer
        Dim Se As String

        Se = GetSecurityElementForForm(Form.Name)
        AccessType = GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, Se)

        If AccessType = 0 Then
            ApplyNoAccess(Form)
        End If

        If AccessType = 1 Then
            ApplyReadOnlyAccess(Form)
        End If

        If AccessType = 2 Then
            'Leave as is.
        End If

    End Sub

    Private Sub DisableContextMenuIfAvailable(ByVal c As Control)
        If Not c.ContextMenu Is Nothing Then
            For i As Integer = 0 To c.ContextMenu.MenuItems.Count - 1
                If c.ContextMenu.MenuItems.Item(i).Text = "Save Grid State" Or c.ContextMenu.MenuItems.Item(i).Text = "Restore Default Grid On Next Open" Then
                    'Do not disable these context menu items for readonly users
                Else
                    c.ContextMenu.MenuItems.Item(i).Enabled = False
                End If
            Next

        End If
    End Sub

    Private Sub SetControlsAsReadOnly(ByVal c As Control)
        'Loop thru all of the controls on the form
        'if the control is a tabcontrol then check all the tabpages
        'if the tab page is a a tab control, then check all the "children" tab pages
        'if the control is a textbox, datagrid or a gridcontrol then set readonly = true, other wise set enabled = false

        'Check That We Never Disable Any of the Navigator Buttons
        If c.Name = "cmdFirst" Or c.Name = "cmdNext" Or c.Name = "cmdPrevious" Or c.Name = "ddProfileNavigator" Or c.Name = "cmdLast" Then
            c.Enabled = True
            Exit Sub
        End If
        If TypeOf c Is TabControl Or TypeOf c Is TabPage Or TypeOf c Is GroupBox Or TypeOf c Is SplitContainer Or TypeOf c Is SplitterPanel Then 'DO NOT ADD DATAGRIDS TO THIS LIST, THEY BELONG DOWN BELOW

            Dim ctl As Control
            For Each ctl In c.Controls
                If TypeOf ctl Is TabControl Or TypeOf ctl Is TabPage Or TypeOf ctl Is GroupBox Or TypeOf ctl Is SplitContainer Or TypeOf ctl Is SplitterPanel Then
                    Me.SetControlsAsReadOnly(ctl)
                Else
                    Dim typeName As String = ctl.GetType.ToString
                    Select Case typeName
                        Case "Xceed.Grid.GridControl"
                            CType(ctl, Xceed.Grid.GridControl).ReadOnly = True
                            DisableContextMenuIfAvailable(ctl)
                        Case "System.Windows.Forms.DataGrid"
                            CType(ctl, DataGrid).ReadOnly = True
                            DisableContextMenuIfAvailable(ctl)
                        Case "System.Windows.Forms.TextBox"
                            CType(ctl, TextBox).ReadOnly = True
                            DisableContextMenuIfAvailable(ctl)
                        Case "System.Windows.Forms.Label"
                            'Do Not DisableLabels
                            CType(ctl, Label).Enabled = True
                        Case "System.Windows.Forms.ComboBox"
                            'Do Not DisableComboBoxes
                            CType(ctl, ComboBox).Enabled = True
                        Case "System.Windows.Forms.DateTimePicker"
                            'Do Not Disable DateTimePickers
                            CType(ctl, DateTimePicker).Enabled = True
                        Case Else
                            ctl.Enabled = False
                    End Select
                End If

            Next

        Else 'Skip Containers And Checking of containers as they result in an infinite loop below

            Dim typeName As String = c.GetType.ToString

            Select Case typeName
                Case "Xceed.Grid.GridControl"
                    CType(c, Xceed.Grid.GridControl).ReadOnly = True
                    DisableContextMenuIfAvailable(c)
                Case "System.Windows.Forms.DataGrid"
                    CType(c, DataGrid).ReadOnly = True
                    DisableContextMenuIfAvailable(c)
                Case "System.Windows.Forms.TextBox"
                    CType(c, TextBox).ReadOnly = True
                    DisableContextMenuIfAvailable(c)
                Case "System.Windows.Forms.Label"
                    'Do Not DisableLabels
                    CType(c, Label).Enabled = True
                Case "System.Windows.Forms.ComboBox"
                    'Do Not DisableComboBoxes
                    CType(c, ComboBox).Enabled = True
                Case "System.Windows.Forms.DateTimePicker"
                    'Do Not DisableDateTimePicker
                    CType(c, DateTimePicker).Enabled = True
                Case Else
                    c.Enabled = False
            End Select
        End If
    End Sub

    Public Sub ApplyReadOnlyAccess(ByVal Form As Form)
        'Step one, Disable the Menu In Question
        'Step two, Loop thru all the Controls on the form and tell them to disable themselves

        Dim c As Control

        For Each c In Form.Controls
            Try

                SetControlsAsReadOnly(c)

                If Form.Name = "frmTasksMain" Then
                    CType(Form, frmTasksMain).UserHasReadOnlyAccess = True
                End If

                If Form.Name = "frmProjectMain" Then
                    CType(Form, frmProjectMain).UserHasReadOnlyAccess = True
                End If

            Catch ex As Exception
                MessageBox.Show("Error Applying Security" + ControlChars.NewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Next

    End Sub

    Public Sub ApplyNoAccess(ByVal Form As Form)

    End Sub

    Public Function GetSecurityElements() As ArrayList
        Dim ar As New ArrayList

        ar.Add(mstr_SEProfilesModule)
        ar.Add(mstr_SEProfileGeneralTab)
        ar.Add(mstr_SEProfileDetailsTab)
        ar.Add(mstr_SEProfilePhoneTab)
        ar.Add(mstr_SEProfileAddressesTab)
        ar.Add(mstr_SEProfileRelatedTab)
        ar.Add(mstr_SEProfileAffiliationsTab)
        ar.Add(mstr_SEProfileCommitteesTab)
        ar.Add(mstr_SEProfileTasksTab)
        ar.Add(mstr_SEProfileContactsTab)
        ar.Add(mstr_SEProfileNotesTab)
        ar.Add(mstr_SEProfileMemberTab)
        ar.Add(mstr_SEProfileMemberActivityTab)
        ar.Add(mstr_SEProfileListingsTab)
        ar.Add(mstr_SEProfileReferralsTab)
        ar.Add(mstr_SEProfileBillingsTab)
        ar.Add(mstr_SEProfileTransactionsTab)
        ar.Add(mstr_SEProfileEventsTab)
        ar.Add(mstr_SEProfilePortalTab)
        ar.Add(mstr_SEProfileCustomInfoTab)
        ar.Add(mstr_SEProfileURLTab)
        ar.Add(mstr_SEProfileDeleteProfile)
        ar.Add(mstr_SEProfileSetProspect)
        ar.Add(mstr_SEProfileSetMember)
        ar.Add(mstr_SEProfileNewOrganizationWizard)

        ar.Add(mstr_SEContactsModule)

        ar.Add(mstr_SESalesCloseSalesOpportunity)
        ar.Add(mstr_SETasksModule)
        ar.Add(mstr_SEEventsModule)
        ar.Add(mstr_SECommitteesModule)
        ar.Add(mstr_SERevenueModule)
        ar.Add(mstr_SECreditCardProcessing)
        ar.Add(mstr_SECreditCardRefundProcessing)
        ar.Add(mstr_SEMassAddPaymentTypes)

        ar.Add(mstr_SEReportsModule)
        ar.Add(mstr_SEReportsProfileReports)
        ar.Add(mstr_SEReportsMemberReports)
        ar.Add(mstr_SEReportsReferralReports)
        ar.Add(mstr_SEReportsContactReports)
        ar.Add(mstr_SEReportsTaskReports)
        ar.Add(mstr_SEReportsEventReports)
        ar.Add(mstr_SEReportsCommitteeReports)
        ar.Add(mstr_SEReportsRevenueReports)
        ar.Add(mstr_SEReportsWebReports)
        ar.Add(mstr_SEReportsWebReportsDirectory)
        ar.Add(mstr_SEReportsWebReportsReferrals)
        ar.Add(mstr_SEReportsWebReportsEvents)
        ar.Add(mstr_SEReportsWebReportsCommunications)
        ar.Add(mstr_SEReportsAdminReports)
        ar.Add(mstr_SEReportsCustomReports)
        ar.Add(mstr_SEReportsQueryTool)
        ar.Add(mstr_SEReportsReportWriter)
        ar.Add(mstr_SEReportsUpdateReports)
        ar.Add(mstr_SEReportsUploadCustomReport)

        ar.Add(mstr_SEDashboardRetention)
        ar.Add(mstr_SEDashboardMembership)
        ar.Add(mstr_SEDashboardFinancial)

        ar.Add(mstr_SECommunicationsModule)
        ar.Add(mstr_SECommBelbenixMessenger)
        ar.Add(mstr_SECommSendMassCommunicatons)
        ar.Add(mstr_SECommMessageStatus)
        ar.Add(mstr_SECommSendFax)
        ar.Add(mstr_SECommFaxStatus)
        ar.Add(mstr_SECommManageWebComponents)
        ar.Add(mstr_SECommManageWebComponentsBrowseDirectoryWebComponents)
        ar.Add(mstr_SECommManageWebComponentsBrowseCalendarWebComponents)
        ar.Add(mstr_SECommManageWebComponentsBrowseENewsWebComponents)
        ar.Add(mstr_SECommManageWebComponentsWebFilesManager)
        ar.Add(mstr_SECommManageWebComponentsNewsArticles)
        ar.Add(mstr_SECommManageWebComponentsAlerts)
        ar.Add(mstr_SECommManageWebComponentsSurveys)
        ar.Add(mstr_SECommManageWebComponentsBusinessConnectRequests)
        ar.Add(mstr_SECommManageWebComponentsBannerAds)
        ar.Add(mstr_SECommManageWebComponentsCoupons)
        ar.Add(mstr_SECommManageWebComponentsCreatePortalLogins)

        ar.Add(mstr_SECommWebContentManagement)
        ar.Add(mstr_SECommWebInput)
        ar.Add(mstr_SECommWebTemplateManager)

        ar.Add(mstr_SEHTMLEditor)

        ar.Add(mstr_SEAdminModule)
        ar.Add(mstr_SEAdminAssocInfo)
        ar.Add(mstr_SEAdminManageUsers)
        ar.Add(mstr_SEAdminManageUserCodes)
        ar.Add(mstr_SEAdminManageProfileCodes)
        ar.Add(mstr_SEAdminManageMemberCodes)
        ar.Add(mstr_SEAdminManageMemberSourceCodes)
        ar.Add(mstr_SEAdminManageReferralType)
        ar.Add(mstr_SEAdminManageCategoryCodes)
        ar.Add(mstr_SEAdminManageMemberActivcityCodes)
        ar.Add(mstr_SEAdminManageCommiteeTypeCodes)
        ar.Add(mstr_SEAdminManageContactCodes)
        ar.Add(mstr_SEAdminManageTaskCodes)
        ar.Add(mstr_SEAdminManageProjectCodes)
        ar.Add(mstr_SEAdminManageEventCodes)
        ar.Add(mstr_SEAdminManageRevenueCodes)
        ar.Add(mstr_SEAdminManagePortalCodes)
        ar.Add(mstr_SEAdminManageSalesOppCodes)
        ar.Add(mstr_SEAdminCustomFields)
        ar.Add(mstr_SEAdminSetPreferences)
        ar.Add(mstr_SEAdminDownloadCoreData)
        ar.Add(mstr_SEAdminEncryptionTool)
        Return ar
    End Function

    Public Function GetSecurityElementForForm(ByVal FormName As String) As String
        Dim se As String = ""

        'PROFILES
        If FormName.IndexOf("Profile") > 0 And FormName <> "frmProfilesBrowser" Then
            se = mstr_SEProfilesModule
        End If

        'CONTACTS
        If FormName.IndexOf("Contact") > 0 And FormName <> "frmContactsBrowser" Then
            se = mstr_SEContactsModule
        End If

        'REVENUE
        If FormName.IndexOf("Invoice") > 0 And FormName <> "frmInvoiceBrowser" Then
            se = mstr_SERevenueModule
        End If

        'Tasks and Projects
        If FormName.IndexOf("Task") > 0 And FormName <> "frmTasksBrowser" Then
            se = mstr_SETasksModule
        End If
        If FormName.IndexOf("Project") > 0 And FormName <> "frmProjectBrowser" Then
            se = mstr_SETasksModule
        End If

        'COMMITTEES
        If FormName.IndexOf("Committee") > 0 And FormName <> "frmCommitteeBrowser" Then
            se = mstr_SECommitteesModule
        End If

        'EVENTS
        If FormName.IndexOf("Event") > 0 And FormName <> "frmEventsBrowser" Then
            se = mstr_SEEventsModule
        End If

        'REPORTS
        If FormName.IndexOf("Report") > 0 Then
            se = mstr_SEReportsModule
        End If

        'COMMUNICATIONS
        If FormName.IndexOf("Fax") > 0 Then
            se = mstr_SECommunicationsModule
        End If
        If FormName.IndexOf("Mailer") > 0 Then
            se = mstr_SECommunicationsModule
        End If

        If FormName = "frmWebManager" Then
            se = mstr_SECommManageWebComponentsWebFilesManager
        End If
        If FormName.IndexOf("WebContent") > 0 Then 'This catches Web Content builder
            se = mstr_SECommWebContentManagement
        End If
        If FormName.IndexOf("WebInput") > 0 Then
            se = mstr_SECommWebInput
        End If
        If FormName.IndexOf("TemplateManager") > 0 Then
            se = mstr_SECommWebTemplateManager
        End If

        If FormName = "frmAssociationInfo" Then
            se = mstr_SEAdminAssocInfo
        End If
        If FormName = "frmUsers" Then
            se = mstr_SEAdminManageUsers
        End If

        'Manage Codes

        If FormName = "frmUserRoleCodes" Or FormName = "frmUserRoleQuickTasks" Then
            se = mstr_SEAdminManageUserCodes
        End If
        If FormName = "frmAddressTypeCodes" Or FormName = "frmAffCodes" Or FormName = "frmMemberTypeCodes" Or FormName = "frmPhoneTypeCodes" _
        Or FormName = "frmRelationTypeCodes" Then
            se = mstr_SEAdminManageProfileCodes
        End If

        If FormName = "frmActivityTypeCodes" Or FormName = "frmCategoryCodes" Or FormName = "frmCommitteeTypeCodes" Or FormName = "frmMemberSourceCodes" Or FormName = "frmReferralTypeCodes" Then
            se = mstr_SEAdminManageMemberCodes
        End If

        If FormName = "frmContactTypeCodes" Then
            se = mstr_SEAdminManageContactCodes
        End If

        If FormName = "frmTaskTypeCodes" Then
            se = mstr_SEAdminManageTaskCodes
        End If
        If FormName = "frmProjectTypeCodes" Then
            se = mstr_SEAdminManageProjectCodes
        End If

        If FormName = "frmEventPriceCodes" Or FormName = "frmEventTypeCodes" Then
            se = mstr_SEAdminManageEventCodes
        End If

        If FormName = "frmAdjustmentTypeCodes" Or FormName = "frmPaymentSourceCodes" Or FormName = "frmPaymentTypeCodes" Or FormName = "frmRevenueItemCodes" Then
            se = mstr_SEAdminManageRevenueCodes
        End If

        If FormName = "frmArticleTypeCodes" Then
            se = mstr_SEAdminManagePortalCodes
        End If

        If FormName = "frmSalesOpportunityLostReasonCodes" Or FormName = "frmSalesOpportunityProbabilityCodes" Or FormName = "frmSalesOpportunitySourceCodes" Then
            se = mstr_SEAdminManageSalesOppCodes
        End If

        Return se
    End Function

    Public Function GetAccessTypeForSecurityElementandUserRoleID(ByVal UserRoleID As Integer, ByVal SecurityElement As String) As Integer
        Dim AccessType As Integer = 2
        Try
            CheckConnection()
            If BelreNo.WC_ApplicationManager.ApplicationInstance.IsLegacyClient Then
                Return GetLegacyUserAccessType(SecurityElement)
            End If

            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Select AccessType From RoleSecurity Where UserRoleID = @UserRoleID AND SecurityElement = @SecurityElement"
            SqlCommand1.Parameters.AddWithValue("@UserRoleID", UserRoleID)
            SqlCommand1.Parameters.AddWithValue("@SecurityElement", If(SecurityElement, ""))

            SqlConnection1.Open()

            Dim dr As SqlDataReader
            dr = SqlCommand1.ExecuteReader()
            Do While dr.Read
                AccessType = dr.Item("AccessType")
            Loop
            dr.Close()

            SqlConnection1.Close()

            Return AccessType
        Catch sex As SqlClient.SqlException
            If sex.Message.ToLower.Contains("provider: tcp provider, error: 0") Then
                If mint_RetryCount < 4 Then
                    mint_RetryCount = mint_RetryCount + 1
                    Return GetAccessTypeForSecurityElementandUserRoleID(UserRoleID, SecurityElement)
                Else
                    Return AccessType
                End If
            Else
                MessageBox.Show(sex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    Public Function GetAccessTypesForUserRoleSecurityElements(ByVal UserRoleID As Integer) As List(Of WC_NameValue)
        Dim al As New List(Of WC_NameValue)

        SqlCommand1.Parameters.Clear()
        SqlCommand1.CommandText = "Select SecurityElement, AccessType From RoleSecurity Where UserRoleID = @UserRoleID"
        SqlCommand1.Parameters.AddWithValue("@UserRoleID", UserRoleID)
        SqlConnection1.Open()
        Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
        While dr.Read
            Dim nv As New WC_NameValue(dr.GetString(0), dr.GetInt32(1))
            al.Add(nv)
        End While
        dr.Close()
        SqlConnection1.Close()
        Return al

    End Function

    Private Sub CheckConnection()
        For i As Integer = 0 To 4
            If SqlConnection1.State = ConnectionState.Closed Then
                SqlConnection1.Open()
            Else
                SqlConnection1.Close()
                Exit For
            End If
        Next

    End Sub

    Public Function HideCommonTaskItemThatTheUserDoesNotHaveAccessTo(ByVal TaskItem As String) As Boolean
        Dim Disabled As Boolean = False
        Try
            'Profiles, "Tasks", "Reports"
            Select Case TaskItem
                Case "Profiles"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEProfilesModule) = 0 Then
                        Disabled = True
                    Else
                        Disabled = False
                    End If
                Case "Tasks"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SETasksModule) = 0 Then
                        Disabled = True
                    Else
                        Disabled = False
                    End If
                Case "Reports"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsModule) = 0 Then
                        Disabled = True
                    Else
                        Disabled = False
                    End If
                Case Else
                    Disabled = False
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return Disabled
    End Function

    Public Sub DisableAnyMenuItemsThatTheUserDoesNotHaveAccessTo(ByVal Menu As MenuStrip)
        For Each i As ToolStripMenuItem In Menu.Items
            Select Case i.Text 'Set Parent Levels (The One Displayed On the Actual Menu Strip)
                'Possible Parent Menu Items
                ' -- Profiles, Contacts, Committees, Events, Tasks, Reports, Communications, Revenue, Admin
                Case "&Profiles"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEProfilesModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Contacts"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEContactsModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Tasks"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SETasksModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Events"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEEventsModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Committees"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommitteesModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Revenue"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SERevenueModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Reports"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Communications"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommunicationsModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case "&Admin"
                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminModule) = 0 Then
                        i.Enabled = False
                    Else
                        i.Enabled = True
                    End If
                Case Else
                    i.Enabled = True
            End Select
            For x As Integer = 0 To i.DropDownItems.Count - 1 'Set Child Levels
                If TypeOf i.DropDownItems.Item(x) Is ToolStripMenuItem Then
                    Dim c As ToolStripMenuItem = CType(i.DropDownItems.Item(x), ToolStripMenuItem)
                    Select Case c.Text

                        Case "New Organization Profile Wizard"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEProfileNewOrganizationWizard) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Credit Card Payment Processing"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECreditCardProcessing) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If

                        Case "Profile Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsProfileReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Member Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsMemberReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Referral Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsReferralReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Contact Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsContactReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Task Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsTaskReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Event Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsEventReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Committee Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsCommitteeReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Revenue Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsRevenueReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Web Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsWebReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Admin Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsAdminReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Custom Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsCustomReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Summary Statistics"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsSummaryStatistics) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Query Tool"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsQueryTool) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Report Writer"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsReportWriter) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Data Dictionary"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsDataDictionary) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If

                        Case "Update Reports"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsUpdateReports) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Upload Custom Report"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsUploadCustomReport) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "BelbeNix Messenger"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommBelbenixMessenger) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Send Mass Communication"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommSendMassCommunicatons) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Message Status"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommMessageStatus) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Send Fax"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommSendFax) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Fax Status"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommFaxStatus) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Web" 'Manage Web Components
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponents) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "HTML Editor"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEHTMLEditor) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Web Content Management (Beta)", "Web Content Management"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommWebContentManagement) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Web Input (Beta)", "Web Input"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommWebInput) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Web Template Manager (Beta)", "Web Template Manager"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommWebTemplateManager) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Association Info"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminAssocInfo) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If
                        Case "Manage Users"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageUsers) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Custom Fields"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminCustomFields) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True
                            End If

                        Case "Set Preferences"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminSetPreferences) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Download Core Data"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminDownloadCoreData) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If
                        Case "Encryption Tool"
                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminEncryptionTool) = 0 Then
                                c.Enabled = False
                            Else
                                c.Enabled = True

                            End If

                        Case Else
                            c.Enabled = True
                    End Select
                    For y As Integer = 0 To c.DropDownItems.Count - 1
                        If TypeOf c.DropDownItems.Item(y) Is ToolStripMenuItem Then
                            Dim d As ToolStripMenuItem = CType(c.DropDownItems.Item(y), ToolStripMenuItem)
                            Select Case d.Text
                                Case "Directory"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsWebReportsDirectory) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Referrals"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsWebReportsReferrals) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Events"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsWebReportsEvents) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Communications"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEReportsWebReportsCommunications) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If

                                Case "Browse Directory Web Components"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsBrowseDirectoryWebComponents) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Browse Calendar Web Components"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsBrowseCalendarWebComponents) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Browse E-News Web Components"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsBrowseENewsWebComponents) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If

                                Case "Web Files Manager"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsWebFilesManager) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "News Articles"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsNewsArticles) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Alerts"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsAlerts) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Surveys"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsSurveys) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Business Connect Requests"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsBusinessConnectRequests) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Banner Ads"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsBannerAds) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Coupons"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsCoupons) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Create Portal Logins"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SECommManageWebComponentsCreatePortalLogins) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If

                                Case "User Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageUserCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Profile Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageProfileCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Member Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageMemberCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Contact Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageContactCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Task Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageTaskCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Project Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageProjectCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Event Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageEventCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Revenue Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageRevenueCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Web Portal Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManagePortalCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case "Sales Opportunity Codes"
                                    If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageSalesOppCodes) = 0 Then
                                        d.Enabled = False
                                    Else
                                        d.Enabled = True
                                    End If
                                Case Else
                                    d.Enabled = True
                            End Select
                            For z As Integer = 0 To d.DropDownItems.Count - 1
                                If TypeOf d.DropDownItems.Item(z) Is ToolStripMenuItem Then
                                    Dim e As ToolStripMenuItem = CType(d.DropDownItems.Item(z), ToolStripMenuItem)

                                    Select Case e.Text
                                        Case "Member Source"
                                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageMemberSourceCodes) = 0 Then
                                                e.Enabled = False
                                            Else
                                                e.Enabled = True
                                            End If
                                        Case "Referral Type"
                                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageReferralType) = 0 Then
                                                e.Enabled = False
                                            Else
                                                e.Enabled = True
                                            End If
                                        Case "Category Codes"
                                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageCategoryCodes) = 0 Then
                                                e.Enabled = False
                                            Else
                                                e.Enabled = True
                                            End If
                                        Case "Member Activity Codes"
                                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageMemberActivcityCodes) = 0 Then
                                                e.Enabled = False
                                            Else
                                                e.Enabled = True
                                            End If
                                        Case "Committee Types"
                                            If GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, mstr_SEAdminManageCommiteeTypeCodes) = 0 Then
                                                e.Enabled = False
                                            Else
                                                e.Enabled = True
                                            End If
                                        Case Else
                                            e.Enabled = True
                                    End Select
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            LoopThruMenuItemsAndDisableChildIfParentIsDisables(i)
        Next
    End Sub

    Private Sub LoopThruMenuItemsAndDisableChildIfParentIsDisables(ByVal menu As ToolStripMenuItem)
        If Not menu.OwnerItem Is Nothing Then
            If menu.OwnerItem.Enabled = False Then
                menu.Enabled = False
            End If
        End If
        For Each o As ToolStripItem In menu.DropDownItems
            If TypeOf o Is ToolStripMenuItem Then
                LoopThruMenuItemsAndDisableChildIfParentIsDisables(CType(o, ToolStripMenuItem))
            End If
        Next
    End Sub
#Region "Legacy Security"

    Private Function GetLegacyUserAccessType(ByVal SecurityElement As String) As Integer
        Try
            Dim AccessType As Integer = 0
            If BelreNo.WC_ApplicationManager.ApplicationInstance.Directory = True Then
                'Hard Code
                Select Case SecurityElement
                    Case mstr_SEProfilesModule
                        AccessType = 2
                    Case mstr_SEProfileGeneralTab
                        AccessType = 1
                    Case mstr_SEProfileRelatedTab
                        AccessType = 1
                    Case mstr_SEProfileAffiliationsTab
                        AccessType = 2
                    Case mstr_SEProfileNotesTab
                        AccessType = 2
                    Case mstr_SEProfileMemberTab
                        AccessType = 1
                    Case mstr_SEProfileReferralsTab
                        AccessType = 2
                    Case mstr_SEProfileReferralsTab
                        AccessType = 2
                    Case mstr_SEProfileListingsTab
                        AccessType = 2
                    Case mstr_SEProfileURLTab
                        AccessType = 2

                    Case mstr_SEReportsModule
                        AccessType = 2
                    Case mstr_SEReportsWebReportsDirectory
                        AccessType = 2
                    Case mstr_SEReportsWebReportsReferrals
                        AccessType = 2
                    Case mstr_SEReportsWebReportsCommunications
                        AccessType = 2
                    Case mstr_SEReportsWebReports
                        AccessType = 2
                    Case mstr_SEReportsUpdateReports
                        AccessType = 2

                    Case mstr_SECommunicationsModule
                        AccessType = 2
                    Case mstr_SECommSendMassCommunicatons
                        AccessType = 2
                    Case mstr_SECommMessageStatus
                        AccessType = 2
                    Case mstr_SECommManageWebComponents
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsBrowseDirectoryWebComponents
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsAlerts
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsSurveys
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsBusinessConnectRequests
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsBannerAds
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsCoupons
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsCreatePortalLogins
                        AccessType = 2

                    Case mstr_SEAdminModule
                        AccessType = 2
                    Case mstr_SEAdminAssocInfo
                        AccessType = 2
                    Case mstr_SEAdminManageUsers
                        AccessType = 2
                    Case mstr_SEAdminManageProfileCodes
                        AccessType = 2
                    Case mstr_SEAdminManageMemberCodes
                        AccessType = 2
                    Case mstr_SEAdminManageReferralType
                        AccessType = 2
                    Case mstr_SEAdminManageCategoryCodes
                        AccessType = 2
                    Case mstr_SEAdminSetPreferences
                        AccessType = 2

                End Select
            End If
            If BelreNo.WC_ApplicationManager.ApplicationInstance.Calendar = True Then
                'Hard Code
                Select Case SecurityElement
                    Case mstr_SEEventsModule
                        AccessType = 2

                    Case mstr_SEReportsModule
                        AccessType = 2
                    Case mstr_SEReportsWebReports
                        AccessType = 2
                    Case mstr_SEReportsWebReportsEvents
                        AccessType = 2
                    Case mstr_SEReportsUpdateReports
                        AccessType = 2

                    Case mstr_SECommunicationsModule
                        AccessType = 2
                    Case mstr_SECommManageWebComponents
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsBrowseCalendarWebComponents
                        AccessType = 2

                    Case mstr_SEAdminModule
                        AccessType = 2
                    Case mstr_SEAdminAssocInfo
                        AccessType = 2
                    Case mstr_SEAdminManageUsers
                        AccessType = 2
                    Case mstr_SEAdminManageEventCodes
                        AccessType = 2
                    Case mstr_SEAdminSetPreferences
                        AccessType = 2

                End Select
            End If
            If BelreNo.WC_ApplicationManager.ApplicationInstance.ENews = True Then
                'Hard Code
                Select Case SecurityElement
                    Case mstr_SECommunicationsModule
                        AccessType = 2
                    Case mstr_SECommManageWebComponents
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsBrowseENewsWebComponents
                        AccessType = 2
                    Case mstr_SECommManageWebComponentsNewsArticles
                        AccessType = 2

                    Case mstr_SEAdminModule
                        AccessType = 2
                    Case mstr_SEAdminAssocInfo
                        AccessType = 2
                    Case mstr_SEAdminManageUsers
                        AccessType = 2
                    Case mstr_SEAdminManagePortalCodes
                        AccessType = 2

                End Select
            End If
            Return AccessType
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

End Class
