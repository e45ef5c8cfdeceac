' Persists phone rows for profiles in the ProfilePhone table and loads them back into
' WC_ProfilePhone objects. Insert, Update and Delete each build one SQL statement from the
' object's properties and run it through WC_Data, either alone or on a connection and transaction
' supplied by the caller. Save drives those three inside one transaction, choosing each object's
' operation from its collection state. GetProfilePhoneList reads rows by ID and fills objects
' through MapDataReaderToObject.
Imports WelviNo

Public Class WC_ProfilePhoneManager
	Inherits WC_DataManagerBase

	Public Sub Insert(ByVal obj As WC_ProfilePhone, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

		' Both stamps are written to the object before the SQL is built, so the saved row and the
		' in-memory object carry the same values.
		obj.DateCreated = DateTime.Now.ToString
		obj.DateChanged =  DateTime.Now.ToString

		Try

			Dim Sql As String = "Insert Into ProfilePhone(ProfileID, Phone, PhoneType, Descr, DateCreated, DateChanged)" & _
			"VALUES(" & _
			obj.ProfileID.ToString & ", " & _
			WC_Data.GetStringSQLValue(obj.Phone, 50) & ", " & _
			WC_Data.GetStringSQLValue(obj.PhoneType, 254) & ", " & _
			WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
			WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
			WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ")"

			Dim objData As New WC_Data(ConnectionString)
            ' A caller-supplied connection and transaction make the statement part of a larger
            ' unit of work, as Save does; without them WC_Data runs it on its own.
            If TransactionConnection Is Nothing = False Then
                ' The value returned by the insert call becomes the object's ID, which lets later
                ' Update or Delete calls target the new row.
                obj.ProfilePhoneID = objData.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.ProfilePhoneID = objData.ExecuteInsertCommand(Sql, Nothing, Nothing)
            End If
            objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	Public Sub Update(ByVal obj As WC_ProfilePhone, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

		' Only DateChanged is refreshed here; DateCreated is rewritten from whatever the object
		' holds, so the object must still carry its loaded creation date.
		obj.DateChanged = DateTime.Now.ToString

		Try

			Dim Sql As String = "Update ProfilePhone " & _
			"Set " & _
			"ProfileID = " & obj.ProfileID.ToString & ", " & _
			"Phone = " & WC_Data.GetStringSQLValue(obj.Phone, 50) & ", " & _
			"PhoneType = " & WC_Data.GetStringSQLValue(obj.PhoneType, 254) & ", " & _
			"Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
			"DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
			"DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & _
			" Where ProfilePhoneID = " & obj.ProfilePhoneID.ToString

			Dim objData As New WC_Data(ConnectionString)
            If TransactionConnection Is Nothing = False Then
                objData.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(Sql, Nothing, Nothing)
            End If
            objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	Public Sub Delete(ByVal obj As WC_ProfilePhone, Optional ByVal TransactionConnection As Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As Data.SqlClient.SqlTransaction = Nothing)

		Try
			' Only ProfilePhoneID is used, so the object's other properties do not affect which
			' row is removed.
			Dim Sql As String = "Delete From ProfilePhone Where ProfilePhoneID = " & obj.ProfilePhoneID.ToString

			Dim objData As New WC_Data(ConnectionString)
            If TransactionConnection Is Nothing = False Then
                objData.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(Sql, Nothing, Nothing)
            End If
            objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_ProfilePhone))

		Dim objData As New WC_Data("")
		objData.Connection.Open()

		' Every insert, update and delete in the loop runs on this one connection and transaction,
		' so the batch commits or fails as a whole.
		Dim Tx As Data.SqlClient.SqlTransaction = objData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
		Try
			For Each obj As WelviNo.WC_ProfilePhone In objCollection
				' An ID of 0 forces an insert whatever state the object held, for example a new
				' phone still marked Unchanged.
				If obj.ProfilePhoneID = 0 Then
					obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If
				' Objects in any other state, such as Unchanged, match no case and are skipped.
				Select Case obj.ObjectCollectionState
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, objData.Connection, Tx)
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(obj, objData.Connection, Tx)
					Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(obj, objData.Connection, Tx)
				End Select
			Next
			Tx.Commit()
			' States are reset only after the commit succeeds, so after a failure the objects keep
			' their states and a second Save resubmits the same work.
			For Each obj As WelviNo.WC_ProfilePhone In objCollection
				obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next
        Catch ex As Exception
            ' The rollback helper receives the exception together with the transaction, and the
            ' objects' states are left as they were.
            Call WC_SQLTransaction.RollBackTransaction(Tx, ex)
		Finally
			objData.Dispose()
		End Try

	End Sub

	Public Function GetProfilePhoneList(ByVal ProfilePhoneIDs As List(Of Integer)) As List(Of WC_ProfilePhone)

        Dim objList As New List(Of WC_ProfilePhone)

        Dim objData As New WC_Data("")
		Try

            ' An empty ID list returns an empty result without running a query, since an empty IN
            ' list would not be valid SQL.
            If ProfilePhoneIDs.Count > 0 Then
                Dim Sql As String = "Select * From ProfilePhone Where ProfilePhoneID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfilePhoneIDs, False) & ")"
                objData.OpenDataReader(Sql, CommandType.Text, Nothing)

                Do While objData.DataReader.Read()
                    Dim obj As New WC_ProfilePhone
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' This call comes after mapping, so it sees the values just read from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                objData.CloseDataReader()
            End If

            Return objList

		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try

	End Function

	Public Sub MapDataReaderToObject(ByVal DataReader As Data.SqlClient.SqlDataReader, ByVal obj As WC_ProfilePhone)

		' Every column is checked before it is read, so a query that returns only some columns
		' leaves the object's other properties unchanged.
		If WC_Data.DataReaderHasColumn("ProfilePhoneID", DataReader) = True Then
			obj.ProfilePhoneID = CInt(WC_Data.GetDataReaderItemValue("ProfilePhoneID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
			obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then
			obj.Phone = CStr(WC_Data.GetDataReaderItemValue("Phone", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("PhoneType", DataReader) = True Then
			obj.PhoneType = CStr(WC_Data.GetDataReaderItemValue("PhoneType", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
			obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
			obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
			obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
		End If
	End Sub
End Class
