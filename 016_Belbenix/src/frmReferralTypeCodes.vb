''' <summary>
''' Maintains the ReferralType lookup table: codes are read into dsCodes and shown in dgCodes, a
''' selected row's code and description are copied into the text boxes, and Save, Delete and Cancel
''' act on those boxes and then reload everything. txtCodeOLD holds the code as it was loaded, so a
''' blank value makes Save insert and a filled one makes it update, with the old code passed along.
''' A second grid lists the strings from GetSystemReferralCodes. Save and delete failures are logged
''' through IG_Error, and their message is shown instead of a result.
''' </summary>
Public Class frmReferralTypeCodes
    Inherits WC_WindowsForm

#Region "FORM METHODS / EVENTS"


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim _FormSetUp As New FormSetUp

        _FormSetUp.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from the database and selects the first row, filling all three text
    ''' boxes from it.
    ''' </summary>
    Private Sub LoadCodes()

        Dim _ReturnMsg As String

        Try
            ' Clearing first keeps each reload from adding rows on top of those from the previous
            ' fill.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select ReferralType, ReferralTypeDescr " & _
                                                "From ReferralType " & _
                                                "Order By ReferralType ASC"


            daCodes.Fill(dsCodes)
            ' Column 0 is ReferralType and column 1 is ReferralTypeDescr, following the select
            ' order that the Item lookups below rely on.
            dgCodes.DataMember = dsCodes.Tables(0).TableName

            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString

            ' A filled txtCodeOLD marks the shown record as existing, so SaveCode will update it
            ' rather than insert.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

            '### System Referral Codes
            Dim _IG_ReferralType As New IG_ReferralType
            _ReturnMsg = ""

            ' Cleared on every load so the system codes are not listed twice after a save, delete
            ' or cancel.
            Me.dgSystemCodes.DataRows.Clear()

            ' Each returned string becomes one row with the value in its first cell, and EndEdit
            ' commits that row to the grid.
            For Each _ReturnMsg In _IG_ReferralType.GetSystemReferralCodes
                Dim RowA As New Xceed.Grid.DataRow
                RowA = Me.dgSystemCodes.DataRows.AddNew
                RowA.Cells.Item(0).Value = _ReturnMsg
                RowA.EndEdit()
            Next


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Blanking txtCodeOLD is what makes the next save go down the insert path.
    ''' </summary>
    Private Sub NewCode()

        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""

    End Sub

    ''' <summary>
    ''' Inserts when txtCodeOLD is blank after trimming, otherwise updates, returning the business
    ''' object's message or the exception text. Example: after clicking row "ABC" and typing "ABD",
    ''' UpdateCode runs with Code "ABD" and CodeOLD "ABC"; after New, CodeOLD is "" and InsertCode
    ''' runs.
    ''' </summary>
    Private Function SaveCode() As String

        Try

            If txtCodeOLD.Text.Trim = "" Then

                Dim _IG_ReferralType As New IG_ReferralType

                _IG_ReferralType.Code = txtCode.Text
                _IG_ReferralType.Descr = txtDescr.Text
                _IG_ReferralType.CodeOLD = txtCodeOLD.Text

                Return _IG_ReferralType.InsertCode

            Else

                Dim _IG_ReferralType As New IG_ReferralType

                _IG_ReferralType.Code = txtCode.Text
                _IG_ReferralType.Descr = txtDescr.Text
                _IG_ReferralType.CodeOLD = txtCodeOLD.Text

                Return _IG_ReferralType.UpdateCode

            End If

        Catch ex As Exception

            ' Logs time, user, database, stack, message, inner exception and form name before
            ' returning the message for display.
            Dim _Error As New IG_Error

            _Error.ErrorDate = Date.Now.ToString
            _Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            _Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            _Error.StackTrace = ex.StackTrace
            _Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                _Error.InnerException = ex.InnerException.ToString
            End If
            _Error.FormName = Me.Name
            _Error.RecordError()

            Return ex.Message

        End Try

    End Function

    ''' <summary>
    ''' Uses txtCode, not txtCodeOLD, so an edited but unsaved code is the one passed to DeleteCode.
    ''' </summary>
    Private Function DeleteCode() As String

        Try

            Dim _IG_ReferralType As New IG_ReferralType

            _IG_ReferralType.Code = txtCode.Text
            _IG_ReferralType.Descr = txtDescr.Text

            Return _IG_ReferralType.DeleteCode

        Catch ex As Exception

            Dim _Error As New IG_Error

            _Error.ErrorDate = Date.Now.ToString
            _Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            _Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            _Error.StackTrace = ex.StackTrace
            _Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                _Error.InnerException = ex.InnerException.ToString
            End If
            _Error.FormName = Me.Name
            _Error.RecordError()

            Return ex.Message

        End Try

    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Discards unsaved edits by reloading, which also returns the selection to the first row.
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
        ' The DialogResult's name is compared to "Yes"; the string SaveCode returns is shown, then
        ' the reload picks up the change and reselects the first row.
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

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Loading the clicked row also sets txtCodeOLD, so a following save updates this code.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim _ExcelExport As New IG_ExcelExport
        ' Exports the table as last loaded from the database, not any unsaved edits in the text
        ' boxes.
        _ExcelExport.CreateExcelFile(Me.dsCodes, Me.dsCodes.Tables(0).TableName)
        _ExcelExport = Nothing
    End Sub
#End Region

End Class
