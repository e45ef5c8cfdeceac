' Maintains the AffinityMemberType code table through a form whose grid and code, description and
' ID text boxes are wired to one IG_CodeTableHelper at load. The ID text box carries the mode. New
' sets it to "0", and Save then inserts when it reads "0" and otherwise updates the record with
' that numeric ID. Delete removes the record whose ID it holds. After a successful delete or save
' the helper refills the grid. Every handler records any exception through IG_Error with time,
' user, database, stack and form name, then shows its message.
Imports BelreNo

Public Class frmAffinityMemberTypes
    Inherits WC_WindowsForm
    Private mobj_DataGrid As Xceed.Grid.GridControl = Me.dgCodes
    ''' <summary>
    ''' Shared by Load, which configures it, and by Delete and Save, which ask it to reload the
    ''' grid's data.
    ''' </summary>
    Private mobj_CodeTableHelper As IG_CodeTableHelper = New IG_CodeTableHelper

    ''' <summary>
    ''' Every property is assigned before ApplySetup so that the helper sees the full table, field
    ''' and control mapping when it sets itself up.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            mobj_CodeTableHelper.DataGrid = Me.dgCodes
            ' These strings are passed to the helper as field and table names, so they must name
            ' the columns and table it works against.
            mobj_CodeTableHelper.FieldName_Code = "AffinitymemberType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "AffinityMemberTypeID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "AffinityMemberType"
            mobj_CodeTableHelper.TextBox_Code = Me.txtCode
            mobj_CodeTableHelper.TextBox_Descr = Me.txtDescr
            mobj_CodeTableHelper.TextBox_ID = Me.txtID
            mobj_CodeTableHelper.ApplySetup()

        Catch ex As Exception
            ' Error record built from the exception and current session, stored through
            ' RecordError, then shown to the user; the same pattern closes every handler below.
            Dim obj_Error As IG_Error = New IG_Error
            obj_Error.ErrorDate = DateTime.Now.ToString
            obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj_Error.StackTrace = ex.StackTrace
            obj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                obj_Error.InnerException = ex.InnerException.ToString
            End If
            obj_Error.FormName = Me.Name
            obj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        ' The wait cursor is set before the Try and reset after it, so it is restored whether or
        ' not the body throws.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' "0" is the marker that Save tests to choose insert over update.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""

        Catch ex As Exception
            Dim obj_Error As IG_Error = New IG_Error
            obj_Error.ErrorDate = DateTime.Now.ToString
            obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj_Error.StackTrace = ex.StackTrace
            obj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                obj_Error.InnerException = ex.InnerException.ToString
            End If
            obj_Error.FormName = Me.Name
            obj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor

        ' The constructed value is replaced at once by the user's answer; anything other than Yes
        ' skips the delete entirely.
        Dim msgResult As New DialogResult

        msgResult = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgResult = Windows.Forms.DialogResult.Yes Then

            Try

                Dim obj_AffinityMemberType As New IG_AffinityMemberType

                ' CInt throws on empty or non-numeric text such as "", and the exception lands in
                ' the Catch below, so nothing is deleted.
                obj_AffinityMemberType.AffinityMemberTypeID = CInt(txtID.Text)

                obj_AffinityMemberType.DeleteAffinityMemberType()

                MessageBox.Show("Affinity Member Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Existing rows are cleared before the helper refills the table, so the grid shows
                ' only the reloaded rows; a data source that is not a DataTable makes the cast
                ' throw into the Catch.
                CType(dgCodes.DataSource, DataTable).Clear()

                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim obj_Error As IG_Error = New IG_Error
                obj_Error.ErrorDate = DateTime.Now.ToString
                obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                obj_Error.StackTrace = ex.StackTrace
                obj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    obj_Error.InnerException = ex.InnerException.ToString
                End If
                obj_Error.FormName = Me.Name
                obj_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Me.Cursor = Cursors.WaitCursor

        Dim msgResult As New DialogResult

        msgResult = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgResult = Windows.Forms.DialogResult.Yes Then

            Try

                Dim objAffinityMemberType As New IG_AffinityMemberType

                ' For example, txtID "0" with code "  ABC " inserts code "ABC", while txtID "17"
                ' updates record 17 with the same trimmed values.
                If txtID.Text = "0" Then

                    objAffinityMemberType.AffinityMemberType = txtCode.Text.Trim
                    objAffinityMemberType.Descr = txtDescr.Text.Trim


                    objAffinityMemberType.InsertAffinityMemberType()

                    'New code, need to add.
                Else
                    ' Edit Mode
                    objAffinityMemberType.AffinityMemberTypeID = CInt(txtID.Text)
                    objAffinityMemberType.AffinityMemberType = txtCode.Text.Trim
                    objAffinityMemberType.Descr = txtDescr.Text.Trim


                    objAffinityMemberType.UpdateAffinityMemberType()

                End If

                MessageBox.Show("Affinity Member Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Refreshes the grid only after the insert or update returned without throwing; on
                ' failure the Catch runs and the grid is left as it was.
                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim obj_Error As IG_Error = New IG_Error
                obj_Error.ErrorDate = DateTime.Now.ToString
                obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                obj_Error.StackTrace = ex.StackTrace
                obj_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    obj_Error.InnerException = ex.InnerException.ToString
                End If
                obj_Error.FormName = Me.Name
                obj_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        ' Close is wrapped like the other handlers so an exception raised while closing is logged
        ' and shown rather than left unhandled.
        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Close()

        Catch ex As Exception
            Dim obj_Error As IG_Error = New IG_Error
            obj_Error.ErrorDate = DateTime.Now.ToString
            obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj_Error.StackTrace = ex.StackTrace
            obj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                obj_Error.InnerException = ex.InnerException.ToString
            End If
            obj_Error.FormName = Me.Name
            obj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after the Try completes or its Catch handles the exception, returning the normal
        ' cursor in both cases.
        Me.Cursor = Cursors.Default

    End Sub

End Class
