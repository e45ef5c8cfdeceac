' A Windows form for maintaining web content type codes. On load it hands the grid, the three text
' boxes and the table and field names to a code-table helper, and later calls that helper again to
' refresh the grid. New clears the boxes and puts "0" in the ID box, which Save reads as the
' signal to insert rather than update. Delete and Save each ask for confirmation, write through an
' IG_WebContentType object, and then refill the grid through the helper. Every handler catches its
' exceptions, records them through IG_Error with user, database, stack and form name, and shows
' the message.
Imports BelreNo

Public Class frmWebContentTypes
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Dim mobj_DataGrid As Xceed.Grid.GridControl = dgWebContentTypes
    ''' <summary>
    ''' Created with the form but only usable after frm_Load has set its properties and called
    ''' ApplySetup; the Save and Delete handlers rely on that setup when they call
    ''' FillCodeDataTable.
    ''' </summary>
    Dim mobj_CodeTableHelper As New IG_CodeTableHelper


    Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try

            'Create codes helper
            mobj_CodeTableHelper.DataGrid = dgWebContentTypes
            ' The three field names are the WebContentType columns for the code, the description
            ' and the ID, matching txtCode, txtDescr and txtID below.
            mobj_CodeTableHelper.FieldName_Code = "ContentType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "ContentTypeID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "WebContentType"
            mobj_CodeTableHelper.TextBox_Code = txtCode
            mobj_CodeTableHelper.TextBox_Descr = txtDescr
            mobj_CodeTableHelper.TextBox_ID = txtID
            ' Called last, after every property above has been assigned.
            mobj_CodeTableHelper.ApplySetup()

        Catch ex As Exception
            ' A failure during setup is recorded and shown, but the form still opens, possibly
            ' with an unconfigured helper.
            Dim exstr As New IG_Error
            exstr.ErrorDate = DateTime.Now.ToString
            exstr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            exstr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            exstr.StackTrace = ex.StackTrace
            exstr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                exstr.InnerException = ex.InnerException.ToString
            End If
            exstr.FormName = Me.Name
            exstr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' "0" is the value cmdSave_Click compares against to choose InsertWebContentType over
            ' UpdateWebContentType.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""

        Catch ex As Exception
            Dim exstr As New IG_Error
            exstr.ErrorDate = DateTime.Now.ToString
            exstr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            exstr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            exstr.StackTrace = ex.StackTrace
            exstr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                exstr.InnerException = ex.InnerException.ToString
            End If
            exstr.FormName = Me.Name
            exstr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        ' The wait cursor is already set while this confirmation is shown, and it stays set until
        ' the end of the handler.
        Dim dlgRes As New DialogResult
        dlgRes = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlgRes = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objWebContentType As New IG_WebContentType
                ' CInt throws on an empty or non-numeric ID box; the Catch below records that
                ' error and shows it. After New the box holds "0", so a delete is attempted with
                ' ID 0.
                objWebContentType.ContentTypeID = CInt(txtID.Text)

                objWebContentType.DeleteWebContentType()

                MessageBox.Show("Web Content Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Empties the DataTable bound to the grid before the helper refills it; this cast
                ' throws if the grid's DataSource is not a DataTable.
                CType(dgWebContentTypes.DataSource, DataTable).Clear()

                mobj_CodeTableHelper.FillCodeDataTable()

            Catch ex As Exception
                Dim exstr As New IG_Error
                exstr.ErrorDate = DateTime.Now.ToString
                exstr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                exstr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                exstr.StackTrace = ex.StackTrace
                exstr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    exstr.InnerException = ex.InnerException.ToString
                End If
                exstr.FormName = Me.Name
                exstr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Reached on both Yes and No, and also after a caught error, so the cursor is always
        ' restored.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Dim dlgRes As New DialogResult
        dlgRes = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlgRes = Windows.Forms.DialogResult.Yes Then
            Try

                Dim objWebContentType As New IG_WebContentType

                ' The exact string "0" means a new record: the object gets only a code and a
                ' description, with no ID. Any other text, such as "12", is converted and updates
                ' record 12.
                If txtID.Text = "0" Then
                    ' Code and description are trimmed before saving, so "  HTML " is stored as
                    ' "HTML".
                    objWebContentType.ContentType = txtCode.Text.Trim
                    objWebContentType.Descr = txtDescr.Text.Trim
                    objWebContentType.InsertWebContentType()
                Else
                    objWebContentType.ContentTypeID = CInt(txtID.Text)
                    objWebContentType.ContentType = txtCode.Text.Trim
                    objWebContentType.Descr = txtDescr.Text.Trim
                    objWebContentType.UpdateWebContentType()
                End If

                MessageBox.Show("Web Content Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Refills the grid so that the inserted or updated row appears; unlike delete, the
                ' bound table is not cleared first.
                mobj_CodeTableHelper.FillCodeDataTable()


            Catch ex As Exception
                Dim exstr As New IG_Error
                exstr.ErrorDate = DateTime.Now.ToString
                exstr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                exstr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                exstr.StackTrace = ex.StackTrace
                exstr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    exstr.InnerException = ex.InnerException.ToString
                End If
                exstr.FormName = Me.Name
                exstr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Runs whether the user answered Yes or No and whether the save succeeded or failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Wrapped like the other handlers so that an exception raised while closing is
            ' recorded and shown, not left unhandled.
            Me.Close()

        Catch ex As Exception
            Dim exstr As New IG_Error
            exstr.ErrorDate = DateTime.Now.ToString
            exstr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            exstr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            exstr.StackTrace = ex.StackTrace
            exstr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                exstr.InnerException = ex.InnerException.ToString
            End If
            exstr.FormName = Me.Name
            exstr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


End Class
