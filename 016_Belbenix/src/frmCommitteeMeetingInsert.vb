' Inserts a new committee meeting and shows it afterwards. On load it applies the default form
' setup, fills the state drop-down and loads the active members of the committee in txtCommitteeID
' as possible attendees. Save asks for confirmation and copies the controls into an
' IG_CommitteeMeeting to insert it. It then reads the new ID out of the returned message, opens
' frmCommitteeMeetingMain filtered to that ID and closes this form. Closing the form for any
' reason makes each open frmCommitteeMain reload its committee child records. txtMeetingID records
' whether the current meeting has been saved, and New Meeting clears it.
Partial Public Class frmCommitteeMeetingInsert
    Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub


#End Region
	Private Sub frmCommitteeInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		GetSetUp()
	End Sub
	''' <summary>
	''' Open forms are found by name rather than by a held reference, so no reload happens if no
	''' frmCommitteeMain is open.
	''' </summary>
	Private Sub frmCommitteeInsert_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
		Dim frmLoop As Form
		For Each frmLoop In WC_WindowsFormApplication.ApplicationInstance.OpenForms
			If frmLoop.Name = "frmCommitteeMain" Then
				' The DirectCast relies on any form named frmCommitteeMain being of that type.
				DirectCast(frmLoop, frmCommitteeMain).GetCommitteeChildRecords()
			End If
		Next
	End Sub

	'==============================================
	Private Sub GetSetUp()
		Dim Form_assignments As New FormSetUp
		Form_assignments.ApplyDefaults(Me)

		Dim CALLANIX_States As New CALLANIXStateList
		CALLANIX_States.PopulateDropDownListWithStates(ddState)
		CALLANIX_States = Nothing

		GetPossibleAttendees()

		Return

	End Sub

	Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
		Me.Close()

	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()

	End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strMsgResult As String
        Dim New_Comm_meeting_rec As IG_CommitteeMeeting
        Dim txtNewMeetingID As String, PrimaryKeyLoc As Integer
        Dim strNewMeetingID As String

        ' The dialog result is turned into its enum name, so the test below compares against the
        ' text "Yes".
        strMsgResult = MessageBox.Show("Are you sure you want to save this data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question
				  ).ToString

        If strMsgResult = "Yes" Then
            ' A non-empty meeting ID means this form already inserted its record, which stops the
            ' same data being inserted twice.
            If Trim(txtMeetingID.Text) <> "" Then
                MessageBox.Show("This meeting has already been saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            New_Comm_meeting_rec = New IG_CommitteeMeeting

            With New_Comm_meeting_rec
                .ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                ' CInt throws if the committee ID text is empty or not numeric, before anything is
                ' inserted.
                .CommitteeID = CInt(txtCommitteeID.Text)
                ' Dates are stored as strings, so their format follows the current culture.
                .DateChanged = Date.Now.ToString
                .DateCreated = Date.Now.ToString
                .MeetingAddress1 = txtAddress1.Text
                .MeetingAddress2 = txtAddress2.Text
                .MeetingAgenda = txtAgenda.Text
                .MeetingCity = txtCity.Text
                .MeetingDate = dteMeetingDate.Value.ToString
                .MeetingMinutes = txtMinutes.Text
                .MeetingState = ddState.Text
                .MeetingTime = txtMeetingTime.Text
                .MeetingZip = txtZip.Text
                .MeetingZipExt = txtZipExt.Text
                .Notes = txtNotes.Text
                .Purpose = txtPurpose.Text
                .Title = txtTitle.Text
            End With

            ' The call returns a message text rather than a bare key; the text is shown to the
            ' user and the ID is parsed out of it.
            txtNewMeetingID = New_Comm_meeting_rec.InsertCommitteeMeeting()

            ' InStr is 1-based and returns 0 when the marker is missing. For "Meeting saved ID
            ' 57", " ID " starts at 14, so the key starts at 18 and Mid gives "57". Without the
            ' marker the position is 4.
            PrimaryKeyLoc = InStr(txtNewMeetingID, " ID ") + 4
            strNewMeetingID = Mid(txtNewMeetingID, PrimaryKeyLoc)

            MessageBox.Show(txtNewMeetingID, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtMeetingID.Text = strNewMeetingID

            Dim meetingMain = New frmCommitteeMeetingMain()
            meetingMain.MdiParent = Me.MdiParent
            ' The viewer's query text acts as its filter, so it shows only the meeting just
            ' inserted.
            meetingMain.txtSQL.Text = "Select * From CommitteeMeeting Where MeetingID = " & strNewMeetingID
            meetingMain.WindowState = FormWindowState.Maximized
            meetingMain.ShowInSelvaTix()

            Me.Close()

        End If
    End Sub
	''' <summary>
	''' Resets the text fields and the attendee list so another meeting can be entered. Clearing
	''' txtMeetingID allows saving again, while the address, date and state controls keep their
	''' values.
	''' </summary>
	Private Sub ClearForm()
		txtTitle.Text = ""
		txtPurpose.Text = ""
		txtNotes.Text = ""
		txtAgenda.Text = ""
		txtMinutes.Text = ""
		txtMeetingID.Text = ""

		DsAttendeesAndProfiles1.Clear()
		Return
	End Sub

    Private Sub GetPossibleAttendees()
        Dim strsql As String
        Dim count As Integer
        Try
            ' The dataset is cleared first so Fill does not add rows on top of an earlier load.
            DsCommitteeMembersAndProfiles2.Clear()

            strsql = " Select CommitteeMemberID, CommitteeMember.ProfileID, CommitteeMember.OrgProfileID, " &
                     "Profile1.ASF As ProfileName, Profile2.ASF As OrgName, CommitteeMember.Title, " &
                     "CommitteeMember.Active, CommitteeMember.MemberSince, CommitteeMember.DateInactive " &
                     "From CommitteeMember Inner Join Profile Profile1 On CommitteeMember.ProfileID = Profile1.ProfileID " &
                     "Left Outer Join Profile Profile2 On CommitteeMember.OrgProfileID = Profile2.ProfileID " &
                     "Where Active = 1 and CommitteeMember.CommitteeID = @CommitteeID"

            daCommitteeMembersAndProfiles.SelectCommand.CommandText = strsql
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.Clear()
            ' The committee ID is bound as a parameter with the raw text value instead of being
            ' joined into the SQL.
            daCommitteeMembersAndProfiles.SelectCommand.Parameters.AddWithValue("@CommitteeID", txtCommitteeID.Text)
            count = daCommitteeMembersAndProfiles.Fill(DsCommitteeMembersAndProfiles2)

        Catch ex As Exception
            Throw (ex)
        Finally
            ' The connection is closed whether or not the fill succeeded, so a failure does not
            ' leave it open.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

        Return
    End Sub

    ''' <summary>
    ''' Loads the attendee names for the meeting in txtMeetingID into DsAttendeesAndProfiles1, the
    ''' same dataset that ClearForm empties.
    ''' </summary>
    Private Sub GetAttendees()
        Dim strsql As String
        Dim count As Integer

        Try
            DsAttendeesAndProfiles1.Clear()

            strsql = " Select AttendeeID, ASF From CommitteeMeetingAttendee " &
                     "Inner Join Profile On CommitteeMeetingAttendee.ProfileID = Profile.ProfileID " &
                     "Where MeetingID = @MeetingID"

            daAttendeesAndProfiles.SelectCommand.CommandText = strsql
            daAttendeesAndProfiles.SelectCommand.Parameters.Clear()
            daAttendeesAndProfiles.SelectCommand.Parameters.AddWithValue("@MeetingID", txtMeetingID.Text)
            count = daAttendeesAndProfiles.Fill(DsAttendeesAndProfiles1)

		Catch ex As Exception
			Throw (ex)
		Finally
			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If
		End Try

		Return
	End Sub

	Private Sub cmdNewAttendee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Return
	End Sub


	Private Sub cmdDeleteAttendee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Return
	End Sub

	Private Sub cmdNewMeeting_Click(sender As Object, e As EventArgs) Handles cmdNewMeeting.Click
		ClearForm()
	End Sub
End Class
