''' <summary>
''' Maintains the EntityType code table through a grid and three text boxes for ID, code and
''' description. On load, a shared IG_CodeTableHelper is given the grid, the table and field names,
''' the form and the text boxes, and then ApplySetup is called. New resets the boxes, with ID "0"
''' marking an unsaved record. Save inserts when the ID is "0" and updates otherwise. Delete removes
''' the record with the current ID. After a confirmed save or delete, the same helper refills the
''' grid. Every handler logs failures through IG_Error and then shows the message.
''' </summary>
Public Class frmEntityTypes
    Inherits WC_WindowsForm


#Region "  Class Level Variables  "

    Private mobj_DataGrid As Xceed.Grid.GridControl = dgCodes
    ''' <summary>
    ''' This one helper instance is configured in frm_Load and reused by Save and Delete for
    ''' refreshing, so those refreshes depend on the setup done at load.
    ''' </summary>
    Private mobj_CodeTableHelper As New IG_CodeTableHelper

#End Region '  Class Level Variables

#Region "  Form Methods  "

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

			' Every helper property is assigned before ApplySetup is called; the table and field
			' names must match the EntityType columns the helper reads.
			Me.mobj_CodeTableHelper.DataGrid = Me.dgCodes
			Me.mobj_CodeTableHelper.FieldName_Code = "EntityType"
			Me.mobj_CodeTableHelper.FieldName_Descr = "Descr"
			Me.mobj_CodeTableHelper.FieldName_ID = "EntityTypeID"
			Me.mobj_CodeTableHelper.Form = Me
			Me.mobj_CodeTableHelper.TableName = "EntityType"
			Me.mobj_CodeTableHelper.TextBox_Code = Me.txtCode
			Me.mobj_CodeTableHelper.TextBox_Descr = Me.txtDescr
			Me.mobj_CodeTableHelper.TextBox_ID = Me.txtID
			Me.mobj_CodeTableHelper.ApplySetup()
			
        Catch ex As Exception

            ' The log entry gathers the time, the user, the database, the stack trace, the message
            ' and the form name. The inner exception is added only when one exists. RecordError
            ' runs before the message box, so the entry is written even if the user ignores the
            ' dialog.
            Dim mobj_Error As New IG_Error

            mobj_Error.ErrorDate = DateTime.Now.ToString
            mobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_Error.StackTrace = ex.StackTrace
            mobj_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then mobj_Error.InnerException = ex.InnerException.ToString
            mobj_Error.FormName = Me.Name
            mobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
	End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' The cursor is restored after End Try, so it returns to normal even when an exception was
        ' caught.
        Me.Cursor = Cursors.WaitCursor
        Try

            ' "0" is the marker cmdSave_Click compares against exactly to choose an insert instead
            ' of an update.
            Me.txtID.Text = "0"
            Me.txtCode.Text = ""
            Me.txtDescr.Text = ""

        Catch ex As Exception

            Dim mobj_Error As New IG_Error

            mobj_Error.ErrorDate = DateTime.Now.ToString
            mobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_Error.StackTrace = ex.StackTrace
            mobj_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then mobj_Error.InnerException = ex.InnerException.ToString
            mobj_Error.FormName = Me.Name
            mobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim mobj_Answer As New DialogResult()
        ' If the user answers No, nothing is deleted and only the cursor is restored.
        mobj_Answer = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If mobj_Answer = DialogResult.Yes Then
            Try

                Dim mobj_EntityType As New IG_EntityType
                ' CInt throws on an empty or non-numeric ID, such as "" or "abc"; that lands in
                ' the Catch and is logged. "12" becomes 12.
                mobj_EntityType.EntityTypeID = CInt(Me.txtID.Text)

                mobj_EntityType.DeleteEntityType()

                MessageBox.Show("Entity Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The cast assumes the grid is bound to a DataTable and throws otherwise. The rows
                ' are cleared before the helper refills them.
                CType(Me.dgCodes.DataSource, DataTable).Clear()

                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception

                Dim mobj_Error As New IG_Error

                mobj_Error.ErrorDate = DateTime.Now.ToString
                mobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                mobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                mobj_Error.StackTrace = ex.StackTrace
                mobj_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then mobj_Error.InnerException = ex.InnerException.ToString
                mobj_Error.FormName = Me.Name
                mobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Dim mobj_Answer As New DialogResult()
        mobj_Answer = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If mobj_Answer = DialogResult.Yes Then
            Try

                Dim mobj_EntityType As New IG_EntityType

                ' This is a plain string comparison, so only exactly "0" inserts. "00" or " 0"
                ' takes the update path with ID 0. The code and description are trimmed in both
                ' paths, so "  ABC " is saved as "ABC".
                If Me.txtID.Text = "0" Then

                    mobj_EntityType.EntityType = Me.txtCode.Text.Trim
                    mobj_EntityType.Descr = Me.txtDescr.Text.Trim

                    mobj_EntityType.InsertEntityType()
                Else

                    mobj_EntityType.EntityTypeID = CInt(Me.txtID.Text)
                    mobj_EntityType.EntityType = Me.txtCode.Text.Trim
                    mobj_EntityType.Descr = Me.txtDescr.Text.Trim

                    mobj_EntityType.UpdateEntityType()
                End If

                MessageBox.Show("Entity Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The helper reloads the grid so the inserted or updated row appears. This happens
                ' only if the save call did not throw.
                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception

                Dim mobj_Error As New IG_Error

                mobj_Error.ErrorDate = DateTime.Now.ToString
                mobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                mobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                mobj_Error.StackTrace = ex.StackTrace
                mobj_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then mobj_Error.InnerException = ex.InnerException.ToString
                mobj_Error.FormName = Me.Name
                mobj_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Any exception raised while the form closes, including from closing handlers, is
            ' caught and logged like the other handlers.
            Me.Close()

        Catch ex As Exception

            Dim mobj_Error As New IG_Error

            mobj_Error.ErrorDate = DateTime.Now.ToString
            mobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_Error.StackTrace = ex.StackTrace
            mobj_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then mobj_Error.InnerException = ex.InnerException.ToString
            mobj_Error.FormName = Me.Name
            mobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
