' Lets a user build a single-view SELECT statement from SQL Server catalog data, then either run
' it in a viewer form or copy it to the clipboard. On load the view list is read from sysobjects,
' and picking a view loads its columns into the available-field list and the value and sort
' drop-downs. Fields are copied into a selected list, while criteria and sort entries are kept as
' ready-made SQL fragments in two list boxes. GetSQL joins the selected fields, the chosen view
' and those fragments into one statement. The selected-field list is also where column data types
' are looked up to decide how criterion values are written. Failures while loading views or
' fields, or while showing the SQL, are recorded through IG_Error and shown in a message box.
Imports BelreNo.WC_ApplicationManager

Public Class frmQueryTool

#Region "      '  FIELDS / VARIABLES  "
'End FIELDS / VARIABLES
#End Region

#Region "  '  EVENT CODE  "
    ''' <summary>
    ''' Loading runs GetSetUp, which fills the view list and, through the view drop-down's change
    ''' event, the field lists as well.
    ''' </summary>
    Private Sub frmQueryTool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Releases the form and its controls once the Closed event fires.
    ''' </summary>
    Private Sub frmQueryTool_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Private Sub GetSetUp()

        ' Defaults are applied before the lists are filled. GetTables selects the first view, and
        ' the expression index is set afterwards so that ddExpression_SelectedIndexChanged can lay
        ' out the value boxes for the first expression.
        Dim oForm As New FormSetUp
        oForm.ApplyDefaults(Me)
        GetTables()
        ddExpression.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds the statement and refuses to run when GetSQL returns its NO SELECT marker; otherwise
    ''' it hands the text to a frmQueryViewer. The wait cursor is reset on both the refusal path and
    ''' the normal path.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim oQuery As New frmQueryViewer
        Dim sSQL As String

        sSQL = GetSQL()

        If sSQL = "NO SELECT" Then
            System.Windows.Forms.MessageBox.Show("Please select a field from the Field tab for the query.", "Error", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The viewer is created before the check above, but it only receives the SQL and is shown
        ' when at least one field is selected.
        oQuery.SQLSelectCommand = sSQL
        oQuery.ShowInSelvaTix()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads ddViews from the catalog: only objects of type V are read, a fixed set of names is
    ''' left out, and rows come back sorted by name. Any exception is logged and shown rather than
    ''' thrown, so the list may be left partly filled.
    ''' </summary>
    Private Sub GetTables()

        Try

            'Clear view dropdown list
            ddViews.Items.Clear()

            'Load the view list
            Dim oData As New IG_Data("")

            ' The excluded names are compared exactly, so other views with similar names still
            ' appear. Ordering by xtype first has no effect when only one xtype is read.
            oData.OpenDataReader("select sysobjects.name from sysobjects where " & _
                                 "sysobjects.xtype in ('V') AND " & _
                                 "sysobjects.name <> 'sysconstraints' AND " & _
                                 "sysobjects.name <> 'syssegments' AND " & _
                                 "sysobjects.name <> 'Dues' AND " & _
                                 "sysobjects.name <> 'DBUpdates' AND " & _
                                 "sysobjects.name <> 'Address' AND " & _
                                 "sysobjects.name <> 'ProfileOrg' AND " & _
                                 "sysobjects.name <> 'UsersLoggedIn' AND " & _
                                 "sysobjects.name <> 'ProfileUserCodes' " & _
                               "Order by sysobjects.xtype, sysobjects.name asc")
            While oData.DataReader.Read()
                ' When the licence reports HasSyvaTixCore, views whose name contains
                ' "task" in any letter case are hidden. Otherwise every returned view is listed.
                If WC_WindowsFormApplication.GetProductLicenseManager().HasSyvaTixCore = False Then
                    ddViews.Items.Add(oData.DataReader.GetString(0))
                Else
                    If oData.DataReader.GetString(0).ToLower.Contains("task") = False Then
                        ddViews.Items.Add(oData.DataReader.GetString(0))
                    End If
                End If
            End While

            oData.CloseDataReader()
            oData.Dispose()

            ' After Items.Clear the selection is -1, so choosing index 0 changes it and fires
            ' ddViews_SelectedIndexChanged, which calls GetFields for the first view. With no
            ' views nothing is selected, and the field lists keep their old contents.
            If ddViews.Items.Count > 0 Then
                ddViews.SelectedIndex = 0
            End If

        Catch ex As Exception

            ' The record holds time, user, database, stack, message, inner exception and form
            ' name. This handler then shows the base exception's full text, stack included,
            ' whereas the other handlers show only the message.
            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.GetBaseException.ToString, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub SelectTable()

    End Sub

    ''' <summary>
    ''' Fills the available-field list and the set-value and sort drop-downs with the columns of the
    ''' named table or view, and also empties the criteria and sort-order lists. The selected-field
    ''' list is not cleared, so fields picked from an earlier view remain. It opens SqlConnection1
    ''' around a single reader, and exceptions propagate to the caller.
    ''' </summary>
    Private Sub GetFields(ByVal sTableName As String)

        Dim oRow As ListViewItem
        Dim oCell0 As ListViewItem.ListViewSubItem
        Dim oCell1 As ListViewItem.ListViewSubItem
        Dim oCell2 As ListViewItem.ListViewSubItem
        Dim reader As SqlClient.SqlDataReader
        Dim sTableFilter As String

        'Clear list
        lstvFields.Items.Clear()
        ddFieldsToSetValue.Items.Clear()
        lstSelectionCriteria.Items.Clear()
        ddSortField.Items.Clear()
        lstSortOrder.Items.Clear()

        'Get field list from the system tables of the SQL Database
        sTableFilter = "'" & Replace(sTableName, "'", "''") & "'"

        ' Single quotes in the name were doubled before being embedded, so a'b becomes 'a''b'.
        ' Columns are joined to systypes by xtype, and the sysname type is excluded because it
        ' shares its xtype with nvarchar and would otherwise list nvarchar columns twice.
        SqlCommand1.CommandText = "SELECT " & _
        "syscolumns.name as ColumnName, " & _
        "systypes.name as ColumnType " & _
                              "from sysobjects " & _
        "inner join syscolumns on sysobjects.id = syscolumns.id " & _
        "inner join systypes on syscolumns.xtype = systypes.xtype " & _
                                     "WHERE sysobjects.xtype in ('U', 'V') " & _
        "AND sysobjects.name = " & sTableFilter & " " & _
        "AND systypes.name <> 'sysname' ORDER BY syscolumns.name asc"

        SqlConnection1.Open()

        reader = SqlCommand1.ExecuteReader

        'Call the Read() method on the DataReader Class to retrieve records
        While reader.Read

            'Load field name into Fields To Set Value drop down
            ddFieldsToSetValue.Items.Add(reader.Item(0).ToString)

            'Load field names into Sort Order Sort Field drop down
            ddSortField.Items.Add(reader.Item(0).ToString)

            'Load field into list
            oRow = New ListViewItem
            oCell0 = New ListViewItem.ListViewSubItem
            oCell1 = New ListViewItem.ListViewSubItem
            oCell2 = New ListViewItem.ListViewSubItem
            ' A new ListViewItem already holds sub item 0, its own text. After three cells are
            ' added, indexes 0 to 2 are written below and the last added cell stays blank, so each
            ' row reads column name, data type, table name.
            oRow.SubItems.Add(oCell0)
            oRow.SubItems.Add(oCell1)
            oRow.SubItems.Add(oCell2)
            oRow.SubItems.Item(0).Text = reader.Item(0).ToString
            oRow.SubItems.Item(1).Text = reader.Item(1).ToString
            oRow.SubItems.Item(2).Text = sTableName
            lstvFields.Items.Add(oRow)
            oRow = Nothing
            oCell0 = Nothing
            oCell1 = Nothing

        End While

        'Close Sql Data Reader Object
        reader.Close()

        SqlConnection1.Close()

        'Select first item in each drop down
        If ddFieldsToSetValue.Items.Count > 0 Then
            ' Selecting the first column raises ddFieldsToSetValue_SelectedIndexChanged, which
            ' pre-fills the value boxes.
            ddFieldsToSetValue.SelectedIndex = 0
        End If

        If ddSortField.Items.Count > 0 Then
            ddSortField.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Copies every selected row of the available-field list into the selected-field list,
    ''' reordering the cells. The source rows stay where they are, and nothing stops the same field
    ''' being added twice.
    ''' </summary>
    Private Sub SelectField()

        'Move the selected field in the available field list to the selected field list
        Dim oWorking As ListViewItem
        Dim sCell0 As String = ""
        Dim sCell1 As String = ""
        Dim sCell2 As String = ""

        'Load item collection with Selected  items
        For Each oWorking In lstvFields.SelectedItems

            'Read the values of the selected item
            sCell0 = oWorking.SubItems.Item(2).Text
            sCell1 = oWorking.SubItems.Item(0).Text
            sCell2 = oWorking.SubItems.Item(1).Text

            'Add new item to right list
            Dim NewItem As New ListViewItem
            Dim Cell0 As New ListViewItem.ListViewSubItem
            Dim Cell1 As New ListViewItem.ListViewSubItem
            Dim Cell2 As New ListViewItem.ListViewSubItem
            NewItem.SubItems.Add(Cell0)
            NewItem.SubItems.Add(Cell1)
            NewItem.SubItems.Add(Cell2)
            ' The new layout is column, table, type, which is what GetFieldDataType and GetSQL
            ' read. For example, Amount|decimal|Orders becomes Amount|Orders|decimal.
            NewItem.SubItems.Item(0).Text = sCell1
            NewItem.SubItems.Item(1).Text = sCell0
            NewItem.SubItems.Item(2).Text = sCell2
            Me.lstvSelectedFields.Items.Add(NewItem)
            NewItem = Nothing
            Cell0 = Nothing
            Cell1 = Nothing

        Next

    End Sub

    Private Sub ddFieldsToSetValue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddFieldsToSetValue.SelectedIndexChanged

        'Auto populate the from value with true for a checkbox
        Select Case UCase(GetFieldDataType(ddFieldsToSetValue.Text))
            ' For a field whose looked-up type is bit, both boxes get True, which
            ' cmdSetValue_Click turns into 1. Any other type, including no match in
            ' GetFieldDataType, empties them.
            Case "BIT"
                txtFromValue.Text = "True"
                txtToValue.Text = "True"
            Case Else
                txtFromValue.Text = ""
                txtToValue.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Scans the selected-field list for a row whose table and column, joined as table.column,
    ''' equal the trimmed argument, and returns that row's type text. For example, row
    ''' Amount|Orders|decimal matches Orders.Amount. The last match wins, and an empty string comes
    ''' back when nothing matches or the list is empty, which sends callers to their Case Else.
    ''' </summary>
    Private Function GetFieldDataType(ByVal sTableAliasDotFieldName As String) As String

        'Used to determine the data type of a field
        Dim oWorking As ListViewItem
        Dim sDataType As String

        'Initialize parameters
        sDataType = ""

        For Each oWorking In lstvSelectedFields.Items
            'Get data type of passed field
            If Trim(oWorking.SubItems.Item(1).Text & "." & oWorking.SubItems.Item(0).Text) = Trim(sTableAliasDotFieldName) Then
                sDataType = oWorking.SubItems.Item(2).Text
            End If
        Next

        Return sDataType

    End Function

    ''' <summary>
    ''' Turns the chosen field, expression and value boxes into one WHERE fragment and appends it to
    ''' lstSelectionCriteria. Values are written as SQL literals by type: text types are quoted with
    ''' embedded quotes doubled, numeric types are parsed and rewritten, and bit becomes 1 or 0.
    ''' Each fragment after the first starts with AND or OR, so GetSQL can join them with plain
    ''' spaces.
    ''' </summary>
    Private Sub cmdSetValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetValue.Click

        Dim sFromValue As String
        Dim sToValue As String
        Dim sTempValue As String
        Dim sLogicOperator As String

        'Initialize parameters
        sFromValue = ""
        sToValue = ""
        sTempValue = ""
        sLogicOperator = ""

        'Check for field selection
        If ddFieldsToSetValue.Text = "" Then
            MessageBox.Show("Please select a field", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Check for expression selection
        If ddExpression.Text = "" Then
            MessageBox.Show("Please select an expression", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Set value as text with single quotes, if necessary
        Select Case UCase(GetFieldDataType(ddFieldsToSetValue.Text))
            Case "NVARCHAR"
                sFromValue = "'" & Replace(txtFromValue.Text, "'", "''") & "'"
                sToValue = "'" & Replace(txtToValue.Text, "'", "''") & "'"
            Case "TEXT"
                sFromValue = "'" & Replace(txtFromValue.Text, "'", "''") & "'"
                sToValue = "'" & Replace(txtToValue.Text, "'", "''") & "'"
            ' The From box must always parse. The To box is checked only for IN and NOT IN, since
            ' the other expressions never use sToValue, which then stays empty.
            Case "NUMERIC", "INT", "DECIMAL", "CURRENCY"
                Dim bRange As Boolean = (ddExpression.Text.ToUpper = "IN" OrElse ddExpression.Text.ToUpper = "NOT IN")
                If Not GetNumericCriteriaValue(txtFromValue.Text, sFromValue) OrElse _
                   (bRange AndAlso Not GetNumericCriteriaValue(txtToValue.Text, sToValue)) Then
                    MessageBox.Show("Please enter a numeric value", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Case "BIT"
                ' Only the exact text True gives 1; true, yes or an empty box all give 0, and both
                ' bounds get the same value.
                If txtFromValue.Text = "True" Then
                    sFromValue = "1"
                    sToValue = "1"
                Else
                    sFromValue = "0"
                    sToValue = "0"
                End If
            ' Types without a case here, and an empty type when the field is not found, are quoted
            ' like text, so It's becomes 'It''s'.
            Case Else
                sFromValue = "'" & Replace(txtFromValue.Text, "'", "''") & "'"
                sToValue = "'" & Replace(txtToValue.Text, "'", "''") & "'"
        End Select

        'Set logic operator
        If lstSelectionCriteria.Items.Count = 0 Then
            'No logic operator needed
            sLogicOperator = ""
        Else
            ' The first fragment in the list gets no operator. Later ones take AND or OR from the
            ' radio buttons at the moment they are added, so switching the buttons afterwards
            ' leaves existing entries unchanged.
            If rdoAnd.Checked = True Then
                'Set to AND
                sLogicOperator = " AND "
            Else
                'Set to OR
                sLogicOperator = " OR "
            End If
        End If

        'Build selection criteria string
        Select Case ddExpression.Text
            ' This first switch compares case-sensitively and gives any text other than In the NOT
            ' range form. The case-insensitive switch below overwrites sTempValue for each
            ' expression it knows, so only an unrecognised expression keeps the result from here.
            Case "In"
                'Handles BETWEEN between values
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " >= " & sFromValue & " AND " & ddFieldsToSetValue.Text & " <= " & sToValue & ")"
            Case Else
                sTempValue = sLogicOperator & " NOT (" & ddFieldsToSetValue.Text & " >= " & sFromValue & " AND " & ddFieldsToSetValue.Text & " <= " & sToValue & ")"
        End Select

        ' IN and NOT IN are inclusive ranges written with >= and <=, and the field name is
        ' inserted as it appears in the drop-down. Example: field Amount, From 10, To 20, one
        ' criterion already present and And checked gives ' AND (Amount >= 10 AND Amount <= 20)'.
        Select Case ddExpression.Text.ToUpper
            Case "IN"
                'Handles BETWEEN between values
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " >= " & sFromValue & " AND " & ddFieldsToSetValue.Text & " <= " & sToValue & ")"
            Case "NOT IN"
                'Handles NOT BETWEEN between values
                sTempValue = sLogicOperator & " NOT (" & ddFieldsToSetValue.Text & " >= " & sFromValue & " AND " & ddFieldsToSetValue.Text & " <= " & sToValue & ")"
            ' The single-value comparisons use only the From value.
            Case "="
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " = " & sFromValue & ")"
            Case "<>"
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " <> " & sFromValue & ")"
            Case ">"
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " > " & sFromValue & ")"
            Case "<"
                sTempValue = sLogicOperator & "(" & ddFieldsToSetValue.Text & " < " & sFromValue & ")"
            Case Else

        End Select

        'Add the selection criteria to the list
        lstSelectionCriteria.Items.Add(sTempValue)

    End Sub

    ''' <summary>
    ''' Parses the text with the current culture's number rules (group separators, decimal
    ''' separator, sign, surrounding spaces) and writes it to sValue in invariant form, so the
    ''' literal always uses a dot. Returns False and leaves sValue untouched when parsing fails.
    ''' </summary>
    Private Function GetNumericCriteriaValue(ByVal sText As String, ByRef sValue As String) As Boolean

        'Convert a numeric entry to its SQL literal form
        Dim dValue As Decimal
        If Decimal.TryParse(sText, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, dValue) Then
            ' Decimal keeps the entered scale. Under en-US, 1,234.50 becomes 1234.50; under a
            ' culture with comma decimals, 1.234,5 becomes 1234.5.
            sValue = dValue.ToString(Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Appends an entry such as Amount DESC built from the field and direction drop-downs, and both
    ''' must be non-empty.
    ''' </summary>
    Private Sub cmdAddSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSort.Click

        If ddSortField.Text = "" Then
            MessageBox.Show("Please select a sort field", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If ddSortDirection.Text = "" Then
            MessageBox.Show("Please select a sort direction", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Add a sort field to the list
        lstSortOrder.Items.Add(ddSortField.Text & " " & ddSortDirection.Text)

    End Sub

    ''' <summary>
    ''' Assembles SELECT, FROM, WHERE and ORDER BY from the selected-field list, the view drop-down
    ''' and the two fragment lists, writes the result into txtSQL and returns it. With no selected
    ''' fields it returns NO SELECT and leaves txtSQL unchanged.
    ''' </summary>
    Private Function GetSQL() As String

        Dim sSelect As String
        Dim sFrom As String
        Dim sWhere As String
        Dim sGroupBy As String
        Dim sOrderBy As String
        Dim oField As ListViewItem
        Dim sEntry As String
        Dim iCounter As Integer

        'Initialize parameters
        sSelect = ""
        sFrom = ""
        sWhere = ""
        sGroupBy = ""
        sOrderBy = ""

        'Build select statement
        For Each oField In Me.lstvSelectedFields.Items
            ' Only the first field is written as a bare column name, and each later one is
            ' prefixed with its table. For example, Name and Amount from view V give ' SELECT
            ' Name, V.Amount'.
            If oField.Index = 0 Then
                sSelect = " SELECT " & oField.SubItems.Item(0).Text
            Else
                sSelect = sSelect & ", " & oField.SubItems.Item(1).Text & "." & oField.SubItems.Item(0).Text
            End If
        Next

        ' An empty selected-field list is the only case that yields the marker string, which
        ' cmdRun_Click compares against literally.
        If sSelect = "" Then
            'No fields are selected
            Return "NO SELECT"
        End If

        'Build from clause
        sFrom = " FROM " & ddViews.Text

        'Build where clause
        iCounter = 0
        ' Entries are joined with a single space, and each entry after the first already starts
        ' with its operator. For example, (A = 1) and ' OR (B = 2)' become ' WHERE (A = 1)  OR (B
        ' = 2)'.
        For Each sEntry In Me.lstSelectionCriteria.Items
            If iCounter = 0 Then
                'start the Where clause
                sWhere = " WHERE " & sEntry
            Else
                sWhere = sWhere & " " & sEntry
            End If
            iCounter = iCounter + 1
        Next
        sEntry = Nothing
        iCounter = 0

        'Build order by clause
        iCounter = 0
        ' Sort entries are appended in list order after Order By, separated by a single space.
        For Each sEntry In Me.lstSortOrder.Items
            If iCounter = 0 Then
                'Start the order by clause
                sOrderBy = " Order By " & sEntry
            Else
                sOrderBy = sOrderBy & " " & sEntry
            End If
            iCounter = iCounter + 1
        Next
        sEntry = Nothing
        iCounter = 0

        'Get Query SQL
        txtSQL.Text = sSelect & sFrom & sWhere & sOrderBy

        'Return SQL string
        Return txtSQL.Text

    End Function

    ''' <summary>
    ''' Although it is named for a selection change, this handler is wired to the double-click of
    ''' the available-field list and adds the selected rows to the selected-field list.
    ''' </summary>
    Private Sub lstvFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvFields.DoubleClick

        'Move the selected field in the available list to the selected list
        SelectField()

    End Sub

    ''' <summary>
    ''' Removes each selected row from the selected-field list. Criteria and sort entries already
    ''' built from that field stay in their lists.
    ''' </summary>
    Private Sub lstvSelectedFields_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvSelectedFields.DoubleClick

        Dim oWorking As ListViewItem

        'Remove selected item from list
        For Each oWorking In lstvSelectedFields.Items
            If oWorking.Selected = True Then
                oWorking.Remove()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Once the list is cleared, the next criterion added starts without an operator.
    ''' </summary>
    Private Sub cmdClearSelectionCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearSelectionCriteria.Click

        'Clear all selection criteria
        lstSelectionCriteria.Items.Clear()

    End Sub

    ''' <summary>
    ''' With the list empty, GetSQL emits no Order By clause.
    ''' </summary>
    Private Sub cmdClearSortOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearSortOrder.Click

        'Clear the sort order
        lstSortOrder.Items.Clear()

    End Sub

    Private Sub cmdClearSelectedTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Clear all selected tables
        lstvSelectedFields.Items.Clear()
        lstvFields.Items.Clear()
        ddFieldsToSetValue.Items.Clear()
        ddSortField.Items.Clear()
        lstSortOrder.Items.Clear()
        lstSelectionCriteria.Items.Clear()
        GetTables()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties only the selected-field list; afterwards GetSQL returns NO SELECT and the Run button
    ''' refuses to run.
    ''' </summary>
    Private Sub cmdClearSelectedFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearSelectedFields.Click
        lstvSelectedFields.Items.Clear()
    End Sub
#End Region

#Region "  '  OTHER code  "

    ''' <summary>
    ''' Only IN and NOT IN show both boxes with From/To labels, and every other expression hides the
    ''' To box. This matches cmdSetValue_Click, which reads the To value for numeric fields only for
    ''' those two.
    ''' </summary>
    Private Sub ddExpression_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddExpression.SelectedIndexChanged

        Select Case ddExpression.Text.ToUpper
            Case "IN", "NOT IN"
                lblFromValue.Text = "From Value:"
                lblToValue.Text = "To Value:"
                txtFromValue.Visible = True
                txtToValue.Visible = True
            Case Else
                lblFromValue.Text = "Value:"
                lblToValue.Text = ""
                txtFromValue.Visible = True
                txtToValue.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' A failure while loading fields is logged through IG_Error and reported with just the
    ''' exception message, under an Information icon.
    ''' </summary>
    Private Sub ddViews_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddViews.SelectedIndexChanged

        'Select view to query
        Try
            GetFields(ddViews.Text)
        Catch ex As Exception

            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        End Try

    End Sub

    ''' <summary>
    ''' The button does the same as double-clicking the available-field list.
    ''' </summary>
    Private Sub cmdSelectFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFields.Click

        'Move the selected field in the available field list to the selected field list
        SelectField()

    End Sub

    ''' <summary>
    ''' Builds the SQL, shows it, copies it to the clipboard and switches to TabPage4. The NO SELECT
    ''' marker is shown and copied like any other result.
    ''' </summary>
    Private Sub lnShowSQL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnShowSQL.LinkClicked

        Try
            Dim sSQL As String

            ' GetSQL never returns an empty string, which Clipboard.SetText would reject.
            sSQL = GetSQL()
            System.Windows.Forms.MessageBox.Show("The following SQL text has been copied to your clipboard:" & vbCrLf & vbCrLf & sSQL, "SQL", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

            'Copy the SQL to the system clipboard
            Clipboard.SetText(sSQL)

            Me.TabControl1.SelectedTab = Me.TabPage4

        Catch ex As Exception

            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same steps as lnShowSQL_LinkClicked, triggered from a button instead of the link.
    ''' </summary>
    Private Sub cmdGetSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSQL.Click

        Try
            Dim sSQL As String

            sSQL = GetSQL()
            System.Windows.Forms.MessageBox.Show("The following SQL text has been copied to your clipboard:" & vbCrLf & vbCrLf & sSQL, "SQL", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

            'Copy the SQL to the system clipboard
            Clipboard.SetText(sSQL)

            Me.TabControl1.SelectedTab = Me.TabPage4

        Catch ex As Exception

            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

End Class
