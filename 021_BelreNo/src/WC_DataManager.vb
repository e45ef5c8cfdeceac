' Runs SQL text against the database through a WC_Data object from InitializeDataAccessLayer, and
' returns the results as DataTables, DataSets or lists of dictionaries that map column names to
' values. Each public method gets its own WC_Data, uses its adapter, reader or command methods,
' and then disposes it, so calls share no connection state. The dictionary helpers all go through
' GetDataAsListOfDictionaries, and SaveDataRecordFromDictionary turns a dictionary back into an
' INSERT or UPDATE keyed on a unique ID field. CSV import goes from ConvertCSVFileToDataTable to
' ConvertCSVToDataTable, matches the parsed columns to the destination table's columns, and writes
' the rows with SqlBulkCopy.
Imports System.IO
Imports WelviNo
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Public Class WC_DataManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Created eagerly; the property getter below also re-creates it whenever a caller has assigned
    ''' Nothing.
    ''' </summary>
    Private mobj_SQLResults As DataTable = New DataTable("SQLResults")
    Public Property SQLResultsTable As DataTable
        Get
            ' Re-creating here means SQLResultsTable never returns Nothing, even after a caller
            ' sets it to Nothing.
            If mobj_SQLResults Is Nothing Then mobj_SQLResults = New DataTable("SQLResults")
            Return mobj_SQLResults
        End Get
        Set(value As DataTable)
            mobj_SQLResults = value
        End Set
    End Property

    Public ReadOnly Property SQLResultsDataView As DataView
        Get
            ' Reads the field directly rather than through SQLResultsTable, so it does not get the
            ' getter's re-creation of a missing table.
            Return mobj_SQLResults.DefaultView
        End Get

    End Property

    ''' <summary>
    ''' Fill adds the query's rows to the caller's table, so any rows dt already holds stay unless
    ''' the caller clears it first.
    ''' </summary>
    Public Sub GetData(ByVal dt As DataTable, ByVal strSQL As String)
        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()
            Dim da As SqlClient.SqlDataAdapter = oData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dt)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Filling a DataSet creates one table for each result set, with the adapter's default names
    ''' such as "Table" and "Table1".
    ''' </summary>
    Public Function GetData(ByVal SQL As String) As DataSet
        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()

            Dim oResultSet As DataSet = New DataSet("WC_Dataset")
            oData.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(oResultSet)
            oData.Dispose()

            Return oResultSet
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Fill with a single DataTable loads only the first result set, which then becomes the one
    ''' table in the returned set under TableName.
    ''' </summary>
    Public Function GetData(ByVal SQL As String, ByVal TableName As String) As DataSet
        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()

            Dim oResultSet As DataSet = New DataSet("WC_Dataset")
            Dim oDataTable As DataTable = New DataTable(TableName)
            oData.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(oDataTable)

            oResultSet.Tables.Add(oDataTable)
            oData.Dispose()

            Return oResultSet
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Checks a query by really executing it and discarding the rows, so any statement in SQL runs
    ''' against the database. Success sets Value to True and leaves Message unset.
    ''' </summary>
    Public Function IsValidSQLQuery(ByVal SQL As String) As WC_BooleanWithMessage
        Dim oResults As WC_BooleanWithMessage = New WC_BooleanWithMessage
        oResults.Value = False
        Try
            ' Text that is blank after trimming is rejected before any database call. A Nothing
            ' argument fails on Trim inside the Try and is reported through the Catch.
            If SQL.Trim = "" Then
                oResults.Value = False
                oResults.Message = "The SQL text cannot be empty."
            Else
                Dim oData As WC_Data = InitializeDataAccessLayer()
                Dim oResultSet As DataSet = New DataSet("WC_Dataset")
                Dim oDataTable As DataTable = New DataTable("WC_Table")
                oData.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(oDataTable)
                oResultSet.Tables.Add(oDataTable)
                oData.Dispose()
                oResults.Value = True
            End If

        Catch ex As Exception
            ' Any failure, from creating the data layer to running the query, becomes a False
            ' result carrying the exception's message instead of propagating.
            oResults.Value = False
            oResults.Message = ex.Message
        End Try

        Return oResults
    End Function

    ''' <summary>
    ''' Turns each result row into a dictionary keyed by column name, in result order. An empty
    ''' result gives an empty list, and database NULLs stay as DBNull.Value rather than Nothing.
    ''' </summary>
    Public Function GetDataAsListOfDictionaries(ByVal SQL As String, ByVal TableName As String) As List(Of Dictionary(Of String, Object))
        Dim oDictionaryData As List(Of Dictionary(Of String, Object)) = New List(Of Dictionary(Of String, Object))
        Dim oResultsDataTable As DataTable

        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()
            oResultsDataTable = New DataTable(TableName)
            oData.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(oResultsDataTable)
            oData.Dispose()

            For Each Row As DataRow In oResultsDataTable.Rows
                Dim oDictionaryRow As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
                For Each column As DataColumn In oResultsDataTable.Columns
                    ' Dictionary keys use the default case-sensitive comparer, so callers must
                    ' look values up with the column name's exact case.
                    oDictionaryRow.Add(column.ColumnName, Row.Item(column.ColumnName))
                Next
                oDictionaryData.Add(oDictionaryRow)
            Next

            Return oDictionaryData

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' TableName goes into the SQL text unchanged and also names the DataTable.
    ''' </summary>
    Public Function GetDataAsListOfDictionariesByTableName(ByVal TableName As String) As List(Of Dictionary(Of String, Object))
        Dim SQLString As String = "Select * From " & TableName
        Return GetDataAsListOfDictionaries(SQLString, TableName)
    End Function

    Public Function GetDataAsListOFDictionariesByNumericFieldValue(ByVal TableName As String, ByVal FieldName As String, ByVal FieldValue As Double) As List(Of Dictionary(Of String, Object))
        ' Double.ToString supplies the number text, so a value of 42.0 is written as "42".
        Dim SQLString As String = "Select * From " & TableName & " Where " & FieldName & " = " & FieldValue.ToString
        Return GetDataAsListOfDictionaries(SQLString, TableName)
    End Function

    ''' <summary>
    ''' Returns the first matching row, or an empty dictionary when nothing matches, so callers can
    ''' test Count = 0. There is no ORDER BY, so which row comes first among several matches is up
    ''' to the database.
    ''' </summary>
    Public Function GetSingleRecordDataAsDictionariesByNumericFieldValue(ByVal TableName As String, ByVal FieldName As String, ByVal FieldValue As Double) As Dictionary(Of String, Object)
        Dim oResults As New Dictionary(Of String, Object)

        Dim SQLString As String = "Select * From " & TableName & " Where " & FieldName & " = " & FieldValue.ToString
        Dim oRecordsListDictionary As New List(Of Dictionary(Of String, Object))
        oRecordsListDictionary = GetDataAsListOfDictionaries(SQLString, TableName)
        If oRecordsListDictionary IsNot Nothing AndAlso oRecordsListDictionary.Count > 0 Then
            oResults = oRecordsListDictionary(0)
        End If
        Return oResults
    End Function

    Public Function GetDataAsListOFDictionariesByStringFieldValue(ByVal TableName As String, ByVal FieldName As String, ByVal FieldValue As String) As List(Of Dictionary(Of String, Object))
        ' The string value is passed through WC_Data.GetStringSQLValue before it is joined in. The
        ' numeric overloads append the number text directly.
        Dim SQLString As String = "Select * From " & TableName & " Where " & FieldName & " = " & WC_Data.GetStringSQLValue(FieldValue.ToString)
        Return GetDataAsListOfDictionaries(SQLString, TableName)
    End Function

    ''' <summary>
    ''' An ID field value of 0 means insert and any other value means update. Record must contain
    ''' the UniqueIDFieldName key. The method returns the ID from ExecuteInsertCommand, or the
    ''' record's existing ID on update.
    ''' </summary>
    Public Function SaveDataRecordFromDictionary(ByVal TableName As String, ByVal Record As Dictionary(Of String, Object), ByVal UniqueIDFieldName As String) As Integer
        Dim ReturnID As Integer = 0
        Try

            Dim oData As WC_Data = InitializeDataAccessLayer()

            Dim ActionType As WC_Data.CRUDActionType = WC_Data.CRUDActionType.Update
            ' Record.Item returns Object, so this comparison is resolved at run time against the
            ' numeric zero.
            If Record.Item(UniqueIDFieldName) = 0 Then
                ActionType = WC_Data.CRUDActionType.Insert
            End If

            Dim SQL As String = ""
            If ActionType = WC_Data.CRUDActionType.Insert Then

                SQL = "Insert Into " & TableName
                Dim Fields As String = ""
                Dim Values As String = ""

                For Each record_key As String In Record.Keys
                    ' The ID field is compared trimmed and case-insensitively and is left out so
                    ' it is never written. Blank keys are skipped as well.
                    If record_key.ToLower.Trim <> UniqueIDFieldName.ToLower.Trim And record_key.ToLower.Trim <> "" Then
                        Dim FValue As Object = Record.Item(record_key)
                        ' Values of Nothing are left out altogether, so the column keeps its
                        ' database default on insert or its current value on update. DBNull.Value
                        ' is not Nothing and goes on to GetSQLValueString.
                        If FValue IsNot Nothing Then
                            Dim ValueType As Type = FValue.GetType
                            ' The first field is written without a leading comma. For example,
                            ' {ID=0, Name, Qty} with ID as the key field gives "Insert Into
                            ' T(Name, Qty)Values(<Name>, <Qty>)", with each value formatted for
                            ' its runtime type.
                            If Fields.Trim = "" Then
                                Fields = Fields & record_key
                                Values = Values & WC_Data.GetSQLValueString(FValue, ValueType)
                            Else
                                Fields = Fields & ", " & record_key
                                Values = Values & ", " & WC_Data.GetSQLValueString(FValue, ValueType)
                            End If
                        End If
                    End If
                Next

                SQL = SQL & "(" & Fields & ")" & "Values" & "(" & Values & ")"
                ReturnID = oData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            Else
                SQL = "Update " & TableName
                Dim Values As String = ""
                For Each record_key As String In Record.Keys
                    If record_key.ToLower.Trim <> UniqueIDFieldName.ToLower.Trim And record_key.ToLower.Trim <> "" Then
                        Dim FValue As Object = Record.Item(record_key)
                        If FValue IsNot Nothing Then
                            Dim ValueType As Type = FValue.GetType
                            ' The first assignment brings the SET keyword. For example, {ID=7,
                            ' Name, Qty} gives "Update T SET Name = <Name>, Qty = <Qty> Where ID =
                            ' 7".
                            If Values.Trim = "" Then
                                Values = Values & " SET " & record_key & " = " & WC_Data.GetSQLValueString(FValue, ValueType)
                            Else
                                Values = Values & ", " & record_key & " = " & WC_Data.GetSQLValueString(FValue, ValueType)
                            End If
                        End If
                    End If
                Next

                ' The ID is appended with ToString and no quoting. If every non-ID value is
                ' Nothing, the statement has no SET clause and the database rejects it.
                SQL = SQL & Values & " Where " & UniqueIDFieldName & " = " & Record.Item(UniqueIDFieldName).ToString
                oData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
                ' An update creates no new key, so the caller's own ID is returned after
                ' conversion with CInt.
                ReturnID = CInt(Record.Item(UniqueIDFieldName))

            End If

            oData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnID
    End Function

    Public Function DeleteDataRecord(ByVal TableName As String, ByVal UniqueIDFieldName As String, ByVal UniqueIDValue As Integer)
        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()

            ' Deletes every row whose ID column equals the integer value, written as plain digits.
            Dim SQL As String = "Delete From " & TableName & " WHERE " & UniqueIDFieldName & " = " & UniqueIDValue.ToString
            oData.ExecuteDeleteCommand(SQL, Nothing, Nothing)

            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' "top 1" is only used to learn the column names and types; no row values are read. Fill still
    ''' creates the columns when the table is empty, and each column is paired with
    ''' GetObjectDefaultValue for its .NET type.
    ''' </summary>
    Public Function GetEmtpySingleRecordDataFromTableName(ByVal TableName As String) As Dictionary(Of String, Object)
        Dim oResults As New Dictionary(Of String, Object)
        Dim SQLString As String = "Select top 1 * From " & TableName
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Dim oResultsDataTable As DataTable = New DataTable(TableName)
        oData.GetDataAdapter(SQLString, Nothing, Nothing, CommandType.Text, Nothing).Fill(oResultsDataTable)
        oData.Dispose()

        For Each oColumn As DataColumn In oResultsDataTable.Columns
            oResults.Add(oColumn.ColumnName, WC_DataStructureBase.GetObjectDefaultValue(oColumn.DataType))
        Next
        Return oResults
    End Function

    Public Function GetTableColumnSchema(ByVal TableName As String) As List(Of WC_DataColumn)

        Dim oTableColumnSchema As New List(Of WC_DataColumn)

        ' The aliases match the names MapDataColumnDataReaderToObject looks for. Identity is in
        ' brackets because it is a T-SQL keyword. OBJECT_ID gives NULL for an unknown name, which
        ' yields an empty list.
        Dim SQL As String = " SELECT sys.columns.name as ColumnName, sys.types.name as DataType, sys.columns.max_length as MaxLength, is_identity as [Identity]" &
                            " FROM sys.columns " &
                            " inner join sys.types on sys.columns.system_type_id = sys.types.system_type_id" &
                            " WHERE object_id = OBJECT_ID(" & WC_Data.GetStringSQLValue(TableName) & ") "
        Dim obj_Data As WC_Data = InitializeDataAccessLayer()
        ' The reader stays on obj_Data, is read to the end, and is closed before the data layer is
        ' disposed.
        obj_Data.OpenDataReader(SQL, CommandType.Text, Nothing)
        While obj_Data.DataReader.Read()
            Dim oColumnSchema As New WC_DataColumn
            MapDataColumnDataReaderToObject(obj_Data.DataReader, oColumnSchema)
            oTableColumnSchema.Add(oColumnSchema)
        End While

        obj_Data.DataReader.Close()
        obj_Data.Dispose()

        Return oTableColumnSchema

    End Function


    ''' <summary>
    ''' Parses the CSV with its first row as headers, then reads one row of the destination table to
    ''' copy its columns and types. That row is removed so only the CSV rows are sent. Returns the
    ''' number of rows handed to the bulk copy.
    ''' </summary>
    Public Function ImportDataFromCSVFile(ByVal CSVFilePath As String, ByVal TableName As String, ByVal UniqueIDFieldName As String) As Integer
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Dim oSourceTable As DataTable = ConvertCSVFileToDataTable(CSVFilePath, True, ",")
        Dim oDestinationTableSchema As List(Of WC_DataColumn) = GetTableColumnSchema(TableName)
        Dim oDestinationDataTable As New DataTable
        oData.GetDataAdapter("Select Top 1 * From " & TableName, Nothing, Nothing, CommandType.Text, Nothing).Fill(oDestinationDataTable)
        ' Clearing the sampled row keeps it from being copied back into the table.
        oDestinationDataTable.Rows.Clear()

        For Each dtRow As DataRow In oSourceTable.Rows
            Dim nRow As DataRow = oDestinationDataTable.NewRow
            For Each SourceColumn As DataColumn In oSourceTable.Columns
                ' Columns are matched by trimmed, case-insensitive name. CSV columns with no match
                ' are dropped, and destination columns with no CSV column stay DBNull.
                For Each DestinationColumn As DataColumn In oDestinationDataTable.Columns
                    If SourceColumn.ColumnName.ToLower.Trim = DestinationColumn.ColumnName.ToLower.Trim Then
                        ' The ID column is never filled from the CSV. Since the bulk copy runs
                        ' without KeepIdentity, the server assigns identity values.
                        If DestinationColumn.ColumnName.ToLower.Trim <> UniqueIDFieldName.ToLower.Trim Then
                            Dim FValue As Object = dtRow.Item(SourceColumn.ColumnName)
                            Dim FType As Type = DestinationColumn.DataType
                            Try
                                ' The parser yields strings, so "12" becomes 12 for an Int32
                                ' column. Text that cannot convert, such as "abc" for Int32,
                                ' raises an error naming both the value and the target type.
                                FValue = Convert.ChangeType(FValue, FType)
                                nRow.Item(DestinationColumn.ColumnName) = FValue
                            Catch ex As Exception
                                Throw New Exception("Error trying to convert " & FValue.ToString & " to a valid " & FType.ToString)
                            End Try
                        End If
                    End If
                Next
            Next
            oDestinationDataTable.Rows.Add(nRow)
        Next

        ' With no mappings passed, SqlBulkCopy maps columns by position. That lines up because
        ' oDestinationDataTable took its column order from the destination's own SELECT *.
        PerformSQLBulkCopy(TableName, oDestinationDataTable, False, Nothing)
        Return oDestinationDataTable.Rows.Count

    End Function


    Public Function ConvertCSVFileToDataTable(ByVal CSVFilePath As String, ByVal FirstRowIsColumnHeaders As Boolean, ByVal Delimiter As String) As DataTable

        ' Only the extension is checked, case-insensitively. The file's content is not inspected
        ' before it is parsed.
        If IO.Path.GetExtension(CSVFilePath).ToLower.Trim = ".csv" Or IO.Path.GetExtension(CSVFilePath).ToLower.Trim = ".txt" Then
            ' The whole file is read into memory as one string before parsing.
            Dim CSVText As String = My.Computer.FileSystem.ReadAllText(CSVFilePath)
            Return ConvertCSVToDataTable(CSVText, FirstRowIsColumnHeaders, Delimiter)
        Else
            Throw New Exception("Only comma seperated files with a .csv or .txt extension are allowed.")
        End If

    End Function


    ''' <summary>
    ''' Every column is created untyped, so it holds strings. With FirstRowIsColumnHeaders False,
    ''' unnamed columns get the DataTable's default names such as Column1 and Column2. Repeated
    ''' header names make Columns.Add throw.
    ''' </summary>
    Public Function ConvertCSVToDataTable(ByVal CSVText As String, ByVal FirstRowIsColumnHeaders As Boolean, ByVal Delimiter As String) As DataTable

        Dim oDataTable As New DataTable
        Dim CSVdata As String = CSVText
        Dim oTextFieldParser As New TextFieldParser(New StringReader(CSVdata))
        ' Trimming and quote handling mean a delimiter inside a quoted field stays part of that
        ' one field.
        oTextFieldParser.TrimWhiteSpace = True
        oTextFieldParser.HasFieldsEnclosedInQuotes = True
        oTextFieldParser.SetDelimiters(Delimiter)

        Dim currentRow As String()
        ' This loop reads just one record, because of the Exit While, and uses it to set up the
        ' columns.
        While Not oTextFieldParser.EndOfData

            currentRow = oTextFieldParser.ReadFields()
            'Retrieve the elements of the current row. 
            For Each currentField As String In currentRow
                If FirstRowIsColumnHeaders = True Then
                    oDataTable.Columns.Add(New DataColumn(currentField))
                Else
                    oDataTable.Columns.Add(New DataColumn)
                End If
            Next
            Exit While
        End While

        ' Fields are stored by position. A record with fewer fields than columns leaves the rest
        ' DBNull, and one with more fields makes the indexer throw.
        While Not oTextFieldParser.EndOfData

            currentRow = oTextFieldParser.ReadFields()

            'Retrieve the elements of the current row. 
            Dim oDataRow As DataRow = oDataTable.NewRow
            Dim ColIndex As Integer = 0
            For Each currentField As String In currentRow
                oDataRow(ColIndex) = currentField
                ColIndex = ColIndex + 1
            Next

            oDataTable.Rows.Add(oDataRow)

        End While


        oTextFieldParser.Close()
        Return oDataTable

    End Function

    ''' <summary>
    ''' UseSourceIdentityValue picks either KeepIdentity or TableLock, never both, so a copy that
    ''' keeps source identity values does not take the table lock.
    ''' </summary>
    Private Sub PerformSQLBulkCopy(ByVal DestinationTableName As String, ByVal DataTable As DataTable, ByVal UseSourceIdentityValue As Boolean,
                                  Optional ColumnMappings As SqlBulkCopyColumnMapping = Nothing)
        Dim KeepIdentityOption As SqlBulkCopyOptions
        If UseSourceIdentityValue = True Then
            KeepIdentityOption = SqlBulkCopyOptions.KeepIdentity
        Else
            KeepIdentityOption = SqlBulkCopyOptions.TableLock
        End If
        Dim oSqlBulkCopy As SqlBulkCopy = Nothing

        Try
            Dim oData As WC_Data = InitializeDataAccessLayer()
            oSqlBulkCopy = New SqlBulkCopy(oData.ConnectionString, KeepIdentityOption)
            ' A timeout of 0 means the copy has no time limit.
            oSqlBulkCopy.BulkCopyTimeout = 0

            'Set a high batch size to boost performance
            oSqlBulkCopy.BatchSize = 5000
            oSqlBulkCopy.DestinationTableName = DestinationTableName

            ' Important: To use column mappings, clear the mapping collection first, then rebuild it
            oSqlBulkCopy.ColumnMappings.Clear()
            ' At most one mapping can be passed. Once any mapping exists, SqlBulkCopy copies only
            ' the mapped columns.
            If ColumnMappings IsNot Nothing Then oSqlBulkCopy.ColumnMappings.Add(ColumnMappings)
            oSqlBulkCopy.WriteToServer(DataTable)
            oData.Dispose()

        Catch ex As Exception
            ' The error text carries the innermost exception's full text. The Finally closes the
            ' bulk copy whether or not the write succeeded.
            Throw New Exception("Bulk Copy Execution Error" & vbNewLine & ex.GetBaseException.ToString)
        Finally
            If oSqlBulkCopy IsNot Nothing Then oSqlBulkCopy.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a query without a column
    ''' leaves that property at its default. sys.columns.max_length is a smallint in bytes, hence
    ''' CShort: nvarchar(50) reads as 100, and a MAX type reads as -1.
    ''' </summary>
    Public Sub MapDataColumnDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_DataColumn)
        If WC_Data.DataReaderHasColumn("ColumnName", DataReader) = True Then
            obj.ColumnName = CStr(WC_Data.GetDataReaderItemValue("ColumnName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DataType", DataReader) = True Then
            obj.DataType = CStr(WC_Data.GetDataReaderItemValue("DataType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MaxLength", DataReader) = True Then
            obj.MaxLength = CShort(WC_Data.GetDataReaderItemValue("MaxLength", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Identity", DataReader) = True Then
            obj.Identity = CBool(WC_Data.GetDataReaderItemValue("Identity", DataReader))
        End If
    End Sub

End Class
