' Stores and loads CapWiz_ProfileMessages rows for WC_CapWiz_ProfileMessage objects in the same
' way as the action manager, using literal SQL run through a WC_Data instance. Single-row methods
' accept an optional connection and transaction, which Save supplies so that a whole list is
' applied as one unit. Each object's ID and ObjectCollectionState decide which statement Save
' sends, and states are cleared only after the commit succeeds. Reads go through
' GetCapWiz_ProfileMessagesList and MapDataReaderToObject.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_CapWiz_ProfileMessageManager
	Inherits WC_DataManagerBase

#Region "CRUD Methods"
	''' <summary>
	''' Inserts five columns whose order in the name list matches the VALUES list; subject receives
	''' 254 and delivery_status receives 100 in the string helper. The returned value becomes
	''' obj.ID.
	''' </summary>
	Public Sub Insert(ByVal obj As WelviNo.WC_CapWiz_ProfileMessage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Insert Into CapWiz_ProfileMessages(" & _
				"ProfileID" & _
				", date_sent" & _
				", subject" & _
				", delivery_status" & _
				", message_id" & _
				")VALUES(" & _
				obj.ProfileID.ToString & _
				", " & WC_Data.GetDateSQLValue(obj.date_sent) & _
				", " & WC_Data.GetStringSQLValue(obj.subject, 254) & _
				", " & WC_Data.GetStringSQLValue(obj.delivery_status, 100) & _
				", " & obj.message_id.ToString & _
				")"

			Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
			' Passing the caller's connection and transaction makes the insert part of Save's
			' batch; otherwise Nothing is passed for both.
			If TransactionConnection IsNot Nothing Then
				obj.ID = dataAccessLayer.ExecuteInsertCommand(SQLCommand, TransactionConnection, TransactionObject)
			Else
				obj.ID = dataAccessLayer.ExecuteInsertCommand(SQLCommand, Nothing, Nothing)
			End If
			dataAccessLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Writes all five stored columns back to the row whose ID equals obj.ID, so unchanged
	''' properties are rewritten with their current values.
	''' </summary>
	Public Sub Update(ByVal obj As WelviNo.WC_CapWiz_ProfileMessage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Update CapWiz_ProfileMessages Set " & _
					"ProfileID = " & obj.ProfileID.ToString & _
					", date_sent = " & WC_Data.GetDateSQLValue(obj.date_sent) & _
					", subject = " & WC_Data.GetStringSQLValue(obj.subject, 254) & _
					", delivery_status = " & WC_Data.GetStringSQLValue(obj.delivery_status, 100) & _
					", message_id = " & obj.message_id.ToString & _
				" Where ID = " & obj.ID.ToString

			Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
			If TransactionConnection IsNot Nothing Then
				dataAccessLayer.ExecuteUpdateCommand(SQLCommand, TransactionConnection, TransactionObject)
			Else
				dataAccessLayer.ExecuteUpdateCommand(SQLCommand, Nothing, Nothing)
			End If
			dataAccessLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Deletes by obj.ID only and leaves the object unchanged.
	''' </summary>
	Public Sub Delete(ByVal obj As WelviNo.WC_CapWiz_ProfileMessage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Delete From CapWiz_ProfileMessages Where ID = " & obj.ID.ToString

			Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
			If TransactionConnection IsNot Nothing Then
				dataAccessLayer.ExecuteDeleteCommand(SQLCommand, TransactionConnection, TransactionObject)
			Else
				dataAccessLayer.ExecuteDeleteCommand(SQLCommand, Nothing, Nothing)
			End If
			dataAccessLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' This class has no DeleteAll, so this is its only whole-table removal. Disposal sits in
	''' Finally and runs even when the statement fails.
	''' </summary>
	Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
		Try
			Dim SQLCommand As String = "Truncate Table CapWiz_ProfileMessages"
			If TransactionConnection IsNot Nothing Then
				dataAccessLayer.ExecuteDeleteCommand(SQLCommand, TransactionConnection, TransactionObject)
			Else
				dataAccessLayer.ExecuteDeleteCommand(SQLCommand, Nothing, Nothing)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			dataAccessLayer.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Opens a connection and a ReadUncommitted transaction, then routes each object to Insert,
	''' Update or Delete on that same pair, so a failure anywhere prevents the commit.
	''' </summary>
	Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_CapWiz_ProfileMessage))
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()

		dataAccessLayer.Connection.Open()
		Dim objSQLTransaction As SqlTransaction = dataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

		Try
			For Each objCapWiz_ProfileMessage As WelviNo.WC_CapWiz_ProfileMessage In objCollection
				' Forcing Added on ID 0 means a never-stored object marked Modified or Removed is
				' inserted instead.
				If objCapWiz_ProfileMessage.ID = 0 Then
					objCapWiz_ProfileMessage.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If

				Select Case objCapWiz_ProfileMessage.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Me.Insert(objCapWiz_ProfileMessage, dataAccessLayer.Connection, objSQLTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Me.Update(objCapWiz_ProfileMessage, dataAccessLayer.Connection, objSQLTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Me.Delete(objCapWiz_ProfileMessage, dataAccessLayer.Connection, objSQLTransaction)
				End Select
			Next
			' Objects are marked Unchanged only after Commit returns, so after a rollback they
			' keep the states they had going into Save.
			objSQLTransaction.Commit()

			For Each objCapWiz_ProfileMessage As WelviNo.WC_CapWiz_ProfileMessage In objCollection
				objCapWiz_ProfileMessage.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next
		Catch ex As Exception
			' Any IDs that Insert assigned before the failure remain on their objects.
			WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
		Finally
			dataAccessLayer.Dispose()
		End Try
	End Sub
#End Region
#Region "Get Methods"
	Public Function GetCapWiz_ProfileMessagesList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_ProfileMessage)
		Dim objCollection As New List(Of WelviNo.WC_CapWiz_ProfileMessage)
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
		Try
			' An empty IDs list returns an empty collection with no query, because an empty In
			' list would not be valid SQL.
			If 0 < IDs.Count Then
				Dim SQLCommand As String = "Select * From CapWiz_ProfileMessages Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
				dataAccessLayer.OpenDataReader(SQLCommand, CommandType.Text, Nothing)
				Do While dataAccessLayer.DataReader.Read
					Dim obj As New WelviNo.WC_CapWiz_ProfileMessage
					MapDataReaderToObject(dataAccessLayer.DataReader, obj)
					' Called after the mapper so it records the loaded row values.
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					objCollection.Add(obj)
				Loop
				dataAccessLayer.CloseDataReader()
			End If
		Catch ex As Exception
			Throw ex
		Finally
			dataAccessLayer.Dispose()
		End Try
		Return objCollection
	End Function
#End Region
#Region "MapperFunctions"
	''' <summary>
	''' Copies each column only when present, so a partial Select leaves other properties untouched;
	''' a value that CInt, CDate or CStr cannot convert throws.
	''' </summary>
	Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_CapWiz_ProfileMessage)
		If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
			obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
			obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("date_sent", DataReader) = True Then
			obj.date_sent = CDate(WC_Data.GetDataReaderItemValue("date_sent", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("subject", DataReader) = True Then
			obj.subject = CStr(WC_Data.GetDataReaderItemValue("subject", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("delivery_status", DataReader) = True Then
			obj.delivery_status = CStr(WC_Data.GetDataReaderItemValue("delivery_status", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("message_id", DataReader) = True Then
			obj.message_id = CInt(WC_Data.GetDataReaderItemValue("message_id", DataReader))
		End If
	End Sub
#End Region
End Class
