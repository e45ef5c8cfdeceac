' Designer code for frmSalesOpportunityMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. InitializeComponentBindings: the save command and bindings.
Partial Class frmSalesOpportunityMain

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label18 = New Label()
        Me.Label19 = New Label()
        Me.Button2 = New Button()
        Me.Button3 = New Button()
        Me.Button4 = New Button()
        Me.txtInitialPayment = New TextBox()
        Me.Label20 = New Label()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.dgContacts = New Xceed.Grid.GridControl()
        Me.DsContactsAndProfiles1 = New dsContactsAndProfiles()
        Me.daContacts = New SqlClient.SqlDataAdapter()
        Me.SqlCommand3 = New SqlClient.SqlCommand()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.lnkProfileID = New LinkLabel()
        Me.ContextMenu1 = New ContextMenu()
        Me.MenuItem1 = New MenuItem()
        Me.cmdSearch = New Button()
        Me.lnkProposal = New LinkLabel()
        Me.TabPage5 = New TabPage()
        Me.Label6 = New Label()
        Me.txtProposalDescr = New TextBox()
        Me.TextBox1 = New TextBox()
        Me.Label21 = New Label()
        Me.lblStandardPricing = New Label()
        Me.lnkPriceList = New LinkLabel()
        Me.txtDefaultProposalDescr = New TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtActualAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.dteDateClosed = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddSource = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dteEstimatedClose = New System.Windows.Forms.DateTimePicker()
        Me.txtEstimatedAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteLostDate = New System.Windows.Forms.DateTimePicker()
        Me.chkLost = New System.Windows.Forms.CheckBox()
        Me.ddLostReason = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkExpired = New System.Windows.Forms.CheckBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.ddWorkingWithProfileID = New System.Windows.Forms.ComboBox()
        Me.txtReferredbyProfileID = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddProbability = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkStarted = New System.Windows.Forms.CheckBox()
        Me.DteDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.dteExpireDate = New System.Windows.Forms.DateTimePicker()
        Me.daSalesOpportunity = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DsSalesOpportunity1 = New Belbenix.dsSalesOpportunity()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsSaleOpportunityRevenueItems1 = New Belbenix.dsSaleOpportunityRevenueItems()
        Me.daProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.DsSalesOpportunityProfiles1 = New Belbenix.dsSalesOpportunityProfiles()
        Me.DsSalesOpportunityUsers1 = New Belbenix.dsSalesOpportunityUsers()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.txtReferredByProfileName = New System.Windows.Forms.TextBox()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp2 = New System.Windows.Forms.Button()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSalesID = New System.Windows.Forms.Label()
        Me.chkCustomizeProposal = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtDefaultAgreementDescr = New System.Windows.Forms.TextBox()
        Me.chkCustomizeAgreement = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAgreementDescr = New System.Windows.Forms.TextBox()
        Me.lnkAgreement = New System.Windows.Forms.LinkLabel()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtPaymentTerms = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.bsSalesOpportunity = New System.Windows.Forms.BindingSource()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.lnkProject = New System.Windows.Forms.LinkLabel()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtActualRenewalAmount = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.daContacts.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daContacts.TableMappings.Add("Table", "Profile")
        Me.SqlCommand3.Connection = Me.SqlConnection1
        Me.daSalesOpportunity.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daSalesOpportunity.TableMappings.Add("Table", "SalesOpportunity")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daProfiles.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daProfiles.TableMappings.Add("Table", "Profile")
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.daUsers.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUsers.TableMappings.Add("Table", "Users")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        Me.daRevenueItems.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daRevenueItems.TableMappings.Add("Table", "RevenueItems")
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.Button2.Name = "Button2"
        pnlLayout.Controls.Add(Me.Button2)
        Me.Button3.Name = "Button3"
        pnlLayout.Controls.Add(Me.Button3)
        Me.Button4.Name = "Button4"
        pnlLayout.Controls.Add(Me.Button4)
        Me.txtInitialPayment.Name = "txtInitialPayment"
        pnlLayout.Controls.Add(Me.txtInitialPayment)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.dgContacts.Name = "dgContacts"
        ' the opportunity's contacts FillContactsDataset fills
        Me.dgContacts.DataSource = Me.DsContactsAndProfiles1
        Me.dgContacts.DataMember = "Profile"
        pnlLayout.Controls.Add(Me.dgContacts)
        Me.lnkProfileID.Name = "lnkProfileID"
        pnlLayout.Controls.Add(Me.lnkProfileID)
        Me.cmdSearch.Name = "cmdSearch"
        pnlLayout.Controls.Add(Me.cmdSearch)
        Me.lnkProposal.Name = "lnkProposal"
        pnlLayout.Controls.Add(Me.lnkProposal)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.txtProposalDescr.Name = "txtProposalDescr"
        pnlLayout.Controls.Add(Me.txtProposalDescr)
        Me.TextBox1.Name = "TextBox1"
        pnlLayout.Controls.Add(Me.TextBox1)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.lblStandardPricing.Name = "lblStandardPricing"
        pnlLayout.Controls.Add(Me.lblStandardPricing)
        Me.lnkPriceList.Name = "lnkPriceList"
        pnlLayout.Controls.Add(Me.lnkPriceList)
        Me.txtDefaultProposalDescr.Name = "txtDefaultProposalDescr"
        pnlLayout.Controls.Add(Me.txtDefaultProposalDescr)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.txtActualAmount.Name = "txtActualAmount"
        pnlLayout.Controls.Add(Me.txtActualAmount)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.chkClosed.Name = "chkClosed"
        pnlLayout.Controls.Add(Me.chkClosed)
        Me.dteDateClosed.Name = "dteDateClosed"
        pnlLayout.Controls.Add(Me.dteDateClosed)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.ddSource.Name = "ddSource"
        pnlLayout.Controls.Add(Me.ddSource)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        pnlLayout.Controls.Add(Me.ddRevenueItem)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.dteEstimatedClose.Name = "dteEstimatedClose"
        pnlLayout.Controls.Add(Me.dteEstimatedClose)
        Me.txtEstimatedAmount.Name = "txtEstimatedAmount"
        pnlLayout.Controls.Add(Me.txtEstimatedAmount)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.dteLostDate.Name = "dteLostDate"
        pnlLayout.Controls.Add(Me.dteLostDate)
        Me.chkLost.Name = "chkLost"
        pnlLayout.Controls.Add(Me.chkLost)
        Me.ddLostReason.Name = "ddLostReason"
        pnlLayout.Controls.Add(Me.ddLostReason)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.chkExpired.Name = "chkExpired"
        pnlLayout.Controls.Add(Me.chkExpired)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        pnlLayout.Controls.Add(Me.ddAssignedTo)
        Me.ddWorkingWithProfileID.Name = "ddWorkingWithProfileID"
        pnlLayout.Controls.Add(Me.ddWorkingWithProfileID)
        Me.txtReferredbyProfileID.Name = "txtReferredbyProfileID"
        pnlLayout.Controls.Add(Me.txtReferredbyProfileID)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.ddProbability.Name = "ddProbability"
        pnlLayout.Controls.Add(Me.ddProbability)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.chkStarted.Name = "chkStarted"
        pnlLayout.Controls.Add(Me.chkStarted)
        Me.DteDateStarted.Name = "DteDateStarted"
        pnlLayout.Controls.Add(Me.DteDateStarted)
        Me.dteExpireDate.Name = "dteExpireDate"
        pnlLayout.Controls.Add(Me.dteExpireDate)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        pnlLayout.Controls.Add(Me.ddProfileNavigator)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.txtReferredByProfileName.Name = "txtReferredByProfileName"
        pnlLayout.Controls.Add(Me.txtReferredByProfileName)
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.cmdProfileLookUp2.Name = "cmdProfileLookUp2"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp2)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.lblSalesID.Name = "lblSalesID"
        pnlLayout.Controls.Add(Me.lblSalesID)
        Me.chkCustomizeProposal.Name = "chkCustomizeProposal"
        pnlLayout.Controls.Add(Me.chkCustomizeProposal)
        Me.txtDefaultAgreementDescr.Name = "txtDefaultAgreementDescr"
        pnlLayout.Controls.Add(Me.txtDefaultAgreementDescr)
        Me.chkCustomizeAgreement.Name = "chkCustomizeAgreement"
        pnlLayout.Controls.Add(Me.chkCustomizeAgreement)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.txtAgreementDescr.Name = "txtAgreementDescr"
        pnlLayout.Controls.Add(Me.txtAgreementDescr)
        Me.lnkAgreement.Name = "lnkAgreement"
        pnlLayout.Controls.Add(Me.lnkAgreement)
        Me.txtPaymentTerms.Name = "txtPaymentTerms"
        pnlLayout.Controls.Add(Me.txtPaymentTerms)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.lnkProject.Name = "lnkProject"
        pnlLayout.Controls.Add(Me.lnkProject)
        Me.ddProject.Name = "ddProject"
        pnlLayout.Controls.Add(Me.ddProject)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.txtActualRenewalAmount.Name = "txtActualRenewalAmount"
        pnlLayout.Controls.Add(Me.txtActualRenewalAmount)
        Me.Button5.Name = "Button5"
        pnlLayout.Controls.Add(Me.Button5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage8.Name = "TabPage8"
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmSalesOpportunityMain"
        InitializeComponentBindings()
    End Sub

    ''' <summary>
    ''' The save command and data bindings the lost designer code held: the form moves bsSalesOpportunity's Position,
    ''' reads the row at it, ends its edit and saves through daSalesOpportunity.Update. Each edit box is bound to the
    ''' SalesOpportunity column its name and the code tie it to; boxes the code fills by hand (txtProfileName,
    ''' txtReferredByProfileName, txtDefault*Descr) and the date pickers (NULL dates) stay unbound.
    ''' </summary>
    Private Sub InitializeComponentBindings()
        Me.bsSalesOpportunity.DataSource = Me.DsSalesOpportunity1
        Me.bsSalesOpportunity.DataMember = "SalesOpportunity"
        Me.daSalesOpportunity.UpdateCommand = Me.SqlUpdateCommand1
        Me.SqlUpdateCommand1.CommandText = "UPDATE SalesOpportunity SET ProfileID = @ProfileID, WorkingWithProfileID = @WorkingWithProfileID, ReferredByProfileID = @ReferredByProfileID, ItemNum = @ItemNum, Probability = @Probability, EsitmatedClose = @EsitmatedClose, EstimatedAmount = @EstimatedAmount, Descr = @Descr, AssignedTo = @AssignedTo, Closed = @Closed, ClosedDate = @ClosedDate, Expired = @Expired, ExpireDate = @ExpireDate, ActualAmount = @ActualAmount, Source = @Source, Lost = @Lost, LostDate = @LostDate, LostReason = @LostReason, Started = @Started, DateStarted = @DateStarted, DateChanged = @DateChanged, LastChangedBy = @LastChangedBy, LastChangeDate = @LastChangeDate, InitialPayment = @InitialPayment, ProposalDescr = @ProposalDescr, AgreementDescr = @AgreementDescr, PaymentTerms = @PaymentTerms, ProjectID = @ProjectID, ActualRenewalAmount = @ActualRenewalAmount WHERE (SalesID = @Original_SalesID)"
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), _
            New System.Data.SqlClient.SqlParameter("@WorkingWithProfileID", System.Data.SqlDbType.Int, 4, "WorkingWithProfileID"), _
            New System.Data.SqlClient.SqlParameter("@ReferredByProfileID", System.Data.SqlDbType.Int, 4, "ReferredByProfileID"), _
            New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), _
            New System.Data.SqlClient.SqlParameter("@Probability", System.Data.SqlDbType.NVarChar, 2147483647, "Probability"), _
            New System.Data.SqlClient.SqlParameter("@EsitmatedClose", System.Data.SqlDbType.DateTime, 8, "EsitmatedClose"), _
            New System.Data.SqlClient.SqlParameter("@EstimatedAmount", System.Data.SqlDbType.Float, 8, "EstimatedAmount"), _
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 2147483647, "Descr"), _
            New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), _
            New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"), _
            New System.Data.SqlClient.SqlParameter("@ClosedDate", System.Data.SqlDbType.DateTime, 8, "ClosedDate"), _
            New System.Data.SqlClient.SqlParameter("@Expired", System.Data.SqlDbType.Bit, 1, "Expired"), _
            New System.Data.SqlClient.SqlParameter("@ExpireDate", System.Data.SqlDbType.DateTime, 8, "ExpireDate"), _
            New System.Data.SqlClient.SqlParameter("@ActualAmount", System.Data.SqlDbType.Float, 8, "ActualAmount"), _
            New System.Data.SqlClient.SqlParameter("@Source", System.Data.SqlDbType.NVarChar, 2147483647, "Source"), _
            New System.Data.SqlClient.SqlParameter("@Lost", System.Data.SqlDbType.Bit, 1, "Lost"), _
            New System.Data.SqlClient.SqlParameter("@LostDate", System.Data.SqlDbType.DateTime, 8, "LostDate"), _
            New System.Data.SqlClient.SqlParameter("@LostReason", System.Data.SqlDbType.NVarChar, 2147483647, "LostReason"), _
            New System.Data.SqlClient.SqlParameter("@Started", System.Data.SqlDbType.Bit, 1, "Started"), _
            New System.Data.SqlClient.SqlParameter("@DateStarted", System.Data.SqlDbType.DateTime, 8, "DateStarted"), _
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), _
            New System.Data.SqlClient.SqlParameter("@LastChangedBy", System.Data.SqlDbType.NVarChar, 2147483647, "LastChangedBy"), _
            New System.Data.SqlClient.SqlParameter("@LastChangeDate", System.Data.SqlDbType.DateTime, 8, "LastChangeDate"), _
            New System.Data.SqlClient.SqlParameter("@InitialPayment", System.Data.SqlDbType.Float, 8, "InitialPayment"), _
            New System.Data.SqlClient.SqlParameter("@ProposalDescr", System.Data.SqlDbType.NVarChar, 2147483647, "ProposalDescr"), _
            New System.Data.SqlClient.SqlParameter("@AgreementDescr", System.Data.SqlDbType.NVarChar, 2147483647, "AgreementDescr"), _
            New System.Data.SqlClient.SqlParameter("@PaymentTerms", System.Data.SqlDbType.NVarChar, 2147483647, "PaymentTerms"), _
            New System.Data.SqlClient.SqlParameter("@ProjectID", System.Data.SqlDbType.Int, 4, "ProjectID"), _
            New System.Data.SqlClient.SqlParameter("@ActualRenewalAmount", System.Data.SqlDbType.Float, 8, "ActualRenewalAmount"), _
            New System.Data.SqlClient.SqlParameter("@Original_SalesID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesID", System.Data.DataRowVersion.Original, Nothing)})
        ' The lists the code fills (GetRevenueItems, GetUsers), as the insert form shows them; the tables themselves
        ' (Mono's ComboBox resolves no "Table.Column" member on a DataSet).
        Me.ddRevenueItem.DataSource = Me.DsSaleOpportunityRevenueItems1.Tables("RevenueItems")
        Me.ddRevenueItem.DisplayMember = "ItemName"
        Me.ddRevenueItem.ValueMember = "ItemNum"
        Me.ddAssignedTo.DataSource = Me.DsSalesOpportunityUsers1.Tables("Users")
        Me.ddAssignedTo.DisplayMember = "UserName"
        Me.ddAssignedTo.ValueMember = "UserNum"
        ' the profiles related to the opportunity's profile, as GetWorkingWithProfiles fills them (a "None" row first)
        Me.ddWorkingWithProfileID.DataSource = Me.DsSalesOpportunityProfiles1.Tables("Profile")
        Me.ddWorkingWithProfileID.DisplayMember = "ASF"
        Me.ddWorkingWithProfileID.ValueMember = "ProfileID"
        ' The navigator lists the loaded opportunities by the names GetDisplayName writes, on the form's own position.
        Me.ddProfileNavigator.DataSource = Me.bsSalesOpportunity
        Me.ddProfileNavigator.DisplayMember = "DisplayName"
        Me.lblSalesID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "SalesID", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "ProfileID", True))
        Me.txtReferredbyProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "ReferredByProfileID", True))
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsSalesOpportunity, "ItemNum", True))
        Me.ddAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsSalesOpportunity, "AssignedTo", True))
        Me.ddProject.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsSalesOpportunity, "ProjectID", True))
        Me.ddProbability.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "Probability", True))
        Me.ddSource.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "Source", True))
        Me.ddLostReason.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "LostReason", True))
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "Descr", True))
        Me.txtEstimatedAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "EstimatedAmount", True))
        Me.txtActualAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "ActualAmount", True))
        Me.txtInitialPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "InitialPayment", True))
        Me.txtActualRenewalAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "ActualRenewalAmount", True))
        Me.txtProposalDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "ProposalDescr", True))
        Me.txtAgreementDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "AgreementDescr", True))
        Me.txtPaymentTerms.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsSalesOpportunity, "PaymentTerms", True))
        ' A check box shows a NULL bit unchecked and saves unchecked as 0 (Mono's binding throws on a NULL bit).
        Me.chkClosed.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsSalesOpportunity, "Closed", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkClosed.DataBindings("Checked").DataSourceNullValue = False
        Me.chkExpired.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsSalesOpportunity, "Expired", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkExpired.DataBindings("Checked").DataSourceNullValue = False
        Me.chkLost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsSalesOpportunity, "Lost", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkLost.DataBindings("Checked").DataSourceNullValue = False
        Me.chkStarted.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsSalesOpportunity, "Started", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkStarted.DataBindings("Checked").DataSourceNullValue = False
        ' the opportunity's dates, which the save writes from the row (the column is named EsitmatedClose in the table)
        Me.BindDatePicker(Me.dteEstimatedClose, Me.bsSalesOpportunity, "EsitmatedClose")
        Me.BindDatePicker(Me.DteDateStarted, Me.bsSalesOpportunity, "DateStarted")
        Me.BindDatePicker(Me.dteDateClosed, Me.bsSalesOpportunity, "ClosedDate")
        Me.BindDatePicker(Me.dteLostDate, Me.bsSalesOpportunity, "LostDate")
        Me.BindDatePicker(Me.dteExpireDate, Me.bsSalesOpportunity, "ExpireDate")
    End Sub

End Class
