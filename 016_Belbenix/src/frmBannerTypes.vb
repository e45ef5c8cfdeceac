''' <summary>
''' Maintains the banner type code table: a grid lists the rows, and three text boxes hold the
''' selected row's ID, code and description. On load, a shared code-table helper is told which grid,
''' table, field names and text boxes to use. New blanks the boxes and sets the ID to "0", which
''' Save reads to choose an insert over an update. Delete and Save go through IG_BannerType, then
''' have the helper reload the grid. Every Try block in the form logs failures through IG_Error and
''' shows the exception message.
''' </summary>
Public Class frmBannerTypes
    Inherits WC_WindowsForm


    Private mobj_DataGrid As Xceed.Grid.GridControl = dgBannerTypes
    ''' <summary>
    ''' The one helper is set up in Load and reused by Delete and Save to reload the grid, so those
    ''' handlers depend on the configuration Load gives it.
    ''' </summary>
    Private mobj_CodeTableHelper As IG_CodeTableHelper = New IG_CodeTableHelper

    ''' <summary>
    ''' Every helper property is assigned before ApplySetup is called, so ApplySetup runs with the
    ''' full grid, table, field and text box configuration.
    ''' </summary>
    Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            mobj_CodeTableHelper.DataGrid = dgBannerTypes
            mobj_CodeTableHelper.FieldName_Code = "BannerType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            ' The code, description and ID field names are paired with the txtCode, txtDescr and
            ' txtID boxes set below.
            mobj_CodeTableHelper.FieldName_ID = "BannerTypeID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "BannerType"
            mobj_CodeTableHelper.TextBox_Code = txtCode
            mobj_CodeTableHelper.TextBox_Descr = txtDescr
            mobj_CodeTableHelper.TextBox_ID = txtID
            mobj_CodeTableHelper.ApplySetup()
        Catch myException As Exception
            ' Builds an error record from the time, the current user and database of the
            ' application instance, the exception's stack trace and message, and this form's name.
            ' It saves the record before showing the message.
            Dim myBelbenixError As IG_Error = New IG_Error
            myBelbenixError.ErrorDate = DateTime.Now.ToString
            myBelbenixError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myBelbenixError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myBelbenixError.StackTrace = myException.StackTrace
            myBelbenixError.ErrorMessage = myException.Message
            ' The inner exception is read only when one exists, so a missing inner exception adds
            ' nothing to the record.
            If myException.InnerException IsNot Nothing Then myBelbenixError.InnerException = myException.InnerException.ToString
            myBelbenixError.FormName = Me.Name
            myBelbenixError.RecordError()
            MessageBox.Show(myException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        ' The cursor is reset after the Try block, so it is restored whether or not the catch ran.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' "0" is the marker for an unsaved row, and Save compares against exactly this string.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
        Catch myException As Exception
            Dim myBelbenixError As IG_Error = New IG_Error
            myBelbenixError.ErrorDate = DateTime.Now.ToString
            myBelbenixError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myBelbenixError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myBelbenixError.StackTrace = myException.StackTrace
            myBelbenixError.ErrorMessage = myException.Message
            If myException.InnerException IsNot Nothing Then myBelbenixError.InnerException = myException.InnerException.ToString
            myBelbenixError.FormName = Me.Name
            myBelbenixError.RecordError()
            MessageBox.Show(myException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ans As DialogResult = Nothing
        ' The wait cursor stays on while the confirmation box is open, and answering No skips
        ' straight to the cursor reset.
        ans = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = Windows.Forms.DialogResult.Yes Then
            Try
                Dim mobj_bannerType As IG_BannerType = New IG_BannerType
                ' CInt throws if the ID box holds non-numeric text, and that error is logged and
                ' shown by the catch below.
                mobj_bannerType.BannerTypeID = CInt(txtID.Text)
                mobj_bannerType.DeletebannerType()
                MessageBox.Show("Banner Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The cast requires the grid's DataSource to be a DataTable. The table is emptied
                ' before the helper refills it from the database.
                CType(dgBannerTypes.DataSource, DataTable).Clear()
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch myException As Exception
                Dim myBelbenixError As IG_Error = New IG_Error
                myBelbenixError.ErrorDate = DateTime.Now.ToString
                myBelbenixError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                myBelbenixError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                myBelbenixError.StackTrace = myException.StackTrace
                myBelbenixError.ErrorMessage = myException.Message
                If myException.InnerException IsNot Nothing Then myBelbenixError.InnerException = myException.InnerException.ToString
                myBelbenixError.FormName = Me.Name
                myBelbenixError.RecordError()
                MessageBox.Show(myException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ans As DialogResult = Nothing
        ans = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = Windows.Forms.DialogResult.Yes Then
            Try
                Dim mobj_bannerType As IG_BannerType = New IG_BannerType
                ' After New, txtID is "0", so only the code and description are set and
                ' InsertbannerType is called. Any other value, such as "12", is converted to
                ' BannerTypeID 12 and UpdatebannerType is called.
                If txtID.Text = "0" Then
                    ' Trim removes surrounding spaces, so " AB " is stored as "AB".
                    mobj_bannerType.BannerType = txtCode.Text.Trim
                    mobj_bannerType.Descr = txtDescr.Text.Trim
                    mobj_bannerType.InsertbannerType()
                Else
                    mobj_bannerType.BannerTypeID = CInt(txtID.Text)
                    mobj_bannerType.BannerType = txtCode.Text.Trim
                    mobj_bannerType.Descr = txtDescr.Text.Trim
                    mobj_bannerType.UpdatebannerType()
                End If

                MessageBox.Show("Banner Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is reloaded after a successful insert or update, so it shows the saved
                ' values.
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch myException As Exception
                Dim myBelbenixError As IG_Error = New IG_Error
                myBelbenixError.ErrorDate = DateTime.Now.ToString
                myBelbenixError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                myBelbenixError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                myBelbenixError.StackTrace = myException.StackTrace
                myBelbenixError.ErrorMessage = myException.Message
                If myException.InnerException IsNot Nothing Then myBelbenixError.InnerException = myException.InnerException.ToString
                myBelbenixError.FormName = Me.Name
                myBelbenixError.RecordError()
                MessageBox.Show(myException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closing runs inside the Try block, so an exception raised while the form closes is
            ' logged like the others.
            Me.Close()
        Catch myException As Exception
            Dim myBelbenixError As IG_Error = New IG_Error
            myBelbenixError.ErrorDate = DateTime.Now.ToString
            myBelbenixError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myBelbenixError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myBelbenixError.StackTrace = myException.StackTrace
            myBelbenixError.ErrorMessage = myException.Message
            If myException.InnerException IsNot Nothing Then myBelbenixError.InnerException = myException.InnerException.ToString
            myBelbenixError.FormName = Me.Name
            myBelbenixError.RecordError()
            MessageBox.Show(myException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
