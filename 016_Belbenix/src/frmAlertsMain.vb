' A Windows form for browsing and editing alert records. Whenever txtSQLText changes, its text
' becomes the select command that fills the "Alerts" table of DsAlerts1 through daAlerts, and the
' bound controls show one row at a time. Each move of the binding position, and each add or remove
' of an affiliation code, reloads lstAffCodes with the codes linked to the alert ID shown in
' txtAlertID. The two reader methods share SqlCommand1 and SqlConnection1, and each one opens the
' connection and closes it in Finally, so they must not run nested. Saving pushes edited rows back
' through daAlerts, while deletes and code changes go through IG_Alert and then refetch.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmAlertsMain
    Inherits WC_WindowsForm


#Region "frmMain_Load"
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup fills the drop-down with every affiliation code once, then loads child codes if an
        ' alert ID is already shown.
        GetSetUp()
    End Sub
#End Region

#Region "frm_Close"
    Private Sub frm_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub
#End Region

#Region "GetSetUp"
    Friend Sub GetSetUp()
        Dim theFormHandler As New FormSetUp
        theFormHandler.ApplyDefaults(Me)
        GetAffCodelist()
        GetAlertsChildRecords()
    End Sub
#End Region

#Region "cmdNext_Click"
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Moving past the last row leaves the position on the last row, because the binding
        ' manager clamps it; the child list is reloaded either way.
        Me.BindingContext(DsAlerts1, "Alerts").Position += 1
        GetAlertsChildRecords()
    End Sub
#End Region

#Region "cmdPrevious_Click"
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Me.BindingContext(DsAlerts1, "Alerts").Position -= 1
        GetAlertsChildRecords()
    End Sub
#End Region

#Region "cmdFirst_Click"
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Me.BindingContext(DsAlerts1, "Alerts").Position = 0
        GetAlertsChildRecords()
    End Sub
#End Region

#Region "cmdLast_Click"
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' With no rows, Count - 1 would be -1, so the move and the child reload are both skipped.
        If DsAlerts1.Tables("Alerts").Rows.Count > 0 Then
            Me.BindingContext(DsAlerts1, "Alerts").Position = DsAlerts1.Tables("Alerts").Rows.Count - 1
            GetAlertsChildRecords()
        End If
    End Sub
#End Region

