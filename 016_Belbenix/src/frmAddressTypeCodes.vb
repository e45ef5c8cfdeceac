' Maintains the AddressType lookup table through a form with a grid, text boxes and three
' checkboxes. LoadCodes fills dsCodes from the database and copies the current grid row into the
' edit controls, and a grid click does the same copy. txtCodeOLD holds the code of the row being
' edited and is the shared state: SaveCode inserts when it is blank and updates otherwise, and
' NewCode blanks it. Save and Delete ask for confirmation, show the returned message, then call
' LoadCodes so the grid and controls match the table again.
Imports BelreNo

Public Class frmAddressTypeCodes
    Inherits WC_WindowsForm


    Private Sub frmAffCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection string is set before LoadCodes runs its first fill, and the wait cursor
        ' covers both the defaults and the load.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.Cursor = Cursors.WaitCursor

        Dim zForm As New FormSetUp

        zForm.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub


    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            ' ISNULL turns a missing Public value into 0, so the boolean read of column 4 below
            ' does not meet DBNull. The grid column indexes 0 to 4 used in this form follow the
            ' order of this select list.
            daCodes.SelectCommand.CommandText = "Select AddressType, Descr, BillingDefault, MailingDefault, ISNULL([Public], 0) AS [Public] From AddressType Order By AddressType ASC"

            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName

            ' Reading row 0 needs at least one AddressType row; otherwise the indexer throws, and
            ' the Catch passes the exception on to the caller.
            dgCodes.CurrentRowIndex = 0

            txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
            ' txtCodeOLD keeps the stored code, so a user can edit txtCode and SaveCode still
            ' knows which row to change. For example, selecting "HOME" and typing "WORK" sends
            ' Code "WORK" with CodeOLD "HOME" to UpdateCode.
            txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            chkBillingDefault.Checked = dgCodes(dgCodes.CurrentRowIndex, 2)
            chkMailingDefault.Checked = dgCodes(dgCodes.CurrentRowIndex, 3)
            chkPublic.Checked = dgCodes(dgCodes.CurrentRowIndex, 4)

        Catch Exp As Exception
            Throw (Exp)
        End Try
    End Sub

    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        ' A blank txtCodeOLD is what makes the next SaveCode call InsertCode instead of
        ' UpdateCode.
        txtCodeOLD.Text = ""
        chkBillingDefault.Checked = False
        chkMailingDefault.Checked = False
        chkPublic.Checked = False
    End Sub
    ''' <summary>
    ''' Returns the message from InsertCode or UpdateCode, or the exception message after logging
    ''' it, so the caller always has text to show.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            ' Trim makes a whitespace-only old code count as blank, which selects the insert
            ' branch.
            If txtCodeOLD.Text.Trim = "" Then
                Dim zCode As New IG_AddressType
                zCode.Code = txtCode.Text
                zCode.Descr = txtDescr.Text
                zCode.CodeOLD = txtCodeOLD.Text
                ' Checkbox states are stored as the integers 1 and 0.
                If chkBillingDefault.Checked Then zCode.BillingDefault = 1 Else zCode.BillingDefault = 0
                If chkMailingDefault.Checked Then zCode.MailingDefault = 1 Else zCode.MailingDefault = 0
                If chkPublic.Checked Then zCode.Public = 1 Else zCode.Public = 0

                Dim Errmsg = zCode.InsertCode()
                Return Errmsg
            Else
                Dim zCode As New IG_AddressType
                zCode.Code = txtCode.Text
                zCode.Descr = txtDescr.Text
                zCode.CodeOLD = txtCodeOLD.Text
                If chkBillingDefault.Checked Then zCode.BillingDefault = 1 Else zCode.BillingDefault = 0
                If chkMailingDefault.Checked Then zCode.MailingDefault = 1 Else zCode.MailingDefault = 0
                If chkPublic.Checked Then zCode.Public = 1 Else zCode.Public = 0

                Dim Errmsg = zCode.UpdateCode()
                Return Errmsg
            End If
        Catch Exp As Exception

            ' The failure is recorded with user, database, stack trace and form name, and its
            ' message is returned instead of being rethrown.
            Dim zError As New IG_Error
            zError.ErrorDate = Date.Now.ToString
            zError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            zError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            zError.StackTrace = Exp.StackTrace
            zError.ErrorMessage = Exp.Message
            If Not Exp.InnerException Is Nothing Then zError.InnerException = Exp.InnerException.ToString
            zError.FormName = Me.Name
            zError.RecordError()
            Return Exp.Message

        End Try
    End Function

    ''' <summary>
    ''' Sends the current code and its stored code to DeleteCode, and logs and returns exception
    ''' messages the same way SaveCode does.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim zCode As New IG_AddressType
            zCode.Code = txtCode.Text
            zCode.CodeOLD = txtCodeOLD.Text
            zCode.Descr = txtDescr.Text

            Dim Errmsg = zCode.DeleteCode()
            Return Errmsg
        Catch Exp As Exception
            Dim zError As New IG_Error
            zError.ErrorDate = Date.Now.ToString
            zError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            zError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            zError.StackTrace = Exp.StackTrace
            zError.ErrorMessage = Exp.Message
            If Not Exp.InnerException Is Nothing Then zError.InnerException = Exp.InnerException.ToString
            zError.FormName = Me.Name
            zError.RecordError()
            Return Exp.Message
        End Try
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Reloading from the database throws away unsaved edits and moves the selection back to
        ' row 0.
        LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' DialogResult.ToString gives the member name, so "Yes" is compared below.
        Dim result As String = System.Windows.Forms.MessageBox.Show("Are you sure you want to save this code?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information).ToString

        If result = "Yes" Then
            System.Windows.Forms.MessageBox.Show(SaveCode(), "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            ' Reloading after the save also resets the edit controls to row 0, not to the saved
            ' record.
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor
        Dim result As String = System.Windows.Forms.MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information).ToString

        If result = "Yes" Then
            System.Windows.Forms.MessageBox.Show(DeleteCode(), "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Copies the clicked row into the controls, the same way LoadCodes does, including
        ' resetting txtCodeOLD.
        txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        chkBillingDefault.Checked = dgCodes(dgCodes.CurrentRowIndex, 2)
        chkMailingDefault.Checked = dgCodes(dgCodes.CurrentRowIndex, 3)
        chkPublic.Checked = dgCodes(dgCodes.CurrentRowIndex, 4)
    End Sub


    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        With New IG_ExcelExport
            ' Exports the rows currently held in dsCodes, which include no unsaved edits from the
            ' text boxes.
            .CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        End With
    End Sub
End Class
