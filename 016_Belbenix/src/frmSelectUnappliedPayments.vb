' Lets the user list unposted unapplied payments whose payment date falls in a chosen date range,
' then hand the selected ones to a posting form. Preview builds a SELECT from the date pickers and
' refills the grid's dataset through the data adapter. Select reads the highlighted grid rows,
' joins their payment IDs into a comma list and opens frmPostUnappliedPayments with that list and
' a matching query. Both actions share the same WHERE clause builder, and both log failures
' through IG_Error before showing the message.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmSelectUnappliedPayments
    Inherits WC_WindowsForm


    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shared form defaults are applied once, when the form first loads.
        Dim objFormSetUp As New FormSetUp
        objFormSetUp.ApplyDefaults(Me)

    End Sub
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The search runs only when a WHERE clause is produced, so the grid is never filled with
        ' an unfiltered query.
        If GetWhereClause() = "" Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        Else

            GetPayments()
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub frmProfilesBrowser_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Disposing on Closed releases the form and its data components as soon as the window is
        ' shut.
        Me.Dispose()

    End Sub
    Friend Sub GetPayments()
        Try
            ' The table is cleared first because Fill adds rows to an existing table, so results
            ' from an earlier range would otherwise remain in the grid.
            DsProfilesAndUnappliedPayments1.Tables("UnappliedPayments").Clear()
            daProfilesAndUnappliedPayments.SelectCommand.CommandText = GetPaymentSQLText()
            daProfilesAndUnappliedPayments.Fill(DsProfilesAndUnappliedPayments1)
        Catch ex As Exception


            ' Failures are recorded with the user, database, stack trace and form name, and then
            ' shown. The exception is not rethrown, so the form stays open.
            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If GetWhereClause() = "" Then
                MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim strPaymentIDs As String = ""
            Dim longRow As Integer = 0
            Dim longPaymentCounter As Integer = 0
            Dim longSelectedPayments As Integer = 0
            ' Walks every row of the first table in the grid's bound DataSet. The DataSource must
            ' be a DataSet, which GetPayments fills, or the cast throws and the catch logs the
            ' error.
            While longRow < DirectCast(dgResults.DataSource, DataSet).Tables(0).Rows.Count

                If dgResults.IsSelected(longRow) Then
                    longSelectedPayments = longSelectedPayments + 1
                    If longSelectedPayments = 1 Then
                        ' Column 1 holds the payment ID. For example, if rows 0 and 3 are selected
                        ' with IDs 12 and 15, the first gives "12" and the second makes it
                        ' "12,15".
                        strPaymentIDs = dgResults.Item(longRow, 1).ToString
                    Else
                        strPaymentIDs = strPaymentIDs & "," & dgResults.Item(longRow, 1).ToString
                    End If
                    longPaymentCounter += 1

                End If
                longRow = longRow + 1

            End While
            ' Without any selected row the ID list would be empty and the IN clause invalid, so
            ' posting is refused.
            If longSelectedPayments = 0 Then
                MessageBox.Show("Please select at least 1 Payment to Post", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim frm As New frmPostUnappliedPayments
            frm.MdiParent = Me.MdiParent
            frm.WindowState = FormWindowState.Maximized
            ' The posting form gets a query limited to exactly the selected IDs, with the Profile
            ' join supplying ASF.
            frm.txtSQL.Text = "Select UnappliedPayments.*, ASF From UnappliedPayments Inner Join Profile ON UnappliedPayments.ProfileID = Profile.ProfileID Where UnappliedPayments.UnappliedPaymentID in (" & strPaymentIDs & ")"
            frm.txtPaymentIDs.Text = strPaymentIDs
            frm.ShowInSelvaTix()
            Me.Cursor = Cursors.Default

        Catch ex As Exception


            Dim er As New IG_Error
            er.ErrorDate = DateTime.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString
            er.FormName = Me.Name
            er.RecordError()
            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Displays the generated preview SQL so the query can be inspected.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MessageBox.Show(GetPaymentSQLText())

    End Sub

    Private Function GetFromTableClause() As String
        Return " UnappliedPayments Inner Join Profile ON UnappliedPayments.ProfileID = Profile.ProfileID"

    End Function
    Private Function GetWhereClause() As String
        Return GetInvoiceWhereClause()

    End Function
    Private Function GetPaymentSQLText() As String
        ' The WHERE clause is appended after the join, so its column names resolve against both
        ' tables.
        Return "Select UnappliedPayments.*, ASF From UnappliedPayments Inner Join Profile ON UnappliedPayments.ProfileID = Profile.ProfileID " & GetWhereClause()

    End Function

    Private Function GetInvoiceWhereClause() As String
        ' The end date is made inclusive by comparing against the next day. For example, a range
        ' from 1/3 to 1/5 keeps payments dated before midnight starting 1/6. The dates are
        ' formatted with the machine's short date format.
        Return " Where (Posted = 0 AND PaymentDate >= '" & dteStartDate.Value.ToShortDateString & "' AND PaymentDate < DATEADD(day, 1, '" & dteEndDate.Value.ToShortDateString & "'))"

    End Function

End Class