#Region "txtSQLText_TextChanged"
    ''' <summary>
    ''' Every edit to this text triggers a full refetch, so setting it from code is how the form
    ''' gets its result set.
    ''' </summary>
    Private Sub txtSQLText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSQLText.TextChanged
        Try
            GetAlerts(txtSQLText.Text)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "cmdSave_Click"
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try


            ' The dialog result is compared by its enum name, so only Yes proceeds; No returns
            ' without touching the data.
            If MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning).ToString() = "Yes" Then
                UpdateAlertTable()
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Failures during save are recorded through IG_Error with user, database, stack and
            ' inner exception, then shown to the user instead of being rethrown.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If


            err.FormName = Me.Name
            err.RecordError()


            MessageBox.Show(ex.Message.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
#End Region

#Region "GetAlerts"
    Friend Sub GetAlerts(ByVal sSQLSelectCommand As String)
        Try
            ' Clearing first makes the table hold only this query's rows instead of adding them to
            ' the previous result.
            DsAlerts1.Clear()
            daAlerts.SelectCommand.CommandText = sSQLSelectCommand
            daAlerts.Fill(DsAlerts1, "Alerts")
            ' The refresh follows whatever row the binding now shows; if that leaves txtAlertID
            ' blank, GetAlertsChildRecords returns early.
            GetAlertsChildRecords()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "GetAlertsChildRecords"
    Friend Sub GetAlertsChildRecords()
        ' With no alert in view, the method returns and leaves lstAffCodes as it was.
        If Trim(txtAlertID.Text) = "" Then
            Exit Sub
        End If
        Try
            ' The list is cleared before the query, so a failed read leaves it empty rather than
            ' showing another alert's codes.
            lstAffCodes.Items.Clear()
            SqlCommand1.CommandText = "Select AffCode From AlertAffCodes Where AlertID = @AlertID Order By AffCode ASC"
            SqlCommand1.Parameters.Clear()
            ' The trimmed alert ID is passed as a parameter value and is not joined into the SQL
            ' text.
            SqlCommand1.Parameters.AddWithValue("@AlertID", Trim(txtAlertID.Text))
            SqlConnection1.Open()
            Dim SR As SqlDataReader
            SR = SqlCommand1.ExecuteReader
            While SR.Read()
                lstAffCodes.Items.Add(SR(0).ToString)
            End While
            SR.Close()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If

            err.FormName = Me.Name
            err.RecordError()
            ' Unlike the save handler, this shows the full text of the base exception.
            MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Parameters are cleared so the shared command carries no @AlertID into its next use.
            ' The connection is closed only if it is open, because Open itself may have failed.
            SqlCommand1.Parameters.Clear()
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
#End Region

#Region "GetAffCodelist"
    Friend Sub GetAffCodelist()
        Try
            ' Items are appended without clearing, so each code appears once only while this runs
            ' just once, as it does from GetSetUp.
            SqlCommand1.CommandText = "Select AffCode From Affiliation Order By AffCode ASC"
            SqlConnection1.Open()
            Dim SR As SqlDataReader
            SR = SqlCommand1.ExecuteReader
            While SR.Read()
                ddAffCodes.Items.Add(SR(0).ToString)
            End While
            SR.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
#End Region

#Region "UpdateAlertTable"
    Friend Sub UpdateAlertTable()
        Dim iRecordsUpdated As Integer = 0


        Try
            ' Need to call EndCurrentEdit to force the input
            ' into the Binding to Dataset

            Me.BindingContext(DsAlerts1, "Alerts").EndCurrentEdit() ' Takes the value from the text box and inserts in the DataBinding

            ' GetChanges returns Nothing when there are no pending changes, hence the HasChanges
            ' check before counting.
            If DsAlerts1.HasChanges() Then
                iRecordsUpdated = DsAlerts1.Tables("Alerts").GetChanges().Rows.Count
            End If
            ' Update sends the table's pending inserts, updates and deletes through the adapter's
            ' commands; the confirmation below appears even when nothing changed.
            daAlerts.Update(DsAlerts1, "Alerts")

            MessageBox.Show("Alert Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "cmdNew_Click"
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        ' The insert form opens maximized as a child of the same MDI parent; the wait cursor
        ' covers only its creation and display.
        Dim [of] As New frmAlertsInsert
        [of].MdiParent = Me.MdiParent

        [of].WindowState = FormWindowState.Maximized
        [of].ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "cmdLookup_Click"
    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Dim [of] As New frmAlertsBrowser
        [of].MdiParent = Me.ParentForm

        [of].WindowState = FormWindowState.Maximized
        [of].ShowInSelvaTix()
    End Sub
#End Region

#Region "cmdDelete_Click"
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to delete this Alert?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            Dim oAlerts As New IG_Alert
            ' CInt throws on a blank or non-numeric ID, and with no Try here the exception leaves
            ' the handler.
            oAlerts.AlertID = CInt(txtAlertID.Text)
            MessageBox.Show(oAlerts.DeleteAlert(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Refetching with the same select drops the deleted alert and rebinds from the new
            ' result.
            GetAlerts(txtSQLText.Text)

        End If
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "txtOpen_TextChanged"
    Private Sub txtOpen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpen.TextChanged
        ' txtOpen carries the bound Open flag as text; only the exact string "True" selects Open,
        ' and anything else, including empty, selects Closed.
        If txtOpen.Text = "True" Then
            rdoOpen.Checked = True
            rdoClosed.Checked = False
        Else
            rdoOpen.Checked = False
            rdoClosed.Checked = True
        End If
    End Sub
#End Region

#Region "rdoOpen_CheckedChanged"
    Private Sub rdoOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOpen.CheckedChanged
        ' Writing txtOpen here raises txtOpen_TextChanged, which sets both radios to matching
        ' values; the second round writes the same text, so the exchange settles after one pass.
        If rdoOpen.Checked = True Then
            txtOpen.Text = "True"

        Else
            txtOpen.Text = "False"
        End If
    End Sub
#End Region

#Region "rdoClosed_CheckedChanged"
    Private Sub rdoClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClosed.CheckedChanged
        If rdoClosed.Checked = True Then
            txtOpen.Text = "False"

        Else
            txtOpen.Text = "True"
        End If
    End Sub
#End Region

#Region "cmdAdd_Click"
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' An empty drop-down ends quietly, with no call and no message.
            If ddAffCodes.Text = "" Then
                Exit Sub
            End If
            Dim oAlerts As New IG_Alert
            oAlerts.AlertID = CInt(txtAlertID.Text)
            oAlerts.AffCode = ddAffCodes.Text

            ' The message returned by IG_Alert is shown as is, and the list is then reloaded so it
            ' reflects the stored links.
            MessageBox.Show(oAlerts.AddAffiliationToAlert(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetAlertsChildRecords()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "cmdRemove_Click"
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            ' With no code selected in the list, nothing is removed.
            If lstAffCodes.SelectedIndex < 0 Then
                Exit Sub
            End If
            Dim oAlerts As New IG_Alert
            oAlerts.AlertID = CInt(txtAlertID.Text)
            oAlerts.AffCode = lstAffCodes.Items(lstAffCodes.SelectedIndex).ToString()
            MessageBox.Show(oAlerts.RemoveAffiliationFromAlert(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetAlertsChildRecords()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region
End Class
