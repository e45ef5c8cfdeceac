' Maintains the CommitteeType lookup table through a grid of codes and three text boxes that
' mirror the selected row. LoadCodes refills the dataset and copies the first row into the boxes,
' and a grid click copies the clicked row. txtCodeOLD records which code was loaded, so Save
' inserts when it is empty and updates otherwise. Save and Delete ask for confirmation, show the
' string their IG_CommitteeType call returns, then reload the grid.
Imports WC_Comm
Imports BelreNo
Imports WelviNo
Imports System.Data.SqlClient

Public Class frmCommitteeTypeCodes
    Inherits WC_WindowsForm


#Region "Form setup and load"

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim o_formsetup As New Belbenix.FormSetUp
        o_formsetup.ApplyDefaults(Me)


        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clearing first keeps a reload from appending a second copy of every row to the
            ' existing table.
            dsCodes.Clear()

            daCodes.SelectCommand.CommandText = "Select CommitteeType, Descr From CommitteeType Order By CommitteeType ASC"
            daCodes.Fill(dsCodes)
            ' The grid shows the rows Fill just added once it is bound to the first table's name.
            ' Columns 0 and 1, read below, follow the Select order: CommitteeType, then Descr.
            Me.dgCodes.DataMember = Me.dsCodes.Tables(0).TableName


            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' The loaded code is kept apart from txtCode so that an edit to txtCode can be told
            ' apart from the stored value, and SaveCode depends on this.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

        Catch ex As Exception
            Throw (ex)
        End Try


    End Sub

#End Region


#Region "Save and new"
    ''' <summary>
    ''' Blanking txtCodeOLD as well is what turns the next Save into an insert rather than an
    ''' update.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""

    End Sub

    ''' <summary>
    ''' Returns a message for the user instead of throwing: the result of InsertCode or UpdateCode,
    ''' or the exception text after it is recorded through IG_Error. After NewCode, txtCodeOLD is ""
    ''' and InsertCode runs. After a row is selected, txtCodeOLD holds that row's code, and
    ''' UpdateCode gets both the edited Code and the original CodeOLD.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            If txtCodeOLD.Text.Trim = "" Then

                Dim o_code As New IG_CommitteeType

                o_code.Code = txtCode.Text
                o_code.Descr = txtDescr.Text
                o_code.CodeOLD = txtCodeOLD.Text
                Return o_code.InsertCode()

            Else

                Dim o_code As New IG_CommitteeType

                o_code.Code = txtCode.Text
                o_code.Descr = txtDescr.Text
                o_code.CodeOLD = txtCodeOLD.Text
                Return o_code.UpdateCode()


            End If
        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name

            oError.RecordError()
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Only Code and Descr are set, so the row to delete comes from what txtCode currently holds,
    ''' not from txtCodeOLD. Failures are recorded and returned as text, as in SaveCode.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim o_code As New IG_CommitteeType

            o_code.Code = txtCode.Text
            o_code.Descr = txtDescr.Text
            Return o_code.DeleteCode()

        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name

            oError.RecordError()
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Reloading drops unsaved edits and puts the boxes back on the first row.
    ''' </summary>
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

        ' The dialog result is compared by its string name, so only the Yes button goes on.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading moves the selection back to row 0 and refreshes txtCodeOLD, so the next
            ' Save updates rather than inserts.
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Setting txtCodeOLD here puts Save on the update path for the clicked row.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcelExport.Click
        Dim ExcelExport As New IG_ExcelExport
        ' The whole dataset is exported under its first table's name, so the file holds the last
        ' load and not unsaved text-box edits.
        ExcelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        ExcelExport = Nothing
    End Sub

#End Region



End Class
