' Loads ad campaign agreements, their campaigns and the chosen campaign's details into this form,
' reading from the database and showing web pages in embedded browsers. Loading fills the lookup
' lists first, then GetAdAgreements fills the agreement grid and calls GetAdCampaigns. That method
' fills the campaign grid for the current agreement and passes the chosen campaign to
' GetCurrentAdCampaignRecord, which fills the edit controls. The mbol_InitialLoadComplete flag is
' set only at the end of loading, so agreement changes re-query campaigns only after that. Each
' lookup list starts with a "None" entry valued 0.
Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm


#Region " Form Fields & Intializations "

    ''' <summary>
    ''' Sets up menus, defaults, lookup lists and grids, then loads agreements. Any failure is
    ''' logged and shown in a message box instead of leaving the form half-built without notice.
    ''' </summary>
    Private Sub frmAdCampaign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The extra button is shown only when the current user name, lowercased, matches one
            ' hard-coded value.
            If BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username.ToLower = "jdoe" Then
                cmdGenerateNonCampaigns.Visible = True
            End If

            dgAgreements.ContextMenu = mnuAgreement
            dgAdCampaignItem.ContextMenu = mnuCampaignItems
            dgAdCampaign.ContextMenu = mnuCampaigns
            dgAdCampaignOrder.ContextMenu = mnuOrders

            ' apply field defaults to the form
            Dim FSobject As New FormSetUp
            ' Defaults are applied before any data is bound, so the loaded records below override
            ' them where they set the same controls.
            FSobject.ApplyDefaults(Me)

            ' The placeholder text is set and the message queue pumped so the browser shows
            ' "Loading..." before navigation starts.
            wbAgreementSummary.DocumentText = "Loading..."
            Application.DoEvents()
            Dim uri As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & "/External/WCPages/WCAdCampaign/AdCampaignDashboard.aspx"
            wbAgreementSummary.Navigate(uri)

            ' The status list must be filled before SelectedIndex is set to 0 below; setting index
            ' 0 on an empty list throws, and that error goes to the catch block.
            GetStatusTypes()
            ddFilter.SelectedIndex = 0
            ddOrdersFilter.SelectedIndex = 0

            ' The combo data sources are bound here, before GetAdAgreements(0) runs. That call
            ' goes on to fill the campaign record, which sets SelectedValue on these combos.
            GetUsers()
            GetAdCampaignTypes()
            GetRevenueItems()
            GetPhases()
            GetAdAgreements(0)

            Dim IGDataGridHelper As New IG_DataGridUtilities
            ' Each of the four grids gets clickable email and website cells through the same
            ' helper.
            IGDataGridHelper.AddEmailAndURLHyperlinks(dgAgreements, Me)
            IGDataGridHelper.AddEmailAndURLHyperlinks(dgAdCampaign, Me)
            IGDataGridHelper.AddEmailAndURLHyperlinks(dgAdCampaignItem, Me)
            IGDataGridHelper.AddEmailAndURLHyperlinks(dgAdCampaignOrder, Me)

            ' The flag is set last so that binding-source changes during the load above do not run
            ' GetAdCampaigns a second time.
            mbol_InitialLoadComplete = True
        Catch ex As Exception
            ' The error details are recorded with the user, database, form name and stack trace
            ' before the message is shown. The inner exception is added only when one exists.
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The cursor is reset outside the Try, so it returns to normal whether the load succeeded
        ' or failed.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds each distinct non-blank campaign status to the filter list, in alphabetical order.
    ''' </summary>
    Private Sub GetStatusTypes()
        Try
            Dim db As New IG_Data("")

            ' Statuses that are empty or only spaces are left out by trimming in the SQL.
            db.OpenDataReader("Select Distinct Status From AdCampaign Where LTRIM(RTRIM(Status)) <> '' Order By Status")
            While db.DataReader.Read
                ddFilter.Items.Add(db.DataReader.GetString(0))
            End While
            db.CloseDataReader()
            db.Dispose()

        Catch ex As System.Exception
            ' Errors are passed up to the caller, which for the form load is its catch block that
            ' logs and reports them.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reloads every agreement with its profile, assigned user, sales opportunity and computed
    ''' totals, then selects a row and loads its campaigns. With AgreementID 0 the first row is
    ''' selected; otherwise the matching row is, if it is present.
    ''' </summary>
    Private Sub GetAdAgreements(Optional ByVal AgreementID As Integer = 0)


        DsAdCampaignAgreement.AdCampaignAgreement.Clear()

        Dim db As New IG_Data("")
        Dim sqlXml As XElement
        Dim sql As String
        Dim where As String

        ' The query text is written as an XML literal, and its Value gives the inner text as one
        ' SQL string. Each total comes from a correlated subquery over the agreement's campaigns
        ' and is wrapped in ISNULL so an agreement with no orders or invoices shows 0.
        sqlXml = <xml>
