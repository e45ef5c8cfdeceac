' Shows sales opportunity rows loaded by a caller-supplied query, lets the user page through and
' edit them, and saves the edits back with permission checks, auditing and history copies. Load
' runs GetSetUp, which fills the lookup lists, fills DsSalesOpportunity1 from mstr_SQL, builds
' each row's display name, loads the current row's child controls and then takes a snapshot copy
' of the dataset. Row-specific methods index Tables(0).Rows with bsSalesOpportunity.Position, and
' SaveChanges and delete rely on copy_DsSalesOpportunity holding the last loaded or saved values
' in the same row order. SqlConnection1 and SqlCommand1 are shared by most methods, and each
' method closes the connection in a Finally block or before it returns.
Imports BelreNo
Imports ElsaRo
Partial Public Class frmSalesOpportunityMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Query text run by FillSalesOpportunityDataset. It must be set before the form loads, because
    ''' Load fills the dataset from it.
    ''' </summary>
    Public Property SQL() As String
        Get
            Return mstr_SQL
        End Get
        Set(ByVal value As String)
            mstr_SQL = value
        End Set
    End Property

#Region " Methods "


    Private Sub frmSalesOpportunityMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub
    ''' <summary>
    ''' Refreshes the child records of every open form named frmProfilesMain, matched by Name, then
    ''' disposes this form.
    ''' </summary>
    Private Sub frmSalesOpportunityMain_Close(ByVal sender As Object, e As System.EventArgs) Handles Me.Closed

        For Each frm As System.Windows.Forms.Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms

            'Determine which parent form to refresh
            If frm.Name = "frmProfilesMain" Then CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
        Next

        Dispose()

    End Sub
    ''' <summary>
    ''' Clears the dataset and refills it from mstr_SQL. An exception whose message contains
    ''' NEXTRESULT in any letter case is ignored, which leaves the dataset as far as it got. Any
    ''' other exception is rethrown. The same pattern recurs in the other fill methods below.
    ''' </summary>
    Public Sub FillSalesOpportunityDataset()

        Try
            DsSalesOpportunity1.Clear()
            daSalesOpportunity.SelectCommand.CommandText = mstr_SQL
            daSalesOpportunity.Fill(DsSalesOpportunity1)

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the controls that depend on the current row. It does nothing until GetSetUp sets
    ''' mbol_IntialLoadComplete or when the table is empty. Position is used directly as an index
    ''' into Tables(0).Rows, so it relies on the binding source listing rows in table order.
    ''' </summary>
    Private Sub GetSalesChildRecords()

        Me.Cursor = Cursors.WaitCursor

        Try
            If mbol_IntialLoadComplete And DsSalesOpportunity1.Tables(0).Rows.Count > 0 Then
                GetProfileName(CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ProfileID")), txtProfileName)
                GetProfileName(CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ReferredByProfileID")), txtReferredByProfileName)

                ' The working-with list is rebuilt for this row's profile before SelectedValue is
                ' set, so the value can match an item. A value of 0 selects the "None" row.
                GetWorkingWithProfiles(CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ProfileID")))
                ddWorkingWithProfileID.SelectedValue = CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("WorkingWithProfileID"))

                ' Only the selected tab's data is loaded, matched on the tab's caption text, so
                ' renaming a tab stops its data from loading.
                Select Case TabControl1.SelectedTab.Text

                    Case "Products/Services"
                        GetStandardPricing()

                    Case "Related Contacts"
                        FillContactsDataset()

                    Case "Proposal"
                        ' An empty custom proposal shows the default text for the row's ItemNum
                        ' with the checkbox cleared. Any non-blank text shows the custom box and
                        ' blanks the default. The Agreement case below follows the same rule.
                        If txtProposalDescr.Text.Trim = "" Then
                            Me.chkCustomizeProposal.Checked = False
                            Me.txtProposalDescr.Visible = False
                            Me.txtDefaultProposalDescr.Visible = True
                            Me.txtDefaultProposalDescr.Text = GetDefaultProposalDescr(CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ItemNum")))
                        Else
                            Me.chkCustomizeProposal.Checked = True
                            Me.txtProposalDescr.Visible = True
                            Me.txtDefaultProposalDescr.Visible = False
                            Me.txtDefaultProposalDescr.Text = ""
                        End If

                    Case "Agreement"
                        If txtAgreementDescr.Text.Trim = "" Then
                            Me.chkCustomizeAgreement.Checked = False
                            Me.txtAgreementDescr.Visible = False
                            Me.txtDefaultAgreementDescr.Visible = True
                            Me.txtDefaultAgreementDescr.Text = GetDefaultAgreementDescr(CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ItemNum")))
                        Else
                            Me.chkCustomizeAgreement.Checked = True
                            Me.txtAgreementDescr.Visible = True
                            Me.txtDefaultAgreementDescr.Visible = False
                            Me.txtDefaultAgreementDescr.Text = ""
                        End If

                End Select

            End If

        Catch ex As Exception
                If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
                Else
                    Throw ex
                End If

        End Try

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds DisplayName for every row with two scalar queries over one open connection. For
    ''' example, an ASF of "Acme" and an ItemName of "Consulting" give "Acme - Consulting". If
    ''' either query finds no row, ExecuteScalar returns Nothing, ToString throws and the loop
    ''' stops.
    ''' </summary>
    Public Sub GetDisplayName()
        Try
            SqlConnection1.Open()

            For Each r As DataRow In DsSalesOpportunity1.Tables(0).Rows

                Dim str_DisplayName As String = ""

                'Get Profile Name
                SqlCommand1.Parameters.Clear()
                SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.AddWithValue("@ProfileID", r.Item("ProfileID"))
                str_DisplayName = SqlCommand1.ExecuteScalar.ToString

                'Get Revenue Item Description
                SqlCommand1.Parameters.Clear()
                SqlCommand1.CommandText = "Select ItemName From RevenueItems Where ItemNum = @ItemNum"
                SqlCommand1.Parameters.AddWithValue("@ItemNum", r.Item("ItemNum"))
                str_DisplayName &= " - " & SqlCommand1.ExecuteScalar.ToString

                r.Item("DisplayName") = str_DisplayName
            Next

            ' Clears the parameters so later users of SqlCommand1 do not inherit @ItemNum.
            SqlCommand1.Parameters.Clear()
            SqlConnection1.Close()

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub
    Public Sub FillContactsDataset()
        Try
            DsContactsAndProfiles1.Clear()
            daContacts.SelectCommand.CommandText = "Select * From Contact Where SalesID = @SalesID Order By ContactDate DESC"
            daContacts.SelectCommand.Parameters.Clear()
            daContacts.SelectCommand.Parameters.AddWithValue("@SalesID", Me.lblSalesID.Text)
            daContacts.Fill(DsContactsAndProfiles1)

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the proposal price from IG_SalesOpportunity for the entered profile and selected
    ''' revenue item, formatted as currency in the current culture (1250 becomes "$1,250.00" under
    ''' en-US). It needs a non-empty profile ID and a selected item. Failures, including a
    ''' non-numeric profile ID, are logged through IG_Error and shown to the user instead of being
    ''' rethrown.
    ''' </summary>
    Private Sub GetStandardPricing()

        Try
            If txtProfileID.Text <> "" And ddRevenueItem.SelectedValue IsNot Nothing Then
                Dim objSalesOpportunity As New IG_SalesOpportunity
                Me.lblStandardPricing.Text = "Standard Price:  " & Format(objSalesOpportunity.GetProposalPrice(CInt(Me.txtProfileID.Text), CInt(Me.ddRevenueItem.SelectedValue)), "c")
                objSalesOpportunity = Nothing
            End If
        Catch ex As Exception

            Dim deError As New IG_Error
            deError.ErrorDate = Date.Now.ToString
            deError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            deError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            deError.StackTrace = ex.StackTrace
            deError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then deError.InnerException = ex.InnerException.ToString
            deError.FormName = Me.Name
            deError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The order matters: lookup lists first, then the main dataset and display names. The flag is
    ''' set just before GetSalesChildRecords because that method does nothing without it. The
    ''' snapshot is taken last, so it holds the freshly loaded values.
    ''' </summary>
    Private Sub GetSetUp()
        Try


            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)
            Dim objWebUtilities As New IG_WebUtilities
            mstr_WebsiteRootFolder = objWebUtilities.GetWebsiteRootFolder
            dgContacts.ContextMenu = ContextMenu1

            GetUsers()
            GetSource()
            GetLostReason()
            GetProbability()
            GetRevenueItems()
            GetProjects()
            FillSalesOpportunityDataset()
            GetDisplayName()

            'Get Child Records
            mbol_IntialLoadComplete = True
            GetSalesChildRecords()

            ' DataSet.Copy copies both the structure and the data. SaveChanges and delete use this
            ' snapshot as the last loaded or saved state.
            copy_DsSalesOpportunity = DsSalesOpportunity1.Copy

        Catch ex As Exception

            ' Any setup failure is logged with the user, database, stack trace and form name, then
            ' shown. The form stays open with whatever had loaded.
            Dim deError As New IG_Error
            deError.ErrorDate = Date.Now.ToString
            deError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            deError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            deError.StackTrace = ex.StackTrace
            deError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then deError.InnerException = ex.InnerException.ToString
            deError.FormName = Me.Name
            deError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the active revenue items by name, then adds placeholder entries for items referenced
    ''' by loaded opportunities, so the combo can still show their values.
    ''' </summary>
    Private Sub GetRevenueItems()
        Try
            DsSaleOpportunityRevenueItems1.Clear()
            daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            daRevenueItems.Fill(DsSaleOpportunityRevenueItems1)
            AddInactiveRevenueItemsToRevenueItemsDataset()

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rows.Find needs a primary key on the revenue items table. Once a placeholder is added, later
    ''' rows with the same ItemNum find it, so each missing ItemNum gets one entry. For example,
    ''' ItemNum 42 becomes "Inactive Revenue Item - Item Num 42".
    ''' </summary>
    Private Sub AddInactiveRevenueItemsToRevenueItemsDataset()

        Try
            For Each row As DataRow In DsSalesOpportunity1.Tables(0).Rows
                If DsSaleOpportunityRevenueItems1.Tables(0).Rows.Find(row.Item("ItemNum")) Is Nothing Then

                    Dim my1drow As DataRow = DsSaleOpportunityRevenueItems1.Tables(0).NewRow()

                    my1drow.Item("ItemNum") = row.Item("ItemNum")
                    my1drow.Item("ItemName") = "Inactive Revenue Item - Item Num " & row.Item("ItemNum").ToString

                    DsSaleOpportunityRevenueItems1.Tables(0).Rows.Add(my1drow)

                End If
            Next


        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the active users, ordered by username, into the users dataset.
    ''' </summary>
    Private Sub GetUsers()
        Try
            DsSalesOpportunityUsers1.Clear()
            daUsers.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUsers.Fill(DsSalesOpportunityUsers1)

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds ddProject to the table returned by IG_Project, showing ProjectName and using ProjectID
    ''' as the value.
    ''' </summary>
    Private Sub GetProjects()
        Try

            Dim deProject As New IG_Project

            ddProject.DataSource = deProject.GetProjectsDataTable(True, False, 0)

            ddProject.DisplayMember = "ProjectName"
            ddProject.ValueMember = "ProjectID"

            deProject = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the working-with list for ProfileID. The "None" row with ID 0 is added first and
    ''' Fill appends after it, so it stays at the top. The related profiles are those whose
    ''' ProfileRelations row has RelProfileID equal to the argument; for example, 17 selects rows
    ''' with RelProfileID = 17.
    ''' </summary>
    Private Sub GetWorkingWithProfiles(ByVal ProfileID As Integer)
        Try
            DsSalesOpportunityProfiles1.Clear()
            Dim dsrow3 As DataRow = DsSalesOpportunityProfiles1.Tables(0).NewRow()
            dsrow3.Item("ProfileID") = 0
            dsrow3.Item("ASF") = "None"
            DsSalesOpportunityProfiles1.Tables(0).Rows.Add(dsrow3)

            daProfiles.SelectCommand.CommandText = "Select Profile.ProfileID, Profile.ASF From Profile Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID where ProfileRelations.RelProfileID = " & ProfileID.ToString & " Order By ASF ASC"
            daProfiles.Fill(DsSalesOpportunityProfiles1)

        Catch ex As Exception
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") >= 0 Then
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appends each source to ddSource without clearing the list first, so a second call would
    ''' duplicate the entries. The same holds for GetLostReason and GetProbability.
    ''' </summary>
    Private Sub GetSource()
        Try

            SqlCommand1.CommandText = "Select Source From SalesOpportunitySource Order By Source ASC"
            SqlConnection1.Open()

            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader()

            While dr.Read
                Me.ddSource.Items.Add(dr.Item("Source").ToString)
            End While

            dr.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetLostReason()
        Try

            SqlCommand1.CommandText = "Select LostReason From SalesOpportunityLostReason Order By LostReason ASC"
            SqlConnection1.Open()

            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader()

            While dr.Read
                Me.ddLostReason.Items.Add(dr.Item("LostReason").ToString)
            End While

            dr.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetProbability()
        Try

            ' The values are sorted by the column's own type in SQL, then added to the combo as
            ' strings.
            SqlCommand1.CommandText = "Select Probability From SalesOpportunityProbability Order By Probability ASC"
            SqlConnection1.Open()

            Dim dr As SqlClient.SqlDataReader
            dr = SqlCommand1.ExecuteReader()

            While dr.Read
                Me.ddProbability.Items.Add(dr.Item("Probability").ToString)
            End While

            dr.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The binding source keeps Position inside the list, so paging past either end stays on the
    ''' first or last row.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Me.bsSalesOpportunity.Position += 1
    End Sub
    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Me.bsSalesOpportunity.Position -= 1
    End Sub
    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Me.bsSalesOpportunity.Position = 0
    End Sub

    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' Guards the empty case, where Count - 1 would be -1.
        If (DsSalesOpportunity1.Tables("SalesOpportunity").Rows.Count > 0) Then
            Me.bsSalesOpportunity.Position = DsSalesOpportunity1.Tables("SalesOpportunity").Rows.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Unchecking Closed disables and blanks the closed date and disables the actual amount.
    ''' </summary>
    Private Sub chkClosed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClosed.CheckedChanged
        If Me.chkClosed.Checked = True Then
            Me.dteDateClosed.Enabled = True
            Me.txtActualAmount.Enabled = True
        Else
            Me.dteDateClosed.Enabled = False
            Me.dteDateClosed.Text = ""
            Me.txtActualAmount.Enabled = False
        End If

    End Sub

    Private Sub chkLost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLost.CheckedChanged

        If Me.chkLost.Checked = True Then
            Me.dteLostDate.Enabled = True
            Me.ddLostReason.Enabled = True

            'Add logic to default the checkbox [SalesOpportunity].[Lost] to 1 and the Date Lost to today's date.
            Me.dteLostDate.Checked = True
        Else
            ' Unchecking Lost disables and blanks both the lost date and the reason.
            Me.dteLostDate.Enabled = False
            Me.dteLostDate.Text = ""
            Me.ddLostReason.Enabled = False
            Me.ddLostReason.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs only on user clicks, after the check state has flipped. When Lost becomes checked, it
    ''' writes Lost and today's date straight into the current data row.
    ''' </summary>
    Private Sub chkLost_CheckedClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLost.Click
        If chkLost.Checked = True Then
            Dim my1drow As DataRow = DsSalesOpportunity1.SalesOpportunity.Rows(Me.bsSalesOpportunity.Position)

            If (Not my1drow Is Nothing) Then
                my1drow.BeginEdit()
                my1drow.Item("Lost") = True
                my1drow.Item("LostDate") = Date.Today
                my1drow.EndEdit()
            End If
        End If
    End Sub

    Private Sub chkStarted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged
        If Me.chkStarted.Checked = True Then
            Me.DteDateStarted.Enabled = True
        Else
            Me.DteDateStarted.Enabled = False
            Me.DteDateStarted.Text = ""
        End If

    End Sub
    Private Sub chkExpired_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExpired.CheckedChanged
        If Me.chkExpired.Checked = True Then
            Me.dteExpireDate.Enabled = True
        Else
            Me.dteExpireDate.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Validates and saves every edited row. Each row's EndEdit commits pending edits so RowState
    ''' reflects them. A prospect-protection or close-permission failure reloads the dataset, which
    ''' discards all unsaved edits, and exits before anything is written.
    ''' </summary>
    Private Sub SaveChanges()

        Try

            Dim objSettings As New IG_Settings

            Dim bol_Closed As Boolean = False

            For Each r As DataRow In DsSalesOpportunity1.Tables(0).Rows

                r.EndEdit()

                If r.RowState = DataRowState.Modified Then

                    'Verify that the update is permitted
                    Dim intProspectProtRightsToUserNum As Integer = objSettings.GetTheUserWhoHasProspectProtectedRightsToThePassedSalesID(CInt(r.Item("SalesID")))
                    ' A positive user number means another user holds prospect protection for this
                    ' sales ID. Zero or less means no restriction.
                    If intProspectProtRightsToUserNum > 0 Then
                        If intProspectProtRightsToUserNum <> WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                            MessageBox.Show("Prospect Protection is enabled and only " & objSettings.UserNameWithProspectProtectionRights & " may alter this Sales Opportunity Record (sales id " & r.Item("SalesID").ToString & ").  No changes were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            FillSalesOpportunityDataset()
                            Exit Sub
                        End If
                    End If

                    ' Stamps the change time and user on each modified row that passed the
                    ' protection check.
                    r.BeginEdit()
                    r.Item("DateChanged") = Date.Now.ToString
                    r.Item("LastChangeDate") = Date.Now.ToString()
                    r.Item("LastChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                    r.EndEdit()
                End If

                ' Compares the original and current Closed values, so toggling Closed on any row
                ' requires the close permission for the whole save.
                If Not r.Item("Closed", DataRowVersion.Original).Equals(r.Item("Closed", DataRowVersion.Current)) Then
                    bol_Closed = True
                End If
            Next

            'Check security if appropriate
            If bol_Closed Then
                Dim objUserSecurity As New IG_UserSecurity
                ' Only access type 2 for "Close Sales Opportunity" permits the save.
                If Not objUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "Close Sales Opportunity").Equals(2) Then
                    MessageBox.Show("You do not have the proper security role to close sales opportunities.  No changes were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    FillSalesOpportunityDataset()
                    Exit Sub
                End If
            End If

            'Save
            bsSalesOpportunity.EndEdit()
            If DsSalesOpportunity1.HasChanges() Then

                Dim AuditEngine As New IG_Audit

                If AuditEngine.AuditSalesOpportunity Then

                    ' GetChanges passes only the changed rows to the audit. It runs before Update,
                    ' because Update accepts the changes and clears the row states.
                    AuditEngine.CreateAuditRecordsForUpdate(Me.DsSalesOpportunity1.Tables("SalesOpportunity").GetChanges(), "SalesID", "SalesOpportunity", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)

                End If

                Dim objSalesOpp As New IG_SalesOpportunity

                ' For each modified row, the snapshot row at the same index, holding the previous
                ' values, goes to history. This needs the snapshot to keep the same row count and
                ' order as the live table.
                For x As Integer = 0 To DsSalesOpportunity1.Tables(0).Rows.Count - 1
                    If DsSalesOpportunity1.Tables(0).Rows(x).RowState = DataRowState.Modified Then
                        objSalesOpp.CopySalesOpportunityToHistory(copy_DsSalesOpportunity.Tables(0).Rows(x))
                    End If
                Next

                ' Writes the changes through the adapter's commands. The snapshot is then retaken,
                ' so the next save's history uses the values just saved.
                daSalesOpportunity.Update(DsSalesOpportunity1, "SalesOpportunity")

                MessageBox.Show("Sales Opportunity(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                copy_DsSalesOpportunity = DsSalesOpportunity1.Copy
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Compares the DialogResult's enum name, so only the Yes button saves.
        If MessageBox.Show("Are you sure you want to save the changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            SaveChanges()
        End If
    End Sub
    ''' <summary>
    ''' Opens the profile browser as a single-select lookup. Each returned ID is written to
    ''' txtProfileID, so the last one wins, and an empty result leaves the field unchanged. Setting
    ''' the text fires txtProfileID_TextChanged, which stores the ID and looks up the name.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim frmProfiles As New frmProfilesBrowser
        frmProfiles.IsLookUpForm = True
        frmProfiles.MultipleProfilesToReturn = False

        frmProfiles.ShowDialog()

        Dim col As Collections.ArrayList
        col = (frmProfiles.ReturnProfileIDs)
        Dim intProfileID As New Object
        For Each intProfileID In col
            Me.txtProfileID.Text = intProfileID.ToString
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the typed ID into the current row's ProfileID. The name lookup is skipped while
    ''' SqlConnection1 is open, because GetProfileName closes an open connection first and would cut
    ''' off its current user. With no rows, it shows a placeholder name instead.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged

        If DsSalesOpportunity1.Tables(0).Rows.Count > 0 Then
            DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ProfileID") = txtProfileID.Text
            If CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ProfileID")) <> 0 And SqlConnection1.State <> ConnectionState.Open Then
                GetProfileName(CInt(txtProfileID.Text), txtProfileName)
            End If
        Else
            txtProfileName.Text = "No Associated Profile"
        End If


    End Sub
    ''' <summary>
    ''' Writes the profile's ASF into the given textbox. It runs only when txtProfileID has text,
    ''' whichever ID is passed. When several rows match, the last one wins. When none match, the
    ''' textbox keeps its previous text. The Email column is read but not used.
    ''' </summary>
    Private Sub GetProfileName(ByVal ProfileID As Integer, ByVal TextBoxToPopulate As System.Windows.Forms.TextBox)
        Try
            If txtProfileID.Text <> "" Then

                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

                SqlCommand1.CommandText = "Select ASF, Email from Profile Where ProfileID = " & ProfileID
                SqlConnection1.Open()

                Dim dr As SqlClient.SqlDataReader
                dr = SqlCommand1.ExecuteReader()

                While dr.Read
                    TextBoxToPopulate.Text = dr.Item(0).ToString
                End While

                dr.Close()

                SqlConnection1.Close()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The lookup runs only when the current row's ProfileID is non-zero, and it uses the typed
    ''' referred-by ID.
    ''' </summary>
    Private Sub txtReferredbyProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReferredbyProfileID.TextChanged
        If DsSalesOpportunity1.Tables(0).Rows.Count > 0 Then
            If CInt(DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ProfileID")) <> 0 Then
                GetProfileName(CInt(txtReferredbyProfileID.Text), txtReferredByProfileName)
            End If
        Else
            txtReferredByProfileName.Text = "No Associated Profile"
        End If
    End Sub

    ''' <summary>
    ''' Uses only the first ID the browser returns. It sets the text, which triggers the name
    ''' lookup, and writes ReferredByProfileID into the current row directly.
    ''' </summary>
    Private Sub cmdProfileLookUp2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim frmProfiles As New frmProfilesBrowser()
        frmProfiles.IsLookUpForm = True
        frmProfiles.ShowDialog()
        If frmProfiles.ReturnProfileIDs.Count > 0 Then
            Dim intProfileID As Integer = CInt(frmProfiles.ReturnProfileIDs(0))
            txtReferredbyProfileID.Text = intProfileID.ToString
            DsSalesOpportunity1.Tables(0).Rows(Me.bsSalesOpportunity.Position).Item("ReferredByProfileID") = intProfileID
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' After confirmation and the same prospect-protection check, it deletes the record shown in
    ''' lblSalesID through IG_SalesOpportunity, passing the profile ID and the snapshot. It shows
    ''' the returned message, then reloads the rows and their display names.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to delete this sales opportunity?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            'Verify that deletion is permitted

            Dim objSettings As New IG_Settings
            Dim intProspectProtRightsToUserNum As Integer = objSettings.GetTheUserWhoHasProspectProtectedRightsToThePassedSalesID(CInt(lblSalesID.Text))
            If intProspectProtRightsToUserNum > 0 Then
                If intProspectProtRightsToUserNum <> WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                    MessageBox.Show("Prospect Protection is enabled and only " & objSettings.UserNameWithProspectProtectionRights & " may alter this Sales Opportunity record.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Resets the cursor here because Exit Sub skips the reset at the end.
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If

            'Delete
            Dim objSalesOpportunity As New IG_SalesOpportunity
            objSalesOpportunity.SalesID = CInt(lblSalesID.Text)
            MessageBox.Show(objSalesOpportunity.DeleteSalesOpportunity(CInt(txtProfileID.Text), copy_DsSalesOpportunity), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillSalesOpportunityDataset()
            GetDisplayName()
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the insert form as a maximized child of the same MDI parent, prefilled with the
    ''' current profile ID, and shows it through ShowInSelvaTix.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Dim objSalesOpportunityInsert As New frmSalesOpportunityInsert
        objSalesOpportunityInsert.MdiParent = Me.MdiParent
        objSalesOpportunityInsert.WindowState = FormWindowState.Maximized
        objSalesOpportunityInsert.txtProfileID.Text = txtProfileID.Text
        objSalesOpportunityInsert.ShowInSelvaTix()
    End Sub

#End Region

End Class
