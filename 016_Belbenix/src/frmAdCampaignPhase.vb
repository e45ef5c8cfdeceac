''' <summary>
''' Maintains the AdCampaignPhase code table. On load, the form hands its grid, text boxes, table
''' name and field names to an IG_CodeTableHelper. New, Save and Delete act on whatever the three
''' text boxes hold, and the ID box decides which action runs: "0" means insert, any other number
''' means update or delete. After a successful save or delete, the helper's FillCodeDataTable
''' refreshes the grid. Every handler catches all exceptions, records them through IG_Error with the
''' current user and database, and then shows the message.
''' </summary>
Public Class frmAdCampaignPhase

    Dim mobj_DataGrid As Xceed.Grid.GridControl = dgCodes
    ''' <summary>
    ''' Shared by Load, Delete and Save, so it must be configured in frm_Load before either button
    ''' refreshes the grid.
    ''' </summary>
    Dim mobj_CodeTableHelper As New IG_CodeTableHelper

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            mobj_CodeTableHelper.DataGrid = dgCodes
            mobj_CodeTableHelper.FieldName_Code = "Phase"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "PhaseID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "AdCampaignPhase"
            mobj_CodeTableHelper.TextBox_Code = txtCode
            mobj_CodeTableHelper.TextBox_Descr = txtDescr
            mobj_CodeTableHelper.TextBox_ID = txtID

            ' Called only after every property above is assigned, so the helper sees the complete
            ' grid, table and text box setup at once.
            mobj_CodeTableHelper.ApplySetup()
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            ' The inner exception is copied only when present, because calling ToString on Nothing
            ' would throw inside the Catch block and the error would never be recorded.
            If (ex.InnerException Is Nothing = False) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' The cursor is reset after the Try block, so it returns to default whether or not the
        ' Catch ran, provided logging itself does not throw.
        Cursor = Cursors.WaitCursor

        Try
            ' "0" is the exact text cmdSave_Click checks to choose InsertAdCampaignPhase over
            ' UpdateAdCampaignPhase.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException Is Nothing = False) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor
        Dim dlgResult As New DialogResult
        dlgResult = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlgResult = DialogResult.Yes Then
            Try
                Dim adPos As New IG_AdCampaignPhase
                ' CInt throws if the ID box is empty or non-numeric, for example "" or "abc", and
                ' the Catch below logs that. With "0", the delete is still attempted with PhaseID
                ' 0.
                adPos.PhaseID = CInt(txtID.Text)

                adPos.DeleteAdCampaignPhase()

                MessageBox.Show("Ad Campaign Phase Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim dt As DataTable
                ' The cast assumes the grid is bound to a DataTable. If DataSource is some other
                ' type, CType throws; if it is Nothing, Clear throws. Either way the Catch reports
                ' it after the delete has already run.
                dt = CType(dgCodes.DataSource, DataTable)
                ' The rows are emptied before the refill, so the grid then holds only what
                ' FillCodeDataTable loads.
                dt.Clear()
                mobj_CodeTableHelper.FillCodeDataTable()


            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If (ex.InnerException Is Nothing = False) Then
                    objError.InnerException = ex.InnerException.ToString
                End If
                objError.FormName = Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor
        Dim dlgResult As New DialogResult
        dlgResult = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlgResult = DialogResult.Yes Then
            Try
                Dim adPos As New IG_AdCampaignPhase
                ' Example: with ID "0", Phase "LAUNCH " and Descr " Launch", the code inserts
                ' "LAUNCH" and "Launch" and leaves PhaseID unset. With ID "12", PhaseID 12 is
                ' updated with the same trimmed values. Only the exact text "0" reaches the insert
                ' branch.
                If txtID.Text = "0" Then
                    adPos.Phase = txtCode.Text.Trim
                    adPos.Descr = txtDescr.Text.Trim
                    adPos.InsertAdCampaignPhase()
                Else
                    adPos.PhaseID = CInt(txtID.Text)
                    adPos.Phase = txtCode.Text.Trim
                    adPos.Descr = txtDescr.Text.Trim
                    adPos.UpdateAdCampaignPhase()
                End If

                MessageBox.Show("Ad Campaign Phase Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is refreshed only after the insert or update returns. A failure skips
                ' both the success message and the refill.
                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If (ex.InnerException Is Nothing = False) Then
                    objError.InnerException = ex.InnerException.ToString
                End If
                objError.FormName = Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Close runs inside the Try, so an exception raised while closing is logged and shown
            ' like the other handlers' errors.
            Close()
        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException Is Nothing = False) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default
    End Sub

End Class
