' Stores and loads item type custom field definitions in the eCom_ItemTypeCustomField table, and
' removes their rows in two related tables when a field is deleted. Writes use named SQL
' parameters and run through WC_Data objects from InitializeDataAccessLayer. Reads go through
' MapDataReaderToObject. When the inherited TransactionConnection is set, Insert, Update and
' DeleteCustomFieldByCustomFieldID join that transaction instead of working alone. Save sets it so
' that a whole batch commits or rolls back together. Lookups by item type join through the
' eCom_ItemTypeItemTypeCustomField link table and can be narrowed with FieldDisplayFilter flags.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

''' <summary>
''' Relies on the base class for InitializeDataAccessLayer and for the TransactionConnection and
''' TransactionObject properties that every write method checks.
''' </summary>
Public Class WC_eCom_ItemTypeCustomFieldManager
    Inherits WC_DataManagerBase

    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Adds a new row and writes the generated key back into obj.ItemTypeCustomFieldID, so Save can
    ''' treat the object as persisted afterwards.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_eCom_ItemTypeCustomField)
        Try
            Dim objDAL As WC_Data = InitializeDataAccessLayer()

            Dim strSQL As String
            strSQL = "Insert Into eCom_ItemTypeCustomField(Name, Descr, DataType, Searchable, ShowOnListPages, ShowOnDetailPage)" & _
                            "VALUES(@Name, @Descr, @DataType, @Searchable, @ShowOnListPages, @ShowOnDetailPage)"

            objDAL.AddParameterToSQLCommand("@Name", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@Descr", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@DataType", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@Searchable", SqlDbType.Bit)
            objDAL.AddParameterToSQLCommand("@ShowOnListPages", SqlDbType.Bit)
            objDAL.AddParameterToSQLCommand("@ShowOnDetailPage", SqlDbType.Bit)

            ' Left caps text at the stated length before binding. For example, a 300-character
            ' name is stored as its first 254 characters, and shorter values pass through
            ' unchanged.
            objDAL.SetSQLCommandParameterValue("@Name", Left(obj.Name, 254))
            objDAL.SetSQLCommandParameterValue("@Descr", Left(obj.Descr, 4000))
            objDAL.SetSQLCommandParameterValue("@DataType", Left(obj.DataType, 100))
            objDAL.SetSQLCommandParameterValue("@Searchable", obj.Searchable)
            objDAL.SetSQLCommandParameterValue("@ShowOnListPages", obj.ShowOnListPages)
            objDAL.SetSQLCommandParameterValue("@ShowOnDetailPage", obj.ShowOnDetailPage)

            ' If a caller such as Save has set up a shared transaction, the insert runs on that
            ' connection. Otherwise the data layer is called with no connection or transaction.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the object's ID. Later Update
                ' or Delete calls on this object depend on it.
                obj.ItemTypeCustomFieldID = objDAL.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ItemTypeCustomFieldID = objDAL.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            objDAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every editable column of the row whose key equals obj.ItemTypeCustomFieldID. The
    ''' object must already carry a stored ID.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_eCom_ItemTypeCustomField)
        Try
            Dim objDAL As WC_Data = InitializeDataAccessLayer()

            Dim strSQL As String
            strSQL = ("Update eCom_ItemTypeCustomField Set Name = @Name, Descr = @Descr, DataType = @DataType, " & _
                                "Searchable = @Searchable, ShowOnListPages = @ShowOnListPages, " & _
                                "ShowOnDetailPage = @ShowOnDetailPage " & _
                                "Where ItemTypeCustomFieldID = @ItemTypeCustomFieldID")

            objDAL.AddParameterToSQLCommand("@Name", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@Descr", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@DataType", SqlDbType.NVarChar)
            objDAL.AddParameterToSQLCommand("@Searchable", SqlDbType.Bit)
            objDAL.AddParameterToSQLCommand("@ShowOnListPages", SqlDbType.Bit)
            objDAL.AddParameterToSQLCommand("@ShowOnDetailPage", SqlDbType.Bit)
            ' The key is bound as an extra parameter for the WHERE clause. The text columns are
            ' truncated exactly as in Insert, so both paths store values of the same length.
            objDAL.AddParameterToSQLCommand("@ItemTypeCustomFieldID", SqlDbType.Int)

            objDAL.SetSQLCommandParameterValue("@Name", Left(obj.Name, 254))
            objDAL.SetSQLCommandParameterValue("@Descr", Left(obj.Descr, 4000))
            objDAL.SetSQLCommandParameterValue("@DataType", Left(obj.DataType, 100))
            objDAL.SetSQLCommandParameterValue("@Searchable", obj.Searchable)
            objDAL.SetSQLCommandParameterValue("@ShowOnListPages", obj.ShowOnListPages)
            objDAL.SetSQLCommandParameterValue("@ShowOnDetailPage", obj.ShowOnDetailPage)
            objDAL.SetSQLCommandParameterValue("@ItemTypeCustomFieldID", obj.ItemTypeCustomFieldID)

            If TransactionConnection IsNot Nothing Then
                objDAL.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objDAL.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objDAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the ID is used, so deleting an object and deleting by its ID behave the same, including
    ''' joining a shared transaction.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_eCom_ItemTypeCustomField)
        DeleteCustomFieldByCustomFieldID(obj.ItemTypeCustomFieldID)
    End Sub

    ''' <summary>
    ''' Removes the field definition and its rows in the link table and the value table in a single
    ''' command. The function either returns True or rethrows, so callers never see False.
    ''' </summary>
    Public Function DeleteCustomFieldByCustomFieldID(ByVal ItemTypeCustomFieldID As Integer) As Boolean
        Dim Success As Boolean = False
        Dim objTrans As SqlTransaction
        Try
            Dim strSql1 As String = "Delete From eCom_ItemTypeCustomField" & _
                                    " Where ItemTypeCustomFieldID = @ItemTypeCustomFieldID"

            Dim strSql2 As String = "Delete From eCom_ItemTypeItemTypeCustomField" & _
                                    " Where ItemTypeCustomFieldID = @ItemTypeCustomFieldID"

            Dim strSql3 As String = "Delete From eCom_ItemTypeCustomFieldItemValue" & _
                                    " Where ItemTypeCustomFieldID = @ItemTypeCustomFieldID"

            ' The three DELETE statements are joined with semicolons into one batch. All of them
            ' reuse the single @ItemTypeCustomFieldID parameter.
            Dim strSql4 As String = String.Join(";", New List(Of String) From {strSql1, strSql2, strSql3})

            Dim objDAL As WC_Data = InitializeDataAccessLayer()

            objDAL.AddParameterToSQLCommand("@ItemTypeCustomFieldID", SqlDbType.Int)
            objDAL.SetSQLCommandParameterValue("@ItemTypeCustomFieldID", ItemTypeCustomFieldID)

            ' Inside a caller's transaction, this method neither commits nor rolls back. objTrans
            ' stays unset here, and the caller owns the outcome.
            If TransactionConnection IsNot Nothing Then
                objDAL.ExecuteDeleteCommand(strSql4, TransactionConnection, TransactionObject)
            Else
                ' Standalone calls open the connection and wrap the batch in their own
                ' ReadUncommitted transaction. Either all three deletes commit or, through the
                ' Catch, none do.
                objDAL.Connection.Open()
                objTrans = objDAL.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                objDAL.ExecuteDeleteCommand(strSql4, objDAL.Connection, objTrans)
                objTrans.Commit()
            End If

            objDAL.Dispose()

            Success = True
        Catch ex As Exception
            ' A rollback happens only when this method began the transaction. A failure inside a
            ' shared transaction is rethrown for the owner, such as Save, to roll back.
            If objTrans IsNot Nothing Then WC_SQLTransaction.RollBackTransaction(objTrans, ex)
            Throw
        End Try
        Return Success
    End Function

    ''' <summary>
    ''' Applies a batch of added, modified and removed fields in one ReadUncommitted transaction on
    ''' a single connection. Any failure rolls back the whole batch.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_ItemTypeCustomField))
        Dim objDAL As WC_Data = InitializeDataAccessLayer()
        objDAL.Connection.Open()
        Dim objTrans As SqlTransaction = objDAL.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' Setting these inherited properties routes Insert, Update and Delete onto this
            ' connection and transaction instead of opening their own.
            TransactionConnection = objDAL.Connection
            TransactionObject = objTrans

            For Each obj In objCollection
                ' An ID of zero or below is treated as new regardless of its recorded state. For
                ' example, an object with ID 0 marked Modified is inserted, not updated.
                If obj.ItemTypeCustomFieldID <= 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            ' States are reset only after a successful commit, so after a rollback the caller
            ' still holds the original states and can retry.
            objTrans.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace after
            ' the rollback.
            WC_SQLTransaction.RollBackTransaction(objTrans, ex)
            Throw
        Finally
            objDAL.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the same list it was given. After Save, new items in it carry their generated IDs
    ''' and every item is marked Unchanged.
    ''' </summary>
    Public Function SaveCustomFields(ByVal objCollection As List(Of WC_eCom_ItemTypeCustomField)) As List(Of WC_eCom_ItemTypeCustomField)
        Save(objCollection)

        Return objCollection
    End Function

    ''' <summary>
    ''' Loads every field definition, sorted by Name, into fresh objects.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFields() As List(Of WC_eCom_ItemTypeCustomField)
        Dim colItemTypeCustomFields As New List(Of WC_eCom_ItemTypeCustomField)
        Dim objDAL As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String
            strSQL = "Select * From eCom_ItemTypeCustomField Order By Name"

            objDAL.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objDAL.DataReader.Read()
                Dim objItemTypeCustomField As New WC_eCom_ItemTypeCustomField
                MapDataReaderToObject(objDAL.DataReader, objItemTypeCustomField)
                ' Records the loaded values as the object's original values, so a just-read object
                ' starts with original and current values equal.
                objItemTypeCustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colItemTypeCustomFields.Add(objItemTypeCustomField)
            Loop
            objDAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDAL.Dispose()
        End Try
        Return colItemTypeCustomFields
    End Function

    ''' <summary>
    ''' Always returns an object, never Nothing. For an ID of zero or below, or one with no matching
    ''' row, it is a new blank instance.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFieldByID(ByVal ItemTypeCustomFieldID As Integer) As WC_eCom_ItemTypeCustomField
        Dim objItemTypeCustomField As New WC_eCom_ItemTypeCustomField
        Try
            ' Reuses the list query with a one-element list instead of running a separate
            ' single-row query.
            If ItemTypeCustomFieldID > 0 Then
                Dim ItemTypeCustomFields As List(Of WC_eCom_ItemTypeCustomField) = GeteCom_ItemTypeCustomFieldList(New List(Of Integer) From {ItemTypeCustomFieldID})
                If ItemTypeCustomFields IsNot Nothing AndAlso ItemTypeCustomFields.Count > 0 Then
                    objItemTypeCustomField = ItemTypeCustomFields(0)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return objItemTypeCustomField
    End Function

    ''' <summary>
    ''' Loads the definitions whose IDs appear in the list. An empty list skips the database call
    ''' and returns an empty list.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFieldList(ByVal ItemTypeCustomFieldIDs As List(Of Integer)) As List(Of WC_eCom_ItemTypeCustomField)
        Dim colItemTypeCustomFields As New List(Of WC_eCom_ItemTypeCustomField)
        Dim objDAL As WC_Data = InitializeDataAccessLayer()
        Try
            If ItemTypeCustomFieldIDs.Count > 0 Then
                Dim strSQL As String
                ' The integer IDs are written straight into an IN clause through the list helper
                ' instead of being bound as parameters.
                strSQL = "Select * From eCom_ItemTypeCustomField" & _
                         " Where ItemTypeCustomFieldID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemTypeCustomFieldIDs, False) & ")"

                objDAL.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While objDAL.DataReader.Read()
                    Dim objItemTypeCustomField As New WC_eCom_ItemTypeCustomField
                    MapDataReaderToObject(objDAL.DataReader, objItemTypeCustomField)
                    objItemTypeCustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    colItemTypeCustomFields.Add(objItemTypeCustomField)
                Loop
                objDAL.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objDAL.Dispose()
        End Try
        Return colItemTypeCustomFields
    End Function

    ''' <summary>
    ''' Wraps a single item type ID in a list and delegates, so both lookups share one query path.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFieldsForItemTypeID(ByVal ItemTypeID As Integer, Optional ByVal FieldsToShowFilter As FieldDisplayFilter = FieldDisplayFilter.All) As List(Of WC_eCom_ItemTypeCustomField)
        Return GeteCom_ItemTypeCustomFieldsForItemTypeIDs(New List(Of Integer) From {ItemTypeID}, FieldsToShowFilter)
    End Function

    ''' <summary>
    ''' Returns the fields linked to any of the given item types, sorted by item type and then by
    ''' the link's DisplayOrder. A field linked to two requested types appears once for each link.
    ''' </summary>
    Public Function GeteCom_ItemTypeCustomFieldsForItemTypeIDs(ByVal ItemTypeIDs As List(Of Integer), Optional ByVal FieldsToShowFilter As FieldDisplayFilter = FieldDisplayFilter.All) As List(Of WC_eCom_ItemTypeCustomField)
        Dim colItemTypeCustomFields As New List(Of WC_eCom_ItemTypeCustomField)
        Dim objDAL As WC_Data = InitializeDataAccessLayer()
        Try
            Dim colFilters As New List(Of String)
            colFilters.Add("eCom_ItemTypeItemTypeCustomField.ECOM_ItemTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemTypeIDs, False) & ")")
            ' With All (0) no display condition is added. Set flags are combined with AND: a
            ' filter of 3 requires both ShowOnListPages = 1 and ShowOnDetailPage = 1, while a
            ' filter of 1 checks only the list-page column.
            If FieldsToShowFilter <> FieldDisplayFilter.All Then
                If FieldsToShowFilter.HasFlag(FieldDisplayFilter.ShowOnListPages) Then
                    colFilters.Add("eCom_ItemTypeCustomField.ShowOnListPages = 1")
                End If
                If FieldsToShowFilter.HasFlag(FieldDisplayFilter.ShowOnDetailPage) Then
                    colFilters.Add("eCom_ItemTypeCustomField.ShowOnDetailPage = 1")
                End If
            End If

            Dim strSQL As String
            ' Only eCom_ItemTypeCustomField columns are selected, so MapDataReaderToObject sees
            ' the same columns as in the other reads.
            strSQL = "Select eCom_ItemTypeCustomField.* From eCom_ItemTypeCustomField" &
                         " join eCom_ItemTypeItemTypeCustomField on eCom_ItemTypeCustomField.ItemTypeCustomFieldID = eCom_ItemTypeItemTypeCustomField.ItemTypeCustomFieldID" &
                         " Where " & String.Join(" AND ", colFilters) &
                         " order by eCom_ItemTypeItemTypeCustomField.ECOM_ItemTypeID, eCom_ItemTypeItemTypeCustomField.DisplayOrder ASC"

            objDAL.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objDAL.DataReader.Read()
                Dim objItemTypeCustomField As New WC_eCom_ItemTypeCustomField
                MapDataReaderToObject(objDAL.DataReader, objItemTypeCustomField)
                objItemTypeCustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colItemTypeCustomFields.Add(objItemTypeCustomField)
            Loop
            objDAL.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDAL.Dispose()
        End Try
        Return colItemTypeCustomFields
    End Function

    ''' <summary>
    ''' Applies the same flag rules as the SQL query to an in-memory list. With All every field is
    ''' kept. With ShowOnDetailPage only, a field whose ShowOnDetailPage is False is dropped
    ''' whatever its list-page flag.
    ''' </summary>
    Public Function FilterInCustomFields(ByVal CustomFields As List(Of WC_eCom_ItemTypeCustomField), ByVal FieldsToShowFilter As FieldDisplayFilter) As List(Of WC_eCom_ItemTypeCustomField)
        Return CustomFields.Where(Function(field)
                                      If FieldsToShowFilter.HasFlag(FieldDisplayFilter.ShowOnListPages) AndAlso Not field.ShowOnListPages Then Return False
                                      If FieldsToShowFilter.HasFlag(FieldDisplayFilter.ShowOnDetailPage) AndAlso Not field.ShowOnDetailPage Then Return False
                                      Return True
                                  End Function).ToList()
    End Function

    ''' <summary>
    ''' Copies each known column onto the object only if the reader contains it. A query returning
    ''' fewer columns leaves the missing properties at their existing values instead of failing.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_eCom_ItemTypeCustomField)
        If WC_Data.DataReaderHasColumn("ItemTypeCustomFieldID", DataReader) = True Then obj.ItemTypeCustomFieldID = WC_Data.GetDataReaderItemValue("ItemTypeCustomFieldID", DataReader)
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.Name = WC_Data.GetDataReaderItemValue("Name", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("DataType", DataReader) = True Then obj.DataType = WC_Data.GetDataReaderItemValue("DataType", DataReader)
        If WC_Data.DataReaderHasColumn("Searchable", DataReader) = True Then obj.Searchable = WC_Data.GetDataReaderItemValue("Searchable", DataReader)
        If WC_Data.DataReaderHasColumn("ShowOnListPages", DataReader) = True Then obj.ShowOnListPages = WC_Data.GetDataReaderItemValue("ShowOnListPages", DataReader)
        If WC_Data.DataReaderHasColumn("ShowOnDetailPage", DataReader) = True Then obj.ShowOnDetailPage = WC_Data.GetDataReaderItemValue("ShowOnDetailPage", DataReader)
    End Sub

    ''' <summary>
    ''' A bit flag set whose values can be combined, with All as the empty set meaning no display
    ''' restriction.
    ''' </summary>
    <Flags>
    Public Enum FieldDisplayFilter
        All = 0
        ShowOnListPages = 1
        ShowOnDetailPage = 2
    End Enum

End Class
