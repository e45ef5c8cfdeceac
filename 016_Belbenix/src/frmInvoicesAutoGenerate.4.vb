' Wires the invoice auto-generation form's menus, a test button and two link labels to billing
' actions. Most menu items pass straight to helper methods of the same class. The others act on
' the rows selected in dgInvoicesToCreate, either sending them to the internal service to create
' invoices or passing their profile IDs to the mailer form. The link labels open batch reports
' keyed by the batch number in txtCreationBatchNum.
Imports Xceed.Grid
Imports BelreNo

Partial Public Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        GetManualBillingReport()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        RemoveAllBillManuallyItems()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ViewAllBillManuallyProfiles()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        GetSelectedBillingItemsReport()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Selects every data row in the grid so that later actions on selected rows take in all of
        ' them.
        Dim dr As Xceed.Grid.DataRow
        For Each dr In Me.dgInvoicesToCreate.DataRows
            dr.IsSelected = True
        Next
    End Sub

    Private Sub cmdtest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdtest.Click
        Try
            Dim dsExList As dsBillingsAndProfiles
            dsExList = New dsBillingsAndProfiles
            Dim dr As Xceed.Grid.DataRow
            ' Each selected grid row is matched to the row at the same index in
            ' DsBillingsAndProfiles1. This depends on the grid keeping the same row order as the
            ' bound table.
            For Each dr In Me.dgInvoicesToCreate.DataRows
                If dr.IsSelected Then
                    dsExList.Tables(0).ImportRow(DsBillingsAndProfiles1.Tables(0).Rows(dr.Index))
                End If
            Next

            ' The service creates the invoices and returns a string, which is shown as the message
            ' text. The anchor month is read from the first two characters of the dropdown text
            ' after trimming, so text beginning "3 " gives 3. CInt throws if that text or the
            ' apply year is not numeric.
            System.Windows.Forms.MessageBox.Show(WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateInvoices("evrator_request", dsExList, _
                 WC_ApplicationManager.ApplicationInstance.LicKey, _
                 WC_ApplicationManager.ApplicationInstance.InitialCatalog, _
                 Me.txtEmail.Text, _
                 WC_ApplicationManager.ApplicationInstance.WC_Username, _
                 WC_ApplicationManager.ApplicationInstance.ConnectionString, _
                 Me.txtCreationBatchNum.Text, _
                 Me.dteInvoiceDatePicker.Value, _
                CInt(Strings.Left(Me.ddAnchorMonth.Text, 2).Trim), _
                CInt(Me.txtApplyYear.Text), _
                Me.txtMemo.Text, chkIncludeManual.Checked), "Message", _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Information)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim openmail As New frmMailer
            Dim dr As Xceed.Grid.DataRow
            Dim selected As Integer = 0
            ' Adds each selected row's ProfileID, as text, to the mailer's recipient list and
            ' counts the selections.
            For Each dr In Me.dgInvoicesToCreate.DataRows
                If dr.IsSelected Then
                    selected += 1
                    openmail.lstTOProfileIDs.Items.Add(CType(dr.Cells("ProfileID").Value, Object).ToString)
                End If
            Next
            ' With no selection the mailer is dropped and the cursor is reset here, because Exit
            ' Sub skips the reset at the end.
            If selected = 0 Then
                System.Windows.Forms.MessageBox.Show("There are no Selected Profiles", "Message", _
                       System.Windows.Forms.MessageBoxButtons.OK, _
                       System.Windows.Forms.MessageBoxIcon.Information)
                openmail = Nothing
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            openmail.MdiParent = Me.MdiParent
            openmail.WindowState = System.Windows.Forms.FormWindowState.Maximized

            ' SelectedIndex starts at -1 when nothing is selected, so adding one would select the
            ' first profile ID.
            openmail.lstTOProfileIDs.SelectedIndex = openmail.lstTOProfileIDs.SelectedIndex + 1
            openmail.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim p As New ArrayList
        Dim reportpath As String = "\Reports\Revenue_InvoiceCreationLogByBatch.rpt"
        ' Each report parameter is an array holding a name, an empty string and the value. Here
        ' the value is the current batch number text.
        p.Add(New Object() {"Batch Number", "", Me.txtCreationBatchNum.Text})
        WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(reportpath, p)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim p As New ArrayList
        Dim reportpath As String = "\Reports\Revenue_InvoicesBatchCreationParam.rpt"
        ' Uses the same parameter shape as the log report, with the batch number under "Batch".
        p.Add(New Object() {"Batch", "", Me.txtCreationBatchNum.Text})
        WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(reportpath, p)
        Me.Cursor = Cursors.Default
    End Sub


End Class