Select 
ISNULL(Profile_View.Profile_ReportName, '') as ReportName
, ISNULL(Profile_View.Profile_Website, '') as Website
, ISNULL(Profile_View.Profile_Email, '') as Email
, ISNULL(Profile_View_WorkingWith.Profile_ReportName, '') as ReportName_WorkingWith
, ISNULL(Profile_View_WorkingWith.Profile_Website, '') as Website_WorkingWith
, ISNULL(Profile_View_WorkingWith.Profile_Email, '') as Email_WorkingWith
, ISNULL(SalesOpportunity_View.RevenueItems_ItemName, '') as SalesOpportunity_ItemName
, ISNULL(Users.username, '') as AssignedToName
, ISNULL(Users.Email, '') as AssignedToEmail
, ISNULL((select Sum (AdCampaignOrderDetails.rate * AdCampaignOrderDetails.Quantity) From AdCampaignOrderDetails Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Where AdCampaignOrder.AdCampaignID in (Select AdCampaign.AdCampaignID From AdCampaign Where AdCampaign.AgreementID = AdCampaignAgreement.AgreementID)), 0)  as TotalOrdersAmount
, ISNULL((select Sum (AdCampaignOrder.InitialPayment) From AdCampaignOrder Where AdCampaignOrder.AdCampaignID in (Select AdCampaign.AdCampaignID From AdCampaign Where AdCampaign.AgreementID = AdCampaignAgreement.AgreementID)), 0)   as TotalInitialPayments

, ISNULL((Select SUM(AdjustedPaymentAmount) From Invoice_View Inner Join AdCampaignOrderDetails ON (AdCampaignOrderDetails.LineItemID > 0 AND InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID) Or (AdCampaignOrderDetails.BillingID > 0 AND InvoiceLineItem_BillingID = AdCampaignOrderDetails.BillingID) Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Inner Join AdCampaign ON AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID Where AdCampaign.AgreementID = AdCampaignAgreement.AgreementID), 0) as AmountPaid
, ISNULL((Select SUM(AdjustedLineItemAmount) From Invoice_View Inner Join AdCampaignOrderDetails ON (AdCampaignOrderDetails.LineItemID > 0 AND InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID) Or (AdCampaignOrderDetails.BillingID > 0 AND InvoiceLineItem_BillingID = AdCampaignOrderDetails.BillingID) Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Inner Join AdCampaign ON AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID Where AdCampaign.AgreementID = AdCampaignAgreement.AgreementID), 0) as AmountInvoiced
, ISNULL(AdAgreementType.AgreementType, '') as AgreementType

, AdCampaignAgreement.*


