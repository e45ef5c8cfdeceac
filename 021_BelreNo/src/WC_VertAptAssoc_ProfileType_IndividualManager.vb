' Saves and loads rows of the VertAptAssoc_ProfileType_Individual table, keyed by ID and carrying
' ProfileID, NickName and DateEnteredIndustry, for WC_VertAptAssoc_ProfileType_Individual objects.
' Insert, Update and Delete each build one SQL statement and run it through a WC_Data instance,
' inside the manager's TransactionConnection and TransactionObject when those are set. Save opens
' a connection, stores it and its transaction in those fields, sends each object to the matching
' write method by its ObjectCollectionState, commits, and only then marks the objects Unchanged.
' The lookups by ID and by ProfileId return a single object and fall back to a new empty one when
' nothing matches. The list lookup returns every matching row, and all readers fill objects
' through MapDataReaderToObject.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_VertAptAssoc_ProfileType_IndividualManager
    Inherits WC_DataManagerBase

#Region "Insert / Update Data Methods"
#Region "Insert"
    Public Sub Insert(obj As WC_VertAptAssoc_ProfileType_Individual)
        Try
            ' ID is not in the column list because its value comes back from ExecuteInsertCommand
            ' into obj.ID. ProfileID is written as a bare number through ToString, NickName goes
            ' through GetStringSQLValue with length argument 100, and the date goes through
            ' GetDateSQLValue.
            Dim SQL As String = "Insert Into VertAptAssoc_ProfileType_Individual(ProfileID, NickName, DateEnteredIndustry)" & _
                "VALUES(" & _
                obj.ProfileID.ToString & ", " & _
                WC_Data.GetStringSQLValue(obj.NickName, 100) & ", " & _
                WC_Data.GetDateSQLValue(obj.DateEnteredIndustry) & _
            ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' When Save has set TransactionConnection, the insert joins Save's transaction and is
            ' rolled back with the rest if a later statement fails. A direct call outside Save
            ' passes Nothing for both.
            If Not Me.TransactionConnection Is Nothing Then
                obj.ID = DataAccessLayer.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.ID = DataAccessLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Update"
    Public Sub Update(obj As WC_VertAptAssoc_ProfileType_Individual)
        Try
            ' ProfileID is rewritten along with the other columns, so changing an object's
            ' ProfileID before Save reassigns that row to the new profile. The row is chosen only
            ' by obj.ID.
            Dim SQL As String = "Update VertAptAssoc_ProfileType_Individual Set ProfileID = " & obj.ProfileID.ToString & ", NickName = " & WC_Data.GetStringSQLValue(obj.NickName, 100) & ", DateEnteredIndustry = " & WC_Data.GetDateSQLValue(obj.DateEnteredIndustry) & " Where ID = " & obj.ID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Delete"
    Public Sub Delete(obj As WC_VertAptAssoc_ProfileType_Individual)
        Try
            ' Only obj.ID selects the row, and the other properties are ignored.
            Dim SQL As String = "Delete From VertAptAssoc_ProfileType_Individual Where ID = " & obj.ID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Save"
    Public Sub Save(objCollection As List(Of WC_VertAptAssoc_ProfileType_Individual))
        'DO NOT INVOKE OTHER MANAGERS WITHIN THIS TRANSACTION AS IT WILL BREAK THE TRANSACTION...THIS MUST BE USED ALONE

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        ' The connection is opened first because BeginTransaction needs an open connection.
        Dim Transaction As SqlTransaction = DataAccessLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
        Try
            'SET THIS MANAGERS TRANSACTION CONNECTION & OBJECT
            Me.TransactionConnection = DataAccessLayer.Connection
            ' Insert, Update and Delete check these fields, which is how every statement in the
            ' loop ends up in this single transaction.
            Me.TransactionObject = Transaction

            For Each obj In objCollection
                ' An ID of 0 forces Added whatever the previous state was, so an unsaved object
                ' marked Modified or Removed is inserted.
                If obj.ID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' States with no Case here, such as Unchanged, are passed over without touching
                ' the database.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next
            'COMMIT TRANSACTION
            Transaction.Commit()

            'IF WE RECEIVE NO ERRORS SET UNCHANGED STATE
            For Each obj In objCollection
                ' This is reached only after Commit. On failure the catch rolls back, and the
                ' objects keep the states they had when Save reached them.
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            'ROLLBACK TRANSACTION IN EVENT OF ERROR
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' This runs on both the commit and the rollback path, releasing the access layer
            ' either way.
            DataAccessLayer.Dispose()
        End Try
    End Sub
