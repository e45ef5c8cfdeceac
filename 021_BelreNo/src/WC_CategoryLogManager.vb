''' <summary>
''' Stores category log records in the CategoryLog table and reads them back. Insert, Update and
''' Delete each build a SQL statement by joining the object's values, formatted through the WC_Data
''' helpers. They run that statement either on the caller's connection and transaction or with
''' neither. Save calls these three for a list inside one ReadUncommitted transaction, choosing the
''' call from each object's collection state. GetCategoryLogList and the shared
''' MapDataReaderToObject turn selected rows back into objects.
''' </summary>
Public Class WC_CategoryLogManager

#Region " Class "
    Public Sub New()
    End Sub
#End Region

#Region " CRUD "
    ''' <summary>
    ''' Writes one new row and puts the value returned by ExecuteInsertCommand into obj.ID, so the
    ''' object holds the key that Update and Delete later filter on.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_CategoryLog, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Numbers go in through ToString, and dates, booleans and text go through the WC_Data
            ' formatters. The column list and the VALUES list must stay in the same order.
            Dim SQLInsertCommand As String = "Insert Into " & _
                                                "CategoryLog(CategoryID, " & _
                                                           "SubCategoryID, " & _
                                                           "DisplayDate, " & _
                                                           "TotalListed, " & _
                                                           "MembersOnly, " & _
                                                           "Source)" & _
                                            "VALUES(" & obj.CategoryID.ToString & ", " & _
                                                    obj.SubCategoryID.ToString & ", " & _
                                                    WC_Data.GetDateSQLValue(obj.DisplayDate) & ", " & _
                                                    obj.TotalListed.ToString & ", " & _
                                                    WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.Source) & ")"
            Dim db As New WC_Data("")
            ' Only the connection is tested. When one is given, the transaction is passed on as it
            ' is; otherwise both arguments are Nothing.
            If TransactionConnection IsNot Nothing Then
                obj.ID = db.ExecuteInsertCommand(SQLInsertCommand, TransactionConnection, TransactionObject)
            Else
                obj.ID = db.ExecuteInsertCommand(SQLInsertCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every data column of the row keyed by obj.ID, so a property left unset on obj
    ''' overwrites the stored value with whatever obj currently holds.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_CategoryLog, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SQLUpdateCommand As String = "Update " & _
                                                "CategoryLog " & _
                                             "Set CategoryID = " & obj.CategoryID.ToString & ", " & _
                                                 "SubCategoryID = " & obj.SubCategoryID.ToString & ", " & _
                                                 "DisplayDate = " & WC_Data.GetDateSQLValue(obj.DisplayDate) & ", " & _
                                                 "TotalListed = " & obj.TotalListed.ToString & ", " & _
                                                 "MembersOnly = " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                                                 "Source = " & WC_Data.GetStringSQLValue(obj.Source) & _
                                            " Where " & _
                                                "ID = " & obj.ID.ToString

            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(SQLUpdateCommand, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(SQLUpdateCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.ID is read, and the object itself is not changed.
    ''' </summary>
    Public Sub Delete(ByVal obj As TeltaTia.WC_CategoryLog, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SQLDeleteCommand As String = "Delete From CategoryLog Where ID = " & obj.ID.ToString
            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(SQLDeleteCommand, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(SQLDeleteCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Applies the pending changes of the whole list in one transaction, so a batch of inserts,
    ''' updates and deletes is committed together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of TeltaTia.WC_CategoryLog))
        Dim db As New WC_Data("")
        ' Opened before BeginTransaction, which needs an open connection; Insert, Update and
        ' Delete then reuse this connection.
        db.Connection.Open()
        Dim SQLTransaction As SqlClient.SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As TeltaTia.WC_CategoryLog In objCollection
                ' A zero ID overrides the state already set. For example, a new log with ID 0
                ' marked Removed becomes an Insert and receives an ID.
                If obj.ID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Unchanged objects match no case and are skipped.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, SQLTransaction)
                End Select
            Next
            ' States are reset only after Commit returns; if a statement or the commit throws,
            ' objects keep the states they had during the loop.
            SQLTransaction.Commit()
            ' Removed objects also become Unchanged and stay in the list.
            For Each obj As TeltaTia.WC_CategoryLog In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
            ' Returning inside Try still runs Finally, so the connection is disposed on success
            ' too.
            Return
        Catch ex As Exception
            ' Any failure in the loop or the commit is passed, with its exception, to
            ' RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(SQLTransaction, ex)
        Finally
            db.Dispose()
        End Try
    End Sub
#End Region

#Region " Get By "

    ''' <summary>
    ''' Fetches all requested rows with one IN query; IDs that match no row are simply absent from
    ''' the result.
    ''' </summary>
    Public Function GetCategoryLogList(ByVal IDs As List(Of Integer)) As List(Of TeltaTia.WC_CategoryLog)
        Dim List As List(Of TeltaTia.WC_CategoryLog) = New List(Of TeltaTia.WC_CategoryLog)
        Dim db As New WC_Data("")
        Try
            Dim SQLselectCommand As String = "Select * From CategoryLog Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

            db.OpenDataReader(SQLselectCommand, CommandType.Text, Nothing)
            While db.DataReader.Read
                Dim ObjectFromDB As New TeltaTia.WC_CategoryLog
                MapDataReaderToObject(db.DataReader(), ObjectFromDB)
                ' Runs only after every column has been mapped, so what it records reflects the
                ' row as read.
                ObjectFromDB.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                List.Add(ObjectFromDB)
            End While
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return List
    End Function

#End Region

#Region " Helper Functions "

    ''' <summary>
    ''' Each property is set only when the reader has a column of that name, so a narrower query
    ''' leaves the other properties as they were.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As TeltaTia.WC_CategoryLog)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryID = WC_Data.GetDataReaderItemValue("CategoryID", DataReader)
        If WC_Data.DataReaderHasColumn("SubCategoryID", DataReader) = True Then obj.SubCategoryID = WC_Data.GetDataReaderItemValue("SubCategoryID", DataReader)
        If WC_Data.DataReaderHasColumn("DisplayDate", DataReader) = True Then obj.DisplayDate = WC_Data.GetDataReaderItemValue("DisplayDate", DataReader)
        If WC_Data.DataReaderHasColumn("TotalListed", DataReader) = True Then obj.TotalListed = WC_Data.GetDataReaderItemValue("TotalListed", DataReader)
        If WC_Data.DataReaderHasColumn("MembersOnly", DataReader) = True Then obj.MembersOnly = WC_Data.GetDataReaderItemValue("MembersOnly", DataReader)
        If WC_Data.DataReaderHasColumn("Source", DataReader) = True Then obj.Source = WC_Data.GetDataReaderItemValue("Source", DataReader)
    End Sub

#End Region

End Class
