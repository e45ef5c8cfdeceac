' Lists unposted payments whose date falls in a chosen range, lets the user pick rows, and hands
' the picked payment header IDs to a posting form. Preview calls GetPayments, which refills the
' shared dataset DsProfilesAndPayments1 through daProfilesAndPayments using the SQL from
' GetPaymentSQLText and GetWhereClause. Select then reads the grid's bound dataset, so a preview
' must have loaded rows before a selection can be posted. Both paths log any exception through
' IG_Error and then show it to the user.
Imports BelreNo

Public Class frmSelectPayments
    Inherits WC_WindowsForm
    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fSetup As New FormSetUp()
        fSetup.ApplyDefaults(Me)
    End Sub
    ''' <summary>
    ''' The wait cursor is set before the query runs and reset on both branches, so the form never
    ''' stays busy after a preview.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Me.Cursor = Cursors.WaitCursor
        If GetWhereClause() = "" Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
        Else
            GetPayments()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub frmProfilesBrowser_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Friend Sub GetPayments()
        Try
            DsProfilesAndPayments1.Tables(0).Clear()
            daProfilesAndPayments.SelectCommand.CommandText = GetPaymentSQLText()
            daProfilesAndPayments.SelectCommand.Parameters.Clear()
            ' Only the date part is sent. The where clause compares against the day after
            ' @EndDate, so the whole end day is included: with a start of 1 March and an end of 3
            ' March, rows from 1 March 00:00 up to just before 4 March 00:00 match.
            daProfilesAndPayments.SelectCommand.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
            daProfilesAndPayments.SelectCommand.Parameters.AddWithValue("@EndDate", dteEndDate.Value.Date)
            daProfilesAndPayments.Fill(DsProfilesAndPayments1)
        Catch ex As Exception
            Dim eEX As New IG_Error
            eEX.ErrorDate = Date.Now.ToString
            eEX.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eEX.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eEX.StackTrace = ex.StackTrace
            eEX.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                eEX.InnerException = ex.InnerException.ToString()
            End If
            eEX.FormName = Name
            eEX.RecordError()
            MessageBox.Show(ex.Message + vbCr + vbCr + ex.GetBaseException().ToString(), "Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If GetWhereClause() = "" Then
                MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim gridKeys As String = ""
            Dim rowcount As Integer = 0
            Dim cellcount As Integer = 0
            Dim selectedCount As Integer = 0
            ' Loops over every row of table 0 in the grid's bound DataSet and reads the grid row
            ' at the same index, so this assumes the grid rows line up with the table rows.
            While rowcount < CType(dgResults.DataSource, DataSet).Tables(0).Rows.Count()
                If dgResults.DataRows(rowcount).IsSelected Then
                    selectedCount += 1
                    ' The first selected ID goes in without a comma and each later one is prefixed
                    ' with one. For example, selecting IDs 12 and 15 gives "12,15", which then
                    ' fills the IN list below.
                    If selectedCount = 1 Then
                        gridKeys = CType(dgResults.DataRows(rowcount), Xceed.Grid.CellRow).Cells("PaymentHeaderID").Value.ToString()
                    Else
                        gridKeys = gridKeys & "," & CType(dgResults.DataRows(rowcount), Xceed.Grid.CellRow).Cells("PaymentHeaderID").Value.ToString()
                    End If
                    cellcount = cellcount + 1
                End If
                rowcount += 1
            End While
            If selectedCount = 0 Then
                MessageBox.Show("Please select at least 1 Payment to Post", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The posting form opens as a maximized child of the same MDI parent. It receives both
            ' a query limited to the chosen IDs and the bare ID list.
            Dim frmpost As New frmPostPayments
            frmpost.MdiParent = Me.MdiParent
            frmpost.WindowState = FormWindowState.Maximized
            frmpost.txtSQL.Text = "Select Profile.ASF, PaymentTypes.PaymentType, PaymentHeader.* from PaymentHeader Inner Join Profile ON PaymentHeader.profileID = profile.ProfileID Left Outer Join paymentTypes on PaymentHeader.PaymentTypeID = PaymentTypes.PaymentTypeID Where PaymentHeader.PaymentHeaderID in (" + gridKeys + ")"
            frmpost.txtPaymentHeaderIDs.Text = gridKeys
            frmpost.ShowInSelvaTix()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Dim eEX As New IG_Error
            eEX.ErrorDate = Date.Now.ToString
            eEX.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eEX.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eEX.StackTrace = ex.StackTrace
            eEX.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                eEX.InnerException = ex.InnerException.ToString()
            End If
            eEX.FormName = Name
            eEX.RecordError()
            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException().ToString(), "Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MessageBox.Show(GetPaymentSQLText)
    End Sub

    Private Function GetWhereClause() As String
        ' Posted = 0 keeps the result to unposted payments. The two parameters are supplied by
        ' GetPayments.
        Return " Where (Posted = 0 AND PaymentDate >= @StartDate AND PaymentDate < DATEADD(day, 1, @EndDate))"
    End Function
    Private Function GetPaymentSQLText() As String
        GetPaymentSQLText = "Select Profile.ASF, PaymentTypes.PaymentType, PaymentHeader.* from PaymentHeader Inner Join Profile ON PaymentHeader.profileID = profile.ProfileID Left Outer Join paymentTypes on PaymentHeader.PaymentTypeID = PaymentTypes.PaymentTypeID " + GetWhereClause()
    End Function
End Class
