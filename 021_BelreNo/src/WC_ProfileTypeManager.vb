' Stores and loads profile type records in the ProfileType table through a WC_Data access layer
' obtained from the inherited InitializeDataAccessLayer. Insert, Update and Delete each build a
' SQL text statement from the object's fields. Each runs it on the inherited TransactionConnection
' and TransactionObject when a connection is set, and otherwise passes Nothing for both. Save
' opens a connection, starts a transaction and places it in those inherited properties so that the
' per-object calls join it, then commits and marks every object Unchanged. The read methods stream
' rows through MapDataReaderToObject and record the loaded values as each object's original
' values.
Imports System.Data
Imports System.Data.SqlClient

Imports WelviNo
Public Class WC_ProfileTypeManager
    Inherits WC_DataManagerBase

    Public Const PropertyManagementCompany_RelationTypeId As Integer = 11
    Public Const Owner_RelationTypeId As Integer = 9

    ''' <summary>
    ''' The key returned by ExecuteInsertCommand is written back to obj.Id, so the caller's object
    ''' carries its new row identity after the call. Name is limited to 150 and Description to 254
    ''' by GetStringSQLValue, and AssociationVerticalTypeId is inserted as a bare integer literal.
    ''' </summary>
    Public Sub Insert(obj As WC_ProfileType)

        Try
            Dim SQLStatement As String = "Insert Into ProfileType(Name, Description, IsLocked, AssociationVerticalId)" _
                                      & "VALUES(" _
                                      & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " _
                                      & WC_Data.GetStringSQLValue(obj.Description, 254) & ", " _
                                      & WC_Data.GetBooleanSQLValue(obj.IsLocked) & ", " _
                                      & obj.AssociationVerticalTypeId.ToString() & ")"


            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            ' A connection is present only while Save has placed one here, so calls made from Save
            ' run inside its transaction and direct calls pass Nothing for both connection and
            ' transaction.
            If TransactionConnection IsNot Nothing Then
                obj.Id = DataAccessLayer.ExecuteInsertCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                obj.Id = DataAccessLayer.ExecuteInsertCommand(SQLStatement, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites all four data columns from obj on the row matched by obj.Id, so every field must
    ''' hold its intended value and not only the ones that changed.
    ''' </summary>
    Public Sub Update(obj As WC_ProfileType)

        Try
            Dim SQLStatement As String = "Update ProfileType Set Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) _
                                      & ", Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) _
                                      & ", IsLocked = " & WC_Data.GetBooleanSQLValue(obj.IsLocked) _
                                      & ", AssociationVerticalId = " & obj.AssociationVerticalTypeId.ToString() _
                                      & " Where Id = " & obj.Id.ToString()

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(SQLStatement, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only obj.Id is used to pick the row, and the object's other fields are ignored.
    ''' </summary>
    Public Sub Delete(obj As WC_ProfileType)

        Try
            Dim SQLStatement As String = "Delete From ProfileType Where Id = " & obj.Id.ToString()

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Applies a batch of adds, edits and removals as one unit, so either every statement commits
    ''' or the whole batch is rolled back.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_ProfileType))

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        DataAccessLayer.Connection.Open()
        Dim SQLTransactionObject As SqlClient.SqlTransaction
        SQLTransactionObject = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            ' These must be set before the loop, because Insert, Update and Delete decide whether
            ' to join the transaction by checking TransactionConnection.
            TransactionConnection = DataAccessLayer.Connection
            TransactionObject = SQLTransactionObject

            For Each obj As WC_ProfileType In objCollection
                ' An Id of 0 forces the Added state whatever was recorded before, so an unsaved
                ' object flagged Modified or Removed is inserted rather than updated or deleted.
                If obj.Id = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Objects in any other state, such as Unchanged, fall through without a statement.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next
            ' States are reset only after the commit succeeds, so if any statement fails the
            ' objects keep their pending states.
            SQLTransactionObject.Commit()
            For Each obj As WC_ProfileType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or in the commit hands the transaction and the exception to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(SQLTransactionObject, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Wraps the single Id in a list and reuses the list query, returning Nothing when no row
    ''' matches and otherwise the first object found.
    ''' </summary>
    Public Function GetProfileType(Id As Integer) As WC_ProfileType
        Dim Ids As New List(Of Integer)
        Ids.Add(Id)
        Dim oData = GetProfileTypeList(Ids)

        If oData.Count = 0 Then
            Return Nothing
        Else
            Return oData.Item(0)
        End If

    End Function

    Public Function GetProfileTypeList() As List(Of WC_ProfileType)

        Dim oList As New List(Of WC_ProfileType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            ' Loads every row, sorted by Name ascending.
            Dim SQLStatement As String = "Select * From ProfileType Order By Name ASC"

            DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

            While DataAccessLayer.DataReader.Read()
                Dim obj As WC_ProfileType = New WC_ProfileType
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                oList.Add(obj)
            End While
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return oList

    End Function
    ''' <summary>
    ''' The Ids are joined into an IN list. An empty list skips the query and returns an empty list,
    ''' because "IN ()" is not valid SQL. Passing Nothing for Ids fails at Ids.Count. Unlike the
    ''' overload above, no ORDER BY is applied.
    ''' </summary>
    Public Function GetProfileTypeList(Ids As List(Of Integer)) As List(Of WC_ProfileType)

        Dim oList As New List(Of WC_ProfileType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            If Ids.Count > 0 Then
                Dim SQLStatement As String = "Select * From ProfileType Where Id in (" + WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) + ")"

                DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

                While DataAccessLayer.DataReader.Read()
                    Dim obj As WC_ProfileType = New WC_ProfileType
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return oList

    End Function

    ''' <summary>
    ''' A value of zero or less is replaced by the current association's vertical type from
    ''' WC_AssociationInfoManager.GetAssociationInfoObject. If that returns Nothing, the value
    ''' passed in is kept, so a call with no argument then queries for 0.
    ''' </summary>
    Public Function GetProfileTypesByAssociationVerticalTypeId(Optional ByVal AssociationVerticalTypeId As Integer = 0) As List(Of WC_ProfileType)

        Dim oList As New List(Of WC_ProfileType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        If AssociationVerticalTypeId <= 0 Then
            Dim ProfileTypeManager As New WC_ProfileTypeManager
            Dim obj As WC_AssociationInfo = WC_AssociationInfoManager.GetAssociationInfoObject()
            If obj IsNot Nothing Then
                AssociationVerticalTypeId = obj.AssociationVerticalTypeId
            End If
        End If


        Try
            Dim SQLStatement As String = "Select * From ProfileType where AssociationVerticalTypeId = @AssociationVerticalTypeId Order By Name ASC"
            ' The filter value is sent as an integer SQL parameter rather than joined into the
            ' statement text.
            DataAccessLayer.AddParameterToSQLCommand("@AssociationVerticalTypeId", SqlDbType.Int)
            DataAccessLayer.SetSQLCommandParameterValue("@AssociationVerticalTypeId", AssociationVerticalTypeId)
            DataAccessLayer.OpenDataReader(SQLStatement, CommandType.Text, Nothing)

            While DataAccessLayer.DataReader.Read()
                Dim obj As WC_ProfileType = New WC_ProfileType
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                oList.Add(obj)
            End While
            DataAccessLayer.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return oList

    End Function


    ''' <summary>
    ''' Each property is assigned only when the reader has a column of that name, so a narrower
    ''' select list leaves the other properties at their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_ProfileType)

        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then
            obj.Id = CType(WC_Data.GetDataReaderItemValue("Id", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = CType(WC_Data.GetDataReaderItemValue("Name", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then
            obj.Description = CType(WC_Data.GetDataReaderItemValue("Description", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("IsLocked", DataReader) = True Then
            obj.IsLocked = CType(WC_Data.GetDataReaderItemValue("IsLocked", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("AssociationVerticalTypeId", DataReader) = True Then
            obj.AssociationVerticalTypeId = CType(WC_Data.GetDataReaderItemValue("AssociationVerticalTypeId", DataReader), Integer)
        End If

    End Sub

End Class
