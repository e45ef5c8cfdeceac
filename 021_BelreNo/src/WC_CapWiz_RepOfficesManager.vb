' Reads and writes WC_CapWiz_RepOffice objects in the CapWiz_RepOffices table, where each row
' holds one office's address, phone, room and officeType for an officialId. The single-row methods
' build SQL text, get a new WC_Data from InitializeDataAccessLayer and run either standalone or on
' a connection and transaction the caller passes in. Save applies a whole list through those
' methods inside one transaction. The Get methods fill objects through MapDataReaderToObject and
' mark their loaded values as originals.
Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_CapWiz_RepOfficesManager
    Inherits WC_DataManagerBase

#Region "Non-Query Methods"

    ''' <summary>
    ''' All nine data columns are strings passed through WC_Data.GetStringSQLValue, in the same
    ''' order as the column list. The ID returned by ExecuteInsertCommand is stored on obj, so Save
    ''' no longer sees the item as new.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CapWiz_RepOffice, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try

			Dim sqlString As String = "Insert Into CapWiz_RepOffices(officialId, city, state, zip, phone, room, street1, street2, officeType)" _
		& "VALUES(" & WC_Data.GetStringSQLValue(obj.officialId) & ", " _
		& WC_Data.GetStringSQLValue(obj.city) & ", " _
		& WC_Data.GetStringSQLValue(obj.state) & ", " _
		& WC_Data.GetStringSQLValue(obj.zip) & ", " _
		& WC_Data.GetStringSQLValue(obj.phone) & ", " _
		& WC_Data.GetStringSQLValue(obj.room) & ", " _
		& WC_Data.GetStringSQLValue(obj.street1) & ", " _
		& WC_Data.GetStringSQLValue(obj.street2) & ", " _
		& WC_Data.GetStringSQLValue(obj.officeType) & ")"


			Dim objData As WC_Data = InitializeDataAccessLayer()

			' When a connection is supplied, the statement runs inside the caller's transaction;
			' Save uses this so that all of its statements commit or fail as one.
			If TransactionConnection IsNot Nothing Then
				obj.ID = objData.ExecuteInsertCommand(sqlString, TransactionConnection, TransactionObject)
			Else
				obj.ID = objData.ExecuteInsertCommand(sqlString)
			End If

			objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

    ''' <summary>
    ''' Rewrites all nine data columns of the row matching obj.ID, so even unchanged fields are
    ''' written back with their current values.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_CapWiz_RepOffice, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try

			Dim sqlString As String = "Update CapWiz_RepOffices Set officialId = " & WC_Data.GetStringSQLValue(obj.officialId) & ", city = " & WC_Data.GetStringSQLValue(obj.city) & ", state = " & WC_Data.GetStringSQLValue(obj.state) & ", zip = " & WC_Data.GetStringSQLValue(obj.zip) & ", phone = " & WC_Data.GetStringSQLValue(obj.phone) & ", room = " & WC_Data.GetStringSQLValue(obj.room) & ", street1 = " & WC_Data.GetStringSQLValue(obj.street1) & ", street2 = " & WC_Data.GetStringSQLValue(obj.street2) & ", officeType = " & WC_Data.GetStringSQLValue(obj.officeType) & " Where ID = " & obj.ID.ToString()

			Dim objData As WC_Data = InitializeDataAccessLayer()

			If TransactionConnection IsNot Nothing Then
				objData.ExecuteUpdateCommand(sqlString, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteUpdateCommand(sqlString)
			End If

			objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

    ''' <summary>
    ''' The row is chosen by obj.ID alone; the address fields are ignored.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_CapWiz_RepOffice, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try

			Dim sqlString As String = "Delete From CapWiz_RepOffices Where ID = " & obj.ID.ToString()

			Dim objData As WC_Data = InitializeDataAccessLayer()

			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(sqlString, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(sqlString)
			End If

			objData.Dispose()

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

    ''' <summary>
    ''' Lacks a WHERE clause and therefore clears the whole table, inside the caller's transaction
    ''' if one is given.
    ''' </summary>
    Public Sub DeleteAll(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Try
			Dim SqlString As String = "Delete From CapWiz_RepOffices"
			Dim objData As WC_Data = InitializeDataAccessLayer()

			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(SqlString, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(SqlString)
			End If

			objData.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

    ''' <summary>
    ''' Creating objData outside Try lets Finally dispose it on both success and failure of the
    ''' TRUNCATE statement.
    ''' </summary>
    Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		Dim objData As WC_Data = InitializeDataAccessLayer()
		Try
			Dim SqlString As String = "Truncate Table CapWiz_RepOffices"

			If TransactionConnection IsNot Nothing Then
				objData.ExecuteDeleteCommand(SqlString, TransactionConnection, TransactionObject)
			Else
				objData.ExecuteDeleteCommand(SqlString)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try
	End Sub

    ''' <summary>
    ''' Opens one connection, begins one transaction and routes each item to Insert, Update or
    ''' Delete by state, passing that connection and transaction along. Items whose state matches
    ''' none of the three cases are left untouched.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_CapWiz_RepOffice))

		Dim objData As WC_Data = InitializeDataAccessLayer()
		objData.Connection.Open()

		Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

		Try
			For Each itm In objCollection
				' A zero ID marks an office that was never inserted, so its state is overridden to
				' Added even if it was set to Modified or Removed.
				If itm.ID = 0 Then
					itm.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If
				Select Case itm.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(itm, objData.Connection, objTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(itm, objData.Connection, objTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(itm, objData.Connection, objTransaction)
				End Select
			Next

			' Resetting every item to Unchanged happens only after a successful commit, so a
			' failed save leaves the pending states in place.
			objTransaction.Commit()

			For Each itm In objCollection
				itm.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next

		Catch ex As Exception
			' WC_SQLTransaction.RollBackTransaction receives the transaction and the exception,
			' and the data layer is still disposed in Finally.
			WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
		Finally
			objData.Dispose()
		End Try
	End Sub

#End Region

#Region "Select Methods and Helpers"

    ''' <summary>
    ''' Loads offices by primary key; an empty list returns an empty result without touching the
    ''' database.
    ''' </summary>
    Public Function GetCapWiz_RepOfficesList(ByVal IDs As List(Of Int32)) As List(Of WC_CapWiz_RepOffice)
		Dim objData As WC_Data = InitializeDataAccessLayer()
		Dim ReturnList As New List(Of WC_CapWiz_RepOffice)

		Try
			If IDs.Count > 0 Then
				Dim SqlString As String = "Select * From CapWiz_RepOffices Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

				objData.OpenDataReader(SqlString, Data.CommandType.Text, Nothing)

				Do While objData.DataReader.Read
					Dim obj As New WC_CapWiz_RepOffice()
					MapDataReaderToObject(objData.DataReader, obj)
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					ReturnList.Add(obj)
				Loop

				objData.CloseDataReader()
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try
		Return ReturnList
	End Function

    ''' <summary>
    ''' Returns every office for the given officials, several per official if several rows share an
    ''' officialId; an empty list returns an empty list with no query.
    ''' </summary>
    Public Function GetCapWiz_RepOfficesListByOfficialID(ByVal officialIDs As List(Of String)) As List(Of WC_CapWiz_RepOffice)
		Dim objData As WC_Data = InitializeDataAccessLayer()
		Dim ReturnList As New List(Of WC_CapWiz_RepOffice)

		Try
			If officialIDs.Count > 0 Then
				' True is the flag used for lists of string keys, while the integer ID lookup
				' above passes False.
				Dim SqlString As String = "Select * From CapWiz_RepOffices Where officialId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(officialIDs,True) & ")"

				objData.OpenDataReader(SqlString, Data.CommandType.Text, Nothing)

				Do While objData.DataReader.Read
					Dim obj As New WC_CapWiz_RepOffice()
					MapDataReaderToObject(objData.DataReader, obj)
					' Marks the loaded values as originals so that the returned object begins with
					' current and original values equal.
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					ReturnList.Add(obj)
				Loop

				objData.CloseDataReader()
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objData.Dispose()
		End Try
		Return ReturnList
	End Function

    ''' <summary>
    ''' Each column is copied only if the reader contains it, so a narrower SELECT leaves the
    ''' remaining properties as they were. Every column except ID is read as a String.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_CapWiz_RepOffice)
		If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
			obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Int32)
		End If
		If WC_Data.DataReaderHasColumn("officialId", DataReader) = True Then
			obj.officialId = CType(WC_Data.GetDataReaderItemValue("officialId", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("city", DataReader) = True Then
			obj.city = CType(WC_Data.GetDataReaderItemValue("city", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("state", DataReader) = True Then
			obj.state = CType(WC_Data.GetDataReaderItemValue("state", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("zip", DataReader) = True Then
			obj.zip = CType(WC_Data.GetDataReaderItemValue("zip", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("phone", DataReader) = True Then
			obj.phone = CType(WC_Data.GetDataReaderItemValue("phone", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("room", DataReader) = True Then
			obj.room = CType(WC_Data.GetDataReaderItemValue("room", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("street1", DataReader) = True Then
			obj.street1 = CType(WC_Data.GetDataReaderItemValue("street1", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("street2", DataReader) = True Then
			obj.street2 = CType(WC_Data.GetDataReaderItemValue("street2", DataReader), String)
		End If
		If WC_Data.DataReaderHasColumn("officeType", DataReader) = True Then
			obj.officeType = CType(WC_Data.GetDataReaderItemValue("officeType", DataReader), String)
		End If
	End Sub

#End Region

End Class
