' Persists CapWiz_Officials rows to SQL Server and reads them back as WC_CapWiz_Officials objects,
' building each SQL statement as a string and running it through a WC_Data layer from
' InitializeDataAccessLayer. Insert, Update and Delete each run alone on their own data layer, or
' inside a caller's transaction when a connection is passed. Save uses the second mode: it opens
' one connection and transaction, sends each object to the matching method by its collection
' state, and commits once. The two list readers share MapDataReaderToObject to turn rows into
' objects, then snapshot the values as each object's originals.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_CapWiz_OfficialsManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Adds one row for obj and writes the value returned by ExecuteInsertCommand into obj.ID, so
    ''' that Update and Delete, which match rows only by ID, can later find the row.
    ''' TransactionObject is only used when TransactionConnection is also given, and the two must
    ''' belong together, as they do when Save passes its own open connection and transaction.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CapWiz_Officials, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' The column list and the VALUES list must stay in the same order, because the values
            ' are matched by position; adding a column means editing both lists and, to read it
            ' back, MapDataReaderToObject. officialId is turned into a string before it is passed
            ' on, and the last four values are passed with no second argument, unlike the columns
            ' before them.
            Dim strSQL As String = "Insert Into CapWiz_Officials(" & _
                                            "officialId, " & _
                                            "title, " & _
                                            "first_name, " & _
                                            "last_name, " &
                                            "party, " &
                                            "office, " &
                                            "district, " &
                                            "url, " &
                                            "full_description, " &
                                            "seat_id, " &
                                            "RepType, " &
                                            "rank, " &
                                            "term, " &
                                            "ChamberLabel, " &
                                            "photoUrl" &
                                            ")VALUES(" & _
                                            WC_Data.GetStringSQLValue(obj.officialId.ToString) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.title, 100) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.first_name, 100) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.last_name, 100) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.party, 50) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.office, 50) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.district, 50) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.url, 4000) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.full_description, 1000) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.seat_id, 50) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.RepType, 100) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.rank) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.term) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.ChamberLabel) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.photoUrl) & _
                                            ")"

            Dim DataAccessLayer As WC_Data
            DataAccessLayer = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' With a caller's connection the insert joins that open transaction, so it commits
                ' or rolls back together with the caller's other statements.
                obj.ID = DataAccessLayer.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = DataAccessLayer.ExecuteInsertCommand(strSQL)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_CapWiz_Officials, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Every column, officialId included, is written from obj's current values, so the
            ' object should first be loaded or fully set, or unset fields will overwrite stored
            ' data. Only the row whose ID equals obj.ID is changed.
            Dim strSQL As String = "Update CapWiz_Officials " &
                                         "Set officialId = " & WC_Data.GetStringSQLValue(obj.officialId.ToString()) & ", " & _
                                            "title = " & WC_Data.GetStringSQLValue(obj.title, 100) & ", " & _
                                            "first_name = " & WC_Data.GetStringSQLValue(obj.first_name, 100) & ", " & _
                                            "last_name = " & WC_Data.GetStringSQLValue(obj.last_name, 100) & ", " & _
                                            "party = " & WC_Data.GetStringSQLValue(obj.party, 50) & ", " & _
                                            "office = " & WC_Data.GetStringSQLValue(obj.office, 50) & ", " & _
                                            "district = " & WC_Data.GetStringSQLValue(obj.district, 50) & ", " & _
                                            "url = " & WC_Data.GetStringSQLValue(obj.url, 4000) & ", " & _
                                            "full_description = " & WC_Data.GetStringSQLValue(obj.full_description, 1000) & ", " & _
                                            "seat_id = " & WC_Data.GetStringSQLValue(obj.seat_id, 50) & ", " & _
                                            "RepType = " & WC_Data.GetStringSQLValue(obj.RepType, 100) & ", " & _
                                            "rank = " & WC_Data.GetStringSQLValue(obj.rank) & ", " & _
                                            "term = " & WC_Data.GetStringSQLValue(obj.term) & ", " & _
                                            "ChamberLabel = " & WC_Data.GetStringSQLValue(obj.ChamberLabel) & ", " & _
                                            "photoURL = " & WC_Data.GetStringSQLValue(obj.photoUrl) & " " & _
                                         "Where ID = " & obj.ID.ToString
            Dim DataAccessLayer As WC_Data
            DataAccessLayer = InitializeDataAccessLayer()
            ' Same transaction rule as Insert: a transaction object passed without a connection is
            ' not used.
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(strSQL)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the single row whose ID matches obj.ID; obj itself is not changed and keeps its ID.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_CapWiz_Officials, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From CapWiz_Officials Where ID = " & obj.ID.ToString
            Dim DataAccessLayer As WC_Data
            DataAccessLayer = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQL)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row in CapWiz_Officials with no filter, through the same delete call that
    ''' Delete uses, so it can also run inside a caller's transaction.
    ''' </summary>
    Public Sub DeleteAll(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From CapWiz_Officials"
            Dim DataAccessLayer As WC_Data
            DataAccessLayer = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQL)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Empties the table with TRUNCATE TABLE instead of a row-by-row DELETE. The statement still
    ''' goes through ExecuteDeleteCommand. Unlike the methods above, the data layer is created
    ''' before the Try, and Finally disposes it even when the command throws.
    ''' </summary>
    Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "Truncate Table CapWiz_Officials"
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQL)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a whole list in one transaction at the ReadUncommitted isolation level, so either
    ''' every change in the list is committed or the rollback handler is called with the exception.
    ''' The connection is opened here because BeginTransaction needs an open connection, and that
    ''' same connection and transaction are passed into Insert, Update and Delete.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_CapWiz_Officials))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        DataAccessLayer.Connection.Open()
        Dim TransactionObject As SqlTransaction
        TransactionObject = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_CapWiz_Officials In objCollection
                ' An object with ID 0 has never been inserted, so it is forced to Added whatever
                ' its state; for example, a new object marked Modified would otherwise run an
                ' UPDATE with ID 0 instead of being inserted.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, are skipped and send no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessLayer.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, TransactionObject)
                End Select
            Next

            ' States are reset only after the commit succeeds, so a failed save leaves every
            ' object's Added, Modified or Removed state in place, and the same list can be saved
            ' again.
            TransactionObject.Commit()

            For Each obj As WC_CapWiz_Officials In objCollection
                ' Removed objects stay in the list and are also set to Unchanged here, so a later
                ' Save sends nothing for them.
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure during the loop or the commit is passed, with the transaction, to
            ' WC_SQLTransaction.RollBackTransaction; Finally then disposes the data layer in
            ' either case.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the rows whose primary key is in IDs. An empty list returns an empty collection
    ''' without opening a reader, which also avoids building an IN () clause with nothing in it.
    ''' </summary>
    Public Function GetCapWiz_OfficialsList(ByVal IDs As List(Of Integer)) As List(Of WC_CapWiz_Officials)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Dim objCollection As New List(Of WC_CapWiz_Officials)
        Try
            If IDs.Count > 0 Then
                ' The integer keys are joined into the IN clause with the helper's flag set to
                ' False; the officialId lookup below sets it to True for its string values.
                Dim strSQL As String = "Select * From CapWiz_Officials Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DataAccessLayer.OpenDataReader(strSQL)

                Do While (DataAccessLayer.DataReader().Read())
                    Dim obj As New WC_CapWiz_Officials

                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)

                    ' Called after mapping, so what is recorded as the object's original values is
                    ' the database row, not the defaults of a new object.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                Loop
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same flow as GetCapWiz_OfficialsList, but it matches the officialId column against a list of
    ''' strings. An empty list likewise returns an empty collection without querying.
    ''' </summary>
    Public Function GetCapWiz_OfficialsListByOfficialID(ByVal officialIDs As List(Of String)) As List(Of WC_CapWiz_Officials)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Dim objCollection As New List(Of WC_CapWiz_Officials)
        Try
            If officialIDs.Count > 0 Then
                Dim strSQL As String = "Select * From CapWiz_Officials Where officialId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(officialIDs, True) & ")"
                DataAccessLayer.OpenDataReader(strSQL)

                Do While (DataAccessLayer.DataReader().Read())
                    Dim obj As New WC_CapWiz_Officials

                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                Loop
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Copies each known column from the reader's current row into obj. Because every column is
    ''' first checked with DataReaderHasColumn, a query that selects only some columns still maps:
    ''' properties with no matching column keep their current values. The check uses the column name
    ''' written in the code, so a renamed column is skipped without any error.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_CapWiz_Officials)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            ' ID is read along with the data columns, which lets a loaded object later be updated
            ' or deleted by its key.
            obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("officialId", DataReader) = True Then
            obj.officialId = WC_Data.GetDataReaderItemValue("officialId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("title", DataReader) = True Then
            obj.title = WC_Data.GetDataReaderItemValue("title", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("first_name", DataReader) = True Then
            obj.first_name = WC_Data.GetDataReaderItemValue("first_name", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("last_name", DataReader) = True Then
            obj.last_name = WC_Data.GetDataReaderItemValue("last_name", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("party", DataReader) = True Then
            obj.party = WC_Data.GetDataReaderItemValue("party", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("office", DataReader) = True Then
            obj.office = WC_Data.GetDataReaderItemValue("office", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("district", DataReader) = True Then
            obj.district = WC_Data.GetDataReaderItemValue("district", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("url", DataReader) = True Then
            obj.url = WC_Data.GetDataReaderItemValue("url", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("full_description", DataReader) = True Then
            obj.full_description = WC_Data.GetDataReaderItemValue("full_description", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("seat_id", DataReader) = True Then
            obj.seat_id = WC_Data.GetDataReaderItemValue("seat_id", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("RepType", DataReader) = True Then
            obj.RepType = WC_Data.GetDataReaderItemValue("RepType", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("rank", DataReader) = True Then
            obj.rank = WC_Data.GetDataReaderItemValue("rank", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("term", DataReader) = True Then
            obj.term = WC_Data.GetDataReaderItemValue("term", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ChamberLabel", DataReader) = True Then
            obj.ChamberLabel = WC_Data.GetDataReaderItemValue("ChamberLabel", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("photoUrl", DataReader) = True Then
            obj.photoUrl = WC_Data.GetDataReaderItemValue("photoUrl", DataReader)
        End If
    End Sub

End Class
