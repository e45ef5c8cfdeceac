' Lets the user search Committee rows, shows the matches in a grid, and opens the chosen ones in a
' committee main form. On load the grid is filled with active committees. The Preview button
' builds a WHERE clause from the field dropdown, the operator dropdown, and either the search text
' or the true/false radios, then refills the dataset through daCommittee. Select collects the
' CommitteeID of each selected grid row into an IN list and hands that SQL text to a new
' frmCommitteeMain. The field dropdown's handler switches between text search and radio buttons,
' and GetWhereClause detects which mode is active by checking the radios' visibility.
Imports BelreNo
Imports Xceed.Grid

Public Class frmCommitteeBrowser
    Inherits WC_WindowsForm

    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    Private Sub GetSetUp()
        Dim clsFormSetUp As New FormSetUp
        clsFormSetUp.ApplyDefaults(Me)

        ' Passing True makes the first fill use the fixed active-only query, because no search
        ' criteria have been chosen yet.
        Call GetCommittees(True)
        ' Setting the index raises ddProfileFields_SelectedIndexChanged, which puts the text box,
        ' radios and checkbox into text-search mode.
        ddProfileFields.SelectedIndex = 0
        ddOperator.SelectedIndex = 0
        If txtSearch.Text = "" Then
            txtSearch.Focus()
        End If
    End Sub
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        Me.Cursor = Cursors.WaitCursor

        ' An empty clause means there is neither non-blank search text nor a checked radio, so
        ' running the query would return every Committee row.
        If GetWhereClause() = "" Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Call GetCommittees()

        cmdSelect.Focus()
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub frmProfilesBrowser_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The Committee table is cleared before Fill so rows from an earlier search do not accumulate,
    ''' and the count label reflects only the latest fill. Exceptions are rethrown to the caller.
    ''' </summary>
    Friend Sub GetCommittees(Optional ByVal IntialLoad As Boolean = False)
        Try
            DsCommittee1.Tables("Committee").Clear()
            If IntialLoad = True Then
                daCommittee.SelectCommand.CommandText = "Select * From Committee Where Active = 1 Order By Name"
            Else
                daCommittee.SelectCommand.CommandText = GetSQLText()
            End If
            daCommittee.Fill(DsCommittee1, "Committee")
            lblRecordCount.Text = "Record Count: " & DsCommittee1.Tables("Committee").Rows.Count.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ddProfileFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddProfileFields.SelectedIndexChanged
        ' Index 2 is the Active field, so text search is replaced by the true/false radios and the
        ' operator is locked to index 2. The deactivated-committees checkbox is disabled. The text
        ' is cleared because GetWhereClause takes the text branch whenever the text is non-blank.
        If ddProfileFields.SelectedIndex = 2 Then
            ddOperator.SelectedIndex = 2
            ddOperator.Enabled = False
            txtSearch.Visible = False
            rdoTrue.Visible = True
            rdoFalse.Visible = True
            chkIncludeDeactivatedCommittees.Enabled = False
            txtSearch.Clear()
        Else
            ddOperator.Enabled = True
            txtSearch.Visible = True
            rdoTrue.Visible = False
            rdoFalse.Visible = False
            chkIncludeDeactivatedCommittees.Enabled = True
        End If
    End Sub
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor
        ' Only checks that the grid has rows. The IDs passed on come from the selected rows alone.
        If DsCommittee1.Tables("Committee").Rows.Count < 1 Then
            MessageBox.Show("Please select 1 or more Committees", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            Dim frmCommitteeForm As New frmCommitteeMain
            frmCommitteeForm.MdiParent = Me.ParentForm
            frmCommitteeForm.WindowState = FormWindowState.Maximized
            ' The new form receives the query as text in its txtSQL box, not the rows themselves.
            frmCommitteeForm.txtSQL.Text = GetSQLToPassToMainCommitteeForm()
            frmCommitteeForm.ShowInSelvaTix()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The failure is recorded through IG_Error with the user, database, form name and
            ' stack trace before the message is shown.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message + vbCr + vbCr + ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Function GetSQLText() As String
        GetSQLText = "Select * From Committee " & GetWhereClause()
    End Function
    Private Function GetWhereClause() As String
        Dim strField As String
        Dim strOperator As String
        Dim strLBracket As String
        Dim strRBracket As String
        Dim strWhere As String

        'Get SQL Statement
        Dim boolBit As Integer = 0
        Select Case ddProfileFields.Text
            Case "Committee Name"
                strField = "Name"
            Case "Committee Type"
                strField = "CommitteeType"
            Case "Active"
                strField = "Active"
        End Select
        If ddOperator.Text = "Equals" Then
            strOperator = " = "
            strLBracket = "'"
            strRBracket = "'"
        End If
        If ddOperator.Text = "Starts With" Then
            strOperator = " LIKE "
            strLBracket = "'"
            strRBracket = "%'"
        End If
        If ddOperator.Text = "Contains" Then
            strOperator = " LIKE "
            strLBracket = "'%"
            strRBracket = "%'"
        End If
        ' Example: with Committee Name, Contains, the text O'Brien, and the checkbox unchecked,
        ' this gives " WHERE (Name LIKE '%O''Brien%' AND Active = 1)". The quote is doubled so the
        ' text stays inside the SQL literal.
        If Trim(txtSearch.Text) <> "" Then
            If chkIncludeDeactivatedCommittees.Checked = True Then
                strWhere = " WHERE (" & strField & strOperator & strLBracket & Replace(txtSearch.Text, "'", "''") & strRBracket & ")"
            Else
                strWhere = " WHERE (" & strField & strOperator & strLBracket & Replace(txtSearch.Text, "'", "''") & strRBracket & " AND Active = 1)"
            End If
        Else
            ' The radios are visible only in Active mode. Here 1 or 0 is appended unquoted after
            ' the operator at index 2. If neither radio is checked, strWhere stays Nothing, which
            ' the Preview check treats as empty because VB compares Nothing equal to "".
            If rdoTrue.Visible = True And rdoFalse.Visible = True Then
                If rdoTrue.Checked = True Then
                    strWhere = " WHERE (" & strField & strOperator & "1)"
                ElseIf rdoFalse.Checked = True Then
                    strWhere = " WHERE (" & strField & strOperator & "0)"
                End If
            Else
                strWhere = ""
            End If
        End If

        GetWhereClause = strWhere

    End Function
    ''' <summary>
    ''' Reads the CommitteeID cell of each selected Xceed grid row as a string, in grid row order.
    ''' </summary>
    Public Function GetCommitteeIDs() As ArrayList

        Dim al As New ArrayList
        For Each drv As Xceed.Grid.DataRow In dgCommittees.DataRows
            If drv.IsSelected Then
                al.Add(drv.Cells("CommitteeID").Value.ToString)
            End If
        Next

        Return al

    End Function
    Public Function GetSQLToPassToMainCommitteeForm() As String
        Dim strCommitteeID As String
        Dim i As Integer
        Dim strSQLText As String
        ' Example: the IDs 4, 9 and 12 give "Select * From Committee Where CommitteeID in (4, 9,
        ' 12)", with the IDs inserted unquoted.
        strSQLText = "Select * From Committee Where CommitteeID in"

        i = 0
        For Each strCommitteeID In GetCommitteeIDs()
            i = i + 1
            If i = 1 Then
                strSQLText = strSQLText & " (" & strCommitteeID
            Else
                strSQLText = strSQLText & ", " & strCommitteeID
            End If
        Next strCommitteeID
        strSQLText = strSQLText & ")"

        Return strSQLText

    End Function

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim objXceedGridToExcel As New IG_ExcelExport
        objXceedGridToExcel.CreateExcelFileFromXceedGrid(dgCommittees)
        objXceedGridToExcel = Nothing
    End Sub

    Private Sub txtSearch_VisibleChanged(sender As Object, e As EventArgs) Handles txtSearch.VisibleChanged
        ' Returns focus to the search box when the form switches back from radio mode to text
        ' search.
        If txtSearch.Visible Then txtSearch.Focus()
    End Sub
End Class