From AdCampaignAgreement Left Outer Join AdAgreementType On AdCampaignAgreement.AgreementTypeID = AdAgreementType.AgreementTypeID
Left Outer Join Profile_View On AdCampaignAgreement.ProfileID = Profile_View.Profile_ProfileID
Left Outer Join Users On AdCampaignAgreement.AssignedTo =  Users.UserNum
Left Outer Join SalesOpportunity_View on AdCampaignAgreement.SalesID = SalesOpportunity_View.SalesOpportunity_SalesID
Left Outer Join Profile_View Profile_View_WorkingWith On AdCampaignAgreement.ProfileID = Profile_View_WorkingWith.Profile_ProfileID

                                               </xml>

        where = ""
        ' No filter is added, so every agreement is loaded, sorted by the profile report name.
        sql = sqlXml.Value & where & "Order By ReportName "

        DsAdCampaignAgreement.AdCampaignAgreement.Clear()
        ' The adapter fills the typed table behind the agreement grid and binding source.
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsAdCampaignAgreement.AdCampaignAgreement)
        db.Dispose()

        ' An empty result clears the campaign and item detail controls instead of selecting a row.
        If DsAdCampaignAgreement.AdCampaignAgreement.Rows.Count > 0 Then
            TabControl1.Enabled = True

            Dim agreementrowindex As Integer = 0
            ' select the first row
            If AgreementID = 0 Then
                ' Selecting the first grid row moves the binding source to that agreement.
                dgAgreements.DataRows(0).IsSelected = True
                agreementrowindex = CInt(CType(AdCampaignAgreementBindingSource.Current, DataRowView)("AgreementID"))
            Else ' set it to the requested agreement id
                ' The rows are scanned for the requested id, and the first match becomes selected.
                ' If none matches, the selection stays where the grid left it.
                For Each row As Xceed.Grid.DataRow In dgAgreements.DataRows
                    If CInt(CType(row, Xceed.Grid.CellRow).Cells("AgreementID").Value) = AgreementID Then
                        row.IsSelected = True
                        Exit For
                    End If
                Next
                agreementrowindex = AgreementID
            End If
            ' Campaigns are always reloaded with 0, so the first campaign of the current agreement
            ' is selected.
            GetAdCampaigns(0)
        Else
            ClearAdCampaignRecord()
            ClearAdCampaignItemRecord()
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the current agreement changes, reloading its campaigns once the initial load
    ''' has finished.
    ''' </summary>
    Private Sub AdCampaignAgreementBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdCampaignAgreementBindingSource.CurrentChanged
        If mbol_InitialLoadComplete Then
            Me.Cursor = Cursors.WaitCursor
            Try

                If AdCampaignAgreementBindingSource.Current IsNot Nothing Then
                    GetAdCampaigns(0)
                    ' Hiding and reshowing the grid makes it redraw after the campaign reload.
                    dgAgreements.Visible = False
                    dgAgreements.Visible = True
                End If
            Catch ex As Exception
                ' Errors are logged and shown the same way as in the form load, so one failed
                ' selection does not close the form.
                Dim err As New IG_Error
                err.ErrorDate = System.DateTime.Now.ToString
                err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace
                err.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    err.InnerException = ex.InnerException.ToString
                End If
                err.FormName = Me.Name
                err.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Loads the campaigns of the current agreement, newest start date first, then selects one and
    ''' shows its details. AdCampaignID 0 selects the first row.
    ''' </summary>
    Private Sub GetAdCampaigns(Optional ByVal AdCampaignID As Integer = 0)

        DsAdCampaign.AdCampaign.Clear()            ' Clear the dataset
        ' The profile label is cleared first, so it stays blank when no campaign is found.
        lblCurrentCampaignProfile.Text = ""

        Dim db As New IG_Data("")
        Dim sqlXml As XElement
        Dim where As String
        Dim agreementId As Integer
        Dim sql As String

        ' The year and phase come from subqueries that fall back to 0 when the campaign has no
        ' matching row.
        sqlXml = <xml>
Select 
ISNULL(Profile_View.Profile_ReportName, '') as ReportName
, ISNULL(Profile_View.Profile_Website, '') as Website
, ISNULL(Profile_View.Profile_Email, '') as Email
, ISNULL(Profile_View_WorkingWith.Profile_ReportName, '') as ReportName_WorkingWith
, ISNULL(Profile_View_WorkingWith.Profile_Website, '') as Website_WorkingWith
, ISNULL(Profile_View_WorkingWith.Profile_Email, '') as Email_WorkingWith
, ISNULL(SalesOpportunity_View.RevenueItems_ItemName, '') as SalesOpportunity_ItemName
, ISNULL(Users.username, '') as AssignedToName
, ISNULL(Users.Email, '') as AssignedToEmail
--, ISNULL((select Sum (AdCampaignOrderDetails.rate * AdCampaignOrderDetails.Quantity) From AdCampaignOrderDetails Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Where AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID), 0)  as TotalOrdersAmount
--, ISNULL((select Sum (InitialPayment) From AdCampaignOrder Where AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID), 0)   as TotalInitialPayments
 
