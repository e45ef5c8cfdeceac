' Reads and writes PhoneType rows for WC_PhoneType objects. SQL text is built from the object's
' fields and executed on its own or within a connection and transaction supplied by the caller.
' The class inherits nothing and constructs each WC_Data directly. Save drives Insert, Update and
' Delete over a list inside one transaction, and GetPhoneTypeList loads rows through
' MapDataReaderToObject.
Imports WelviNo

Public Class WC_PhoneTypeManager
#Region "Methods - Data Access Methods"
    ''' <summary>
    ''' Inserts one row with freshly set timestamps and stores the value returned by
    ''' ExecuteInsertCommand in obj.PhoneTypeID, which is not in the column list.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_PhoneType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString

        Try

            Dim strSQL As String = "Insert Into PhoneType(" & _
                                    "PhoneType, " & _
                                    "PhoneTypeDescr, " & _
                                    "DateCreated, " & _
                                    "DateChanged" & _
                                    ")VALUES(" & _
                                    WC_Data.GetStringSQLValue(obj.PhoneType, 50) & ", " & _
                                    WC_Data.GetStringSQLValue(obj.PhoneTypeDescr, 254) & ", " & _
                                    WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                    WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & _
                                    ")"

            Dim objAccess As New WC_Data("")
            ' A connection enlists the statement in the caller's transaction; without one, a
            ' transaction argument on its own is ignored.
            If TransactionConnection IsNot Nothing Then
                obj.PhoneTypeID = objAccess.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.PhoneTypeID = objAccess.ExecuteInsertCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes all four columns back by PhoneTypeID and refreshes only DateChanged; DateCreated
    ''' comes from the object, so it should be the value loaded from the row.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_PhoneType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            Dim strSQL As String = "Update PhoneType Set " & _
                                    "PhoneType = " & WC_Data.GetStringSQLValue(obj.PhoneType, 50) & ", " & _
                                    "PhoneTypeDescr = " & WC_Data.GetStringSQLValue(obj.PhoneTypeDescr, 254) & ", " & _
                                    "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                    "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & _
                                    " Where PhoneTypeID = " & obj.PhoneTypeID.ToString

            Dim objAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objAccess.ExecuteUpdateCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by PhoneTypeID only and leaves obj untouched.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_PhoneType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From PhoneType Where PhoneTypeID = " & obj.PhoneTypeID.ToString
            Dim objAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objAccess.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objAccess.ExecuteDeleteCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the list's inserts, updates and deletes in one transaction on a connection opened here,
    ''' handing that connection and transaction to each call so every statement belongs to it.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_PhoneType))
        Dim objAccess As New WC_Data("")
        objAccess.Connection.Open()
        Dim SqlTrans As SqlClient.SqlTransaction = objAccess.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_PhoneType In objCollection
                'If it's NOT modified and NOT deleted but has NOT existed before (ID=0), THEN INSERT
                If obj.PhoneTypeID = 0 Then
                    ' An ID of 0 forces Added whatever the earlier state, so a new object marked
                    ' Removed is inserted; objects in any state other than the three cases below
                    ' are skipped.
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                'Determine what to do to Database, based on the Object State.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added 'Insert
                        Me.Insert(obj, objAccess.Connection, SqlTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified 'Update
                        Me.Update(obj, objAccess.Connection, SqlTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed 'Delete
                        Me.Delete(obj, objAccess.Connection, SqlTrans)

                End Select
            Next

            ' Reached only if every statement succeeded, and the state reset runs only after it,
            ' so on failure objects keep their states while inserted ones keep the IDs already
            ' assigned.
            SqlTrans.Commit()

            For Each obj As WC_PhoneType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Rollback and any further handling of ex belong to WC_SQLTransaction; nothing is
            ' rethrown here.
            WC_SQLTransaction.RollBackTransaction(SqlTrans, ex)
        Finally
            objAccess.Dispose()
        End Try
    End Sub
#End Region

#Region "Methods - Select Methods"
    ''' <summary>
    ''' An empty ID list means no query and an empty result; otherwise rows come back in database
    ''' order, and IDs with no row are left out.
    ''' </summary>
    Public Function GetPhoneTypeList(ByVal PhoneTypeIDs As Generic.List(Of Integer)) As Generic.List(Of WC_PhoneType)
        Dim objResults As New Generic.List(Of WC_PhoneType)
        Dim objDataAccess As New WC_Data("")

        Try
            If PhoneTypeIDs.Count > 0 Then
                Dim strSQL As String = "Select * From PhoneType Where PhoneTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PhoneTypeIDs, False) & ")"
                objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
                While objDataAccess.DataReader.Read
                    Dim obj As New WC_PhoneType
                    MapDataReaderToObject(objDataAccess.DataReader, obj)
                    ' Recorded after mapping so the baseline holds the row's values rather than
                    ' the defaults from construction.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objResults.Add(obj)
                End While
                objDataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try
        Return objResults
    End Function
#End Region

#Region "Methods - Other"
    ''' <summary>
    ''' Each column is copied only if present in the reader, so partial selects work and properties
    ''' without a column keep their values; a value that CInt, CStr or CDate cannot convert throws.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_PhoneType)
        If WC_Data.DataReaderHasColumn("PhoneTypeID", DataReader) = True Then
            obj.PhoneTypeID = CInt(WC_Data.GetDataReaderItemValue("PhoneTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PhoneType", DataReader) = True Then
            obj.PhoneType = CStr(WC_Data.GetDataReaderItemValue("PhoneType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PhoneTypeDescr", DataReader) = True Then
            obj.PhoneTypeDescr = CStr(WC_Data.GetDataReaderItemValue("PhoneTypeDescr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
    End Sub
#End Region

End Class
