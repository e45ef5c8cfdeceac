' Maintenance form for the ad campaign type code table. On load it hands the grid, the three text
' boxes and the table and field names to a code table helper, which then manages the grid. Save
' and Delete work through an IG_AdCampaignType object and then ask that same helper to refill the
' grid. An ID of "0" in txtID is the shared signal that New sets and Save reads to choose insert
' over update. Each handler catches exceptions from its main work, records them through IG_Error
' and shows the message to the user.
Imports Xceed.Grid
Imports BelreNo

Public Class frmAdCampaignType
    Inherits WC_WindowsForm

    Dim mobj_DataGrid As GridControl = dgCodes

    ''' <summary>
    ''' A single helper per form, configured once in Load and reused by Save and Delete to refill
    ''' the grid.
    ''' </summary>
    Private mobj_CodeTableHelper As New IG_CodeTableHelper

#Region " Form Events "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Every helper property is set before ApplySetup runs below. The field names must
            ' match the columns of the named table.
            mobj_CodeTableHelper.DataGrid = dgCodes
            mobj_CodeTableHelper.FieldName_Code = "AdCampaignType"
            mobj_CodeTableHelper.FieldName_Descr = "Descr"
            mobj_CodeTableHelper.FieldName_ID = "AdCampaignTypeID"
            mobj_CodeTableHelper.Form = Me
            mobj_CodeTableHelper.TableName = "AdCampaignType"
            mobj_CodeTableHelper.TextBox_Code = txtCode
            mobj_CodeTableHelper.TextBox_Descr = txtDescr
            mobj_CodeTableHelper.TextBox_ID = txtID

            ' Called only after all the wiring above, so the helper sees the complete
            ' configuration.
            mobj_CodeTableHelper.ApplySetup()

        Catch ex As Exception
            ' Logs when the error happened, who hit it, which database and which form, plus the
            ' stack trace. The inner exception is added only when one exists.
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (Not ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


#Region "Control Events"

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor
        Try
            ' "0" marks an unsaved record. Save tests for exactly this string to decide between
            ' insert and update.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (Not ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor
        Dim dlgResult As DialogResult = Nothing
        ' The confirmation sits outside the Try. Answering No skips everything and only resets the
        ' cursor.
        dlgResult = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objAdCampaignType As New IG_AdCampaignType

                ' CInt throws if txtID is empty or not numeric. That exception lands in the Catch
                ' below and is logged and shown, so nothing is deleted.
                objAdCampaignType.AdCampaignTypeID = CInt(txtID.Text)
                objAdCampaignType.DeleteAdCampaignType()

                MessageBox.Show("Ad Campaign Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Empties the DataTable bound to the grid before the helper refills it, so the
                ' deleted row is no longer listed. The cast fails if the grid's source is not a
                ' DataTable, and that failure is also caught.
                CType(dgCodes.DataSource, DataTable).Clear()
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error()
                objError.ErrorDate = Date.Now.ToString()
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If (Not ex.InnerException Is Nothing) Then
                    objError.InnerException = ex.InnerException.ToString()
                End If
                objError.FormName = Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor
        Dim dlgResult As DialogResult = Nothing
        dlgResult = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgResult = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objAdCampaignType As New IG_AdCampaignType
                ' For example, after New, txtID is "0", so only the code and description are sent
                ' and InsertAdCampaignType runs. A loaded record with ID "12" becomes
                ' AdCampaignTypeID 12 and goes to UpdateAdCampaignType.
                If txtID.Text = "0" Then
                    ' Both the code and the description are trimmed before saving, so "  WEB " is
                    ' stored as "WEB".
                    objAdCampaignType.AdCampaignType = txtCode.Text.Trim
                    objAdCampaignType.Descr = txtDescr.Text.Trim
                    objAdCampaignType.InsertAdCampaignType()
                Else
                    objAdCampaignType.AdCampaignTypeID = CInt(txtID.Text)
                    objAdCampaignType.AdCampaignType = txtCode.Text.Trim
                    objAdCampaignType.Descr = txtDescr.Text.Trim
                    objAdCampaignType.UpdateAdCampaignType()
                End If
                MessageBox.Show("Ad Campaign Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Refreshes the grid after either branch. Unlike Delete, the bound table is not
                ' cleared first.
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error()
                objError.ErrorDate = Date.Now.ToString()
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If (Not ex.InnerException Is Nothing) Then
                    objError.InnerException = ex.InnerException.ToString()
                End If
                objError.FormName = Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Sits outside the If and the Try, so the cursor is restored whether the save succeeded,
        ' failed or was declined.
        Cursor = Cursors.Default
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The wait cursor and Try follow the same pattern as the other buttons, so a failure while
        ' closing is logged like any other error.
        Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (Not ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
