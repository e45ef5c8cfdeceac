' Persists TasksUserTime rows, each holding a TaskID, a Usernum, a date and hours, and loads them
' into either a DataTable or an ObservableCollection. Insert, Update and Delete each build one
' joined SQL statement and stamp the audit fields with the current time and the application
' username. Two Save overloads run those statements inside one connection and transaction. One is
' driven by each object's collection state, the other by each DataRow's RowState. The class also
' holds a table and a collection exposed through properties, and AddNewTasksUserTime with
' SetDefaultRowValues prepares new rows that Save later inserts.
Imports WelviNo
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient

Public Class WC_TasksUserTimeManager
  ''' <summary>
  ''' Starts as an empty table named TasksUserTime with no columns.
  ''' </summary>
  Private mobj_TasksUserTime As New DataTable("TasksUserTime")
  Private mcol_TasksUserTimeCollection As ObservableCollection(Of WC_TasksUserTime) = New ObservableCollection(Of WC_TasksUserTime)
  '*****************************************************************************************************************************
  'Insert the TasksUserTime into TasksUserTime table in Database...
  '*****************************************************************************************************************************
  Public Sub Insert(ByVal obj As WC_TasksUserTime, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    obj.DateCreated = DateTime.Now.ToString
    obj.DateChanged = DateTime.Now.ToString
    ' ChangedBy is taken from the running application's username on every insert and update,
    ' replacing whatever the caller set.
    obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

    Try
      ' HoursDate goes into the Date column through GetDateSQLValue, while the two audit stamps
      ' use GetDateSQLValueWithTime; TaskID, Usernum and Hours are appended unquoted in their
      ' ToString forms.
      strSQL = "Insert Into TasksUserTime(TaskID, Usernum, Date, Hours, Descr, DateCreated, DateChanged, ChangedBy)" &
                "VALUES(" & obj.TaskID.ToString & ", " &
                            obj.Usernum.ToString & ", " &
                            WC_Data.GetDateSQLValue(obj.HoursDate) & ", " &
                            obj.Hours.ToString & ", " &
                            WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                            WC_Data.GetStringSQLValue(obj.ChangedBy) & ")"


      DB = New WC_Data("")
      If Not TransactionConnection Is Nothing Then
        ' The value returned by ExecuteInsertCommand becomes obj.ID, which Save(DataTable) then
        ' copies back into the row.
        obj.ID = DB.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
      Else
        obj.ID = DB.ExecuteInsertCommand(strSQL, Nothing, Nothing)
      End If
      DB.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub
  '*****************************************************************************************************************************
  'Update TasksUserTime  in TasksUserTime table in Database...
  '*****************************************************************************************************************************
  Public Sub Update(ByVal obj As WC_TasksUserTime, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    ' DateCreated is written back unchanged from the object, so it must hold the stored value or
    ' the creation stamp changes.
    obj.DateChanged = DateTime.Now.ToString
    obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

    Try
      ' Every column is rewritten, and the row is found by its numeric ID.
      strSQL = "Update TasksUserTime Set " &
      "TaskID = " & obj.TaskID.ToString & ", " &
      "Usernum = " & obj.Usernum.ToString & ", " &
      "Date = " & WC_Data.GetDateSQLValue(obj.HoursDate) & ", " &
      "Hours = " & obj.Hours.ToString & ", " &
      "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
      "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
      "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
      "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) &
      " Where ID = " & obj.ID.ToString

      DB = New WC_Data("")
      If Not TransactionConnection Is Nothing Then
        DB.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
      Else
        DB.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
      End If
      DB.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub
  '*****************************************************************************************************************************
  'Delete TasksUserTime in TasksUserTime table in Database...
  '*****************************************************************************************************************************
  Public Sub Delete(ByVal obj As WC_TasksUserTime, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    Try
      ' Only obj.ID is used, so the other properties may be left unset.
      strSQL = "Delete From TasksUserTime " &
               "Where ID = " & obj.ID.ToString
      DB = New WC_Data("")
      If Not TransactionConnection Is Nothing Then
        DB.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
      Else
        DB.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
      End If
      DB.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub
  Public Sub Save(ByVal objCollection As ObservableCollection(Of WC_TasksUserTime))
    Dim oConnection As WC_Data

    oConnection = New WC_Data("")
    oConnection.Connection.Open()
    Dim oTransactionObject As SqlTransaction
    oTransactionObject = oConnection.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

    Try
      For Each item As WC_TasksUserTime In objCollection
        ' A zero ID forces an insert whatever state the item was marked with.
        If item.ID = 0 Then
          item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        End If
        ' Unchanged items match no case and are skipped. This overload leaves item states as they
        ' are after the commit.
        Select Case item.ObjectCollectionState
          Case WC_DataStructureBase.WC_ObjectCollectionState.Added
            Me.Insert(DirectCast(item, WC_TasksUserTime), oConnection.Connection, oTransactionObject)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Me.Update(DirectCast(item, WC_TasksUserTime), oConnection.Connection, oTransactionObject)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
            Me.Delete(DirectCast(item, WC_TasksUserTime), oConnection.Connection, oTransactionObject)
        End Select
      Next

      'Everything was good so commit the data base transaction.
      oTransactionObject.Commit()

    Catch ex As Exception
      'there was an error so do a RollBack to the database data
      'and "ReThrow" the original error
      WC_SQLTransaction.RollBackTransaction(oTransactionObject, ex)

    Finally
      oConnection.Dispose()
    End Try

  End Sub
  Public Sub Save(ByVal Table As DataTable)
    Dim oConnection As WC_Data

    oConnection = New WC_Data("")
    oConnection.Connection.Open()
    Dim oTransactionObject As SqlTransaction
    oTransactionObject = oConnection.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

    Try
      Dim obj As WC_TasksUserTime
      ' For an Unchanged row, obj stays empty and matches no case below, so the row causes no
      ' statement.
      For Each row As DataRow In Table.Rows
        obj = New WC_TasksUserTime()
        If row.RowState <> DataRowState.Unchanged Then
          If row.RowState = DataRowState.Deleted Then
            ' The current values of a deleted row cannot be read, so its ID comes from the
            ' Original version; the ID is all that a delete needs.
            obj.ID = CType(row("ID", DataRowVersion.Original), Integer)
          Else
            ' Every column is cast directly, so a NULL in any of them makes the cast throw and
            ' rolls back the whole save.
            obj.ID = CType(row("ID"), Integer)
            obj.TaskID = CType(row("TaskID"), Integer)
            obj.Usernum = CType(row("Usernum"), Integer)
            obj.HoursDate = CType(row("Date"), Date)
            obj.Hours = CType(row("Hours"), Double)
            obj.Descr = CType(row("Descr"), String)
            obj.DateCreated = CType(row("DateCreated"), Date)
            obj.DateChanged = CType(row("DateChanged"), Date)
            obj.ChangedBy = CType(row("ChangedBy"), String)
          End If
        End If
        Select Case row.RowState
          Case DataRowState.Added
            Me.Insert(obj, oConnection.Connection, oTransactionObject)
            ' The new ID is written back into the row, replacing the 0 set by SetDefaultRowValues,
            ' so later updates and deletes of this row find it.
            row("ID") = obj.ID
          Case DataRowState.Modified
            Me.Update(obj, oConnection.Connection, oTransactionObject)
          Case DataRowState.Deleted
            Me.Delete(obj, oConnection.Connection, oTransactionObject)
        End Select
      Next

      'Everything was good so commit the data base transaction.
      oTransactionObject.Commit()

    Catch ex As Exception
      'there was an error so do a RollBack to the database data
      'and "ReThrow" the original error
      WC_SQLTransaction.RollBackTransaction(oTransactionObject, ex)

    Finally
      oConnection.Dispose()
    End Try

  End Sub
  Public Property TasksUserTimeTable() As DataTable
    Get
      Return mobj_TasksUserTime
    End Get
    Set(ByVal value As DataTable)
      mobj_TasksUserTime = value
    End Set
  End Property
  Public ReadOnly Property TasksUserTimeView() As DataView
    Get
      ' Returns the DefaultView of whichever table the field holds at the time of the call, so
      ' replacing the table through TasksUserTimeTable also changes the view returned afterwards.
      Return mobj_TasksUserTime.DefaultView
    End Get
  End Property
  Public Property TasksUserTimeCollection() As ObservableCollection(Of WC_TasksUserTime)
    Get
      Return mcol_TasksUserTimeCollection
    End Get
    Set(ByVal value As ObservableCollection(Of WC_TasksUserTime))
      mcol_TasksUserTimeCollection = value
    End Set
  End Property
  Public Sub FillTasksUserTime(ByVal Table As DataTable)
    Dim strSQL As String
    Dim DB As WC_Data

    DB = New WC_Data("")
    Try
      strSQL = "Select * From TasksUserTime"

      ' The selected rows are added to the caller's table; the table is not cleared first.
      DB.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Table)
    Catch ex As Exception
      Throw ex
    Finally
      DB.Dispose()
    End Try
  End Sub
  Public Sub FillTasksUserTime_Async(ByVal Table As DataTable)
    Dim strSQL As String
    Dim DB As WC_Data

    DB = New WC_Data("")
    Try
      strSQL = "Select * From TasksUserTime"

      ' Hands the table to FillDataTableAsync with the same query that FillTasksUserTime uses.
      DB.FillDataTableAsync(Table, strSQL, True)
    Catch ex As Exception
      Throw ex
    Finally
      DB.Dispose()
    End Try
  End Sub
  Public Sub FillTasksUserTimeCollection(ByVal Collection As ObservableCollection(Of WC_TasksUserTime))
    Dim strSQL As String
    Dim DB As WC_Data

    Dim obj As WC_TasksUserTime
    DB = New WC_Data("")
    Try
      strSQL = "Select * From TasksUserTime"

      DB.OpenDataReader(strSQL, CommandType.Text, Nothing)
      Do While DB.DataReader.Read()
        obj = New WC_TasksUserTime()

        ' Each column is cast directly from the reader, so all nine must exist and be non-NULL.
        ' Rows are appended to the caller's collection without clearing it, so calling this twice
        ' duplicates the entries.
        obj.ID = CType(DB.DataReader("ID"), Integer)
        obj.TaskID = CType(DB.DataReader("TaskID"), Integer)
        obj.Usernum = CType(DB.DataReader("Usernum"), Integer)
        obj.HoursDate = CType(DB.DataReader("Date"), Date)
        obj.Hours = CType(DB.DataReader("Hours"), Double)
        obj.Descr = CType(DB.DataReader("Descr"), String)
        obj.DateCreated = CType(DB.DataReader("DateCreated"), Date)
        obj.DateChanged = CType(DB.DataReader("DateChanged"), Date)
        obj.ChangedBy = CType(DB.DataReader("ChangedBy"), String)

        Collection.Add(obj)
      Loop
      DB.CloseDataReader()
    Catch ex As Exception
      Throw ex
    Finally
      DB.Dispose()
    End Try
  End Sub
  Public Sub AddNewTasksUserTime(ByVal Table As DataTable)
    Dim Row As DataRow

    ' An empty table is first filled from TasksUserTime so that the columns SetDefaultRowValues
    ' writes to are present; a table that already has rows is used as it is.
    If Table.Rows.Count = 0 Then
      Me.FillTasksUserTime(Table)
    End If

    ' The new row is added with RowState Added and ID 0, so Save(DataTable) inserts it. For
    ' example, when the table starts empty, the fill loads N existing rows and the table ends with
    ' N + 1.
    Row = Table.NewRow()
    Me.SetDefaultRowValues(Row)
    Table.Rows.Add(Row)
  End Sub
  Public Sub SetDefaultRowValues(ByVal Row As DataRow)
    ' ID 0 marks a row that is not yet in the database; TaskID and Usernum start at 0 and Date at
    ' 1/1/1900 until the caller sets them.
    Row("ID") = 0
    Row("TaskID") = 0
    Row("Usernum") = 0
    Row("Date") = #1/1/1900#
    Row("Hours") = 0
    Row("Descr") = ""
    ' The audit fields are prefilled here, but Insert stamps DateCreated, DateChanged and
    ' ChangedBy again when the row is saved.
    Row("DateCreated") = DateTime.Now.ToString
    Row("DateChanged") = DateTime.Now.ToString
    Row("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username

  End Sub
End Class
