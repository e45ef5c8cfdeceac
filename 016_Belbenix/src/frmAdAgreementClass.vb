''' <summary>
''' Maintains the AdAgreementClass code table through a Windows form with a grid and ID, code and
''' description text boxes. On load, one shared IG_CodeTableHelper is given the grid, the table and
''' field names and the three text boxes, and then ApplySetup is called. New clears the text boxes
''' and sets the ID to "0". Save reads that "0" as the signal to insert rather than update. Save and
''' Delete both write through an IG_AdAgreementClass object and then reload the grid with the same
''' helper. Every handler records an exception through IG_Error and shows its message rather than
''' letting it escape.
''' </summary>
Public Class frmAdAgreementClass

    ' ======================================================================================
    '   MODULE NAME:    Belbenix.
    '
    '   Description:    Code Table Maintenance
    '   Table:          AdAgreementClass
    '   Primary Key:    ClassID
    '   Code Field:     Class
    '   Descr Field:    Descr
    '
    ' ======================================================================================

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' ApplySetup is called last, after every grid, field-name, form and text box property
            ' has been assigned.
            Me.mobj_CodeTableHelper.DataGrid = Me.dgCodes
            Me.mobj_CodeTableHelper.FieldName_Code = "Class"
            Me.mobj_CodeTableHelper.FieldName_Descr = "Descr"
            Me.mobj_CodeTableHelper.FieldName_ID = "ClassID"
            Me.mobj_CodeTableHelper.Form = Me
            Me.mobj_CodeTableHelper.TableName = "AdAgreementClass"
            Me.mobj_CodeTableHelper.TextBox_Code = Me.txtCode
            Me.mobj_CodeTableHelper.TextBox_Descr = Me.txtDescr
            Me.mobj_CodeTableHelper.TextBox_ID = Me.txtID
            Me.mobj_CodeTableHelper.ApplySetup()

        Catch ex As Exception
            ' The error record collects the time, the current user, the database, the stack trace,
            ' the message, any inner exception and the form name before RecordError stores it. The
            ' exception is not rethrown, so the form stays open.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString()
            lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private mobj_DataGrid As Xceed.Grid.GridControl = Me.dgCodes
    ''' <summary>
    ''' This one helper instance is configured in the load handler and reused by Save and Delete to
    ''' refill the grid, so FillCodeDataTable relies on that setup having run.
    ''' </summary>
    Private mobj_CodeTableHelper As New IG_CodeTableHelper

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' The wait cursor is set before the Try and reset after it, so it returns to the default
        ' even when the catch block runs.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' An ID of "0" is the marker that cmdSave_Click checks to choose an insert, so New
            ' must set it exactly as "0".
            Me.txtID.Text = "0"
            Me.txtCode.Text = ""
            Me.txtDescr.Text = ""

        Catch ex As Exception
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString()
            lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' The wait cursor stays on while the confirmation box is open, and it is reset at the end
        ' whether the answer is Yes or No.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim lobj_Result As DialogResult
        lobj_Result = New DialogResult

        lobj_Result = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If lobj_Result = System.Windows.Forms.DialogResult.Yes Then

            Try

                Dim lobj_Code As New IG_AdAgreementClass
                ' CInt turns the ID text into the key to delete. For example, "12" becomes 12,
                ' while empty or non-numeric text throws and goes to the error logging below.
                lobj_Code.ClassID = CInt(Me.txtID.Text)
                lobj_Code.DeleteAdAgreementClass()
                MessageBox.Show("Agreement Class Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The cast expects the grid to be bound to a DataTable. The table is emptied and
                ' then refilled from the helper so the deleted row no longer shows.
                CType(Me.dgCodes.DataSource, DataTable).Clear()
                Me.mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString()
                lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim lobj_Result As DialogResult
        lobj_Result = New DialogResult

        ' Nothing is written unless the user answers Yes. A No answer skips straight to resetting
        ' the cursor.
        lobj_Result = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If lobj_Result = System.Windows.Forms.DialogResult.Yes Then

            Try

                Dim lobj_Code As New IG_AdAgreementClass

                ' The comparison is on the exact text. "0" inserts a new row without setting
                ' ClassID, while any other value such as "12" updates row 12.
                If Me.txtID.Text = "0" Then

                    ' Trim removes spaces from both ends, so "  AB " is stored as "AB". Code and
                    ' description are trimmed the same way on both the insert and update paths.
                    lobj_Code.[Class] = Me.txtCode.Text.Trim()
                    lobj_Code.Descr = Me.txtDescr.Text.Trim()
                    lobj_Code.InsertAdAgreementClass()

                Else

                    lobj_Code.ClassID = CInt(Me.txtID.Text)
                    lobj_Code.[Class] = Me.txtCode.Text.Trim()
                    lobj_Code.Descr = Me.txtDescr.Text.Trim()
                    lobj_Code.UpdateAdAgreementClass()

                End If

                MessageBox.Show("Agreement Class Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After a save the grid is refilled without clearing the bound table first, unlike
                ' in the delete handler.
                Me.mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim lobj_Error As New IG_Error
                lobj_Error.ErrorDate = DateTime.Now.ToString()
                lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                lobj_Error.StackTrace = ex.StackTrace
                lobj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
                lobj_Error.FormName = Me.Name
                lobj_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try

            ' Close is inside the Try so that an exception raised while the form closes is logged
            ' like any other.
            Me.Close()

        Catch ex As Exception
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString()
            lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The cursor is reset after Close returns, on the form that has just been closed.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


End Class
