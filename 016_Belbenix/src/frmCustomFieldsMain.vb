' Maintains custom field definitions in a form. On load it fills the CustomFields table of a typed
' dataset through a data adapter, and the binding position decides which field is shown. Each move
' of that position calls GetCustomFieldValues, which reloads the picklist from CustomFieldValues
' and reloads the website flag for the ID in txtCustomFieldID. Picklist edits, deletes and the
' website flag go to the database at once through helper classes. Edits to the current row are
' written only when Save pushes the dataset back through the adapter.
Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmCustomFieldsMain
	Inherits WC_WindowsForm

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub frmCustomFieldInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Defaults are applied before the data is loaded.
		GetSetUp()
	End Sub

	Private Sub frmCustomFieldInsert_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		' Every open form named frmProfilesMain is told to reload its profile child records, so it
		' shows custom field changes made here. The cast relies on the name matching that type.
		For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
			If frm.Name = "frmProfilesMain" Then
				CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
			End If
		Next
		MyBase.Dispose()
	End Sub

	Private Sub GetSetUp()
		Dim appInfo As New FormSetUp
		appInfo.ApplyDefaults(Me)
		GetCustomFields()
	End Sub

	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		' The DialogResult is compared as text, so only DialogResult.Yes, which gives "Yes", leads
		' on to the save.
		Dim strAns As String = MessageBox.Show("Are you sure you want to save this Custom Field?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
		If strAns = "Yes" Then
			Try
				Try
					'************ SaveRecord Event In Here ************
					BindingContext(DsCustomFields1, "CustomFields").EndCurrentEdit()
					' Update sends only rows whose state has changed. The EndCurrentEdit just
					' before it commits the current row's pending edit, so that edit is included.
					daCustomFields.Update(DsCustomFields1, "CustomFields")
					MessageBox.Show("Custom Field Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Catch ex As Exception
					Throw ex
				End Try
			Catch ex As Exception
				' Any failure is recorded through IG_Error with the user, database, stack trace
				' and form name, and the base exception is then shown to the user.
				Dim errMsg As Exception = ex
				Dim errorClass As New IG_Error
				errorClass.ErrorDate = DateTime.Now.ToString
				errorClass.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
				errorClass.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
				errorClass.StackTrace = errMsg.StackTrace()
				errorClass.ErrorMessage = errMsg.Message()
				If errMsg.InnerException IsNot Nothing Then
					errorClass.InnerException = errMsg.InnerException.ToString()
				End If

				errorClass.FormName = Me.Name()
				errorClass.RecordError()
				MessageBox.Show(errMsg.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
		' The CurrencyManager keeps Position within the rows. With three rows at position 2,
		' adding 1 leaves it at 2, and the values reload for the same field.
		BindingContext(DsCustomFields1, "CustomFields").Position += 1
		GetCustomFieldValues()
	End Sub

	Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
		BindingContext(DsCustomFields1, "CustomFields").Position -= 1
		GetCustomFieldValues()
	End Sub

	Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
		BindingContext(DsCustomFields1, "CustomFields").Position = 0
		GetCustomFieldValues()
	End Sub

	Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
		' Without rows, Count - 1 would be -1, so nothing is moved or reloaded.
		If DsCustomFields1.Tables("CustomFields").Rows.Count > 0 Then
			BindingContext(DsCustomFields1, "CustomFields").Position = DsCustomFields1.Tables("CustomFields").Rows.Count - 1
			GetCustomFieldValues()
		End If
	End Sub

	Private Sub GetCustomFields()
		Try
			' The table is cleared first so that calling this again does not append duplicate
			' rows.
			DsCustomFields1.Clear()
			daCustomFields.SelectCommand.CommandText = "Select * From CustomFields"
			daCustomFields.Fill(DsCustomFields1, "CustomFields")
			If DsCustomFields1.CustomFields.Count > 0 Then
				GetCustomFieldValues()
			Else
				MessageBox.Show("No custom fields in database. Click ""New"" to create one.", "No Custom Fields Available", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Private Sub ClearForm()
		txtFieldName.Text = ""
		txtDescr.Text = ""
		lstPickList.Items.Clear()
	End Sub

	Private Sub ddDisplayType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddDisplayType.SelectedIndexChanged
		' Index 2 is the display type that uses a picklist. Any other choice disables the group
		' and empties the list on screen only.
		If ddDisplayType.SelectedIndex = 2 Then
			grpPicklist.Enabled = True
		Else
			grpPicklist.Enabled = False
			lstPickList.Items.Clear()
		End If
	End Sub

	Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
		' Blank items are ignored, and items are accepted only while the picklist display type is
		' selected.
		If Trim(txtPicklistItem.Text) <> "" Then
			If ddDisplayType.SelectedIndex = 2 Then
				Dim custValue As New IG_CustomFieldValues
				custValue.CustomFieldID = CInt(txtCustomFieldID.Text)
				custValue.Value = txtPicklistItem.Text
				' The value is inserted into the database first and its returned message is shown.
				' The item is then added to the list whatever that message says.
				MessageBox.Show(custValue.InsertCustomField(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
				lstPickList.Items.Add(txtPicklistItem.Text)
				txtPicklistItem.Text = ""
			End If
		End If
	End Sub

	Private Sub GetCustomFieldValues()
		Try
			' With no ID shown, the picklist query is skipped.
			If txtCustomFieldID.Text <> "" Then
				SqlCommand1.CommandText = "Select * From CustomFieldValues Where CustomFieldID = @CustomFieldID Order BY FieldValue ASC"
				SqlCommand1.Parameters.Clear()
				SqlCommand1.Parameters.AddWithValue("@CustomFieldID", txtCustomFieldID.Text)
				SqlConnection1.Open()
				Dim dr As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
				lstPickList.Items.Clear()
				While dr.Read()
					lstPickList.Items.Add(dr("FieldValue").ToString())
				End While
				dr.Close()
			End If

		Catch ex As Exception
			Throw ex
		Finally
			' The connection is closed here whether or not the read succeeded.
			If Me.SqlConnection1.State = ConnectionState.Open Then
				Me.SqlConnection1.Close()
			End If
		End Try

		cbxAvailableOnWebsite.Checked = BelreNo.WC_ProfileCustomFieldManager.IsAvailableOnWebsite(CInt(txtCustomFieldID.Text.ToString))
	End Sub


	Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
		If lstPickList.SelectedIndex >= 0 Then
			Dim custValue As New IG_CustomFieldValues
			custValue.CustomFieldID = CInt(txtCustomFieldID.Text)
			custValue.Value = lstPickList.Items(lstPickList.SelectedIndex).ToString
			MessageBox.Show(custValue.DeleteCustomField(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
			' Items.Remove by value takes out the first entry with that text.
			lstPickList.Items.Remove(lstPickList.Items(lstPickList.SelectedIndex).ToString)
			txtPicklistItem.Text = ""
		End If
	End Sub

	Private Sub ddDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddDataType.SelectedIndexChanged
		' Only data type index 0 lets the user pick a display type. Other data types force display
		' index 0, and its handler then disables the picklist group and clears it.
		If ddDataType.SelectedIndex = 0 Then
			ddDisplayType.Enabled = True
		Else
			ddDisplayType.SelectedIndex = 0
			ddDisplayType.Enabled = False
		End If
	End Sub

	Private Sub cbxAvailableOnWebsite_CheckedChanges(sender As Object, e As EventArgs) Handles cbxAvailableOnWebsite.CheckedChanged
		' The flag is saved as soon as it changes. This also happens when GetCustomFieldValues
		' sets Checked to a different value.
		BelreNo.WC_ProfileCustomFieldManager.UpdateAvailableOnWebsite(CInt(txtCustomFieldID.Text), cbxAvailableOnWebsite.Checked, Nothing, Nothing)
	End Sub


	Private Sub txtCustomFieldID_TextChanged(sender As Object, e As EventArgs) Handles txtCustomFieldID.TextChanged
		' The values reload when the bound ID changes at any position except 0. At position 0,
		' GetCustomFields and cmdFirst_Click call GetCustomFieldValues themselves.
		If BindingContext(DsCustomFields1, "CustomFields").Position <> 0 Then
			GetCustomFieldValues()
		End If
	End Sub


	Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
		Me.Cursor = Cursors.WaitCursor
		' Opens the insert form as a maximised child of the same MDI parent. This form's dataset
		' is not refilled afterwards.
		Dim newFrm As New frmCustomFieldInsert
		newFrm.MdiParent = Me.MdiParent
		newFrm.WindowState = FormWindowState.Maximized
		newFrm.ShowInSelvaTix()
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
		Dim strAns As String = MessageBox.Show("Are you sure you want to Delete this Custom Field?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
		If strAns = "Yes" Then
			' Deletes by ID through IG_CustomField and shows the message it returns. The loaded
			' dataset is not refreshed here.
			Dim custID As New IG_CustomField
			custID.CustomFieldID = CInt(txtCustomFieldID.Text)
			MessageBox.Show(custID.DeleteCustomField)
		End If
	End Sub


End Class
