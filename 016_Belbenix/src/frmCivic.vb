' Lets the user pick profiles and request a civic data update for them, with a completion email
' sent to an address. Select opens the profile browser as a lookup dialog and passes the chosen
' IDs to addProfileIds, which stores them, lists their display names and enables Update only when
' rows were found. Update sends the email text and the stored IDs to the API client. Both handlers
' record any exception through IG_Error and show its message.
Imports BelreNo
Imports SyvaLio.Civic

Public Class frmCivic
    Private _profileIDs As New List(Of Integer)
    Private _apiClient = New CivicClient


    Private Sub frmCivic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim setUp As New FormSetUp
        setUp.ApplyDefaults(Me)
        ' Prefills the address for the completion email; the user may edit it before updating.
        txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email
    End Sub


    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

        Try
            Dim frmProfileList As New frmProfilesBrowser
            frmProfileList.IsLookUpForm = True

            If frmProfileList.ShowDialog = DialogResult.OK Then

                Dim profileIDs As New List(Of Integer)
                profileIDs.AddRange(frmProfileList.ReturnProfileIDs.ToArray)
                addProfileIds(profileIDs)

            End If

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name

            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    Public Sub addProfileIds(profileIds As List(Of Integer))

        ' Clearing first makes each selection replace the previous one rather than add to it.
        _profileIDs.Clear()

        For Each profileId In profileIds
            _profileIDs.Add(profileId)
        Next

        Dim dv As New DataTable
        ' With no IDs no query runs, dv stays empty, and the row check below disables Update.
        If _profileIDs.Count > 0 Then

            Dim DB As IG_Data = New IG_Data("")
            ' Each row yields one display string, e.g. ReportName "Annual" with ProfileID 12
            ' becomes "Annual (12)".
            Dim sql As String = "Select ReportName + ' (' + cast(ProfileID as nvarchar(50)) + ')'  From Profile Where ProfileID in (" + DB.ConvertArraylistToCommaSeperatedString(New ArrayList(_profileIDs)) & ")"
            Dim dap As SqlClient.SqlDataAdapter = DB.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing)
            dap.Fill(dv)

            lstProfiles.Items.Clear()
            For Each drow As DataRow In dv.Rows
                lstProfiles.Items.Add(drow.Item(0).ToString)
            Next

        End If

        ' Depends on rows found, not IDs passed, so IDs with no matching Profile row leave Update
        ' disabled.
        If dv.Rows.Count > 0 Then
            btnUpdate.Enabled = True
        Else
            btnUpdate.Enabled = False
        End If

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try
            ' Sends every stored ID, including any that matched no Profile row.
            _apiClient.UpdateCivicData(txtEmail.Text, _profileIDs)
            MessageBox.Show("An email will be sent to " + txtEmail.Text + " when the update has completed.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name

            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
