' Stores and loads VertAptAssoc_PropertyType rows, with Name and Description as text columns and
' Id as the key. Insert, Update and Delete each build one SQL statement and run it through a
' WC_Data instance of their own. If Save has set the inherited TransactionConnection and
' TransactionObject, they run on that connection and transaction instead. Save walks a list, picks
' one of those three methods for each object from its ObjectCollectionState, and commits once at
' the end. Reads go through GetVertAptAssoc_PropertyTypeList, which maps rows with
' MapDataReaderToObject. GetVertAptAssoc_PropertyType wraps that list call for a single Id.
Imports WelviNo

Public Class WC_VertAptAssoc_PropertyTypeManager
    Inherits WC_DataManagerBase

    Public Sub Insert(obj As WC_VertAptAssoc_PropertyType)
        Try
            ' Name and Description are passed to GetStringSQLValue with 150 and 254 as its length
            ' arguments.
            Dim Query As String = "Insert Into VertAptAssoc_PropertyType(Name, Description)" &
                "VALUES(" & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & WC_Data.GetStringSQLValue(obj.Description, 254) &
                ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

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

    Public Sub Update(obj As WC_VertAptAssoc_PropertyType)
        Try
            Dim Query As String = "Update VertAptAssoc_PropertyType Set " &
                "Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " &
                "Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) &
                " Where Id = " & obj.Id.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

            ' This is the same switch Insert and Delete use: inside Save the update becomes part
            ' of Save's transaction, otherwise Nothing is passed for both connection and
            ' transaction.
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

    ''' <summary>
    ''' The row is chosen only by obj.Id, so an object whose Id is still at its default never
    ''' reaches this through Save, which turns it into an insert.
    ''' </summary>
    Public Sub Delete(obj As WC_VertAptAssoc_PropertyType)
        Try
            Dim Query As String = "Delete From VertAptAssoc_PropertyType Where Id = " & obj.Id.ToString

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
    ''' Save sets TransactionConnection and TransactionObject before looping, which is what makes
    ''' Insert, Update and Delete take their transactional branch. Objects are processed in list
    ''' order.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_VertAptAssoc_PropertyType))

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        Dim transactionObj As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            TransactionConnection = DataAccessLayer.Connection
            TransactionObject = transactionObj

            For Each obj In objCollection
                ' An object with no Id is inserted, whatever state it carries.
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

            ' Nothing is committed until every object has been processed. A failure on any object
            ' therefore leaves the whole batch to the rollback in the Catch.
            transactionObj.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The rollback uses the same transaction object passed to the per-row methods, so
            ' every statement already sent in this batch is undone together.
            WC_SQLTransaction.RollBackTransaction(transactionObj, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The lookup is a one-item list query. For Id 5 the list becomes {5}; if no row has that Id
    ''' the result is Nothing, otherwise it is the first object returned.
    ''' </summary>
    Public Function GetVertAptAssoc_PropertyType(Id As Integer) As WC_VertAptAssoc_PropertyType
        Dim Ids As New List(Of Integer)
        Ids.Add(Id)
        Dim objCollection As List(Of WC_VertAptAssoc_PropertyType) = GetVertAptAssoc_PropertyTypeList(Ids)
        If objCollection.Count = 0 Then
            Return Nothing
        Else
            Return objCollection(0)
        End If
    End Function

    ''' <summary>
    ''' After each row is mapped, SetCurrentObjectValuesAsObjectOriginalPropertyValues runs, so
    ''' whatever it records comes from the loaded values and not from a new object's defaults.
    ''' </summary>
    Public Function GetVertAptAssoc_PropertyTypeList() As List(Of WC_VertAptAssoc_PropertyType)
        Dim objCollection As New List(Of WC_VertAptAssoc_PropertyType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim Query As String = "Select * From VertAptAssoc_PropertyType"
            DataAccessLayer.OpenDataReader(Query, CommandType.Text, Nothing)
            Do While DataAccessLayer.DataReader.Read()
                Dim obj As New WC_VertAptAssoc_PropertyType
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

    Public Function GetVertAptAssoc_PropertyTypeList(Ids As List(Of Integer)) As List(Of WC_VertAptAssoc_PropertyType)
        Dim objCollection As New List(Of WC_VertAptAssoc_PropertyType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' With no Ids no SQL is sent, so an empty input gives an empty list and
            ' GetVertAptAssoc_PropertyType returns Nothing.
            If Ids.Count > 0 Then
                ' The Ids are joined into the IN clause by
                ' WC_ListHelper.ConvertListToCommaSeperatedString.
                Dim Query As String = "Select * From VertAptAssoc_PropertyType Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                DataAccessLayer.OpenDataReader(Query, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_VertAptAssoc_PropertyType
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
    ''' Columns are looked up by name, not by position, and each is skipped if the reader lacks it.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_VertAptAssoc_PropertyType)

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
