' Reads and writes the RevenueGroup table, both as WC_RevenueGroup objects and as DataTable rows.
' Insert, Update and Delete each build one SQL statement from the object's fields and run it
' through a new WC_Data, joining the caller's connection and transaction when one is passed. Both
' Save overloads open one connection, start a read-uncommitted transaction and send each changed
' item to those methods. They commit only after every item succeeds and otherwise hand the
' exception to WC_SQLTransaction.RollBackTransaction. The fill methods load every row of the table
' into a DataTable or collection supplied by the caller.
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient

Public Class WC_RevenueGroupManager

    ''' <summary>
    ''' Starts empty and changes only through RevenueGroupTable; the fill methods take their target
    ''' as a parameter rather than using this field.
    ''' </summary>
    Private mobj_RevenueGroup As New DataTable("RevenueGroup")
    Private mcol_RevenueGroupCollection As New ObservableCollection(Of TeltaTia.WC_RevenueGroup)

    ''' <summary>
    ''' Stamps the audit fields on the object itself, so the caller sees the new user and times
    ''' after the call, then stores the value returned by ExecuteInsertCommand in RevenueGroupID.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_RevenueGroup, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' Converting Now to text and back drops the fraction of a second, so the stored times are
        ' whole seconds in the current culture's format.
        obj.DateCreated = CDate(DateTime.Now.ToString)
        obj.DateChanged = CDate(DateTime.Now.ToString)

        Try
            Dim Sql As String
            Sql = "Insert Into RevenueGroup(RevenueGroup, Descr, ChangedBy, DateCreated, DateChanged)VALUES(" & WC_Data.GetStringSQLValue(obj.RevenueGroup) & ", " & _
                WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ")"

            Dim mobj_WCData As New WC_Data("")
            ' With a caller's connection the statement runs inside that transaction; otherwise
            ' Nothing is passed for both and WC_Data runs it on its own.
            If TransactionConnection IsNot Nothing Then
                obj.RevenueGroupID = mobj_WCData.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.RevenueGroupID = mobj_WCData.ExecuteInsertCommand(Sql, Nothing, Nothing)
            End If
            mobj_WCData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every column from the object and matches the row by RevenueGroupID alone;
    ''' DateCreated is written back as given, and only ChangedBy and DateChanged are refreshed here.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_RevenueGroup, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        obj.DateChanged = CDate(DateTime.Now.ToString)

        Try
            Dim Sql As String
            Sql = "Update RevenueGroup Set RevenueGroup = " & WC_Data.GetStringSQLValue(obj.RevenueGroup) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where RevenueGroupID = " & obj.RevenueGroupID.ToString

            Dim mobj_WCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                mobj_WCData.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
            Else
                mobj_WCData.ExecuteUpdateCommand(Sql, Nothing, Nothing)
            End If
            mobj_WCData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only RevenueGroupID is used, so an object with nothing else set is enough.
    ''' </summary>
    Public Sub Delete(ByVal obj As TeltaTia.WC_RevenueGroup, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            Dim Sql As String
            Sql = "Delete From RevenueGroup Where RevenueGroupID = " & obj.RevenueGroupID.ToString

            Dim mobj_WCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                mobj_WCData.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
            Else
                mobj_WCData.ExecuteDeleteCommand(Sql, Nothing, Nothing)
            End If
            mobj_WCData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' All items share one connection and transaction, and Commit runs only after the loop, so an
    ''' exception on any item skips the commit and goes to RollBackTransaction while the earlier
    ''' items' work is still uncommitted.
    ''' </summary>
    Public Sub Save(ByVal objCollection As ObservableCollection(Of TeltaTia.WC_RevenueGroup))
        Dim mobj_WCData As New WC_Data("")
        mobj_WCData.Connection.Open()

        Dim mobj_SQLTransaction As SqlTransaction = mobj_WCData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Dim Obj As TeltaTia.WC_RevenueGroup
            For Each Obj In objCollection

                'Restore the state to NEW sometime the data can be deleted and this will be ignored because the state is set to DELETED but the ID is 0
                If Obj.RevenueGroupID = 0 Then
                    Obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Any state other than Added, Modified or Removed matches no case, so that item is
                ' skipped.
                Select Case Obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                End Select
            Next

            mobj_SQLTransaction.Commit()
        Catch ex As Exception
            ' Whether the exception goes on to the caller is up to RollBackTransaction; this
            ' method does not rethrow it itself.
            WC_SQLTransaction.RollBackTransaction(mobj_SQLTransaction, ex)
        Finally
            mobj_WCData.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Turns each changed row into a new WC_RevenueGroup and reuses Insert, Update and Delete under
    ''' one transaction, as the collection overload does; unchanged rows are passed over.
    ''' </summary>
    Public Sub Save(ByVal Table As DataTable)
        Dim mobj_WCData As New WC_Data("")
        mobj_WCData.Connection.Open()

        Dim mobj_SQLTransaction As SqlTransaction = mobj_WCData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Dim Row As DataRow
            For Each Row In Table.Rows
                Dim Obj As New TeltaTia.WC_RevenueGroup
                If Row.RowState <> DataRowState.Unchanged Then
                    If Row.RowState = DataRowState.Deleted Then
                        ' The current values of a deleted row can't be read, so the ID comes from
                        ' the Original version; that ID is all Delete needs.
                        Obj.RevenueGroupID = CInt(Row("RevenueGroupID", DataRowVersion.Original))
                    Else
                        Obj.RevenueGroupID = CInt(Row("RevenueGroupID"))
                        ' CStr and CDate throw on a DBNull in any of these columns, which sends
                        ' the whole batch down the rollback path.
                        Obj.RevenueGroup = CStr(Row("RevenueGroup"))
                        Obj.Descr = CStr(Row("Descr"))
                        Obj.ChangedBy = CStr(Row("ChangedBy"))
                        Obj.DateCreated = CDate(Row("DateCreated"))
                        Obj.DateChanged = CDate(Row("DateChanged"))
                    End If

                    Select Case Row.RowState
                        Case DataRowState.Added
                            Insert(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                            ' Copies the value that Insert stored on the object back into the row,
                            ' so the table holds the new ID.
                            Row("RevenueGroupID") = Obj.RevenueGroupID
                        Case DataRowState.Deleted
                            Delete(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                        Case DataRowState.Modified
                            Update(Obj, mobj_WCData.Connection, mobj_SQLTransaction)
                    End Select
                End If
            Next
            mobj_SQLTransaction.Commit()
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(mobj_SQLTransaction, ex)
        Finally
            mobj_WCData.Dispose()
        End Try
    End Sub

    Public Property RevenueGroupTable() As DataTable
        Get
            Return mobj_RevenueGroup
        End Get
        Set(ByVal value As DataTable)
            mobj_RevenueGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the DefaultView of whichever table is current, so after RevenueGroupTable is set the
    ''' view follows the new table.
    ''' </summary>
    Public ReadOnly Property RevenueGroupView() As DataView
        Get
            Return mobj_RevenueGroup.DefaultView
        End Get
    End Property

    Public Property RevenueGroupCollection() As ObservableCollection(Of TeltaTia.WC_RevenueGroup)
        Get
            Return mcol_RevenueGroupCollection
        End Get
        Set(ByVal value As ObservableCollection(Of TeltaTia.WC_RevenueGroup))
            mcol_RevenueGroupCollection = value
        End Set
    End Property

    Public Sub FillRevenueGroup(ByVal Table As DataTable)
        Dim mobj_WCData As New WC_Data("")
        Try
            Dim Sql As String
            Sql = "Select * From RevenueGroup"
            ' Loads every column of every row into the caller's table through the adapter that
            ' WC_Data returns.
            mobj_WCData.GetDataAdapter(Sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(Table)
        Catch ex As Exception
            Throw ex
        Finally
            mobj_WCData.Dispose()
        End Try
    End Sub
    Public Sub FillRevenueGroup_Async(ByVal Table As DataTable)
        Dim mobj_WCData As New WC_Data("")
        Try
            Dim Sql As String
            Sql = "Select * From RevenueGroup"
            mobj_WCData.FillDataTableAsync(Table, Sql, True)
        Catch ex As Exception
            Throw ex
        Finally
            mobj_WCData.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Appends one object per row to the given collection without clearing it first; a DBNull in
    ''' any column makes the CStr or CDate conversion throw.
    ''' </summary>
    Public Sub FillRevenueGroupCollection(ByVal Collection As ObservableCollection(Of TeltaTia.WC_RevenueGroup))
        Dim mobj_WCData As New WC_Data("")
        Try
            Dim Sql As String
            Sql = "Select * From RevenueGroup"
            mobj_WCData.OpenDataReader(Sql, CommandType.Text, Nothing)
            Do While mobj_WCData.DataReader.Read = True
                Dim NewObj As New TeltaTia.WC_RevenueGroup
                NewObj.RevenueGroupID = CInt(mobj_WCData.DataReader.Item("RevenueGroupID"))
                NewObj.RevenueGroup = CStr(mobj_WCData.DataReader.Item("RevenueGroup"))
                NewObj.Descr = CStr(mobj_WCData.DataReader.Item("Descr"))
                NewObj.ChangedBy = CStr(mobj_WCData.DataReader.Item("ChangedBy"))
                NewObj.DateCreated = CDate(mobj_WCData.DataReader.Item("DateCreated"))
                NewObj.DateChanged = CDate(mobj_WCData.DataReader.Item("DateChanged"))
                Collection.Add(NewObj)
            Loop
            mobj_WCData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            mobj_WCData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An ID of 0 is the marker that the collection Save treats as a new item, while
    ''' Save(DataTable) finds a new row through its Added state instead.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As DataRow)
        Row("RevenueGroupID") = 0
        Row("RevenueGroup") = ""
        Row("Descr") = ""
        Row("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
        Row("DateCreated") = DateTime.Now.ToString
        Row("DateChanged") = DateTime.Now.ToString

    End Sub

End Class
