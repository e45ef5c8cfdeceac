' A Windows form for entering a new committee record. On load it applies the default form setup
' and fills the committee type, assigned-user and affiliation drop-downs from the database, plus a
' state list. It then preselects the first entry of each of those three lists. Saving asks for
' confirmation, copies the controls into an IG_Committee object, calls its insert and then empties
' the free-text fields. The three loaders share one command and one connection, so each must close
' the connection before the next one opens it.
Imports BelreNo
Imports ElsaRo
Imports TeltaTia.DTO.DMS.BusinessObjects

Public Class frmCommitteeInsert
    Inherits WC_WindowsForm

    Private Sub frmCommitteeInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.GetSetUp()
    End Sub

    Private Sub frmCommitteeInsert_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub GetSetUp()

        Dim u As New FormSetUp
        u.ApplyDefaults(Me)


        ' These run one after another, each reusing SqlCommand1 and SqlConnection1, and rely on
        ' the previous loader's Finally block having closed the connection.
        Me.GetCommitteeTypes()
        Me.GetUsers()
        Me.GetAffiliationCodes()

        Dim s As New CALLANIXStateList
        s.PopulateDropDownListWithStates(Me.ddState)
        s = Nothing

        ' Setting index 0 only when items exist avoids an out-of-range error when a query returns
        ' no rows; ddState is not preselected here.
        If Me.ddCommitteeType.Items.Count > 0 Then
            Me.ddCommitteeType.SelectedIndex = 0
        End If

        If Me.ddAffCode.Items.Count > 0 Then
            Me.ddAffCode.SelectedIndex = 0
        End If

        If Me.ddAssignedTo.Items.Count > 0 Then
            Me.ddAssignedTo.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim YesNo As String
        ' MessageBox.Show returns a DialogResult, and ToString gives its name, so the test below
        ' compares against the text "Yes"; answering No leaves the form unchanged.
        YesNo = MessageBox.Show("Are you sure you want to save this data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString

        If YesNo = "Yes" Then

            Dim committee As New IG_Committee

            ' Check box states are stored as 1 or 0 flags rather than as Boolean values.
            If Me.chkActive.Checked = True Then
                committee.Active = 1
            Else
                committee.Active = 0
            End If

            ' Drop-down values are taken from Text, so the stored value is whatever the box
            ' currently displays.
            committee.AffCode = Me.ddAffCode.Text
            committee.AssignedTo = Me.ddAssignedTo.Text
            committee.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            committee.CommitteeType = Me.ddCommitteeType.Text
            ' Each timestamp comes from its own Date.Now call and is stored as a string in the
            ' current culture's format, as are the start and end dates below.
            committee.DateChanged = Date.Now.ToString
            committee.DateCreated = Date.Now.ToString
            committee.Descr = Me.txtDescr.Text
            committee.EndDate = Me.dteEndDate.Value.ToString

            If Me.chkPublic.Checked = True Then
                committee.IsPublic = 1
            Else
                committee.IsPublic = 0
            End If

            committee.Name = Me.txtName.Text
            committee.Notes = Me.txtNotes.Text

            If Me.chkOnGoing.Checked = True Then
                committee.OnGoing = 1
            Else
                committee.OnGoing = 0
            End If

            committee.StartDate = Me.dteStartDate.Value.ToString

            committee.Address1 = Me.txtAddress1.Text
            committee.Address2 = Me.txtAddress2.Text
            committee.City = Me.txtCity.Text
            committee.State = Me.ddState.Text
            committee.Zip = Me.txtZip.Text
            committee.ZipExt = Me.txtZipExt.Text

            ' If the insert throws, the confirmation message and the clearing are both skipped, so
            ' the entered data stays on the form.
            committee.InsertCommittee()

            MessageBox.Show("Committee Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.ClearForm()

        End If

    End Sub

    ''' <summary>
    ''' Only the free-text fields are emptied; drop-down selections, check boxes and date pickers
    ''' keep their last values for the next entry.
    ''' </summary>
    Private Sub ClearForm()

        Me.txtName.Text = ""
        Me.txtDescr.Text = ""
        Me.txtNotes.Text = ""
        Me.txtAddress1.Text = ""
        Me.txtAddress2.Text = ""
        Me.txtCity.Text = ""
        Me.txtZip.Text = ""
        Me.txtZipExt.Text = ""

    End Sub

    Private Sub GetCommitteeTypes()

        Try
            Me.SqlCommand1.CommandText = "Select CommitteeType From CommitteeType Order By CommitteeType ASC"
            Me.SqlConnection1.Open()
            ' On success the reader is closed explicitly; on an exception, the Finally block still
            ' closes the connection.
            Dim myReader As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader()
            While myReader.Read
                Me.ddCommitteeType.Items.Add(myReader("CommitteeType").ToString)
            End While
            myReader.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub GetUsers()

        Try
            Me.SqlCommand1.CommandText = "Select Username From Users Order BY Username ASC"
            Me.SqlConnection1.Open()
            Dim myReader As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader()
            While myReader.Read
                ' The query selects Username but the reader is indexed with "UserName". The name
                ' lookup falls back to a case-insensitive match, so this still finds the column.
                Me.ddAssignedTo.Items.Add(myReader("UserName").ToString)
            End While
            myReader.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub GetAffiliationCodes()

        Try
            ' MEMBER and ALL are excluded here, so neither can be chosen as a committee's
            ' affiliation.
            Me.SqlCommand1.CommandText = "Select AffCode From Affiliation Where AffCode NOT in ('MEMBER', 'ALL') Order By AffCode ASC"
            Me.SqlConnection1.Open()
            Dim myReader As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader()
            While myReader.Read
                Me.ddAffCode.Items.Add(myReader("AffCode").ToString)
            End While
            myReader.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Sub

End Class
