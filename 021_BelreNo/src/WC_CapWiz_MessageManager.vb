''' <summary>
''' Keeps the CapWiz_Messages table in step with WC_CapWiz_Message objects, using the same pattern
''' as the action manager with a smaller column set. Single-row Insert, Update and Delete take an
''' optional connection and transaction so Save can run them together under one ReadUncommitted
''' transaction. Save chooses an operation from each item's collection state, treating ID 0 as new,
''' and marks all items Unchanged only after commit. GetCapWiz_MessagesList loads rows by ID, fills
''' each object through MapDataReaderToObject, and records the loaded values on each object.
''' </summary>
Public Class WC_CapWiz_MessageManager
    Inherits WC_DataManagerBase

#Region "Table Action Methods"
    ''' <summary>
    ''' Inserts in the the table in the WC_Data data store
    ''' </summary>
    ''' <param name="obj"> The insert data structure</param>
    Public Sub Insert(ByVal obj As WelviNo.WC_CapWiz_Message, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The column list and VALUES list are matched by position. Both text fields here pass
            ' 254 to GetStringSQLValue.
            Dim strSQL As String = "Insert Into CapWiz_Messages(ProfileID, capwiz_id, date_sent, event_id, subject, delivery_status, message_id)" & _
                "VALUES(" & obj.ProfileID.ToString & ", " & obj.capwiz_id.ToString & ", " & WC_Data.GetDateSQLValue(obj.date_sent) & ", " & obj.event_id.ToString & ", " & WC_Data.GetStringSQLValue(obj.subject, 254) & ", " & WC_Data.GetStringSQLValue(obj.delivery_status, 254) & ", " & obj.message_id.ToString & ")"
            Dim objData As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' The ID returned by the insert is written back onto the object, which is how a
                ' new item stops having ID 0.
                obj.ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            ' Disposal sits inside the Try and is reached only when ExecuteInsertCommand does not
            ' throw.
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing record in the the table in the WC_Data storer
    ''' </summary>
    ''' <param name="obj"> The update data structure</param>
    Public Sub Update(ByVal obj As WelviNo.WC_CapWiz_Message, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' All seven data columns are overwritten, and the Where clause depends only on obj.ID.
            Dim strSQL As String = "Update CapWiz_Messages Set ProfileID = " & obj.ProfileID.ToString & ", capwiz_id = " & obj.capwiz_id.ToString & ", date_sent = " & WC_Data.GetDateSQLValue(obj.date_sent) & ", event_id = " & obj.event_id.ToString & ", subject = " & WC_Data.GetStringSQLValue(obj.subject, 254) & ", delivery_status = " & WC_Data.GetStringSQLValue(obj.delivery_status, 254) & ", message_id = " & obj.message_id.ToString & " Where ID = " & obj.ID.ToString
            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' A caller-supplied transaction takes effect only together with a non-null
            ' TransactionConnection.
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

    ''' <summary>
    ''' Deletes an existing record from the the table in the WC_Data store
    ''' </summary>
    ''' <param name="obj"> The Delete data structure</param>
    Public Sub Delete(ByVal obj As WelviNo.WC_CapWiz_Message, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only the key is used to build the statement.
            Dim strSQL As String = "Delete From CapWiz_Messages Where ID = " & obj.ID.ToString
            Dim objData As WC_Data = InitializeDataAccessLayer()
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
    ''' <summary>
    ''' Truncates table
    ''' </summary>
    ''' <param name="TransactionConnection">The transaction connection object</param>
    ''' <param name="TransactionObject">The transaction object</param>
    Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Created before the Try so the Finally can always release it.
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "Truncate Table CapWiz_Messages"
            If TransactionConnection IsNot Nothing Then
                ' The TRUNCATE runs through the delete path and can join a caller's transaction
                ' when a connection is given.
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region "Process Collection"

    ''' <summary>
    ''' Saves the collection of objects to the data store. This method wraps all the SQL commands inside a transaction 
    ''' </summary>
    ''' <param name="objCollection"> The collection of WC_CapWiz_Message objects to be inserted, updated or deleted in the WC_Data data store</param>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_CapWiz_Message))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        ' One connection is opened here and shared by every Insert, Update and Delete the loop
        ' calls.
        objData.Connection.Open()

        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each item In objCollection
                ' A zero ID forces Added whatever state the item had, so any object not yet given
                ' a key is inserted.
                If item.ID = 0 Then item.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Unchanged items, or any other state, skip every case and are left alone.
                Select Case item.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(item, objData.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(item, objData.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(item, objData.Connection, objTransaction)
                End Select
            Next
            ' Reached only if no command in the loop threw.
            objTransaction.Commit()

            ' Every item is reset to Unchanged, including removed ones, which may still be in the
            ' caller's list.
            For Each item In objCollection
                item.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Item states are not reset on this path, but IDs set by Insert before the failure
            ' remain on their objects.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region "Public Operations that do not change or read the object state"
    ''' <summary>
    ''' Returns a collection of WC_CapWiz_Messages objects that have IDs in the ID list passed to this method
    ''' </summary>
    ''' <param name="IDs"> A list of ID values used to return the collection of WC_CapWiz_Message object</param>
    Public Function GetCapWiz_MessagesList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_Message)
        Dim objCollection As New List(Of WelviNo.WC_CapWiz_Message)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            ' With no IDs, no query runs and the empty list is returned.
            If IDs.Count > 0 Then
                ' Rows whose ID is not in the list are excluded. Results follow the reader's
                ' order.
                Dim strSQL As String = "Select * From CapWiz_Messages Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim obj As New WelviNo.WC_CapWiz_Message
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' Called after the fields are filled, so it captures the values loaded from
                    ' the row.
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
    ''' Maps Data reader to the data structure object
    ''' </summary>
    ''' <param name="DataReader">A SqlDataReader object</param>
    ''' <param name="obj">Object to map data to.</param>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_CapWiz_Message)
        ' A column is only read when the reader has it, so a partial SELECT leaves the other
        ' fields untouched. A value the CInt, CDate or CStr conversion rejects raises an
        ' exception.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("capwiz_id", DataReader) = True Then obj.capwiz_id = CInt(WC_Data.GetDataReaderItemValue("capwiz_id", DataReader))
        If WC_Data.DataReaderHasColumn("date_sent", DataReader) = True Then obj.date_sent = CDate(WC_Data.GetDataReaderItemValue("date_sent", DataReader))
        If WC_Data.DataReaderHasColumn("event_id", DataReader) = True Then obj.event_id = CInt(WC_Data.GetDataReaderItemValue("event_id", DataReader))
        If WC_Data.DataReaderHasColumn("subject", DataReader) = True Then obj.subject = CStr(WC_Data.GetDataReaderItemValue("subject", DataReader))
        If WC_Data.DataReaderHasColumn("delivery_status", DataReader) = True Then obj.delivery_status = CStr(WC_Data.GetDataReaderItemValue("delivery_status", DataReader))
        If WC_Data.DataReaderHasColumn("message_id", DataReader) = True Then obj.message_id = CInt(WC_Data.GetDataReaderItemValue("message_id", DataReader))
    End Sub


#End Region



End Class
