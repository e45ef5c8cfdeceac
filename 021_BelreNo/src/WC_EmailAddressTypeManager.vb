' Persists and loads email address type records, building each SQL statement as text with the
' values concatenated in. Insert, Update and Delete each create their own data layer and join a
' shared transaction only when TransactionConnection is set. Save sets that transaction, sends
' each item to one of those three methods by its collection state, and commits once. The two list
' readers run a SELECT, fill new objects through MapDataReaderToObject, and snapshot the loaded
' values on each object.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Web

Public Class WC_EmailAddressTypeManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Returns the new identity from ExecuteInsertCommand and also writes it back onto obj, so the
    ''' caller's object carries its key after the insert.
    ''' </summary>
    Public Function Insert(obj As WC_EmailAddressType) As Integer
        Try
            ' Name is passed with 150 and Description with 254; the SQL text takes whatever
            ' GetStringSQLValue returns for each.
            Dim strSQL As String = "Insert Into EmailAddressType(Name, Description)" & _
                "VALUES(" & _
                    WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
                    WC_Data.GetStringSQLValue(obj.Description, 254) & ")"
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' TransactionConnection is set only while Save runs a batch; outside it the command
            ' gets Nothing for both connection and transaction.
            If TransactionConnection IsNot Nothing Then
                obj.EmailAddressTypeID = DataAccessLayer.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.EmailAddressTypeID = DataAccessLayer.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return obj.EmailAddressTypeID
    End Function

    Public Sub Update(obj As WC_EmailAddressType)
        Try
            ' The row is matched by EmailAddressTypeID, so an object whose ID is 0 updates no row;
            ' Save avoids this by treating ID 0 as Added.
            Dim strSQL As String = "Update EmailAddressType Set " & _
                "Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
                "Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) & _
                " Where EmailAddressTypeID = " & obj.EmailAddressTypeID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(obj As WC_EmailAddressType)
        Try
            ' As with Update, the row is found only by EmailAddressTypeID.
            Dim strSQL As String = "Delete From EmailAddressType Where EmailAddressTypeID = " & obj.EmailAddressTypeID.ToString
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs every change in objCollection inside one ReadUncommitted transaction on a connection
    ''' opened here.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_EmailAddressType))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        Dim dataAccessTransaction As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' Storing the connection and transaction on the manager makes Insert, Update and
            ' Delete join this transaction instead of running on their own.
            TransactionConnection = DataAccessLayer.Connection
            TransactionObject = dataAccessTransaction

            For Each obj As WC_EmailAddressType In objCollection
                ' An ID of 0 means the row was never stored, so it is inserted whatever state it
                ' had; for example, a Modified item with ID 0 becomes Added.
                If obj.EmailAddressTypeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Items in any other state, such as Unchanged, are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Call Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Call Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Call Delete(obj)
                End Select
            Next

            dataAccessTransaction.Commit()

            ' States are reset only after Commit succeeds, so on failure each item keeps the state
            ' that shows what still needs saving.
            For Each obj As WC_EmailAddressType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any failure in the loop or in the commit passes the transaction and the exception to
            ' RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(dataAccessTransaction, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
    End Sub

    Public Function GetEmailAddressTypeList() As List(Of WC_EmailAddressType)
        Dim objList As New List(Of WC_EmailAddressType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' Select * returns every column, but MapDataReaderToObject copies only the three it
            ' knows.
            Dim strSQL As String = "Select * From EmailAddressType"
            DataAccessLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While DataAccessLayer.DataReader.Read = True
                Dim obj As New WC_EmailAddressType
                Call MapDataReaderToObject(DataReader:=DataAccessLayer.DataReader, obj:=obj)
                ' Called after mapping, so the values recorded as original match what was read
                ' from the database.
                Call obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objList.Add(obj)
            Loop
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function

    Public Function GetEmailAddressTypeList(ByVal Ids As List(Of Integer)) As List(Of WC_EmailAddressType)
        Dim objList As New List(Of WC_EmailAddressType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty Ids list returns an empty result without querying, which also keeps an
            ' empty IN () out of the SQL.
            If Ids.Count > 0 Then
                ' The IDs are joined into a comma-separated string and used as the IN list.
                Dim strSQL As String = "Select * From EmailAddressType Where EmailAddressTypeId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                DataAccessLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read = True
                    Dim obj As New WC_EmailAddressType
                    Call MapDataReaderToObject(DataReader:=DataAccessLayer.DataReader, obj:=obj)
                    Call obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Each column is copied only if the reader has it, so a query that returns fewer columns
    ''' leaves the other properties unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_EmailAddressType)
        If WC_Data.DataReaderHasColumn("EmailAddressTypeID", DataReader) = True Then
            obj.EmailAddressTypeID = CInt(WC_Data.GetDataReaderItemValue("EmailAddressTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = CStr(WC_Data.GetDataReaderItemValue("Name", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then
            obj.Description = CStr(WC_Data.GetDataReaderItemValue("Description", DataReader))
        End If
    End Sub
End Class
