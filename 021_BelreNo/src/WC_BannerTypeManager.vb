''' <summary>
''' Reads and writes BannerType rows as WC_BannerType objects. Insert, Update and Delete each build
''' one SQL statement and run it through a new WC_Data, either on the caller's connection and
''' transaction or with neither. Save opens one connection and transaction, sends each object to one
''' of those three methods by its collection state, commits, and then marks every object Unchanged.
''' GetBannerTypeList loads rows by ID and fills each object through MapDataReaderToObject.
''' </summary>
Public Class WC_BannerTypeManager
	Public Sub New()
	End Sub

	Public Sub Insert(obj As WelviNo.WC_BannerType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
		Try
			Dim strSQL As String = "Insert Into BannerType(" & _
			 "BannerType, " & _
			 "Descr" & _
			 ")VALUES(" & _
			 WC_Data.GetStringSQLValue(obj.BannerType, 50) & ", " & _
			 WC_Data.GetStringSQLValue(obj.Descr, 254) & _
			 ")"

			Dim objData As New WC_Data("")
			' The transaction is passed on only when a connection is also given; a transaction
			' without a connection is dropped because the else branch passes Nothing for both.
			If TransactionConnection IsNot Nothing Then
				' The value returned by the insert becomes the object's BannerTypeID, which is the
				' key the Where clauses of Update and Delete use later.
				obj.BannerTypeID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
			Else
				obj.BannerTypeID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
			End If


			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub


	Public Sub Update(obj As WelviNo.WC_BannerType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
		Try
			Dim strSQL As String = "Update BannerType Set " & _
			"BannerType = " & WC_Data.GetStringSQLValue(obj.BannerType, 50) & ", " & _
			"Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & _
			 " Where BannerTypeID = " & obj.BannerTypeID.ToString

			Dim objData As New WC_Data("")
			If TransactionConnection IsNot Nothing Then
				objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
			End If

			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Delete(obj As WelviNo.WC_BannerType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
		Try
			' The row is matched by ID alone, so the other properties of obj play no part here.
			Dim strSQL As String = "Delete From BannerType Where BannerTypeID = " & obj.BannerTypeID.ToString

			Dim objData As New WC_Data("")
			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
			End If

			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Save(objCollection As List(Of WelviNo.WC_BannerType))

		Dim objData As New WC_Data("")
		objData.Connection.Open()
		Dim objSQLTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

		Try

			For Each obj As WelviNo.WC_BannerType In objCollection
				' An ID of 0 forces Added whatever state was set before. For example, an object
				' with ID 0 marked Removed is inserted, not deleted.
				If obj.BannerTypeID = 0 Then
					obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If
				' Objects in any other state, such as Unchanged, match no case and send no SQL.
				Select Case obj.ObjectCollectionState
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, objData.Connection, objSQLTransaction)
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(obj, objData.Connection, objSQLTransaction)
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(obj, objData.Connection, objSQLTransaction)
				End Select
			Next
			' Commit runs only after every object has been processed; an exception in any of them
			' goes to the Catch and skips the commit.
			objSQLTransaction.Commit()

			' States are reset only after the commit, so objects from a failed batch keep the
			' states that Save would act on again.
			For Each obj As WelviNo.WC_BannerType In objCollection
				obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next

		Catch ex As Exception
			WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
		Finally
			objData.Dispose()
		End Try
	End Sub

	Public Function GetBannerTypeList(ByVal BannerTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_BannerType)


		Dim objArr As New List(Of WelviNo.WC_BannerType)

		Dim objData As New WC_Data("")
		Try
			' An empty ID list returns an empty list without a query, since "in ()" is not valid
			' SQL.
			If BannerTypeIDs.Count > 0 Then
				Dim strSQL As String = "Select * From BannerType Where BannerTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BannerTypeIDs, False) & ")"
				objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
				Do While objData.DataReader.Read
					Dim obj As New WelviNo.WC_BannerType
					MapDataReaderToObject(objData.DataReader, obj)
					' The snapshot is taken right after mapping, so it holds the database values
					' and none of the caller's later edits.
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					objArr.Add(obj)
				Loop
				objData.CloseDataReader()
			End If
		Catch ex As Exception
			Throw ex
		Finally
			' This disposes of objData even when the read throws, a path on which CloseDataReader
			' is never reached.
			objData.Dispose()
		End Try
		Return objArr
	End Function

	Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_BannerType)
		' Each column is guarded, so a reader that returns only some columns leaves the other
		' properties as they were.
		If WC_Data.DataReaderHasColumn("BannerTypeID", DataReader) = True Then
			obj.BannerTypeID = CInt(WC_Data.GetDataReaderItemValue("BannerTypeID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("BannerType", DataReader) = True Then
			obj.BannerType = CStr(WC_Data.GetDataReaderItemValue("BannerType", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
			obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
		End If
	End Sub


End Class
