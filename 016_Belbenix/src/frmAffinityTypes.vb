' Maintains the affinity-type code table. On load, the form hands its grid, its three text boxes,
' and the table and column names to a code table helper, which then drives the grid. New blanks
' the boxes and sets the ID to "0". Save inserts or updates through an IG_AffinityType object
' depending on that ID, while Delete removes the record whose ID is shown. Both then reload the
' grid through the same helper. Each handler wraps its main work in a Try that records the
' exception through IG_Error and shows its message.
Imports BelreNo

Public Class frmAffinityTypes

	'the object variable that is used to refer to the datagrid through out the form code.
	Dim mobj_DataGrid As Xceed.Grid.GridControl = dgCodes
	''' <summary>
	''' Shared by all handlers: Load configures it once, and Save and Delete ask it to reload the
	''' grid after changing the table.
	''' </summary>
	Dim mobj_CodeTableHelper As New IG_CodeTableHelper

#Region "FORM EVENT HANDLERS"

	Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try

			' Every property is assigned before ApplySetup is called, so the helper receives the
			' grid, text boxes, form and AffinityType table and column names in one setup pass.
			mobj_CodeTableHelper.DataGrid = dgCodes
			mobj_CodeTableHelper.FieldName_Code = "AffinityType"
			mobj_CodeTableHelper.FieldName_Descr = "Descr"
			mobj_CodeTableHelper.FieldName_ID = "AffinityTypeID"
			mobj_CodeTableHelper.Form = Me
			mobj_CodeTableHelper.TableName = "AffinityType"
			mobj_CodeTableHelper.TextBox_Code = txtCode
			mobj_CodeTableHelper.TextBox_Descr = txtDescr
			mobj_CodeTableHelper.TextBox_ID = txtID

			mobj_CodeTableHelper.ApplySetup()

		Catch ex As Exception

			' Captures when, by whom, against which database and on which form the failure
			' happened, plus the stack trace and inner exception if present, before telling the
			' user.
			Dim lobj_Error As New IG_Error

			lobj_Error.ErrorDate = Date.Now.ToString
			lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			lobj_Error.StackTrace = ex.StackTrace
			lobj_Error.ErrorMessage = ex.Message

			If Not ex.InnerException Is Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()

			lobj_Error.FormName = Me.Name
			lobj_Error.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

		End Try
	End Sub

	Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
		' The wait cursor is set outside the Try and reset after it, so the reset runs even when
		' the Catch handles an error.
		Me.Cursor = Cursors.WaitCursor

		Try

			' The text "0" marks an unsaved record, and Save tests for exactly this text to choose
			' an insert.
			txtID.Text = "0"
			txtCode.Text = ""
			txtDescr.Text = ""

		Catch ex As Exception

			Dim lobj_Error As New IG_Error

			lobj_Error.ErrorDate = Date.Now.ToString
			lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			lobj_Error.StackTrace = ex.StackTrace
			lobj_Error.ErrorMessage = ex.Message

			If Not ex.InnerException Is Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()

			lobj_Error.FormName = Me.Name
			lobj_Error.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

		End Try

		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
		Me.Cursor = Cursors.WaitCursor

		' The confirmation runs before the Try, so answering No skips straight to resetting the
		' cursor.
		Dim yesno As New DialogResult
		yesno = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
		If yesno = Windows.Forms.DialogResult.Yes Then

			Try

				Dim myAffinityType As New IG_AffinityType

				' CInt throws on empty or non-numeric ID text, and the Catch below logs that like
				' any other failure.
				myAffinityType.AffinityTypeID = CInt(txtID.Text)
				myAffinityType.DeleteAffinityType()
				MessageBox.Show("Affinity Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

				' The grid's bound DataTable is emptied before the helper refills it from the
				' database.
				CType(dgCodes.DataSource, DataTable).Clear()
				mobj_CodeTableHelper.FillCodeDataTable()

			Catch ex As Exception

				Dim lobj_Error As New IG_Error

				lobj_Error.ErrorDate = Date.Now.ToString
				lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
				lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
				lobj_Error.StackTrace = ex.StackTrace
				lobj_Error.ErrorMessage = ex.Message

				If Not ex.InnerException Is Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()

				lobj_Error.FormName = Me.Name
				lobj_Error.RecordError()

				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

			End Try
		End If

		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Me.Cursor = Cursors.WaitCursor

		Dim yesno As New DialogResult
		yesno = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
		If yesno = Windows.Forms.DialogResult.Yes Then

			Try

				Dim myAffinityType As New IG_AffinityType

				' With txtID "0", the code and description are inserted as a new row. With txtID
				' "12", AffinityTypeID becomes 12 and that row is updated instead. Both paths trim
				' the text, so "  AB " is stored as "AB".
				If txtID.Text = "0" Then

					myAffinityType.AffinityType = txtCode.Text.Trim()
					myAffinityType.Descr = txtDescr.Text.Trim()
					myAffinityType.InsertAffinityType()

				Else

					myAffinityType.AffinityTypeID = CInt(txtID.Text)
					myAffinityType.AffinityType = txtCode.Text.Trim()
					myAffinityType.Descr = txtDescr.Text.Trim()
					myAffinityType.UpdateAffinityType()

				End If

				MessageBox.Show("Affinity Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

				' Refills the grid so the saved values appear. Unlike Delete, the bound table is
				' not cleared first here.
				mobj_CodeTableHelper.FillCodeDataTable()

			Catch ex As Exception

				Dim lobj_Error As New IG_Error

				lobj_Error.ErrorDate = Date.Now.ToString
				lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
				lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
				lobj_Error.StackTrace = ex.StackTrace
				lobj_Error.ErrorMessage = ex.Message

				If Not ex.InnerException Is Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()

				lobj_Error.FormName = Me.Name
				lobj_Error.RecordError()

				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

			End Try
		End If

		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
		Me.Cursor = Cursors.WaitCursor

		Try

			' Close is inside the Try, so an exception raised while the form closes is logged
			' rather than escaping the click handler.
			Me.Close()

		Catch ex As Exception

			Dim lobj_Error As New IG_Error

			lobj_Error.ErrorDate = Date.Now.ToString
			lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			lobj_Error.StackTrace = ex.StackTrace
			lobj_Error.ErrorMessage = ex.Message

			If Not ex.InnerException Is Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()

			lobj_Error.FormName = Me.Name
			lobj_Error.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

		End Try
		' Reached whether or not Close failed, because the Catch does not rethrow.
		Me.Cursor = Cursors.Default
	End Sub

#End Region

End Class
