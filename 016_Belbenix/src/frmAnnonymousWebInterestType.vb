' A maintenance window for the AnnonymousWebInterestType code table: a shared code-table helper
' binds the grid and the ID, code and description text boxes to that table's columns, and the
' button handlers create, save or delete one interest type at a time. The ID text box carries the
' state between handlers: "0" means a new record, and any other value is the key of the row being
' edited. Every handler logs failures through IG_Error and shows the message instead of letting
' the exception escape.
Option Explicit On
Option Strict On
Imports BelreNo
Public Class frmAnnonymousWebInterestType
    Inherits WC_WindowsForm

    Dim mobj_DataGrid As Xceed.Grid.GridControl = dgWebContentTypes
    ''' <summary>
    ''' One helper instance serves the whole form, so the load handler configures it once and the
    ''' save and delete handlers reuse it to refill the grid.
    ''' </summary>
    Dim mobj_CodeTableHelper As New IG_CodeTableHelper

    ''' <summary>
    ''' Wires the helper to this form's controls and table, and only then calls ApplySetup, because
    ''' the setup needs every mapping below to be in place first.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            mobj_CodeTableHelper.DataGrid = Me.dgWebContentTypes

            ' Column names in the table that the code, description and key text boxes map to; they
            ' must match the table named below.
            mobj_CodeTableHelper.FieldName_Code = "InterestType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "InterestTypeID"

            mobj_CodeTableHelper.Form = Me

            mobj_CodeTableHelper.TableName = "AnnonymousWebInterestType"

            mobj_CodeTableHelper.TextBox_Code = Me.txtCode
            mobj_CodeTableHelper.TextBox_Descr = Me.txtDescr
            mobj_CodeTableHelper.TextBox_ID = Me.txtID

            ' Called last so that the grid, the text boxes, the column names and the table name
            ' are all set before the helper uses them.
            mobj_CodeTableHelper.ApplySetup()

        Catch ex As Exception
            ' Records the time, user, database, stack trace, message, inner exception and form
            ' name before telling the user, so a failed load leaves a logged entry.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the entry boxes and sets the ID to "0", which the save handler reads as a request to
    ''' insert rather than update.
    ''' </summary>
    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.txtID.Text = "0"
            Me.txtCode.Text = ""
            Me.txtDescr.Text = ""


        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the row whose key is in the ID box after a Yes answer; a No skips everything but
    ''' still restores the cursor.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim result As New DialogResult
        result = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            Try

                Dim objCode As New IG_AnnonymousWebInterest()

                ' A non-numeric ID, for example an empty box, makes CInt throw, and the catch
                ' below logs that instead of deleting.
                objCode.InterestTypeID = CInt(Me.txtID.Text)
                objCode.DeleteAnnonymousWebInterest()

                MessageBox.Show("Web Interest Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Empties the grid's bound table before asking the helper to fill it again, so the
                ' refill starts from no rows.
                CType(Me.dgWebContentTypes.DataSource, DataTable).Clear()
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString()
                objError.FormName = Me.Name
                objError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves only after a Yes answer; the cursor stays as a wait cursor during the prompt and is
    ''' reset at the end on either answer.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim result As New DialogResult
        result = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objCode As New IG_AnnonymousWebInterest()
                ' An ID of "0" inserts a new type with no key; any other value, for example "12",
                ' updates the row with key 12.
                If Me.txtID.Text = "0" Then
                    ' Trimming means an entry of " WEB " is stored as "WEB".
                    objCode.InterestType = Me.txtCode.Text.Trim
                    objCode.Descr = Me.txtDescr.Text.Trim
                    objCode.InsertAnnonymousWebInterestType()

                Else
                    objCode.InterestTypeID = CInt(Me.txtID.Text)
                    objCode.InterestType = Me.txtCode.Text.Trim
                    objCode.Descr = Me.txtDescr.Text.Trim
                    objCode.UpdateAnnonymousWebInterest()
                End If
                MessageBox.Show("Web Interest Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Refills the grid through the helper so that the inserted or updated row appears.
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString()
                objError.FormName = Me.Name
                objError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes the window; a failure during closing is logged and shown like in the other handlers.
    ''' </summary>
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
