' Stores and loads AdProfileMapping rows, each linking a CorpProfileID, ClientProfileID and
' ChamberProfileID. Insert, Update and Delete each build one SQL statement from the object's
' values. They run it through a new WC_Data, either on its own or inside a connection and
' transaction supplied by the caller. Save opens one transaction, routes each item to one of those
' three methods by its collection state, commits, and then marks the items Unchanged. The read
' methods run a SELECT, fill one object per row through MapDataReaderToObject, and record the
' loaded values as each object's originals.
Imports WelviNo

Public Class WC_AdProfileMappingManager

    Public Sub Insert(ByVal obj As WC_AdProfileMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Values are appended with ToString, so IDs 5, 12 and 3 give VALUES(5, 12, 3). No ID
            ' column is listed; the ID comes back from ExecuteInsertCommand instead.
            Dim strSQL As String = "Insert Into AdProfileMapping(CorpProfileID, ClientProfileID, ChamberProfileID)VALUES(" & obj.CorpProfileID.ToString() & ", " & obj.ClientProfileID.ToString() & ", " & obj.ChamberProfileID.ToString() & ")"
            Dim objData As New WC_Data("")
            ' Only the connection is tested. When it is present, both it and the transaction are
            ' passed on so the insert runs inside the caller's transaction, which Save depends on.
            If Not TransactionConnection Is Nothing Then
                ' The value returned by ExecuteInsertCommand is written back to obj.ID, so later
                ' Update or Delete calls on this object target that value.
                obj.ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub Update(ByVal obj As WC_AdProfileMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' All three mapped columns are rewritten whether or not they changed, and the row is
            ' matched by obj.ID alone.
            Dim strSQL As String = "Update AdProfileMapping Set CorpProfileID = " & obj.CorpProfileID.ToString() & ", ClientProfileID = " & obj.ClientProfileID.ToString() & ", ChamberProfileID = " & obj.ChamberProfileID.ToString() & " Where ID = " & obj.ID.ToString()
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
    Public Sub Delete(ByVal obj As WC_AdProfileMapping,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only obj.ID is used here; the object's other properties have no effect on which row
            ' is removed.
            Dim strSQL As String = "Delete From AdProfileMapping Where ID = " & obj.ID.ToString()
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
    ''' Applies every pending change in the list within one transaction. Commit is reached only if
    ''' every statement runs without error; otherwise the exception and transaction go to
    ''' WC_SQLTransaction.RollBackTransaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AdProfileMapping))
        Dim objData As New WC_Data("")
        ' The connection must be open before BeginTransaction can be called on it.
        objData.Connection.Open()

        ' This connection and transaction are handed to every Insert, Update and Delete call
        ' below, so they all share one transaction.
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_AdProfileMapping In objCollection
                ' An ID of 0 overrides any state already set. For example, an unsaved item marked
                ' 1 or 2 is inserted rather than updated or deleted.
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
                    ' Any other state value sends no statement for that item.
                    Case Else
                        'Do nothing
                End Select
            Next
            ' Commit comes only after the whole loop, so no item is committed before all of them
            ' have run.
            objTransaction.Commit()
            ' States are reset only after a successful commit; if a statement fails, the items
            ' keep their pending states.
            For Each obj As WC_AdProfileMapping In objCollection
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

    ''' <summary>
    ''' Counts rows that match both IDs. For 12 and 3 it runs Select Count(*) From AdProfileMapping
    ''' Where ClientProfileID = 12 And ChamberProfileID = 3.
    ''' </summary>
    Public Function GetAdProfileMappingCount(ByVal ClientProfileID As Integer, ByVal ChamberProfileID As Integer) As Integer
        Dim objData As New WC_Data("")
        Dim intReturn As Integer = 0
        Try
            intReturn = objData.ExecuteScalarCommand("Select Count(*) From AdProfileMapping Where ClientProfileID = " & ClientProfileID.ToString() & " And ChamberProfileID = " & ChamberProfileID.ToString(), WC_Data.ExpectedType.NumberType)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Loads the mappings whose ID is in the list. Missing IDs produce no object, and a repeated ID
    ''' still yields one object because IN matches each row once.
    ''' </summary>
    Public Function GetAdProfileMappingList(ByVal IDs As List(Of Integer)) As List(Of WC_AdProfileMapping)
        Dim oReturn As New List(Of WC_AdProfileMapping)
        Dim objData As New WC_Data("")
        Dim strSQL As String
        Try
            ' An empty list returns an empty result without querying, which avoids building an
            ' empty IN () clause.
            If IDs.Count > 0 Then
                strSQL = "Select * From AdProfileMapping Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs) & ")"
                objData.OpenDataReader(strSQL)
                Do While objData.DataReader.Read
                    Dim obj As New WC_AdProfileMapping
                    Call MapDataReaderToObject(objData.DataReader, obj)
                    ' Runs after every column is mapped, so the recorded originals are the values
                    ' read from this row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oReturn.Add(obj)
                Loop
                ' The reader is closed here before the Finally block disposes the WC_Data.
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
    ''' Uses the same filter as GetAdProfileMappingCount but returns the matching rows as objects.
    ''' No matches give an empty list.
    ''' </summary>
    Public Function GetAdProfileListByClientProfileID(ByVal ClientProfileID As Integer, ByVal ChamberProfileID As Integer) As List(Of WC_AdProfileMapping)
        Dim oReturn As New List(Of WC_AdProfileMapping)
        Dim objData As New WC_Data("")
        Dim strSQL As String
        Try
            strSQL = "Select * From AdProfileMapping Where ClientProfileID = " & ClientProfileID.ToString() & " And ChamberProfileID = " & ChamberProfileID.ToString()
            objData.OpenDataReader(strSQL)
            Do While objData.DataReader.Read
                Dim obj As New WC_AdProfileMapping
                Call MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                oReturn.Add(obj)
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return oReturn
    End Function

    ''' <summary>
    ''' Reads the current row without advancing the reader. Each property is set only when its
    ''' column is present, so a narrower SELECT leaves the other properties at their prior values.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdProfileMapping)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("CorpProfileID", DataReader) = True Then
            obj.CorpProfileID = WC_Data.GetDataReaderItemValue("CorpProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ClientProfileID", DataReader) = True Then
            obj.ClientProfileID = WC_Data.GetDataReaderItemValue("ClientProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChamberProfileID", DataReader) = True Then
            obj.ChamberProfileID = WC_Data.GetDataReaderItemValue("ChamberProfileID", DataReader)
        End If
    End Sub

End Class
