' Lists the payment headers named by the query text in txtSQL and posts those whose IDs are listed
' in txtPaymentHeaderIDs. Load reads txtSQL, so the caller must fill both boxes before the form
' loads. For each ID, Post fills a fresh IG_PaymentHeader with the posted flag, date, user and
' batch. Each header is saved through PostPaymentHeader on one shared connection and transaction,
' and the commit comes only after all of them succeed.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Posts the payments chosen on the select screen: txtSQL (set by that screen) lists them, txtPaymentHeaderIDs holds
''' their IDs. Post marks each one posted with the date, user and posting batch number, all in one
''' transaction.
''' </summary>
Public Class frmPostPayments
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtSQL.ReadOnly = True
        txtPaymentHeaderIDs.ReadOnly = True
        Dim objBatch As New IG_Batch
        ' Suggests the current year's batch number; the box stays editable, and Post refuses a
        ' blank value.
        txtBatchNumber.Text = objBatch.GetBatchNumber(Date.Now.Year)
        Try
            Dim dt As New DataTable
            ' Blank query text leaves the grid bound to an empty table.
            If txtSQL.Text.Trim <> "" Then
                Using da As New SqlDataAdapter(txtSQL.Text, WC_ApplicationManager.ApplicationInstance.ConnectionString)
                    da.Fill(dt)
                End Using
            End If
            dgItems.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdPost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPost.Click
        If txtPaymentHeaderIDs.Text.Trim = "" Then Exit Sub
        If txtBatchNumber.Text.Trim = "" Then
            MessageBox.Show("Please enter a posting batch number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to post these payments?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction
            Try
                ' Blank entries are skipped: "3,,8," posts 3 and 8. A non-numeric entry makes CInt
                ' throw and rolls back every header in the run.
                For Each sID As String In txtPaymentHeaderIDs.Text.Split(","c)
                    If sID.Trim = "" Then Continue For
                    Dim iID As Integer = CInt(sID.Trim)
                    Dim obj As New IG_PaymentHeader
                    obj.PaymentHeaderID = iID
                    obj.Posted = 1
                    ' The date is passed as a short date string in the current culture's format,
                    ' with the time dropped.
                    obj.DatePosted = dtePostDate.Value.ToShortDateString
                    obj.PostedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    obj.BatchPosting = txtBatchNumber.Text.Trim
                    obj.PostPaymentHeader(cn, tran)
                Next
                tran.Commit()
                MessageBox.Show("The payments have been posted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Catch ex As Exception
                ' Headers posted earlier in this run are undone; the form stays open for another
                ' try.
                tran.Rollback()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Using
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
