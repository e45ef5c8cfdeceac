' Browses committee records returned by whatever query text is placed in txtSQL, with navigation
' buttons moving the binding position over the "Committee" table of DsCommittee1. When the
' committee ID label changes or the user switches tabs, GetCommitteeChildRecords reloads only the
' grid on the visible tab (members or meetings) for that ID. Saving goes through the changed
' committee rows inside one transaction, checking and cascading affiliation-code changes before
' writing each row, then re-runs the committee query. Context-menu handlers act on the selected
' rows of the two grids, opening other forms or deleting records and then refreshing the child
' grid. The drop-down lookups share SqlCommand1 and SqlConnection1, and each lookup opens and
' closes the connection itself.
Imports System.Data.SqlClient
Imports Belbenix.WC_Module
Imports System
Imports System.Collections
Imports Xceed.Grid
Imports BelreNo

Partial Public Class frmCommitteeMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Load only does setup; committee rows are loaded later, when txtSQL receives non-blank text
    ''' and its TextChanged handler calls GetCommittees.
    ''' </summary>
    Private Sub frmCommitteeInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub

    Private Sub frmCommitteeInsert_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub

    ''' <summary>
    ''' The three lookups run one after another on the shared SqlCommand1 and SqlConnection1, so
    ''' each must close the connection before the next one calls Open.
    ''' </summary>
    Private Sub GetSetUp()

        'Set the context menus
        dgCommitteeMembers.ContextMenu = ContextMenu1
        dgMeetings.ContextMenu = ContextMenu2

        Dim fc As New FormSetUp
        fc.ApplyDefaults(Me)

        Call GetCommitteeTypes()
        Call GetUsers()
        Call GetAffiliationCodes()

        'Populate the drop down lists
        Dim core As New CALLANIXStateList
        ' The state list object is needed only for this one fill, so it is released right after.
        core.PopulateDropDownListWithStates(ddState)
        core = Nothing
    End Sub

    ''' <summary>
    ''' The command text is taken as is from txtSQL, so whoever sets that box decides which
    ''' committees appear.
    ''' </summary>
    Private Sub GetCommittees()
        Try

            ' Clearing first keeps rows removed from the database, such as a just-deleted
            ' committee, from lingering in the grid after the refill.
            DsCommittee1.Clear()
            daCommittee.SelectCommand.CommandText = txtSQL.Text
            daCommittee.Fill(DsCommittee1)
            ' The parent rows have just been replaced, so the child grid for the visible tab is
            ' reloaded to match.
            Call GetCommitteeChildRecords()
        Catch ex As Exception
            Throw ex
        Finally
            ' Closing here leaves SqlConnection1 closed for later lookups, since
            ' SqlConnection.Open throws on a connection that is already open.
            sqlConnection1.Close()
        End Try

    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The binding manager clamps Position to the valid range, so pressing Next on the last row
        ' leaves the position unchanged.
        With Me.BindingContext.Item(Me.DsCommittee1, "Committee")
            .Position += 1
        End With
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        With Me.BindingContext.Item(Me.DsCommittee1, "Committee")
            .Position -= 1
        End With
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Me.BindingContext.Item(Me.DsCommittee1, "Committee").Position = 0
    End Sub

    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        With DsCommittee1.Tables("Committee")
            ' The row-count guard avoids setting position -1 on an empty table; with 5 rows the
            ' position becomes 4.
            If .Rows.Count > 0 Then Me.BindingContext.Item(Me.DsCommittee1, "Committee").Position = .Rows.Count - 1
        End With
    End Sub
    ''' <summary>
    ''' The grid to load is chosen by the selected tab's caption text, so renaming a tab stops its
    ''' grid from loading. At most one branch runs, and the ID comes from lblCommitteeID. The method
    ''' is called after a committee query, on label or tab change, and after member or meeting
    ''' deletes.
    ''' </summary>
    Public Sub GetCommitteeChildRecords()

        Dim util As New IG_DataGridUtilities

        If TabControl1.SelectedTab.Text = "Committee Members" Then

            'get the committee members records
            DsCommitteeMembersAndProfiles1.Clear()
            ' The inner join drops members whose ProfileID has no matching profile. The left join
            ' keeps members that have no organization, and their OrgName is then null. Active DESC
            ' lists active members first.
            daCommitteeMembersAndProfiles.SelectCommand.CommandText = _
                    " Select CommitteeMember.*, Profile1.ReportName As ProfileName, " & _
                    " Profile1.ASF as SortName, Profile1.Email, Profile1.WorkPhone, Profile2.ASF As OrgName " & _
                    " From CommitteeMember " & _
                    " Inner Join Profile Profile1 On CommitteeMember.ProfileID = Profile1.ProfileID " & _
                    " Left Outer Join Profile Profile2 On CommitteeMember.OrgProfileID = Profile2.ProfileID " & _
                    " Where CommitteeMember.CommitteeID = @CommitteeID " & _
                " Order By Active DESC "
            ' The same command object is reused on every call, so old parameters are removed
            ' before @CommitteeID is added again. Without this, a second @CommitteeID would pile
            ' up each time.
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.Clear()
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.AddWithValue("@CommitteeID", lblCommitteeID.Text)

            daCommitteeMembersAndProfiles.Fill(DsCommitteeMembersAndProfiles1)

            ' Hyperlinks are applied again after every fill so the newly loaded rows get them.
            util.AddEmailAndURLHyperlinks(dgCommitteeMembers, Me)

        End If

        If TabControl1.SelectedTab.Text = "Meetings" Then
            'get the committee meeting records
            DsCommitteeMeeting1.Clear()
            ' Meetings are listed newest first, and the parameter is reset for the same reason as
            ' the members query.
            daCommitteeMeeting.SelectCommand.CommandText = " Select * From CommitteeMeeting Where CommitteeID = @CommitteeID Order By MeetingDate DESC "
            daCommitteeMeeting.SelectCommand.Parameters.Clear()
            daCommitteeMeeting.SelectCommand.Parameters.AddWithValue("@CommitteeID", lblCommitteeID.Text)
            daCommitteeMeeting.Fill(DsCommitteeMeeting1)

            util.AddEmailAndURLHyperlinks(dgMeetings, Me)

        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim msg As String
        ' The DialogResult is turned into text, so only the "Yes" button leads to a save.
        msg = MessageBox.Show("Are you sure you want to save this data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString
        If msg = "Yes" Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The inner handler of UpdateCommitteeRecords logs errors raised inside the
                ' transaction and hands them to IG_SQLTransaction.RollBackTransaction without
                ' rethrowing itself. So this catch receives such errors only if that helper
                ' throws. Failures outside the transaction, and those from the refresh, also
                ' arrive here.
                Call UpdateCommitteeRecords()

                'refresh dataset

                Call GetCommittees()

            Catch ex As Exception

                ' The failure is written to the error log with the user, database, form and stack,
                ' and then shown to the user.
                Dim error1 As New IG_Error

                error1.ErrorDate = Date.Now.ToString
                error1.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                error1.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                error1.StackTrace = ex.StackTrace
                error1.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    error1.InnerException = ex.InnerException.ToString
                End If
                error1.FormName = Me.Name
                error1.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The cursor is reset on both paths because the catch above does not rethrow.
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection and one transaction. It flushes pending edits, then for each
    ''' changed committee row it enforces a unique affiliation code and moves member codes when the
    ''' code changes. It writes every column back, and commits only after every row succeeds.
    ''' </summary>
    Private Sub UpdateCommitteeRecords()

        Dim intRowCount As Integer = 0
        Try

            Dim data1 As New IG_Data("")
            data1.Connection.Open()
            Dim transaction As SqlClient.SqlTransaction
            ' One transaction is shared by the member-code cascade and every committee update, so
            ' all the writes from this save are committed or rolled back together.
            transaction = data1.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

            Try
                ' Pending edits in bound controls are pushed into the row first. Without this,
                ' HasChanges and GetChanges would miss the value still being typed.
                Me.BindingContext(DsCommittee1.Tables(0)).EndCurrentEdit()

                'Start by checking to see if we have made any changes
                If DsCommittee1.HasChanges Then
                    intRowCount = DsCommittee1.Tables(0).GetChanges.Rows.Count

                    'create instances of the business layer committee objects
                    Dim cc As New IG_CommitteeMember
                    Dim ccm As New IG_Committee
                    Dim AffCodeOriginal As String = ""
                    Dim AffCodeCurrent As String = ""


                    ' GetChanges returns only the rows that changed. Reading the Original version
                    ' below needs the row to have one, as modified rows do.
                    For Each row As System.Data.DataRow In DsCommittee1.Tables(0).GetChanges.Rows

                        AffCodeOriginal = row.Item("AffCode", DataRowVersion.Original).ToString
                        AffCodeCurrent = row.Item("AffCode", DataRowVersion.Current).ToString

                        ' Example: if AffCode goes from "ABC" to "XYZ", the code first checks that
                        ' no other committee already has "XYZ". It then rewrites this committee's
                        ' members from "ABC" to "XYZ" inside the same transaction. If the code is
                        ' unchanged, both steps are skipped.
                        If AffCodeOriginal <> AffCodeCurrent Then
                            If ccm.AffCodeIsAlreadyTakenByAnotherCommittee(AffCodeCurrent) = True Then
                                ' Need to throw error
                                Throw New System.Exception("Committee Affiliation Codes must be unique.  A Committee already has an affiliation code of " & AffCodeCurrent & ".")
                            End If
                            ' need to change the committee members' affiliation codes
                            cc.ChangeAllCommitteeMemberAffCodes(row.Item("CommitteeID"), AffCodeOriginal, AffCodeCurrent, transaction, data1.Connection)
                        End If

                        ' Every property is overwritten on each pass, so the single IG_Committee
                        ' instance can be reused for each row. ToString turns DBNull columns into
                        ' empty strings.
                        ccm.AffCode = row.Item("AffCode").ToString
                        ccm.CommitteeType = row.Item("CommitteeType").ToString
                        ccm.Name = row.Item("Name").ToString
                        ccm.Descr = row.Item("Descr").ToString
                        ccm.Active = row.Item("Active")
                        ccm.OnGoing = row.Item("OnGoing")
                        ccm.StartDate = row.Item("StartDate").ToString
                        ccm.EndDate = row.Item("EndDate").ToString
                        ccm.DateCreated = row.Item("DateCreated").ToString
                        ccm.DateChanged = row.Item("DateChanged").ToString
                        ccm.AssignedTo = row.Item("AssignedTo").ToString
                        ccm.Notes = row.Item("Notes").ToString
                        ccm.IsPublic = row.Item("IsPublic")
                        ccm.Address1 = row.Item("MeetAddress1").ToString
                        ccm.Address2 = row.Item("MeetAddress2").ToString
                        ccm.City = row.Item("MeetCity").ToString
                        ccm.State = row.Item("MeetState").ToString
                        ccm.Zip = row.Item("MeetZip").ToString
                        ccm.ZipExt = row.Item("MeetZipExt").ToString
                        ccm.CommitteeID = row.Item("CommitteeID")
                        'update each committee individually
                        ccm.UpdateCommittee(transaction, data1.Connection)
                    Next

                    cc = Nothing

                    ' Commit is reached only after every changed row has been written. An
                    ' exception from any row jumps to the catch and its rollback instead.
                    transaction.Commit()

                    ccm.Dispose()
                    data1.Connection.Close()

                    ' If the profiles main form is open, it is told to reload its child records so
                    ' it shows the saved committee data.
                    If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain") IsNot Nothing Then
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).GetProfileChildRecords(True, Nothing)
                    End If
                End If

                ' The If has already closed, so this confirmation appears whether or not any rows
                ' had changed.
                MessageBox.Show("Committee Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception

                Dim error1 As New IG_Error

                error1.ErrorDate = Date.Now.ToString
                error1.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                error1.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                error1.StackTrace = ex.StackTrace
                error1.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    error1.InnerException = ex.InnerException.ToString
                End If
                error1.FormName = Me.Name
                error1.RecordError()

                ' The rollback helper receives both the transaction and the exception that caused
                ' it.
                Call IG_SQLTransaction.RollBackTransaction(transaction, ex)
            End Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Items are appended and never cleared, so this fill depends on GetSetUp calling it only once
    ''' per form.
    ''' </summary>
    Private Sub GetCommitteeTypes()


        Try
            SqlCommand1.CommandText = "Select CommitteeType From CommitteeType Order By CommitteeType ASC"
            SqlConnection1.Open()
            Dim DR As SqlDataReader

            DR = SqlCommand1.ExecuteReader

            ' The reader must be closed before the Finally block closes the connection. Open
            ' already runs inside the Try, so a failed Open is covered by the same guarded Close.
            Do While DR.Read
                ddCommitteeType.Items.Add(DR.Item("CommitteeType").ToString)
            Loop
            DR.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub GetUsers()


        Try
            ' Usernames fill the AssignedTo drop-down in ascending order, using the same open,
            ' read and close pattern as the committee types.
            SqlCommand1.CommandText = "Select Username From Users Order BY Username ASC"
            SqlConnection1.Open()

            Dim reader As SqlDataReader = SqlCommand1.ExecuteReader

            Do While reader.Read
                Me.ddAssignedTo.Items.Add(reader.Item("UserName").ToString)
            Loop
            reader.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub GetAffiliationCodes()

        Try
            ' The affiliation codes 'MEMBER' and 'ALL' are left out of the choices offered for a
            ' committee.
            SqlCommand1.CommandText = "Select AffCode From Affiliation Where AffCode NOT in ('MEMBER', 'ALL') Order By AffCode ASC"
            SqlConnection1.Open()

            Dim reader As SqlDataReader = SqlCommand1.ExecuteReader

            Do While reader.Read
                Me.ddAffCode.Items.Add(reader.Item("AffCode").ToString)
            Loop
            reader.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Me.Cursor = Cursors.WaitCursor

        ' The insert form opens as a sibling child of the same MDI parent, maximized, and this
        ' form is not refreshed here.
        Dim f As New frmCommitteeInsert
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim msg As String
        ' Two confirmations are needed, the second warning that the whole committee will be
        ' deleted rather than one member. The wait cursor is set before the prompts and reset at
        ' the end on every path.
        msg = MessageBox.Show("Are you sure you want to delete the committee?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If msg = "Yes" Then

            msg = MessageBox.Show("You are deleting the committee, not a committee member. Are you sure you want to proceed?", "WARNING", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString
            If msg = "Yes" Then
                Dim core As New IG_Committee

                ' The committee to delete is the one whose ID is shown in the label, meaning the
                ' current binding position.
                core.CommitteeID = lblCommitteeID.Text
                core.DeleteCommittee()
                MessageBox.Show("Committee Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Re-running the txtSQL query removes the deleted committee from the list, because
                ' GetCommittees clears the dataset first.
                Call GetCommittees()
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtSQL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSQL.TextChanged
        ' Blank or whitespace-only text is ignored, and any other change runs the query at once.
        ' Callers therefore set the full statement in one assignment, as MenuItem6_Click does for
        ' the meeting form.
        If Trim(Me.txtSQL.Text) <> "" Then
            Call GetCommittees()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as MenuItem1_Click: it opens the member insert form with the current committee
    ''' ID already filled in.
    ''' </summary>
    Private Sub cmdNewMember_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim f As New frmCommitteeMemberInsert
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.txtCommitteeID.Text = lblCommitteeID.Text
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblCommitteeID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCommitteeID.TextChanged
        ' A blank ID is skipped so that no child query runs without a committee.
        If Trim(Me.lblCommitteeID.Text) <> "" Then
            GetCommitteeChildRecords()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        GetCommitteeChildRecords()
    End Sub

    ''' <summary>
    ''' Builds an IN list from the selected meetings. With IDs 12, 15 and 20 the result is "Select *
    ''' From CommitteeMeeting Where MeetingID in (12, 15, 20)". The first ID opens the parenthesis
    ''' and later IDs are joined with commas.
    ''' </summary>
    Function GetSQLToPassToMainMeetingForm() As String
        Dim sql As String = "Select * From CommitteeMeeting Where MeetingID in"
        Dim str As String
        Dim count As Integer = 0
        For Each str In GetMeetingIDs()
            count += 1
            If count = 1 Then
                sql += " (" & str
            Else
                sql += ", " & str
            End If
        Next
        sql += ")"
        Return sql
    End Function

    ''' <summary>
    ''' DataRow here is the Xceed grid row, which has IsSelected and Cells. It differs from the
    ''' fully qualified System.Data.DataRow used in UpdateCommitteeRecords. IDs are collected as
    ''' text in grid order.
    ''' </summary>
    Function GetMeetingIDs() As ArrayList
        Dim ar As New ArrayList
        Dim row As DataRow
        For Each row In dgMeetings.DataRows
            If row.IsSelected Then
                ar.Add(row.Cells("MeetingID").Value.ToString)
            End If
        Next
        Return ar
    End Function

    Private Sub cmdExcelExportMembers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExportMembers.Click
        Dim export As New IG_ExcelExport
        ' The export takes its rows from the members grid as currently loaded.
        export.CreateExcelFileFromXceedGrid(dgCommitteeMembers)
        export = Nothing
    End Sub

    Private Sub cmdExcelExportMeetings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExportMeetings.Click
        Dim export As New IG_ExcelExport
        export.CreateExcelFileFromXceedGrid(dgMeetings)
        export = Nothing
    End Sub

#Region "Flyout Menu Item Click Events"

    ''' <summary>
    ''' Opens the member insert form already tied to the current committee through its ID box.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim f As New frmCommitteeMemberInsert
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.txtCommitteeID.Text = lblCommitteeID.Text
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim msg As String
        msg = MessageBox.Show("Are you sure you want to delete the selected Committee Member(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString
        If msg = "Yes" Then
            ' One IG_CommitteeMember object is reused, with its ID set before each delete. Deletes
            ' run one at a time outside any transaction, and the member grid is reloaded
            ' afterwards.
            Dim core As New IG_CommitteeMember
            Dim row As DataRow
            For Each row In dgCommitteeMembers.DataRows
                If row.IsSelected Then
                    core.CommitteeMemberID = CInt(row.Cells("CommitteeMemberID").Value)
                    core.DeleteCommitteeMember()
                End If
            Next
            MessageBox.Show("Selected Committee Member(s) Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GetCommitteeChildRecords()
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor

        ' The selected member IDs are handed to the member main form before it is shown.
        Dim f As New frmCommitteeMemberMain
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        Dim row As DataRow
        For Each row In dgCommitteeMembers.DataRows
            If row.IsSelected Then
                f.AddCommitteeMemberID(CInt(row.Cells("CommitteeMemberID").Value))
            End If
        Next
        f.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Cursor = Cursors.WaitCursor
        ' Prefills the new meeting with this committee's ID and meeting address. The address comes
        ' from the form's address fields and state drop-down.
        Dim f As New frmCommitteeMeetingInsert
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.txtCommitteeID.Text = lblCommitteeID.Text
        f.txtAddress1.Text = txtAddress1.Text
        f.txtAddress2.Text = txtAddress2.Text
        f.txtCity.Text = txtCity.Text
        f.ddState.Text = ddState.Text
        f.txtZip.Text = txtZip.Text
        f.txtZipExt.Text = txtZipExt.Text
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim msg As String
        msg = MessageBox.Show("Are you sure you want to delete the selected Meeting(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString
        If msg = "Yes" Then
            ' Works like the member delete: one reused object, one delete per selected meeting,
            ' then a reload of the meeting grid.
            Dim core As New IG_CommitteeMeeting
            Dim row As DataRow
            For Each row In dgMeetings.DataRows
                If row.IsSelected Then
                    core.MeetingID = CInt(row.Cells("MeetingID").Value)
                    core.DeleteCommitteeMeeting()
                End If
            Next
            MessageBox.Show("Selected Meeting(s) Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GetCommitteeChildRecords()
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim f As New frmCommitteeMeetingMain
        f.MdiParent = Me.MdiParent
        ' The target form receives the IN query built from the selected meetings as its query
        ' text.
        f.txtSQL.Text = GetSQLToPassToMainMeetingForm()
        f.WindowState = FormWindowState.Maximized
        f.ShowInSelvaTix()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim mailerFrm As New frmMailer
        Dim row As DataRow
        Dim NewRow As DataRow

        ' For each selected member, one recipient row is added to the mailer's To grid, with email
        ' enabled, fax disabled and the fax number blank. EndEdit commits each new row before the
        ' next one starts. The mailer is shown only after all rows are added.
        For Each row In dgCommitteeMembers.DataRows
            If row.IsSelected Then
                ' insert a row in the other grid
                NewRow = mailerFrm.dgTo.DataRows.AddNew
                NewRow.Cells("ProfileName").Value = row.Cells("ProfileName").Value.ToString
                NewRow.Cells("SendEmail").Value = True
                NewRow.Cells("SendFax").Value = False
                NewRow.Cells("Email").Value = row.Cells("Email").Value.ToString
                NewRow.Cells("Fax").Value = ""
                NewRow.Cells("ProfileID").Value = CType(row.Cells("ProfileID").Value, Integer)
                NewRow.EndEdit()
            End If
        Next

        mailerFrm.WindowState = FormWindowState.Maximized
        mailerFrm.MdiParent = Me.MdiParent
        mailerFrm.ShowInSelvaTix()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Me.Cursor = Cursors.WaitCursor

        ' One IG_Profile object sends each selected member's ProfileID to the profiles main form,
        ' one call per selected row.
        Dim Profile As New IG_Profile

        Dim row As DataRow
        For Each row In dgCommitteeMembers.DataRows
            If row.IsSelected Then
                Profile.AddProfileToProfileMainForm(CInt(row.Cells("ProfileID").Value), True, -1)
            End If
        Next

        Profile = Nothing

        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
