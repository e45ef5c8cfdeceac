' Maintains the list of contact type codes. The grid is filled from the ContactType table, and the
' selected row is copied into three text boxes. Save and delete build an IG_ContactType from those
' boxes and show the string it returns. After either one, the grid reloads from the database.
' txtCodeOLD keeps the code as it was taken from the grid, and New clears it. Failures in save or
' delete are logged through IG_Error, and the exception message is shown in place of the normal
' result.
Option Strict Off
Option Explicit On 

Imports BelreNo
Imports WC_Shared

Public Class frmContactTypeCodes
	Inherits WC_WindowsForm


#Region " Windows Form Designer generated code"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#End Region

	''' <summary>
	''' Applies the shared form defaults before loading the codes. If LoadCodes throws, the lines
	''' after it do not run, so the cursor stays as the wait cursor.
	''' </summary>
	Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		Dim Util As New FormSetUp
		Util.ApplyDefaults(Me)
		LoadCodes()

		Me.dgCodes.CurrentRowIndex = 0

		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Disposes the form as soon as it has closed.
	''' </summary>
	Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		Me.Dispose()
	End Sub

	''' <summary>
	''' Clearing the dataset first stops Fill from adding rows on top of the earlier load. Columns 0
	''' and 1 follow the select order: ContactType, then Descr.
	''' </summary>
	Private Sub LoadCodes()
		Try
            Me.dsCodes.Clear()
            Me.daCodes.SelectCommand.CommandText = "Select ContactType, Descr From ContactType Order By ContactType ASC"
            Me.daCodes.Fill(Me.dsCodes)
            Me.dgCodes.DataMember = Me.dsCodes.Tables(0).TableName
            Me.dgCodes.CurrentRowIndex = 0
            ' When the table is empty, the text boxes keep whatever they held before.
            If Me.dsCodes.Tables(0).Rows.Count > 0 Then
                txtCode.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 1).ToString
                txtCodeOLD.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 0).ToString
            End If
		Catch ex As System.Exception
			' Passes the error up to the caller, which is the Load handler or a button handler.
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Blanks txtCodeOLD as well, so the next save sends an empty CodeOLD.
	''' </summary>
	Private Sub NewCode()

        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""

    End Sub

	''' <summary>
	''' Returns the message from InsertCode, which cmdSave_Click displays. On an exception, it
	''' records the user, catalog, stack trace, inner exception and form name, then returns
	''' ex.Message so the caller displays it the same way.
	''' </summary>
	Private Function SaveCode() As String
		Try
            Dim ic_ct As IG_ContactType = New IG_ContactType
            ic_ct.Code = txtCode.Text
            ic_ct.Descr = txtDescr.Text
            ic_ct.CodeOLD = txtCodeOLD.Text
            Return ic_ct.InsertCode
		Catch ex As System.Exception
            Dim ig_er As IG_Error = New IG_Error
            ig_er.ErrorDate = Date.Now.ToString
            ig_er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_er.StackTrace = ex.StackTrace
            ig_er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ig_er.InnerException = ex.InnerException.ToString
            End If
            ig_er.FormName = Me.Name
            ig_er.RecordError()
            Return ex.Message
		End Try
	End Function

	''' <summary>
	''' Works like SaveCode, but CodeOLD is not set, so only Code and Descr are passed to
	''' DeleteCode.
	''' </summary>
	Private Function DeleteCode() As String
		Try
            Dim ic_ct As IG_ContactType = New IG_ContactType
            ic_ct.Code = txtCode.Text
            ic_ct.Descr = txtDescr.Text
            Return ic_ct.DeleteCode
		Catch ex As System.Exception
            Dim ig_er As IG_Error = New IG_Error
            ig_er.ErrorDate = Date.Now.ToString
            ig_er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_er.StackTrace = ex.StackTrace
            ig_er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ig_er.InnerException = ex.InnerException.ToString
            End If
            ig_er.FormName = Me.Name
            ig_er.RecordError()
            Return ex.Message
		End Try
	End Function

	''' <summary>
	''' Drops unsaved edits by reloading from the database, which moves the text boxes back to the
	''' first row.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		LoadCodes()
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		NewCode()
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' Compares the DialogResult text with "Yes". The grid reloads after the message appears,
		' whether the save succeeded or not.
		If MessageBox.Show("Are you sure you want to save this code?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information).ToString = "Yes" Then
			MessageBox.Show(SaveCode, "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
			LoadCodes()
		End If
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' Needs the same Yes answer. The grid reloads afterward even when DeleteCode returned an
		' error message.
		If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information).ToString = "Yes" Then
			MessageBox.Show(DeleteCode, "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
			LoadCodes()
		End If
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Copies the current grid row into the edit boxes, with the code also going into txtCodeOLD.
	''' </summary>
	Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
		txtCode.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 0).ToString
		txtDescr.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 1).ToString
		txtCodeOLD.Text = Me.dgCodes.Item(Me.dgCodes.CurrentRowIndex, 0).ToString
	End Sub

    Private Sub cmdExcelExport_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcelExport.Click

        ' Exports the rows from the last load, not any edits still sitting in the text boxes.
        Dim ExpUtil As New IG_ExcelExport
        ExpUtil.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        ExpUtil = Nothing

    End Sub

End Class
