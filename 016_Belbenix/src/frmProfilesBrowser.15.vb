' Adds the profile browser's bulk actions for selected grid rows, its tooltips for long filter
' list entries, and the event-ID part of its search filter. Each bulk handler first gathers the
' ProfileId cells of the selected rows and stops with a message if none are usable. Most then open
' a dialog or form for the chosen profiles. Assigning profiles to a user runs on the
' bwAssignProfilesToUser background worker: the menu handler packs the user, the IDs and an email
' address into an array, DoWork unpacks them by position and applies the change, and the
' completion handler emails the summary. The two GetEventIdWhereClause functions turn the event
' include and exclude lists and their check boxes into SQL predicates on Profile.ProfileId.
#Region " Imports "

Imports System.Linq.Enumerable
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Windows.Controls
Imports WC = BelreNo
Imports WDS = WelviNo
Imports WDE = TeltaTia

#End Region

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm


#Region " Private Methods and Functions "

#Region " Toolbar Menu + Upper Window Menu Items "

#Region " Selected Profiles Options "

    ''' <summary>
    ''' Opens the bulk membership-level form, but only for selected rows whose Member cell is true;
    ''' rows with a null ProfileId or Member cell are skipped.
    ''' </summary>
    Private Sub MenuItem22_Click(sender As Object, e As EventArgs) Handles MenuItem22.Click
        ' Without the mass-assign permission the click does nothing and shows no message.
        If Not Belbenix.WC_WindowsFormApplication.GetWPFCommandObject.MembershipLevel_CanMassAssignMembershipLevelToProfiles Then Return

        'Gets the selcted profiles
        Dim mbom_ProfileIds As New List(Of Integer)
        ' Stays False only when no row is selected, so the message below can tell "nothing
        ' selected" apart from "selected rows, but none are members".
        Dim membershipProfilesOnly As Boolean

        'Check for Member profiles in selection
        For Each dataRow As Xceed.Grid.DataRow In dgProfiles.DataRows
            If dataRow.IsSelected Then

                ' Setting this inside the loop records that at least one row was selected without
                ' a second pass over the grid.
                membershipProfilesOnly = True 'Override the variable to avoid another loop

                'If row has profile ID
                If Not IsDBNull(dataRow.Cells("ProfileId").Value) AndAlso Not IsDBNull(dataRow.Cells("Member").Value) Then
                    'Gets the id and if row is a member
                    Dim memberProfile As Integer = CInt(dataRow.Cells("ProfileId").Value)
                    Dim isMember As Boolean = CBool(dataRow.Cells("Member").Value)

                    'Add to list if isMember
                    If isMember Then
                        mbom_ProfileIds.Add(memberProfile)
                    End If

                End If

            End If
        Next

        'No profiles selected
        If mbom_ProfileIds.Any = False Then

            ' Example: two non-member rows selected leaves the ID list empty but this flag True,
            ' so the longer "can only be applied to member profiles" text is shown.
            If (membershipProfilesOnly = True) Then
                MessageBox.Show("No member profiles selected. This can only be applied to member profiles." & vbNewLine & "Please select member profiles to continue.", "No Member Profiles Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Please select member profiles to continue.", "No Member Profiles Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


            Exit Sub
        End If

        'Open the assign membership level form for the selected member profiles
        Dim frmAssignMessageForm As New frmAssignMembershipLevel(mbom_ProfileIds)
        ' Shown modally with this window as owner, so the browser waits until the form closes.
        frmAssignMessageForm.StartPosition = FormStartPosition.CenterParent
        frmAssignMessageForm.ShowDialog(Me)


    End Sub

    ''' <summary>
    ''' Lets the user choose one active user, or "None", as the Assigned To user for every selected
    ''' profile, then hands the actual update to the background worker.
    ''' </summary>
    Private Sub MenuItem23_Click(sender As Object, e As EventArgs) Handles MenuItem23.Click

        Dim security As New IG_UserSecurity
        Dim profileManager As New WC.WC_UserManager

        'Gets the selcted profiles
        Dim mbom_ProfileIds As New List(Of Integer)
        For Each dataRow As Xceed.Grid.DataRow In dgProfiles.DataRows
            If dataRow.IsSelected Then
                If Not IsDBNull(dataRow.Cells("ProfileId").Value) Then
                    Dim theProfile As Integer = CInt(dataRow.Cells("ProfileId").Value)
                    mbom_ProfileIds.Add(theProfile)
                End If
            End If
        Next


        If Not mbom_ProfileIds.Any Then
            MessageBox.Show("Please select profiles to continue.", "No Profiles Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Remove duplicates from List of ProfileIds
        mbom_ProfileIds = mbom_ProfileIds.Distinct.ToList

        'Assign all userforms to an assignableUsers list.
        Dim assignableUsers As New List(Of WDS.WC_NameValue)
        ' Only active users are offered, in user-name order, and each is wrapped as a name/value
        ' pair with the user object as the value.
        For Each item As WDS.WC_User In From mostumItem As WDS.WC_User In profileManager.GetUsersList
                                        Where mostumItem.Inactive = False
                                        Order By mostumItem.UserName
            If item.UserNum = WC.WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                ' The signed-in user is moved to the top of the list instead of keeping their
                ' alphabetical place.
                assignableUsers.Insert(0, New WDS.WC_NameValue(item.UserName, item))
            Else
                assignableUsers.Add(New WDS.WC_NameValue(item.UserName, item))
            End If
        Next

        ' Inserted last at index 0, so the final order is "None", then the signed-in user, then
        ' the rest; the dummy user with UserNum 0 is how DoWork knows to clear the assignment.
        assignableUsers.Insert(0, New WDS.WC_NameValue("None", New WDS.WC_User With {.UserNum = 0}))

        Dim assignedToProfileCount As Integer = mbom_ProfileIds.Count

        ' The count in the text is taken after duplicates are removed, e.g. rows with IDs 5, 5 and
        ' 9 report 2 profiles; the free-input field is prefilled with the signed-in user's email
        ' and becomes the notification address.
        Dim results As WDS.WC_DropDownDialogResults = WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_DropDownMessage(String.Format("Select a user to set as the Assigned To user for {0} selected profiles:" & vbNewLine & vbNewLine &
                             "Note: this will overwrite any existing profile assignments and replace them with the selected user.", assignedToProfileCount),
                             "Assign a User", assignableUsers, "-- Select a User --", "", "", "Continue", "Cancel", Me, True, "Notification Email Address:", WC.WC_ApplicationManager.ApplicationInstance.WC_Email, False, 650, 300)

        ' The array order (user, IDs, email) is what DoWork and the completion handler read by
        ' index, so the three must be changed together.
        If results.DialogResult = "Yes" Then
            'Assign profiles to assignToUserNum
            bwAssignProfilesToUser.RunWorkerAsync(New Object() {results.SelectedValue, mbom_ProfileIds, results.FreeInputValue})
        End If
    End Sub


#Region "Mark Activity Complete With Today Button"

    ''' <summary>
    ''' Unlike the other handlers, this one also drops IDs of zero or less before removing
    ''' duplicates, so only positive IDs reach the activity form.
    ''' </summary>
    Private Sub MenuItem24_Click(sender As Object, e As EventArgs) Handles MenuItem24.Click
        Dim mbom_ProfileIds As New List(Of Integer)

        'Get all selected ProfileIds
        For Each dataRow As Xceed.Grid.DataRow In dgProfiles.DataRows
            If dataRow.IsSelected Then
                If Not IsDBNull(dataRow.Cells("ProfileId").Value) Then
                    mbom_ProfileIds.Add(CInt(dataRow.Cells("ProfileId").Value))
                End If
            End If
        Next

        mbom_ProfileIds = mbom_ProfileIds.Where(Function(id As Integer) id > 0).Distinct.ToList()

        If Not mbom_ProfileIds.Any Then
            MessageBox.Show("Please select profiles to continue.", "No Profiles Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Load the create activity windows form
        Dim frmMarkCompleteMessageForm As New frmCreateMemberActivitiesForProfiles(mbom_ProfileIds)
        frmMarkCompleteMessageForm.StartPosition = FormStartPosition.CenterParent
        frmMarkCompleteMessageForm.ShowDialog(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Sets the Profile Status of all selected profiles to one value picked from the distinct
    ''' MemberType values in the database.
    ''' </summary>
    Private Sub MenuItem25_Click(sender As Object, e As EventArgs) Handles MenuItem25.Click
        Dim security As New IG_UserSecurity

        'Gets the selcted profiles
        Dim mbom_ProfileIds As New List(Of Integer)
        For Each dataRow As Xceed.Grid.DataRow In dgProfiles.DataRows
            If dataRow.IsSelected Then
                If Not IsDBNull(dataRow.Cells("ProfileId").Value) Then
                    Dim theProfile As Integer = CInt(dataRow.Cells("ProfileId").Value)
                    mbom_ProfileIds.Add(theProfile)
                End If
            End If
        Next

        If Not mbom_ProfileIds.Any Then
            MessageBox.Show("Please select profiles to continue.", "No Profiles Selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Remove duplicates from List of ProfileIds
        mbom_ProfileIds = mbom_ProfileIds.Distinct.ToList

        Dim profileStatuses As New List(Of WDS.WC_NameValue)
        Dim _DataObject As New WC.WC_Data("")
        With _DataObject
            ' Values are trimmed in SQL and made distinct, so entries that differ only by
            ' surrounding spaces appear once, and each is used as both the shown name and the
            ' stored value.
            Dim mxcl_Sql As String = "Select DISTINCT ltrim(rtrim(MemberType)) AS MemberType" &
                                     " FROM MemberType (NOLOCK)" &
                                     " ORDER BY MemberType ASC"
            Try
                .OpenDataReader(mxcl_Sql, Data.CommandType.Text, Nothing)
                Do While .DataReader.Read
                    ' Rows are added only when the reader has a MemberType column, so an
                    ' unexpected result shape gives an empty dropdown rather than an error.
                    If WC.WC_Data.DataReaderHasColumn("MemberType", _DataObject.DataReader) = True Then
                        Dim type As String = WC.WC_Data.GetDataReaderItemValue("MemberType", _DataObject.DataReader)
                        profileStatuses.Add(New WDS.WC_NameValue(type, type))
                    End If
                Loop
                .CloseDataReader()
            Finally
                ' Dispose runs in Finally so the data object is released even if the query or a
                ' read throws; CloseDataReader is reached only on success.
                .Dispose()
            End Try
        End With

        Dim profileCount As Integer = mbom_ProfileIds.Count

        Dim results As WDS.WC_DropDownDialogResults = WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_DropDownMessage(String.Format("Set the Profile Status of {0} selected profiles:" & vbNewLine & vbNewLine &
                             "Note: this will overwrite any existing Profile Status value and replace it with the selected Status below." & vbNewLine & vbNewLine &
                             "Setting Profile Status with this tool will not trigger an automatic Membership Level change.", profileCount),
                             "Set Profile Status", profileStatuses, "-- Select a Status --", "", "", "Continue", "Cancel", Me, False, "", "", False, 650, 300)

        If results.DialogResult = "Yes" Then
            ' Clicking Continue without a real choice leaves a blank value, which skips the update
            ' and shows no confirmation.
            If Not String.IsNullOrWhiteSpace(results.SelectedValue) Then
                Dim profileManager As New WC.WC_ProfileManager
                profileManager.UpdateProfileStatus(mbom_ProfileIds, results.SelectedValue)
                MessageBox.Show("Profile Status Changed")
            End If
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Runs on the worker thread, so it reads nothing from the form and gets all input through
    ''' e.Argument.
    ''' </summary>
    Private Sub bwAssignProfilesToUser_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwAssignProfilesToUser.DoWork
        Dim profileManager As New WC.WC_ProfileManager
        ' Index 0 holds the user chosen in the dropdown; the "None" entry arrives here as a user
        ' with UserNum 0.
        Dim assignedToUserNum As WDS.WC_User = e.Argument(0)
        Dim profileIds As List(Of Integer) = e.Argument(1)
        Dim assignedToUsername As String = ""
        Dim assignedTo As Integer = 0
        ' With no IDs the handler exits before setting e.Result.
        If profileIds Is Nothing OrElse profileIds.Count = 0 Then Exit Sub

        ' Read once before the loop; when enabled, only profiles that currently have no assigned
        ' user may be reassigned.
        Dim prospectProtection As Boolean = WC.WC_SystemSettingsManager.GetSystemSettings.Sales_ProspectProtection

        ' A null user or UserNum 0 leaves assignedTo at 0 and the user name empty, which clears
        ' the assignment on every processed profile.
        If assignedToUserNum IsNot Nothing AndAlso assignedToUserNum.UserNum > 0 Then
            assignedToUsername = assignedToUserNum.UserName
            assignedTo = assignedToUserNum.UserNum
        End If
        Dim results As New StringBuilder
        Dim processCount As Integer = 0

        'Assign Profiles to assignedTo
        profileManager.ProfileListMappingFieldListScope = BelreNo.WC_ProfileManager.ProfileListObjectMappingFieldListScope.Custom
        ' Limits the profiles loaded to the four fields this handler reads or changes.
        profileManager.CustomProfileListMappingFieldList = "Profile_ReportName, Profile_ProfileId, Profile_AssignedTo, Profile_AssignedToUserName"
        Dim profileList As List(Of WDS.WC_Profile) = profileManager.GetProfiles(profileIds)
        For Each profile As WDS.WC_Profile In profileList
            Try
                Dim previouslyAssignedToUsername As String = "None"
                If Not String.IsNullOrWhiteSpace(profile.AssignedToUserName) Then previouslyAssignedToUsername = profile.AssignedToUserName

                ' Example: with protection on, a profile currently assigned to someone is reported
                ' as blocked and left unchanged, while an unassigned one ("None") is reassigned.
                If Not prospectProtection OrElse previouslyAssignedToUsername = "None" Then
                    'Assign user to profile
                    profile.AssignedTo = assignedTo
                    profile.AssignedToUserName = assignedToUsername

                    'Add message
                    results.AppendLine(String.Format("Profile: {0}({1}); Was: {2}", profile.ReportName, profile.ProfileId, previouslyAssignedToUsername))
                    processCount += 1
                Else
                    'Add errormessage
                    results.AppendLine(String.Format("Could not process Profile: {0}({1}); Prospect Protection is enabled. Currently Assigned to {2}", profile.ReportName, profile.ProfileId, previouslyAssignedToUsername))
                End If

            Catch ex As Exception
                ' A failure on one profile is logged and the loop goes on with the next.
                results.AppendLine(String.Format("Error processing Profile {0}({1}): {2}", profile.ReportName, profile.ProfileId, ex.Message))
            End Try
        Next

        ' The whole loaded list is passed to the save call, including profiles that were blocked
        ' above, whose AssignedTo values were not changed.
        Try
            'Save the assigned profile
            profileManager.AssignProfilesToUser(profileList, assignedTo, Nothing, Nothing)
            ' Compares the requested ID count with the number processed, e.g. 4 IDs with 1 blocked
            ' gives "Assigned 3 of 4 profile(s)", put at the top of the per-profile lines.
            If profileIds.Count = processCount Then
                results.Insert(0, String.Format("Assigned {0} profile(s) to user: {1}{2}", profileIds.Count, assignedToUsername, vbNewLine))
            Else
                results.Insert(0, String.Format("Assigned {0} of {1} profile(s) to user: {2}. See results for errors.{3}", processCount, profileIds.Count, assignedToUsername, vbNewLine))
            End If


        Catch ex As Exception
            ' If saving fails, the per-profile lines are discarded and only the exception message
            ' is kept.
            results.Clear()
            results.AppendLine("Exception occurred while assigning profiles to user: " & ex.Message)
        End Try

        ' Index 0 is the email address from the dialog, index 1 the summary; the completion
        ' handler reads them in this order.
        e.Result = New Object() {e.Argument(2), results}

    End Sub

    ''' <summary>
    ''' Runs after DoWork and emails the summary only when the address given in the dialog is
    ''' non-blank and valid; otherwise nothing is shown or sent.
    ''' </summary>
    Private Sub bwAssignProfilesToUser_RunWorkerComplete(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwAssignProfilesToUser.RunWorkerCompleted
        Dim emailAddress As String = e.Result(0)
        Dim results As StringBuilder = e.Result(1)

        If Not String.IsNullOrWhiteSpace(emailAddress) AndAlso WC.WC_EmailUtilities.IsValidEmail(emailAddress) Then
            'Send email
            Dim eu As New WC.WC_EmailUtilities
            ' The text is HTML-encoded before line breaks become br tags, so the tags added here
            ' are not escaped while any markup in profile names is.
            Dim emailBody As String = "<html>" & System.Web.HttpUtility.HtmlEncode(results.ToString()).Replace(vbNewLine, "<br />") & "</html>"
            eu.SendEmail(emailAddress, "", "noreply@notifications.example", "", "BelbeNix profiles assigned to user", emailBody, True, "", "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Shows the full text of the list entry under the mouse as a tooltip, so entries too long for
    ''' the list width can still be read.
    ''' </summary>
    Private Sub lstIncludeCatCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstIncludeCatCode.MouseMove
        Dim index As Integer = lstIncludeCatCode.IndexFromPoint(e.Location)
        ' IndexFromPoint gives -1 when the pointer is not over an item; the tooltip is set only
        ' when its text would change, so it is not reset on every mouse move over the same item.
        If index <> -1 AndAlso index < lstIncludeCatCode.Items.Count AndAlso Not toolTipCatInclude.GetToolTip(lstIncludeCatCode) = lstIncludeCatCode.Items(index).ToString Then
            toolTipCatInclude.SetToolTip(lstIncludeCatCode, lstIncludeCatCode.Items(index).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip behaviour as the include category list, for the exclude category list and its
    ''' own tooltip.
    ''' </summary>
    Private Sub lstExcludeCatCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstExcludeCatCode.MouseMove
        Dim index As Integer = lstExcludeCatCode.IndexFromPoint(e.Location)
        If index <> -1 AndAlso index < lstExcludeCatCode.Items.Count AndAlso Not toolTipCatExclude.GetToolTip(lstExcludeCatCode) = lstExcludeCatCode.Items(index).ToString Then
            toolTipCatExclude.SetToolTip(lstExcludeCatCode, lstExcludeCatCode.Items(index).ToString())
        End If
    End Sub
    ''' <summary>
    ''' Same tooltip behaviour, for the include subcategory list.
    ''' </summary>
    Private Sub lstIncludeSubCatCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstIncludeSubCatCode.MouseMove
        Dim index As Integer = lstIncludeSubCatCode.IndexFromPoint(e.Location)
        If index <> -1 AndAlso index < lstIncludeSubCatCode.Items.Count AndAlso Not toolTipSubCatInclude.GetToolTip(lstIncludeSubCatCode) = lstIncludeSubCatCode.Items(index).ToString Then
            toolTipSubCatInclude.SetToolTip(lstIncludeSubCatCode, lstIncludeSubCatCode.Items(index).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip behaviour, for the exclude subcategory list.
    ''' </summary>
    Private Sub lstExcludeSubCatCode_MouseMove(sender As Object, e As MouseEventArgs) Handles lstExcludeSubCatCode.MouseMove
        Dim index As Integer = lstExcludeSubCatCode.IndexFromPoint(e.Location)
        If index <> -1 AndAlso index < lstExcludeSubCatCode.Items.Count AndAlso Not toolTipSubCatExclude.GetToolTip(lstExcludeSubCatCode) = lstExcludeSubCatCode.Items(index).ToString Then
            toolTipSubCatExclude.SetToolTip(lstExcludeSubCatCode, lstExcludeSubCatCode.Items(index).ToString())
        End If
    End Sub

    ''' <summary>
    ''' Adds the entered event ID to the include or exclude list according to the radio buttons;
    ''' zero counts as "no ID entered".
    ''' </summary>
    Private Sub cmdEventIdAdd_Click(sender As Object, e As EventArgs) Handles cmdEventIdAdd.Click
        If numEventId.Value > 0 Then

            'Add the eventId
            If rdoEventIdInclude.Checked Then lstEventIdsInclude.Items.Add(numEventId.Value)
            If rdoEventIdExclude.Checked Then lstEventIdsExclude.Items.Add(numEventId.Value)
        Else
            MessageBox.Show("Please enter an EventId to add", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Selecting an entry removes it, which is how IDs are taken back out of the include list.
    ''' </summary>
    Private Sub lstEventIdsInclude_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEventIdsInclude.SelectedIndexChanged
        lstEventIdsInclude.Items.Remove(lstEventIdsInclude.SelectedItem)
    End Sub

    ''' <summary>
    ''' Selecting an entry removes it from the exclude list in the same way.
    ''' </summary>
    Private Sub lstEventIdsExclude_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEventIdsExclude.SelectedIndexChanged
        lstEventIdsExclude.Items.Remove(lstEventIdsExclude.SelectedItem)
    End Sub

    ''' <summary>
    ''' Each "one of" box and its "all" box are kept as a pair with exactly one checked; setting the
    ''' partner only raises its handler when the value changes, so the two handlers do not loop.
    ''' </summary>
    Private Sub chkEventIncludeOneOf_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventIncludeOneOf.CheckedChanged
        If chkEventIncludeOneOf.Checked Then
            chkEventIncludeAll.Checked = False
        Else
            chkEventIncludeAll.Checked = True
        End If

    End Sub

    Private Sub chkEventExcludeOneOf_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventExcludeOneOf.CheckedChanged
        If chkEventExcludeOneOf.Checked Then
            chkEventExcludeAll.Checked = False
        Else
            chkEventExcludeAll.Checked = True
        End If
    End Sub

    Private Sub chkEventIncludeAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventIncludeAll.CheckedChanged
        If chkEventIncludeAll.Checked Then
            chkEventIncludeOneOf.Checked = False
        Else
            chkEventIncludeOneOf.Checked = True
        End If
    End Sub

    Private Sub chkEventExcludeAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventExcludeAll.CheckedChanged
        If chkEventExcludeAll.Checked Then
            chkEventExcludeOneOf.Checked = False
        Else
            chkEventExcludeOneOf.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the event filter as sign-ups (index 0), attendees (index 1) or either (index 2) from
    ''' the event profile type dropdown; returns an empty string when no event IDs are listed or
    ''' another index is selected.
    ''' </summary>
    Private Function GetEventIdWhereClause() As String
        Dim mbos_whereString As String = ""
        Dim mbos_StartWhereString As String = ""
        Dim mbos_EndWhereString As String = ""

        mbos_StartWhereString = GetEventIdWhereClause(1)
        mbos_EndWhereString = GetEventIdWhereClause(2)

        ' Both sub-clauses come from the same ID lists, so they are either both empty or both
        ' filled.
        If mbos_StartWhereString.Trim <> "" Or mbos_EndWhereString.Trim <> "" Then
            If ddEventProfileType.SelectedIndex = 0 And mbos_StartWhereString.Trim <> "" Then
                mbos_whereString = "(" & mbos_StartWhereString & ")"
            ElseIf ddEventProfileType.SelectedIndex = 1 And mbos_EndWhereString.Trim <> "" Then
                mbos_whereString = "(" & mbos_EndWhereString & ")"
            ElseIf ddEventProfileType.SelectedIndex = 2 And mbos_StartWhereString.Trim <> "" And mbos_EndWhereString.Trim <> "" Then
                mbos_whereString = "((" & mbos_StartWhereString & ") OR (" & mbos_EndWhereString & "))"
            End If
        End If

        Return mbos_whereString
    End Function

    ''' <summary>
    ''' Builds the include/exclude predicate for one event table, where 1 means EventSignUps and 2
    ''' means EventAttendees; any other value throws.
    ''' </summary>
    Private Function GetEventIdWhereClause(EventProfileType As Integer) As String
        Dim mbos_whereString As String = ""
        Dim mbos_eventIdwhereStringIncludes As String = ""
        Dim mbos_eventIdwhereStringExcludes As String = ""
        Dim mbos_And_or_Or As String = ""
        Dim mbos_And_or_Or_Excludes As String = ""
        ' Includes joined with OR match profiles linked to any listed event; joined with AND,
        ' profiles must be linked to every one.
        If chkEventIncludeOneOf.Checked = True Then
            mbos_And_or_Or = " Or "
        Else
            mbos_And_or_Or = " And "
        End If
        ' Excludes use the reverse joiner: "one of" ANDs the NOT IN tests, so a profile linked to
        ' any listed event is dropped; otherwise they are ORed, so only profiles linked to all of
        ' them are dropped.
        If chkEventExcludeOneOf.Checked = True Then
            mbos_And_or_Or_Excludes = " And "
        Else
            mbos_And_or_Or_Excludes = " Or "
        End If
        Dim mbol_FirstEventIncludeContains As Boolean = False
        Dim mbol_FirstEventExcludeContains As Boolean = False
        Dim mbos_eventString As String = ""
        If EventProfileType = 1 Then
            mbos_eventString = "EventSignUps"
        ElseIf EventProfileType = 2 Then
            mbos_eventString = "EventAttendees"
        Else
            Throw New Exception("EventProfileType " & EventProfileType.ToString & " is not a valid value")
        End If

        ' Each ID becomes a subquery on the chosen table that ignores null or zero ProfileIds,
        ' e.g. IDs 7 and 9 with "one of" give "ProfileId in (...EventId = 7) Or ProfileId in
        ' (...EventId = 9)".
        If lstEventIdsInclude.Items.Count >= 1 Then
            For Each mbos_eventId As String In lstEventIdsInclude.Items
                If mbol_FirstEventIncludeContains = False Then
                    ' The event ID is written into the SQL text as its string form.
                    mbos_eventIdwhereStringIncludes = mbos_eventIdwhereStringIncludes & " (Profile.ProfileId in (select " & mbos_eventString & ".ProfileId From " & mbos_eventString & " Where ISNULL(" & mbos_eventString & ".ProfileId, 0) > 0 and " & mbos_eventString & ".EventId = " & mbos_eventId.ToString & "))"
                    mbol_FirstEventIncludeContains = True
                Else
                    mbos_eventIdwhereStringIncludes = mbos_eventIdwhereStringIncludes & mbos_And_or_Or & vbNewLine & " (Profile.ProfileId in (select " & mbos_eventString & ".ProfileId From " & mbos_eventString & " Where ISNULL(" & mbos_eventString & ".ProfileId, 0) > 0 and " & mbos_eventString & ".EventId = " & mbos_eventId.ToString & "))"
                End If
            Next
        End If
        mbol_FirstEventIncludeContains = False

        If lstEventIdsExclude.Items.Count >= 1 Then
            For Each mbos_eventId As String In lstEventIdsExclude.Items
                If mbol_FirstEventExcludeContains = False Then
                    mbos_eventIdwhereStringExcludes = mbos_eventIdwhereStringExcludes & " (Profile.ProfileId not in (select " & mbos_eventString & ".ProfileId From " & mbos_eventString & " Where ISNULL(" & mbos_eventString & ".ProfileId, 0) > 0 and " & mbos_eventString & ".EventId = " & mbos_eventId.ToString & "))"
                    mbol_FirstEventExcludeContains = True
                Else
                    mbos_eventIdwhereStringExcludes = mbos_eventIdwhereStringExcludes & mbos_And_or_Or_Excludes & vbNewLine & " (Profile.ProfileId not in (select " & mbos_eventString & ".ProfileId From " & mbos_eventString & " Where ISNULL(" & mbos_eventString & ".ProfileId, 0) > 0 and " & mbos_eventString & ".EventId = " & mbos_eventId.ToString & "))"
                End If
            Next
        End If

        ' Includes and excludes are wrapped separately and joined with AND; if only one side has
        ' entries, it alone is returned in parentheses, and with neither the result is empty.
        If Trim(mbos_eventIdwhereStringIncludes) <> "" And mbos_eventIdwhereStringExcludes <> "" Then
            mbos_whereString = "((" & mbos_eventIdwhereStringIncludes & ") AND (" & mbos_eventIdwhereStringExcludes & "))"
        ElseIf Trim(mbos_eventIdwhereStringIncludes) <> "" And mbos_eventIdwhereStringExcludes = "" Then
            mbos_whereString = "(" & mbos_eventIdwhereStringIncludes & ")"
        ElseIf Trim(mbos_eventIdwhereStringIncludes) = "" And mbos_eventIdwhereStringExcludes <> "" Then
            mbos_whereString = "(" & mbos_eventIdwhereStringExcludes & ")"
        Else
            mbos_whereString = ""
        End If

        Return mbos_whereString

    End Function

#End Region

End Class
