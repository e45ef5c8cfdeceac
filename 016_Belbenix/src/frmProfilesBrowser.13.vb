' Handles the criteria and result-widening side of the profile browser form. It resets every
' search control, keeps the paired And/Or checkboxes and the five "include related" options
' consistent with each other, and passes profiles selected in the grid to a new frmMailer. Several
' functions widen the current results. Each builds an ID list from the Profile rows already in
' DsProfileSelector1, puts a relation filter after the query parts from GetCtes, GetProfileFields
' and GetFromTableClause, and fills the extra rows into that same table through daProfiles. They
' therefore need the base search to have filled DsProfileSelector1 first, and each returns the SQL
' it ran, or an empty string when nothing was run.
Imports System.Collections.Generic
Imports System.Data.SqlClient

Imports Belbenix.ProfileDto
Imports Belbenix.CapWizDto
Imports Belbenix.StoredProcedures

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Object

Imports Microsoft.Dynamics.GP.eConnect
Imports Belbenix.Profiles.Interfaces
Imports Belbenix.Profiles.Services
Imports Belbenix.Profiles.Dtos
Imports System.Linq
Imports Belbenix.Profiles.Dtos.Reports

Imports Belbenix.Profiles.ViewModels.Sorters

Imports Belbenix.Profiles.Interfaces.Builders
Imports Belbenix.Profiles.QueryModels

Imports Belbenix.Profiles.Services.Writers