--, ISNULL((Select SUM(AdjustedPaymentAmount) From Invoice_View Inner Join AdCampaignOrderDetails ON (AdCampaignOrderDetails.LineItemID > 0 AND InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID) Or (AdCampaignOrderDetails.BillingID > 0 AND InvoiceLineItem_BillingID = AdCampaignOrderDetails.BillingID) Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Where AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID), 0) as AmountPaid
--, ISNULL((Select SUM(AdjustedLineItemAmount) From Invoice_View Inner Join AdCampaignOrderDetails ON (AdCampaignOrderDetails.LineItemID > 0 AND InvoiceLineItem_LineItemID = AdCampaignOrderDetails.LineItemID) Or (AdCampaignOrderDetails.BillingID > 0 AND InvoiceLineItem_BillingID = AdCampaignOrderDetails.BillingID) Inner Join AdCampaignOrder On AdCampaignOrderDetails.OrderID = AdCampaignOrder.OrderID Where AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID), 0) as AmountInvoiced

, ISNULL((Select top 1 AdAgreementYear.Year From AdAgreementYear Where AdAgreementYear.AdAgreementYearID = AdCampaign.AdAgreementYearID), 0) as AdAgreementYear
, ISNULL((Select top 1 AdCampaignPhase.Phase From AdCampaignPhase Where AdCampaignPhase.PhaseID = AdCampaign.PhaseID), 0) as Phase

, AdCampaign.*


