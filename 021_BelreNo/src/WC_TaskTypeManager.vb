' Reads and writes rows of the TaskType table for WC_TaskType objects, and answers color lookups
' by task type name from a cached list. Insert, Update and Delete each build one SQL statement by
' joining values formatted by WC_Data helpers. Each runs that statement either on a connection and
' transaction the caller supplies or on its own. Save opens one connection and one transaction and
' sends each item to one of those three methods according to its collection state, and it commits
' only after all of them succeed. The read methods map each row through MapDataReaderToObject, and
' the two color methods share a list that GetTaskTypes loads once.
Imports WelviNo
Imports System.Data.SqlClient
Public Class WC_TaskTypeManager
  ''' <summary>
  ''' Cache used by the color lookups. It is Nothing until the first call to either color method
  ''' fills it from GetTaskTypes, and it is never reloaded for the life of this manager, so later
  ''' changes to the table are not seen through it.
  ''' </summary>
  Private mobj_TaskTypesListForGetColorLogic As List(Of WC_TaskType)

  Public Sub Insert(ByVal obj As WC_TaskType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    ' Both stamps are set on the object before the SQL is built, so the row and the object hold
    ' the same text; each one comes from its own read of the clock.
    obj.DateCreated = DateTime.Now.ToString
    obj.DateChanged = DateTime.Now.ToString

    Try
      ' Text values go through GetStringSQLValue and the flag through GetBooleanSQLValue, while
      ' CostCenterID is appended unquoted in its ToString form.
      strSQL = "Insert Into TaskType(Descr, DateCreated, DateChanged, FontColor, BackColor, CostCenterID, Inactive)" &
                "VALUES(" & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                            WC_Data.GetStringSQLValue(obj.FontColor) & ", " &
                            WC_Data.GetStringSQLValue(obj.BackColor) & ", " &
                            obj.CostCenterID.ToString & ", " &
                            WC_Data.GetBooleanSQLValue(obj.Inactive) & ")"

      DB = New WC_Data("")
      ' When the caller passes a connection, the insert joins the caller's transaction so it
      ' commits or rolls back with the other statements; otherwise Nothing is passed for both.
      If Not TransactionConnection Is Nothing Then
        ' The value returned by ExecuteInsertCommand becomes the object's TaskType key.
        obj.TaskType = DB.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
      Else
        obj.TaskType = DB.ExecuteInsertCommand(strSQL, Nothing, Nothing)
      End If
      DB.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub
  Public Sub Update(ByVal obj As WC_TaskType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    ' Only DateChanged is refreshed; DateCreated is written back from the object, so the object
    ' must still carry the value read from the table or the stored creation stamp is overwritten.
    obj.DateChanged = DateTime.Now.ToString

    Try
      ' Every column is rewritten, not just the changed ones, and the key is matched as a quoted
      ' string built from TaskType.ToString.
      strSQL = "Update TaskType Set " &
      "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
      "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
      "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
      "FontColor = " & WC_Data.GetStringSQLValue(obj.FontColor) & ", " &
      "BackColor = " & WC_Data.GetStringSQLValue(obj.BackColor) & ", " &
      "CostCenterID = " & obj.CostCenterID.ToString & ", " &
      "Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) &
      " Where TaskType = " & WC_Data.GetStringSQLValue(obj.TaskType.ToString)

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
  Public Sub Delete(ByVal obj As WC_TaskType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Dim strSQL As String
    Dim DB As WC_Data

    Try
      ' Only the TaskType key is taken from the object; its other properties play no part.
      strSQL = "Delete From TaskType " &
               "Where TaskType = " & WC_Data.GetStringSQLValue(obj.TaskType.ToString)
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


  Public Sub Save(ByVal objCollection As List(Of WC_TaskType))
    Dim oConnection As WC_Data
    oConnection = New WC_Data("")
    oConnection.Connection.Open()
    Dim oTransactionObject As SqlTransaction
    ' All statements in this save share this one transaction at ReadUncommitted isolation.
    oTransactionObject = oConnection.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

    Try
      For Each item In objCollection
        ' A zero key means the item has no row yet, so it is inserted whatever state it was marked
        ' with; for example, an item marked Modified with TaskType 0 goes to Insert, not Update.
        If item.TaskType = 0 Then
          item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        End If
        ' Items in any other state, such as Unchanged, produce no statement.
        Select Case item.ObjectCollectionState
          Case WC_DataStructureBase.WC_ObjectCollectionState.Added
            Me.Insert(item, oConnection.Connection, oTransactionObject)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Me.Update(item, oConnection.Connection, oTransactionObject)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
            Me.Delete(item, oConnection.Connection, oTransactionObject)
        End Select
      Next

      'Everything was good so commit the data base transaction.
      oTransactionObject.Commit()

      ' States are reset only after the commit succeeds, so after a failure the items keep their
      ' states. Removed items are set to Unchanged as well and stay in the list.
      For Each item In objCollection
        item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
      Next

    Catch ex As Exception
      'there was an error so do a RollBack to the database data
      'and "ReThrow" the original error
      WC_SQLTransaction.RollBackTransaction(oTransactionObject, ex)

    Finally
      ' The connection is disposed whether the commit path or the rollback path ran.
      oConnection.Dispose()
    End Try

  End Sub
  Public Function GetTaskTypeList(ByVal TaskTypes As List(Of Integer)) As List(Of WC_TaskType)
    Dim obj As WC_TaskType
    Dim RtnList As New List(Of WC_TaskType)
    Dim strSQL As String
    Dim DB As WC_Data
    DB = New WC_Data("")
    Try
      ' The integer keys are joined into the IN clause by WC_ListHelper.
      strSQL = "Select * From TaskType Where TaskType in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskTypes, False) & ")"
      DB.OpenDataReader(strSQL, CommandType.Text, Nothing)

      Do While DB.DataReader.Read()
        obj = New WC_TaskType
        WC_TaskTypeManager.MapDataReaderToObject(DB.DataReader, obj)
        ' Records the freshly read values as the object's original values, a step that
        ' GetTaskTypes does not take.
        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
        RtnList.Add(obj)
      Loop

      DB.CloseDataReader()
    Catch ex As Exception
      Throw ex
    Finally
      DB.Dispose()
    End Try

    Return RtnList
  End Function
  Public Function GetTaskTypes(Optional ByVal IncludeBlankValue As Boolean = False, Optional ByVal BlankeValueDescription As String = "") As List(Of WC_TaskType)
    Dim RtnList As New List(Of WC_TaskType)

    ' The optional blank entry comes first, ahead of all table rows, and its TaskType property
    ' holds the description text.
    If IncludeBlankValue Then
      Dim obj_Blank = New WC_TaskType
      obj_Blank.TaskType = BlankeValueDescription
      RtnList.Add(obj_Blank)
    End If

    Dim obj As WC_TaskType
    Dim strSQL As String
    Dim DB As WC_Data

    DB = New WC_Data("")
    Try
      'Order by Inactive, TaskType...
      strSQL = "Select * From TaskType Order By Inactive, TaskType"
      DB.OpenDataReader(strSQL, CommandType.Text, Nothing)

      Do While DB.DataReader.Read()
        obj = New WC_TaskType()
        WC_TaskTypeManager.MapDataReaderToObject(DB.DataReader, obj)
        ' Inactive rows get " (inactive)" appended to TaskType, so an inactive type stored as
        ' Setup is returned as Setup (inactive).
        If obj.Inactive Then
          obj.TaskType = obj.TaskType + " (inactive)"
        End If
        RtnList.Add(obj)
      Loop

      DB.CloseDataReader()
      DB.Dispose()
    Catch ex As Exception
      Throw ex
    Finally
      DB.Dispose()
    End Try

    Return RtnList
  End Function
  Public Function GetTaskTypeFontColor(ByVal TaskType As String) As String
    Dim RtnListBy As String = ""

    If mobj_TaskTypesListForGetColorLogic Is Nothing Then
      ' The cache is filled without the blank entry, so it holds only table rows, with the
      ' inactive suffix already applied.
      mobj_TaskTypesListForGetColorLogic = Me.GetTaskTypes(False, "")
    End If

    ' The match ignores case and surrounding spaces, so " Setup " finds setup. The loop has no
    ' early exit, so when several entries match, the last one wins, and no match returns an empty
    ' string. Because inactive names carry the suffix, looking up an inactive type by its bare
    ' name finds nothing.
    For Each item As WC_TaskType In mobj_TaskTypesListForGetColorLogic
      If item.TaskType.ToLower.Trim = TaskType.ToLower.Trim Then
        RtnListBy = item.FontColor.Trim
      End If
    Next
    Return RtnListBy
  End Function
  Public Function GetTaskTypeBackColor(ByVal TaskType As String) As String
    Dim RtnListBy As String = ""

    If mobj_TaskTypesListForGetColorLogic Is Nothing Then
      mobj_TaskTypesListForGetColorLogic = Me.GetTaskTypes(False, "")
    End If

    ' Uses the same matching rules as GetTaskTypeFontColor but reads BackColor.
    For Each item As WC_TaskType In mobj_TaskTypesListForGetColorLogic
      If item.TaskType.ToLower.Trim = TaskType.ToLower.Trim Then
        RtnListBy = item.BackColor.Trim
      End If
    Next
    Return RtnListBy
  End Function
  ''' <summary>
  ''' Copies each known column only when the reader has it, so a query that selects a subset of
  ''' columns leaves the other properties at their current values.
  ''' </summary>
  Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_TaskType)

    If WC_Data.DataReaderHasColumn("TaskType", DataReader) = True Then
      obj.TaskType = WC_Data.GetDataReaderItemValue("TaskType", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
      obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
      obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
      obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("FontColor", DataReader) = True Then
      obj.FontColor = WC_Data.GetDataReaderItemValue("FontColor", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("BackColor", DataReader) = True Then
      obj.BackColor = WC_Data.GetDataReaderItemValue("BackColor", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("CostCenterID", DataReader) = True Then
      obj.CostCenterID = WC_Data.GetDataReaderItemValue("CostCenterID", DataReader)
    End If

    If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
      obj.Inactive = WC_Data.GetDataReaderItemValue("Inactive", DataReader)
    End If

  End Sub
  ''' <summary>
  ''' Follows the same column-by-column rule as MapDataReaderToObject, reading each value from the
  ''' row's Current version.
  ''' </summary>
  Public Shared Sub MapDataRowToObject(ByVal row As DataRow, ByVal obj As WC_TaskType)

    If WC_Data.DataRowHasColumn("TaskType", row) = True Then
      obj.TaskType = WC_Data.GetDataRowItemValue("TaskType", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("Descr", row) = True Then
      obj.Descr = WC_Data.GetDataRowItemValue("Descr", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("DateCreated", row) = True Then
      obj.DateCreated = WC_Data.GetDataRowItemValue("DateCreated", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("DateChanged", row) = True Then
      obj.DateChanged = WC_Data.GetDataRowItemValue("DateChanged", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("FontColor", row) = True Then
      obj.FontColor = WC_Data.GetDataRowItemValue("FontColor", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("BackColor", row) = True Then
      obj.BackColor = WC_Data.GetDataRowItemValue("BackColor", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("CostCenterID", row) = True Then
      obj.CostCenterID = WC_Data.GetDataRowItemValue("CostCenterID", row, DataRowVersion.Current)
    End If

    If WC_Data.DataRowHasColumn("Inactive", row) = True Then
      obj.Inactive = WC_Data.GetDataRowItemValue("Inactive", row, DataRowVersion.Current)
    End If

  End Sub
End Class
