' Lets a user record one or more sales opportunities for a profile, one per revenue-item row in
' the grid, and save them in one step. On load, GetSetUp fills the lookup lists for revenue items,
' users, related profiles, source, lost reason and probability through the shared SqlConnection1
' and SqlCommand1, and each loader closes the connection before returning. The user picks a
' profile by typing an ID or using the profile browser, adds item rows with cmdAdd, and cmdSave
' inserts one record per row. The header fields are shared by every row. After saving, it opens
' the main sales opportunity form filtered to the new SalesIDs, and closing this form refreshes
' any open frmProfilesMain.
Imports System.Data.SqlClient
Imports BelreNo
Public Class frmSalesOpportunityInsert
    Inherits WC_WindowsForm
#Region "Form"
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub frmSalesOpportunityInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    ''' <summary>
    ''' Runs when the form closes, whether by Done or after a save, and asks every open form named
    ''' frmProfilesMain to reload its child records so new opportunities show there. The loop does
    ''' not stop at the first match.
    ''' </summary>
    Private Sub frmSalesOpportunityInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim fm As Form
        For Each fm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If fm.Name = "frmProfilesMain" Then
                DirectCast(fm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Defaults are applied before the lists are loaded. The grid's context menu is attached so
    ''' MenuItem1 can remove rows. The working-with list is built from whatever txtProfileID holds
    ''' at load time, which may be blank or "0".
    ''' </summary>
    Private Sub GetSetUp()
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Me.dgSales.ContextMenu = ContextMenu1
        GetRevenueItems()
        GetUsers()
        GetWorkingWithProfiles(txtProfileID.Text)
        GetSource()
        GetLostReason()
        GetProbability()
    End Sub
    Private Sub GetRevenueItems()
        Try
            ' Clearing first keeps repeated calls from appending duplicate rows to the dataset.
            DsSaleOpportunityRevenueItems1.Clear()
            daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            daRevenueItems.Fill(DsSaleOpportunityRevenueItems1)
        Catch ex As Exception
            Throw ex
        Finally
            ' Fill opens a closed connection itself and closes it again, so this only matters if
            ' the connection was left open, such as after an exception.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    Private Sub GetUsers()
        Try
            DsSalesOpportunityUsers1.Clear()
            daUsers.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUsers.Fill(DsSalesOpportunityUsers1)
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds the working-with list for the profile whose ID is passed in. A placeholder row with
    ''' ProfileID 0 and ASF "None" is added before Fill appends the related profiles, so the list
    ''' always has a no-profile entry at the top. It is also rerun from txtProfileID_TextChanged
    ''' whenever the profile changes.
    ''' </summary>
    Public Sub GetWorkingWithProfiles(ByVal sProfileID As String)
        Try
            DsSalesOpportunityProfiles1.Clear()
            Dim drowProfiles As DataRow = DsSalesOpportunityProfiles1.Tables(0).NewRow()
            drowProfiles("ProfileID") = 0
            drowProfiles("ASF") = "None"
            DsSalesOpportunityProfiles1.Tables(0).Rows.Add(drowProfiles)
            daProfiles.SelectCommand.CommandText = "Select Profile.ProfileID, Profile.ASF From Profile Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID where ProfileRelations.RelProfileID = @RelProfileID Order By ASF ASC"
            ' daProfiles' command is reused on each profile change, so the old @RelProfileID must
            ' be removed before a new one is added.
            daProfiles.SelectCommand.Parameters.Clear()
            daProfiles.SelectCommand.Parameters.AddWithValue("@RelProfileID", sProfileID)
            daProfiles.Fill(DsSalesOpportunityProfiles1)
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Appends sources to ddSource without clearing it first, so a second call would list every
    ''' entry twice. SqlCommand1 is shared with the other loaders and GetProfileName, so each of
    ''' them sets CommandText before executing.
    ''' </summary>
    Private Sub GetSource()
        Try
            SqlCommand1.CommandText = "Select Source From SalesOpportunitySource Order By Source ASC"
            ' Unlike Fill, ExecuteReader needs an already open connection, so it is opened here
            ' and closed after the reader.
            SqlConnection1.Open()
            Dim dr As SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read()
                ddSource.Items.Add(dr("Source").ToString)
            End While
            dr.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as GetSource. The entries come from SalesOpportunityLostReason and are only
    ''' appended to ddLostReason.
    ''' </summary>
    Private Sub GetLostReason()
        Try
            SqlCommand1.CommandText = "Select LostReason From SalesOpportunityLostReason Order By LostReason ASC"
            SqlConnection1.Open()
            Dim dr As SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read()
                ddLostReason.Items.Add(dr("LostReason").ToString)
            End While
            dr.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again. Probabilities are added as text, and cmdSave saves ddProbability.Text,
    ''' so whatever text the box shows is stored.
    ''' </summary>
    Private Sub GetProbability()
        Try
            SqlCommand1.CommandText = "Select Probability From SalesOpportunityProbability Order By Probability ASC"
            SqlConnection1.Open()
            Dim dr As SqlDataReader
            dr = SqlCommand1.ExecuteReader
            While dr.Read()
                ddProbability.Items.Add(dr("Probability").ToString)
            End While
            dr.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Checks the input, confirms with the user, then inserts one opportunity per grid row and
    ''' opens the results. Only "0" is rejected as a profile ID here. A blank ID gets past this
    ''' check, CInt fails inside the loop, and the Catch block logs and shows the error.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If txtProfileID.Text = "0" Then
                MessageBox.Show("Please select a valid ProfileID before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If dgSales.DataRows.Count = 0 Then
                MessageBox.Show("Please select 1 or more reveneue items before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The DialogResult is turned into its name, so choosing Yes gives "Yes" and No skips
            ' the whole save.
            Dim result As String = MessageBox.Show("Are you sure you want to save these Sales Opportunities?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
            If result = "Yes" Then
                ' A blank actual amount becomes "0" so the CDec call in the loop does not fail.
                If txtActualAmount.Text.Trim = "" Then txtActualAmount.Text = "0"
                ' One IG_SalesOpportunity instance is reused for all rows. Every property it sends
                ' is reassigned on each pass before InsertSalesOpportunity.
                Dim iSales As New IG_SalesOpportunity
                Dim arSalesID As New ArrayList
                Dim drow As Xceed.Grid.DataRow
                For Each drow In dgSales.DataRows
                    ' Commits any pending cell edit so the values read below are the ones shown in
                    ' the grid.
                    drow.EndEdit()
                    iSales.ProfileID = CInt(txtProfileID.Text)
                    iSales.WorkingWithProfileID = CInt(ddWorkingWithProfileID.SelectedValue)
                    iSales.ReferredByProfileID = CInt(txtReferredbyProfileID.Text)
                    iSales.ItemNum = CInt(drow.Cells("ItemNum").Value)
                    iSales.Probability = ddProbability.Text
                    ' The grid's date keeps only the date part, formatted as a short date in the
                    ' current culture.
                    iSales.EstimatedClose = CDate(drow.Cells("EstimatedClose").Value).ToShortDateString
                    iSales.EstimatedAmount = CDec(drow.Cells("EstimatedAmount").Value)
                    iSales.Descr = txtDescr.Text
                    iSales.AssignedTo = CInt(ddAssignedTo.SelectedValue)
                    iSales.Closed = chkClosed.Checked
                    ' The closed, expire, lost and started dates are always sent from the pickers,
                    ' even when their checkboxes are unchecked.
                    iSales.ClosedDate = dteDateClosed.Value.ToString
                    iSales.Expired = chkExpired.Checked
                    iSales.ExpireDate = dteExpireDate.Value.ToString
                    iSales.ActualAmount = CDec(txtActualAmount.Text)
                    iSales.Source = ddSource.Text
                    iSales.Lost = chkLost.Checked
                    iSales.LostDate = dteLostDate.Value.ToString
                    iSales.LostReason = ddLostReason.Text
                    iSales.Started = chkStarted.Checked
                    iSales.DateStarted = DteDateStarted.Value.ToString
                    iSales.dateCreated = Date.Today.ToShortDateString
                    iSales.dateChanged = Date.Today.ToShortDateString
                    iSales.Createdby = WC_ApplicationManager.ApplicationInstance.WC_Username
                    iSales.LastChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    iSales.InitialPayment = CDbl(drow.Cells("InitialPayment").Value)
                    iSales.ProposalDescr = ""
                    iSales.AgreementDescr = ""

                    ' A separate instance looks up the renewal price for this profile and item, so
                    ' the lookup does not touch iSales' fields.
                    Dim iAdmin As New IG_SalesOpportunity
                    iSales.RenewalAmount = iAdmin.GetProposalRenewalPrice(iSales.ProfileID, iSales.ItemNum)
                    iAdmin = Nothing

                    iSales.InsertSalesOpportunity()
                    ' The SalesID is read after the insert and collected to build the filter for
                    ' the results form.
                    arSalesID.Add(iSales.SalesID)
                Next
                MessageBox.Show("Sales Opportunity(s) saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim frmSalesOpportunityMain As New frmSalesOpportunityMain
                Dim SQL As String = ""
                Dim iSalesID As Integer = 0
                ' Joins the IDs with commas. For example, IDs 12, 15 and 20 give "12,15,20", which
                ' becomes "Where SalesID in (12,15,20)". There is always at least one ID, because
                ' an empty grid was rejected earlier.
                For Each iSalesID In arSalesID
                    If SQL = "" Then
                        SQL = iSalesID.ToString
                    Else
                        SQL &= "," & iSalesID.ToString
                    End If
                Next
                frmSalesOpportunityMain.SQL = "Select * From SalesOpportunity Where SalesID in (" & SQL & ")"
                frmSalesOpportunityMain.WindowState = FormWindowState.Maximized
                frmSalesOpportunityMain.MdiParent = Me.MdiParent
                frmSalesOpportunityMain.ShowInSelvaTix()
                ' Closing fires the Closed handler, which refreshes frmProfilesMain.
                Me.Close()
            End If
        Catch ex As Exception
            ' Logs the error with the user, database, stack trace, inner exception and form name,
            ' then shows the message. Rows inserted before the failure are not removed by this
            ' method.
            Dim iError As New IG_Error
            iError.ErrorDate = Date.Now.ToString()
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                iError.InnerException = ex.InnerException.ToString
            End If
            iError.FormName = Me.Name
            iError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the connection if it is still open and always restores the cursor, including
            ' on the early Exit Sub paths.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Checking enables the closed date and actual amount. Unchecking disables both, clears the
    ''' date and puts the amount back to "0", which cmdSave can parse.
    ''' </summary>
    Private Sub chkClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClosed.CheckedChanged
        If chkClosed.Checked Then
            dteDateClosed.Enabled = True
            txtActualAmount.Enabled = True
        Else
            dteDateClosed.Enabled = False
            dteDateClosed.Text = ""
            txtActualAmount.Enabled = False
            txtActualAmount.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Unchecking disables and clears the lost date and lost reason, so a blank reason is saved.
    ''' </summary>
    Private Sub chkLost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLost.CheckedChanged
        If chkLost.Checked Then
            dteLostDate.Enabled = True
            ddLostReason.Enabled = True
        Else
            dteLostDate.Enabled = False
            dteLostDate.Text = ""
            ddLostReason.Enabled = False
            ddLostReason.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Unchecking disables and clears the start date.
    ''' </summary>
    Private Sub chkStarted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged
        If chkStarted.Checked Then
            DteDateStarted.Enabled = True
        Else
            DteDateStarted.Enabled = False
            DteDateStarted.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other checkboxes, unchecking here only disables the expire date and leaves its
    ''' value in place.
    ''' </summary>
    Private Sub chkExpired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpired.CheckedChanged
        If chkExpired.Checked Then
            dteExpireDate.Enabled = True
        Else
            dteExpireDate.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the profile browser for a single selection, telling it this form's name and
    ''' txtProfileID as the control to fill. If it sets txtProfileID.Text, txtProfileID_TextChanged
    ''' then reloads the name and the working-with list.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmPBrowser As New frmProfilesBrowser
        frmPBrowser.MdiParent = Me.MdiParent
        frmPBrowser.WindowState = FormWindowState.Maximized
        frmPBrowser.CallingFormsName = "frmSalesOpportunityInsert"
        frmPBrowser.CallingFormsControlToPopulate = "txtProfileID"
        frmPBrowser.MultipleProfilesToReturn = False
        frmPBrowser.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Both "0" and blank count as no profile. Any other text loads the profile name and rebuilds
    ''' the working-with list.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then
            GetProfileName(txtProfileID.Text, txtProfileName)
            GetWorkingWithProfiles(txtProfileID.Text)
        Else
            txtProfileName.Text = "No Associated Profile"
        End If
    End Sub
    ''' <summary>
    ''' Writes the first column (ASF) of the matching Profile row into the given textbox. With no
    ''' match the textbox keeps its text, and with several rows the last one wins. It runs only when
    ''' txtProfileID is not blank, even when called for the referred-by profile.
    ''' </summary>
    Private Sub GetProfileName(ByVal ProfileID As String, ByVal TextBoxToPopulate As TextBox)
        Try
            If Not txtProfileID.Text = "" Then
                ' The connection is shared with the other loaders, and opening one that is already
                ' open throws, so it is closed first.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlCommand1.CommandText = "Select ASF, Email from Profile Where ProfileID = @ProfileID"
                ' SqlCommand1 is shared, so old parameters are removed before @ProfileID is added.
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", ProfileID)
                SqlConnection1.Open()
                Dim dr As SqlDataReader
                dr = SqlCommand1.ExecuteReader
                While dr.Read()
                    TextBoxToPopulate.Text = dr(0).ToString
                End While
                dr.Close()
                SqlConnection1.Close()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as txtProfileID_TextChanged, but it only looks up the name and does not touch the
    ''' working-with list.
    ''' </summary>
    Private Sub txtReferredbyProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReferredbyProfileID.TextChanged
        If txtReferredbyProfileID.Text <> "0" And txtReferredbyProfileID.Text <> "" Then
            GetProfileName(txtReferredbyProfileID.Text, txtReferredByProfileName)
        Else
            txtReferredByProfileName.Text = "No Associated Profile"
        End If
    End Sub
    ''' <summary>
    ''' Same as cmdProfileLookUp, except the chosen ID goes to txtReferredbyProfileID.
    ''' </summary>
    Private Sub cmdProfileLookUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmPBrowser As New frmProfilesBrowser
        frmPBrowser.MdiParent = Me.MdiParent
        frmPBrowser.WindowState = FormWindowState.Maximized
        frmPBrowser.CallingFormsName = "frmSalesOpportunityInsert"
        frmPBrowser.CallingFormsControlToPopulate = "txtReferredbyProfileID"
        frmPBrowser.MultipleProfilesToReturn = False
        frmPBrowser.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds one grid row from the current item, estimated close date and amounts, then resets the
    ''' amounts to "0" for the next row. Blank amounts become "0" first so CDbl does not fail.
    ''' Non-numeric text still throws, and the error is logged and shown.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            If Me.txtEstimatedAmount.Text.Trim = "" Then
                Me.txtEstimatedAmount.Text = "0"
            End If
            If Me.txtInitialPayment.Text.Trim = "" Then
                Me.txtInitialPayment.Text = "0"
            End If
            ' ItemNum is stored next to the display name because cmdSave reads ItemNum, not the
            ' name.
            Dim drow As Xceed.Grid.DataRow = dgSales.DataRows.AddNew()
            drow.BeginEdit()
            drow.Cells("RevenueItem").Value = ddRevenueItem.Text
            drow.Cells("ItemNum").Value = CInt(ddRevenueItem.SelectedValue)
            drow.Cells("EstimatedClose").Value = dteEstimatedClose.Value
            drow.Cells("EstimatedAmount").Value = CDbl(txtEstimatedAmount.Text)
            drow.Cells("InitialPayment").Value = CDbl(txtInitialPayment.Text)
            drow.EndEdit()
            txtEstimatedAmount.Text = "0"
            txtInitialPayment.Text = "0"
        Catch ex As Exception
            Dim iError As New IG_Error
            iError.ErrorDate = Date.Now.ToString()
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                iError.InnerException = ex.InnerException.ToString
            End If
            iError.FormName = Me.Name
            iError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Removes only the first selected row it finds. Exit For also stops the loop before it goes on
    ''' over a collection that has just changed.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim drow As Xceed.Grid.DataRow
        For Each drow In dgSales.DataRows
            If drow.IsSelected Then
                drow.Remove()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Entering the box clears it, including any price filled in by
    ''' ddRevenueItem_SelectedIndexChanged. Leaving it blank puts "0" back.
    ''' </summary>
    Private Sub txtEstimatedAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEstimatedAmount.Enter
        txtEstimatedAmount.Text = ""
    End Sub
    ''' <summary>
    ''' Works the same way for the initial payment: clear on enter, "0" on leave if empty.
    ''' </summary>
    Private Sub txtInitialPayment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitialPayment.Enter
        txtInitialPayment.Text = ""
    End Sub
    Private Sub txtEstimatedAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEstimatedAmount.Leave
        If txtEstimatedAmount.Text = "" Then txtEstimatedAmount.Text = "0"
    End Sub
    Private Sub txtInitialPayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInitialPayment.Leave
        If txtInitialPayment.Text = "" Then txtInitialPayment.Text = "0"
    End Sub
    ''' <summary>
    ''' Fills the estimated amount with the proposal price for the chosen profile and item,
    ''' formatted with two decimals, so a price of 150 shows as "150.00". It runs whenever the
    ''' profile ID is not blank, including "0".
    ''' </summary>
    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged
        Try
            If txtProfileID.Text.Trim <> "" Then
                Dim iAdmin As New IG_SalesOpportunity
                txtEstimatedAmount.Text = Format(iAdmin.GetProposalPrice(CInt(txtProfileID.Text), CInt(ddRevenueItem.SelectedValue)), "0.00")
                iAdmin = Nothing
            End If
        Catch ex As Exception
            Dim iError As New IG_Error
            iError.ErrorDate = Date.Now.ToString()
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                iError.InnerException = ex.InnerException.ToString
            End If
            iError.FormName = Me.Name
            iError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
#End Region
End Class