From AdCampaign Left Outer Join AdCampaignType On AdCampaign.AdCampaignTypeID = AdCampaignType.AdCampaignTypeID
Left Outer Join Profile_View On AdCampaign.ProfileID = Profile_View.Profile_ProfileID
Left Outer Join Users On AdCampaign.AssignedTo =  Users.UserNum
Left Outer Join SalesOpportunity_View on AdCampaign.SalesID = SalesOpportunity_View.SalesOpportunity_SalesID
Left Outer Join Profile_View Profile_View_WorkingWith On AdCampaign.ProfileID = Profile_View_WorkingWith.Profile_ProfileID

                                               </xml>

        ' Starting with "1=1" lets every later condition be added with a leading " And" whether or
        ' not an earlier one was added.
        where = " Where 1=1 "
        If ddFilter.Text.Trim <> "" Then
            ' Single quotes are doubled so that a status value containing an apostrophe stays
            ' inside the SQL string literal.
            where = where & " And AdCampaign.Status = '" & ddStatus.Text.Trim.Replace("'", "''") & "'"
        End If

        ' With no current agreement the id stays 0, so only campaigns whose AgreementID is 0 are
        ' returned.
        agreementId = 0
        If AdCampaignAgreementBindingSource.Current IsNot Nothing Then
            Dim CurrentRecord As dsAdCampaignAgreement.AdCampaignAgreementRow = CType(CType(AdCampaignAgreementBindingSource.Current, DataRowView).Row, dsAdCampaignAgreement.AdCampaignAgreementRow)
            agreementId = CurrentRecord.AgreementID
        End If
        where = where & " And AgreementID = " & agreementId.ToString

        sql = sqlXml.Value & where & " Order By StartDate Desc"

        DsAdCampaign.AdCampaign.Clear()
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsAdCampaign.AdCampaign)
        db.Dispose()

        ' When campaigns are found one is selected and its record loaded; otherwise the campaign
        ' and item detail controls are cleared.
        If DsAdCampaign.AdCampaign.Rows.Count > 0 Then
            TabControl1.Enabled = True

            ' select the first row
            If AdCampaignID = 0 Then
                dgAdCampaign.DataRows(0).IsSelected = True
                ' The id is read from the binding source's current row, which is the first row
                ' right after the fill.
                AdCampaignID = CInt(CType(AdCampaignBindingSource.Current, DataRowView).Row("AdCampaignID"))
            Else ' set it to the requested campaign id
                ' The rows are scanned for the requested campaign id, and the first match becomes
                ' selected.
                For Each row As Xceed.Grid.DataRow In dgAdCampaign.DataRows
                    If CInt(CType(row, Xceed.Grid.CellRow).Cells("AdCampaignID").Value) = AdCampaignID Then
                        row.IsSelected = True
                        Exit For
                    End If
                Next

            End If
            GetCurrentAdCampaignRecord(AdCampaignID)
        Else
            ClearAdCampaignRecord()
            ClearAdCampaignItemRecord()
        End If
    End Sub

    ''' <summary>
    ''' Builds the campaign type list with a leading "None"/0 row. The query rows are then added
    ''' after it, sorted by type name, and the table is bound to the combo.
    ''' </summary>
    Private Sub GetAdCampaignTypes()
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("AdCampaignType", GetType(String))
        Dim col2 As New DataColumn("AdCampaignTypeID", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        ' The placeholder row is added before the fill, so it always stays first and a type id of
        ' 0 displays as "None".
        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        Dim sql As String = "Select AdCampaignType, AdCampaigntypeID From AdCampaignType Order By AdCampaigntype ASC"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddAdCampaignType.DataSource = dt
        ddAdCampaignType.DisplayMember = "AdCampaignType"
        ddAdCampaignType.ValueMember = "AdCampaigntypeID"
    End Sub

    ''' <summary>
    ''' Builds the assigned-to user list the same way, with "None"/0 first and the users after it
    ''' sorted by name.
    ''' </summary>
    Private Sub GetUsers()
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("UserName", GetType(String))
        Dim col2 As New DataColumn("UserNum", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        Dim sql As String = "Select UserName, UserNum From Users Order By Username ASC"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddAssignedTo.DataSource = dt
        ddAssignedTo.DisplayMember = "UserName"
        ddAssignedTo.ValueMember = "UserNum"
    End Sub

    ''' <summary>
    ''' Lists the sales opportunities of one profile after a "None"/0 entry, with closed ones
    ''' ordered first by the Closed column descending.
    ''' </summary>
    Private Sub GetSalesOpps(ByVal ProfileID As Integer)
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("ItemName", GetType(String))
        Dim col2 As New DataColumn("SalesID", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        ' The ProfileID <> 0 test means a profile id of 0 yields only the "None" entry.
        Dim sql As String = "Select ISNULL(SalesOpportunity_View.RevenueItems_ItemName, '') as ItemName, SalesOpportunity_SalesID as SalesID From SalesOpportunity_View Where SalesOpportunity_View.SalesOpportunity_ProfileID <> 0 AND SalesOpportunity_View.SalesOpportunity_ProfileID = " & ProfileID.ToString & " Order By SalesOpportunity_View.SalesOpportunity_Closed DESC"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddSalesOpportunity.DataSource = dt
        ddSalesOpportunity.DisplayMember = "ItemName"
        ddSalesOpportunity.ValueMember = "SalesID"
    End Sub

    ''' <summary>
    ''' Lists the years of one agreement after a "None"/0 entry, sorted by year. It has to be called
    ''' before a year value is selected, because the combo's data source is replaced here.
    ''' </summary>
    Private Sub GetAgreementYears(ByVal AgreementID As Integer)
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("Year", GetType(String))
        Dim col2 As New DataColumn("AdAgreementYearID", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        Dim sql As String = "Select Year, AdAgreementYearID From AdAgreementYear Where AgreementID = " & AgreementID.ToString & " Order By Year"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddAgreementYear.DataSource = dt
        ddAgreementYear.DisplayMember = "Year"
        ddAgreementYear.ValueMember = "AdAgreementYearID"
    End Sub

    ''' <summary>
    ''' Builds the phase list with "None"/0 first and the phases sorted by name after it.
    ''' </summary>
    Private Sub GetPhases()
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("Phase", GetType(String))
        Dim col2 As New DataColumn("PhaseID", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        Dim sql As String = "Select Phase, PhaseID From AdCampaignPhase Order By Phase"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddPhase.DataSource = dt
        ddPhase.DisplayMember = "Phase"
        ddPhase.ValueMember = "PhaseID"
    End Sub

    ''' <summary>
    ''' Lists the profiles related to the given profile through ProfileRelations, after a "None"/0
    ''' entry. A profile id of 0 returns only "None" because of the RelProfileID &lt;&gt; 0 test.
    ''' </summary>
    Private Sub GetWorkingWithProfiles(ByVal ProfileID As Integer)
        Dim db As New IG_Data("")
        Dim dt As New DataTable
        Dim col1 As New DataColumn("ReportName", GetType(String))
        Dim col2 As New DataColumn("ProfileID", GetType(Integer))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        Dim dr As DataRow = dt.NewRow
        dr(0) = "None"
        dr(1) = 0
        dt.Rows.Add(dr)

        Dim sql As String = "Select Profile.ReportName, Profile.ProfileID From Profile Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID where ProfileRelations.RelProfileID <> 0 AND ProfileRelations.RelProfileID = " & ProfileID.ToString & " Order By ASF ASC"
        db.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)

        db.Dispose()

        ddWorkingWith.DataSource = dt
        ddWorkingWith.DisplayMember = "ReportName"
        ddWorkingWith.ValueMember = "ProfileID"
    End Sub

#End Region

#Region "Record Navigation"

    ''' <summary>
    ''' Fills the detail controls and embedded browsers from the campaign at the binding source's
    ''' current position, then loads its items and orders. Nothing is filled when the campaign grid
    ''' has no selected rows.
    ''' </summary>
    Public Sub GetCurrentAdCampaignRecord(Optional ByVal AdCampaignID As Integer = 0)
        Try

            ' set variables for webbrowsers
            wbCampaignSummary.DocumentText = ""
            wbOrderForm.DocumentText = ""
            Application.DoEvents()

            ' if you have any
            If Not dgAdCampaign.SelectedRows Is Nothing Then
                If dgAdCampaign.SelectedRows.Count > 0 Then
                    Dim ID As Integer = AdCampaignID
                    ' The record comes from the binding source's current row, which GetAdCampaigns
                    ' has just moved to.
                    Dim CurrentRecord As dsAdCampaign.AdCampaignRow = CType(CType(AdCampaignBindingSource.Current, DataRowView).Row, dsAdCampaign.AdCampaignRow)
                    Dim CampaignSummaryurl As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & "/External/WCPages/WCAdCampaign/AdCampaignSummary.aspx?AdCampaignID=" & CurrentRecord.AdCampaignID.ToString
                    ' The order form uses the secure root URL, while the summary uses the normal
                    ' web root.
                    Dim OrderFormURL As String = BelreNo.WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & "/external/wcpages/wcadcampaign/adcampaignorders.aspx?adcampaignid=" & CurrentRecord.AdCampaignID.ToString
                    wbCampaignSummary.DocumentText = "Loading..."
                    wbOrderForm.DocumentText = "Loading..."
                    Application.DoEvents()

                    wbCampaignSummary.Navigate(CampaignSummaryurl)
                    ' A closed campaign gets a text notice instead of the order page, so no orders
                    ' can be entered for it.
                    If CurrentRecord.Closed Then
                        wbOrderForm.DocumentText = "Campaign Closed"
                    Else
                        wbOrderForm.Navigate(OrderFormURL)
                    End If

                    txtProfileID.Text = CurrentRecord.ProfileID.ToString
                    lblCurrentCampaignProfile.Text = "(" & CurrentRecord.ReportName & ")"
                    ' These three lookups replace the data sources of their combos, so they must
                    ' run before the SelectedValue assignments below; otherwise the values would
                    ' be matched against the previous profile's or agreement's lists.
                    GetSalesOpps(CurrentRecord.ProfileID)
                    GetWorkingWithProfiles(CurrentRecord.ProfileID)
                    GetAgreementYears(CurrentRecord.AgreementID)
                    txtAgreementID.Text = CurrentRecord.AgreementID.ToString
                    txtAdCampaignID.Text = CurrentRecord.AdCampaignID.ToString
                    txtDescr.Text = CurrentRecord.Descr
                    ddAdCampaignType.SelectedValue = CurrentRecord.AdCampaignTypeID
                    ddAssignedTo.SelectedValue = CurrentRecord.AssignedTo
                    ddSalesOpportunity.SelectedValue = CurrentRecord.SalesID
                    dteEndDate.Value = CurrentRecord.EndDate
                    dteStartDate.Value = CurrentRecord.StartDate
                    txtInitialInvestmentRecoup.Text = CurrentRecord.InitialInvestmentRecoup.ToString
                    txtNotes.Text = CurrentRecord.Notes
                    chkClosed.Checked = CurrentRecord.Closed
                    ddAgreementYear.SelectedValue = CurrentRecord.AdAgreementYearID
                    ddPhase.SelectedValue = CurrentRecord.PhaseID
                    txtQuota.Text = CurrentRecord.Quota.ToString
                    txtSplit_Client.Text = CurrentRecord.Split_Client.ToString
                    txtSplit_Seller.Text = CurrentRecord.Split_Seller.ToString
                    txtTarget.Text = CurrentRecord.Target.ToString
                    ddWorkingWith.SelectedValue = CurrentRecord.WorkingWithProfileID
                    lnkWebsite.Text = CurrentRecord.Website.Trim.ToLower

                    If lnkWebsite.Text.StartsWith("http://") = False Then lnkWebsite.Text = "http://" & lnkWebsite.Text.Trim

                    lblProfileName.Text = CurrentRecord.ReportName

                    txtTotalOrders.Text = CurrentRecord.TotalOrdersAmount.ToString("C")
                    txtTargetAmount.Text = CurrentRecord.Target.ToString("C")
                    ' The difference is the orders total minus the target, so it is negative when
                    ' the campaign is short: 8,000 in orders against a 10,000 target gives -2,000.
                    ' It is formatted as currency in the current culture.
                    txtDifference.Text = (CurrentRecord.TotalOrdersAmount - (CurrentRecord.Target)).ToString("C")
                    txtAmountInvoiced.Text = CurrentRecord.AmountInvoiced.ToString("C")
                    txtAmountPaid.Text = CurrentRecord.AmountPaid.ToString("C")
                    ddStatus.Text = CurrentRecord.Status

                    ' The client's share is the splittable amount (orders minus the recouped
                    ' investment) times its split percent. With 10,000 in orders, 2,000 recouped
                    ' and a 40 split, the result is 8,000 × 0.40 = 3,200. When the split is 0 or
                    ' less, the box is left as it is.
                    If CurrentRecord.Split_Client > 0 Then
                        txtSumClientSplitAmount.Text = ((CurrentRecord.TotalOrdersAmount - (CurrentRecord.InitialInvestmentRecoup)) * (CurrentRecord.Split_Client * 0.01)).ToString("C")
                    End If
                    ' The seller's share uses the same splittable amount times its percent, plus
                    ' the whole recouped investment. With a 60 split this gives 8,000 × 0.60 +
                    ' 2,000 = 6,800.
                    If CurrentRecord.Split_Seller > 0 Then
                        txtSumSellerSplitAmount.Text = (((CurrentRecord.TotalOrdersAmount - (CurrentRecord.InitialInvestmentRecoup)) * (CurrentRecord.Split_Seller * 0.01)) + CurrentRecord.InitialInvestmentRecoup).ToString("C")
                    End If

                    ' The campaign id is read back from the text box set above, so items and
                    ' orders load for the campaign just shown.
                    GetAdCampaignItems(CInt(txtAdCampaignID.Text))
                    GetAdCampaignOrders(CInt(txtAdCampaignID.Text))

                    PopulateAdCampaignDescription()

                End If
            End If

        Catch ex As Exception
            ' Errors are logged with the user, database and form name, then shown, leaving
            ' whatever controls were already filled in place.
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Look Ups"
    ''' <summary>
    ''' Opens the profile browser as a modal lookup that returns one profile. It then sets the
    ''' profile id, reloads the sales opportunity and related profile lists for that profile, and
    ''' shows its name.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Cursor = Cursors.WaitCursor
        Try

            ' The lookup form is set to return a single profile before it is shown, since these
            ' properties shape how it behaves as a dialog.
            Dim frmLookUp As New frmProfilesBrowser
            frmLookUp.IsLookUpForm = True
            frmLookUp.MultipleProfilesToReturn = False

            ' show form and wait until closed by user
            frmLookUp.ShowDialog()

            ' take the selected profile
            Dim ArraysOfProfiles As Collections.ArrayList = frmLookUp.ReturnProfileIDs
            ' The loop keeps the last id returned. If the user closes the browser without
            ' choosing, the id stays 0, and the two lists then hold only their "None" entries.
            Dim ProfileID As Integer = 0
            For Each Item As Integer In ArraysOfProfiles
                ProfileID = Item
            Next
            txtProfileID.Text = ProfileID.ToString
            GetSalesOpps(ProfileID)
            GetWorkingWithProfiles(ProfileID)
            Dim ppp As New IG_Profile
            ' The name label is refreshed from the chosen profile id, replacing the previous
            ' campaign's profile name.
            lblProfileName.Text = ppp.GetProfileName(ProfileID)
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The cursor is reset after the Try block, so it returns to normal even when the lookup
        ' fails.
        Cursor = Cursors.Default

    End Sub
#End Region


End Class
