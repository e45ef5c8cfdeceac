' Runs a budget maintenance form whose search, edit and new-entry tabs work over a grid of budget
' records. Search controls become a SQL WHERE fragment, the lookup DataSets for budget types,
' revenue items and users are each filled after a blank 0-ID row, and save, update and delete go
' through IG_Budget before GetBudgets(False) reloads the grid. The edit tab follows the grid
' through mint_ActiveDataGridRow and the "Budget" binding position, which ShowBudgetForEdit sets
' on each grid click and HasChanges reads. Each profile ID box looks up a name from the Profile
' table when its text changes. Option Strict Off lets the Text and SelectedValue assignments below
' convert at run time.
Option Strict Off
Option Explicit On
Imports BelreNo
Imports ElsaRo.PSS.ExpenseTracker
Partial Public Class frmBudget
	Inherits WC_WindowsForm

#Region "Declarations"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Each filter adds one condition only when its value is non-zero, so 0 means "not filtered".
    ''' The always-true "1 &lt;&gt; 2" lets every piece start with AND. Example: user 5 and quota
    ''' 1500.5, all else 0, gives " WHERE 1 &lt;&gt; 2  And Usernum = 5 And Quota = 1500.5". Pieces
    ''' are joined in a fixed order with Actual before Quota, whatever order the controls appear in.
    ''' </summary>
    Private Function GetBudgetsWhereClause() As String
        GetBudgetsWhereClause = ""

        Try
            Dim strLogs As String = ""
            Dim strUserSearch As String = ""
            Dim strBudgetTypeSearch As String = ""
            Dim strProfileIDSearch As String = ""
            Dim strQuotaSearch As String = ""
            Dim strActualSearch As String = ""
            Dim strTargetSearch As String = ""
            Dim strMonthSearch As String = ""

            ' A dropdown left on its 0-valued entry, such as the blank row the loaders below add,
            ' adds no condition here.
            If CInt(ddRevenueItemSearch.SelectedValue) <> 0 Then strLogs = " AND ItemNum = " & ddRevenueItemSearch.SelectedValue.ToString
            If CInt(ddUserSearch.SelectedValue) <> 0 Then strUserSearch = " And Usernum = " & ddUserSearch.SelectedValue.ToString
            If CInt(ddBudgetTypeSearch.SelectedValue) <> 0 Then strBudgetTypeSearch = " And BudgetTypeID = " & ddBudgetTypeSearch.SelectedValue.ToString
            ' CInt and CDec throw on empty or non-numeric text, and the Catch passes that to the
            ' caller, so these four boxes must hold a number such as "0" for a search to run.
            Dim intProfileIDSearch As Integer = CInt(txtProfileIDSearch.Text)
            Dim decQuotaSearch As Decimal = CDec(txtQuotaSearch.Text)
            Dim decActualSearch As Decimal = CDec(txtActualSearch.Text)
            Dim decTargetSearch As Decimal = CDec(txtTargetSearch.Text)
            ' The numbers are parsed in the current culture but written back with
            ' InvariantCulture, so the SQL always gets a period as the decimal separator (1,5
            ' typed under a comma culture becomes 1.5).
            If intProfileIDSearch <> 0 Then strProfileIDSearch = " And ProfileID = " & intProfileIDSearch.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If decQuotaSearch <> 0 Then strQuotaSearch = " And Quota = " & decQuotaSearch.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If decActualSearch <> 0 Then strActualSearch = " And Actual = " & decActualSearch.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If decTargetSearch <> 0 Then strTargetSearch = " And Target = " & decTargetSearch.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If CInt(ddMonthSearch.SelectedValue) <> 0 Then strMonthSearch = " And Month = " & ddMonthSearch.SelectedValue.ToString
            GetBudgetsWhereClause = " WHERE 1 <> 2 " & strLogs & strUserSearch & strBudgetTypeSearch _
            & strProfileIDSearch & strActualSearch & strQuotaSearch & strTargetSearch & strMonthSearch

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ' Description: Get Budget Types
    Private Sub GetBudgetTypes(ByVal BudgetTypeDataSet As DataSet)
        ' Clear keeps the table schema but drops old rows, so calling this again does not
        ' duplicate entries. Tables(0) must already exist in the passed DataSet.
        Try
            BudgetTypeDataSet.Clear()
            ' The blank row is added before Fill, so it is row 0 ahead of the name-sorted rows,
            ' which is the entry RefreshNewSetup's SelectedIndex = 0 selects when a dropdown is
            ' bound to this table.
            Dim NewRowCategory As DataRow = BudgetTypeDataSet.Tables(0).NewRow
            NewRowCategory.Item("BudgetTypeID") = 0
            NewRowCategory.Item("BudgetType") = ""
            BudgetTypeDataSet.Tables(0).Rows.Add(NewRowCategory)
            daBudgetType.SelectCommand.CommandText = "Select BudgetTypeID, BudgetType From BudgetType Order By BudgetType ASC"
            daBudgetType.Fill(BudgetTypeDataSet)

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether Fill succeeded or threw, so SqlConnection1 is never left open by this
            ' method.
            If Not SqlConnection1 Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End If
        End Try

    End Sub

    ' Description: Get Budget Revenue Items
    Private Sub GetRevenueItems(ByVal BudgetRevenueDataSet As DataSet)
        Try
            BudgetRevenueDataSet.Clear()
            Dim NewRowCategory As DataRow = BudgetRevenueDataSet.Tables(0).NewRow
            NewRowCategory.Item("ItemNum") = 0
            NewRowCategory.Item("ItemName") = ""
            BudgetRevenueDataSet.Tables(0).Rows.Add(NewRowCategory)
            ' Only items with Inactive = 0 are listed, after the same blank 0-ID row.
            daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            daRevenueItems.Fill(BudgetRevenueDataSet)

        Catch ex As Exception
            Throw ex
        Finally
            If Not SqlConnection1 Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End If
        End Try

    End Sub

    ' Description: Get Active Users
    Private Sub GetUsers(ByVal BudgetUsersDataSet As DataSet)
        Try
            BudgetUsersDataSet.Clear()
            Dim NewRowCategory As DataRow = BudgetUsersDataSet.Tables(0).NewRow
            NewRowCategory.Item("UserNum") = 0
            NewRowCategory.Item("UserName") = ""
            BudgetUsersDataSet.Tables(0).Rows.Add(NewRowCategory)
            ' Fill matches columns by name, so selecting Username before UserNum still lands in
            ' the right columns. Inactive users are left out.
            daUsers.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUsers.Fill(BudgetUsersDataSet)

        Catch ex As Exception
            Throw ex
        Finally
            If Not SqlConnection1 Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The grid is reloaded and the New tab reset only after a successful save, so if SaveNewBudget
    ''' throws, the user's input stays on the tab for correction.
    ''' </summary>
    Private Sub cmdSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveNew.Click

        Dim intBudgetID As Integer = 0

        Try
            intBudgetID = SaveNewBudget()
            GetBudgets(False)
            RefreshNewSetup()
            MessageBox.Show("Budget Record #" & intBudgetID & " Created", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The failure is recorded with time, user, database, stack trace, message, inner
            ' exception and form name before it is shown to the user. The other handlers repeat
            ' this block.
            Dim objException As New IG_Error
            objException.ErrorDate = DateTime.Now.ToString
            objException.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objException.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objException.StackTrace = ex.StackTrace
            objException.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objException.InnerException = ex.InnerException.ToString()
            objException.FormName = Me.Name
            objException.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Copies every New-tab control into a fresh IG_Budget. With Option Strict Off, each text or
    ''' SelectedValue is converted to the property's type on assignment, so a bad entry throws here
    ''' before InsertBudget runs.
    ''' </summary>
    Private Function SaveNewBudget() As Integer
        Dim ig_Budget As New IG_Budget

        Try
            ig_Budget.Actual = txtActualNew.Text
            ig_Budget.BudgetTypeID = ddBudgetTypeNew.SelectedValue
            ig_Budget.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            ' Both dates are today's date without time, as a string in the current culture's
            ' format.
            ig_Budget.DateChanged = Date.Today.ToString
            ig_Budget.DateCreated = Date.Today.ToString
            ig_Budget.Descr = txtDescriptionNew.Text
            ig_Budget.ItemNum = ddRevenueItemNew.SelectedValue
            ' Month takes the dropdown's index, not its value, so the first entry, which
            ' RefreshNewSetup selects, stores 0.
            ig_Budget.Month = ddMonthNew.SelectedIndex
            ig_Budget.ProfileID = txtProfileIDNew.Text
            ig_Budget.Quota = txtQuotaNew.Text
            ig_Budget.Target = txtTargetNew.Text
            ig_Budget.Usernum = ddUserNew.SelectedValue
            ig_Budget.Year = txtYearNew.Text

            ig_Budget.InsertBudget()
            ' The new ID is read back from the object after InsertBudget, so it is whatever
            ' InsertBudget left in BudgetID.
            Return ig_Budget.BudgetID

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Try
            ' The string UpdateBudget returns is not used. The grid is reloaded so it shows the
            ' saved values.
            UpdateBudget()
            GetBudgets(False)
            MessageBox.Show("Budget Record Updated", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim objException As New IG_Error
            objException.ErrorDate = DateTime.Now.ToString
            objException.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objException.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objException.StackTrace = ex.StackTrace
            objException.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objException.InnerException = ex.InnerException.ToString()
            objException.FormName = Me.Name
            objException.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Function UpdateBudget() As String

        Try
            ' Ends any pending edit on the "Budget" binding first, so bound control values are
            ' pushed into DsBudgets1 before they are read below.
            Me.BindingContext(DsBudgets1, "Budget").EndCurrentEdit()
            Dim ig_Budget As New IG_Budget

            ig_Budget.Actual = txtActual.Text
            ' txtBudgetID names the record to update. DateCreated is not set here, only
            ' DateChanged.
            ig_Budget.BudgetID = txtBudgetID.Text
            ig_Budget.BudgetTypeID = ddBudgetType.SelectedValue
            ig_Budget.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_Budget.DateChanged = Date.Today.ToString
            ig_Budget.Descr = txtDescription.Text
            ig_Budget.ItemNum = ddRevenueItem.SelectedValue
            ig_Budget.Month = ddMonth.SelectedValue
            ig_Budget.ProfileID = txtProfileID.Text
            ig_Budget.Quota = txtQuota.Text
            ig_Budget.Target = txtTarget.Text
            ig_Budget.Usernum = ddUser.SelectedValue
            ig_Budget.Year = txtYear.Text

            Return ig_Budget.UpdateBudget()

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Compares each edit control with the grid row at mint_ActiveDataGridRow as text, so
    ''' ShowBudgetForEdit must have set that index. Any one difference gives True. Because the check
    ''' is textual, a cell value of 100.00 against typed text "100" counts as a change.
    ''' </summary>
    Private Function HasChanges() As Boolean

        Dim blnHasChanges As Boolean = False

        If ddBudgetType.SelectedValue.ToString <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("BudgetTypeID").Value.ToString Then blnHasChanges = True
        If ddRevenueItem.SelectedValue.ToString <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("ItemNum").Value.ToString Then blnHasChanges = True
        If ddMonth.SelectedValue.ToString <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Month").Value.ToString Then blnHasChanges = True
        If ddUser.SelectedValue.ToString <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("UserNum").Value.ToString Then blnHasChanges = True
        If txtActual.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Actual").Value.ToString Then blnHasChanges = True
        If txtDescription.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Descr").Value.ToString Then blnHasChanges = True
        If txtProfileID.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("ProfileID").Value.ToString Then blnHasChanges = True
        If txtQuota.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Quota").Value.ToString Then blnHasChanges = True
        If txtTarget.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Target").Value.ToString Then blnHasChanges = True
        If txtYear.Text <> dgBudget.DataRows(mint_ActiveDataGridRow).Cells("Year").Value.ToString Then blnHasChanges = True

        Return blnHasChanges

    End Function

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Reloads the grid with the current filters. Wrong number text in the search boxes
            ' reaches the Catch below.
            GetBudgets(False)

        Catch ex As Exception
            Dim objException As New IG_Error
            objException.ErrorDate = DateTime.Now.ToString
            objException.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objException.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objException.StackTrace = ex.StackTrace
            objException.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objException.InnerException = ex.InnerException.ToString()
            objException.FormName = Me.Name
            objException.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        ' The cursor is reset after the Try block, so it returns to normal on success and after an
        ' error message is dismissed.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes every selected grid row, not only one. A single IG_Budget is reused, with BudgetID
    ''' replaced for each row. Each row is taken off the grid only after its DeleteBudget call
    ''' returns, and each gets its own result message. An exception ends the loop, and rows already
    ''' handled stay deleted.
    ''' </summary>
    Private Sub DeleteBudget()

        Try
            Dim drRows As Xceed.Grid.DataRow
            Dim ig_Budget As New IG_Budget
            Dim strResults As String = ""

            For Each drRows In dgBudget.DataRows
                If CType(drRows, Xceed.Grid.Row).IsSelected Then
                    ig_Budget.BudgetID = CInt(CType(drRows, Xceed.Grid.CellRow).Cells("BudgetID").Value)
                    strResults = ig_Budget.DeleteBudget()
                    drRows.Remove() 'remove the row from the grid
                    MessageBox.Show(strResults, "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Next

        Catch ex As Exception
            Dim objException As New IG_Error
            objException.ErrorDate = DateTime.Now.ToString
            objException.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objException.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objException.StackTrace = ex.StackTrace
            objException.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objException.InnerException = ex.InnerException.ToString()
            objException.FormName = Me.Name
            objException.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Matches the tab by its caption, so each visit to "New" clears earlier input. Renaming
        ' that tab would stop the reset.
        If TabControl1.SelectedTab.Text = "New" Then RefreshNewSetup()

    End Sub

    ''' <summary>
    ''' Scans every row without stopping, so when several rows are selected the last one wins. The
    ''' grid index is also used as the binding position, which lines up only while grid row i is row
    ''' i of the "Budget" table.
    ''' </summary>
    Private Sub ShowBudgetForEdit()

        For iint As Integer = 0 To dgBudget.DataRows.Count - 1
            If CType(dgBudget.DataRows(iint), Xceed.Grid.Row).IsSelected Then
                mint_ActiveDataGridRow = iint
                Me.BindingContext(DsBudgets1, "Budget").Position = iint
            End If
        Next

    End Sub

    ''' <summary>
    ''' The number boxes get "0" rather than "", so later conversions succeed. Setting
    ''' txtProfileIDNew fires its TextChanged, which shows "No Associated Profile" for "0".
    ''' </summary>
    Private Sub RefreshNewSetup()

        ddMonthNew.SelectedIndex = 0
        ddBudgetTypeNew.SelectedIndex = 0
        ddRevenueItemNew.SelectedIndex = 0
        ddUserNew.SelectedIndex = 0
        txtActualNew.Text = "0"
        txtQuotaNew.Text = "0"
        txtTargetNew.Text = "0"
        txtProfileIDNew.Text = "0"
        txtDescriptionNew.Text = ""
        txtYearNew.Text = ""


    End Sub

    Private Sub cmdProfileLookUpSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUpSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ProfileLookUp("txtProfileIDSearch")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        ProfileLookUp("txtProfileID")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdProfileLookUpNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUpNew.Click
        Me.Cursor = Cursors.WaitCursor
        ProfileLookUp("txtProfileIDNew")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The browser gets this form's name and the target box's name as plain strings, so both must
    ''' match the real control names. MultipleProfilesToReturn = False asks for a single profile.
    ''' </summary>
    Private Sub ProfileLookUp(ByVal textboxName As String)
        Dim frm As New frmProfilesBrowser

        frm.MdiParent = Me.MdiParent
        frm.WindowState = System.Windows.Forms.FormWindowState.Maximized

        frm.CallingFormsName = "frmBudget"
        frm.CallingFormsControlToPopulate = textboxName
        frm.MultipleProfilesToReturn = False
        frm.ShowInSelvaTix()

    End Sub

    ''' <summary>
    ''' Non-empty text is converted to Integer when passed to GetProfileName, so text that is not a
    ''' whole number throws from this event.
    ''' </summary>
    Private Sub txtProfileIDSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileIDSearch.TextChanged

        If txtProfileIDSearch.Text <> "" Then
            GetProfileName(txtProfileIDSearch.Text, txtProfileNameSearch, txtProfileIDSearch)
        Else
            txtProfileNameSearch.Text = "No Associated Profile"
        End If

    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged

        If txtProfileID.Text <> "" Then
            GetProfileName(txtProfileID.Text, txtProfileName, txtProfileID)
        Else
            txtProfileName.Text = "No Associated Profile"
        End If

    End Sub

    Private Sub txtProfileIDNew_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileIDNew.TextChanged

        If txtProfileIDNew.Text <> "" Then
            GetProfileName(txtProfileIDNew.Text, txtProfileNameNew, txtProfileIDNew)
        Else
            txtProfileNameNew.Text = "No Associated Profile"
        End If

    End Sub

    ''' <summary>
    ''' Empty or "0" IDs skip the query and show "No Associated Profile". Otherwise the ASF column
    ''' of the matching profile is shown. If several rows came back, the last one read would stay in
    ''' the box.
    ''' </summary>
    Private Sub GetProfileName(ByVal ProfileID As Integer, ByVal TextBoxToPopulate As System.Windows.Forms.TextBox, ByVal ProfileIDTextBox As System.Windows.Forms.TextBox)
        Try
            If ProfileIDTextBox.Text.Equals("") = False And ProfileIDTextBox.Text.Equals("0") = False Then
                ' SqlConnection1 and SqlCommand1 are shared with the rest of the form, and opening
                ' a connection that is already open throws InvalidOperationException, so it is
                ' closed first.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = " & ProfileID
                SqlConnection1.Open()
                Dim reader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                If reader1.HasRows Then
                    While reader1.Read()
                        TextBoxToPopulate.Text = reader1.Item(0).ToString
                    End While
                Else
                    TextBoxToPopulate.Text = "No Associated Profile"
                End If
                reader1.Close()
                SqlConnection1.Close()
            Else
                TextBoxToPopulate.Text = "No Associated Profile"
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection when the query or read throws, since the Close on the normal
            ' path is then skipped.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub dgBudget_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgBudget.MouseClick
        ' Every click on the grid re-syncs the edit tab to the selected row, even when the
        ' selection has not changed.
        ShowBudgetForEdit()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        TabControl1.SelectedTab = TabPage3
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim drRows As Xceed.Grid.DataRow
        Dim blnSelected As Boolean = False

        For Each drRows In dgBudget.DataRows
            If CType(drRows, Xceed.Grid.Row).IsSelected Then blnSelected = True
        Next

        ' The edit tab opens only when at least one row is selected. Otherwise the user is asked
        ' to pick one.
        If blnSelected Then TabControl1.SelectedTab = TabPage2 Else MessageBox.Show("Please select a budget to edit.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this budget?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' The result is checked through its enum name "Yes". DeleteBudget then removes all
        ' selected rows, even though the prompt speaks of one budget.
        If result.ToString = "Yes" Then DeleteBudget()
    End Sub

    Private Sub dgBudget_AddingDataRow(ByVal sender As System.Object, ByVal e As Xceed.Grid.AddingDataRowEventArgs) Handles dgBudget.AddingDataRow
    End Sub

#End Region

End Class
