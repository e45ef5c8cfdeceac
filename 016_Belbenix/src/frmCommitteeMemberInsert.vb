''' <summary>
''' Adds a member to a committee by collecting a person's profile, an optional related organization
''' and membership details. Entering a profile ID, typed or chosen through the profile browser,
''' looks up the profile's name and fills the organization list with related profiles. Choosing an
''' organization copies its value into txtOrgProfileID. Save builds an IG_CommitteeMember from the
''' fields, inserts it and closes the form. Closing tells any open frmCommitteeMain to reload its
''' child records.
''' </summary>
Public Class frmCommitteeMemberInsert

    Private Sub frmCommitteeMemberInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    ''' <summary>
    ''' Runs on every close, including Cancel, so the main committee form reloads its member list
    ''' whether or not a record was inserted.
    ''' </summary>
    Private Sub frmCommitteeMemberInsert_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'Refresh parent
        For Each f As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If f.Name = "frmCommitteeMain" Then
                CType(f, frmCommitteeMain).GetCommitteeChildRecords()
            End If
        Next
        MyBase.Dispose()
    End Sub
    Private Sub GetSetUp()
        Dim fs As New FormSetUp : fs.ApplyDefaults(Me)
    End Sub
    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        ' Only "0" and empty text are skipped; any other text starts both queries, so each
        ' keystroke in the box runs them again.
        If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then
            GetProfileName()
            GetRelatedProfiles()
        End If
    End Sub
    Private Sub GetProfileName()
        Dim reader As SqlClient.SqlDataReader
        Try
            ' Only the first column is read; with several rows the last one wins, and with none
            ' txtProfileName keeps its earlier text.
            SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = @ProfileID"
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            SqlConnection1.Open()
            reader = SqlCommand1.ExecuteReader()
            While reader.Read
                txtProfileName.Text = reader(0).ToString
            End While
        Catch ex As Exception
            Throw ex
        Finally
            ' The shared SqlConnection1 is closed here even when the query throws, so the next
            ' lookup can open it again.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
    Private Sub GetRelatedProfiles()
        Dim row As DataRow
        Dim commandSelect As System.Data.SqlClient.SqlCommand
        Try
            ' Before the fill, the table gets a first row with 0 in its first column and the "No
            ' Related Organization" label in its second, so the list offers a no-organization
            ' choice worth 0.
            row = dsRelatedProfiles.Tables(0).NewRow
            row(0) = 0
            row(1) = "No Related Organization"
            dsRelatedProfiles.Tables(0).Rows.Add(row)

            commandSelect = daProfileRelations.SelectCommand
            ' Returns each profile that has a ProfileRelations row naming the entered profile ID
            ' as its RelProfileID.
            commandSelect.CommandText = "Select Distinct ASF, Profile.ProfileiD, RelProfileID from Profile inner join ProfileRelations on Profile.Profileid = ProfileRelations.Profileid WHERE RelProfileid = @RelProfileID"
            commandSelect.Parameters.Clear()
            commandSelect.Parameters.AddWithValue("@RelProfileID", txtProfileID.Text)

            daProfileRelations.Fill(dsRelatedProfiles)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ddOrgProfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddOrgProfile.SelectedIndexChanged
        ' SelectedValue can be Nothing, for example while the list is still being bound, and then
        ' the ID box is left unchanged.
        If ddOrgProfile.SelectedValue IsNot Nothing Then
            txtOrgProfileID.Text = ddOrgProfile.SelectedValue.ToString
        End If
    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim f As New frmProfilesBrowser
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.CallingFormsName = "frmCommitteeMemberInsert"
        f.CallingFormsControlToPopulate = "txtProfileID"
        f.MultipleProfilesToReturn = False
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ClearForm()
        txtNotes.Text = ""
        txtTitle.Text = ""
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The DialogResult is turned into its name and compared with "Yes".
        If MessageBox.Show("Are you sure you want to save this Committee Member?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Dim m As New IG_CommitteeMember
            If chkActive.Checked = True Then m.Active = 1 Else m.Active = 0
            m.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ' CInt throws on empty or non-numeric text, so committee, organization and profile IDs
            ' must all hold numbers before saving.
            m.CommitteeID = CInt(txtCommitteeID.Text)
            m.DateChanged = Date.Now.ToString
            m.DateCreated = Date.Now.ToString
            ' MemberSince uses the full date and time text, while DateInactive and TermExpires
            ' below keep only the short date.
            m.MemberSince = dteMemberSince.Value.ToString
            m.Notes = txtNotes.Text
            m.OrgProfileID = CInt(txtOrgProfileID.Text)
            m.ProfileID = CInt(txtProfileID.Text)
            m.Title = txtTitle.Text
            m.DateInactive = dtedateInactive.Value.ToShortDateString
            m.TermExpires = dteTermExpires.Value.ToShortDateString
            m.Custom1 = txtCustom1.Text
            m.Custom2 = txtCustom2.Text
            m.Custom3 = txtCustom3.Text
            m.Custom4 = txtCustom4.Text
            m.Custom5 = txtCustom5.Text
            ' Shows whatever text InsertCommitteeMember returns, then clears and closes the form
            ' whatever that text says.
            MessageBox.Show(m.InsertCommitteeMember(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearForm()
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdNone_Click(sender As Object, e As EventArgs) Handles cmdNone.Click
        ' Sets the organization to 0, the same value as the placeholder row, without changing what
        ' the dropdown shows.
        txtOrgProfileID.Text = "0"
    End Sub
End Class
