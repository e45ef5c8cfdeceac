' Maintains a code table of e-commerce item types in a grid with edit boxes, and lets the user
' choose and order the custom fields linked to the selected item type. On load, a code-table
' helper binds the grid and three text boxes, and two binding lists feed two list boxes through
' binding sources. Selecting a grid row, starting a new entry or deleting reloads both lists
' through GetCustomFields, which ends by clearing the dirty flag. The add, remove and sort buttons
' change the lists, and their ListChanged events set the flag and refresh button states. Saving
' inserts or updates the item type, writes the chosen fields only when the flag is set, then
' refills the grid and reselects the saved row while grid selection handling is suppressed.
Imports System.ComponentModel
Imports Xceed.Grid
Imports BelreNo
Imports WelviNo

Public Class frmeComItemType

	' helper that binds the code table to the grid and the text boxes
	Private mobjecom_CodeTableHelper As New IG_CodeTableHelper

	'track if any custom field modified
	'initially none were modified
	Private mbol_CustomFieldChanged As Boolean = False

	'prevent the custom field UI from reacting while likely being updated
	Private mbol_LoadingCustomFields As Boolean = False

	' custom field UI binding helpers
	Private ReadOnly bsAvailableCustomFields As New BindingSource
	''' <summary>
	''' Each binding source wraps one of the binding lists below. Its Position follows the list box
	''' selection, and the add, remove and sort handlers read it as the current item.
	''' </summary>
	Private ReadOnly bsChosenCustomFields As New BindingSource
	''' <summary>
	''' For a single selected row, every catalogue field sits in exactly one of these two lists:
	''' chosen if linked to the item type, otherwise available. The order of the chosen list is the
	''' order passed to SaveCustomFieldsToItemType.
	''' </summary>
	Private ReadOnly availableCustomFields As New BindingList(Of WC_eCom_ItemTypeCustomField)
	Private ReadOnly chosenCustomFields As New BindingList(Of WC_eCom_ItemTypeCustomField)

	''' <summary>
	''' While True, dgCodes_SelectedRowsChanged returns at once, so clearing or refilling the grid
	''' does not reload the custom field lists on every selection event.
	''' </summary>
	Private suppressXCeedGridSelectionHandling As Boolean = False

	Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		' Set before the helper populates the grid, so selection events raised during setup do not
		' run GetCustomFields before the lists are bound. The Finally block resets it even when
		' setup fails.
		suppressXCeedGridSelectionHandling = True
		Try
			' Load the code values into the data grid
			mobjecom_CodeTableHelper.DataGrid = dgCodes
			mobjecom_CodeTableHelper.FieldName_Code = "ECOM_ItemType"
			mobjecom_CodeTableHelper.FieldName_Descr = "ECOM_ItemTypeDesc"
			mobjecom_CodeTableHelper.FieldName_ID = "ECOM_ItemTypeID"
			mobjecom_CodeTableHelper.Form = Me
			mobjecom_CodeTableHelper.TableName = "eCom_ItemType"
			mobjecom_CodeTableHelper.TextBox_Code = txtItemType
			mobjecom_CodeTableHelper.TextBox_Descr = txtItemTypeDescr
			mobjecom_CodeTableHelper.TextBox_ID = txtItemTypeID
			mobjecom_CodeTableHelper.ApplySetup()

			' configure custom fields selection UI:
			
			' disable buttons that do not make sense initially
			btnCustomFieldsAdd.Enabled = False
			btnCustomFieldsRemove.Enabled = False

			btnChosenCustomFieldSortToTop.Enabled = False
			btnChosenCustomFieldSortUp.Enabled = False
			btnChosenCustomFieldSortDown.Enabled = False
			btnChosenCustomFieldSortToBottom.Enabled = False

			' help buttons/controls react if the selected item in either list changes
			AddHandler bsAvailableCustomFields.ListChanged, AddressOf UICustomFieldsLists_ListChanged
			AddHandler bsChosenCustomFields.ListChanged, AddressOf UICustomFieldsLists_ListChanged

			' binding the data sources to the binding source objects
			' helps maintain custom fields collections automatically
			bsAvailableCustomFields.DataSource = availableCustomFields
			bsChosenCustomFields.DataSource = chosenCustomFields

			' assign custom fields as candidates for display in UI
			lstAvailableCustomFields.DataSource = bsAvailableCustomFields
			lstChosenCustomFields.DataSource = bsChosenCustomFields

			' The list boxes show each field's Name and use its ItemTypeCustomFieldID as the
			' value.
			lstAvailableCustomFields.DisplayMember = "Name"
			lstAvailableCustomFields.ValueMember = "ItemTypeCustomFieldID"

			lstChosenCustomFields.DisplayMember = "Name"
			lstChosenCustomFields.ValueMember = "ItemTypeCustomFieldID"

			' Runs after all binding is in place, so the lists are filled through the bound UI.
			' Its final reset of the dirty flag discards the changes signalled by binding.
			GetCustomFields()

			cmdClose.Focus()

		Catch ex As Exception
			' Logs the user, catalog, stack trace, inner exception and form name through IG_Error,
			' then shows the message. The other handlers repeat this pattern.
			Dim objError As New IG_Error

			' Set the error properties
			objError.ErrorDate = System.DateTime.Now.ToString
			objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			objError.StackTrace = ex.StackTrace
			objError.ErrorMessage = ex.Message
			If Not (ex.InnerException Is Nothing) Then
				objError.InnerException = ex.InnerException.ToString
			End If
			objError.FormName = Me.Name
			objError.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			suppressXCeedGridSelectionHandling = False
		End Try
	End Sub

	''' <summary>
	''' whether or not an available custom field is currently selected (highlighted)
	''' </summary>
	Public ReadOnly Property availableCustomFieldSelected() As Boolean
		Get
			' SelectedIndex is -1 when nothing is selected, including when the list is empty.
			Return lstAvailableCustomFields.SelectedIndex > -1
		End Get
	End Property

	''' <summary>
	''' whether or not a selected custom field is currently selected (highlighted)
	''' </summary>
	Public ReadOnly Property chosenCustomFieldSelected() As Boolean
		Get
			Return lstChosenCustomFields.SelectedIndex > -1
		End Get
	End Property

	''' <summary>
	''' This retrieves all of the custom fields and will separately tell which fields have
	''' been chosen
	''' </summary>
	Private Sub GetCustomFields()

		mbol_LoadingCustomFields = True

		lstAvailableCustomFields.ClearSelected()
		lstChosenCustomFields.ClearSelected()

		' Each Clear raises a Reset through the binding sources, which sets the dirty flag. The
		' reset at the end of this method undoes that, so a plain reload does not count as an
		' edit.
		availableCustomFields.Clear()
		chosenCustomFields.Clear()

		Dim objRow As Xceed.Grid.DataRow


		Dim objCustomFieldManager As New WC_eCom_ItemTypeCustomFieldManager
		' The full catalogue. A Nothing result is replaced by an empty list so the Where and
		' ForEach calls below do not fail.
		Dim allCustomFields = objCustomFieldManager.GeteCom_ItemTypeCustomFields

		If allCustomFields Is Nothing Then
			allCustomFields = New List(Of WC_eCom_ItemTypeCustomField)
		End If

		' With a row selected, the linked fields go to chosen in the order the manager returns
		' them, and the rest go to available. With no row selected, as after cmdNew, every field
		' is available and chosen stays empty.
		If dgCodes.SelectedRows.Count > 0 Then
			For Each objRow In dgCodes.SelectedRows
				If objRow.IsSelected = True Then
					Dim CurrentItemTypeID As Integer = CInt(objRow.Cells("ECOM_ItemTypeID").Value)
					' This tests the ID text box, not the row's ID, so rows are skipped while the
					' box holds the "0" that cmdNew writes. CType throws on non-numeric text, and
					' the exception reaches the caller's handler.
					If CType(txtItemTypeID.Text, Integer) = 0 Then Continue For
					Dim customFields As List(Of WC_eCom_ItemTypeCustomField) = objCustomFieldManager.GeteCom_ItemTypeCustomFieldsForItemTypeID(CurrentItemTypeID, WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter.All)
					If customFields Is Nothing Then customFields = New List(Of WC_eCom_ItemTypeCustomField)
					customFields.ForEach(Sub(cf) chosenCustomFields.Add(cf))
					' Available receives every catalogue field whose ID is not linked, in
					' catalogue order. Example: catalogue IDs 1,2,3,4 and linked fields 3,1 give
					' chosen 3,1 and available 2,4.
					Dim custFieldIDs = (From cf As WC_eCom_ItemTypeCustomField In customFields Select cf.ItemTypeCustomFieldID).ToList
					allCustomFields.Where(Function(custField) Not custFieldIDs.Contains(custField.ItemTypeCustomFieldID)) _
						.ToList.ForEach(Sub(cfID) availableCustomFields.Add(cfID))
				End If

			Next

		Else
			If Not allCustomFields Is Nothing Then
				allCustomFields.ForEach(Sub(cf) availableCustomFields.Add(cf))
			End If
		End If

		mbol_LoadingCustomFields = False
		' The Clear and Add calls above raised ListChanged and set this flag, so it is cleared
		' only after the lists are refilled.
		mbol_CustomFieldChanged = False

	End Sub

	''' <summary>
	''' Set button state according to available and chosen selection
	''' </summary>
	Private Sub refreshCustomFieldSelectorInterface()

		refreshCustomFieldsAddRemoveButtons()
		refreshChosenCustomFieldsOrderingButtons()

	End Sub

	Private Sub refreshCustomFieldsAddRemoveButtons()
		' Add All and Remove All copy Add and Remove. They enable only when an item in the
		' matching list is selected, not merely when that list has items.
		btnCustomFieldsAdd.Enabled = availableCustomFieldSelected
		btnCustomFieldsRemove.Enabled = chosenCustomFieldSelected
		btnCustomFieldsAddAll.Enabled = btnCustomFieldsAdd.Enabled
		btnCustomFieldsRemoveAll.Enabled = btnCustomFieldsRemove.Enabled
	End Sub

	Private Sub refreshChosenCustomFieldsOrderingButtons()
		' Up needs an item above the selection and Down needs one below. With 3 items, index 0
		' enables only Down and index 2 enables only Up.
		btnChosenCustomFieldSortUp.Enabled = lstChosenCustomFields.SelectedIndex > 0
		btnChosenCustomFieldSortDown.Enabled = lstChosenCustomFields.SelectedIndex < lstChosenCustomFields.Items.Count - 1

		btnChosenCustomFieldSortToTop.Enabled = btnChosenCustomFieldSortUp.Enabled
		btnChosenCustomFieldSortToBottom.Enabled = btnChosenCustomFieldSortDown.Enabled
	End Sub

	''' <summary>
	''' Repositions an item in a bindingsource, given the originIndex of an item
	''' in a list of fields and a destinationIndex to where it is to be moved to.
	''' </summary>
	''' <param name="bsListOfFields">binding source that will be updated</param>
	''' <param name="originIndex">zero-based location in the data source before</param>
	''' <param name="destinationIndex">zero-based location to insert item after</param>
	Public Sub RepositionInBindingSource(ByVal bsListOfFields As BindingSource, ByVal originIndex As Integer, ByVal destinationIndex As Integer)
		' An empty or Nothing source, or any index out of range, makes the call do nothing instead
		' of throwing.
		If bsListOfFields Is Nothing _
				OrElse bsListOfFields.Count < 1 _
				OrElse destinationIndex < 0 _
				OrElse destinationIndex >= bsListOfFields.Count _
				OrElse originIndex < 0 _
				OrElse originIndex >= bsListOfFields.Count Then
			Return
		End If

		' The item is removed and then inserted at the destination in the shortened list. Example:
		' A,B,C,D with origin 1 and destination 3 gives A,C,D and then A,C,D,B. Both steps raise
		' ListChanged, which marks the custom fields as changed.
		Dim changedItem = bsListOfFields(originIndex)
		bsListOfFields.RemoveAt(originIndex)
		bsListOfFields.Insert(destinationIndex, changedItem)

	End Sub

	''' <summary>
	''' reposition the currently selected item to the given list position using the given binding source
	''' </summary>
	''' <param name="bsListOfFields">the binding source with the list to reposition in</param>
	''' <param name="destinationIndex">the zero-based index to move the selected object to</param>
	Public Sub RepositionSelectedObjectInBindingSource(ByVal bsListOfFields As BindingSource, ByVal destinationIndex As Integer)
		' Needs a valid current position as the origin, and the destination must already be in
		' range.
		If bsListOfFields Is Nothing _
				OrElse bsListOfFields.Count < 1 _
				OrElse destinationIndex < 0 _
				OrElse destinationIndex >= bsListOfFields.Count _
				OrElse bsListOfFields.Position < 0 _
				OrElse bsListOfFields.Position >= bsListOfFields.Count Then
			Return
		End If
		RepositionInBindingSource(bsListOfFields, bsListOfFields.Position, destinationIndex)
		' Removing and reinserting moves the current position, so it is set to the destination to
		' keep the moved item selected.
		bsListOfFields.Position = destinationIndex
	End Sub

	''' <summary>
	''' Builds a key from the name in lower case with non-word characters removed, for example
	''' "Color-Code" becomes "colorcode". The field is inserted before the first entry whose key
	''' sorts after it. A strict comparison places equal keys after the existing ones, and if no
	''' larger key is found the field is appended. The list stays sorted only if it was sorted
	''' already.
	''' </summary>
	Public Sub insertIntoListInAlphabeticalOrder(listOfCustomFields As IList(Of WC_eCom_ItemTypeCustomField), customField As WC_eCom_ItemTypeCustomField)

		Dim lookupIDLower As String = System.Text.RegularExpressions.Regex.Replace(customField.Name.ToLower, "\W", "")
		Dim inserted As Boolean = False

		For i = 0 To listOfCustomFields.Count - 1
			Dim nextCheckItem = listOfCustomFields.Item(i)
			Dim checkIDLower As String = System.Text.RegularExpressions.Regex.Replace(nextCheckItem.Name.ToLower, "\W", "")
			If lookupIDLower < checkIDLower Then
				listOfCustomFields.Insert(i, customField)
				inserted = True
				Exit For
			End If
		Next

		' default to the end of the list if field is still not inserted
		If Not inserted Then
			listOfCustomFields.Add(customField)
		End If

	End Sub

	Private Sub dgCodes_SelectedRowsChanged(sender As Object, e As EventArgs) Handles dgCodes.SelectedRowsChanged
		' Skips reloading while load or save is rebuilding the grid.
		If suppressXCeedGridSelectionHandling Then Return

		Try
			' Errors here are shown but not logged through IG_Error.
			GetCustomFields()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
		Cursor = Cursors.WaitCursor

		Try
			' "0" marks new-entry mode: cmdSave inserts instead of updating, and GetCustomFields
			' skips selected rows.
			txtItemTypeID.Text = "0"

			txtItemType.Text = ""
			txtItemTypeDescr.Text = ""

			txtItemType.Focus()

			' With no row selected, the GetCustomFields call that follows leaves every field
			' available and none chosen.
			dgCodes.SelectedRows.Clear()
			GetCustomFields()

		Catch ex As Exception
			Dim objError As New IG_Error

			' Set the error properties
			objError.ErrorDate = System.DateTime.Now.ToString
			objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			objError.StackTrace = ex.StackTrace
			objError.ErrorMessage = ex.Message
			If Not (ex.InnerException Is Nothing) Then
				objError.InnerException = ex.InnerException.ToString
			End If
			objError.FormName = Me.Name
			objError.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

		Cursor = Cursors.Default
	End Sub

	Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
		Dim objeComItemType As IG_eComItemType
		Dim objSave As DialogResult
		Dim objRow As Xceed.Grid.DataRow

		Cursor = Cursors.WaitCursor

		' Only the code is required; the description may be blank. The check runs before the
		' confirmation prompt.
		If txtItemType.Text.Trim = "" Then
			MessageBox.Show("Item Type cannot be a blank value!", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

			txtItemType.Focus()

			Cursor = Cursors.Default
			Return
		End If

		objSave = Nothing
		objSave = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

		If objSave = DialogResult.Yes Then
			Try
				objeComItemType = New IG_eComItemType

				' "0" means insert; any other text is parsed as the ID to update. The lines below
				' read eComItemTypeID for both the custom field save and the reselection, so for a
				' new entry they depend on what InserteComItemType leaves in that property.
				If txtItemTypeID.Text = "0" Then
					objeComItemType.eComItemType = txtItemType.Text.Trim
					objeComItemType.eComItemTypeDescr = txtItemTypeDescr.Text.Trim
					objeComItemType.InserteComItemType()
				Else
					objeComItemType.eComItemTypeID = CType(txtItemTypeID.Text, Integer)
					objeComItemType.eComItemType = txtItemType.Text.Trim
					objeComItemType.eComItemTypeDescr = txtItemTypeDescr.Text.Trim
					objeComItemType.UpdateeComItemType()
				End If

				' Field links are written only when a list changed since the last reload. The
				' chosen list is passed in its displayed order.
				If mbol_CustomFieldChanged Then
					Dim objRouteCategoryCustomFieldManager As New WC_eCom_ItemTypeItemTypeCustomFieldManager
					objRouteCategoryCustomFieldManager.SaveCustomFieldsToItemType(objeComItemType.eComItemTypeID, chosenCustomFields.ToList)

					mbol_CustomFieldChanged = False
				End If

				MessageBox.Show("Item Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

				' Suppression keeps the table clear, refill and selection reset from running
				' GetCustomFields while the grid is only partly rebuilt.
				suppressXCeedGridSelectionHandling = True

				CType(dgCodes.DataSource, DataTable).Clear()
				mobjecom_CodeTableHelper.FillCodeDataTable()
				dgCodes.SelectedRows.Clear()

				' Handling is re-enabled before reselecting, so adding the saved row below goes
				' through dgCodes_SelectedRowsChanged and reloads its custom fields.
				suppressXCeedGridSelectionHandling = False

				' Finds the saved row by ID, selects it and scrolls it into view, stopping at the
				' first match.
				For Each objRow In dgCodes.DataRows
					If CInt(objRow.Cells("ECOM_ItemTypeID").Value) = objeComItemType.eComItemTypeID Then
						dgCodes.SelectedRows.Add(objRow)
						objRow.BringIntoView()
						Exit For
					End If
				Next

				' this is a recovery procedure -- may not be needed.
				If dgCodes.SelectedRows.Count <= 0 Then
					If Not dgCodes.DataRows Is Nothing Then
						If dgCodes.DataRows.Count > 0 Then
							dgCodes.SelectedRows.Add(dgCodes.DataRows(0))
						End If
					End If
				End If

			Catch ex As Exception
				Dim objError As New IG_Error

				' Set the error properties
				objError.ErrorDate = System.DateTime.Now.ToString
				objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
				objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
				objError.StackTrace = ex.StackTrace
				objError.ErrorMessage = ex.Message
				If Not (ex.InnerException Is Nothing) Then
					objError.InnerException = ex.InnerException.ToString
				End If
				objError.FormName = Me.Name
				objError.RecordError()

				MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				' Resetting here keeps grid handling from staying disabled if an exception occurs
				' between suppressing and re-enabling.
				suppressXCeedGridSelectionHandling = False
			End Try
		End If

		Cursor = Cursors.Default
	End Sub

	Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
		Cursor = Cursors.WaitCursor

		Try
			Me.Close()


		Catch ex As Exception
			Dim objError As New IG_Error

			' Set the error properties
			objError.ErrorDate = System.DateTime.Now.ToString
			objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
			objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
			objError.StackTrace = ex.StackTrace
			objError.ErrorMessage = ex.Message
			If Not (ex.InnerException Is Nothing) Then
				objError.InnerException = ex.InnerException.ToString
			End If
			objError.FormName = Me.Name
			objError.RecordError()

			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

		Cursor = Cursors.Default
	End Sub

	Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
		Dim objDelete As DialogResult
		Dim objeComItemType As IG_eComItemType

		Cursor = Cursors.WaitCursor

		objDelete = Nothing
		objDelete = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

		If objDelete = DialogResult.Yes Then
			Try
				objeComItemType = New IG_eComItemType
				' The record deleted is the one whose ID is in the text box; CType throws if that
				' text is not numeric.
				objeComItemType.eComItemTypeID = CType(txtItemTypeID.Text, Integer)
				objeComItemType.DeleteeComItemType()

				MessageBox.Show("Item Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

				' The grid is refilled without suppression, and GetCustomFields then reloads the
				' lists for whatever selection remains.
				CType(dgCodes.DataSource, DataTable).Clear()
				mobjecom_CodeTableHelper.FillCodeDataTable()
				GetCustomFields()

			Catch ex As Exception
				Dim objError As New IG_Error

				' Set the error properties
				objError.ErrorDate = System.DateTime.Now.ToString
				objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
				objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
				objError.StackTrace = ex.StackTrace
				objError.ErrorMessage = ex.Message
				If Not (ex.InnerException Is Nothing) Then
					objError.InnerException = ex.InnerException.ToString
				End If
				objError.FormName = Me.Name
				objError.RecordError()

				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If

		Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Use the current cursor location / selection to change the state
	''' of the UI to reflect the selection
	''' </summary>
	Private Sub lstAvailableCustomFields_change() _
	 Handles lstAvailableCustomFields.SelectedIndexChanged
		refreshCustomFieldSelectorInterface()
	End Sub

	''' <summary>
	''' Use the current cursor location / selection to change the state
	''' of the UI to reflect the selection
	''' </summary>
	Private Sub lstChosenCustomFields_change() _
	 Handles lstChosenCustomFields.SelectedIndexChanged
		refreshCustomFieldSelectorInterface()
	End Sub

	''' <summary>
	''' When the custom fields list is modified, this procedure will update
	''' the control availability in the UI and mark the custom field as
	''' modified
	''' </summary>
	Private Sub UICustomFieldsLists_ListChanged(sender As Object,
			evt As System.ComponentModel.ListChangedEventArgs)
		' Only these change types refresh the buttons, but the dirty flag below is set for every
		' ListChanged event.
		Dim lyst = New List(Of System.ComponentModel.ListChangedType) From {System.ComponentModel.ListChangedType.ItemAdded,
				 System.ComponentModel.ListChangedType.ItemChanged,
				 System.ComponentModel.ListChangedType.ItemDeleted,
				 System.ComponentModel.ListChangedType.ItemMoved,
				 System.ComponentModel.ListChangedType.Reset}
		If lyst.Contains(evt.ListChangedType) Then
			refreshCustomFieldSelectorInterface()
		End If

		' This includes the events raised by GetCustomFields itself, which is why that method
		' clears the flag when it finishes.
		mbol_CustomFieldChanged = True
	End Sub

	''' <summary>
	''' add all custom fields to chosen group from available one
	''' </summary>
	Private Sub btnCustomFieldsAddAll_click() Handles btnCustomFieldsAddAll.Click
		' Returns only when a position exists but Current is Nothing. An empty list (Position -1)
		' falls through and adds nothing.
		If bsAvailableCustomFields.Position > -1 AndAlso bsAvailableCustomFields.Current Is Nothing Then
			Return
		End If
		' Events are off during the bulk add so each Add does not refresh the UI. ResetBindings
		' then raises a single Reset, and clearing the available list raises another.
		chosenCustomFields.RaiseListChangedEvents = False
		For Each itm As WC_eCom_ItemTypeCustomField In availableCustomFields
			chosenCustomFields.Add(itm)
		Next
		chosenCustomFields.RaiseListChangedEvents = True
		chosenCustomFields.ResetBindings()
		availableCustomFields.Clear()
	End Sub

	Private Sub btnCustomFieldsAdd_click() Handles btnCustomFieldsAdd.Click
		If bsAvailableCustomFields.Position > -1 AndAlso bsAvailableCustomFields.Current Is Nothing Then
			Return
		End If
		' The item is captured before the removal, because removing it moves the current position.
		Dim currSelectedItm = CType(bsAvailableCustomFields.Current, WC_eCom_ItemTypeCustomField)
		availableCustomFields.Remove(CType(bsAvailableCustomFields.Current, WC_eCom_ItemTypeCustomField))
		chosenCustomFields.Add(currSelectedItm)
	End Sub

	Private Sub btnCustomFieldsRemove_click() Handles btnCustomFieldsRemove.Click
		If bsChosenCustomFields.Position > -1 AndAlso bsChosenCustomFields.Current Is Nothing Then
			Return
		End If
		Dim currSelectedItm = CType(bsChosenCustomFields.Current, WC_eCom_ItemTypeCustomField)
		' Removing through the binding source updates the chosen list and its position together.
		' The field is then put back into the available list by its sorted key rather than
		' appended.
		bsChosenCustomFields.Remove(currSelectedItm)
		insertIntoListInAlphabeticalOrder(availableCustomFields, currSelectedItm)
	End Sub

	Private Sub btnCustomFieldsRemoveAll_click() Handles btnCustomFieldsRemoveAll.Click
		If bsChosenCustomFields.Position > -1 AndAlso bsChosenCustomFields.Current Is Nothing Then
			Return
		End If
		' Events stay off while each field is inserted by its sorted key; the single Reset
		' afterwards refreshes the list box once.
		availableCustomFields.RaiseListChangedEvents = False
		For Each itm In chosenCustomFields
			insertIntoListInAlphabeticalOrder(availableCustomFields, itm)
		Next
		availableCustomFields.RaiseListChangedEvents = True
		availableCustomFields.ResetBindings()
		chosenCustomFields.Clear()
	End Sub

	Private Sub btnChosenCustomFieldSortToTop_click(sender As Object, e As EventArgs) Handles btnChosenCustomFieldSortToTop.Click
		If bsChosenCustomFields.Current Is Nothing Then Return
		' These guards repeat the enable rules: at least two items are needed, and the current
		' item must not already be first.
		If (bsChosenCustomFields.Count < 2) OrElse (bsChosenCustomFields.Position <= 0) Then Return
		RepositionSelectedObjectInBindingSource(bsChosenCustomFields, 0)
	End Sub

	Private Sub btnChosenCustomFieldSortUp_click() Handles btnChosenCustomFieldSortUp.Click
		If bsChosenCustomFields.Current Is Nothing Then Return
		If (bsChosenCustomFields.Count < 2) OrElse (bsChosenCustomFields.Position <= 0) Then Return
		Dim currPos As Integer = bsChosenCustomFields.Position
		' Example: position 2 moves to 1.
		Dim newPos As Integer = currPos - 1
		RepositionSelectedObjectInBindingSource(bsChosenCustomFields, newPos)
	End Sub

	Private Sub btnChosenCustomFieldSortDown_click() Handles btnChosenCustomFieldSortDown.Click
		If bsChosenCustomFields.Current Is Nothing Then Return
		' The current item must not already be last; for example, with 4 items, position 3 is
		' rejected.
		If (bsChosenCustomFields.Count < 2) OrElse (bsChosenCustomFields.Position >= bsChosenCustomFields.Count - 1) Then Return
		Dim newPos As Integer = bsChosenCustomFields.Position + 1
		RepositionSelectedObjectInBindingSource(bsChosenCustomFields, newPos)


	End Sub

	Private Sub btnChosenCustomFieldSortToBottom_click() _
		Handles btnChosenCustomFieldSortToBottom.Click
		If bsChosenCustomFields.Current Is Nothing Then Return
		If (bsChosenCustomFields.Count < 2) OrElse (bsChosenCustomFields.Position >= bsChosenCustomFields.Count - 1) Then Return
		' The last index, Count - 1; with 4 items the item moves to index 3.
		Dim newPos As Integer = (bsChosenCustomFields.Count - 1)
		RepositionSelectedObjectInBindingSource(bsChosenCustomFields, newPos)

	End Sub
End Class
