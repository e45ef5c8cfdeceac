' Stores and loads conversion detail rows, each a timestamped message attached to a conversion
' header by ConversionHeaderID. Insert, Update and Delete each build one SQL statement from the
' object's properties and run it through a WC_Data instance from InitializeDataAccessLayer, either
' on its own or on a connection and transaction the caller passes in. Save opens one connection
' and transaction and sends each list item to one of those three methods according to its
' collection state. The two list queries read rows through MapDataReaderToObject and then record
' the loaded values as each object's original values.
Imports WelviNo

Public Class WC_ConversionLogDetailManager 
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' Builds the INSERT from the object's current values and writes the value returned by
    ''' ExecuteInsertCommand back into obj.ConversionDetailID, so after the call the caller's object
    ''' carries the new row's ID.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ConversionLogDetail, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try 
		  ' Insert into database the obj.
			Dim oCmd As String = "Insert Into ConversionDetails(ConversionHeaderID, Message, DateTimeStamp)" & _ 
					"VALUES(" & obj.ConversionHeaderID.ToString & ", " & _ 
					WC_Data.GetStringSQLValue(obj.Message, 4000) & ", " & _ 
					WC_Data.GetDateSQLValue(obj.DateTimeStamp) & ")"

			Dim oDA As WC_Data = InitializeDataAccessLayer()
		  ' The transaction is used only when a connection is supplied; a TransactionObject passed
		  ' without a connection is ignored and Nothing is sent for both.
		  If TransactionConnection Is Nothing Then
				obj.ConversionDetailID = oDA.ExecuteInsertCommand(oCmd, Nothing, Nothing)
			Else
				obj.ConversionDetailID = oDA.ExecuteInsertCommand(oCmd, TransactionConnection, TransactionObject)
			End If
			oDA.Dispose()

    Catch ex As Exception
        Throw ex
    End Try

