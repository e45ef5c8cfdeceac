' Reads and writes rows of the VertAptAssoc_PropertyClassType table, with each object's Name and
' Description mapped to columns of the same name. Every method creates its own WC_Data instance
' from InitializeDataAccessLayer and disposes of it when done. Save opens one connection and one
' transaction and stores them in the inherited TransactionConnection and TransactionObject.
' Insert, Update and Delete check those fields, so when Save calls them they run inside the shared
' transaction, and when called alone they pass Nothing. Both list readers map each row through
' MapDataReaderToObject.
Imports WelviNo

Public Class WC_VertAptAssoc_PropertyClassTypeManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The value returned by ExecuteInsertCommand is written to obj.Id, so after an insert the
    ''' caller's object carries that value instead of its default Id.
    ''' </summary>
    Public Sub Insert(obj As WC_VertAptAssoc_PropertyClassType)
        Try
            Dim Query As String = "Insert Into VertAptAssoc_PropertyClassType(Name, Description)" &
                "VALUES(" & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & WC_Data.GetStringSQLValue(obj.Description, 254) &
                ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            ' A non-Nothing TransactionConnection means Save is in progress, so the command joins
            ' Save's connection and transaction and is committed or rolled back with the rest of
            ' the batch.
            If Not TransactionConnection Is Nothing Then
                obj.Id = DataAccessLayer.ExecuteInsertCommand(Query, TransactionConnection, TransactionObject)
            Else
                obj.Id = DataAccessLayer.ExecuteInsertCommand(Query, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every column is rewritten from the object's current values, and the row is chosen only by
    ''' obj.Id.
    ''' </summary>
    Public Sub Update(obj As WC_VertAptAssoc_PropertyClassType)
        Try
            Dim Query As String = "Update VertAptAssoc_PropertyClassType Set " &
                "Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " &
                "Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) &
                " Where Id = " & obj.Id.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(Query, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(Query, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(obj As WC_VertAptAssoc_PropertyClassType)
        Try
            Dim Query As String = "Delete From VertAptAssoc_PropertyClassType Where Id = " & obj.Id.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(Query, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(Query, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' A row whose state is not Added, Modified or Removed matches no Case and sends no command.
    ''' The whole batch shares one transaction opened here on a connection that Save opens itself.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_VertAptAssoc_PropertyClassType))

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        ' The transaction is started at the ReadUncommitted isolation level.
        Dim transactionObj As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            TransactionConnection = DataAccessLayer.Connection
            TransactionObject = transactionObj

            For Each obj In objCollection
                ' An Id still equal to Nothing (its default) marks an object that was never
                ' stored, so it is forced to Added even if its state says Modified or Removed.
                If obj.Id = Nothing Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            ' States are reset to Unchanged only after Commit succeeds. If any command throws, the
            ' loop is skipped and every object keeps its pending state.
            transactionObj.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(transactionObj, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub

    Public Function GetVertAptAssoc_PropertyClassTypeList() As List(Of WC_VertAptAssoc_PropertyClassType)
        Dim objCollection As New List(Of WC_VertAptAssoc_PropertyClassType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim Query As String = "Select * From VertAptAssoc_PropertyClassType"
            DataAccessLayer.OpenDataReader(Query, CommandType.Text, Nothing)
            Do While DataAccessLayer.DataReader.Read()
                Dim obj As New WC_VertAptAssoc_PropertyClassType
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetVertAptAssoc_PropertyClassTypeList(Ids As List(Of Integer)) As List(Of WC_VertAptAssoc_PropertyClassType)
        Dim objCollection As New List(Of WC_VertAptAssoc_PropertyClassType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty Ids list sends no query, and the method returns an empty list.
            If Ids.Count > 0 Then
                Dim Query As String = "Select * From VertAptAssoc_PropertyClassType Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                DataAccessLayer.OpenDataReader(Query, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_VertAptAssoc_PropertyClassType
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
    ''' Each column is read only if the reader has it, so a query that returns fewer columns still
    ''' maps. A missing column leaves that property unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_VertAptAssoc_PropertyClassType)

        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then
            obj.Id = WC_Data.GetDataReaderItemValue("Id", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = WC_Data.GetDataReaderItemValue("Name", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then
            obj.Description = WC_Data.GetDataReaderItemValue("Description", DataReader)
        End If

    End Sub

End Class
