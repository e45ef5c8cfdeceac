''' <summary>
''' Reads and writes rows of the ARB table for WC_ARB objects by building SQL text and running it
''' through WC_Data. Insert, Update, Delete and SetARBRecordInactive each run one statement, either
''' on a connection and transaction the caller passes in or, when none is given, through a WC_Data
''' made with an empty string. Save drives those three statement methods inside one transaction,
''' choosing each object's statement from its ObjectCollectionState, and resets every state to
''' Unchanged only after the commit succeeds. Each GetARBList overload and GetUnmatchedArbs fill
''' objects through MapDataReaderToObject and then record the loaded values as the object's original
''' values.
''' </summary>
Public Class WC_ARBManager
    ''' <summary>
    ''' Read only by Save to open its connection; the reading methods take their own optional
    ''' connection string, and the single-statement methods ignore this property.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' The column list and the VALUES list must stay in the same order. Strings and booleans go
    ''' through the WC_Data helpers, while numbers are written with ToString. The value returned by
    ''' ExecuteInsertCommand is stored in obj.ARBID, so after the call the object carries its new
    ''' key.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_ARB, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Insert Into ARB" & _
            "(SubscriptionKey, Last4Digits, CCType, PaymentTypeID, ProfileID, Inactive, CC_ContactInfoID, AmountPerCycle)" & _
            "VALUES(" & WC_Data.GetStringSQLValue(obj.SubscriptionKey) & ", " & _
            WC_Data.GetStringSQLValue(obj.Last4Digits) & ", " & _
            WC_Data.GetStringSQLValue(obj.CCType) & ", " & _
            obj.PaymentTypeID.ToString() & ", " & _
            obj.ProfileID.ToString() & ", " & _
            WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & _
            obj.CC_ContactInfoID.ToString() & ", " & _
            obj.AmountPerCycle.ToString() & ")"
            ' When a connection is supplied, the statement runs on it under the caller's
            ' transaction, so it commits or rolls back together with the caller's other
            ' statements.
            Dim DataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                obj.ARBID = DataAccess.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ARBID = DataAccess.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column from the object, not only the changed ones, to the row whose ARBID
    ''' matches. If no row has that ARBID, the WHERE clause matches nothing.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_ARB, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Update ARB Set " & _
            "SubscriptionKey = " & WC_Data.GetStringSQLValue(obj.SubscriptionKey) & ", " & _
            "Last4Digits = " & WC_Data.GetStringSQLValue(obj.Last4Digits) & ", " & _
            "CCType = " & WC_Data.GetStringSQLValue(obj.CCType) & ", " & _
            "PaymentTypeID = " & obj.PaymentTypeID.ToString() & ", " & _
            "ProfileID = " & obj.ProfileID.ToString() & ", " & _
            "Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & _
            "CC_ContactInfoID = " & obj.CC_ContactInfoID.ToString() & ", " & _
            "AmountPerCycle = " & obj.AmountPerCycle.ToString() & _
            " Where ARBID = " & obj.ARBID.ToString()
            Dim DataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccess.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.ARBID is used; the object's other properties play no part in the delete.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_ARB, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From ARB Where ARBID = " & obj.ARBID.ToString()
            Dim DataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataAccess.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccess.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the Inactive column, setting it to 1, and leaves the row and its other columns
    ''' in place. It takes a bare id, so no WC_ARB has to be loaded first, and no in-memory object's
    ''' Inactive value is touched.
    ''' </summary>
    Public Sub SetARBRecordInactive(intARBID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Update ARB Set Inactive = 1 Where ARBID = " & intARBID.ToString()
            Dim DataAccess As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataAccess.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_ARB))
        ' Save alone opens its connection from the ConnectionString property, and all inserts,
        ' updates and deletes in the batch share this one transaction.
        Dim DB_Conn As New BelreNo.WC_Data(ConnectionString)
        DB_Conn.Connection.Open()
        Dim DB_Tran As SqlClient.SqlTransaction = DB_Conn.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WelviNo.WC_ARB In objCollection
                ' An ARBID of 0 overrides the recorded state. For example, an object marked
                ' Modified but with ARBID 0 goes through Insert and gets its key. Objects whose
                ' state is Unchanged, or any state not listed below, fall through the Select Case
                ' and send no SQL.
                If obj.ARBID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DB_Conn.Connection, DB_Tran)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DB_Conn.Connection, DB_Tran)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DB_Conn.Connection, DB_Tran)
                End Select
            Next
            ' The commit comes before the state reset, so when any statement fails, every object
            ' keeps the state it had and the same list can be passed to Save again.
            DB_Tran.Commit()
            For Each obj As WelviNo.WC_ARB In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or in the commit hands the transaction and the exception to
            ' WC_SQLTransaction.RollBackTransaction, and the state reset is skipped.
            BelreNo.WC_SQLTransaction.RollBackTransaction(DB_Tran, ex)
        Finally
            ' Runs on both success and failure, so the WC_Data created for this batch is always
            ' disposed.
            DB_Conn.Dispose()
        End Try
    End Sub

    Public Function GetARBList(ByVal ARBIDs As List(Of Integer), Optional ByVal ConnectionString As String = "") As List(Of WelviNo.WC_ARB)
        Dim _ARB_L As New List(Of WelviNo.WC_ARB)
        Dim DataAccess As New WC_Data("")
        ' An empty string selects the WC_Data("") form; any other value is passed to WC_Data as
        ' given.
        If ConnectionString = "" Then DataAccess = New WC_Data("") Else DataAccess = New WC_Data(ConnectionString)
        Try
            ' The requested IDs are joined into the IN list by WC_ListHelper. Rows come back in
            ' whatever order the database returns them, not in the order of ARBIDs.
            Dim strSQL As String = "Select * From ARB Where ARBID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ARBIDs, False) & ")"
            DataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While DataAccess.DataReader.Read()
                Dim obj As New WelviNo.WC_ARB
                MapDataReaderToObject(DataAccess.DataReader, obj)
                ' Marking the freshly mapped values as original means a loaded object starts with
                ' no pending changes against what was read.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                _ARB_L.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return _ARB_L
    End Function

    ''' <summary>
    ''' The key must match exactly. More than one row can share a key, so the result may hold
    ''' several objects, or none.
    ''' </summary>
    Public Function GetARBList(ByVal SubscriptionKey As String, Optional ByVal ConnectionString As String = "") As List(Of WelviNo.WC_ARB)
        Dim _ARB_L As New List(Of WelviNo.WC_ARB)
        Dim DataAccess As WC_Data
        If ConnectionString = "" Then DataAccess = New WC_Data("") Else DataAccess = New WC_Data(ConnectionString)
        Try
            Dim strSQL As String = "Select * From ARB Where SubscriptionKey = " & WC_Data.GetStringSQLValue(SubscriptionKey)
            DataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While DataAccess.DataReader.Read()
                Dim obj As New WelviNo.WC_ARB
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                _ARB_L.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return _ARB_L
    End Function

    Public Function GetARBList(ByVal SubscriptionKeys As List(Of String), Optional ByVal ConnectionString As String = "") As List(Of WelviNo.WC_ARB)
        Dim _ARB_L As New List(Of WelviNo.WC_ARB)
        ' An empty list returns at once without opening a connection, since it would otherwise
        ' produce an empty IN list.
        If Not SubscriptionKeys.Any Then
            Return _ARB_L
        End If

        Dim DataAccess As WC_Data
        If ConnectionString = "" Then DataAccess = New WC_Data("") Else DataAccess = New WC_Data(ConnectionString)
        Try
            ' Each key is rendered by GetStringSQLValue before the keys are joined. For example,
            ' two keys become two rendered values separated by a single comma inside the
            ' parentheses.
            Dim strSQL As String = "Select * From ARB Where SubscriptionKey in (" + String.Join(",", SubscriptionKeys.Select(Function(x) WC_Data.GetStringSQLValue(x))) + ")"
            DataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While DataAccess.DataReader.Read()
                Dim obj As New WelviNo.WC_ARB
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                _ARB_L.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return _ARB_L
    End Function

    ''' <summary>
    ''' Returns active ARB rows that have no Billing row, or that join to an inactive one. The LEFT
    ''' OUTER JOIN keeps an ARB with no Billing match, and there Billing.BillingID is NULL. An ARB
    ''' joined to one active and one inactive Billing row is still returned, through the inactive
    ''' row. An ARB joined to two inactive Billing rows appears twice in the list.
    ''' </summary>
    Public Function GetUnmatchedArbs(Optional ByVal ConnectionString As String = "") As List(Of WelviNo.WC_ARB)

        Dim arbs As New List(Of WelviNo.WC_ARB)()
        Dim dataAccess As WC_Data = If(ConnectionString = "", New WC_Data(""), New WC_Data(ConnectionString))
        Try
            Dim strSQL As String = "Select ARB.* From ARB " &
                                    "LEFT OUTER JOIN Billing ON ARB.ARBID = Billing.ARBID " &
                                    "WHERE ARB.Inactive = 0 AND (Billing.Inactive = 1 OR Billing.BillingID IS NULL)"
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                Dim obj As New WelviNo.WC_ARB
                MapDataReaderToObject(dataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                arbs.Add(obj)
            End While
            dataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return arbs
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has the matching column, so a query that selects
    ''' fewer columns leaves the other properties at whatever the object already holds. The method
    ''' is Shared, so it needs no manager instance. The CInt, CStr, CBool and CDbl conversions fix
    ''' the property types; AmountPerCycle is read as a Double.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_ARB)
        If WC_Data.DataReaderHasColumn("ARBID", DataReader) = True Then obj.ARBID = CInt(WC_Data.GetDataReaderItemValue("ARBID", DataReader))
        If WC_Data.DataReaderHasColumn("SubscriptionKey", DataReader) = True Then obj.SubscriptionKey = CStr(WC_Data.GetDataReaderItemValue("SubscriptionKey", DataReader))
        If WC_Data.DataReaderHasColumn("Last4Digits", DataReader) = True Then obj.Last4Digits = CStr(WC_Data.GetDataReaderItemValue("Last4Digits", DataReader))
        If WC_Data.DataReaderHasColumn("CCType", DataReader) = True Then obj.CCType = CStr(WC_Data.GetDataReaderItemValue("CCType", DataReader))
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = CInt(WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = CBool(WC_Data.GetDataReaderItemValue("Inactive", DataReader))
        If WC_Data.DataReaderHasColumn("CC_ContactInfoID", DataReader) = True Then obj.CC_ContactInfoID = CInt(WC_Data.GetDataReaderItemValue("CC_ContactInfoID", DataReader))
        If WC_Data.DataReaderHasColumn("AmountPerCycle", DataReader) = True Then obj.AmountPerCycle = CDbl(WC_Data.GetDataReaderItemValue("AmountPerCycle", DataReader))
    End Sub
End Class
