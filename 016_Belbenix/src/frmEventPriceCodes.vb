''' <summary>
''' Windows form for maintaining event price type codes: it lists each code and description from the
''' EventPriceType table in a grid and copies the selected row into edit boxes, from which the user
''' saves, deletes or exports to Excel. Save and delete hand the box values to IG_EventPriceType and
''' then call LoadCodes, which refills the grid and resets the boxes to the first row. txtCodeOLD
''' keeps the code as it was read from the grid and is passed as CodeOLD next to the possibly edited
''' code. Save and delete failures are recorded through IG_Error and their message is shown instead
''' of thrown.
''' </summary>
Public Class frmEventPriceCodes
    Inherits WC_WindowsForm

    Private Sub frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim frmSU As New FormSetUp
        frmSU.ApplyDefaults(Me)

        LoadCodes()

        Me.dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Disposes the form as soon as it closes, so this instance can't be shown again.
        MyBase.Dispose()

    End Sub

#Region " Functions "

    Private Sub LoadCodes()
        Try

            ' Cleared first so that each reload replaces the rows instead of adding them to the
            ' ones already held.
            Me.dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select EventPriceType, Descr From EventPriceType Order By EventPriceType ASC"
            daCodes.Fill(dsCodes)

            Me.dgCodes.DataMember = dsCodes.Tables(0).TableName
            Me.dgCodes.CurrentRowIndex = 0

            ' Columns 0 and 1 follow the select list, so they hold EventPriceType and Descr.
            Me.txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            Me.txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString

            ' Holds the code as loaded, so it stays unchanged while the user edits txtCode.
            Me.txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the original code as well, so the next save carries no previous code for the record.
    ''' </summary>
    Private Sub NewCode()

        Me.txtCode.Text = ""
        Me.txtDescr.Text = ""
        Me.txtCodeOLD.Text = ""

    End Sub

    ''' <summary>
    ''' Returns the text shown to the user: whatever InsertCode returns, or the exception message on
    ''' failure.
    ''' </summary>
    Private Function SaveCode() As String

        Try

            Dim ig_et As New IG_EventPriceType
            ig_et.Code = Me.txtCode.Text
            ig_et.Descr = Me.txtDescr.Text
            ig_et.CodeOLD = Me.txtCodeOLD.Text

            Return ig_et.InsertCode

        Catch ex As Exception

            ' Records the failure with user, catalog, form name and inner exception before
            ' returning its message.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            Return ex.Message

        End Try

    End Function

    ''' <summary>
    ''' Identifies the record by the code currently typed in txtCode, not by txtCodeOLD.
    ''' </summary>
    Private Function DeleteCode() As String

        Try

            Dim ig_et As New IG_EventPriceType
            ig_et.Code = Me.txtCode.Text
            ig_et.Descr = Me.txtDescr.Text

            Return ig_et.DeleteCode

        Catch ex As Exception

            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            Return ex.Message

        End Try

    End Function

#End Region

#Region " Button Clicks "

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Cursor = Cursors.WaitCursor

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

        ' The DialogResult is compared through its name, so only the Yes button proceeds.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloads after success or failure alike, which moves the selection back to the first
            ' row.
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

#End Region

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        ' Reads the row under the grid's current index, keeping the edit boxes and txtCodeOLD in
        ' step with the selection.
        Me.txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Me.txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString

        Me.txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim excel As New IG_ExcelExport
        ' Exports the rows as last loaded into dsCodes, not any unsaved text in the edit boxes.
        excel.CreateExcelFile(Me.dsCodes, Me.dsCodes.Tables(0).TableName)

        excel = Nothing
    End Sub

End Class
