' Loads the activity types, then fetches the activity numbered ActivityID and fills the form from
' it. Save writes the edited type, date, description and change stamp back into that same object
' and passes it to Update. Fields the form never shows, such as EntityID and DateCreated,
' therefore reach Update exactly as they were loaded. Any failure during Load disables Save.
' ActivityID must be set before Load.
Imports BelreNo

''' <summary>
''' Edits one member activity (ActivityID): its type, date and description, saved through
''' WC_MemberActivityManager. As a dialog it returns OK once saved.
''' </summary>
Public Class frmMemberActivityMain
    Inherits WC_WindowsForm

    Public Property ActivityID As Integer = 0
    ''' <summary>
    ''' Stays Nothing until Load finds the activity. Save checks for Nothing before touching it.
    ''' </summary>
    Private mobj_Activity As WelviNo.WC_MemberActivity = Nothing

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtActivityID.ReadOnly = True
        txtProfileID.ReadOnly = True
        Try
            Dim dt As New DataTable
            Using da As New SqlClient.SqlDataAdapter("SELECT ActivityTypeID, ActivityType FROM MemberActivityType ORDER BY ActivityType", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.Fill(dt)
            End Using
            ddActivityType.DisplayMember = "ActivityType"
            ddActivityType.ValueMember = "ActivityTypeID"
            ddActivityType.DataSource = dt
            Dim objManager As New WC_MemberActivityManager
            ' The list call is given just this one ID. FirstOrDefault returns Nothing when no row
            ' comes back, and the next line turns that into the error shown below.
            mobj_Activity = objManager.GetMemberActivityList(New List(Of Integer) From {ActivityID}).FirstOrDefault
            If mobj_Activity Is Nothing Then Throw New Exception("Member activity " & ActivityID.ToString & " was not found.")
            txtActivityID.Text = mobj_Activity.ActivityID.ToString
            txtProfileID.Text = mobj_Activity.ProfileID.ToString
            ' This picks the matching row only because DataSource was bound above.
            ddActivityType.SelectedValue = mobj_Activity.ActivityTypeID
            ' An unset date equal to Date.MinValue is skipped. It lies below the picker's minimum
            ' date, and assigning it would throw.
            If mobj_Activity.ActivityDate > Date.MinValue Then dteActivityDate.Value = mobj_Activity.ActivityDate
            txtDescr.Text = mobj_Activity.Descr
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cmdSave.Enabled = False
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Exits silently when Load failed or no type is chosen.
        If mobj_Activity Is Nothing OrElse ddActivityType.SelectedValue Is Nothing Then Exit Sub
        Try
            mobj_Activity.ActivityTypeID = CInt(ddActivityType.SelectedValue)
            mobj_Activity.ActivityType = ddActivityType.Text
            mobj_Activity.ActivityDate = dteActivityDate.Value.Date
            mobj_Activity.Descr = txtDescr.Text
            mobj_Activity.DateChanged = Date.Now
            mobj_Activity.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            Dim objManager As New WC_MemberActivityManager
            objManager.Update(mobj_Activity)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
