' Stores and loads conversion header rows, which record a conversion's start and end dates, total
' size, customer, type, user name and target database. Insert, Update and Delete each build a SQL
' statement from a header object and run it through a WC_Data instance, optionally on a connection
' and transaction supplied by the caller. Save wraps a whole list of headers in one transaction
' and sends each one to the matching method according to its collection state. The two
' GetConversionHeaderList overloads read rows through MapDataReaderToObject, either for every
' header or for a given set of IDs. Details refer to a header by its ConversionHeaderID, which a
' new header receives only when Insert runs.
Imports WelviNo

Public Class WC_ConversionLogHeaderManager 
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' The ID returned by ExecuteInsertCommand is stored in obj.ConversionHeaderID. Detail rows
    ''' that belong to a new header should take their ConversionHeaderID from the header only after
    ''' this step, because until then the header's ID is 0.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ConversionLogHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try 
		  ' Insert into database the obj.
			Dim oCmd As String = "Insert Into ConversionHeader(StartDate, EndDate, TotalSize, CustomerID, ConversionType, Username, TargetDatabase)" & _ 
					"VALUES(" & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _ 
					WC_Data.GetDateSQLValue(obj.EndDate) & ", " & _ 
					obj.TotalSize.ToString & ", " & _ 
					obj.CustomerID.ToString & ", " & _ 
					WC_Data.GetStringSQLValue(obj.ConversionType, 50) & ", " & _ 
					WC_Data.GetStringSQLValue(obj.UserName, 50) & ", " & _ 
					WC_Data.GetStringSQLValue(obj.TargetDatabase, 50) & ")"

			Dim oDA As WC_Data = InitializeDataAccessLayer()
		  ' Nothing is passed for both the connection and the transaction unless a connection is
		  ' given, so a transaction supplied on its own has no effect.
		  If TransactionConnection Is Nothing Then
				obj.ConversionHeaderID = oDA.ExecuteInsertCommand(oCmd, Nothing, Nothing)
			Else
				obj.ConversionHeaderID = oDA.ExecuteInsertCommand(oCmd, TransactionConnection, TransactionObject)
			End If
			oDA.Dispose()

    Catch ex As Exception
        Throw ex
    End Try