Imports Belbenix.Profiles

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Puts every criterion control back to its blank or default state and empties the current
    ''' results. Unchecking the include-related checkboxes and setting the relation dropdowns to
    ''' index 0 fire their handlers, but those handlers only act on Checked = True or an index above
    ''' 0, so no further changes cascade from here.
    ''' </summary>
    Public Sub ClearAllSearchCriteria()
        Try
            dgProfileCriteria.DataRows.Clear()
            lstIncludeAffCode.Items.Clear()
            lstExcludeAffCode.Items.Clear()
            lstIncludeCatCode.Items.Clear()
            lstExcludeCatCode.Items.Clear()
            lstIncludeSubCatCode.Items.Clear()
            lstExcludeSubCatCode.Items.Clear()
            lstIncludeMemberActivity.Items.Clear()
            lstExcludeMemberActivity.Items.Clear()

            lstEventIdsInclude.Items.Clear()
            lstEventIdsExclude.Items.Clear()

            ' The CapWiz grid is tested for Nothing first, so clearing still works when that grid
            ' was never created.
            If dgCapWizCriteria IsNot Nothing Then dgCapWizCriteria.DataRows.Clear()

            'uncheck all the Enrollment Profile Types
            For Each intIndex As Integer In chklstProfileTypes.CheckedIndices
                chklstProfileTypes.SetItemChecked(intIndex, False)
            Next

            txtAdvancedSQL.Text = ""

            chkARB.Checked = False
            ddAnchorMonth.Text = ""
            ddAnchorDay.Text = ""
            ddBillingCycle.Text = ""
            ddRevenueItem.Text = ""
            ddSoldBy.Text = ""
            ' Each operator dropdown goes back to its first entry, while the matching amount box
            ' is emptied.
            ddAmtPerCycleOperator.SelectedIndex = 0
            txtAmountPerCycle.Text = ""
            ddAmtPerCycleOperator2.SelectedIndex = 0
            txtAmountPerCycle2.Text = ""
            ddYearlyAmtOperator.SelectedIndex = 0
            txtYearlyAmount.Text = ""
            ddYearlyAmtOperator2.SelectedIndex = 0
            txtYearlyAmount2.Text = ""

            chkInactiveBilling.Checked = False

            chkIncludeInactive.Checked = False

            chkIncludeMainContacts.Checked = False
            chkIncludeReceivesCommunication.Checked = False
            chkIncludePrimaryRelatedProfiles.Checked = False

            chkProfileMustBeRelatedToAMember.Checked = False
            chkProfileMustNOTBeRelatedToAMember.Checked = False

            chkProfileMustBeMainContactOfAMember.Checked = False
            chkProfileMustNOTBeMainContactOfAMember.Checked = False

            chkProfileMustReceiveCommunicationFromAMember.Checked = False
            chkProfileMustNOTReceiveCommunicationFromAMember.Checked = False

            ' Clearing the selector dataset drops the result rows that the add-related functions
            ' below read their IDs from.
            DsProfileSelector1.Clear()

            txtSearch.Text = ""
            ' Focus is moved last so the user can start a new search straight away.
            txtSearch.Focus()

            ' Each relation dropdown is only reset when it is enabled and has items, because
            ' setting SelectedIndex = 0 on an empty list would throw.
            If ddRelatedToMemberRelationType.Enabled _
            AndAlso ddRelatedToMemberRelationType.Items.Count > 0 Then ddRelatedToMemberRelationType.SelectedIndex = 0

            If ddRelatedToMemberRelationRole.Enabled _
            AndAlso ddRelatedToMemberRelationRole.Items.Count > 0 Then ddRelatedToMemberRelationRole.SelectedIndex = 0

            If ddIncludeProfileWithRelationType.Enabled _
            AndAlso ddIncludeProfileWithRelationType.Items.Count > 0 Then ddIncludeProfileWithRelationType.SelectedIndex = 0

            If ddIncludeProfileWithRelationRole.Enabled _
            AndAlso ddIncludeProfileWithRelationRole.Items.Count > 0 Then ddIncludeProfileWithRelationRole.SelectedIndex = 0

            ' The voter form is optional and is only told to clear its parameters when it exists.
            If _voterVoiceForm IsNot Nothing Then
                _voterVoiceForm.ClearParams()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends the ProfileId of every selected grid row to a new frmMailer as its recipient list. The
    ''' mailer is only shown when at least one row was selected; otherwise the new form is never
    ''' displayed.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmNew As New frmMailer
        Dim thisRow As Xceed.Grid.DataRow
        frmNew.lstTOProfileIDs.Items.Clear()

        For Each thisRow In dgProfiles.DataRows
            If thisRow.IsSelected Then
                frmNew.lstTOProfileIDs.Items.Add(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value.ToString)
            End If
        Next
        If frmNew.lstTOProfileIDs.Items.Count > 0 Then
            frmNew.lstTOProfileIDs.SelectedIndex = 0
            frmNew.MdiParent = Me.MdiParent
            frmNew.WindowState = FormWindowState.Maximized
            frmNew.ShowInSelvaTix()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like the plain mailer action, but a selected row whose OrgInd is true is replaced by its
    ''' related profiles flagged MainContact = 1. Rows that are not organisations add their own
    ''' ProfileId. An organisation with no such relations adds nothing.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmNew As New frmMailer
            Dim thisRow As Xceed.Grid.DataRow
            frmNew.lstTOProfileIDs.Items.Clear()

            For Each thisRow In dgProfiles.DataRows
                If thisRow.IsSelected Then
                    If Not CBool(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("OrgInd").Value) Then
                        frmNew.lstTOProfileIDs.Items.Add(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value.ToString)
                    Else
                        'Load the Related Profiles with MainContact set to 1
                        SqlCommand1.CommandText = "Select ProfileRelations.RelProfileID From Profile Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID Where MainContact = 1 AND Profile.ProfileID = " & CType(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value, Integer).ToString
                        ' The shared connection is opened and closed once for each organisation
                        ' row; the Finally block closes it if an error leaves it open part way.
                        SqlConnection1.Open()
                        Dim sdrData As SqlDataReader = SqlCommand1.ExecuteReader

                        While sdrData.Read
                            frmNew.lstTOProfileIDs.Items.Add(sdrData("RelProfileID").ToString)
                        End While

                        sdrData.Close()
                        SqlConnection1.Close()
                    End If
                End If
            Next
            If frmNew.lstTOProfileIDs.Items.Count > 0 Then
                frmNew.lstTOProfileIDs.SelectedIndex = 0
                frmNew.MdiParent = Me.MdiParent
                frmNew.WindowState = FormWindowState.Maximized
                frmNew.ShowInSelvaTix()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the MainContact variant, except that organisation rows expand to the related
    ''' profiles flagged ReceivesCommunication = 1.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmNew As New frmMailer
            Dim thisRow As Xceed.Grid.DataRow
            frmNew.lstTOProfileIDs.Items.Clear()

            For Each thisRow In dgProfiles.DataRows
                If thisRow.IsSelected Then
                    If Not CBool(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("OrgInd").Value) Then
                        frmNew.lstTOProfileIDs.Items.Add(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value.ToString)
                    Else
                        'Load the Related Profiles with ReceivesCommunication set to 1
                        SqlCommand1.CommandText = "Select ProfileRelations.RelProfileID From Profile Inner Join ProfileRelations ON Profile.ProfileID = ProfileRelations.ProfileID Where ReceivesCommunication = 1 AND Profile.ProfileID = " & CType(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value, Integer).ToString
                        SqlConnection1.Open()
                        Dim sdrData As SqlDataReader = SqlCommand1.ExecuteReader

                        While sdrData.Read
                            frmNew.lstTOProfileIDs.Items.Add(sdrData("RelProfileID").ToString)
                        End While

                        sdrData.Close()
                        SqlConnection1.Close()
                    End If
                End If
            Next
            If frmNew.lstTOProfileIDs.Items.Count > 0 Then
                frmNew.lstTOProfileIDs.SelectedIndex = 0
                frmNew.MdiParent = Me.MdiParent
                frmNew.WindowState = FormWindowState.Maximized
                frmNew.ShowInSelvaTix()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' When the first amount is filled and the second is empty, the second box gets the same value,
    ''' so both amount boxes start out equal. A value the user already typed in the second box is
    ''' kept.
    ''' </summary>
    Private Sub txtAmountPerCycle_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmountPerCycle.Leave

        If txtAmountPerCycle.Text <> "" Then
            If txtAmountPerCycle2.Text = "" Then txtAmountPerCycle2.Text = txtAmountPerCycle.Text
        End If

    End Sub

    ''' <summary>
    ''' Same copy rule for the yearly amount pair: only an empty second box is filled from the
    ''' first.
    ''' </summary>
    Private Sub txtYearlyAmount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYearlyAmount.Leave

        If txtYearlyAmount.Text <> "" Then
            If txtYearlyAmount2.Text = "" Then txtYearlyAmount2.Text = txtYearlyAmount.Text
        End If

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSearchCriteriaToolStripMenuItem.Click
        ClearAllSearchCriteria()
    End Sub

    ''' <summary>
    ''' Both branches clear the typed code and both include/exclude lists before GetAffCodeList
    ''' reloads the codes. This stops codes picked from the previous list from staying once the list
    ''' changes. chkActiveCommitteeOnly follows this checkbox, becoming enabled and checked, or
    ''' disabled and unchecked.
    ''' </summary>
    Private Sub chkCommitteeOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCommitteeOnly.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        If chkCommitteeOnly.Checked = True Then
            ddAffCodes.Text = ""
            lstIncludeAffCode.Items.Clear()
            lstExcludeAffCode.Items.Clear()
            chkActiveCommitteeOnly.Enabled = True
            chkActiveCommitteeOnly.Checked = True
            GetAffCodeList(True)
        Else
            ddAffCodes.Text = ""
            lstIncludeAffCode.Items.Clear()
            lstExcludeAffCode.Items.Clear()
            chkActiveCommitteeOnly.Enabled = False
            chkActiveCommitteeOnly.Checked = False
            GetAffCodeList(False)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keeps exactly one of the Include And/Or pair checked. Checking And unchecks Or; Or's handler
    ''' then sees itself unchecked and sets And to true, which is already true, so no further event
    ''' fires. Unchecking And checks Or, which leaves And unchecked.
    ''' </summary>
    Private Sub chkAffCodeIncludeAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffCodeIncludeAnd.CheckedChanged

        If chkAffCodeIncludeAnd.Checked = True Then
            chkAffCodeIncludeOr.Checked = False
        Else
            chkAffCodeIncludeOr.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same one-of-two rule for the exclude pair, seen from the And side.
    ''' </summary>
    Private Sub chkAffCodExcludeAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffCodExcludeAnd.CheckedChanged

        If chkAffCodExcludeAnd.Checked = True Then
            chkAffCodeExcludeOr.Checked = False
        Else
            chkAffCodeExcludeOr.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the include And handler, so whichever box the user toggles, the other ends up in
    ''' the opposite state.
    ''' </summary>
    Private Sub chkAffCodeIncludeOr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffCodeIncludeOr.CheckedChanged

        If chkAffCodeIncludeOr.Checked = True Then
            chkAffCodeIncludeAnd.Checked = False
        Else
            chkAffCodeIncludeAnd.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the exclude And handler.
    ''' </summary>
    Private Sub chkAffCodeExcludeOr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffCodeExcludeOr.CheckedChanged

        If chkAffCodeExcludeOr.Checked = True Then
            chkAffCodExcludeAnd.Checked = False
        Else
            chkAffCodExcludeAnd.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' In lookup mode the clickable cell does not open the profile, and the user is sent to the
    ''' Select button instead. Otherwise the clicked row's ProfileId is passed to
    ''' IG_Profile.AddProfileToProfileMainForm.
    ''' </summary>
    Private Sub celldataRowTemplate2ASF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2ASF.Click
        Me.Cursor = Cursors.WaitCursor
        If Not mbol_IsLookUpForm Then
            Dim sender2 As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
            Dim thisRow As Xceed.Grid.DataRow = CType(sender2.ParentRow, Xceed.Grid.DataRow)
            Dim frmProfileGrid As New IG_Profile
            frmProfileGrid.AddProfileToProfileMainForm(CInt(DirectCast(thisRow, Xceed.Grid.CellRow).Cells("ProfileId").Value), True, -1)
        Else
            MessageBox.Show("Please use the ""Select"" button for this operation.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A hand cursor shows that the cell responds to a click; MouseLeave puts the default cursor
    ''' back.
    ''' </summary>
    Private Sub celldataRowTemplate2ASF_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2ASF.MouseEnter
        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub celldataRowTemplate2ASF_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2ASF.MouseLeave
        Me.Cursor = Cursors.Default

    End Sub


    'Member Activity
    Private Sub cmdAddMemberActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddMemberActivity.Click

        ' The Trim test only rejects blank input; the untrimmed text is what gets added. Each
        ' radio button is tested on its own, and repeat adds are not filtered, so the same
        ' activity can appear more than once in a list.
        If Trim(ddMemberActivity.Text) <> "" Then

            If rdoIncludeMemberActivity.Checked Then 'Says Include
                lstIncludeMemberActivity.Items.Add(ddMemberActivity.Text)
            End If

            If rdoExcludeMemberActivity.Checked Then 'Says Exclude
                lstExcludeMemberActivity.Items.Add(ddMemberActivity.Text)
            End If
        Else

            MessageBox.Show("Please select a Member Activity to add", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Wired to SelectedIndexChanged, so selecting an entry removes it from the include list at
    ''' once.
    ''' </summary>
    Private Sub lstIncludeMemberActivity_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstIncludeMemberActivity.SelectedIndexChanged
        lstIncludeMemberActivity.Items.Remove(lstIncludeMemberActivity.SelectedItem)
    End Sub

    ''' <summary>
    ''' Also wired to SelectedIndexChanged: selecting an entry removes it from the exclude list.
    ''' </summary>
    Private Sub lstExcludeMemberActivity_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstExcludeMemberActivity.SelectedIndexChanged
        lstExcludeMemberActivity.Items.Remove(lstExcludeMemberActivity.SelectedItem)
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the member-activity Include And/Or pair checked, with the same settling
    ''' sequence as the affiliation code pairs.
    ''' </summary>
    Private Sub chkMemberActivityIncludeAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMemberActivityIncludeAnd.CheckedChanged

        If chkMemberActivityIncludeAnd.Checked = True Then
            chkMemberActivityIncludeOr.Checked = False
        Else
            chkMemberActivityIncludeOr.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' One-of-two rule for the member-activity exclude pair.
    ''' </summary>
    Private Sub chkMemberActivityExcludeAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMemberActivityExcludeAnd.CheckedChanged

        If chkMemberActivityExcludeAnd.Checked = True Then
            chkMemberActivityExcludeOr.Checked = False
        Else
            chkMemberActivityExcludeOr.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the member-activity include And handler.
    ''' </summary>
    Private Sub chkMemberActivityIncludeOr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMemberActivityIncludeOr.CheckedChanged

        If chkMemberActivityIncludeOr.Checked = True Then
            chkMemberActivityIncludeAnd.Checked = False
        Else
            chkMemberActivityIncludeAnd.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the member-activity exclude And handler.
    ''' </summary>
    Private Sub chkMemberActivityExcludeOr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMemberActivityExcludeOr.CheckedChanged

        If chkMemberActivityExcludeOr.Checked = True Then
            chkMemberActivityExcludeAnd.Checked = False
        Else
            chkMemberActivityExcludeAnd.Checked = True
        End If
    End Sub

    '*****************************************************************************************************************
    'Routines and private functions for including selected profiles with related profiles
    '*****************************************************************************************************************

    Private Function AddPrimaryRelationsToDataSet() As String
        ' Adds to the results every profile that is on the ProfileID side of a PrimaryRelation = 1
        ' relation whose RelProfileID is a current result. This runs in the opposite direction
        ' from the MainContact and ReceivesCommunication variants. Returns the SQL it ran, or ""
        ' when the dataset was empty.
        Dim strSQL As String = ""
        Try
            'If there are profiles in the DS (profiles selected), find the related profiles and add them to the DS
            If DsProfileSelector1.Tables(0).Rows.Count > 0 Then  ' Dataset has profile(s).
                Dim instr As String = ""
                Dim wherestr As String = ""
                Dim thisrow As DataRow
                ' Builds the IN list from the current rows. For example, ProfileIDs 5 and 9 give
                ' "(5", then "(5, 9", and the closing paren after the loop makes "(5, 9)".
                For Each thisrow In DsProfileSelector1.Tables(0).Rows
                    If instr = "" Then
                        instr = "(" & thisrow("ProfileID").ToString 'When setting in as the beginning of the in clause, add the opening paren
                    Else
                        instr = instr & ", " & thisrow("ProfileID").ToString 'When adding the next Profile Id to the In statement - comma and space before them.  The closing paren added to end of in clause
                    End If
                Next
                instr = instr & ")"
                wherestr = " WHERE Profile.ProfileID in (Select ProfileRelations.ProfileID From ProfileRelations inner join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where ProfileRelations.RelProfileID in " & instr & " And PrimaryRelation = 1)"
                ' A CommandTimeout of 0 lets the query run with no time limit.
                daProfiles.SelectCommand.CommandTimeout = 0
                daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & wherestr & " Order By Profile.ASF ASC"
                strSQL = daProfiles.SelectCommand.CommandText

                ' Fill appends into the same "Profile" table that supplied the IDs, so the
                ' originals and the added related profiles end up together.
                daProfiles.Fill(DsProfileSelector1, "Profile")

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return (strSQL)

    End Function

    ''' <summary>
    ''' Adds the RelProfileID side of each relation that starts from a current result and has
    ''' ReceivesCommunication = 1. The ID list is built the same way as for primary relations.
    ''' </summary>
    Private Function AddReceivesCommunicationsRelationsToDataSet() As String
        Dim strSQL As String = ""
        Try
            'If there are profiles in the DS (profiles selected), find the related profiles and add them to the DS
            If DsProfileSelector1.Tables(0).Rows.Count > 0 Then  ' Dataset has profile(s).
                Dim instr As String = ""
                Dim wherestr As String = ""
                Dim thisrow As DataRow
                For Each thisrow In DsProfileSelector1.Tables(0).Rows
                    If instr = "" Then
                        instr = "(" & thisrow("ProfileID").ToString 'When setting in as the beginning of the in clause, add the opening paren
                    Else
                        instr = instr & ", " & thisrow("ProfileID").ToString 'When adding the next Profile Id to the In statement - comma and space before them.  The closing paren added to end of in clause
                    End If
                Next
                instr = instr & ")"
                wherestr = " WHERE Profile.ProfileID in (Select ProfileRelations.RelProfileID From ProfileRelations inner join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where ProfileRelations.ProfileID in " & instr & " And ReceivesCommunication = 1)"
                daProfiles.SelectCommand.CommandTimeout = 0
                daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & wherestr & " Order By Profile.ASF ASC"
                strSQL = daProfiles.SelectCommand.CommandText
                ' The new rows are filled into the same table the ID list was read from.
                daProfiles.Fill(DsProfileSelector1, "Profile")

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return (strSQL)

    End Function

    ''' <summary>
    ''' Adds the RelProfileID side of each relation that starts from a current result and has
    ''' MainContact = 1. The query shape matches the ReceivesCommunication variant.
    ''' </summary>
    Private Function AddMainContactRelationsToDataSet() As String
        Dim strSQL As String = ""
        Try
            'If there are profiles in the DS (profiles selected), find the related profiles and add them to the DS
            If DsProfileSelector1.Tables(0).Rows.Count > 0 Then  ' Dataset has profile(s).
                Dim instr As String = ""
                Dim wherestr As String = ""
                Dim thisrow As DataRow
                For Each thisrow In DsProfileSelector1.Tables(0).Rows
                    If instr = "" Then
                        instr = "(" & thisrow("ProfileID").ToString 'When setting in as the beginning of the in clause, add the opening paren
                    Else
                        instr = instr & ", " & thisrow("ProfileID").ToString 'When adding the next Profile Id to the In statement - comma and space before them.  The closing paren added to end of in clause
                    End If
                Next
                instr = instr & ")"
                wherestr = " WHERE Profile.ProfileID in (Select ProfileRelations.RelProfileID From ProfileRelations inner join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID  Where ProfileRelations.ProfileID in " & instr & " And MainContact = 1)"
                daProfiles.SelectCommand.CommandTimeout = 0
                daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & wherestr & " Order By Profile.ASF ASC"
                strSQL = daProfiles.SelectCommand.CommandText
                daProfiles.Fill(DsProfileSelector1, "Profile")

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return (strSQL)

    End Function

    ''' <summary>
    ''' Adds profiles related to the current results by the relation type chosen in the dropdown. A
    ''' disabled dropdown, index 0, or a value that fails to parse leaves the id at 0, and the
    ''' function returns "" without querying. Unlike the functions above, it has no Try block, so
    ''' errors reach the caller directly.
    ''' </summary>
    Private Function AddProfilesRelatedByRelationType() As String
        Dim relationTypeId As Integer = 0

        If ddIncludeProfileWithRelationType.Enabled _
        AndAlso ddIncludeProfileWithRelationType.SelectedIndex > 0 Then
            Integer.TryParse(CStr(ddIncludeProfileWithRelationType.SelectedValue), relationTypeId)
        End If

        If Not (relationTypeId > 0) Then Return ""

        Dim strSQL2 = ""
        If DsProfileSelector1.Tables(0).Rows.Count > 0 Then
            Dim profileIds As New List(Of String)

            Dim instr2 = ""

            For Each thisrow As DataRow In DsProfileSelector1.Tables(0).Rows
                profileIds.Add(thisrow("ProfileID").ToString)
            Next

            ' Blank IDs are dropped so that String.Join does not produce empty entries such as "5,
            ' , 9".
            profileIds = profileIds.Where(Function(x) Not String.IsNullOrWhiteSpace(x)).ToList

            ' The NOT IN keeps profiles already in the results from being added again, and the
            ' match is on InvRelationTypeID. Example: value "7" and results 5 and 9 give "WHERE
            ' Profile.ProfileID NOT IN (5, 9) AND Profile.ProfileID IN (SELECT RelProfileID ...
            ' WHERE ProfileID IN (5, 9) AND InvRelationTypeID = 7)".
            instr2 = String.Format(
            " WHERE Profile.ProfileID NOT IN ({0})" _
            & " AND Profile.ProfileID IN" _
                & " (SELECT ProfileRelations.RelProfileID" _
                & " FROM ProfileRelations" _
                    & " INNER JOIN RelationType ON ProfileRelations.RelationTypeID = RelationType.RelationTypeID" _
                & " WHERE ProfileRelations.ProfileID IN ({0})" _
                    & " AND ProfileRelations.InvRelationTypeID = {1})",
            String.Join(", ", profileIds),
            relationTypeId)

            daProfiles.SelectCommand.CommandTimeout = 0
            daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & instr2 & " Order By Profile.ASF ASC"
            strSQL2 = daProfiles.SelectCommand.CommandText

            daProfiles.Fill(DsProfileSelector1, "Profile")

        End If

        Return strSQL2
    End Function

    ''' <summary>
    ''' Same flow as the relation-type variant, driven by the role dropdown. It returns "" when no
    ''' role above index 0 is chosen or the value does not parse to a positive number.
    ''' </summary>
    Private Function AddProfilesRelatedByRelationRole() As String
        Dim relationRoleId As Integer = 0

        If ddIncludeProfileWithRelationRole.Enabled _
        AndAlso ddIncludeProfileWithRelationRole.SelectedIndex > 0 Then
            Integer.TryParse(CStr(ddIncludeProfileWithRelationRole.SelectedValue), relationRoleId)
        End If

        If Not (relationRoleId > 0) Then Return ""

        Dim strSQL2 = ""
        If DsProfileSelector1.Tables(0).Rows.Count > 0 Then
            Dim profileIds As New List(Of String)

            Dim instr2 = ""

            For Each thisrow As DataRow In DsProfileSelector1.Tables(0).Rows
                profileIds.Add(thisrow("ProfileID").ToString)
            Next

            profileIds = profileIds.Where(Function(x) Not String.IsNullOrWhiteSpace(x)).ToList

            ' Joins ProfileRelationRole on RoleID and keeps relations whose RoleID equals the
            ' chosen role. The NOT IN again skips profiles already in the results.
            instr2 = String.Format(
            " WHERE Profile.ProfileID NOT IN ({0})" _
            & " AND Profile.ProfileID IN" _
                & " (SELECT ProfileRelations.RelProfileID" _
                & " FROM ProfileRelations" _
                    & " INNER JOIN ProfileRelationRole ON ProfileRelations.RoleID = ProfileRelationRole.ID" _
                & " WHERE ProfileRelations.ProfileID IN ({0})" _
                    & " AND ProfileRelations.RoleID = {1})",
            String.Join(", ", profileIds),
            relationRoleId)

            daProfiles.SelectCommand.CommandTimeout = 0
            daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & instr2 & " Order By Profile.ASF ASC"
            strSQL2 = daProfiles.SelectCommand.CommandText

            daProfiles.Fill(DsProfileSelector1, "Profile")

        End If

        Return strSQL2
    End Function

    ''' <summary>
    ''' Reads IDs from DsProfileLookup1, not from the selector dataset, and fills those exact
    ''' profiles into DsProfileSelector1. After cmdClearRelatedProfiles has emptied the lookup set,
    ''' it returns "" and adds nothing.
    ''' </summary>
    Private Function IncludeRelatedProfiles() As String
        Dim strSQL As String = ""
        Try
            If DsProfileLookup1.Tables(0).Rows.Count > 0 Then ' Dataset has profile(s).
                Dim instr As String = ""
                Dim wherestr As String = ""
                Dim thisrow As DataRow
                For Each thisrow In DsProfileLookup1.Tables(0).Rows
                    If instr = "" Then
                        instr = "(" & thisrow("ProfileID").ToString 'When setting in as the beginning of the in clause, add the opening paren
                    Else
                        instr = instr & ", " & thisrow("ProfileID").ToString 'When adding the next Profile Id to the In statement - comma and space before them.  The closing paren added to end of in clause
                    End If
                Next
                instr = instr & ")"
                ' No relation filter is used here: the lookup IDs themselves are the profiles
                ' added.
                wherestr = " WHERE Profile.ProfileID in " & instr
                daProfiles.SelectCommand.CommandTimeout = 0
                daProfiles.SelectCommand.CommandText = GetCtes(Nothing) & " " & GetProfileFields() & " From " & GetFromTableClause() & wherestr & " Order By Profile.ASF ASC"
                strSQL = daProfiles.SelectCommand.CommandText
                daProfiles.Fill(DsProfileSelector1, "Profile")

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return (strSQL)

    End Function

    ''' <summary>
    ''' Together with the two checkboxes and two dropdowns that follow, this keeps at most one
    ''' "include related" option active. Checking this box unchecks the other two and resets both
    ''' dropdowns to index 0, which their handlers ignore.
    ''' </summary>
    Private Sub chkIncludePrimaryRelatedProfiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludePrimaryRelatedProfiles.CheckedChanged

        If chkIncludePrimaryRelatedProfiles.Checked = True Then
            chkIncludeReceivesCommunication.Checked = False
            chkIncludeMainContacts.Checked = False

            If ddIncludeProfileWithRelationType.Enabled _
            AndAlso ddIncludeProfileWithRelationType.Items.Count > 0 Then ddIncludeProfileWithRelationType.SelectedIndex = 0

            If ddIncludeProfileWithRelationRole.Enabled _
            AndAlso ddIncludeProfileWithRelationRole.Items.Count > 0 Then ddIncludeProfileWithRelationRole.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same exclusivity rule, applied when ReceivesCommunication is chosen.
    ''' </summary>
    Private Sub chkIncludeReceivesCommunication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeReceivesCommunication.CheckedChanged

        If chkIncludeReceivesCommunication.Checked = True Then
            chkIncludePrimaryRelatedProfiles.Checked = False
            chkIncludeMainContacts.Checked = False

            If ddIncludeProfileWithRelationType.Enabled _
            AndAlso ddIncludeProfileWithRelationType.Items.Count > 0 Then ddIncludeProfileWithRelationType.SelectedIndex = 0

            If ddIncludeProfileWithRelationRole.Enabled _
            AndAlso ddIncludeProfileWithRelationRole.Items.Count > 0 Then ddIncludeProfileWithRelationRole.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same exclusivity rule, applied when main contacts are chosen.
    ''' </summary>
    Private Sub chkIncludeMainContacts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeMainContacts.CheckedChanged

        If chkIncludeMainContacts.Checked = True Then
            chkIncludeReceivesCommunication.Checked = False
            chkIncludePrimaryRelatedProfiles.Checked = False
            If ddIncludeProfileWithRelationType.Enabled _
            AndAlso ddIncludeProfileWithRelationType.Items.Count > 0 Then ddIncludeProfileWithRelationType.SelectedIndex = 0

            If ddIncludeProfileWithRelationRole.Enabled _
            AndAlso ddIncludeProfileWithRelationRole.Items.Count > 0 Then ddIncludeProfileWithRelationRole.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Picking a real relation type (index above 0) unchecks all three checkboxes and resets the
    ''' role dropdown. That reset is guarded by Visible rather than Enabled, unlike the checkbox
    ''' handlers.
    ''' </summary>
    Private Sub ddIncludeProfileWithRelationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddIncludeProfileWithRelationType.SelectedIndexChanged

        If ddIncludeProfileWithRelationType.SelectedIndex > 0 Then
            chkIncludeMainContacts.Checked = False
            chkIncludeReceivesCommunication.Checked = False
            chkIncludePrimaryRelatedProfiles.Checked = False

            If ddIncludeProfileWithRelationRole.Visible AndAlso ddIncludeProfileWithRelationRole.Items.Count > 0 Then ddIncludeProfileWithRelationRole.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Picking a real role clears the three checkboxes and resets the relation type dropdown. Its
    ''' index 0 then fires a handler that does nothing, so the two handlers do not keep resetting
    ''' each other.
    ''' </summary>
    Private Sub ddIncludeProfileWithRelationRole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddIncludeProfileWithRelationRole.SelectedIndexChanged

        If ddIncludeProfileWithRelationRole.SelectedIndex > 0 Then
            chkIncludeMainContacts.Checked = False
            chkIncludeReceivesCommunication.Checked = False
            chkIncludePrimaryRelatedProfiles.Checked = False

            If ddIncludeProfileWithRelationType.Visible AndAlso ddIncludeProfileWithRelationType.Items.Count > 0 Then ddIncludeProfileWithRelationType.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Empties the lookup dataset that IncludeRelatedProfiles reads from; the current results in
    ''' DsProfileSelector1 are left as they are.
    ''' </summary>
    Private Sub cmdClearRelatedProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearRelatedProfiles.Click
        DsProfileLookup1.Clear()
    End Sub


End Class