End Sub


    ''' <summary>
    ''' Overwrites ConversionHeaderID, Message and DateTimeStamp of the one row whose
    ''' ConversionDetailID matches obj, so the object must already hold the ID assigned by Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ConversionLogDetail, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try 
			  ' Update Database with the obj
				Dim oCmd As String = "Update ConversionDetails Set " & _ 
						"ConversionHeaderID = " & obj.ConversionHeaderID.ToString & ", " & _ 
						"Message = " & BelreNo.WC_Data.GetStringSQLValue(obj.Message, 4000) & ", " & _ 
						"DateTimeStamp = " & BelreNo.WC_Data.GetDateSQLValue(obj.DateTimeStamp) & " " & _ 
					"Where ConversionDetailID = " & obj.ConversionDetailID.ToString
		  Dim oDA As WC_Data = InitializeDataAccessLayer()
			If TransactionConnection Is Nothing Then
	  			oDA.ExecuteUpdateCommand(oCmd, Nothing, Nothing)
			Else
	  			oDA.ExecuteUpdateCommand(oCmd, TransactionConnection, TransactionObject)
			End If
		  oDA.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
End Sub

    ''' <summary>
    ''' Removes the row by ConversionDetailID alone; none of the object's other properties are used.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ConversionLogDetail, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
      Try 
            ' Delete From database 
				Dim oCmd As String = "Delete From ConversionDetails " & _ 
					"Where ConversionDetailID = " & obj.ConversionDetailID.ToString
		Dim oDA As WC_Data = InitializeDataAccessLayer()
		 If TransactionConnection Is Nothing Then
						oDA.ExecuteDeleteCommand(oCmd, Nothing, Nothing)
				Else
						oDA.ExecuteDeleteCommand(oCmd, TransactionConnection, TransactionObject)
				End If
		oDA.Dispose()
		 Catch ex As Exception
        Throw ex
    End Try
End Sub

    ''' <summary>
    ''' Applies every pending change in the list inside one transaction on a single connection,
    ''' which Insert, Update and Delete share because they are handed oData.Connection and oTX.
    ''' </summary>
    Public Sub Save(ByVal objCollection As Generic.List(Of WC_ConversionLogDetail))
        Dim oData As WC_Data = InitializeDataAccessLayer()
        oData.Connection.Open()
        ' The connection is opened and the transaction begun before the loop so that every
        ' statement below runs under the same transaction and commits or rolls back together.
        Dim oTX As SqlClient.SqlTransaction = oData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each oConversionLogDetail As WC_ConversionLogDetail In objCollection

                ' An ID of 0 means the row has not been inserted yet, so it overrides any other
                ' state: an item marked Removed with ID 0 is inserted rather than deleted.
                If oConversionLogDetail.ConversionDetailID = 0 Then oConversionLogDetail.OBjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Items whose state matches none of these cases, such as Unchanged, send no SQL.
                Select Case oConversionLogDetail.OBjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(oConversionLogDetail, oData.Connection, oTX)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(oConversionLogDetail, oData.Connection, oTX)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(oConversionLogDetail, oData.Connection, oTX)
                End Select
            Next
            ' States are reset only after a successful commit, so after a failure the items keep
            ' their pending states and the same list can be saved again. Removed items remain in
            ' the list, now marked Unchanged.
            oTX.Commit()

            ' reset the list back to no changes 
            For Each p As WC_DataStructureBase In objCollection
                p.OBjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception is handed to WC_SQLTransaction.RollBackTransaction together with oTX
            ' instead of being rethrown here.
            WC_SQLTransaction.RollBackTransaction(oTX, ex)
        Finally
            oData.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Returns the details whose IDs are in the list, ordered by DateTimeStamp, earliest first.
    ''' </summary>
    Public Function GetConversionDetailsList(ByVal ConversionDetailIDs As List(Of Integer)) As List(Of WC_ConversionLogDetail)
        Dim oList As New List(Of WC_ConversionLogDetail)
        Dim oData As WC_Data = InitializeDataAccessLayer()
        Dim oSQL As String
        Try
            ' An empty ID list returns an empty result without querying, which also avoids
            ' building an empty IN () clause.
            If ConversionDetailIDs.Count > 0 Then
                oSQL = "Select * From ConversionDetails with(nolock) Where ConversionDetailID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ConversionDetailIDs, False) & ") order by DateTimeStamp"
                oData.OpenDataReader(oSQL, CommandType.Text, Nothing)
                Do While oData.DataReader.Read()
                    Dim oCanItem As New WC_ConversionLogDetail
                    MapDataReaderToObject(oData.DataReader, oCanItem)
                    ' Called after mapping, so the values recorded as original are the ones just
                    ' read from the row.
                    oCanItem.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(oCanItem)
                Loop
                oData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oData.Dispose()
        End Try
        Return oList
    End Function
    ''' <summary>
    ''' Returns every detail belonging to any of the given headers in a single query, ordered by
    ''' DateTimeStamp. An empty ID list returns an empty result.
    ''' </summary>
    Public Function GetConversionDetailsListByConversionHeaderID (ByVal ConversionHeaderIDs As List(Of Integer)) As List(Of WC_ConversionLogDetail)
			   Dim oList As New List(Of WC_ConversionLogDetail)
        Dim oData As WC_Data = InitializeDataAccessLayer()
				Dim oSQL As String
			  Try
				    If ConversionHeaderIDs.Count > 0 Then 
							oSQL = "Select * From ConversionDetails with(nolock) Where ConversionHeaderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ConversionHeaderIDs, False) & ") order by DateTimeStamp"
					    oData.OpenDataReader(oSQL, CommandType.Text, Nothing)
					    Do While oData.DataReader.Read()
					        Dim oConvLog As New WC_ConversionLogDetail
					        MapDataReaderToObject(oData.DataReader, oConvLog)
					        oConvLog.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					        oList.Add(oConvLog)
					    Loop
					    oData.CloseDataReader()
						End If
        Catch ex As Exception
					  Throw ex
				Finally
        oData.Dispose()
				End Try
				Return oList
		End Function

		''' <summary>
		''' Copies each column only when the reader contains it, so a query that selects fewer
		''' columns leaves the other properties at their existing values.
		''' </summary>
		Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ConversionLogDetail)
        If WC_Data.DataReaderHasColumn("ConversionDetailID", DataReader) = True Then obj.ConversionDetailID = CInt(WC_Data.GetDataReaderItemValue("ConversionDetailID", DataReader))
				If WC_Data.DataReaderHasColumn("ConversionHeaderID", DataReader) = True Then obj.ConversionHeaderID = CInt(WC_Data.GetDataReaderItemValue("ConversionHeaderID", DataReader))
				If WC_Data.DataReaderHasColumn("Message", DataReader) = True Then obj.Message = CStr(WC_Data.GetDataReaderItemValue("Message", DataReader))
        If WC_Data.DataReaderHasColumn("DateTimeStamp", DataReader) = True Then obj.DateTimeStamp = CDate(WC_Data.GetDataReaderItemValue("DateTimeStamp", DataReader))
    End Sub

End Class
