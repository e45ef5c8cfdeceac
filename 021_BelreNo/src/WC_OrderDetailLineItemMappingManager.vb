' Stores and loads OrderDetailLineItemMapping rows, each pairing an OrderDetailsID with a
' LineItemID. Insert, Update and Delete build one SQL statement from the object and run it through
' a new WC_Data, either alone or inside a connection and transaction supplied by the caller. Save
' drives those methods from each item's collection state under one transaction, then marks items
' Unchanged after the commit. GetOrderDetailLineItemMappingList reads rows by ID, fills objects
' through MapDataReaderToObject, and records their loaded values as originals.
Imports WelviNo

Public Class WC_OrderDetailLineItemMappingManager

    Public Sub Insert(ByVal obj As WC_OrderDetailLineItemMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Both IDs are appended with ToString, so 40 and 7 give VALUES(40, 7). The ID column
            ' is filled from the value ExecuteInsertCommand returns.
            Dim strSQL As String = "Insert Into OrderDetailLineItemMapping(OrderDetailsID, LineItemID)VALUES(" & obj.OrderDetailsID.ToString() & ", " & obj.LineItemID.ToString() & ")"
            Dim objData As New WC_Data("")
            ' When a connection is supplied, the transaction goes with it so the insert joins the
            ' caller's transaction, as Save requires.
            If Not TransactionConnection Is Nothing Then
                obj.ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub Update(ByVal obj As WC_OrderDetailLineItemMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Both columns are rewritten on every update, and the row is matched by obj.ID alone.
            Dim strSQL As String = "Update OrderDetailLineItemMapping Set OrderDetailsID = " & obj.OrderDetailsID.ToString() & ", LineItemID = " & obj.LineItemID.ToString() & " Where ID = " & obj.ID.ToString()
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub Delete(ByVal obj As WC_OrderDetailLineItemMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only obj.ID selects the row; OrderDetailsID and LineItemID play no part in the
            ' delete.
            Dim strSQL As String = "Delete From OrderDetailLineItemMapping Where ID = " & obj.ID.ToString()
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Applies the list's pending changes in one transaction and commits only after every item has
    ''' been handled.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_OrderDetailLineItemMapping))
        Dim objData As New WC_Data("")
        ' The connection must be open before BeginTransaction can be called.
        objData.Connection.Open()

        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_OrderDetailLineItemMapping In objCollection
                ' An ID of 0 forces state 0, so a never-saved item is inserted even if it was
                ' marked 1 or 2.
                If obj.ID = 0 Then obj.ObjectCollectionState = 0
                Select Case obj.ObjectCollectionState
                    Case 0
                        '0="Add"
                        Insert(obj, objData.Connection, objTransaction)
                    Case 1
                        '1="Update"
                        Update(obj, objData.Connection, objTransaction)
                    Case 2
                        '2="Delete"
                        Delete(obj, objData.Connection, objTransaction)
                    ' Any other state sends no statement for that item.
                    Case Else
                        'Do nothing
                End Select
            Next
            objTransaction.Commit()
            ' States are reset only after a successful commit, so a failed save leaves each item's
            ' pending state in place.
            For Each obj As WC_OrderDetailLineItemMapping In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception is not rethrown here; what happens to it next depends on
            ' RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    Public Function GetOrderDetailLineItemMappingList(ByVal IDs As List(Of Integer)) As List(Of WC_OrderDetailLineItemMapping)
        Dim oReturn As New List(Of WC_OrderDetailLineItemMapping)
        Dim objData As New WC_Data("")
        Dim strSQL As String
        Try
            ' An empty list skips the query and returns an empty result, so no empty IN () clause
            ' is built.
            If IDs.Count > 0 Then
                strSQL = "Select * From OrderDetailLineItemMapping Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs) & ")"
                objData.OpenDataReader(strSQL)
                Do While objData.DataReader.Read
                    Dim obj As New WC_OrderDetailLineItemMapping
                    Call MapDataReaderToObject(objData.DataReader, obj)
                    ' Runs after the columns are mapped, so the recorded originals are this row's
                    ' values.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oReturn.Add(obj)
                Loop
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return oReturn
    End Function

    ''' <summary>
    ''' Reads the current row without advancing the reader. Each of the three properties is set only
    ''' when its column is present.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_OrderDetailLineItemMapping)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("OrderDetailsID", DataReader) = True Then
            obj.OrderDetailsID = WC_Data.GetDataReaderItemValue("OrderDetailsID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LineItemID", DataReader) = True Then
            obj.LineItemID = WC_Data.GetDataReaderItemValue("LineItemID", DataReader)
        End If
    End Sub

End Class