End Sub


    ''' <summary>
    ''' Rewrites all seven data columns of the row matched by obj.ConversionHeaderID, whether or not
    ''' each one changed.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ConversionLogHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try 
			  ' Update Database with the obj
				Dim oCmd As String = "Update ConversionHeader Set " & _ 
						"StartDate = " & BelreNo.WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _ 
						"EndDate = " & BelreNo.WC_Data.GetDateSQLValue(obj.EndDate) & ", " & _ 
						"TotalSize = " & obj.TotalSize.ToString & ", " & _ 
						"CustomerID = " & obj.CustomerID.ToString & ", " & _ 
						"ConversionType = " & WC_Data.GetStringSQLValue(obj.ConversionType, 50) & ", " & _ 
						"Username = " & WC_Data.GetStringSQLValue(obj.UserName, 50) & ", " & _ 
						"TargetDatabase = " & WC_Data.GetStringSQLValue(obj.TargetDatabase, 50) & " " & _ 
					"Where ConversionHeaderID = " & obj.ConversionHeaderID.ToString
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
    ''' Deletes only the header row. Detail rows carrying this ConversionHeaderID are not touched by
    ''' this method.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ConversionLogHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
      Try 
            ' Delete From database 
				Dim oCmd As String = "Delete From ConversionHeader " & _ 
					"Where ConversionHeaderID = " & obj.ConversionHeaderID.ToString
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
    ''' Every Insert, Update and Delete call here receives the same open connection and transaction,
    ''' so all changes in the list are committed together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As Generic.List(Of WC_ConversionLogHeader))
        Dim oData As WC_Data = InitializeDataAccessLayer()
        oData.Connection.Open()
        Dim oTX As SqlClient.SqlTransaction = oData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each oConversion As WC_ConversionLogHeader In objCollection

                ' An ID of 0 forces the Added state, so a header that has never been saved is
                ' inserted even if it was marked Modified or Removed.
                If oConversion.ConversionHeaderID = 0 Then oConversion.OBjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Headers whose state is Unchanged, or any state not listed here, are skipped.
                Select Case oConversion.OBjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(oConversion, oData.Connection, oTX)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(oConversion, oData.Connection, oTX)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(oConversion, oData.Connection, oTX)
                End Select
            Next
            ' Collection states are cleared only after the commit succeeds. If any statement
            ' fails, the items keep their states and the exception goes to
            ' WC_SQLTransaction.RollBackTransaction.
            oTX.Commit()

            ' reset the list back to no changes 
            For Each p As WC_DataStructureBase In objCollection
                p.OBjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(oTX, ex)
        Finally
            ' Runs on both success and failure, so the WC_Data instance that owns the shared
            ' connection is always disposed.
            oData.Dispose()
        End Try
    End Sub

	  ''' <summary>
	  ''' Reads every header, newest StartDate first. Unlike the detail queries, it does not use the
	  ''' nolock hint.
	  ''' </summary>
	  Public Function GetConversionHeaderList() As List(Of WC_ConversionLogHeader)
	  	  Dim oList As New List(Of WC_ConversionLogHeader)
        Dim oData As WC_Data = InitializeDataAccessLayer()
				Dim oSQL As String
		  Try
							oSQL = "Select * From ConversionHeader order by StartDate DESC"
					    oData.OpenDataReader(oSQL, CommandType.Text, Nothing)
					    Do While oData.DataReader.Read()
					        Dim oConvLog As New WC_ConversionLogHeader
					        MapDataReaderToObject(oData.DataReader, oConvLog)
					        ' Recorded after mapping so that the object's original values match
					        ' what was just loaded from the database.
					        oConvLog.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					        oList.Add(oConvLog)
					    Loop
					    oData.CloseDataReader()
        Catch ex As Exception
					  Throw ex
				Finally
        oData.Dispose()
				End Try
				Return oList
		End Function
    ''' <summary>
    ''' Reads only the headers whose IDs are listed, newest StartDate first. An empty list returns
    ''' an empty result without running any SQL.
    ''' </summary>
    Public Function GetConversionHeaderList(ByVal ConversionHeaderIDs As List(Of Integer)) As List(Of WC_ConversionLogHeader)
			   Dim oList As New List(Of WC_ConversionLogHeader)
        Dim oData As WC_Data = InitializeDataAccessLayer()
				Dim oSQL As String
			  Try
				    If ConversionHeaderIDs.Count > 0 Then 
							oSQL = "Select * From ConversionHeader Where ConversionHeaderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ConversionHeaderIDs, False) & ") order by StartDate DESC"
					    oData.OpenDataReader(oSQL, CommandType.Text, Nothing)
					    Do While oData.DataReader.Read()
					        Dim oConvLog As New WC_ConversionLogHeader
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
    ''' The Username column fills the UserName property. Any column absent from the reader is
    ''' skipped, leaving that property unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_ConversionLogHeader)
        If WC_Data.DataReaderHasColumn("ConversionHeaderID", DataReader) = True Then obj.ConversionHeaderID = CInt(WC_Data.GetDataReaderItemValue("ConversionHeaderID", DataReader))
				If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = CDate(WC_Data.GetDataReaderItemValue("StartDate", DataReader))
				If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = CDate(WC_Data.GetDataReaderItemValue("EndDate", DataReader))
				If WC_Data.DataReaderHasColumn("TotalSize", DataReader) = True Then obj.TotalSize = CInt(WC_Data.GetDataReaderItemValue("TotalSize", DataReader))
				If WC_Data.DataReaderHasColumn("CustomerID", DataReader) = True Then obj.CustomerID = CInt(WC_Data.GetDataReaderItemValue("CustomerID", DataReader))
				If WC_Data.DataReaderHasColumn("ConversionType", DataReader) = True Then obj.ConversionType = CStr(WC_Data.GetDataReaderItemValue("ConversionType", DataReader))
				If WC_Data.DataReaderHasColumn("Username", DataReader) = True Then obj.UserName = CStr(WC_Data.GetDataReaderItemValue("Username", DataReader))
				If WC_Data.DataReaderHasColumn("TargetDatabase", DataReader) = True Then obj.TargetDatabase = CStr(WC_Data.GetDataReaderItemValue("TargetDatabase", DataReader))
    End Sub

End Class
