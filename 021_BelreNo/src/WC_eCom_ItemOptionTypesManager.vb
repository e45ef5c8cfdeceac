' Stores rows of the eCom_ItemOptionTypes table and reads them back, either as
' WC_eCom_ItemOptionTypes objects or as a DataTable. Insert, Update and Delete each build a
' literal SQL statement from the object's properties. Each runs it either on its own or on a
' connection and transaction handed in, which is how Save applies a whole list under one
' transaction. The list readers map each row through MapDataReaderToObject, which copies only the
' columns present. When IncludeItemOptionsInDataMapping is set, that mapping also loads each
' type's options through WC_eCom_ItemOptionsManager. ItemOptionTypeID is the key, and a value of
' zero marks an object not yet stored.
Imports WelviNo

Public Class WC_eCom_ItemOptionTypesManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' When True, every row mapped by MapDataReaderToObject triggers one more query for that type's
    ''' options, so loading 5 types issues 6 queries in all; the DataTable reader never maps rows
    ''' and so ignores it.
    ''' </summary>
    Property IncludeItemOptionsInDataMapping As Boolean = False

    Public Sub Insert(ByVal obj As WC_eCom_ItemOptionTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            ' Title goes through GetStringSQLValue with 150 and Required through
            ' GetBooleanSQLValue, while the three integers are written with ToString;
            ' ItemOptionTypeID is not written, its value comes back from ExecuteInsertCommand
            ' below.
            Dim strSQLCommand As String = "Insert Into eCom_ItemOptionTypes(Title, ItemID, OptionTypeID, SortOrder, Required)" & _
              "VALUES(" & WC_Data.GetStringSQLValue(obj.Title, 150) & ", " & _
              obj.ItemID.ToString & ", " & _
              obj.OptionTypeID.ToString & ", " & _
              obj.SortOrder.ToString & ", " & _
              WC_Data.GetBooleanSQLValue(obj.Required) & ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' A supplied connection means the caller owns the transaction, as Save does;
            ' TransactionObject travels with it and is not checked on its own.
            If TransactionConnection IsNot Nothing Then
                ' The returned value becomes the object's key, which Update and Delete use in
                ' their Where clause and which stops Save from treating the object as new on a
                ' later call.
                obj.ItemOptionTypeID = DataAccessLayer.ExecuteInsertCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                obj.ItemOptionTypeID = DataAccessLayer.ExecuteInsertCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Update(ByVal obj As WC_eCom_ItemOptionTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            ' Every column is rewritten from the object, so it must hold all current values before
            ' this runs; the row is matched by ItemOptionTypeID alone, which also lets ItemID or
            ' OptionTypeID be changed here.
            Dim strSQLCommand As String = "Update eCom_ItemOptionTypes" & _
              " Set" & _
              " Title = " & WC_Data.GetStringSQLValue(obj.Title, 150) & ", " & _
              "ItemID = " & obj.ItemID.ToString & ", " & _
              "OptionTypeID = " & obj.OptionTypeID.ToString & ", " & _
              "SortOrder = " & obj.SortOrder.ToString & ", " & _
              "Required = " & WC_Data.GetBooleanSQLValue(obj.Required) & _
              " Where ItemOptionTypeID = " & obj.ItemOptionTypeID.ToString


            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Delete(ByVal obj As WC_eCom_ItemOptionTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only ItemOptionTypeID is used, so the other properties need not be loaded.
            Dim strSQLCommand As String = "Delete From eCom_ItemOptionTypes Where ItemOptionTypeID = " & obj.ItemOptionTypeID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_ItemOptionTypes))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        ' The connection is opened here because BeginTransaction needs an open connection, and
        ' that one connection is shared by every Insert, Update and Delete in the loop.
        DataAccessLayer.Connection.Open()
        Dim SqlTrans As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_eCom_ItemOptionTypes In objCollection
                ' A zero key forces Added whatever the recorded state, so a new object marked
                ' Removed or Unchanged is still inserted; objects left Unchanged with a nonzero
                ' key fall through the Select Case untouched.
                If obj.ItemOptionTypeID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_eCom_ItemOptionTypes.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessLayer.Connection, SqlTrans)
                    Case WC_eCom_ItemOptionTypes.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, SqlTrans)
                    Case WC_eCom_ItemOptionTypes.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, SqlTrans)
                End Select
            Next

            ' Commit comes once after the loop, so either every change in the list is kept or, on
            ' any exception, control goes to the Catch instead.
            SqlTrans.Commit()

            ' States are reset only after a successful commit; Removed objects also become
            ' Unchanged and stay in the caller's list.
            For Each obj As WC_eCom_ItemOptionTypes In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

            Return
        Catch ex As Exception
            ' Failures from the loop or the commit both land here; the transaction and exception
            ' go to RollBackTransaction, and Save then returns without resetting any state.
            WC_SQLTransaction.RollBackTransaction(SqlTrans, ex)
            Return
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub
    Public Function GeteCom_ItemOptionTypesList(ByVal ItemOptionTypeIDs As List(Of Integer)) As List(Of WC_eCom_ItemOptionTypes)
        Dim objList As New List(Of WC_eCom_ItemOptionTypes)

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty ID list skips the query, which would otherwise end in an empty in ()
            ' clause, and the empty list is returned.
            If ItemOptionTypeIDs.Count > 0 Then
                ' No Order By is given, so rows come back in whatever order the database returns
                ' them.
                Dim strSQLCommand As String = "Select * From eCom_ItemOptionTypes Where ItemOptionTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemOptionTypeIDs) & ")"
                DataAccessLayer.OpenDataReader(strSQLCommand, CommandType.Text)
                While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_eCom_ItemOptionTypes
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    ' Called after mapping so the values it records as original are the loaded
                    ' ones, not the defaults of a new object.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function

    Public Function GeteCom_ItemOptionTypesListByItemID(ByVal ItemID As Integer) As List(Of WC_eCom_ItemOptionTypes)
        ' The single ID is wrapped in a one-item list so the plural method's ordering and mapping
        ' apply unchanged.
        Return GeteCom_ItemOptionTypesListByItemIDs(New List(Of Integer) From {ItemID})
    End Function
    Public Function GeteCom_ItemOptionTypesListByItemIDs(ByVal lstItemIDs As List(Of Integer)) As List(Of WC_eCom_ItemOptionTypes)
        Dim objList As New List(Of WC_eCom_ItemOptionTypes)

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If lstItemIDs.Count > 0 Then
                ' Rows sort by SortOrder with Title as tie-break; for several items, their rows
                ' are interleaved by SortOrder rather than grouped by ItemID.
                Dim strSQLCommand As String = "Select * From eCom_ItemOptionTypes Where ItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lstItemIDs) & ") Order By eCom_ItemOptionTypes.SortOrder, eCom_ItemOptionTypes.Title ASC"

                DataAccessLayer.OpenDataReader(strSQLCommand, CommandType.Text)
                While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_eCom_ItemOptionTypes
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function

    Public Function GeteCom_ItemOptionsTypesTableByItemID(lstItemIDs As List(Of Integer)) As DataTable
        Dim dtList As New DataTable
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If lstItemIDs.Count > 0 Then
                ' Same query and order as GeteCom_ItemOptionTypesListByItemIDs, but rows are
                ' filled into the DataTable directly, bypassing MapDataReaderToObject and any
                ' child loading.
                Dim strSQLCommand As String = "Select * From eCom_ItemOptionTypes Where ItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lstItemIDs) & ") Order By eCom_ItemOptionTypes.SortOrder, eCom_ItemOptionTypes.Title ASC"
                Dim DataAdapter As SqlClient.SqlDataAdapter
                DataAdapter = DataAccessLayer.GetDataAdapter(strSQLCommand, Nothing, Nothing, CommandType.Text)
                DataAdapter.Fill(dtList)
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return dtList
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_eCom_ItemOptionTypes)
        ' Each column is copied only if the reader has it, so a narrower select leaves the
        ' remaining properties at their current values.
        If WC_Data.DataReaderHasColumn("ItemOptionTypeID", DataReader) = True Then obj.ItemOptionTypeID = WC_Data.GetDataReaderItemValue("ItemOptionTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then obj.ItemID = WC_Data.GetDataReaderItemValue("ItemID", DataReader)
        If WC_Data.DataReaderHasColumn("OptionTypeID", DataReader) = True Then obj.OptionTypeID = WC_Data.GetDataReaderItemValue("OptionTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("SortOrder", DataReader) = True Then obj.SortOrder = WC_Data.GetDataReaderItemValue("SortOrder", DataReader)
        If WC_Data.DataReaderHasColumn("Required", DataReader) = True Then obj.Required = WC_Data.GetDataReaderItemValue("Required", DataReader)
        ' The child query keys on obj.ItemOptionTypeID, so it relies on that column having been
        ' mapped above; a new options manager is created for every row.
        If IncludeItemOptionsInDataMapping = True Then
            Dim ItemOptionsMgr As New WC_eCom_ItemOptionsManager
            obj.ItemOptions = ItemOptionsMgr.GeteCom_ItemOptionsListByOptionTypeID(obj.ItemOptionTypeID)
        End If
    End Sub


End Class
