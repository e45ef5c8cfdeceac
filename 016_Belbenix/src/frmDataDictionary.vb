' Shows a data dictionary of column names, types and maximum lengths for the user tables and views
' in the connected SQL Server database, read from the sys catalog views. On load, GetTables fills
' the ddTables drop-down with object names, then GetData fills DsDataDictionary1 through
' daDataDictionary. The user builds a filter list in lstTables from the drop-down. Refresh, clear
' and the menu item rerun GetData, which rebuilds its WHERE clause from that list each time. Both
' queries share SqlConnection1 and exclude the same fixed list of object names.
Imports System.Data.SqlClient

Public Class frmDataDictionary
    Inherits WC_WindowsForm

#Region "Event Handlers and Methods"
    Private Sub frmDataDictionary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Call the set-up class to apply default settings
        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)
        oFormSetUp = Nothing

        ' GetTables only fills the drop-down. lstTables starts empty, so the first GetData applies
        ' no table filter and lists every non-excluded object.
        GetTables()
        GetData()

    End Sub


    Private Sub GetData()
        Me.Cursor = Cursors.WaitCursor
        Dim lSqlCmd As String

        Try

            ' The joins give one row per column. Types 'U' and 'V' limit the rows to user tables
            ' and views, and rows whose type is sysname are dropped. max_length is in bytes as
            ' stored in sys.columns, so nvarchar columns show twice their character count and -1
            ' means max.
            lSqlCmd = "SELECT sys.objects.name, sys.columns.name as ColumnName, sys.types.name as ColumnType, sys.columns.max_length as length FROM sys.objects " & _
                "inner join sys.columns on sys.objects.object_id = sys.columns.object_id " & _
                "inner join sys.types on sys.columns.system_type_id = sys.types.system_type_id " & _
                "WHERE sys.objects.type in ('U', 'V') AND sys.types.name <> 'sysname' " & _
                "AND sys.objects.name <> 'Dues' " & _
                "AND sys.objects.name <> 'DBUpdates' " & _
                "AND sys.objects.name <> 'Address' " & _
                "AND sys.objects.name <> 'ProfileOrg' " & _
                "AND sys.objects.name <> 'UsersLoggedIn' " & _
                "AND sys.objects.name <> 'ProfileUserCodes' " & _
                "AND sys.objects.name <> 'MemberBusDirections' " & _
                "AND sys.objects.name <> 'MemberBusLocation' " & _
                "AND sys.objects.name <> 'MemberDirectoryDescr' " & _
                "AND sys.objects.name <> 'MemberGenBusInfo' " & _
                "AND sys.objects.name <> 'MemberGuaranteePolicy' " & _
                "AND sys.objects.name <> 'MemberPaymentAccepted' " & _
                "AND sys.objects.name <> 'MemberProductsAndServices' "

            ' The filter is added only when "All Tables" is absent from the list. An empty list
            ' also leaves lString empty, so it adds no filter either.
            If lstTables.Items.IndexOf("All Tables") < 0 Then

                Dim lString As String = ""
                Dim l As String
                For Each l In lstTables.Items
                    If l <> "All Tables" Then
                        If lString = "" Then
                            ' Single quotes are doubled so each name stays a valid SQL literal.
                            ' For example, the entries "Member" and "O'Brien" produce " AND (
                            ' sys.objects.name = 'Member' OR sys.objects.name = 'O''Brien')".
                            lString = lString & " sys.objects.name = '" & Replace(l, "'", "''") & "'"
                        Else
                            lString = lString & " OR sys.objects.name = '" & Replace(l, "'", "''") & "'"
                        End If
                    End If
                Next l

                If lString <> "" Then lString = " AND (" & lString & ")"
                lSqlCmd = lSqlCmd & lString
            Else
            End If

            lSqlCmd = lSqlCmd & " ORDER BY sys.objects.name, sys.columns.name "

            ' The finished query text goes onto the Windows clipboard on every run, replacing
            ' whatever the user had copied.
            System.Windows.Forms.Clipboard.SetDataObject(lSqlCmd)

            ' Clearing first keeps Fill from merging the new rows with those of the previous
            ' filter.
            DsDataDictionary1.Clear()
            daDataDictionary.SelectCommand.CommandText = lSqlCmd
            daDataDictionary.Fill(DsDataDictionary1)

        Catch ex As Exception

            Throw ex

        Finally

            'ALWAYS MAKE SURE CONNECTION IS CLOSED
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GetTables()

        Try

            'POPULATE THE LIST OF TABLES AVAILABLE TO FILTER ON
            ddTables.Items.Add("All Tables")
            ' Unlike GetData, which drops the sysname type, this query excludes an object named
            ' 'sysname'. DISTINCT collapses the one-row-per-column join to one row per object.
            SqlCommand1.CommandText = "SELECT DISTINCT sys.objects.name " & _
            "FROM sys.objects " & _
                "inner join sys.columns on sys.objects.object_id = sys.columns.object_id  " & _
                "inner join sys.types on sys.columns.system_type_id = sys.types.system_type_id " & _
                "WHERE sys.objects.type in ('U', 'V') AND sys.objects.name <> 'sysname' " & _
                "AND sys.objects.name <> 'Dues' " & _
                "AND sys.objects.name <> 'DBUpdates' " & _
                "AND sys.objects.name <> 'Address' " & _
                "AND sys.objects.name <> 'ProfileOrg' " & _
                "AND sys.objects.name <> 'UsersLoggedIn' " & _
                "AND sys.objects.name <> 'ProfileUserCodes' " & _
                "AND sys.objects.name <> 'MemberBusDirections' " & _
                "AND sys.objects.name <> 'MemberBusLocation' " & _
                "AND sys.objects.name <> 'MemberDirectoryDescr' " & _
                "AND sys.objects.name <> 'MemberGenBusInfo' " & _
                "AND sys.objects.name <> 'MemberGuaranteePolicy' " & _
                "AND sys.objects.name <> 'MemberPaymentAccepted' " & _
                "AND sys.objects.name <> 'MemberProductsAndServices' " & _
                "ORDER BY sys.objects.name"
            ' ExecuteReader needs an open connection, so it is opened explicitly here, unlike the
            ' adapter Fill in GetData.
            SqlConnection1.Open()

            Dim reader As SqlDataReader
            reader = SqlCommand1.ExecuteReader()
            Do While (reader.Read())
                ' "All Tables" was added before this loop, so it stays ahead of the sorted names.
                ddTables.Items.Add(reader.GetString(0))
            Loop
            reader.Close()

            SqlConnection1.Close()

        Catch ex As Exception

            Throw ex

        Finally

            'ALWAYS MAKE SURE CONNECTION IS CLOSED
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        GetData()
    End Sub


    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Whatever text the drop-down shows is added, including "All Tables", and duplicates only
        ' add redundant OR terms. Nothing is re-queried until a refresh.
        lstTables.Items.Add(ddTables.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Emptying the list removes the filter, so the rerun returns every non-excluded object.
        lstTables.Items.Clear()
        GetData()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        GetData()
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim m_ExcelMod As New IG_ExcelExport()
        ' The export reads from the grid, so it reflects whatever the grid shows at the time of
        ' the click.
        m_ExcelMod.CreateExcelFileFromXceedGrid(dgDataDictionary)
        m_ExcelMod = Nothing
    End Sub

#End Region

End Class
