' Persists and loads AdProfileAttributes rows, each holding a status, a hot flag and notes tied to
' a ProfileID, by building SQL text and running it through WC_Data. Insert, Update and Delete run
' on the caller's connection and transaction when one is given. Save wraps them in one
' transaction, choosing each operation from the object's ObjectCollectionState, and resets the
' states after the commit. GetAdProfileAttributesList reads rows by ID and fills the objects
' through MapDataReaderToObject.
Imports WelviNo

Public Class WC_AdProfileAttributesManager

  Public Sub Insert(obj As WC_AdProfileAttributes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Dim Command As String
    Try
      ' String values are formatted by GetStringSQLValue without a length argument, unlike the
      ' order status manager.
      Command = "Insert Into AdProfileAttributes(Status, Hot, Notes, ProfileID)" & _
                        "VALUES(" & WC_Data.GetStringSQLValue(obj.Status) & ", " & WC_Data.GetBooleanSQLValue(obj.Hot) & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & obj.ProfileID.ToString & ")"

      Dim objData As New WC_Data("")

      If TransactionConnection IsNot Nothing Then
        ' The key returned by ExecuteInsertCommand is written back onto the object, so it is
        ' visible once the insert has run.
        obj.AdProfileAttributesID = objData.ExecuteInsertCommand(Command, TransactionConnection, TransactionObject)
      Else
        obj.AdProfileAttributesID = objData.ExecuteInsertCommand(Command, Nothing, Nothing)
      End If
      objData.Dispose()
    Catch ex As Exception
      Throw ex
    End Try

  End Sub

  Public Sub Update(obj As WC_AdProfileAttributes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Try
      ' ProfileID is rewritten along with the other columns, so an update can attach the
      ' attributes to a different profile; the row is chosen by AdProfileAttributesID alone.
      Dim Command As String = "Update AdProfileAttributes" & _
                              " Set Status = " & WC_Data.GetStringSQLValue(obj.Status) & _
                                ", Hot = " & WC_Data.GetBooleanSQLValue(obj.Hot) & _
                                ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & _
                                ", ProfileID = " & obj.ProfileID.ToString & _
                              " Where AdProfileAttributesID = " & obj.AdProfileAttributesID.ToString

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

  Public Sub Delete(obj As WC_AdProfileAttributes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

    Try
      ' Only AdProfileAttributesID decides which row is deleted.
      Dim Command As String = "Delete From AdProfileAttributes Where AdProfileAttributesID = " & obj.AdProfileAttributesID.ToString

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
  ''' Applies every pending change in objCollection on one connection and one transaction,
  ''' committing once after all commands have run without error.
  ''' </summary>
  Public Sub Save(objCollection As List(Of WC_AdProfileAttributes))

    Dim objData As New WC_Data("")

    objData.Connection.Open()

    Dim objTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

    Try
      'Loop through the objects and either insert update or delete as required
      For Each obj In objCollection
        ' An ID of 0 marks an unsaved object, so it is inserted even if its state said Modified or
        ' Removed.
        If obj.AdProfileAttributesID = 0 Then
          obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        End If
        Select Case obj.ObjectCollectionState
          Case WC_DataStructureBase.WC_ObjectCollectionState.Added
            Insert(obj, objData.Connection, objTransaction)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Update(obj, objData.Connection, objTransaction)
          Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
            Delete(obj, objData.Connection, objTransaction)
        End Select
      Next
      ' Nothing is committed until every object has been handled; an exception in any command
      ' skips the commit and goes to the rollback below.
      objTransaction.Commit()

      'manually set the view object collection state to nochange
      For Each obj In objCollection
        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
      Next

    Catch ex As Exception
      WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
    Finally
      objData.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Returns only the listed rows; an empty ID list returns an empty list without querying, whereas
  ''' GetAdCampaignOrderStatusList returns every row in that case.
  ''' </summary>
  Public Function GetAdProfileAttributesList(ByVal AdProfileAttributesIDs As List(Of Integer)) As List(Of WC_AdProfileAttributes)

    Dim objCollection As New List(Of WC_AdProfileAttributes)

    Dim objData As New WC_Data("")

    Try

      If AdProfileAttributesIDs.Count > 0 Then

        Dim Sql As String
        Sql = "Select * From AdProfileAttributes Where AdProfileAttributesID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AdProfileAttributesIDs, False) & ")"

        objData.OpenDataReader(Sql, CommandType.Text)
        Do While objData.DataReader.Read()
          Dim obj As New WC_AdProfileAttributes
          MapDataReaderToObject(objData.DataReader, obj)
          ' The mapped values become the object's original values, so each returned object starts
          ' out matching the database.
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
  ''' Each property is set only when its column exists in the reader, so any property without a
  ''' column keeps its current value.
  ''' </summary>
  Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdProfileAttributes)
    If WC_Data.DataReaderHasColumn("AdProfileAttributesID", DataReader) = True Then obj.AdProfileAttributesID = WC_Data.GetDataReaderItemValue("AdProfileAttributesID", DataReader)
    If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then obj.Status = WC_Data.GetDataReaderItemValue("Status", DataReader)
    If WC_Data.DataReaderHasColumn("Hot", DataReader) = True Then obj.Hot = WC_Data.GetDataReaderItemValue("Hot", DataReader)
    If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
    If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
  End Sub

End Class
