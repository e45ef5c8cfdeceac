' Persists and loads AdCampaignOrderStatus rows by building SQL text and running it through
' WC_Data. Insert, Update and Delete each run on the caller's connection and transaction when one
' is given, or with no transaction when none is given. Save drives all three inside a single
' transaction and picks the operation from each object's ObjectCollectionState. The two list
' functions read rows with a data reader, fill objects through MapDataReaderToObject, and then
' record the loaded values as each object's original values.
Imports WelviNo

Public Class WC_AdCampaignOrderStatusManager

  Public Sub Insert(obj As WC_AdCampaignOrderStatus, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Dim Command As String
    Try
      ' Values are written into the SQL text after formatting by WC_Data helpers; the name and
      ' description are passed with lengths 50 and 250, and SortOrder goes in as its plain number.
      Command = "Insert Into AdCampaignOrderStatus(OrderStatusName, OrderStatusDescr, Orders, Renewals, Inactive, SortOrder)" & _
                        "VALUES(" & WC_Data.GetStringSQLValue(obj.OrderStatusName, 50) & ", " & WC_Data.GetStringSQLValue(obj.OrderStatusDescr, 250) & ", " & WC_Data.GetBooleanSQLValue(obj.Orders) & ", " & WC_Data.GetBooleanSQLValue(obj.Renewals) & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & obj.SortOrder.ToString & ")"

      Dim objData As New WC_Data("")

      ' The transaction is forwarded only when a connection is supplied; without a connection both
      ' arguments go as Nothing, so a transaction passed on its own is ignored.
      If TransactionConnection IsNot Nothing Then
        ' The value returned by ExecuteInsertCommand becomes the object's OrderStatusID, so
        ' callers such as Save see the key on the object after the insert.
        obj.OrderStatusID = objData.ExecuteInsertCommand(Command, TransactionConnection, TransactionObject)
      Else
        obj.OrderStatusID = objData.ExecuteInsertCommand(Command, Nothing, Nothing)
      End If
      objData.Dispose()
    Catch ex As Exception
      Throw ex
    End Try

  End Sub

  Public Sub Update(obj As WC_AdCampaignOrderStatus, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Try
      ' Every column except the key is rewritten from the object, and the row is chosen only by
      ' OrderStatusID.
      Dim Command As String = "Update AdCampaignOrderStatus" & _
                              " Set OrderStatusName = " & WC_Data.GetStringSQLValue(obj.OrderStatusName, 50) & _
                                ", OrderStatusDescr = " & WC_Data.GetStringSQLValue(obj.OrderStatusDescr, 250) & _
                                ", Orders = " & WC_Data.GetBooleanSQLValue(obj.Orders) & _
                                ", Renewals = " & WC_Data.GetBooleanSQLValue(obj.Renewals) & _
                                ", Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & _
                                ", SortOrder = " & obj.SortOrder.ToString & _
                              " Where OrderStatusID = " & obj.OrderStatusID.ToString

      Dim objData As New WC_Data("")

      If TransactionConnection IsNot Nothing Then
        objData.ExecuteUpdateCommand(Command, TransactionConnection, TransactionObject)
      Else
        objData.ExecuteUpdateCommand(Command, Nothing, Nothing)
      End If
      objData.Dispose()

    Catch ex As Exception
      Throw ex
    End Try

  End Sub

  Public Sub Delete(obj As WC_AdCampaignOrderStatus, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Try
      ' Only the key decides which row is removed; the object's other properties play no part.
      Dim Command As String = "Delete From AdCampaignOrderStatus Where OrderStatusID = " & obj.OrderStatusID.ToString

      Dim objData As New WC_Data("")

      If TransactionConnection IsNot Nothing Then
        objData.ExecuteDeleteCommand(Command, TransactionConnection, TransactionObject)
      Else
        objData.ExecuteDeleteCommand(Command, Nothing, Nothing)
      End If
      objData.Dispose()

    Catch ex As Exception
      Throw ex
    End Try

  End Sub

  ''' <summary>
  ''' Applies every pending change in objCollection as one unit: all inserts, updates and deletes
  ''' share one connection and transaction and are committed together.
  ''' </summary>
  Public Sub Save(objCollection As List(Of WC_AdCampaignOrderStatus))

    Dim objData As New WC_Data("")

    objData.Connection.Open()

    ' The transaction is begun on the same connection that is passed to Insert, Update and Delete,
    ' so each of their commands joins it.
    Dim objTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

    Try
      'Loop through the objects and either insert update or delete as required
      For Each obj In objCollection
        ' An ID of 0 means the row has never been saved, so the object is treated as Added
        ' whatever state it had; an object with ID 0 marked Removed is therefore inserted, not
        ' deleted.
        If obj.OrderStatusID = 0 Then
          obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        End If
        ' States other than Added, Modified and Removed, such as Unchanged, match no case and send
        ' no command.
        Select Case obj.ObjectCollectionState
          Case WC_DataStructureBase.WC_ObjectCollectionState.Added
            Insert(obj, objData.Connection, objTransaction)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Update(obj, objData.Connection, objTransaction)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
            Delete(obj, objData.Connection, objTransaction)
        End Select
      Next
      ' Commit runs only after every object has been processed, so if any one command throws, none
      ' of the changes is committed.
      objTransaction.Commit()

      'manually set the view object collection state to nochange
      For Each obj In objCollection
        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
      Next

    Catch ex As Exception
      ' The rollback, and what then happens to ex, is handled by WC_SQLTransaction.
      WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
    Finally
      objData.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Returns the rows whose IDs are in OrderStatusIDs, or every row when the list is empty; no
  ''' ordering is applied. A Nothing list fails on the Count check.
  ''' </summary>
  Public Function GetAdCampaignOrderStatusList(ByVal OrderStatusIDs As List(Of Integer)) As List(Of WC_AdCampaignOrderStatus)

    Dim objCollection As New List(Of WC_AdCampaignOrderStatus)

    Dim objData As New WC_Data("")

    Try

      ' An empty list means no filter at all rather than no rows.
      If OrderStatusIDs.Count > 0 Then

        Dim Sql As String
        Sql = "Select * From AdCampaignOrderStatus Where OrderStatusID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderStatusIDs, False) & ")"

        objData.OpenDataReader(Sql, CommandType.Text)
        Do While objData.DataReader.Read()
          Dim obj As New WC_AdCampaignOrderStatus
          MapDataReaderToObject(objData.DataReader, obj)
          ' Recording the freshly mapped values as the originals makes each returned object start
          ' out matching the database.
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        Loop
        objData.CloseDataReader()
      Else
        Dim Sql As String
        Sql = "Select * From AdCampaignOrderStatus"
        objData.OpenDataReader(Sql, CommandType.Text)
        Do While objData.DataReader.Read()
          Dim obj As New WC_AdCampaignOrderStatus
          MapDataReaderToObject(objData.DataReader, obj)
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        Loop
        objData.CloseDataReader()
      End If

    Catch ex As Exception
      Throw ex
    Finally
      objData.Dispose()
    End Try

    Return objCollection
  End Function

  ''' <summary>
  ''' Returns statuses flagged for renewals when IsRenewal is True, or for orders otherwise.
  ''' Inactive rows are excluded unless IncludeInactive is True, and results are sorted by SortOrder
  ''' ascending.
  ''' </summary>
  Public Function GetAdCampaignOrderStatusList(ByVal OrderStatusIDs As List(Of Integer), ByVal IsRenewal As Boolean, Optional ByVal IncludeInactive As Boolean = False) As List(Of WC_AdCampaignOrderStatus)

    Dim objCollection As New List(Of WC_AdCampaignOrderStatus)

    Dim objData As New WC_Data("")

    Try

      If OrderStatusIDs.Count > 0 Then

        Dim Sql As String
        Sql = "Select * From AdCampaignOrderStatus Where OrderStatusID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderStatusIDs, False) & ")"

        If IsRenewal = True Then
          Sql = Sql & " And Renewals = 1"
        Else
          Sql = Sql & " And Orders = 1"
        End If

        If IncludeInactive = False Then
          Sql = Sql & " And Inactive = 0"
        End If

        Sql = Sql & " Order By SortOrder Asc"

        objData.OpenDataReader(Sql, CommandType.Text)

        Do While objData.DataReader.Read()
          Dim obj As New WC_AdCampaignOrderStatus
          MapDataReaderToObject(objData.DataReader, obj)
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        Loop
        objData.CloseDataReader()
      Else
        Dim Sql As String
        ' With no IDs, the renewal or order test opens the Where clause, so the Inactive test can
        ' always be joined with And; IsRenewal False and IncludeInactive False give "Select * From
        ' AdCampaignOrderStatus Where Orders = 1 And Inactive = 0 Order By SortOrder Asc".
        Sql = "Select * From AdCampaignOrderStatus"
        If IsRenewal = True Then
          Sql = Sql & " Where Renewals = 1"
        Else
          Sql = Sql & " Where Orders = 1"
        End If

        If IncludeInactive = False Then
          Sql = Sql & " And Inactive = 0"
        End If

        Sql = Sql & " Order By SortOrder Asc"


        objData.OpenDataReader(Sql, CommandType.Text)

        Do While objData.DataReader.Read()
          Dim obj As New WC_AdCampaignOrderStatus
          MapDataReaderToObject(objData.DataReader, obj)
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        Loop
        objData.CloseDataReader()
      End If

    Catch ex As Exception
      Throw ex
    Finally
      objData.Dispose()
    End Try

    Return objCollection
  End Function

  ''' <summary>
  ''' Copies each column onto obj only when the reader contains it, so a query selecting fewer
  ''' columns leaves the missing properties unchanged.
  ''' </summary>
  Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdCampaignOrderStatus)
    If WC_Data.DataReaderHasColumn("OrderStatusID", DataReader) = True Then obj.OrderStatusID = WC_Data.GetDataReaderItemValue("OrderStatusID", DataReader)
    If WC_Data.DataReaderHasColumn("OrderStatusName", DataReader) = True Then obj.OrderStatusName = WC_Data.GetDataReaderItemValue("OrderStatusName", DataReader)
    If WC_Data.DataReaderHasColumn("OrderStatusDescr", DataReader) = True Then obj.OrderStatusDescr = WC_Data.GetDataReaderItemValue("OrderStatusDescr", DataReader)
    If WC_Data.DataReaderHasColumn("Orders", DataReader) = True Then obj.Orders = WC_Data.GetDataReaderItemValue("Orders", DataReader)
    If WC_Data.DataReaderHasColumn("Renewals", DataReader) = True Then obj.Renewals = WC_Data.GetDataReaderItemValue("Renewals", DataReader)
    If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = WC_Data.GetDataReaderItemValue("Inactive", DataReader)
    If WC_Data.DataReaderHasColumn("SortOrder", DataReader) = True Then obj.SortOrder = WC_Data.GetDataReaderItemValue("SortOrder", DataReader)
  End Sub

End Class
