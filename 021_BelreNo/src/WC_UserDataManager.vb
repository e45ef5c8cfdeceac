' Reads and writes rows of the UserData table for WC_UserData objects. Each method builds SQL text
' with WC_Data's value helpers and runs it through a short-lived WC_Data instance. Insert, Update
' and Delete either run alone or join a connection and transaction the caller passes in. Save
' opens one connection and one transaction, routes each object to one of those three by its
' collection state, commits, and then marks every object Unchanged. The list readers fill objects
' through MapDataReaderToObject, and a separate query returns per-user login counts from session
' rows as a DataTable.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_UserDataManager

#Region "Create/Update/Delete"
    ''' <summary>
    ''' Runs inside the caller's transaction when TransactionConnection is given, so the row commits
    ''' or rolls back with the caller's other work; otherwise ExecuteInsertCommand runs the
    ''' statement on its own. The identity value it returns is written back to obj.UserDataID.
    ''' </summary>
    Public Sub Insert(obj As WC_UserData, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        ' Replaces any DateCreated the caller set with the current local time as text;
        ' GetDateSQLValueWithTime then turns that text into the SQL value.
        obj.DateCreated = Date.Now.ToString
        Try
            ' The VALUES list must stay in the same order as the column list.
            ' DaysUntilAbsoluteUpdate is appended through ToString without quoting, and each
            ' string column passes its own numeric argument to GetStringSQLValue.
            Dim Query As String = "Insert Into UserData(ComputerName, ComputerUsername, DateCreated, WCVersionCurrent, WCVersionNew, DaysUntilAbsoluteUpdate, SelectedUpdateNow, SelectedUpdateLater, ReceivedMustUpdateNotice)" &
                "VALUES(" & WC_Data.GetStringSQLValue(obj.ComputerName, 250) & ", " & WC_Data.GetStringSQLValue(obj.ComputerUsername, 150) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetStringSQLValue(obj.WCVersionCurrent, 50) & ", " & WC_Data.GetStringSQLValue(obj.WCVersionNew, 50) & ", " & obj.DaysUntilAbsoluteUpdate.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateNow) & ", " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateLater) & ", " & WC_Data.GetBooleanSQLValue(obj.ReceivedMustUpdateNotice) & ")"

            Dim DM As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                'Execute query and get the identity value
                obj.UserDataID = DM.ExecuteInsertCommand(Query, TransactionConnection, TransactionObject)
            Else
                'Execute query and get identity value
                obj.UserDataID = DM.ExecuteInsertCommand(Query)
            End If
            DM.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same insert as above, but run against the given connection string with no transaction.
    ''' </summary>
    Public Sub Insert(obj As WC_UserData, ConnectionString As String)
        obj.DateCreated = Date.Now.ToString
        Try
            Dim Query As String = "Insert Into UserData(ComputerName, ComputerUsername, DateCreated, WCVersionCurrent, WCVersionNew, DaysUntilAbsoluteUpdate, SelectedUpdateNow, SelectedUpdateLater, ReceivedMustUpdateNotice)" &
                "VALUES(" & WC_Data.GetStringSQLValue(obj.ComputerName, 250) & ", " & WC_Data.GetStringSQLValue(obj.ComputerUsername, 150) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetStringSQLValue(obj.WCVersionCurrent, 50) & ", " & WC_Data.GetStringSQLValue(obj.WCVersionNew, 50) & ", " & obj.DaysUntilAbsoluteUpdate.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateNow) & ", " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateLater) & ", " & WC_Data.GetBooleanSQLValue(obj.ReceivedMustUpdateNotice) & ")"

            Dim DM As New WC_Data(ConnectionString)
            'Execute query and get identity value
            obj.UserDataID = DM.ExecuteInsertCommand(Query)
            DM.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column, including DateCreated as it currently stands on the object, for the
    ''' row whose UserDataID matches; if no row has that ID, nothing changes.
    ''' </summary>
    Public Sub Update(obj As WC_UserData, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim Query As String = "Update UserData Set ComputerName = " & WC_Data.GetStringSQLValue(obj.ComputerName, 250) & ", ComputerUsername = " & WC_Data.GetStringSQLValue(obj.ComputerUsername, 150) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", WCVersionCurrent = " & WC_Data.GetStringSQLValue(obj.WCVersionCurrent, 50) & ", WCVersionNew = " & WC_Data.GetStringSQLValue(obj.WCVersionNew, 50) & ", DaysUntilAbsoluteUpdate = " & obj.DaysUntilAbsoluteUpdate.ToString & ", SelectedUpdateNow = " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateNow) & ", SelectedUpdateLater = " & WC_Data.GetBooleanSQLValue(obj.SelectedUpdateLater) & ", ReceivedMustUpdateNotice = " & WC_Data.GetBooleanSQLValue(obj.ReceivedMustUpdateNotice) & " Where UserDataID = " & obj.UserDataID.ToString

            Dim DM As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                'Execute query
                DM.ExecuteUpdateCommand(Query, TransactionConnection, TransactionObject)
            Else
                'Execute query
                DM.ExecuteUpdateCommand(Query)
            End If

            DM.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes the row by UserDataID alone; the other properties of obj play no part.
    ''' </summary>
    Public Sub Delete(obj As WC_UserData, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim Query As String = "Delete From UserData Where UserDataID = " & obj.UserDataID.ToString

            Dim DM As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                'Execute query
                DM.ExecuteDeleteCommand(Query, TransactionConnection, TransactionObject)
            Else
                'Execute query
                DM.ExecuteDeleteCommand(Query)
            End If

            DM.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Every object in the list is written on one connection under one transaction, so either all
    ''' changes commit or the rollback path runs.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_UserData), Optional ConnectionString As String = "")
        Dim DM As WC_Data
        If ConnectionString <> "" Then
            DM = New WC_Data(ConnectionString)
        Else
            DM = New WC_Data("")
        End If

        ' The connection is opened here because BeginTransaction needs an open connection; Insert,
        ' Update and Delete then receive this connection and Tran.
        DM.Connection.Open()

        Dim Tran As SqlTransaction = DM.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj In objCollection
                ' An ID equal to Nothing, which is the type's default value such as 0 for a
                ' number, is treated as never inserted. Such an object is forced to Added, so a
                ' new object with ID 0 that is marked Removed is inserted, not deleted.
                If obj.UserDataID = Nothing Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any other state, such as Unchanged, are passed over without a query.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DM.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DM.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DM.Connection, Tran)
                End Select
            Next
            ' States are reset only after a successful commit, so on failure each object keeps the
            ' state that selected its query.
            Tran.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception goes to WC_SQLTransaction.RollBackTransaction together with the open
            ' transaction.
            WC_SQLTransaction.RollBackTransaction(Tran, ex)
        Finally
            ' Disposes the connection on both the commit path and the rollback path.
            DM.Dispose()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns an empty list without sending any query when UserDataIDs is empty; otherwise
    ''' WC_ListHelper joins the IDs into the IN (...) list.
    ''' </summary>
    Public Function GetUserDataList(UserDataIDs As List(Of Integer)) As List(Of WC_UserData)
        Dim list As New List(Of WC_UserData)
        Dim DM As New WC_Data("")

        Try

            If UserDataIDs.Count > 0 Then
                Dim Query As String = "Select * From UserData Where UserDataID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(UserDataIDs, False) & ")"

                DM.OpenDataReader(Query, CommandType.Text)

                Do While DM.DataReader.Read
                    Dim obj As New WC_UserData
                    MapDataReaderToObject(DM.DataReader, obj)
                    ' Once every mapped column is on the object, its current values are recorded
                    ' as the original values.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    list.Add(obj)
                Loop

                DM.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DM.Dispose()
        End Try

        Return list
    End Function

    ''' <summary>
    ''' Rows must match all three values exactly. Here GetStringSQLValue is called without the
    ''' length argument the write methods pass.
    ''' </summary>
    Public Function GetUserDataList(ComputerName As String, ComputerUsername As String, NewWCVersion As String, Optional ConnectionString As String = "") As List(Of WC_UserData)
        Dim list As New List(Of WC_UserData)
        Dim DM As WC_Data
        If ConnectionString <> "" Then
            DM = New WC_Data(ConnectionString)
        Else
            DM = New WC_Data("")
        End If
        Try
            ' Uses the same equality filter for ComputerName, ComputerUsername and WCVersionNew. A
            ' connection string is used only when it is non-empty.
            Dim Query As String = "Select * From UserData Where ComputerName = " & WC_Data.GetStringSQLValue(ComputerName) & " And ComputerUsername = " & WC_Data.GetStringSQLValue(ComputerUsername) & " And WCVersionNew = " & WC_Data.GetStringSQLValue(NewWCVersion)

            DM.OpenDataReader(Query, CommandType.Text)

            Do While DM.DataReader.Read
                Dim obj As New WC_UserData
                MapDataReaderToObject(DM.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                list.Add(obj)
            Loop

            DM.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DM.Dispose()
        End Try

        Return list
    End Function
    ''' <summary>
    ''' Counts WC_Session rows per user for one computer whose StartDate falls after GETDATE() - 30,
    ''' which in SQL Server is thirty days before now. The left outer join keeps sessions whose
    ''' UserNum has no Users row; those groups come back with null UserName and FullName.
    ''' </summary>
    Public Function GetUsersLoggedIntoWCFromPCLast30Days(ComputerName As String, Optional ConnectionString As String = "") As DataTable
        Dim dt As New DataTable
        Dim DM As WC_Data
        If ConnectionString <> "" Then
            DM = New WC_Data(ConnectionString)
        Else
            DM = New WC_Data("")
        End If
        Try
            ' Quotes in ComputerName are doubled with Replace here, instead of going through
            ' GetStringSQLValue, so PC'1 becomes 'PC''1'.
            Dim query As String = "Select COUNT(WC_Session.SessionID) As LoginCount, Users.UserName, Users.FullName, WC_Session.UserNum, WC_Session.ComputerName From WC_Session Left Outer Join Users On WC_Session.UserNum = Users.UserNum Where WC_Session.ComputerName = '" & Replace(ComputerName, "'", "''") & "' And WC_Session.StartDate > GETDATE() - 30 Group By Users.UserName, Users.FullName, WC_Session.UserNum, WC_Session.ComputerName"
            Dim da = DM.GetDataAdapter(query)
            ' Fill runs the grouped select and adds one DataTable row per user group.
            da.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            DM.Dispose()
        End Try
        Return dt
    End Function

#Region "Data Mapping"
    ''' <summary>
    ''' Each property is set only when the reader carries that column, so a select with fewer
    ''' columns leaves the other properties at their existing values. GetDataReaderItemValue's
    ''' result is converted implicitly into each property's type.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, ByVal obj As WC_UserData)
        If WC_Data.DataReaderHasColumn("UserDataID", DataReader) = True Then
            obj.UserDataID = WC_Data.GetDataReaderItemValue("UserDataID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ComputerName", DataReader) = True Then
            obj.ComputerName = WC_Data.GetDataReaderItemValue("ComputerName", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ComputerUsername", DataReader) = True Then
            obj.ComputerUsername = WC_Data.GetDataReaderItemValue("ComputerUsername", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("WCVersionCurrent", DataReader) = True Then
            obj.WCVersionCurrent = WC_Data.GetDataReaderItemValue("WCVersionCurrent", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("WCVersionNew", DataReader) = True Then
            obj.WCVersionNew = WC_Data.GetDataReaderItemValue("WCVersionNew", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DaysUntilAbsoluteUpdate", DataReader) = True Then
            obj.DaysUntilAbsoluteUpdate = WC_Data.GetDataReaderItemValue("DaysUntilAbsoluteUpdate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SelectedUpdateNow", DataReader) = True Then
            obj.SelectedUpdateNow = WC_Data.GetDataReaderItemValue("SelectedUpdateNow", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SelectedUpdateLater", DataReader) = True Then
            obj.SelectedUpdateLater = WC_Data.GetDataReaderItemValue("SelectedUpdateLater", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ReceivedMustUpdateNotice", DataReader) = True Then
            obj.ReceivedMustUpdateNotice = WC_Data.GetDataReaderItemValue("ReceivedMustUpdateNotice", DataReader)
        End If
    End Sub
#End Region

End Class
