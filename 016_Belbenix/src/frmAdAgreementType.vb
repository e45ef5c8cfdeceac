' Maintains the agreement-type code table through one form: on load, the shared code-table helper
' is bound to the grid, the ID, code and description text boxes, and the table and column names,
' then set up. New blanks the boxes and puts "0" in the ID box, and Save reads that "0" to choose
' between insert and update. Save and Delete ask the user to confirm, call a data object, then
' refill the grid through the same helper, so Load's setup must run first. Every handler catches
' exceptions inside its Try block, logs them through IG_Error with user, database, stack trace and
' form name, and shows the message.
Imports BelreNo

Public Class frmAdAgreementType
    Inherits WC_WindowsForm

    Private mobj_DataGrid As Xceed.Grid.GridControl = dgCodes
    ''' <summary>
    ''' Shared by Load, Delete and Save; Load configures it and the other two only call
    ''' FillCodeDataTable on it.
    ''' </summary>
    Private mobj_CodeTableHelper As New IG_CodeTableHelper


    '/// <remarks>
    '/// Handles the FORM events
    '/// </remarks>
    '----------------------------------------------------------------------------------------------------
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------------------------------------------------------------------------------
        Try
            ' The helper is given the form's own controls so it can move grid rows into the ID,
            ' code and description boxes and refill the grid later.
            mobj_CodeTableHelper.DataGrid = dgCodes
            ' Column names in the AdAgreementType table, code "AgreementType", description "Descr"
            ' and key "AgreementTypeID"; they must match the table's columns.
            mobj_CodeTableHelper.FieldName_Code = "AgreementType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "AgreementTypeID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "AdAgreementType"
            mobj_CodeTableHelper.TextBox_Code = txtCode
            mobj_CodeTableHelper.TextBox_Descr = txtDescr
            mobj_CodeTableHelper.TextBox_ID = txtID
            ' Called only after every property above is assigned, so the setup sees the full
            ' configuration.
            mobj_CodeTableHelper.ApplySetup()
        Catch ex As Exception
            Dim l_ErrorHandler As New IG_Error
            ' The date is stored as text in the current culture's format, not as a Date value.
            l_ErrorHandler.ErrorDate = Date.Now.ToString
            l_ErrorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            l_ErrorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_ErrorHandler.StackTrace = ex.StackTrace
            l_ErrorHandler.ErrorMessage = ex.Message
            ' Not every exception has an inner one; the guard keeps the logging code from throwing
            ' a second time inside the Catch.
            If ex.InnerException IsNot Nothing Then l_ErrorHandler.InnerException = ex.InnerException.ToString
            l_ErrorHandler.FormName = Me.Name
            l_ErrorHandler.RecordError()

            ' The user sees only the short message; the stack trace goes to the log alone.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        '----------------------------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        ' Nothing is written here; the boxes are only reset so the next Save takes the insert
        ' path.
        Try
            ' "0" is the marker cmdSave_Click checks: an ID of "0" means the record is new.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
        Catch ex As Exception
            Dim l_ErrorHandler As New IG_Error
            l_ErrorHandler.ErrorDate = Date.Now.ToString
            l_ErrorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            l_ErrorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_ErrorHandler.StackTrace = ex.StackTrace
            l_ErrorHandler.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then l_ErrorHandler.InnerException = ex.InnerException.ToString
            l_ErrorHandler.FormName = Me.Name
            l_ErrorHandler.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The cursor is restored after the Try, so it returns to normal whether or not an error
        ' was logged.
        Cursor = Cursors.Default
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        '----------------------------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        ' The wait cursor is already showing while this question is open.
        Dim l_Result As New DialogResult
        l_Result = MessageBox.Show("Are you sure you want to delete this code?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' Any answer but Yes skips the Try and only restores the cursor.
        If l_Result = Windows.Forms.DialogResult.Yes Then
            Try
                Dim l_obj_AdCampaignType As New IG_AdCampaignType
                l_obj_AdCampaignType.AdCampaignTypeID = CType(txtID.Text, Integer)
                l_obj_AdCampaignType.DeleteAdCampaignType()
                MessageBox.Show("Agreement Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The bound DataTable is emptied before the helper refills it, so the grid shows
                ' only rows read after the delete.
                CType(dgCodes.DataSource, DataTable).Clear()
                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim l_ErrorHandler As New IG_Error
                l_ErrorHandler.ErrorDate = Date.Now.ToString
                l_ErrorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                l_ErrorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                l_ErrorHandler.StackTrace = ex.StackTrace
                l_ErrorHandler.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then l_ErrorHandler.InnerException = ex.InnerException.ToString
                l_ErrorHandler.FormName = Me.Name
                l_ErrorHandler.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Runs on both the Yes and No paths.
        Cursor = Cursors.Default
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        '----------------------------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        ' As in Delete, saving goes ahead only after a Yes.
        Dim l_Result As New DialogResult
        l_Result = MessageBox.Show("Are you sure you want to save your changes?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If l_Result = Windows.Forms.DialogResult.Yes Then
            Try
                Dim l_obj_AdAgreementType As New IG_AdAgreementType
                'New Code
                If txtID.Text = "0" Then
                    ' Insert path: no ID is set; only the trimmed code and description are sent,
                    ' so " AB " is stored as "AB".
                    l_obj_AdAgreementType.AgreementType = txtCode.Text.Trim
                    l_obj_AdAgreementType.Descr = txtDescr.Text.Trim

                    l_obj_AdAgreementType.InsertAdAgreementType()
                Else
                    ' Update path: the ID box text must parse as an Integer. For example "12"
                    ' updates row 12, while text like "abc" throws, is logged, and nothing is
                    ' saved.
                    l_obj_AdAgreementType.AgreementTypeID = CType(txtID.Text, Integer)
                    l_obj_AdAgreementType.AgreementType = txtCode.Text.Trim
                    l_obj_AdAgreementType.Descr = txtDescr.Text.Trim

                    l_obj_AdAgreementType.UpdateAdAgreementType()
                End If
                MessageBox.Show("Agreement Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is refilled only after the insert or update returns without error. On
                ' failure the Catch runs and the grid keeps its old rows.
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim l_ErrorHandler As New IG_Error
                l_ErrorHandler.ErrorDate = Date.Now.ToString
                l_ErrorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                l_ErrorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                l_ErrorHandler.StackTrace = ex.StackTrace
                l_ErrorHandler.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then l_ErrorHandler.InnerException = ex.InnerException.ToString
                l_ErrorHandler.FormName = Me.Name
                l_ErrorHandler.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        '----------------------------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        Try
            ' Closing from inside the Try means an error raised while the form closes is logged
            ' like the others.
            Me.Close()
        Catch ex As Exception
            Dim l_ErrorHandler As New IG_Error
            l_ErrorHandler.ErrorDate = Date.Now.ToString
            l_ErrorHandler.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            l_ErrorHandler.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_ErrorHandler.StackTrace = ex.StackTrace
            l_ErrorHandler.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then l_ErrorHandler.InnerException = ex.InnerException.ToString
            l_ErrorHandler.FormName = Me.Name
            l_ErrorHandler.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Restores the cursor if Close raised an error and the form stays open.
        Cursor = Cursors.Default
    End Sub
End Class
