Imports System.ComponentModel
Imports BelreNo
Imports WelviNo

''' <summary>
''' Lists a profile's addresses and saves them through WC_ProfileEmailManager. ProfileId and
''' MainProfileForm have to be set before the control loads.
''' </summary>
Public Class ucEmailManagement

    ''' <summary>
    ''' Raised with no arguments, so the handler has to read the new primary address itself.
    ''' </summary>
    Public Event NewPrimaryEventFired()

    ' This is the binding source for data grid
    Dim _bindingSourceForDataGrid As New BindingSource
    Dim _bindingSourceForComboBox As New BindingSource

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private _emailManager As New WC_ProfileEmailManager

    Public Property ProfileId As Integer

    Public Property MainProfileForm As frmProfilesMain

    'The email datagrid load
    Private Sub ucEmailManagement_Load(sender As Object, e As EventArgs) Handles Me.Load
        _emailManager = New WC_ProfileEmailManager
        ' MainProfileForm must already be set here, because AddressOf fails on a Nothing instance.
        AddHandler NewPrimaryEventFired, AddressOf MainProfileForm.ChangedPrimaryEmail
        LoadEmailDataGrid()
        cmdSave.Enabled = False
    End Sub

    Public Sub LoadEmailDataGrid()

        emailDataGrid.Rows.Clear()
        ' Hides the new-row placeholder, so it only appears after Add New Email is clicked.
        emailDataGrid.AllowUserToAddRows = False

        ' Get Email list and put it in a binding list
        Dim bindingListEmail As New BindingList(Of WC_ProfileEmail)(_emailManager.GetProfileEmailList(ProfileId, False))
        ' Set before binding so only the designer's columns show.
        emailDataGrid.AutoGenerateColumns = False
        Dim lstOfAllEmailTypes As List(Of WC_EmailAddressType) = New WC_EmailAddressTypeManager().GetEmailAddressTypeList

        ' Gives the type list an empty first choice ahead of the loaded types.
        lstOfAllEmailTypes.Insert(0, New WC_EmailAddressType)
        _bindingSourceForComboBox.DataSource = lstOfAllEmailTypes
        emailTypeColumn.DataSource = _bindingSourceForComboBox
        emailTypeColumn.DisplayMember = "Name"
        emailTypeColumn.ValueMember = "EmailAddressTypeID"
        ' The designer leaves this column unbound, and this ties its value to each address's type
        ' ID.
        emailTypeColumn.DataPropertyName = "EmailAddressTypeID"

        ' Data bind the source to the grid
        _bindingSourceForDataGrid.DataSource = bindingListEmail
        emailDataGrid.DataSource = _bindingSourceForDataGrid

    End Sub

    Private Sub emailDataGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles emailDataGrid.CellContentClick

        Dim profileEmailSelectedRow As New WC_ProfileEmail

        ' Enabling Save first also matters for the primary branch, because PerformClick does
        ' nothing on a disabled button.
        cmdSave.Enabled = True

        ' The indexes follow the designer's column order: 0 delete, 1 save, 2 primary. Reordering
        ' the columns changes which branch runs.
        If e.ColumnIndex = 0 Then
            'confirmation to delete row
            Dim emailDeleteConfirmationResponse = MessageBox.Show(My.Resources.EmailManagementResource.DeleteCheck, My.Resources.EmailManagementResource.Warning, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

            If emailDeleteConfirmationResponse = Windows.Forms.DialogResult.Yes Then

                ' With a single row, deleting the primary needs a second confirmation. When other
                ' rows exist, the primary can't be deleted until another one is chosen.
                If emailDataGrid.Rows.Count = 1 AndAlso Convert.ToBoolean(emailDataGrid.Rows(e.RowIndex).Cells("primaryColumn").Value) Then
                    emailDeleteConfirmationResponse = MessageBox.Show("Deleting the Primary Email Address will also remove it from the Profile. Do you want to continue?", My.Resources.EmailManagementResource.Warning, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

                ElseIf Convert.ToBoolean(emailDataGrid.Rows(e.RowIndex).Cells("primaryColumn").Value) Then
                    emailDeleteConfirmationResponse = MessageBox.Show("Please select another Email as Primary before deleting the Primary Email Address.", My.Resources.EmailManagementResource.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                    ' Forces the result away from Yes so the delete below is skipped.
                    emailDeleteConfirmationResponse = Windows.Forms.DialogResult.Cancel

                End If

                If emailDeleteConfirmationResponse = Windows.Forms.DialogResult.Yes Then

                    'getting the selected row of data from datagrid by email and setting the properties
                    Dim wcProfileEmailManager = New WC_ProfileEmailManager
                    Dim wcProfileEmailDeleteSelectedRow As New WC_ProfileEmail
                    wcProfileEmailDeleteSelectedRow.ProfileID = ProfileId
                    wcProfileEmailDeleteSelectedRow.ProfileEmailAddressID = Convert.ToInt32(emailDataGrid.Rows(e.RowIndex).Cells("hiddenEmailId").Value.ToString())
                    wcProfileEmailDeleteSelectedRow.IsPrimary = Convert.ToBoolean(emailDataGrid.Rows(e.RowIndex).Cells("primaryColumn").Value)
                    wcProfileEmailDeleteSelectedRow.EmailAddress = Convert.ToString(emailDataGrid.Rows(e.RowIndex).Cells("emailColumn").Value.ToString())

                    'Delete the row.
                    wcProfileEmailManager.Delete(wcProfileEmailDeleteSelectedRow)

                    ' This is read before the reload, so the grid still holds the deleted row. It
                    ' is true only when the last address, marked primary, was removed.
                    If emailDataGrid.Rows.Count = 1 AndAlso Convert.ToBoolean(emailDataGrid.Rows(e.RowIndex).Cells("primaryColumn").Value) Then
                        RaiseEvent NewPrimaryEventFired()
                    End If

                    LoadEmailDataGrid()

                    'displaying message to the user after deleting a row
                    MessageBox.Show(My.Resources.EmailManagementResource.DeleteSuccess, My.Resources.EmailManagementResource.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    emailDataGrid.ClearSelection()

                End If

            End If


        ElseIf e.ColumnIndex = 1 Then
            'setting the values from datagrid to object of type WC_ProfileEmail

            Dim wcProfileEmailManagerToBeSaved = New WC_ProfileEmailManager
            Dim wcProfileEmailMangerToBeSavedSelectedRow As New WC_ProfileEmail
            wcProfileEmailMangerToBeSavedSelectedRow.ProfileID = ProfileId
            wcProfileEmailMangerToBeSavedSelectedRow.ProfileEmailAddressID = Convert.ToInt32(emailDataGrid.Rows(e.RowIndex).Cells("hiddenEmailId").Value.ToString())
            wcProfileEmailMangerToBeSavedSelectedRow.IsPrimary = Convert.ToBoolean(emailDataGrid.Rows(e.RowIndex).Cells("primaryColumn").Value)
            wcProfileEmailMangerToBeSavedSelectedRow.EmailAddress = Convert.ToString(emailDataGrid.Rows(e.RowIndex).Cells("emailColumn").Value.ToString())
            wcProfileEmailMangerToBeSavedSelectedRow.EmailAddressTypeID = Convert.ToInt32(emailDataGrid.Rows(e.RowIndex).Cells("emailTypeColumn").Value.ToString())

            'calling the ProfileEmailManager update function and passing the row values that need to be saved
            wcProfileEmailManagerToBeSaved.Update(wcProfileEmailMangerToBeSavedSelectedRow)

            LoadEmailDataGrid()

            MessageBox.Show(My.Resources.EmailManagementResource.SaveSuccess, My.Resources.EmailManagementResource.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)

            emailDataGrid.ClearSelection()
        ElseIf e.ColumnIndex = 2 Then
            'changing the cursor during the process of "selecting email as primary"
            Cursor = Cursors.WaitCursor

            ' Header clicks arrive with row index -1. They skip the row updates but still save.
            If Not (e.RowIndex = -1) Then
                For Each row As DataGridViewRow In emailDataGrid.Rows
                    ' In CellContentClick the cell's Value still holds the state from before the
                    ' click, so 0 means this row is being checked. Every other row is then cleared
                    ' so that only one stays primary.
                    If row.Index = e.RowIndex AndAlso row.Cells("primaryColumn").Value = 0 Then
                        For Each row2 As DataGridViewRow In emailDataGrid.Rows
                            If Not (row2.Index = e.RowIndex) Then
                                row2.Cells("primaryColumn").Value = 0
                            End If
                        Next
                        Exit For
                    End If
                Next

                'Dev: bug - early implementation of this uses a strange number for primary when transferring checkbox back to value of unchecked (lastrowcheck)
                For Each rows As DataGridViewRow In emailDataGrid.Rows
                    ' Under late binding, a cell holding True compares equal to -1, so this clears
                    ' every row whose stored value is True.
                    If rows.Cells("primaryColumn").Value = -1 Then
                        rows.Cells("primaryColumn").Value = 0
                    End If
                Next
            End If

            ' The Finally restores the cursor even when the save throws.
            Try
                'commandButton performs Save Click to save the primary row value in the database
                cmdSave.PerformClick()
            Finally
                'preventing the cursor from freezing until the grid is refreshed
                Cursor = Cursors.Default
            End Try

        End If



    End Sub

    'When user clicks on delete after selecting email from email datagrid.
    Private Sub emailDataGrid_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles emailDataGrid.UserDeletingRow

        For Each row As DataGridViewRow In emailDataGrid.SelectedRows
            If Convert.ToInt32(row.Cells("hiddenEmailId").Value.ToString()) > 0 Then
                emailDataGrid.ClearSelection()
            End If
        Next

    End Sub

    'disables addrows option after a row is added
    Private Sub emailDataGrid_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles emailDataGrid.UserAddedRow
        ' Allows only one new row per Add click.
        emailDataGrid.AllowUserToAddRows = False
    End Sub

    'function call to check validity of email entered by user
    Private Function EmailAddressCheck(emailAddress As String) As Boolean
        Dim wcEmailManager = New WC_EmailManager
        Dim emailCheckIsValidEmail As Boolean = wcEmailManager.IsValidEmail(emailAddress)
        Return emailCheckIsValidEmail
    End Function

    'When the user clicks on save button to save all the changes to the database.
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim wcEmailManager As New WC_EmailManager
        Dim showEmailTypeMessageToUser As Boolean = True
        ' A row with type 0 and a valid address sets the flag to False, which blocks the whole
        ' save. Rows whose cells can't be compared are skipped by the empty Catch.
        For Each rowForEmailTypeAndAddressBeingValid As DataGridViewRow In emailDataGrid.Rows
            Try
                If (rowForEmailTypeAndAddressBeingValid.Cells("emailTypeColumn").Value = 0) Then
                    If (wcEmailManager.IsValidEmail(rowForEmailTypeAndAddressBeingValid.Cells("emailColumn").Value)) Then
                        showEmailTypeMessageToUser = False
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

        Dim canSavePrimaryRow As Boolean = False

        For Each rowForEmailTypeAndValidEmail As DataGridViewRow In emailDataGrid.Rows
            If Not (rowForEmailTypeAndValidEmail.Cells("primaryColumn").Value = 0) Then
                If rowForEmailTypeAndValidEmail.Cells("emailTypeColumn").Value > 0 Then
                    If (wcEmailManager.IsValidEmail(rowForEmailTypeAndValidEmail.Cells("emailColumn").Value)) Then
                        canSavePrimaryRow = True
                    End If
                End If
            End If
        Next

        If showEmailTypeMessageToUser = False Then
            MessageBox.Show("You must select a valid Email Type for each Email Address", My.Resources.EmailManagementResource.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim emailManagerToBeUpdated = New WC_ProfileEmailManager
            ' This is read before the updates below, so it holds the primary as stored before this
            ' save.
            Dim currentPrimaryEmailForProfile As String = WC_ProfileManager.GetEmailForProfileID(ProfileId)

            Dim changePrimaryEmail As Boolean = True

            For Each rowToBeSaved In emailDataGrid.Rows
                Dim profileEmailRowToBeSaved As New WC_ProfileEmail
                profileEmailRowToBeSaved.ProfileID = ProfileId
                ' A row that fails conversion, such as one with an empty cell, is skipped, and the
                ' remaining rows are still saved.
                Try
                    profileEmailRowToBeSaved.ProfileEmailAddressID = Convert.ToInt32(rowToBeSaved.Cells("hiddenEmailId").Value.ToString())
                    profileEmailRowToBeSaved.IsPrimary = Convert.ToBoolean(rowToBeSaved.Cells("primaryColumn").Value)
                    profileEmailRowToBeSaved.EmailAddress = Convert.ToString(rowToBeSaved.Cells("emailColumn").Value.ToString())
                    profileEmailRowToBeSaved.EmailAddressTypeID = Convert.ToInt32(rowToBeSaved.Cells("emailTypeColumn").Value.ToString())

                    emailManagerToBeUpdated.Update(profileEmailRowToBeSaved)

                Catch ex As Exception
                End Try
            Next

            ' changePrimaryEmail starts True, so this check always runs. A match anywhere in the
            ' grid, ignoring case and surrounding spaces, clears it.
            If changePrimaryEmail Then
                'Dev: Loop through to make sure the new email is not the current primary address.
                For Each indivEmailObject In emailDataGrid.Rows
                    If (indivEmailObject.Cells("emailColumn").Value.ToString().ToLower().Trim() = currentPrimaryEmailForProfile.ToLower().Trim()) Then
                        changePrimaryEmail = False
                        Exit For
                    End If
                Next
            End If

            ' Any checked row whose address differs from the stored primary sets it again. For
            ' example, if the stored primary is A and the grid holds A plus a checked B, the event
            ' is raised.
            If changePrimaryEmail = False Then
                'Dev: Loop through to make sure the new email is not the current primary address.
                For Each indivEmailObject In emailDataGrid.Rows
                    If Not (indivEmailObject.Cells("primaryColumn").Value = 0) Then
                        If Not (indivEmailObject.Cells("emailColumn").Value.ToString().ToLower().Trim() = currentPrimaryEmailForProfile.ToLower().Trim()) Then
                            changePrimaryEmail = True
                            Exit For
                        End If
                    End If
                Next
            End If

            ' Runs after the comparisons because the reload replaces the rows they read.
            LoadEmailDataGrid()

            If changePrimaryEmail = True Then
                'Dev: Fire this event to change the value of the declaration page email address based on the primary.
                RaiseEvent NewPrimaryEventFired()
            End If

            'displaying the success message after clicking on save
            MessageBox.Show(My.Resources.EmailManagementResource.SaveSuccess, My.Resources.EmailManagementResource.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    'when user clicks on add new email button
    Private Sub cmdAddRow_Click(sender As Object, e As EventArgs) Handles cmdAddRow.Click
        emailDataGrid.AllowUserToAddRows = True
    End Sub

    'making the first email added primary
    Private Sub dataGridView1_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles emailDataGrid.DefaultValuesNeeded
        ' The count includes the row being added, so 1 means the grid was empty and the first
        ' address becomes primary.
        If emailDataGrid.Rows.Count = 1 Then
            With e.Row
                .Cells("primaryColumn").Value = 1
            End With
        Else
            With e.Row
                .Cells("primaryColumn").Value = 0
            End With
        End If
    End Sub


    Private Sub handleChanges(sender As Object, e As DataGridViewCellEventArgs) Handles emailDataGrid.CellValueChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub handleOnGridViewFocus(sender As Object, e As DataGridViewCellEventArgs) Handles emailDataGrid.CellClick
        cmdSave.Enabled = True
    End Sub

End Class
