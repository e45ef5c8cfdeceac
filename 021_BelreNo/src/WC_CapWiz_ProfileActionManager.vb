' Stores and loads CapWiz_ProfileActions rows for WC_CapWiz_ProfileAction objects by building
' literal SQL text and passing it to a WC_Data instance from InitializeDataAccessLayer. Insert,
' Update and Delete run on their own when no connection is passed, or join a caller's transaction
' when one is. Save relies on that to apply a whole list under one transaction, choosing each
' statement from the object's ObjectCollectionState. The ID column links the methods: Insert fills
' obj.ID, Update and Delete target it, and Save treats 0 as not yet stored.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_CapWiz_ProfileActionManager
	Inherits WC_DataManagerBase

#Region "CRUD Methods"
	''' <summary>
	''' Builds one Insert whose eleven column names match the VALUES list position by position, so a
	''' new column must be added to both at the same place. Numbers go in through ToString, and the
	''' date and the six text fields go through the WC_Data helpers. The text helper receives 254
	''' for recipient_full, alert and subject, and 100 for the three delivery fields.
	''' </summary>
	Public Sub Insert(ByVal obj As WelviNo.WC_CapWiz_ProfileAction, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Insert Into CapWiz_ProfileActions(" & _
				"ProfileID" & _
				", capwiz_id" & _
				", action_date" & _
				", recipient_full" & _
				", alert" & _
				", subject" & _
				", intended_delivery_method" & _
				", actual_delivery_method" & _
				", delivery_status" & _
				", alert_id" & _
				", message_id" & _
				")VALUES(" & _
				obj.ProfileID.ToString & _
				", " & obj.capwiz_id.ToString & _
				", " & WC_Data.GetDateSQLValue(obj.action_date) & _
				", " & WC_Data.GetStringSQLValue(obj.recipient_full, 254) & _
				", " & WC_Data.GetStringSQLValue(obj.alert, 254) & _
				", " & WC_Data.GetStringSQLValue(obj.subject, 254) & _
				", " & WC_Data.GetStringSQLValue(obj.intended_delivery_method, 100) & _
				", " & WC_Data.GetStringSQLValue(obj.actual_delivery_method, 100) & _
				", " & WC_Data.GetStringSQLValue(obj.delivery_status, 100) & _
				", " & obj.alert_id.ToString & _
				", " & obj.message_id.ToString & _
				")"

			' The value returned by ExecuteInsertCommand becomes obj.ID, which Update and Delete
			' later put in their Where clause and which Save compares with 0.
			Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
			' With a connection, the caller's connection and transaction are both passed so the
			' statement commits or rolls back with them; without one, Nothing is passed for both.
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
	''' Rewrites every stored column of the row whose ID equals obj.ID, formatting values as Insert
	''' does, so unchanged properties are written back too; the ID itself is never altered.
	''' </summary>
	Public Sub Update(ByVal obj As WelviNo.WC_CapWiz_ProfileAction, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Update CapWiz_ProfileActions Set " & _
					"ProfileID = " & obj.ProfileID.ToString & _
					", capwiz_id = " & obj.capwiz_id.ToString & _
					", action_date = " & WC_Data.GetDateSQLValue(obj.action_date) & _
					", recipient_full = " & WC_Data.GetStringSQLValue(obj.recipient_full, 254) & _
					", alert = " & WC_Data.GetStringSQLValue(obj.alert, 254) & _
					", subject = " & WC_Data.GetStringSQLValue(obj.subject, 254) & _
					", intended_delivery_method = " & WC_Data.GetStringSQLValue(obj.intended_delivery_method, 100) & _
					", actual_delivery_method = " & WC_Data.GetStringSQLValue(obj.actual_delivery_method, 100) & _
					", delivery_status = " & WC_Data.GetStringSQLValue(obj.delivery_status, 100) & _
					", alert_id = " & obj.alert_id.ToString & _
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
	''' Removes only the row matching obj.ID and leaves the object, including its ID, as it was.
	''' </summary>
	Public Sub Delete(ByVal obj As WelviNo.WC_CapWiz_ProfileAction, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Delete From CapWiz_ProfileActions Where ID = " & obj.ID.ToString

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
	''' Has no Where clause, so every row of the table is removed.
	''' </summary>
	Public Sub DeleteAll(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SQLCommand As String = "Delete From CapWiz_ProfileActions"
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
	''' The data layer is created before Try so that Finally can dispose it whether or not the
	''' truncate fails.
	''' </summary>
	Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
		Try
			Dim SQLCommand As String = "Truncate Table CapWiz_ProfileActions"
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
	''' Opens its own connection and ReadUncommitted transaction, then passes both to Insert, Update
	''' and Delete so every statement in the batch belongs to that one transaction.
	''' </summary>
	Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_CapWiz_ProfileAction))
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()

		dataAccessLayer.Connection.Open()
		Dim objSQLTransaction As SqlTransaction = dataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

		Try
			For Each objCapWiz_ProfileAction As WelviNo.WC_CapWiz_ProfileAction In objCollection
				' An ID of 0 overrides any earlier state, so an object marked Removed that was
				' never stored (ID 0) is inserted rather than deleted.
				If objCapWiz_ProfileAction.ID = 0 Then
					objCapWiz_ProfileAction.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If

				' Objects in any other state, such as Unchanged, send no statement.
				Select Case objCapWiz_ProfileAction.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Me.Insert(objCapWiz_ProfileAction, dataAccessLayer.Connection, objSQLTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Me.Update(objCapWiz_ProfileAction, dataAccessLayer.Connection, objSQLTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Me.Delete(objCapWiz_ProfileAction, dataAccessLayer.Connection, objSQLTransaction)
				End Select
			Next
			' States are reset to Unchanged only after Commit, so on failure each object keeps its
			' prior state, except that ID-0 objects are now Added. Removed objects stay in the
			' list, marked Unchanged.
			objSQLTransaction.Commit()

			For Each objCapWiz_ProfileAction As WelviNo.WC_CapWiz_ProfileAction In objCollection
				objCapWiz_ProfileAction.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next
		Catch ex As Exception
			' Objects inserted before the failure keep the ID that Insert assigned to them; this
			' handler does not clear it.
			WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
		Finally
			dataAccessLayer.Dispose()
		End Try
	End Sub
#End Region
#Region "Get Methods"
	''' <summary>
	''' When IDs is empty, returns an empty list without querying. Otherwise the IDs form one In
	''' list, so a duplicate still matches its row once: {5, 5, 9} gives at most two objects, in
	''' reader order rather than input order.
	''' </summary>
	Public Function GetCapWiz_ProfileActionsList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_ProfileAction)
		Dim objCollection As New List(Of WelviNo.WC_CapWiz_ProfileAction)
		Dim dataAccessLayer As WC_Data = InitializeDataAccessLayer()
		Try
			If 0 < IDs.Count Then
				Dim SQLCommand As String = "Select * From CapWiz_ProfileActions Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
				dataAccessLayer.OpenDataReader(SQLCommand, CommandType.Text, Nothing)
				Do While dataAccessLayer.DataReader.Read
					Dim obj As New WelviNo.WC_CapWiz_ProfileAction
					MapDataReaderToObject(dataAccessLayer.DataReader, obj)
					' Runs after mapping, so what it records is the values just read from the row.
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
	''' Sets a property only when the reader has its column, so a narrower Select leaves the other
	''' properties at their current values. CInt, CDate and CStr throw if a value does not convert.
	''' </summary>
	Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_CapWiz_ProfileAction)
		If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
			obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
			obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("capwiz_id", DataReader) = True Then
			obj.capwiz_id = CInt(WC_Data.GetDataReaderItemValue("capwiz_id", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("action_date", DataReader) = True Then
			obj.action_date = CDate(WC_Data.GetDataReaderItemValue("action_date", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("recipient_full", DataReader) = True Then
			obj.recipient_full = CStr(WC_Data.GetDataReaderItemValue("recipient_full", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("alert", DataReader) = True Then
			obj.alert = CStr(WC_Data.GetDataReaderItemValue("alert", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("subject", DataReader) = True Then
			obj.subject = CStr(WC_Data.GetDataReaderItemValue("subject", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("intended_delivery_method", DataReader) = True Then
			obj.intended_delivery_method = CStr(WC_Data.GetDataReaderItemValue("intended_delivery_method", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("actual_delivery_method", DataReader) = True Then
			obj.actual_delivery_method = CStr(WC_Data.GetDataReaderItemValue("actual_delivery_method", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("delivery_status", DataReader) = True Then
			obj.delivery_status = CStr(WC_Data.GetDataReaderItemValue("delivery_status", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("alert_id", DataReader) = True Then
			obj.alert_id = CInt(WC_Data.GetDataReaderItemValue("alert_id", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("message_id", DataReader) = True Then
			obj.message_id = CInt(WC_Data.GetDataReaderItemValue("message_id", DataReader))
		End If
	End Sub
#End Region
End Class
