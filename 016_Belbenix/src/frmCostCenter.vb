' Maintains cost center records on a Windows form. On load it fills an assigned-to dropdown from
' the users table, loads every cost center with its assignee's username into the form's dataset,
' and then reads the selected dgCodes grid row into the edit controls. The ID text box is the
' state the handlers share: "0" marks a new record for Save to insert, and any other number is the
' row that Save updates or Delete removes. Each successful save or delete reloads the list from
' the database. Handler failures are passed to IG_Error and shown in a message box.
Imports BelreNo.WC_ApplicationManager
Public Class frmCostCenter

    Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            Dim fs As New FormSetUp()
            fs.ApplyDefaults(Me)

            Dim IG_User As New IG_User()
            ' DisplayMember shows the username, while SelectedValue gives back Usernum, the same
            ' key stored in CostCenter.AssignedTo that Save converts with CInt.
            ddAssignedTo.DataSource = IG_User.GetUsersDataTable(True, False)
            ddAssignedTo.DisplayMember = "Username"
            ddAssignedTo.ValueMember = "Usernum"

            ' The dropdown must be bound first, because loading the list ends in
            ' GetSelectedCostCenter, which sets ddAssignedTo.SelectedValue.
            GetCostCenters()

        Catch ex As Exception
            ' Collects the time, user, database, stack trace, message, any inner exception and the
            ' form name, then calls RecordError; the user sees only the message text. Every
            ' handler below repeats this block.
            Dim IG_Error As New IG_Error()
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name

            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetCostCenters()
        Try

            ' Fill adds rows to the existing table, so clearing first makes a reload replace the
            ' list instead of appending duplicates.
            Me.dsCostCenter.Clear()
            Dim IG_Data As New IG_Data(String.Empty)
            ' The left outer join keeps cost centers that have no matching user, and ISNULL gives
            ' those rows an empty AssignedToName; rows are sorted by title and go into the
            ' dataset's first table.
            IG_Data.GetDataAdapter("Select CostCenter.title, CostCenter.CostCenterID, CostCenter.AssignedTo, ISNULL(Users.Username, '') As AssignedToName From CostCenter Left Outer Join Users on CostCenter.AssignedTo = Users.Usernum order By CostCenter.Title ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.dsCostCenter.Tables(0))
            IG_Data.Dispose()

            ' After a reload, the edit controls are refreshed from whichever grid row is selected
            ' at that point.
            GetSelectedCostCenter()
        Catch ex As Exception
            ' Errors are rethrown so the calling event handler's IG_Error block records and shows
            ' them.
            Throw ex
        End Try
    End Sub

    Private Sub GetSelectedCostCenter()
        Try
            Dim dataRow As Xceed.Grid.DataRow
            ' Every row is checked. If several rows are selected, the last one wins. If none is
            ' selected, the text boxes and dropdown keep their previous values.
            For Each dataRow In Me.dgCodes.DataRows
                If dataRow.IsSelected Then
                    Me.txtTitle.Text = dataRow.Cells("Title").Value.ToString
                    ' The integer is matched against the dropdown's Usernum values, which selects
                    ' the assignee by key rather than by name.
                    Me.ddAssignedTo.SelectedValue = CInt(dataRow.Cells("AssignedTo").Value)
                    Me.txtCostCenterID.Text = dataRow.Cells("CostCenterID").Value.ToString
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' "0" is the value Save tests to choose an insert over an update; the assignee
            ' dropdown is left as it was, so the last selection carries over to the new record.
            Me.txtCostCenterID.Text = "0"
            Me.txtTitle.Text = ""
        Catch ex As Exception
            Dim IG_Error As New IG_Error()
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name

            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dr As New System.Windows.Forms.DialogResult
        dr = Nothing
        dr = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim CostCenter As New IG_CostCenter()
                ' The ID comes from the text box that the grid selection or the New button last
                ' filled.
                CostCenter.CostCenterID = CInt(Me.txtCostCenterID.Text)
                CostCenter.DeleteCostCenter()
                MessageBox.Show("Cost Center Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloading removes the deleted row from the list and refreshes the edit controls.
                GetCostCenters()
            Catch ex As Exception
                Dim IG_Error As New IG_Error()
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = ApplicationInstance.WC_Username
                IG_Error.DBName = ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    IG_Error.InnerException = ex.InnerException.ToString
                End If
                IG_Error.FormName = Me.Name

                IG_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dr As New System.Windows.Forms.DialogResult
        dr = Nothing
        dr = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim CostCenter As New IG_CostCenter()
                ' Example: after New, the ID is "0", so a new row is inserted with DateCreated and
                ' DateChanged both set to now. With row 7 selected, the ID is "7", so row 7 is
                ' updated and only DateChanged is set, leaving DateCreated unset on the object.
                If Me.txtCostCenterID.Text = "0" Then
                    CostCenter.AssignedTo = CInt(Me.ddAssignedTo.SelectedValue)
                    ' The title is trimmed on both paths, so leading and trailing spaces are never
                    ' saved.
                    CostCenter.Title = Me.txtTitle.Text.Trim()
                    CostCenter.ChangedBy = ApplicationInstance.WC_Username
                    CostCenter.DateCreated = Date.Now.ToString
                    CostCenter.DateChanged = Date.Now.ToString
                    CostCenter.InsertCostCenter()
                Else
                    CostCenter.CostCenterID = CInt(Me.txtCostCenterID.Text)
                    CostCenter.Title = Me.txtTitle.Text.Trim()
                    CostCenter.AssignedTo = CInt(Me.ddAssignedTo.SelectedValue)
                    CostCenter.ChangedBy = ApplicationInstance.WC_Username
                    CostCenter.DateChanged = Date.Now.ToString
                    CostCenter.UpdateCostCenter()
                End If

                MessageBox.Show("Cost Center Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reload shows the saved values and re-reads the selected row, which clears
                ' the "0" left by New once a row is selected.
                GetCostCenters()
            Catch ex As Exception
                Dim IG_Error As New IG_Error()
                IG_Error.ErrorDate = Date.Now.ToString
                IG_Error.UserName = ApplicationInstance.WC_Username
                IG_Error.DBName = ApplicationInstance.InitialCatalog
                IG_Error.StackTrace = ex.StackTrace
                IG_Error.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    IG_Error.InnerException = ex.InnerException.ToString
                End If
                IG_Error.FormName = Me.Name

                IG_Error.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' The wait cursor is restored whether the user answered No, the save succeeded, or the
        ' error block ran.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Dim IG_Error As New IG_Error()
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name

            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each change of grid selection copies the newly selected row into the edit controls, so Save
    ''' and Delete act on that row's ID.
    ''' </summary>
    Private Sub dgCodes_SelectedRowsChanged(sender As System.Object, e As System.EventArgs) Handles dgCodes.SelectedRowsChanged
        Try
            GetSelectedCostCenter()
        Catch ex As Exception
            Dim IG_Error As New IG_Error()
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name

            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
