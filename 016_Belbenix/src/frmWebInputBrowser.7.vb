' These handlers serve the context-menu commands of the web input form, and each acts on the rows
' selected in dgWebInputView. The email command finds the email, name and company columns by their
' header text and fills the recipient grid of a new frmMailer with the selected rows. The four
' status commands ask for confirmation, pass each selected row's ResponseID to an IG_WebInput
' method, then call GetWebInput and GetWebInputView once. Each handler shows a wait cursor while
' it runs. Any exception is logged through IG_Error and its message shown before the cursor is
' restored.
Imports BelreNo
Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Builds a mailer recipient list from the selected grid rows, using whichever source columns
    ''' it can find by name.
    ''' </summary>
    Private Sub MenuItem17_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem17.Click
        'sends email to
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim myColumn As System.Data.DataColumn
            Dim EmailColumn As String = ""
            Dim FirstNameColumn As String = ""
            Dim CompanyColumn As String = ""

            ' The grid's DataSource must be a DataTable, or the cast throws and the Catch block
            ' handles it. Headers are upper-cased and trimmed before matching, so " E-Mail "
            ' matches "E-MAIL". When several columns fit one group, the last one in column order
            ' wins: with "First Name" followed by "Last Name", FirstNameColumn ends up as "Last
            ' Name".
            For Each myColumn In DirectCast(Me.dgWebInputView.DataSource, DataTable).Columns
                Select Case myColumn.ColumnName.ToUpper.Trim
                    Case "EMAIL", "E-MAIL", "E MAIL", "EMAIL ADDRESS", "E-MAIL ADDRESS", "E MAIL ADDRESS"
                        EmailColumn = myColumn.ColumnName
                    Case "NAME", "FIRSTNAME", "FIRST NAME", "FIRST-NAME", "FNAME", "F NAME", "F-NAME", "LASTNAME", "LAST NAME", "LAST-NAME", "LNAME", "L NAME", "L-NAME"
                        FirstNameColumn = myColumn.ColumnName
                    Case "COMPANY", "COMPANYNAME", "COMPANY NAME", "COMPANY-NAME", "ORG", "ORGNAME", "ORG NAME", "ORG-NAME", "ORGANIZATION", "ORGANIZATIONNAME", "ORGANIZATION NAME", "ORGANIZATION-NAME", "BUSINESSNAME", "BUSINESS NAME", "BUSINESS-NAME"
                        CompanyColumn = myColumn.ColumnName
                End Select
            Next
            ' Without an email column no mailer is created and the user gets only the notice; name
            ' and company columns are optional.
            If EmailColumn.Trim <> "" Then
                Dim new_mailer As New frmMailer()
                Dim row As Xceed.Grid.DataRow
                Dim newtorow As Xceed.Grid.DataRow
                ' Only selected rows are copied. If none are selected, the mailer still opens with
                ' an empty recipient grid.
                For Each row In Me.dgWebInputView.DataRows
                    If row.IsSelected Then
                        newtorow = new_mailer.dgTo.DataRows.AddNew
                        ' The company value goes into ProfileName first, and a name column found
                        ' below overwrites it. The company therefore shows only when no name
                        ' column exists.
                        If CompanyColumn.Trim <> "" Then
                            ' DBNull.ToString yields an empty string, so a DBNull cell gives a
                            ' blank ProfileName. A cell holding Nothing raises an exception that
                            ' lands in the Catch block.
                            newtorow.Cells("ProfileName").Value = DirectCast(row.Cells(CompanyColumn).Value, Object).ToString
                        End If
                        If FirstNameColumn.Trim <> "" Then
                            newtorow.Cells("ProfileName").Value = DirectCast(row.Cells(FirstNameColumn).Value, Object).ToString
                        End If
                        ' Each recipient added here is set for email only, with an empty fax and a
                        ' ProfileID of 0.
                        newtorow.Cells("SendEmail").Value = True
                        newtorow.Cells("SendFax").Value = False
                        newtorow.Cells("Email").Value = DirectCast(row.Cells(EmailColumn).Value, Object).ToString
                        newtorow.Cells("Fax").Value = ""
                        newtorow.Cells("ProfileID").Value = 0
                        ' EndEdit commits the row opened by AddNew so it becomes one of the
                        ' mailer's recipient rows.
                        newtorow.EndEdit()
                    End If
                Next
                ' The mailer opens maximized as a child of this form's own MDI parent.
                new_mailer.WindowState = FormWindowState.Maximized
                new_mailer.MdiParent = Me.MdiParent
                new_mailer.ShowInSelvaTix()
            Else
                MessageBox.Show("An email column was not found.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            ' This logging block matches the one in each handler below. It records the time, user,
            ' database, stack trace, message and any inner exception, under this form's Name.
            Dim new_IG_Error As New IG_Error()
            new_IG_Error.ErrorDate = DateTime.Now.ToString()
            new_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            new_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            new_IG_Error.StackTrace = ex.StackTrace
            new_IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                new_IG_Error.InnerException = ex.InnerException.ToString()
            End If
            new_IG_Error.FormName = Name
            new_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' This sits after the Try block, so it runs on success and after a handled exception.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Flags every selected web input record as approved, after confirmation.
    ''' </summary>
    Private Sub MenuItem19_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem19.Click
        'approve the row

        Me.Cursor = Cursors.WaitCursor
        Dim myResult As DialogResult
        Try
            ' Answering No skips the loop and the refresh, leaving both the records and the grid
            ' as they were.
            myResult = MessageBox.Show("Are you sure you want to approve the selected Web Input records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = Windows.Forms.DialogResult.Yes Then
                ' A single IG_WebInput instance serves every selected row.
                Dim new_IG_WebInput As IG_WebInput = New IG_WebInput
                Dim dataRowIndex As Xceed.Grid.DataRow
                For Each dataRowIndex In dgWebInputView.DataRows
                    If dataRowIndex.IsSelected Then
                        ' Each selected row is updated by its own call, keyed by ResponseID
                        ' converted with CInt. If a call fails partway through, rows already
                        ' processed keep their new status, and the refresh below is skipped.
                        new_IG_WebInput.ApproveWebInputRecord(CInt(dataRowIndex.Cells("ResponseID").Value))
                    End If
                Next
                ' GetWebInput and GetWebInputView run once, after the loop, so they see every
                ' selected record's new status.
                GetWebInput()
                GetWebInputView()
                MessageBox.Show("Records Flagged As Approved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Dim new_IG_Error As New IG_Error()
            new_IG_Error.ErrorDate = DateTime.Now.ToString()
            new_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            new_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            new_IG_Error.StackTrace = ex.StackTrace
            new_IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                new_IG_Error.InnerException = ex.InnerException.ToString()
            End If
            new_IG_Error.FormName = Name
            new_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Flags every selected web input record as inactive, following the same confirm,
    ''' update-each-row, refresh sequence as the approve command.
    ''' </summary>
    Private Sub MenuItem20_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem20.Click
        'inactivate the row

        Me.Cursor = Cursors.WaitCursor
        Dim myResult As DialogResult
        Try
            myResult = MessageBox.Show("Are you sure you want to inactivate the selected Web Input records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = Windows.Forms.DialogResult.Yes Then
                Dim new_IG_WebInput As IG_WebInput = New IG_WebInput
                Dim dataRowIndex As Xceed.Grid.DataRow
                For Each dataRowIndex In dgWebInputView.DataRows
                    If dataRowIndex.IsSelected Then
                        ' The ResponseID cell must convert to an Integer. A value that CInt cannot
                        ' convert ends the loop in the Catch block.
                        new_IG_WebInput.InactivateWebInputRecord(CInt(dataRowIndex.Cells("ResponseID").Value))
                    End If
                Next
                ' Refreshes once after all inactivations. The success message appears only if
                ' every row and both refresh calls finished without an exception.
                GetWebInput()
                GetWebInputView()
                MessageBox.Show("Records Flagged As Inactive.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Dim new_IG_Error As New IG_Error()
            new_IG_Error.ErrorDate = DateTime.Now.ToString()
            new_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            new_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            new_IG_Error.StackTrace = ex.StackTrace
            new_IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                new_IG_Error.InnerException = ex.InnerException.ToString()
            End If
            new_IG_Error.FormName = Name
            new_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the approved flag on the selected web input records. It reverses the approve command
    ''' and uses the same sequence.
    ''' </summary>
    Private Sub MenuItem22_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem22.Click
        'flag as unapproved

        Me.Cursor = Cursors.WaitCursor
        Dim myResult As DialogResult
        Try
            myResult = MessageBox.Show("Are you sure you want to unapprove the selected Web Input records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = Windows.Forms.DialogResult.Yes Then
                Dim new_IG_WebInput As IG_WebInput = New IG_WebInput
                Dim dataRowIndex As Xceed.Grid.DataRow
                For Each dataRowIndex In dgWebInputView.DataRows
                    If dataRowIndex.IsSelected Then
                        ' Only rows selected in the grid at the time of the click are passed to
                        ' UnapproveWebInputRecord; unselected rows are left untouched.
                        new_IG_WebInput.UnapproveWebInputRecord(CInt(dataRowIndex.Cells("ResponseID").Value))
                    End If
                Next
                ' The refresh follows the loop rather than running per row, so a large selection
                ' makes one reload, not many.
                GetWebInput()
                GetWebInputView()
                MessageBox.Show("Records Flagged As unapproved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Dim new_IG_Error As New IG_Error()
            new_IG_Error.ErrorDate = DateTime.Now.ToString()
            new_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            new_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            new_IG_Error.StackTrace = ex.StackTrace
            new_IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                new_IG_Error.InnerException = ex.InnerException.ToString()
            End If
            new_IG_Error.FormName = Name
            new_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marks the selected web input records as active again, reversing the inactivate command with
    ''' the same confirm, update and refresh steps.
    ''' </summary>
    Private Sub MenuItem23_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem23.Click
        ' flag as active
        Me.Cursor = Cursors.WaitCursor
        Dim myResult As DialogResult
        Try
            myResult = MessageBox.Show("Are you sure you want to activate the selected Web Input records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = Windows.Forms.DialogResult.Yes Then
                Dim new_IG_WebInput As IG_WebInput = New IG_WebInput
                Dim dataRowIndex As Xceed.Grid.DataRow
                For Each dataRowIndex In dgWebInputView.DataRows
                    If dataRowIndex.IsSelected Then
                        ' Each selected row's ResponseID goes to ActivateWebInputRecord in grid
                        ' order, one call per row.
                        new_IG_WebInput.ActivateWebInputRecord(CInt(dataRowIndex.Cells("ResponseID").Value))
                    End If
                Next
                ' After activation the refresh calls run once and the confirmation message
                ' follows. An exception from either call goes to the Catch block below instead.
                GetWebInput()
                GetWebInputView()
                MessageBox.Show("Records Flagged As Active.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Dim new_IG_Error As New IG_Error()
            new_IG_Error.ErrorDate = DateTime.Now.ToString()
            new_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            new_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            new_IG_Error.StackTrace = ex.StackTrace
            new_IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                new_IG_Error.InnerException = ex.InnerException.ToString()
            End If
            new_IG_Error.FormName = Name
            new_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The cursor returns to default here whether the activation succeeded, was declined or
        ' failed with a handled exception.
        Me.Cursor = Cursors.Default
    End Sub

End Class
