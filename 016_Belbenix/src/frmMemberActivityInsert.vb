' Loads the activity types into the drop-down on Load. On Save it checks the profile number and
' the chosen type, builds a new activity from the form's fields and the current user, and passes
' it to WC_MemberActivityManager.Insert. The form returns OK and closes only after Insert returns.
' Any exception leaves the form open and shows its message. EntityID must be set before Save,
' because it is copied unchanged.
Imports BelreNo

''' <summary>
''' Records one member activity (MemberActivity) for the profile in txtProfileID, under the entity
''' EntityID: the activity type (MemberActivityType), its date and a description. As a dialog it
''' returns OK once saved.
''' </summary>
Public Class frmMemberActivityInsert
    Inherits WC_WindowsForm

    Public Property EntityID As Integer = 0
    Public Property IsDialog As Boolean = False

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        ' The profile box is locked only when the caller filled it before Load. If it was left
        ' blank, the user types the profile number.
        txtProfileID.ReadOnly = txtProfileID.Text.Trim <> ""
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT ActivityTypeID, ActivityType FROM MemberActivityType ORDER BY ActivityType", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddActivityType.DisplayMember = "ActivityType"
        ddActivityType.ValueMember = "ActivityTypeID"
        ' DataSource is assigned last, after the member names, so that SelectedValue yields
        ' ActivityTypeID. If the table is empty, SelectedValue stays Nothing, and Save rejects
        ' that.
        ddActivityType.DataSource = dt
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim iProfileID As Integer = 0
        ' Input such as "abc", "0" or "-5" is refused here: TryParse fails, or the number is below
        ' 1.
        If Not Integer.TryParse(txtProfileID.Text.Trim, iProfileID) OrElse iProfileID < 1 OrElse ddActivityType.SelectedValue Is Nothing Then
            MessageBox.Show("Please enter a profile and choose an activity type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Dim objActivity As New WelviNo.WC_MemberActivity
            objActivity.ProfileID = iProfileID
            objActivity.EntityID = EntityID
            objActivity.ActivityTypeID = CInt(ddActivityType.SelectedValue)
            objActivity.ActivityType = ddActivityType.Text
            ' .Date drops the time of day, so a pick of 3:45 PM is stored as midnight of that day.
            objActivity.ActivityDate = dteActivityDate.Value.Date
            objActivity.Descr = txtDescr.Text
            objActivity.DateCreated = Date.Now
            objActivity.DateChanged = Date.Now
            objActivity.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            Dim objManager As New WC_MemberActivityManager
            objManager.Insert(objActivity)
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
