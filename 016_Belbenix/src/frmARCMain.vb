' Loads the AutoRevCalc (ARC) records and the active revenue items into datasets, and lets the
' user browse, edit, save, delete and create ARC records on one form. The form's load runs the
' setup, which fills both datasets. The navigation buttons move the bsARC binding source over the
' ARC rows. Saving first checks each changed row's profile criteria and formula by running them as
' real queries against Profile_View, and writes nothing if any check fails. SqlConnection1 and
' SqlCommand1 are shared by these steps, so each one closes the connection when it finishes.
' Failures are recorded through IG_Error and shown to the user.
Imports BelreNo.WC_ApplicationManager

Public Class frmARCMain


    Private Sub frmARCMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setup runs once, when the form loads, so the bound controls have data before the
        ' user can act.
        GetSetUp()
    End Sub
    Private Sub frmARCMain_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing disposes the form, so the same instance cannot be shown again after it is
        ' closed.
        Me.Dispose()
    End Sub
    Private Sub GetSetUp()
        Dim mySetUp As New FormSetUp
        ' Defaults are applied before the datasets are filled. Revenue items are loaded before ARC
        ' records, so the item pick list is ready when the ARC rows bind.
        mySetUp.ApplyDefaults(Me)
        GetRevenueItems()
        GetARCs()
    End Sub
    Private Sub GetRevenueItems()
        Try

            ' Clearing first means that a repeated load replaces the rows rather than merging them
            ' into the old ones.
            DsRevenueItemPickList1.Clear()
            'Retrieve list of Revenue_Item and Display
            daRevenueItems.SelectCommand.CommandText = "Select ItemName, ItemNum from RevenueItems Where Inactive = 0 Order By ItemName ASC"
            daRevenueItems.Fill(DsRevenueItemPickList1)

        Catch ex As Exception

            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            ' The inner exception is recorded as text when there is one. Otherwise it is set to
            ' Nothing.
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            Else
                myIGError.InnerException = Nothing
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()

            ' Load errors are logged and shown, but not rethrown, so the form still opens with
            ' whatever data it has.
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The connection is closed whatever its state was before, unless it is already closed,
            ' so later checks can call Open on it without failing.
            If Not SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Close()
        End Try

    End Sub
    Private Sub GetARCs()
        Try

            ' GetARCs is called again after a delete, so clearing here is what makes a deleted
            ' record disappear from the bound controls.
            DsARC1.Clear()
            'Retrieve  WHere Clauses and Display
            daArc.SelectCommand.CommandText = "Select * from AutoRevCalc Order By Descr ASC"
            daArc.Fill(DsARC1)


        Catch ex As Exception
            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            Else
                myIGError.InnerException = Nothing
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()


            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If Not SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Close()
        End Try

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        bsARC.MoveNext()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        bsARC.MovePrevious()
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        bsARC.MoveFirst()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        'make sure we have records in the dataset
        If DsARC1.Tables("AutoRevCalc").Rows.Count > 0 Then
            bsARC.MoveLast()
        End If

    End Sub

    ''' <summary>
    ''' Closes the form, which in turn triggers the Closed handler that disposes it.
    ''' </summary>
    Private Sub cmdCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub SaveARC()

        Try
            Dim myRecordCount As Integer = 0

            ' The inner handler deals with save and validation errors. The outer handler catches
            ' anything thrown while the inner one is logging or showing its error.
            Try
                'User has clicked save
                'save any changes being made to the record 



                '1. End_Current Edits (if any)
                bsARC.EndEdit()
                If DsARC1.HasChanges Then
                    myRecordCount = DsARC1.Tables("AutoRevCalc").GetChanges.Rows.Count
                    '***************************
                    'check any updated records for valid Where Clause Syntax
                    'if syntax is invalid it will throw an sql exception
                    '***************************
                    For Each currentRow As DataRow In DsARC1.Tables("AutoRevCalc").GetChanges.Rows
                        ' Validation stops at the first bad row and leaves the method before
                        ' Update, so no rows are saved at all. The Finally block still closes the
                        ' connection when Exit Sub leaves the Try.
                        If Not CheckProfileWhereSyntax(currentRow("ProfileWhere").ToString.Trim) Then
                            MessageBox.Show("Profile Criteria Formula Syntax Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        If Not CheckARCSyntax(currentRow("Formula").ToString.Trim) Then
                            MessageBox.Show("ARC Criteria Formula Syntax Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    Next

                    ' Update writes the inserted, changed and deleted rows with the adapter's
                    ' commands. It is only reached after every changed row has passed both checks.
                    daArc.Update(DsARC1, "AutoRevCalc")
                    MessageBox.Show("ARC Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                'set the error description
                Dim myIGError As New IG_Error
                myIGError.ErrorDate = Date.Now.ToString
                myIGError.UserName = ApplicationInstance.WC_Username
                myIGError.DBName = ApplicationInstance.InitialCatalog
                myIGError.StackTrace = ex.StackTrace
                myIGError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    myIGError.InnerException = ex.InnerException.ToString
                End If
                myIGError.FormName = Me.Name
                myIGError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Unlike the load methods, this closes the connection only when its state is Open.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End Try

        Catch ex As Exception
            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub ClearForm()
        txtDescr.Text = ""
        txtARCFormula.Text = ""
        chkInactive.Checked = False
        txtNotes.Text = ""
        txtProfileWhere.Text = ""
    End Sub



    ''' <summary>
    ''' Returns True only when IG_SQLValidator accepts the text and the server runs a query built
    ''' from it without error. The query result itself is discarded. Failures are logged but no
    ''' message is shown, so callers report the outcome themselves.
    ''' </summary>
    Private Function CheckProfileWhereSyntax(ByVal strText As String) As Boolean
        'attempts to create a select statment including this text
        'if the where text is malformed an exception will be thrown
        Dim isSyntaxValid As Boolean = True
        Dim strWhere As String = strText
        'Create Select Statement and execute on coonnection to check it see if it is invalid
        'we are clearing any exceptions caused by errors in the where statement
        'this is the best way to ensure that it is valid
        Try
            Dim mySqlValidator As New IG_SQLValidator
            If Not mySqlValidator.IsValidSQL(strWhere) Then Return False

            ' The text becomes the Where clause of a real query. For example, "1 = 1" becomes
            ' "Select Top 1 Profile_ProfileID From Profile_View Where 1 = 1". Top 1 keeps the
            ' check to at most one row.
            SqlCommand1.CommandText = "Select Top 1 Profile_ProfileID From Profile_View Where " & strWhere
            SqlConnection1.Open()
            SqlCommand1.ExecuteScalar()
            SqlConnection1.Close()

            isSyntaxValid = True

        Catch ex As Exception
            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()
            ' An exception from the validator, from Open or from the query all end up here, and
            ' any of them means the text is invalid.
            isSyntaxValid = False
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try

        Return isSyntaxValid
    End Function
    ''' <summary>
    ''' Works like the profile check, but the text is used as a select-list expression. Unlike the
    ''' profile check, it also shows the exception message on failure, so the user sees the server's
    ''' reason before the caller's own message.
    ''' </summary>
    Private Function CheckARCSyntax(ByVal strText As String) As Boolean
        'attempts to create a select statment including this text
        'if the  text is malformed an exception will be thrown
        Dim isSyntaxValid As Boolean = True
        Dim strARCFormula As String = strText
        'Create Select Statement and execute on coonnection to check it see if it is invalid
        'we are clearing any exceptions caused by errors in the where statement
        'this is the best way to ensure that it is valid
        Try
            Dim mySqlValidator As New IG_SQLValidator
            If Not mySqlValidator.IsValidSQL(strARCFormula) Then Return False

            ' For example, the formula "1 + 1" becomes "Select TOP 1 1 + 1 From Profile_View ", so
            ' a bad expression or an unknown column fails here.
            SqlCommand1.CommandText = "Select TOP 1 " & strARCFormula & " From Profile_View "
            SqlConnection1.Open()
            SqlCommand1.ExecuteScalar()
            SqlConnection1.Close()

            isSyntaxValid = True


        Catch ex As Exception
            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()
            isSyntaxValid = False
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        Return isSyntaxValid
    End Function
    Private Sub cmdCheckSyntaxProfileCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckSyntaxProfileCriteria.Click
        Me.Cursor = Cursors.WaitCursor
        ' Checks the text box as it is now, trimmed, without saving it, so criteria can be tested
        ' before Save.
        If CheckProfileWhereSyntax(txtProfileWhere.Text.Trim) Then
            MessageBox.Show("Syntax Is Valid")
        Else
            MessageBox.Show("Syntax Error")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCheckSyntaxARC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckSyntaxARC.Click
        Me.Cursor = Cursors.WaitCursor
        ' A failed check shows two messages: the exception text from CheckARCSyntax, then "Syntax
        ' Error".
        If CheckARCSyntax(txtARCFormula.Text.Trim) Then
            MessageBox.Show("Syntax Is Valid")
        Else
            MessageBox.Show("Syntax Error")
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim myResult As DialogResult
            'get confirmation from user before deletion
            myResult = MessageBox.Show("Are you sure you want to delete the current ARC record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myResult = Windows.Forms.DialogResult.Yes Then

                Dim myARCEntity As New IG_ARC
                ' CInt throws if the ID box is empty or not a number. That error is caught below
                ' and shown, and nothing is deleted.
                myARCEntity.ArcID = CInt(txtARCID.Text)
                ' The delete goes through IG_ARC rather than the data adapter, so the dataset is
                ' reloaded afterwards to drop the removed row. Unsaved edits to other rows are
                ' lost by that reload.
                myARCEntity.DeleteAutorevCalc()
                MessageBox.Show("ARC Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetARCs()
            End If

        Catch ex As Exception
            'set the error description
            Dim myIGError As New IG_Error
            myIGError.ErrorDate = Date.Now.ToString
            myIGError.UserName = ApplicationInstance.WC_Username
            myIGError.DBName = ApplicationInstance.InitialCatalog
            myIGError.StackTrace = ex.StackTrace
            myIGError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myIGError.InnerException = ex.InnerException.ToString
            End If
            myIGError.FormName = Me.Name
            myIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdFieldLookUp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldLookUp1.Click
        Dim frmLookUp As New frmARCFieldList
        frmLookUp.ShowDialog()
        ' SelectedText replaces the current selection or inserts at the caret. After "Where ", for
        ' example, a chosen field lands exactly there. An empty selection in the lookup is
        ' inserted as it is.
        txtProfileWhere.SelectedText = frmLookUp.SelectedField
    End Sub

    Private Sub cmdFieldLookUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldLookUp2.Click
        Dim frmLookUp As New frmARCFieldList
        frmLookUp.ShowDialog()
        ' Same insertion as the profile lookup, but into the formula box.
        txtARCFormula.SelectedText = frmLookUp.SelectedField
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myResult As DialogResult
        'get confirmation from user before saving
        myResult = MessageBox.Show("Are you sure you want to save the ARC record(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If myResult = Windows.Forms.DialogResult.Yes Then
            ' Save runs only after the user confirms. The cursor is reset afterwards whichever way
            ' the dialog was answered.
            SaveARC()
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Me.Cursor = Cursors.WaitCursor
        Dim frmNewARC As New frmARCInsert
        frmNewARC.WindowState = System.Windows.Forms.FormWindowState.Maximized

        ' Set the parent form of the child window.
        frmNewARC.MdiParent = Me.MdiParent
        frmNewARC.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub
End Class
