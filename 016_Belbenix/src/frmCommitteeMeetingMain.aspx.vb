' Runs a window for browsing one committee's meetings and managing who attended them. The meeting
' list is loaded from whatever SQL text is placed in txtSQL. A change to lblMeetingID reloads the
' attendee grid when the Attendees tab is showing. At startup, the active members of the committee
' in txtCommitteeID are loaded into a second grid, all ticked, and attendees are added from it;
' mDT_ExistingAttendees holds the current meeting's attendees so that members already present are
' skipped. Closing the window makes any open frmCommitteeMain refresh its own child records.
Imports Belbenix.WC_DeclarationsMain
Imports Belbenix.WC_GlobalFunctions
Imports Belbenix.IG_Global
Imports BelreNo

Partial Public Class frmCommitteeMeetingMain
    Inherits WC_WindowsForm

    Private Sub frmCommitteeInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    ''' <summary>
    ''' Finds the parent committee window among the application's open forms by its Name and
    ''' refreshes its child records, so meetings changed here show up there; nothing happens if no
    ''' such form is open.
    ''' </summary>
    Private Sub frmCommitteeInsert_Close(sender As Object, e As System.EventArgs) Handles Me.Closed
        Dim lForm As System.Windows.Forms.Form
        For Each lForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If lForm.Name = "frmCommitteeMain" Then
                CType(lForm, frmCommitteeMain).GetCommitteeChildRecords()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Wires context menus, applies form defaults, fills the state list, loads candidate attendees
    ''' and sets up both grids; it runs once, from Load.
    ''' </summary>
    Private Sub GetSetUp()
        dgAttendees.ContextMenu = Me.ContextMenu1
        Dim lobj_FormSetUp As New FormSetUp
        lobj_FormSetUp.ApplyDefaults(Me)
        Dim lobj_WCTStateList As New CALLANIXStateList
        lobj_WCTStateList.PopulateDropDownListWithStates(Me.ddState)
        lobj_WCTStateList = Nothing

        ' Reads txtCommitteeID as it stands at load time, so the caller must fill it before the
        ' form is shown.
        GetPossibleAttendees()

        Dim lobj_Grid As New XceedGridDisplay
        Dim larray_FieldsList As New ArrayList
        larray_FieldsList.Add("ASF")
        larray_FieldsList.Add("AttendeeID")
        ' Passes only the ASF and AttendeeID field names as the listing columns for the attendee
        ' grid.
        lobj_Grid.ShowListingDataColumns(dgAttendees, larray_FieldsList)
        lobj_Grid = Nothing

        dgSelectAttendees.ContextMenu = Me.ContextMenu2


        Dim lobj_Grid_utilities As New IG_DataGridUtilities
        lobj_Grid_utilities.AddEmailAndURLHyperlinks(dgAttendees, Me)
        lobj_Grid_utilities.AddEmailAndURLHyperlinks(dgSelectAttendees, Me)

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' Each navigation button moves the shared binding position of the CommitteeMeeting table,
        ' which drives every control bound to it.
        Me.BindingContext(DsCommitteeMeetings1, "CommitteeMeeting").Position += 1
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        Me.BindingContext(DsCommitteeMeetings1, "CommitteeMeeting").Position -= 1
    End Sub

    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        Me.BindingContext(DsCommitteeMeetings1, "CommitteeMeeting").Position = 0
    End Sub

    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        ' Skipped on an empty table, where Count - 1 would give a position of -1.
        If DsCommitteeMeetings1.Tables("CommitteeMeeting").Rows.Count > 0 Then
            Me.BindingContext(DsCommitteeMeetings1, "CommitteeMeeting").Position = DsCommitteeMeetings1.Tables("CommitteeMeeting").Rows.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Reloads the meeting list by running txtSQL as the select command, then refreshes the child
    ''' grid for whichever meeting is now current.
    ''' </summary>
    Public Sub GetCommitteeMeetings()

        Try

            ' The dataset is cleared first so the fill replaces rows instead of merging them with
            ' the previous query's results.
            DsCommitteeMeetings1.Clear()

            daCommitteeMeetings.SelectCommand.CommandText = txtSQL.Text
            daCommitteeMeetings.Fill(DsCommitteeMeetings1)

        Catch lex_Err As Exception
            Throw lex_Err
        End Try

        GetCommitteeMeetingChildRecords()

    End Sub

    ''' <summary>
    ''' Attendees load only when the tab whose caption is exactly "Attendees" is selected; renaming
    ''' that tab would stop the grid from ever loading.
    ''' </summary>
    Public Sub GetCommitteeMeetingChildRecords()
        If TabControl1.SelectedTab.Text = "Attendees" Then
            GetAttendees()
        End If
    End Sub

    Private Sub UpdateMeetingRecords()

        Dim lint_RecChanged As Integer = 0

        Try
            ' Commits any edit still pending in the bound controls into the current row; without
            ' it the last typed change would not be seen by HasChanges or sent by Update.
            Me.BindingContext(DsCommitteeMeetings1, "CommitteeMeeting").EndCurrentEdit()
            If DsCommitteeMeetings1.HasChanges() Then
                lint_RecChanged = DsCommitteeMeetings1.Tables("CommitteeMeeting").GetChanges.Rows.Count
            End If

            ' The adapter writes inserted, changed and deleted rows of CommitteeMeeting through
            ' its own commands; the confirmation below shows only if no exception occurs.
            daCommitteeMeetings.Update(DsCommitteeMeetings1, "CommitteeMeeting")

            MessageBox.Show("Committee Meeting Record(s) Saved", "Message", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch lex_Err As Exception
            Throw lex_Err
        End Try

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If MessageBox.Show("Are you sure you want to save this data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            UpdateMeetingRecords()
        End If

    End Sub

    ''' <summary>
    ''' Loads the active members of the committee in txtCommitteeID, with their own and organisation
    ''' profile names; the outer join keeps members that have no organisation profile.
    ''' </summary>
    Private Sub GetPossibleAttendees()

        Try
            DsCommitteeMembersAndProfiles2.Clear()
            daCommitteeMembersAndProfiles.SelectCommand.CommandText = " Select CommitteeMemberID, CommitteeMember.ProfileID, CommitteeMember.OrgProfileID, Profile1.ASF As ProfileName, Profile2.ASF As OrgName, " _
                                                                & "  CommitteeMember.Title, CommitteeMember.Active, CommitteeMember.MemberSince, CommitteeMember.DateInactive " _
                                                                & "  From CommitteeMember " _
                                                                & " Inner Join Profile Profile1 On CommitteeMember.ProfileID = Profile1.ProfileID " _
                                                                & " Left Outer Join Profile Profile2 On CommitteeMember.OrgProfileID = Profile2.ProfileID " _
                                                                & " Where Active = 1 and CommitteeMember.CommitteeID = @CommitteeID"
            ' Clearing first stops repeated calls from adding a second @CommitteeID parameter to
            ' the same command.
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.Clear()
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.AddWithValue("@CommitteeID", txtCommitteeID.Text)
            daCommitteeMembersAndProfiles.Fill(DsCommitteeMembersAndProfiles2)

            ' Check all boxes in the select grid
            Dim lrow_Row As Xceed.Grid.DataRow
            ' Ticks every candidate, so by default all active members are proposed as attendees.
            For Each lrow_Row In dgSelectAttendees.DataRows
                lrow_Row.Cells("Select").Value = True
            Next

        Catch lex_Err As Exception
            Throw lex_Err
        Finally
            ' State 1 is ConnectionState.Open; the connection is closed here whether the fill
            ' succeeded or threw.
            If SqlConnection1.State = 1 Then SqlConnection1.Close()
        End Try




    End Sub

    ''' <summary>
    ''' Fills two copies of the current meeting's attendees: one bound for display, and
    ''' mDT_ExistingAttendees, which also carries ProfileID for the duplicate check when adding.
    ''' </summary>
    Private Sub GetAttendees()

        Try
            DsAttendeesAndProfiles1.Clear()
            daAttendeesAndProfiles.SelectCommand.CommandText = " Select AttendeeID, ASF From CommitteeMeetingAttendee " _
                                                             & " Inner Join Profile On CommitteeMeetingAttendee.ProfileID = Profile.ProfileID " _
                                                             & " Where MeetingID = @MeetingID"
            daAttendeesAndProfiles.SelectCommand.Parameters.Clear()
            daAttendeesAndProfiles.SelectCommand.Parameters.AddWithValue("@MeetingID", lblMeetingID.Text)
            daAttendeesAndProfiles.Fill(DsAttendeesAndProfiles1)

            mDT_ExistingAttendees.Clear()
            ' The second query reuses the @MeetingID parameter added above, because the parameters
            ' are not cleared in between.
            daAttendeesAndProfiles.SelectCommand.CommandText = " Select AttendeeID, ASF, CommitteeMeetingAttendee.ProfileID From CommitteeMeetingAttendee " _
                                                             & " Inner Join Profile On CommitteeMeetingAttendee.ProfileID = Profile.ProfileID " _
                                                             & " Where MeetingID = @MeetingID"
            daAttendeesAndProfiles.Fill(mDT_ExistingAttendees)
        Catch lex_Err As Exception
            Throw lex_Err
        Finally
            If SqlConnection1.State = 1 Then SqlConnection1.Close()
        End Try

    End Sub

    Private Sub cmdNewAttendee_Click(sender As Object, e As EventArgs) Handles cmdNewAttendee.Click
        Try
            ' A blank ID means the meeting is unsaved; it is also needed because the ID is
            ' converted with CInt below, which fails on blank text.
            If Trim(lblMeetingID.Text) = "" Then
                MessageBox.Show("Please save the meeting before adding attendees", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If


            If MessageBox.Show("Are you sure you want to add the selected attendees?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                Dim lrow_Row As Xceed.Grid.DataRow
                Dim lobj_DataRow As DataRow
                Dim llogic_IsInList As Boolean
                Dim lint_AddedCount As Integer = 0
                Dim lint_NotAddedCount As Integer = 0

                ' Write any pending changes
                For Each lrow_Row In dgSelectAttendees.DataRows
                    ' Commits any checkbox edit still open on the row, so a box the user has just
                    ' clicked is counted.
                    lrow_Row.EndEdit()
                    Dim lobj_Attendee As New IG_CommitteeMeetingAttendee
                    If CBool(lrow_Row.Cells("Select").Value) Then
                        llogic_IsInList = False
                        ' Check if on list
                        For Each lobj_DataRow In mDT_ExistingAttendees.Rows
                            If CInt(lobj_DataRow.Item("ProfileID")) = CInt(lrow_Row.Cells("ProfileID").Value) Then
                                llogic_IsInList = True
                                lint_NotAddedCount += 1
                            End If
                        Next
                        ' If not in list add attendee
                        If Not llogic_IsInList Then
                            lobj_Attendee.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            lobj_Attendee.DateChanged = Date.Now.ToString
                            lobj_Attendee.DateCreated = Date.Now.ToString()
                            lobj_Attendee.MeetingID = CInt(lblMeetingID.Text)
                            lobj_Attendee.ProfileID = CInt(lrow_Row.Cells("ProfileID").Value)
                            lobj_Attendee.CommitteeID = CInt(txtCommitteeID.Text)
                            ' Each insert goes straight to the database; the grids do not change
                            ' until GetAttendees runs after the loop.
                            lobj_Attendee.InsertCommitteeMeetingAttendee()
                            lint_AddedCount += 1
                        End If

                    End If
                Next
                ' For example, with 3 members ticked of whom 1 is already attending, the message
                ' reads "2 selected attendee(s) have been added." followed by a line about 1 not
                ' added.
                Dim lstr_Message As String = lint_AddedCount.ToString & " selected attendee(s) have been added."
                If lint_NotAddedCount > 0 Then
                    lstr_Message &= vbCrLf & vbCrLf & lint_NotAddedCount.ToString & " selected attendee(s) were not added because they were already in the list of meeting attendees."
                End If
                MessageBox.Show(lstr_Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                GetAttendees()

            End If

        Catch lex_Err As Exception
            Throw lex_Err
        End Try

    End Sub

    ''' <summary>
    ''' Fires when the current meeting changes and loads its attendees, but ignores a blank ID such
    ''' as during a reload or for an unsaved meeting.
    ''' </summary>
    Private Sub lblMeetingID_TextChanged(sender As Object, e As EventArgs) Handles lblMeetingID.TextChanged
        If Trim(lblMeetingID.Text) <> "" Then
            GetCommitteeMeetingChildRecords()
        End If
    End Sub

    ''' <summary>
    ''' Setting txtSQL from outside is what triggers the meeting list to load; blank text is
    ''' ignored.
    ''' </summary>
    Private Sub txtSQL_TextChanged(sender As Object, e As EventArgs) Handles txtSQL.TextChanged
        If Trim(txtSQL.Text) <> "" Then
            GetCommitteeMeetings()
        End If
    End Sub

    ''' <summary>
    ''' Exports the current attendee grid as shown to an Excel file.
    ''' </summary>
    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim lobj_Excel As New IG_ExcelExport
        lobj_Excel.CreateExcelFileFromXceedGrid(dgAttendees)
        lobj_Excel = Nothing
    End Sub

    ''' <summary>
    ''' Switching tabs reloads the attendees when the Attendees tab becomes the selected one.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        GetCommitteeMeetingChildRecords()
    End Sub

    ''' <summary>
    ''' Opens the meeting insert window in the same MDI parent, prefilled with this committee's ID
    ''' and this window's address fields so a new meeting defaults to the same location.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor

        Dim lfrm_Meeting As New frmCommitteeMeetingInsert
        lfrm_Meeting.MdiParent = Me.MdiParent
        lfrm_Meeting.WindowState = FormWindowState.Maximized
        lfrm_Meeting.txtCommitteeID.Text = txtCommitteeID.Text

        lfrm_Meeting.txtAddress1.Text = txtAddress1.Text
        lfrm_Meeting.txtAddress2.Text = txtAddress2.Text
        lfrm_Meeting.txtCity.Text = txtCity.Text
        lfrm_Meeting.ddState.Text = ddState.Text
        lfrm_Meeting.txtZip.Text = txtZip.Text
        lfrm_Meeting.txtZipExt.Text = txtZipExt.Text

        lfrm_Meeting.ShowInSelvaTix()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        If MessageBox.Show("Are you sure you want to delete this Meeting?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Dim lobj_Meeting As New IG_CommitteeMeeting
            lobj_Meeting.MeetingID = CInt(lblMeetingID.Text)
            ' Displays whatever message text the delete call returns, then reruns the meeting
            ' query so the list no longer shows the removed meeting.
            MessageBox.Show(lobj_Meeting.DeleteCommitteeMeeting(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetCommitteeMeetings()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every attendee row selected in dgAttendees, reusing one attendee object and setting
    ''' its AttendeeID for each row, then reloads the grid.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        If Trim(lblMeetingID.Text) = "" Then
            MessageBox.Show("Please save the meeting before removing attendees", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        If MessageBox.Show("Are you sure you want to delete the selected Attendee(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Dim lobj_Attendee As New IG_CommitteeMeetingAttendee
            Dim lrow_Row As Xceed.Grid.DataRow
            For Each lrow_Row In dgAttendees.DataRows
                If lrow_Row.IsSelected = True Then
                    lobj_Attendee.AttendeeID = CInt(lrow_Row.Cells("AttendeeID").Value)
                    lobj_Attendee.DeleteCommitteeMeetingAttendee()
                End If
            Next
            MessageBox.Show("Attendees Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetAttendees()
        End If

    End Sub

    ''' <summary>
    ''' Ticks every row of the candidate grid; each row is opened and closed for editing so the
    ''' value is committed to the row.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Dim lrow_Row As Xceed.Grid.DataRow
        For Each lrow_Row In dgSelectAttendees.DataRows
            lrow_Row.BeginEdit()
            lrow_Row.Cells("Select").Value = True
            lrow_Row.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Unticks every row of the candidate grid, committing each change in the same way.
    ''' </summary>
    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Dim lrow_Row As Xceed.Grid.DataRow
        For Each lrow_Row In dgSelectAttendees.DataRows
            lrow_Row.BeginEdit()
            lrow_Row.Cells("Select").Value = False
            lrow_Row.EndEdit()
        Next
    End Sub
End Class