#End Region
#End Region

#Region "Fetch Data Methods"
    ''' <summary>
    ''' For an Id of 0 or below, no query runs, and the caller gets a new empty object rather than
    ''' Nothing. A positive Id with no matching row gives the same result.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_Individual(Id As Integer) As WC_VertAptAssoc_ProfileType_Individual
        Dim obj As New WC_VertAptAssoc_ProfileType_Individual
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If Id > 0 Then
                Dim SQL As String = "Select * From VertAptAssoc_ProfileType_Individual Where ID = " & Id
                DataAccessLayer.OpenDataReader(SQL, CommandType.Text, Nothing)
                ' A new object is built per row and assigned to obj, so if several rows came back,
                ' the last one read is the one returned.
                While DataAccessLayer.DataReader.Read
                    Dim tmpObj As New WC_VertAptAssoc_ProfileType_Individual
                    MapDataReaderToObject(DataAccessLayer.DataReader, tmpObj)
                    tmpObj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    obj = tmpObj
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return obj
    End Function
    ''' <summary>
    ''' Same pattern as the lookup by ID, but it filters on ProfileId. A non-positive ProfileId or
    ''' no match returns a new empty object.
    ''' </summary>
    Public Function GetVertAptAssoc_ProfileType_IndividualByProfileId(ProfileId As Integer) As WC_VertAptAssoc_ProfileType_Individual
        Dim obj As New WC_VertAptAssoc_ProfileType_Individual
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If ProfileId > 0 Then
                Dim SQL As String = "Select * From VertAptAssoc_ProfileType_Individual Where ProfileId = " & ProfileId
                DataAccessLayer.OpenDataReader(SQL, CommandType.Text, Nothing)
                ' ProfileId can match more than one row. Only the last row read is kept, and with
                ' no ORDER BY the order of the rows is whatever the database returns.
                While DataAccessLayer.DataReader.Read
                    Dim tmpObj As New WC_VertAptAssoc_ProfileType_Individual
                    MapDataReaderToObject(DataAccessLayer.DataReader, tmpObj)
                    tmpObj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    obj = tmpObj
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return obj
    End Function

    Public Function GetVertAptAssoc_ProfileType_IndividualList(IDs As List(Of Integer)) As List(Of WC_VertAptAssoc_ProfileType_Individual)
        Dim Collection As New List(Of WC_VertAptAssoc_ProfileType_Individual)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty IDs list skips the query, because "in ()" is not valid SQL, and the method
            ' returns an empty list.
            If IDs.Count > 0 Then
                Dim SQL As String = "Select * From VertAptAssoc_ProfileType_Individual Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DataAccessLayer.OpenDataReader(SQL, CommandType.Text, Nothing)
                While DataAccessLayer.DataReader.Read
                    Dim obj As New WC_VertAptAssoc_ProfileType_Individual
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    ' Each loaded object records its mapped values as its original values before
                    ' it is added to the list.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return Collection
    End Function
#End Region

#Region "Generic Helper Methods"
    ''' <summary>
    ''' Every property is assigned only if the reader has that column, so a narrower SELECT leaves
    ''' the missing properties untouched. ID and ProfileID are cast to Integer, NickName to String
    ''' and DateEnteredIndustry to DateTime.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_VertAptAssoc_ProfileType_Individual)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("NickName", DataReader) = True Then obj.NickName = CType(WC_Data.GetDataReaderItemValue("NickName", DataReader), String)
        If WC_Data.DataReaderHasColumn("DateEnteredIndustry", DataReader) = True Then obj.DateEnteredIndustry = CType(WC_Data.GetDataReaderItemValue("DateEnteredIndustry", DataReader), DateTime)
    End Sub
#End Region
End Class
