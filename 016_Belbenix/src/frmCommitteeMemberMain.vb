' Shows and edits a set of committee member records picked by ID. The records are bound through
' bsCommitteeMember to table 0 of DsCommitteeMember1. Callers add IDs with AddCommitteeMemberID
' before the form loads, because the Load handler applies form defaults and then turns those IDs
' into an IN list to fill the dataset. Entering or picking a profile ID looks up its name and its
' related profiles. Saving pushes dataset changes through daCommitteeMember, sets every loaded row
' active or inactive, reloads the same ID list and refreshes any open frmCommitteeMain.
Imports BelreNo

Partial Public Class frmCommitteeMemberMain

#Region "Constructors and things"

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub


  Private Sub frmCommitteeMemberInsert_Load(sender As Object, e As EventArgs) Handles Me.Load
    GetSetUp()
  End Sub
  Private Sub frmCommitteeMemberInsert_Close(sender As Object, e As EventArgs) Handles Me.Closed
  End Sub


  ''' <summary>
  ''' Runs once from Load, so the data fill comes after ApplyDefaults has set up the form's
  ''' controls.
  ''' </summary>
  Private Sub GetSetUp()

    Dim myFormSetup As New FormSetUp
    myFormSetup.ApplyDefaults(Me)
    GetCommitteeMembers()

  End Sub


  ''' <summary>
  ''' Reloads the members listed in mary_CommitteeMemberIDs into table 0 of DsCommitteeMember1.
  ''' Load, save and delete all call it.
  ''' </summary>
  Private Sub GetCommitteeMembers()
    Try
      ' The position is saved before Fill and restored by index, not by ID, so after a refresh the
      ' user stays on the same row number.
      Dim intCurrentCommitteeMember As Integer = bsCommitteeMember.Position

      Dim StrCommitteeMemberstoGet As String
      ' StrCommitteeMemberstoGet starts as Nothing, which VB treats as equal to "", so the first
      ' ID opens the parenthesis. For example, IDs 12, 40 and 7 build "(12, 40, 7".
      For Each CommitteeMemberID As Integer In mary_CommitteeMemberIDs
        If StrCommitteeMemberstoGet = "" Then
          StrCommitteeMemberstoGet = "(" & CommitteeMemberID.ToString
        Else
          StrCommitteeMemberstoGet = StrCommitteeMemberstoGet & ", " & CommitteeMemberID.ToString
        End If
      Next

      ' Continuing the example, the text becomes "(12, 40, 7)". With no IDs added, the text is
      ' just ")".
      StrCommitteeMemberstoGet &= ")"

      Dim myData As New IG_Data("")
      ' The list is appended straight after "in", giving text such as "Where CommitteememberID
      ' in(12, 40)". Table 0 is not cleared before Fill.
      myData.GetDataAdapter("Select CommitteeMember.*, Profile.ReportName As ProfileName From CommitteeMember Inner Join Profile On CommitteeMember.ProfileID = Profile.ProfileID Where CommitteememberID in" & StrCommitteeMemberstoGet, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCommitteeMember1.Tables(0))
      myData.Dispose()
      bsCommitteeMember.Position = intCurrentCommitteeMember
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  ''' <summary>
  ''' Only a non-empty, non-zero ID triggers the lookups. The event fires both when binding moves to
  ''' another record and when the profile browser writes a chosen ID into the box.
  ''' </summary>
  Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        If txtProfileID.Text <> "0" And txtProfileID.Text <> "" Then
            GetProfileName()
            GetRelatedProfiles()
        End If
    End Sub

    ''' <summary>
    ''' Reads ASF for the profile into txtProfileName. If several rows match, the last one wins; if
    ''' none match, the box keeps its old text. CInt throws on non-numeric text, and the exception
    ''' goes back to the caller.
    ''' </summary>
    Private Sub GetProfileName()
        Try
            Dim myData As New IG_Data("")
            myData.OpenDataReader("Select ASF From Profile Where ProfileID = " & CInt(txtProfileID.Text))
            While myData.DataReader.Read
                txtProfileName.Text = myData.DataReader.GetString(0)
            End While
            myData.CloseDataReader()
            myData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            ' SqlConnection1 is closed here whether or not the lookup succeeded.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Does the same lookup as GetProfileName, but reads txtOrgProfileID and fills txtOrgname.
    ''' </summary>
    Private Sub GetOrgProfileName()
        Try
            Dim myData As New IG_Data("")
            myData.OpenDataReader("Select ASF From Profile Where ProfileID = " & CInt(txtOrgProfileID.Text))
            While myData.DataReader.Read
                txtOrgname.Text = myData.DataReader.GetString(0)
            End While
            myData.CloseDataReader()
            myData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Adds a placeholder row with ID 0 and then fills the profiles whose relation points at the
    ''' current profile. Nothing clears dsRelatedProfiles here, so each call adds to the rows
    ''' already loaded.
    ''' </summary>
    Private Sub GetRelatedProfiles()
        Try
            Dim NoAssociation As DataRow = dsRelatedProfiles.Tables(0).NewRow
            NoAssociation.Item(0) = 0
            NoAssociation.Item(1) = "No Related Organization"
            dsRelatedProfiles.Tables(0).Rows.Add(NoAssociation)
            daProfileRelations.SelectCommand.CommandText = "Select Distinct ASF, Profile.ProfileiD, RelProfileID from Profile inner join ProfileRelations on Profile.Profileid = ProfileRelations.Profileid WHERE RelProfileid = " & CInt(txtProfileID.Text)
            daProfileRelations.Fill(dsRelatedProfiles)
        Catch ex As Exception
            Throw ex
        End Try
  End Sub

#End Region

#Region "Events"

  ''' <summary>
  ''' The browser writes the chosen ID into txtProfileID. That raises txtProfileID_TextChanged,
  ''' which then loads the name and related profiles.
  ''' </summary>
  Private Sub cmdProfileLookUp_Click(sender As Object, e As EventArgs) Handles cmdProfileLookUp.Click

    'Looks up a profile for a new or existing committee
    'Calls profile browser, renders browser and sends (mdiparent, calling form name, calling form control to populate)
    'Browser populates control on calling form with selected profileid

    Me.Cursor = Cursors.WaitCursor
    Dim f As New frmProfilesBrowser
    f.MdiParent = Me.MdiParent
    f.WindowState = FormWindowState.Maximized
    f.CallingFormsName = "frmCommitteeMemberMain"
    f.CallingFormsControlToPopulate = "txtProfileID"
    f.MultipleProfilesToReturn = False
    f.ShowInSelvaTix()
    Me.Cursor = Cursors.Default

  End Sub

    Private Sub ClearForm()
        txtNotes.Text = ""
        txtTitle.Text = ""
    End Sub

    Private Sub UpdateCommitteeMemberRecords()
        'Checks for committeemember update and saves changes to the database
        ' If an existing record is updated, this sub only updates the master record
        ' If a new record is entered, the record is validated, inserted into the table
        ' and the commmitteeID updated.

        Try
            ' EndEdit commits any pending edit in the bound controls before HasChanges is checked.
            ' Without it, the last edit would not count as a change.
            bsCommitteeMember.EndEdit()

            If Me.DsCommitteeMember1.HasChanges Then

                daCommitteeMember.Update(DsCommitteeMember1, "CommitteeMember")

                'Add the committee to the Membershipdata table.  
                Dim myCommitteeMember As New IG_CommitteeMember
                Dim myData As New IG_Data("")
                ' This AffCode belongs to the committee shown in txtCommitteeID. It is used only
                ' to resolve member IDs when txtCommitteeMemberID is empty.
                Dim strAffCode As String = myData.ExecuteScalarCommand("Select AffCode From Committee Where CommitteeID = " & CInt(txtCommitteeID.Text), IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                myData.Dispose()
                ' Runs over every row in table 0, not only the changed ones, so each loaded member
                ' gets its status set again.
                For Each row As DataRow In DsCommitteeMember1.Tables(0).Rows
                    Dim CommitteeMemberID As Integer = 0
                    ' When txtCommitteeMemberID has text, every row gets that same ID. Only an
                    ' empty box makes each row look up its own ID from its ProfileID and
                    ' strAffCode.
                    If txtCommitteeMemberID.Text <> "" Then
                        CommitteeMemberID = CInt(txtCommitteeMemberID.Text)
                    Else
                        CommitteeMemberID = myCommitteeMember.GetCommitteeMemberID(CType(row.Item("ProfileID"), Integer), strAffCode)
                    End If
                    myCommitteeMember.CommitteeMemberID = CommitteeMemberID
                    myCommitteeMember.DateChanged = Date.Now.ToString
                    myCommitteeMember.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ' Active comes from each row, but the inactive date comes from the single
                    ' dtedateInactive control, so every inactive row in one save gets the same
                    ' date.
                    If CType(row.Item("Active"), Boolean) = True Then
                        myCommitteeMember.Active = 1
                        'Put the CommitteeMember into the CommitteeMember Table
                        myCommitteeMember.SetCommitteeMemberAsActive(Nothing, Nothing)
                    Else
                        myCommitteeMember.Active = 0
                        ' A short-date text of "1/1/1900" or an empty string is treated as no
                        ' date, and today's date is used instead.
                        If dtedateInactive.Value.ToShortDateString = "1/1/1900" Or dtedateInactive.Value.ToShortDateString = "" Then
                            myCommitteeMember.DateInactive = Date.Today().ToShortDateString
                        Else
                            myCommitteeMember.DateInactive = dtedateInactive.Value.ToShortDateString
                        End If
                        myCommitteeMember.SetCommitteeMemberAsInactive(Nothing, Nothing)
                    End If
                Next

                'Display a message to the user
                MessageBox.Show("Committee Member Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads so the grid shows what the status calls wrote to the database.
                GetCommitteeMembers()
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs)
    Me.Close()
  End Sub
  ''' <summary>
  ''' Setting "0" raises txtOrgProfileID_TextChanged, which shows the no-organization text without a
  ''' database lookup.
  ''' </summary>
  Private Sub cmdNone_Click(sender As Object, e As EventArgs) Handles cmdNone.Click
    txtOrgProfileID.Text = "0"
  End Sub

  ''' <summary>
  ''' Opens the insert form in the same MDI parent, with the current committee ID filled in.
  ''' </summary>
  Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Dim f As New frmCommitteeMemberInsert
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.txtCommitteeID.Text = txtCommitteeID.Text
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
  End Sub

  Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        ' The dialog result is compared through its ToString text, "Yes".
        If MessageBox.Show("Are you sure you want to save the Committtee Member changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Try
                UpdateCommitteeMemberRecords()
                ' Forms are matched by Name and then cast, so each open frmCommitteeMain reloads
                ' its child records after the save.
                For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                    If frm.Name = "frmCommitteeMain" Then
                        CType(frm, frmCommitteeMain).GetCommitteeChildRecords()
                    End If
                Next
            Catch ex As Exception
                ' Any error from the save or the refresh is logged through IG_Error, with user,
                ' database, form name and stack trace, and then shown to the user.
                Dim IGError As New IG_Error
                'implement the IG_Error object
                IGError.ErrorDate = Date.Now.ToString
                IGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                IGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                IGError.StackTrace = ex.StackTrace
                IGError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    IGError.InnerException = ex.InnerException.ToString
                End If
                IGError.FormName = Me.Name
                IGError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

  End Sub

  Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
    If MessageBox.Show("Are you sure you want to delete the current Committee Member?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
      Dim myCommitteeMember As New IG_CommitteeMember
      ' Deletes by the ID in txtCommitteeMemberID. There is no Try here, so a CInt failure on
      ' empty text escapes the handler.
      myCommitteeMember.CommitteeMemberID = CInt(txtCommitteeMemberID.Text)
      myCommitteeMember.DeleteCommitteeMember()
      'Display a message to the user
      MessageBox.Show("Selected Committee Member Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
      GetCommitteeMembers()

      'update any open instance of Committee Main
      For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
        If frm.Name = "frmCommitteeMain" Then
          CType(frm, frmCommitteeMain).GetCommitteeChildRecords()
        End If
      Next
    End If

  End Sub

  ''' <summary>
  ''' The navigation buttons move bsCommitteeMember, and every bound control follows the new current
  ''' row.
  ''' </summary>
  Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
    Me.bsCommitteeMember.MoveLast()
  End Sub
  Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
    Me.bsCommitteeMember.MoveNext()
  End Sub
  Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
    Me.bsCommitteeMember.MovePrevious()
  End Sub
  Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
    Me.bsCommitteeMember.MoveFirst()
  End Sub
  ''' <summary>
  ''' Zero or empty shows the placeholder text. Any other value looks up the organization name.
  ''' </summary>
  Private Sub txtOrgProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtOrgProfileID.TextChanged
        If txtOrgProfileID.Text = "0" Or txtOrgProfileID.Text = "" Then
            txtOrgname.Text = "No Associated Organization Profile"
        End If
        If txtOrgProfileID.Text <> "" And txtOrgProfileID.Text <> "0" Then GetOrgProfileName()
    End Sub

    ''' <summary>
    ''' Same as cmdProfileLookUp_Click, but the browser writes into txtOrgProfileID, which raises
    ''' its TextChanged lookup.
    ''' </summary>
    Private Sub cmdProfileLookUp2_Click(sender As Object, e As EventArgs) Handles cmdProfileLookUp2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim f As New frmProfilesBrowser
        f.MdiParent = Me.MdiParent
        f.WindowState = FormWindowState.Maximized
        f.CallingFormsName = "frmCommitteeMemberMain"
        f.CallingFormsControlToPopulate = "txtOrgProfileID"
        f.MultipleProfilesToReturn = False
        f.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Variables"
  ''' <summary>
  ''' Holds the boxed Integer IDs that GetCommitteeMembers loads. This class only ever adds to the
  ''' list.
  ''' </summary>
  Dim mary_CommitteeMemberIDs As New ArrayList

  ''' <summary>
  ''' IDs added after Load appear only on the next reload, after a save or delete. Duplicates are
  ''' kept and repeat in the IN list.
  ''' </summary>
  Public Sub AddCommitteeMemberID(CommitteeMemberID As Integer)
    Try
      mary_CommitteeMemberIDs.Add(CommitteeMemberID)
    Catch ex As Exception
      Throw ex
    End Try
  End Sub


#End Region


End Class
