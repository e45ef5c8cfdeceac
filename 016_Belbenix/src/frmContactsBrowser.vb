' Searches Contact rows between two dates, optionally narrowed by subject text, and lists them
' newest first in a grid that allows several rows to be selected. The selected rows open in
' frmContactsMain, which is handed a query text listing their IDs. The search binds a DataTable to
' the grid, and cmdOpen reads ContactId back through each row's DataRowView, so a search has to
' run before anything can be opened.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Finds contact records (Contact) by contact date and subject, and opens the ones chosen in the
''' contact screen (frmContactsMain).
''' </summary>
Public Class frmContactsBrowser
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        ' Lets several contacts be chosen and opened together in one frmContactsMain.
        dgContacts.MultiSelect = True
        ' Only the start date gets a default, one month back; the end date keeps whatever value
        ' the control already has.
        dteStartDate.Value = Date.Today.AddMonths(-1)
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As New DataTable
            ' The upper bound is the day after @EndDate, exclusive, so an end date of the 10th
            ' admits every time on the 10th. An empty subject switches the LIKE filter off, and
            ' the LEFT JOIN keeps contacts that have no Profile, with ASF empty.
            Using da As New SqlDataAdapter("SELECT Contact.ContactId, Contact.ContactDate, Profile.ASF, Contact.Subject, Contact.ContactType, Contact.TalkedWith, Contact.Contactee " & _
                                           "FROM Contact LEFT OUTER JOIN Profile ON Contact.ProfileId = Profile.ProfileID " & _
                                           "WHERE Contact.ContactDate >= @StartDate AND Contact.ContactDate < DATEADD(day, 1, @EndDate) AND (@Subject = '' OR Contact.Subject LIKE '%' + @Subject + '%') ORDER BY Contact.ContactDate DESC", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                ' Taking .Date drops the picker's time of day, so both bounds fall on whole days.
                da.SelectCommand.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
                da.SelectCommand.Parameters.AddWithValue("@EndDate", dteEndDate.Value.Date)
                da.SelectCommand.Parameters.AddWithValue("@Subject", txtSubject.Text.Trim)
                da.Fill(dt)
            End Using
            dgContacts.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Restores the cursor whether the query succeeded or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim lstIDs As New List(Of String)
        For Each gridRow As DataGridViewRow In dgContacts.SelectedRows
            Dim drv As DataRowView = TryCast(gridRow.DataBoundItem, DataRowView)
            ' Rows without a DataRowView are skipped. Passing the ID through CInt means only
            ' digits reach the query text built below.
            If drv IsNot Nothing Then lstIDs.Add(CInt(drv("ContactId")).ToString)
        Next
        If lstIDs.Count = 0 Then
            MessageBox.Show("Please select at least 1 contact.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm As New frmContactsMain
        ' frmContactsMain takes its query as text, so the IDs are inlined, for example "... in
        ' (12, 57)".
        frm.txtSQLText.Text = "Select * From Contact Where ContactID in (" & String.Join(", ", lstIDs) & ")"
        frm.MdiParent = Me.MdiParent
        frm.WindowState = FormWindowState.Maximized
        frm.ShowInSelvaTix()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
