' Maintains the ListingType table through a grid and a set of text boxes. LoadCodes fills dsCodes
' through daCodes, binds it to the grid, and copies the first row into the text boxes. Clicking a
' grid row copies that row into the boxes. Save inserts or updates depending on whether the ID box
' is blank, and Delete removes the record by its ID. After either action the form reloads, and
' failures are logged through IG_Error and shown as message text.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmListingTypeCodes
    Inherits WC_WindowsForm

#Region "Form Initialization"

    ''' <summary>
    ''' Editing is limited by username. Unless the lowercased name is "vendoradmin" or
    ''' "clientadmin", all four edit buttons are disabled, leaving the list read-only.
    ''' </summary>
    Private Sub frmListingTypeCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

        If WC_ApplicationManager.ApplicationInstance.WC_Username.ToLower() <> "vendoradmin" And WC_ApplicationManager.ApplicationInstance.WC_Username.ToLower() <> "clientadmin" Then

            cmdNew.Enabled = False
            cmdSave.Enabled = False
            cmdDelete.Enabled = False
            cmdCancel.Enabled = False

        End If
    End Sub

#End Region
    ''' <summary>
    ''' Reloads the data and rebinds the grid. When at least one row exists, it selects the first
    ''' row and fills the boxes from it. With an empty table the boxes keep their previous contents.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            ' The column order in this select sets the grid indices used below and in
            ' dgCodes_click: 0 code, 1 description, 2 ID, 3 listing CSS class, 4 detail CSS class.
            ' Reordering the columns would shift every mapping.
            daCodes.SelectCommand.CommandText = "Select ListingType, Descr, ListingTypeID, CssClass_Listing, CssClass_Detail From ListingType Order By ListingType ASC"
            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName

            If dsCodes.Tables(0).Rows.Count > 0 Then
                dgCodes.CurrentRowIndex = 0
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
                txtCssClassListing.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
                txtCssClassDetail.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Blanking txtID is what makes the next SaveCode insert a new record rather than update one.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtID.Text = ""
        txtCssClassListing.Text = ""
        txtCssClassDetail.Text = ""
    End Sub
    ''' <summary>
    ''' Fills an IG_ListingType from the boxes and stamps the change time and user. It returns the
    ''' business object's result string, or the exception message after logging, so the caller
    ''' always has text to display.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim objCode As New IG_ListingType
            objCode.DateChanged = DateTime.Now.ToString
            objCode.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objCode.ListingType = txtCode.Text
            objCode.Descr = txtDescr.Text
            objCode.CssClassListing = txtCssClassListing.Text
            objCode.CssClassDetail = txtCssClassDetail.Text

            ' A blank or whitespace-only ID means insert, and only then is DateCreated set. Any
            ' other ID goes to update, and a non-numeric ID makes CInt throw into the catch.
            If txtID.Text.Trim = "" Then
                objCode.DateCreated = DateTime.Now.ToString
                Return objCode.InsertListingType
            Else
                objCode.ListingTypeID = CInt(txtID.Text)
                Return objCode.UpdateListingType
            End If
        Catch ex As Exception
            ' The error record captures the user, database, form name, stack trace, message and,
            ' when present, the inner exception.
            Dim myError As New IG_Error

            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()

            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' After New, txtID is empty, so CInt throws and the catch logs and returns the message instead
    ''' of deleting.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim objCode As New IG_ListingType
            objCode.ListingTypeID = CInt(txtID.Text)

            Return objCode.DeleteListingType
        Catch ex As Exception
            Dim myError As New IG_Error

            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()

            Return ex.Message
        End Try
    End Function

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
        txtCssClassListing.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
        txtCssClassDetail.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The dialog result's name is compared with "Yes". The reload afterward resets the selection
    ''' to the first row.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Cancel discards unsaved edits by reloading from the database.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub
End Class
