' Maintains user roles and the access level each role has to every security element. On load, the
' role dropdown (ddRole) and the role list grid (dgCodes) are filled from UserRoles, both sorted
' by Role. The security grid is then built for the selected role. Clicking a grid row or choosing
' a role keeps ddRole, dgCodes and the text boxes in step, rebuilds the security grid and
' reapplies the administrator lock. An empty txtCodeOLD marks a new role, so SaveCode inserts
' rather than updates. Role saves go through IG_UserRole and access-level saves through
' IG_RoleSecurity.
Imports System.Data
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmUserRoleQuickTasks

    Private Sub frmUserRoleQuickTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'We want to Get The Settings for this form
        GetSetup()
    End Sub

    ''' <summary>
    ''' Another handler below, frmAffCodes_close, also handles Closed and calls MyBase.Dispose as
    ''' well.
    ''' </summary>
    Private Sub frmUserRoleQuickTasks_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The order matters. LoadCodes looks up rows in DsUserRoles1, so GetUserRoles must fill it
    ''' first. ProtectAdministrator reads ddRole.SelectedItem, so at least one role must be loaded
    ''' and selected before it runs.
    ''' </summary>
    Private Sub GetSetup()
        ' Get the settings To Default For The Form
        Me.Cursor = Cursors.WaitCursor

        Dim frmSetup As New FormSetUp
        frmSetup.ApplyDefaults(Me)

        GetUserRoles()
        LoadCodes()
        ProtectAdministrator()

        GetRoleSecurityDataGrid()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The role name is lowercased, so "Administrator" and "ADMINISTRATOR" are both locked unless
    ''' the application instance is Internal. The unlock branch does not put back a cell editor; the
    ''' next GetRoleSecurityDataGrid call installs a fresh one.
    ''' </summary>
    Private Sub ProtectAdministrator()
        'Get the UserRoleSecurity for this Role
        If CType(ddRole.SelectedItem, DataRowView).Row("Role").ToString.ToLower <> "administrator" OrElse WC_ApplicationManager.ApplicationInstance.Internal Then
            cmdSave.Enabled = True
            cmdDelete.Enabled = True
            txtCode.Enabled = True
            txtDescr.Enabled = True
            cmdSaveSecurity.Enabled = True
        Else
            'So that users can't Edit the security of the administrator role
            dgRoleSecurity.Columns.Item("AccessType").CellEditor = Nothing
            ' so that users dont delete the administrator role by mistake
            cmdSave.Enabled = False
            cmdDelete.Enabled = False
            txtCode.Enabled = False
            txtDescr.Enabled = False
            cmdSaveSecurity.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds one grid row per element returned by IG_UserSecurity.GetSecurityElements. Each row
    ''' starts as "Full Access" and is overwritten by the stored AccessType, if any. For example, a
    ''' stored 1 gives "Read Only Access", and an element with no RoleSecurity row stays "Full
    ''' Access". The query runs once per element, opening and closing SqlConnection1 each time.
    ''' </summary>
    Private Sub GetRoleSecurityDataGrid()
        'this method to for filling up datagrid before adding values
        Try
            dgRoleSecurity.DataRows.Clear()
            ' Rows were already cleared above, so with no role selected the grid is left empty.
            If ddRole.SelectedValue Is Nothing Then
                Exit Sub ' the first time it comes we are not going save a value. 
            End If

            ' A new combo editor is attached on every rebuild. This replaces the Nothing editor
            ' that ProtectAdministrator may have set for the administrator role.
            Dim cGridComboBox As New Xceed.Grid.Editors.GridComboBox
            dgRoleSecurity.Columns.Item("AccessType").CellEditor = cGridComboBox
            cGridComboBox.Items.Add("Full Access")
            cGridComboBox.Items.Add("Read Only Access")
            cGridComboBox.Items.Add("No Access")

            Dim elements As New IG_UserSecurity
            For Each element As String In elements.GetSecurityElements

                Dim datarow As New Xceed.Grid.DataRow
                datarow = dgRoleSecurity.DataRows.AddNew
                datarow.BeginEdit()
                datarow.Cells(0).Value = element
                datarow.Cells(1).Value = "Full Access"
                Dim key As Integer = CInt(ddRole.SelectedValue)

                SqlCommand1.CommandText = "Select * From RoleSecurity Where UserRoleID = @UserRoleID AND SecurityElement = @SecurityElement"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@UserRoleID", key)
                SqlCommand1.Parameters.AddWithValue("@SecurityElement", element)
                SqlConnection1.Open()
                Dim dr2 As SqlDataReader = SqlCommand1.ExecuteReader
                While dr2.Read
                    ' A value other than 0, 1 or 2 leaves the cell unchanged. If several rows
                    ' match, the last one read decides the label.
                    If CInt(dr2("AccessType")) = 0 Then datarow.Cells(1).Value = "No Access"
                    If CInt(dr2("AccessType")) = 1 Then datarow.Cells(1).Value = "Read Only Access"
                    If CInt(dr2("AccessType")) = 2 Then datarow.Cells(1).Value = "Full Access"
                End While
                dr2.Close()
                SqlConnection1.Close()
                datarow.EndEdit()
                datarow = Nothing
            Next

        Catch SqlExcp As Exception

            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = SqlExcp.StackTrace
            err.ErrorMessage = SqlExcp.Message
            If SqlExcp.InnerException IsNot Nothing Then
                err.InnerException = SqlExcp.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(SqlExcp.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Refills the dropdown's source. Setting SelectedIndex to 0 raises ddRole_SelectedIndexChanged
    ''' when the index actually changes, and that handler rebuilds the security grid.
    ''' </summary>
    Private Sub GetUserRoles()

        Try
            DsUserRoles1.Clear()
            daUserRoles.SelectCommand.CommandText = "Select RoleID, Role, Descr From UserRoles Order By Role ASC"
            daUserRoles.Fill(DsUserRoles1)

            If DsUserRoles1.Tables(0).Rows.Count > 0 Then
                ddRole.SelectedIndex = 0
            End If

        Catch SqlExcp As Exception
            Throw (SqlExcp)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' ProtectAdministrator must run after GetRoleSecurityDataGrid, because the rebuild replaces
    ''' the AccessType editor that the lock removes. ddRole.Text is the displayed role name used to
    ''' find the matching dgCodes row.
    ''' </summary>
    Private Sub ddRole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRole.SelectedIndexChanged
        'Get the UserRoleSecurity for this Role
        If Not ddRole.SelectedValue Is Nothing Then
            GetRoleSecurityDataGrid()
            SetUserRoleDataGridSelectedIndex(ddRole.Text)
            ProtectAdministrator()
        End If
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' EndEdit commits any pending combo edit before the cell is read. A label matching none of the
    ''' three strings leaves AccessType at its default. Msg is overwritten on every row, so only the
    ''' last row's message is shown, and only if it is non-empty. For example, results "", "",
    ''' "Saved" show "Saved".
    ''' </summary>
    Private Sub SaveRoleSecurity(ByVal SecurityRoleID As Integer)
        Try
            Dim i As Integer = 0
            Dim Msg As String = ""
            While i <= dgRoleSecurity.DataRows.Count - 1
                dgRoleSecurity.DataRows(i).EndEdit()
                Dim RoleSecurity As New IG_RoleSecurity
                RoleSecurity.SecurityElement = dgRoleSecurity.DataRows(i).Cells(0).Value.ToString
                RoleSecurity.UserRoleID = SecurityRoleID
                If dgRoleSecurity.DataRows(i).Cells(1).Value.ToString = "No Access" Then
                    RoleSecurity.AccessType = IG_RoleSecurity.AccessTypeEnum.NoAccess
                End If
                If dgRoleSecurity.DataRows(i).Cells(1).Value.ToString = "Read Only Access" Then
                    RoleSecurity.AccessType = IG_RoleSecurity.AccessTypeEnum.ReadOnlyAccess
                End If

                If dgRoleSecurity.DataRows(i).Cells(1).Value.ToString = "Full Access" Then
                    RoleSecurity.AccessType = IG_RoleSecurity.AccessTypeEnum.FullAccess
                End If
                Msg = RoleSecurity.InsertRoleSecurityElement()

                RoleSecurity = Nothing
                i += 1
            End While

            If Msg <> "" Then
                MessageBox.Show(Msg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

            Throw (ex)

        End Try
    End Sub

    Private Sub cmdSaveRoleSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' DialogResult.Yes.ToString yields "Yes", so this compares the button the user pressed.
        If MessageBox.Show("Are you sure you want to save the Role Security Settings?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            SaveRoleSecurity(CInt(ddRole.SelectedValue))
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDoneRoleSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the list grid and selects its first row. Putting that row's Role into txtCodeOLD
    ''' puts SaveCode into update mode. The matching index in DsUserRoles1 is then pushed to ddRole,
    ''' which is -1 if the role is not found. The code assumes at least one role row exists.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select Role, Descr From UserRoles Order By Role ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
            txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            ddRole.SelectedIndex = SetUserRoleDropDownValue(dgCodes(dgCodes.CurrentRowIndex, 0).ToString)

        Catch SqlExcp As Exception
            Throw (SqlExcp)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the fields so the next save inserts a new role. The access-level cells are reset in
    ''' the grid only; nothing is written to the database here.
    ''' </summary>
    Private Sub NewCode()
        TabControl1.SelectedIndex = 0
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
        For Each DR As Xceed.Grid.DataRow In dgRoleSecurity.DataRows
            DR.Cells(1).Value = "Full Access"
        Next

    End Sub

    ''' <summary>
    ''' Clears the same fields as NewCode but leaves the security grid's current levels in place.
    ''' </summary>
    Private Sub CopyCode()
        TabControl1.SelectedIndex = 0
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
        txtCode.Focus()
    End Sub

    ''' <summary>
    ''' Scans every row without stopping early, so the index of the last exact, case-sensitive match
    ''' is returned, or -1 if none. For example, with rows Admin, Clerk and Sales, "Clerk" gives 1.
    ''' </summary>
    Private Function SetUserRoleDropDownValue(ByVal UserRole As String) As Integer
        Dim dr As DataRow
        Dim i As Integer = 0
        Dim intP As Integer = -1
        For Each dr In DsUserRoles1.Tables(0).Rows
            If dr.Item("Role").ToString = UserRole Then
                intP = i
            End If
            i = i + 1
        Next
        Return intP
    End Function

    ''' <summary>
    ''' Uses the same last-match scan over dsCodes, which is also sorted by Role, and moves the list
    ''' grid's current row to the match, or -1.
    ''' </summary>
    Private Sub SetUserRoleDataGridSelectedIndex(ByVal UserRole As String)
        Dim dr As DataRow
        Dim i As Integer = 0
        Dim intP As Integer = -1
        For Each dr In dsCodes.Tables(0).Rows
            If dr.Item("Role").ToString = UserRole Then
                intP = i
            End If
            i = i + 1
        Next
        dgCodes.CurrentRowIndex = intP
    End Sub

    Private Sub SaveCode()
        Try
            Dim Code As New IG_UserRole
            If txtCodeOLD.Text = "" Then ' New Code
                Code.Code = txtCode.Text
                Code.Descr = txtDescr.Text
                Code.CodeOLD = txtCodeOLD.Text
                Dim strMsg As String = Code.InsertCode

                ' InStr is 1-based, so adding 5 skips the five characters of "- ID " and Mid takes
                ' the rest. For example, "Role added - ID 42" gives InStr 12 and start 17, so Mid
                ' returns "42" and CInt gives 42. If the marker is absent, i becomes 5 and CInt is
                ' applied to the text from the fifth character on.
                Dim i As Integer = InStr(strMsg, "- ID ") + 5
                Dim strNewRoleID As Integer = CInt(Mid(strMsg, i))

                MessageBox.Show(strMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                GetUserRoles()
                SetUserRoleDropDownValue(txtCode.Text)

                GetRoleSecurityDataGrid()

                Code = Nothing

            Else ' Current Code - Update
                Dim strResult As String
                ' The role updated is whichever one ddRole has selected. LoadCodes and
                ' dgCodes_click keep that selection aligned with the row whose text is being
                ' edited.
                strResult = Code.UpdateCode(CInt(ddRole.SelectedValue), txtCode.Text, txtDescr.Text)
                MessageBox.Show(strResult, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetRoleSecurityDataGrid()
                Code = Nothing
                GetUserRoles()
                SetUserRoleDropDownValue(txtCode.Text)
            End If

        Catch ex As Exception

            Throw (ex)

        End Try
    End Sub

    ''' <summary>
    ''' Exceptions are logged and their message becomes the return value, so the caller always
    ''' receives text to display. The role is identified only by the Code and Descr text.
    ''' </summary>
    Private Function DeleteCode() As String
        Dim strResult As String
        Try
            Dim Code As New IG_UserRole

            Code.Code = txtCode.Text
            Code.Descr = txtDescr.Text
            strResult = Code.DeleteCode

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            strResult = ex.Message
        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Discards unsaved edits by reloading from the database and returning to the first row.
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
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            SaveCode()
            LoadCodes()
        End If
        ' Runs whether or not the save was confirmed. It refreshes the signed-in user's security
        ' elements so that changes to their own role apply.
        WC_ApplicationManager.ApplicationInstance.SecurityManager.PopulateUserSecurityElements(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' Shows DeleteCode's result, whether it succeeded or failed, then reloads so the list
            ' no longer shows a deleted role.
            MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit boxes and marks it as an existing role. Setting
    ''' ddRole.SelectedIndex then raises the change handler, which rebuilds the security grid and
    ''' reapplies the administrator lock.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        ddRole.SelectedIndex = SetUserRoleDropDownValue(dgCodes(dgCodes.CurrentRowIndex, 0).ToString)
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        CopyCode()
    End Sub

    ''' <summary>
    ''' Unlike cmdSaveRoleSecurity_Click, this saves immediately without asking for confirmation.
    ''' </summary>
    Private Sub cmdSaveSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSecurity.Click
        Me.Cursor = Cursors.WaitCursor
        SaveRoleSecurity(CInt(ddRole.SelectedValue))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim excel As New IG_ExcelExport
        ' Exports the role list's first table, passing its table name along with the data set.
        excel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        excel = Nothing
    End Sub
End Class
